''' <summary>
''' Declares a public class with no members, so it holds no state or behavior.
''' </summary>
Public Class KM_Sprites_3D

End Class
