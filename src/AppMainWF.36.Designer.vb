Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents CB064nrblades4 As System.Windows.Forms.ComboBox
    Friend WithEvents TB131firstc1 As System.Windows.Forms.TextBox

    Friend WithEvents CB071pumpdir1 As System.Windows.Forms.ComboBox
    Friend WithEvents CB072pumpdir2 As System.Windows.Forms.ComboBox
    Friend WithEvents CB073pumpdir3 As System.Windows.Forms.ComboBox
    Friend WithEvents CB074pumpdir4 As System.Windows.Forms.ComboBox
    Friend WithEvents TB141lastc1 As System.Windows.Forms.TextBox
    Friend WithEvents TB133firstc3 As System.Windows.Forms.TextBox
    Friend WithEvents TB134firstc4 As System.Windows.Forms.TextBox
    Friend WithEvents TB132firstc2 As System.Windows.Forms.TextBox
    Friend WithEvents TB082D2 As System.Windows.Forms.TextBox
    Friend WithEvents TB083D3 As System.Windows.Forms.TextBox
    Friend WithEvents TB084D4 As System.Windows.Forms.TextBox
    Friend WithEvents TB121impnr1 As System.Windows.Forms.TextBox
    Friend WithEvents TB122impnr2 As System.Windows.Forms.TextBox
    Friend WithEvents TB123impnr3 As System.Windows.Forms.TextBox
    Friend WithEvents TB124impnr4 As System.Windows.Forms.TextBox
    Friend WithEvents LB241 As System.Windows.Forms.Label
    Friend WithEvents LB245 As System.Windows.Forms.Label
    Friend WithEvents LB249 As System.Windows.Forms.Label
    Friend WithEvents LB253 As System.Windows.Forms.Label
    Friend WithEvents LB242 As System.Windows.Forms.Label
    Friend WithEvents LB246 As System.Windows.Forms.Label
    Friend WithEvents LB250 As System.Windows.Forms.Label
    Friend WithEvents LB254 As System.Windows.Forms.Label
    Friend WithEvents LB243 As System.Windows.Forms.Label
    Friend WithEvents LB247 As System.Windows.Forms.Label
    Friend WithEvents LB251 As System.Windows.Forms.Label
    Friend WithEvents LB255 As System.Windows.Forms.Label
    Friend WithEvents TlpSpargerGeometry As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblGasSpargerCaption As System.Windows.Forms.Label
    Friend WithEvents CB31sparger1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSpargerDiameter As System.Windows.Forms.Label
    Friend WithEvents TB231spargerd1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelSpargerFractionFlow As System.Windows.Forms.Label
    Friend WithEvents LabelSpargerOBLS As System.Windows.Forms.Label
    Friend WithEvents TB238spgoffbottom3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelSpargerOBFS As System.Windows.Forms.Label
    Friend WithEvents TB237spgoffbottom2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelNrOfSpargers As System.Windows.Forms.Label
End Class
