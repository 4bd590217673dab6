''' <summary>
''' Also an empty public class, with no members, state or logic.
''' </summary>
Public Class KM_Sprites_HelixDouble_D

End Class
