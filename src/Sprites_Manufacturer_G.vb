''' <summary>
''' Declares a public class whose body is empty, so it adds no fields or methods.
''' </summary>
Public Class Sprites_Manufacturer_G

End Class
