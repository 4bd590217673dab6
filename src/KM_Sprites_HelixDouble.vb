''' <summary>
''' Empty public class that declares no fields, methods, properties or behavior.
''' </summary>
Public Class KM_Sprites_HelixDouble

End Class
