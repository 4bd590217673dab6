''' <summary>
''' Declares a public class with no members, fields or behavior.
''' </summary>
Public Class KM_Sprites_Manufacturer_L

End Class
