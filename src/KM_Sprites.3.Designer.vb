Partial Class KM_Sprites
    Inherits System.Windows.Forms.Form





End Class
