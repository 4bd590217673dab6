''' <summary>
''' Declares a public class that has no members, state or behavior.
''' </summary>
Public Class KM_Sprites_Helix

End Class
