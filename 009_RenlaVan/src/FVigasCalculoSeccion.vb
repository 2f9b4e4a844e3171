Option Strict Off
Option Explicit On

''' <summary>
''' Resultado del cálculo de la sección de una viga en un punto (esfuerzos, armadura de flexión y
''' cercos), que escribe FVigas.
''' </summary>
Public Class FVigasCalculoSeccion

    ''' <summary>
    ''' Muestra las líneas del cálculo en la ventana.
    ''' </summary>
    Public Sub Mostrar(ByVal Lineas As List(Of String))
        TInforme.Text = String.Join(vbCrLf, Lineas)
        TInforme.SelectionStart = 0
    End Sub

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

End Class
