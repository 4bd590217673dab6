''' <summary>
''' Declares a public class; this declaration adds no members, fields or behavior.
''' </summary>
Public Class KM_Sprites_HelixDouble_A

End Class
