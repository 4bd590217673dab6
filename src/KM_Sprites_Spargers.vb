''' <summary>
''' Declares this public class without adding any members in this file.
''' </summary>
Public Class KM_Sprites_Spargers
End Class
