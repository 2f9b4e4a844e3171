' Edits or adds one reinforcement-type entry in the shared collection ColTipos and draws a live
' cross-section preview of its bar layout. The caller sets ColTipos and Indice before showing the
' form. Load then fills the fields through Rellena. Accept, or the F3 key, runs Graba, which
' checks the input and writes to ColTipos; only when Graba succeeds does the form close with
' DialogResult.OK. Changes to several fields invalidate panel P1, whose Paint handler redraws the
' section from the current text values.
Imports SW.Util
Imports SL.Dibujo
Imports TallaVik

Public Class FTiposArmadoDef
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The collection is shared with the caller, so Graba's edits and additions show up there after
    ''' the form closes.
    ''' </summary>
    Public ColTipos As ColPilarTipoArmado
    ''' <summary>
    ''' A value greater than zero selects an existing entry in ColTipos to edit; zero or a negative
    ''' value makes Graba add a new entry instead.
    ''' </summary>
    Public Indice As Integer

    Private Sub BAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TSB_Aceptar.Click
        Try
            ' Graba returns False when a check fails or an exception occurs, and the form then
            ' stays open so the user can correct the fields.
            If Graba() Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TSB_Cancelar.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Function Rellena() As Boolean
        Try

            ' For a new entry the fields are left as the designer set them.
            If Indice > 0 Then
                With ColTipos(Indice)

                    Me.TNombre.Text = .Nombre
                    Me.TDiametro.Text = Format(.Diametro_redondos)
                    Me.TNZ.Text = Format(.n_Redondos_cara_lateral)
                    Me.TNY.Text = Format(.n_Redondos_cara_superior)
                    Me.TAsEsquina.Text = Format(.Incremento_As_Esquinas)
                    Me._TAncho_0.Text = Format(.Ancho_minimo)
                    Me._TAncho_1.Text = Format(.Ancho_maximo)
                    Me._TCanto_0.Text = Format(.Canto_minimo)
                    Me._TCanto_1.Text = Format(.Canto_maximo)
                    Me.TRecMeca.Text = Format(.RecMecanico)

                End With
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Every early Exit Function and every caught exception leaves the implicit Boolean result
    ''' False, so only a full save returns True.
    ''' </summary>
    Private Function Graba() As Boolean
        Try

            If Me.TNombre.Text = "" Then
                MsgBox("Nombre incorrecto")
                Me.TNombre.Focus()
                Exit Function
            End If
            If Me.TDiametro.Text.A_Double(False) <= 0 Then
                MsgBox("Diametro incorrecto")
                Me.TDiametro.Focus()
                Exit Function
            End If

            ' Both bar counts must be at least 2, so each face has a bar at each end; no field is
            ' focused for this message.
            If Me.TNY.Text.A_Integer(False) < 2 Or Me.TNZ.Text.A_Integer(False) < 2 Then
                MsgBox("Nº de redondos incorrecto")
                Exit Function
            End If

            Dim Nombre As String = Me.TNombre.Text
            ' For example, "P.1" is stored as "P_1".
            Nombre = Nombre.Replace(".", "_") 'los numeros no pueden tener puntos, ya que son decimales


            If Indice > 0 Then
                With ColTipos(Indice)
                    .Nombre = Nombre
                    .Diametro_redondos = Me.TDiametro.Text.A_Double(False)
                    .n_Redondos_cara_lateral = Me.TNZ.Text.A_Integer(False)
                    .n_Redondos_cara_superior = Me.TNY.Text.A_Integer(False)
                    .Incremento_As_Esquinas = Me.TAsEsquina.Text.A_Double(False)
                    .Ancho_minimo = Me._TAncho_0.Text.A_Double(False)
                    .Ancho_maximo = Me._TAncho_1.Text.A_Double(False)
                    .Canto_minimo = Me._TCanto_0.Text.A_Double(False)
                    .Canto_maximo = Me._TCanto_1.Text.A_Double(False)
                    .RecMecanico = Me.TRecMeca.Text.A_Double(False)

                End With

            Else
                Dim Estribos As String = ""
                ' Here the counts go in the order TNY then TNZ, while the edit branch above names
                ' them lateral (TNZ) and top (TNY); the second argument is fixed at 0 and the last
                ' is an empty string.
                ColTipos.Add(Nombre, 0, Me.TNY.Text.A_Integer(False), Me.TNZ.Text.A_Integer(False), Me.TDiametro.Text.A_Double(False),
                             Me.TAsEsquina.Text.A_Double(False), Me._TAncho_0.Text.A_Double(False), Me._TAncho_1.Text.A_Double(False),
                          Me._TCanto_0.Text.A_Double(False), Me._TCanto_1.Text.A_Double(False), Me.TRecMeca.Text.A_Double(False), Estribos)
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub FTiposArmadoDef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode

                ' F3 acts like the accept button, and any exception it raises is swallowed
                ' silently.
                Case Keys.F3
                    BAceptar_Click(Nothing, Nothing)

            End Select
        Catch ex As Exception
        End Try
    End Sub

    Dim _Eventos As MITEVEX.Form.__Eventos
    Private Sub FTiposArmadoDef_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            _Eventos = New MITEVEX.Form.__Eventos
            _Eventos.KeyPress_CorrigeComa(Me, False)
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)
            ' The fields are filled only after the input helpers have been attached to the form.
            Me.Rellena()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    Private Sub TAsEsquina_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TAsEsquina.TextChanged
        ' Forces P1 to repaint so the preview is redrawn from the current text.
        Me.P1.Invalidate()
    End Sub

    Private Sub TDiametro_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TDiametro.TextChanged
        Me.P1.Invalidate()
    End Sub

    Private Sub TNY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TNY.TextChanged
        Me.P1.Invalidate()
    End Sub

    Private Sub TNZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TNZ.TextChanged
        Me.P1.Invalidate()
    End Sub

    Private Sub TRecMeca_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRecMeca.TextChanged
        Me.P1.Invalidate()
    End Sub

    Private Sub P1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles P1.Paint
        Try
            ' The section box is 3/4 of the panel and centred in it; for a 200x100 panel that
            ' gives W=150, H=75, X=25 and Y=12.5.
            Dim Dib As New EVROLIN.Dibujo.__Dibujo(e.Graphics, Nothing, EVROLIN.Dibujo.__Dibujo.Dispositivos.control)
            Dim W_P1 As Double = Me.P1.Width * (3 / 4)
            Dim H_P1 As Double = Me.P1.Height * (3 / 4)
            Dim X_P1 As Double = (Me.P1.Width - W_P1) / 2
            Dim Y_P1 As Double = (Me.P1.Height - H_P1) / 2
            Dib.RectanguloR(X_P1, Y_P1, W_P1, H_P1, Nothing, False, Nothing)


            Dim rMecanico As Double = Me.TRecMeca.Text.A_Double(False) / 100


            Dim x As Single = X_P1 + (W_P1 / 2)
            Dim y As Single = Y_P1 + (H_P1 / 2)
            ' The red axes start at the centre and run past the box, to X_P1+1.1*W_P1 = 190 and
            ' Y_P1+1.1*H_P1 = 95 in that example.
            Dib.Linea(x, y, X_P1 + W_P1 * (1.1), y, System.Drawing.Pens.Red, "")
            Dib.Linea(x, y, x, Y_P1 + H_P1 * (1.1), System.Drawing.Pens.Red, "")

            ' The bar inset is the cover percentage applied to the box height; a cover of 10 with
            ' H=75 gives 7.5.
            Dim RedondoDiaRadio As Double = H_P1 * rMecanico


            Dim n As Integer = Me.TNY.Text.A_Integer(False)
            ' The n > 1 guard avoids dividing by zero in the spacing; with n=3 and W=150 the
            ' spacing is (150-15)/2 = 67.5, so bars sit at x = 32.5, 100 and 167.5 on both the top
            ' row and the bottom row.
            If n > 1 Then
                Dim EntreRedondos As Single = (W_P1 - (2 * RedondoDiaRadio)) / (n - 1)
                Dim xr As Single = X_P1 + RedondoDiaRadio
                Dim r As Single = Y_P1 + RedondoDiaRadio
                Dim r_CentroCOordX As Single = Y_P1 + H_P1 - RedondoDiaRadio
                For i = 1 To n
                    If i > 1 Then xr += EntreRedondos
                    ' The circle radius is fixed at W_P1/50 (3 in the example) and does not depend
                    ' on the diameter field.
                    Dib.Circulo(xr, r, W_P1 / 50, System.Drawing.Pens.Black, False, Nothing)
                    Dib.Circulo(xr, r_CentroCOordX, W_P1 / 50, System.Drawing.Pens.Black, False, Nothing)
                Next
            End If

            n = Me.TNZ.Text.A_Integer(False)
            ' Side bars are spaced over the height in the same way and are drawn on the left and
            ' right faces; the end bars fall on the same corner points as the top and bottom rows,
            ' so the corners are drawn twice.
            If n > 1 Then
                Dim EntreRedondos As Single = (H_P1 - (2 * RedondoDiaRadio)) / (n - 1)
                Dim yr As Single = Y_P1 + RedondoDiaRadio
                Dim r As Single = X_P1 + RedondoDiaRadio
                Dim r_Zsimet As Single = X_P1 + W_P1 - RedondoDiaRadio
                For i = 1 To n
                    If i > 1 Then yr += EntreRedondos
                    Dib.Circulo(r, yr, W_P1 / 50, System.Drawing.Pens.Black, False, Nothing)
                    Dib.Circulo(r_Zsimet, yr, W_P1 / 50, System.Drawing.Pens.Black, False, Nothing)
                Next
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class
