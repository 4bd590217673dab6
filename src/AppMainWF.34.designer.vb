Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TB151nrbaffles1 As TextBox
    Friend WithEvents TB152nrbaffles2 As TextBox
    Friend WithEvents TB153nrbaffles3 As TextBox
    Friend WithEvents TB161bafflewidth1 As TextBox
    Friend WithEvents TB162bafflewidth2 As TextBox
    Friend WithEvents TB163bafflewidth3 As TextBox
    Friend WithEvents TB171bafflethickness1 As TextBox
    Friend WithEvents TB172bafflethickness2 As TextBox
    Friend WithEvents TB173bafflethickness3 As TextBox
    Friend WithEvents TB181baffletowall1 As TextBox
    Friend WithEvents TB182baffletowall2 As TextBox
    Friend WithEvents TB183baffletowall3 As TextBox
    Friend WithEvents TB191bafflebottom1 As TextBox
    Friend WithEvents TB192bafflebottom2 As TextBox
    Friend WithEvents TB193bafflebottom3 As TextBox
    Friend WithEvents TB211fblocdeg1 As TextBox
    Friend WithEvents TB212fblocdeg2 As TextBox
    Friend WithEvents TB213fblocdeg3 As TextBox
    Friend WithEvents CB027bafflestyle1 As ComboBox
    Friend WithEvents CB029bafflestyle3 As ComboBox
    Friend WithEvents CB028bafflestyle2 As ComboBox
    Friend WithEvents CB030bafflestyle4 As ComboBox
    Friend WithEvents TB154nrbaffles4 As TextBox
    Friend WithEvents TB164bafflewidth4 As TextBox
    Friend WithEvents TB174bafflethickness4 As TextBox
    Friend WithEvents TB184baffletowall4 As TextBox
    Friend WithEvents TB194bafflebottom4 As TextBox
    Friend WithEvents TB214fblocdeg4 As TextBox
End Class
