' Declares two enumerations nested in Control: compass-style positions with Ninguna and C, and a
' choice between the Backcolor and Forecolor properties.
Partial Class Form
    Partial Public Class Control

        Public Enum Esquinas
            Ninguna
            N
            S
            E
            W
            NE
            NW
            SE
            SW
            C
        End Enum

        Public Enum PropiedadColor
            Backcolor
            Forecolor
        End Enum

    End Class


End Class
