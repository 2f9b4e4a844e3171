''' <summary>
''' Holds program-wide values: standard gravity in m/s2, the decimal separator and flags.
''' </summary>
Module ModGlobal
    Public Const gl_g As Double = 9.80665 'm/s2

    Public gl_OmitirHA As Boolean = False
    Public gl_SepDec As String = EVROLIN.Sistema.SeparadorDecimal

    Public NoVerSiEsDemo As Boolean
    Public Fase As Integer

End Module
