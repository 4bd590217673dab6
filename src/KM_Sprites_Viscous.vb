''' <summary>
''' Declares a public class with an empty body, adding no fields or methods.
''' </summary>
Public Class KM_Sprites_Viscous

End Class
