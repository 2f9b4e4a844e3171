''' <summary>
''' Preferencias: unidades de la estructura (y las de defecto de la sesión), formatos numéricos,
''' puntos de interpolación, idioma, colores de las leyes y fuente. Se guardan en la sesión
''' (My.Settings). Los colores y opciones del dibujo del modelo están en FDibujo.
''' </summary>
Public Class FPreferencias

    ''' <summary>
    ''' Must be set before the form is shown. Load and BAceptar use both its own units and its
    ''' Sesion defaults.
    ''' </summary>
    Public Estructura As ClEstructura

    Private Sub FPreferencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            With Estructura.Sesion
                ' The structure's own unit wins, and an empty one falls back to the session
                ' default. For example, if Ud_Fza is empty and the session holds "kN", the box
                ' shows "kN".
                CoUdFuerza.Text = If(Estructura.Ud_Fza <> "", Estructura.Ud_Fza, .Ud_Fuerza)
                CoUdLongitud.Text = If(Estructura.Ud_Longitud <> "", Estructura.Ud_Longitud, .Ud_Longitud)
                TFmtEsfuerzos.Text = .FmtEsfuerzos
                TFmtDesplazamientos.Text = .FmtDesplazamientos
                TFmtDistancia.Text = .FmtDistancia
                TNPuntos.Text = Format(.NPuntosInterpolacion)
                ' Any language other than Ingles shows as index 0. On accept, index 1 maps back to
                ' Ingles and any other index to Español.
                CoIdioma.SelectedIndex = If(.Idioma = Idioma.Ingles, 1, 0)
                LColorLey_N.BackColor = .ColorLey_N
                LColorLey_Q.BackColor = .ColorLey_Q
                LColorLey_M.BackColor = .ColorLey_M
                LColorLey_T.BackColor = .ColorLey_T
                LColorLeyDeformada.BackColor = .ColorLeyDeformada
                LColorLey_LI.BackColor = .ColorLey_LI
                LColorCargasSuperficiales.BackColor = .ColorCargasSuperficiales
                BFuente.Font = .FuenteDefecto
                BFuente.Text = .FuenteDefecto.Name & " " & Format(.FuenteDefecto.SizeInPoints)
            End With
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            ' Every check runs before anything is stored, so a refused entry changes neither the
            ' structure nor the session.
            Dim NPuntos As Integer = TNPuntos.Text.A_Integer(False)
            If NPuntos <= 0 Then
                MsgBox("El número de puntos de interpolación debe ser mayor que 0")
                Exit Sub
            End If
            ' Units are compared trimmed, so a box holding only spaces is refused.
            If CoUdFuerza.Text.Trim = "" Or CoUdLongitud.Text.Trim = "" Then
                MsgBox("Indique las unidades de fuerza y de longitud")
                Exit Sub
            End If
            ' HayCambios is raised only when the units differ from the structure's own. A
            ' structure loaded with empty units and shown the session's "kN" gets "kN" written to
            ' it and is marked changed on the first accept.
            If Estructura.Ud_Fza <> CoUdFuerza.Text.Trim Or Estructura.Ud_Longitud <> CoUdLongitud.Text.Trim Then
                Estructura.Ud_Fza = CoUdFuerza.Text.Trim
                Estructura.Ud_Longitud = CoUdLongitud.Text.Trim
                Estructura.HayCambios = True
            End If
            ' The same units also become the session defaults, whether or not the structure's
            ' units changed.
            With Estructura.Sesion
                .Ud_Fuerza = CoUdFuerza.Text.Trim
                .Ud_Longitud = CoUdLongitud.Text.Trim
                ' An empty format box keeps the previous format instead of storing an empty one.
                If TFmtEsfuerzos.Text <> "" Then .FmtEsfuerzos = TFmtEsfuerzos.Text
                If TFmtDesplazamientos.Text <> "" Then .FmtDesplazamientos = TFmtDesplazamientos.Text
                If TFmtDistancia.Text <> "" Then .FmtDistancia = TFmtDistancia.Text
                .NPuntosInterpolacion = NPuntos
                .Idioma = If(CoIdioma.SelectedIndex = 1, Idioma.Ingles, Idioma.Español)
                .ColorLey_N = LColorLey_N.BackColor
                .ColorLey_Q = LColorLey_Q.BackColor
                .ColorLey_M = LColorLey_M.BackColor
                .ColorLey_T = LColorLey_T.BackColor
                .ColorLeyDeformada = LColorLeyDeformada.BackColor
                .ColorLey_LI = LColorLey_LI.BackColor
                .ColorCargasSuperficiales = LColorCargasSuperficiales.BackColor
                .FuenteDefecto = BFuente.Font
            End With
            ' Settings are written out only here, after all values are assigned; cancelling saves
            ' nothing.
            My.Settings.Save()
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Close()
    End Sub

    ''' <summary>
    ''' One handler serves all seven color labels; sender tells which label was clicked. Each chosen
    ''' color stays in the label's BackColor until BAceptar copies it to the session.
    ''' </summary>
    Private Sub LColor_Click(sender As Object, e As EventArgs) Handles LColorLey_N.Click, LColorLey_Q.Click, LColorLey_M.Click, LColorLey_T.Click,
                                                                      LColorLeyDeformada.Click, LColorLey_LI.Click, LColorCargasSuperficiales.Click
        Try
            Dim L As Label = DirectCast(sender, Label)
            ' The dialog starts at the label's current color; cancelling it leaves the label as it
            ' was.
            Using CD As New ColorDialog With {.Color = L.BackColor}
                If CD.ShowDialog(Me) = DialogResult.OK Then L.BackColor = CD.Color
            End Using
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The chosen font is held on the button itself and only reaches the session on accept.
    ''' </summary>
    Private Sub BFuente_Click(sender As Object, e As EventArgs) Handles BFuente.Click
        Try
            Using FD As New FontDialog With {.Font = BFuente.Font}
                If FD.ShowDialog(Me) = DialogResult.OK Then
                    BFuente.Font = FD.Font
                    BFuente.Text = FD.Font.Name & " " & Format(FD.Font.SizeInPoints)
                End If
            End Using
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

End Class
