''' <summary>
''' Program-wide values: a decimal separator read once at startup, and standard gravity.
''' </summary>
Public Module ModGlobal

    Public gl_SepDec As String = EVROLIN.Sistema.SeparadorDecimal
    Public Const gl_g As Double = 9.80665 ' m/s2

End Module
