''' <summary>
''' Declares a public class with no fields, methods or state.
''' </summary>
Public Class KM_Sprites_Manufacturer_E

End Class
