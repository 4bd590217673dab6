Partial Class AppMainWF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TbSievePctPassed2 As TextBox
    Friend WithEvents TbSievePctPassed3 As TextBox
    Friend WithEvents TbSievePctPassed4 As TextBox
    Friend WithEvents TbSievePctPassed5 As TextBox
    Friend WithEvents TbSievePctPassed6 As TextBox
    Friend WithEvents TbSievePctPassed7 As TextBox
    Friend WithEvents TbSievePctPassed8 As TextBox
    Friend WithEvents TbSievePctPassed9 As TextBox
    Friend WithEvents TbSievePctPassed10 As TextBox
    Friend WithEvents CbSieveD2 As ComboBox
    Friend WithEvents CbSieveD3 As ComboBox
    Friend WithEvents CbSieveD4 As ComboBox
    Friend WithEvents CbSieveD5 As ComboBox
    Friend WithEvents CbSieveD6 As ComboBox
    Friend WithEvents CbSieveD7 As ComboBox
    Friend WithEvents CbSieveD8 As ComboBox
    Friend WithEvents CbSieveD9 As ComboBox
    Friend WithEvents CbSieveD10 As ComboBox
    Friend WithEvents CbSieveD1 As ComboBox
    Friend WithEvents CbD10Value As ComboBox
    Friend WithEvents CbD20Value As ComboBox
    Friend WithEvents CbD30Value As ComboBox
    Friend WithEvents CbD40Value As ComboBox
    Friend WithEvents CbD50Value As ComboBox
    Friend WithEvents CbD60Value As ComboBox
    Friend WithEvents CbD70Value As ComboBox
    Friend WithEvents CbD80Value As ComboBox
    Friend WithEvents CbD90Value As ComboBox
    Friend WithEvents CB028psd01 As ComboBox
    Friend WithEvents CB029psd02 As ComboBox
End Class
