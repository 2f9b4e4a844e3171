''' <summary>
''' Desplaza o copia por un incremento (X, Y, Z). Accion 0 desplaza los nudos seleccionados y los de
''' las barras seleccionadas, 1 copia la selección (ClEstructura.PegarSeleccion) el número de veces
''' pedido y 2 desplaza el nudo _Nudo.
''' </summary>
Public Class FDesplazar

    Public Estr As ClEstructura
    Public Accion As Integer
    ''' <summary>
    ''' Read only when Accion is 2.
    ''' </summary>
    Public _Nudo As Integer

    Private Sub FDesplazar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Select Case Accion
                Case 0 : Text = "Desplazar la selección"
                Case 1 : Text = "Copiar la selección"
                Case 2 : Text = "Desplazar el nudo " & _Nudo
            End Select
            ' The copy count matters only when copying.
            TCopias.Enabled = (Accion = 1)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            Dim Dx As Double = TDx.Text.A_Double(False)
            Dim Dy As Double = TDy.Text.A_Double(False)
            Dim Dz As Double = TDz.Text.A_Double(False)
            Select Case Accion
                Case 1
                    Dim N As Integer = TCopias.Text.A_Integer(False)
                    If N < 1 Then MsgBox("Número de copias incorrecto") : Exit Sub
                    For k As Integer = 1 To N
                        ' Every copy is offset from the original selection by k times the
                        ' increment, so with Dx = 2 and three copies the copies land at +2, +4 and
                        ' +6.
                        Estr.PegarSeleccion(0, 0, 0, Dx * k, Dy * k, Dz * k)
                    Next
                Case Else
                    Dim Nudos As New List(Of Integer)
                    If Accion = 2 Then
                        Nudos.Add(_Nudo)
                    Else
                        For i As Integer = 1 To Estr.ColNudos.Count
                            If Estr.ColNudos(i).Selected Then Nudos.Add(i)
                        Next
                        ' A node that belongs to several selected bars, or is also selected
                        ' itself, is listed once so it is moved only once.
                        For i As Integer = 1 To Estr.ColBarras.Count
                            If Estr.ColBarras(i).Selected Then
                                If Not Nudos.Contains(Estr.ColBarras(i).NNeg) Then Nudos.Add(Estr.ColBarras(i).NNeg)
                                If Not Nudos.Contains(Estr.ColBarras(i).NPos) Then Nudos.Add(Estr.ColBarras(i).NPos)
                            End If
                        Next
                    End If
                    For Each n As Integer In Nudos
                        With Estr.ColNudos(n)
                            ' The stored expression is replaced by the literal of the evaluated
                            ' coordinate plus the increment.
                            .ExprX = EVROLIN.Datos.PA_Texto(.X + Dx)
                            .ExprY = EVROLIN.Datos.PA_Texto(.Y + Dy)
                            .ExprZ = EVROLIN.Datos.PA_Texto(.Z + Dz)
                        End With
                    Next
                    ' Coordinates must be re-evaluated from the new expressions before lengths are
                    ' recomputed. Every bar is recomputed, because a moved node can also end bars
                    ' that are not selected.
                    Estr.ColNudos.EvaluarCoodenadas(Estr.Parametros, Estr.VA)
                    For i As Integer = 1 To Estr.ColBarras.Count
                        Estr.Barra_CalcLongitud(i)
                    Next
            End Select
            ' This is reached after either branch.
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
