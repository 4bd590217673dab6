''' <summary>
''' Declares a public class with no fields, methods or behavior of its own.
''' </summary>
Public Class KM_Sprites_HelixDouble_C

End Class
