''' <summary>
''' Declares a public class with no fields, methods or other members.
''' </summary>
Public Class KM_Sprites_3D_GlassLined

End Class
