''' <summary>
''' Declares a public class with no members, so it holds no state and defines no behavior.
''' </summary>
Public Class KM_Sprites_Manufacturer_P
End Class
