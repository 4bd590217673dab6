''' <summary>
''' Declares an empty public class that has no members, state or behavior.
''' </summary>
Public Class KM_Sprites_Manufacturer_C

End Class
