Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TB422dtidbottom2 As System.Windows.Forms.TextBox
    Friend WithEvents TB423dtidbottom3 As System.Windows.Forms.TextBox
    Friend WithEvents TB431dtoffbottom1 As System.Windows.Forms.TextBox
    Friend WithEvents TB432dtoffbottom2 As System.Windows.Forms.TextBox
    Friend WithEvents TB433dtoffbottom3 As System.Windows.Forms.TextBox
    Friend WithEvents TB441dtheight1 As System.Windows.Forms.TextBox
    Friend WithEvents TB442dtheight2 As System.Windows.Forms.TextBox
    Friend WithEvents TB443dtheight3 As System.Windows.Forms.TextBox
    Friend WithEvents TB451dtthickness1 As System.Windows.Forms.TextBox
    Friend WithEvents TB452dtthickness2 As System.Windows.Forms.TextBox
    Friend WithEvents TB453dtthickness3 As System.Windows.Forms.TextBox
    Friend WithEvents TB424dtidbottom4 As System.Windows.Forms.TextBox
    Friend WithEvents TB434dtoffbottom4 As System.Windows.Forms.TextBox
    Friend WithEvents TB444dtheight4 As System.Windows.Forms.TextBox
    Friend WithEvents TB454dtthickness4 As System.Windows.Forms.TextBox
    Friend WithEvents TB411dtidtop1 As System.Windows.Forms.TextBox
    Friend WithEvents TB412dtidtop2 As System.Windows.Forms.TextBox
    Friend WithEvents TB413dtidtop3 As System.Windows.Forms.TextBox
    Friend WithEvents TB414dtidtop4 As System.Windows.Forms.TextBox
    Friend WithEvents Label186draftIDT As System.Windows.Forms.Label
    Friend WithEvents Label185draftheight As System.Windows.Forms.Label
    Friend WithEvents Label187draftIDB As System.Windows.Forms.Label
    Friend WithEvents Label189draftOB As System.Windows.Forms.Label
    Friend WithEvents LB109bafflethickness As System.Windows.Forms.Label
    Friend WithEvents TB201baffletop1 As System.Windows.Forms.TextBox
    Friend WithEvents TB202baffletop2 As System.Windows.Forms.TextBox
    Friend WithEvents TB203baffletop3 As System.Windows.Forms.TextBox
    Friend WithEvents TB204baffletop4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelSpargerNrHoles As System.Windows.Forms.Label
    Friend WithEvents TB236holediameter2 As System.Windows.Forms.TextBox
    Friend WithEvents TB237spgoffbottom1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelSpargerHoleDiameter As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel24 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ComboBox49 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox50 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TlpBlendTimeResults As System.Windows.Forms.TableLayoutPanel

End Class
