''' <summary>
''' Declares a public class that has no fields, methods or behavior.
''' </summary>
Public Class KM_Sprites_3D_DiskTurbines

End Class
