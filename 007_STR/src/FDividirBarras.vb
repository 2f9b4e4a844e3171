''' <summary>
''' Divide la barra _Barra o, si es 0, las barras seleccionadas: en partes iguales, en tramos de una
''' longitud dada o en dos a una distancia del nudo inicial (ClEstructura.Barra_Dividir...).
''' </summary>
Public Class FDividirBarras

    Public Estr As ClEstructura
    Public _Barra As Integer

    Private Sub FDividirBarras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RaPartes.Checked = True
        If _Barra > 0 Then Text = "Dividir la barra " & _Barra
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            Dim Barras As New List(Of Integer)
            If _Barra > 0 Then
                Barras.Add(_Barra)
            Else
                For i As Integer = 1 To Estr.ColBarras.Count
                    If Estr.ColBarras(i).Selected Then Barras.Add(i)
                Next
            End If
            If Barras.Count = 0 Then MsgBox("Seleccione las barras a dividir") : Exit Sub
            ' Las barras nuevas se añaden al final, así que los números de la lista no cambian.
            For Each Ib As Integer In Barras
                If RaPartes.Checked Then
                    Estr.Barra_DividirEnPartesIguales(Ib, TPartes.Text.A_Integer(False))
                ElseIf RaDistancia.Checked Then
                    Estr.Barra_DividirEnDistanciasIguales(Ib, TDistancia.Text.A_Double(False))
                Else
                    Estr.Barra_DividirEnDos(Ib, TX.Text.A_Double(False))
                End If
            Next
            Estr.HayCambios = True
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Close()
    End Sub

End Class
