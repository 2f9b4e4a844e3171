' A named envelope of CEnvolElem states with design flags; the constructor starts it with an empty
' list.
Option Strict Off


Imports System.Math
Public Class CEnvol
    Property EstadosNoExcluyentes As Boolean
    Property ColEnvolElem As List(Of CEnvolElem)
    Property DimSoportes As Boolean
    Property DimVigas As Boolean
    Property Nombre As String

    Public Sub New()
        ColEnvolElem = New List(Of CEnvolElem)
    End Sub
End Class
