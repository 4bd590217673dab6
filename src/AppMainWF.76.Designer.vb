Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

   Friend WithEvents LblTotalVesselHeight As Label
   Friend WithEvents LblTotalVesselHeightValue As Label
   Friend WithEvents TbFilmHtcCalibrationCoils As TextBox
   Friend WithEvents TbFilmHtcCalibrationBottom As TextBox
   Friend WithEvents TbFilmHtcCalibrationWalls As TextBox
   Friend WithEvents BtnSwapDrive34 As Button
   Friend WithEvents BtnSwapDrive23 As Button
   Friend WithEvents BtnSwapDrive12 As Button
   Friend WithEvents BtnSwapBaffles34 As Button
   Friend WithEvents BtnSwapBaffles12 As Button
   Friend WithEvents BtnSwapBaffles23 As Button
   Friend WithEvents BtnSwapSparger34 As Button
   Friend WithEvents BtnSwapSparger12 As Button
   Friend WithEvents BtnSwapSparger23 As Button
   Friend WithEvents BtnSwapDraftTube34 As Button
   Friend WithEvents BtnSwapDraftTube12 As Button
   Friend WithEvents BtnSwapDraftTube23 As Button
   Friend WithEvents BtnSwapStageDividers34 As Button
   Friend WithEvents BtnSwapStageDividers12 As Button
   Friend WithEvents BtnSwapStageDividers23 As Button
   Friend WithEvents TbShaftdiameter4 As TextBox
   Friend WithEvents TbShaftdiameter3 As TextBox
   Friend WithEvents TbShaftdiameter2 As TextBox
   Friend WithEvents TbShaftdiameter1 As TextBox
   Friend WithEvents TbShaftoffbottom4 As TextBox
   Friend WithEvents TbShaftoffbottom3 As TextBox
   Friend WithEvents TbShaftoffbottom2 As TextBox
   Friend WithEvents TbShaftoffbottom1 As TextBox
   Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
   Friend WithEvents TsViscousImpsStandard As ToolStripMenuItem
   Friend WithEvents LblEffectiveViscValue As Label
   Friend WithEvents LblEffectiveVisc As Label
   Friend WithEvents LbRt15 As Label
   Friend WithEvents LbRt14 As Label
   Friend WithEvents LbRt13 As Label
   Friend WithEvents LbRt12 As Label
   Friend WithEvents LbRt16 As Label
   Friend WithEvents LbRt17 As Label
   Friend WithEvents LbRt18 As Label
   Friend WithEvents LbRt19 As Label
   Friend WithEvents LbRt20Value As Label
End Class
