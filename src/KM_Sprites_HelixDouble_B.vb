''' <summary>
''' Declares another public class; this declaration likewise contributes no members or behavior.
''' </summary>
Public Class KM_Sprites_HelixDouble_B

End Class
