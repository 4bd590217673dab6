Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpImpellerForm As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CB043impstyle3 As System.Windows.Forms.ComboBox
    Friend WithEvents CB042impstyle2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelImpellerStyle As System.Windows.Forms.Label
    Friend WithEvents LB102impdiameter As System.Windows.Forms.Label
    Friend WithEvents TB081D1 As System.Windows.Forms.TextBox
    Friend WithEvents TB091bladewidth1 As System.Windows.Forms.TextBox
    Friend WithEvents TB092bladewidth2 As System.Windows.Forms.TextBox
    Friend WithEvents TB093bladewidth3 As System.Windows.Forms.TextBox
    Friend WithEvents CB041impstyle1 As System.Windows.Forms.ComboBox
    Friend WithEvents CB044impstyle4 As System.Windows.Forms.ComboBox
    Friend WithEvents TB094bladewidth4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelImpellerWDcaption As System.Windows.Forms.Label
    Friend WithEvents CB051imptype1 As System.Windows.Forms.ComboBox
    Friend WithEvents CB052imptype2 As System.Windows.Forms.ComboBox
    Friend WithEvents CB053imptype3 As System.Windows.Forms.ComboBox
    Friend WithEvents CB054imptype4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelImpellerType As System.Windows.Forms.Label
    Friend WithEvents LabelImpellerNrBlades As System.Windows.Forms.Label
    Friend WithEvents LabelImpellerPumpDir As System.Windows.Forms.Label
    Friend WithEvents LabelImpellerDTcaption As System.Windows.Forms.Label
    Friend WithEvents LB104bladewidth As System.Windows.Forms.Label
    Friend WithEvents LabelImpellerBladeAngle As System.Windows.Forms.Label
    Friend WithEvents LabelImpellerPDcaption As System.Windows.Forms.Label
    Friend WithEvents LabelNrOfImpellers As System.Windows.Forms.Label
    Friend WithEvents LB106firstimpclearance As System.Windows.Forms.Label
    Friend WithEvents LB107lastimpclearance As System.Windows.Forms.Label
    Friend WithEvents LabelImpellerCTcaption As System.Windows.Forms.Label
    Friend WithEvents TB142lastc2 As System.Windows.Forms.TextBox
    Friend WithEvents TB143lastc3 As System.Windows.Forms.TextBox
    Friend WithEvents TB144lastc4 As System.Windows.Forms.TextBox
    Friend WithEvents CB061nrblades1 As System.Windows.Forms.ComboBox
    Friend WithEvents CB062nrblades2 As System.Windows.Forms.ComboBox
    Friend WithEvents CB063nrblades3 As System.Windows.Forms.ComboBox
End Class
