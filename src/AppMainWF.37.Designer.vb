Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TB237nrspargers2 As TextBox
    Friend WithEvents CB31sparger2 As ComboBox
    Friend WithEvents TB111bladeangle1 As TextBox
    Friend WithEvents TB112bladeangle2 As TextBox
    Friend WithEvents TB113bladeangle3 As TextBox
    Friend WithEvents TB114bladeangle4 As TextBox
    Friend WithEvents TlpHTjackets As TableLayoutPanel
    Friend WithEvents Label58wallareajacketed As Label
    Friend WithEvents Label156extresistance As Label
    Friend WithEvents Label59wallbottomjacketed As Label
    Friend WithEvents Label155wallconductivity As Label
    Friend WithEvents Label147bottomconductivity As Label
    Friend WithEvents TlpHTsystem As TableLayoutPanel
    Friend WithEvents CK011walljacket As CheckBox
    Friend WithEvents CK012bottomjacket As CheckBox
    Friend WithEvents RB024corkscrews As RadioButton
    Friend WithEvents CK013htinternals As CheckBox
    Friend WithEvents RB021helicalcoils As RadioButton
    Friend WithEvents RB023platecoils As RadioButton
    Friend WithEvents RB022verticaltubes As RadioButton
    Friend WithEvents Label160tubediameter As Label
    Friend WithEvents Label164highestclearance As Label
    Friend WithEvents Label163lowestclearance As Label
    Friend WithEvents Label162numbervertical As Label
    Friend WithEvents Label161nrhorizontal As Label
    Friend WithEvents Label167tubewallthickness As Label
    Friend WithEvents Label166ODouterloop As Label
    Friend WithEvents Label165IDinnerloop As Label
    Friend WithEvents Label168tubeconductivity As Label
    Friend WithEvents LbTubeFoulingRes As Label
    Friend WithEvents TB249wallareajacketed As TextBox
    Friend WithEvents TB254bottomjacketed As TextBox
    Friend WithEvents TB259tubediameter As TextBox
    Friend WithEvents TB260tubewallthickness As TextBox
    Friend WithEvents TB261tubeshorizontal As TextBox
    Friend WithEvents TB262idinnerloop As TextBox
    Friend WithEvents TB263idouterloop As TextBox
    Friend WithEvents TB264tubesvertical As TextBox
    Friend WithEvents TB265tubeslowest As TextBox
    Friend WithEvents TB266tubeshighest As TextBox
    Friend WithEvents LabelHTInternalsCaption As Label

End Class
