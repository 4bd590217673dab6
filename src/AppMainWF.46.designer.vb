Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TB237spgoffbottom4 As TextBox
    Friend WithEvents TB237nrspargers1 As TextBox
    Friend WithEvents TB237nrspargers3 As TextBox
    Friend WithEvents TB237nrspargers4 As TextBox
    Friend WithEvents LabelSpargerDirection As Label
    Friend WithEvents CB32spargerdirection1 As ComboBox
    Friend WithEvents CB32spargerdirection2 As ComboBox
    Friend WithEvents CB32spargerdirection3 As ComboBox
    Friend WithEvents CB32spargerdirection4 As ComboBox
    Friend WithEvents TB236holediameter3 As TextBox
    Friend WithEvents TB236holediameter4 As TextBox
    Friend WithEvents TB234nrholes3 As TextBox
    Friend WithEvents TB234nrholes4 As TextBox
    Friend WithEvents TB231spargerd3 As TextBox
    Friend WithEvents TB231spargerd4 As TextBox
    Friend WithEvents TB239fractiongasflow2 As TextBox
    Friend WithEvents TB239fractiongasflow3 As TextBox
    Friend WithEvents TB239fractiongasflow4 As TextBox
    Friend WithEvents TB45spargerodf1 As TextBox
    Friend WithEvents TB45spargerodf2 As TextBox
    Friend WithEvents TB45spargerodf3 As TextBox
    Friend WithEvents TB45spargerodf4 As TextBox
    Friend WithEvents TB010straightside2 As TextBox
    Friend WithEvents TB010straightside3 As TextBox
    Friend WithEvents TB011vesseldiameter2 As TextBox
    Friend WithEvents LabelImpellerAlignment As Label
    Friend WithEvents Label2LiquidInteraction As Label
    Friend WithEvents CB369liquidInteraction As ComboBox
    Friend WithEvents CB283PFSVcalculate As ComboBox
    Friend WithEvents CB348particlediacalc As ComboBox
End Class
