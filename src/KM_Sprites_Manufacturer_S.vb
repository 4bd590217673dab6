''' <summary>
''' Declares a public class with no members, so its instances carry no state or behavior.
''' </summary>
Public Class KM_Sprites_Manufacturer_S
End Class
