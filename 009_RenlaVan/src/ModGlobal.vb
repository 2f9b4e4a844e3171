' Holds program-wide state: an element-type enumeration, the gravity constant, a flag, the system
' decimal separator, and the bar-diameter array that configuration reading fills and the combo
' boxes list.
Imports EVROLIN
Module ModGlobal

    '----------------------------------CONSTANTES------------------------------------

    '---------------RECUBRIMIENTO Y ESPECIALES
    Public gl_OmitirHA As Boolean = False
    Public Enum TiposElementos
        Pilar = 0
        Losa = 1
        Viga = 2
        Muro_H = 3
        Muro_V = 4
    End Enum
    Public Const gl_g As Double = 9.80665
    Public gl_SepDec As String = Sistema.SeparadorDecimal

    '------------listas 
#Region " listas de los combos "

    '-------------REDONDOS---------------
    Public RedondosDisponibles As Double()
#End Region
End Module
