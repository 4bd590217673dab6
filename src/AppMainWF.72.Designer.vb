Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TlpThermalFlowRates As TableLayoutPanel
    Friend WithEvents LbThrmInletT As Label
    Friend WithEvents LbThrmNrStreams As Label
    Friend WithEvents LbHTRThermalFluid As Label
    Friend WithEvents CkThermalWalls As CheckBox
    Friend WithEvents CkThermalBottom As CheckBox
    Friend WithEvents CkThermalCoils As CheckBox
    Friend WithEvents LbThrmTotalFlow As Label
    Friend WithEvents LbThrmFlowStream As Label
    Friend WithEvents TB253wallhtfluidtemp As TextBox
    Friend WithEvents TB269coilhtfluidtemp As TextBox
    Friend WithEvents TB258bottomhtfluidtemp As TextBox
    Friend WithEvents LbWallJacketDescription As Label
    Friend WithEvents LbBottomJacketDescription As Label
    Friend WithEvents CbWallJacketType As ComboBox
    Friend WithEvents CbBottomJacketType As ComboBox
    Friend WithEvents LbWallFoulingRes As Label
    Friend WithEvents LbBottomFoulingRes As Label
    Friend WithEvents CbWallConductivityk As ComboBox
    Friend WithEvents CbBottomConductivityk As ComboBox
    Friend WithEvents CbTubeConductivityk As ComboBox
    Friend WithEvents LbThrmAverageT As Label
    Friend WithEvents LbThrmOutflowT As Label
    Friend WithEvents TbThrmInletTWall As TextBox
    Friend WithEvents TbThrmInletTBottom As TextBox
    Friend WithEvents TbThrmInletTCoils As TextBox
    Friend WithEvents LbThrmOutflowTWall As Label
    Friend WithEvents LbThrmOutflowTBottom As Label
    Friend WithEvents LbThrmOutflowTCoils As Label
    Friend WithEvents TbThrmTotalFlowWall As TextBox
    Friend WithEvents TbThrmTotalFlowBottom As TextBox
    Friend WithEvents TbThrmTotalFlowCoils As TextBox
    Friend WithEvents TbThrmNrStreamsWall As TextBox
    Friend WithEvents TbThrmNrStreamsBottom As TextBox
    Friend WithEvents TbThrmNrStreamsCoils As TextBox
End Class
