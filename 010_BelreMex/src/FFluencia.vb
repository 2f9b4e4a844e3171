' A form that edits the inputs of an EHE08.Fluencia object (ages at loading, at formwork removal
' and at calculation, humidity, section area and perimeter) and shows the values its Calcular
' returns. Any edit in the six input boxes, F5 or the toolbar button leads to Calcular, which
' first copies the parsed boxes into CFluencia through InputData. CFluencia is the state all
' handlers share, and Calcular does nothing while it is Nothing, which Load relies on. Printing
' recalculates first and then delegates to the object.
Imports System.Math
Imports MITEVEX
Imports TallaVik
Public Class FFluencia

    Public CFluencia As EHE08.Fluencia

    ''' <summary>
    ''' One KeyPress handler serves all six input boxes, passing each typed key to the library's
    ''' KeyPress_CorrigeComa before the box receives it.
    ''' </summary>
    Private Sub t_a_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_p.KeyPress, TCalculo.KeyPress, TIniRetraccion.KeyPress, t_h.KeyPress, t_a.KeyPress, TIniFluencia.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub t_h_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_h.Enter
        ' The humidity hint matches the range that the TextChanged handler enforces, from 0 to
        ' 100.
        p_info.Text = "40% = seco   ---  100% = sumergido"
    End Sub

    Private Sub FFluencia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Errors from the F5 recalculation are dropped here, since Calcular already reports its
        ' own errors.
        Try
            Select Case (e.KeyCode)
                Case Is = Keys.F5 : Calcular()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FFluencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only creates an instance when the caller has not already assigned one, so a preset
            ' CFluencia and its values are kept and shown. The boxes are filled before CFluencia is
            ' assigned, so that their TextChanged does not read the boxes still empty into it.
            Dim C As EHE08.Fluencia = If(CFluencia, New EHE08.Fluencia)
            ' With CFluencia cleared, each TextChanged raised by the assignments below reaches
            ' Calcular and exits at its Nothing check.
            CFluencia = Nothing
            TIniFluencia.Text = C.TIniFluencia.ToString : TIniRetraccion.Text = C.TIniRetraccion.ToString
            TCalculo.Text = C.TCalculo.ToString : t_h.Text = C.Humedad.ToString
            t_a.Text = C.AreaSeccion.ToString : t_p.Text = C.Perimetro.ToString
            CFluencia = C
            ' One calculation after all boxes are filled shows results for the starting values.
            Calcular()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub Calcular()

        Try
            If CFluencia Is Nothing Then Exit Sub
            ' The boxes are copied first so that the object computes from what is on screen. A
            ' parse error there is shown by InputData itself, and the calculation then runs with
            ' whatever values were already assigned.
            InputData()
            Dim fi, eps, l, h, fs, b1, b2, b3, bd, bf, b0, b0s As Double
            CFluencia.Calcular(fi, eps, l, h, fs, b1, b2, b3, bd, bf, b0, b0s)
            p_l.Text = Format(l, "0.0000")
            p_e.Text = Format(h, "0.0000")
            p_f.Text = Format(fs, "0.0000")
            p_b1.Text = Format(b1, "0.0000")
            p_b2.Text = Format(b2, "0.0000")
            p_b3.Text = Format(b3, "0.0000")
            p_fi.Text = Format(fi, "0.0000")
            ' Small strains use scientific notation, so 0.00025 displays as 2.500e-04.
            p_e1.Text = Format(bd, "0.000e+00")
            p_e2.Text = Format(bf, "0.000e+00")
            ' This label shows the difference b0 - b0s, not either value alone.
            p_e3.Text = Format(b0 - b0s, "0.000e+00")
            p_eps.Text = Format(eps, "0.000e+00")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub InputData()
        Try
            With CFluencia
                .TCalculo = TCalculo.Text.A_Double(False)
                .TIniFluencia = TIniFluencia.Text.A_Double(False)
                .TIniRetraccion = TIniRetraccion.Text.A_Double(False)
                .Humedad = t_h.Text.A_Double(False)
                .AreaSeccion = t_a.Text.A_Double(False)
                .Perimetro = t_p.Text.A_Double(False)
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TIniFluencia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TIniFluencia.TextChanged, t_h.TextChanged, TIniRetraccion.TextChanged, t_a.TextChanged, t_p.TextChanged, TCalculo.TextChanged
        ' Setting a box's text raises this handler again. Typing 120 into humidity sets "100", the
        ' nested call finds it in range and runs Calcular, and then the outer call runs Calcular a
        ' second time.
        If t_h.Text.A_Double(False) > 100 Then t_h.Text = "100"
        If t_h.Text.A_Double(False) < 0 Then t_h.Text = "0"
        If TIniFluencia.Text.A_Double(False) < 0 Then TIniFluencia.Text = "0"
        If TIniRetraccion.Text.A_Double(False) < 0 Then TIniRetraccion.Text = "0"
        Calcular()
    End Sub

    Private Sub t_a_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_a.Leave, t_h.Leave
        p_info.Text = ""
    End Sub

    Private Sub TIniFluencia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TIniFluencia.Enter
        p_info.Text = "Edad en la Puesta en carga"
    End Sub
    Private Sub TIniFluencia_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TIniFluencia.Leave
        p_info.Text = ""
    End Sub
    Private Sub TIniRetraccion_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TIniRetraccion.Enter
        p_info.Text = "Edad en el Desencofrado"
    End Sub
    Private Sub TIniRetraccion_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TIniRetraccion.Leave
        p_info.Text = ""
    End Sub

    Private Sub TSB_Calcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Calcular.Click
        Calcular()
    End Sub
    Private Sub TSB_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Imprimir.Click
        Try
            ' Recalculating first makes the printed object hold the boxes' current values.
            Calcular()
            CFluencia.Imprimir()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
End Class
