Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TlpStageDividers As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label173NrofDividers As System.Windows.Forms.Label
    Friend WithEvents Label174stagesthickness As System.Windows.Forms.Label
    Friend WithEvents Label175stagesID As System.Windows.Forms.Label
    Friend WithEvents Label176stagesOD As System.Windows.Forms.Label
    Friend WithEvents Label177stagesobf As System.Windows.Forms.Label
    Friend WithEvents Label178stagesobl As System.Windows.Forms.Label
    Friend WithEvents TB281dividerthickness1 As System.Windows.Forms.TextBox
    Friend WithEvents TB282dividerthickness2 As System.Windows.Forms.TextBox
    Friend WithEvents TB283dividerthickness3 As System.Windows.Forms.TextBox
    Friend WithEvents TB291dividerid1 As System.Windows.Forms.TextBox
    Friend WithEvents TB292dividerid2 As System.Windows.Forms.TextBox
    Friend WithEvents TB293dividerid3 As System.Windows.Forms.TextBox
    Friend WithEvents TB301dividerod1 As System.Windows.Forms.TextBox
    Friend WithEvents TB302dividerod2 As System.Windows.Forms.TextBox
    Friend WithEvents TB303dividerod3 As System.Windows.Forms.TextBox
    Friend WithEvents TB401dividerbottom1 As System.Windows.Forms.TextBox
    Friend WithEvents TB402dividerbottom2 As System.Windows.Forms.TextBox
    Friend WithEvents TB403dividerbottom3 As System.Windows.Forms.TextBox
    Friend WithEvents TB405dividerbottom5 As System.Windows.Forms.TextBox
    Friend WithEvents TB402dividerbottom6 As System.Windows.Forms.TextBox
    Friend WithEvents TB407dividerbottom7 As System.Windows.Forms.TextBox
    Friend WithEvents TB284dividerthickness4 As System.Windows.Forms.TextBox
    Friend WithEvents TB294dividerid4 As System.Windows.Forms.TextBox
    Friend WithEvents TB304dividerod4 As System.Windows.Forms.TextBox
    Friend WithEvents TB404dividerbottom4 As System.Windows.Forms.TextBox
    Friend WithEvents TB408dividerbottom8 As System.Windows.Forms.TextBox
    Friend WithEvents TB271nrdividers1 As System.Windows.Forms.TextBox
    Friend WithEvents TB272nrdividers2 As System.Windows.Forms.TextBox
    Friend WithEvents TB273nrdividers3 As System.Windows.Forms.TextBox
    Friend WithEvents TB274nrdividers4 As System.Windows.Forms.TextBox
    Friend WithEvents TlpDraftTube1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label188draftthickness As System.Windows.Forms.Label
    Friend WithEvents TB421dtidbottom1 As System.Windows.Forms.TextBox
End Class
