''' <summary>
''' Declares an empty public class with no fields, methods or constructors.
''' </summary>
Public Class KM_Sprites_Helix_A

End Class
