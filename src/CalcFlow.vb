' Declares the CalcFlow module, which holds no members and no code.
Option Explicit On
Option Strict On
Option Infer Off
Module CalcFlow

End Module
