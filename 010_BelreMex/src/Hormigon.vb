' Nested concrete class implementing Estructura.IHormigon; holds only a six-value grade
' enumeration.
Partial Public Class EHE08
Partial Public Class Hormigon
    Implements Estructura.IHormigon
    ''' <summary>
    ''' With no explicit values, HA_25 is 0 and each grade adds one, so HA_50 is 5.
    ''' </summary>
    Enum EHormigon18_08
        HA_25
        HA_30
        HA_35
        HA_40
        HA_45
        HA_50
    End Enum

#Region "Lógica de usuario Identifica y copia y pega desde solidworks"

#End Region
End Class
End Class
