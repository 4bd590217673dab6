''' <summary>
''' Declares a public class with no members, so its instances carry no state.
''' </summary>
Public Class KM_Sprites_Baffles

End Class
