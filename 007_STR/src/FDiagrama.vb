' Lets the user choose which result diagram to draw for a structure and how to draw it. On load it
' reads the current choices from the shared ClEstructura, and each later change is written
' straight back to it. Load fills the 24-entry concomitant list, restores the radio buttons and
' check boxes from Estr, and disables the options Estr rules out. Setting those controls fires
' their change handlers, and nearly all of them end in Ocultar. Ocultar decides which controls are
' visible for the current diagram and hypothesis type, then rebuilds the concomitant code pair
' from the check box and the list.
Imports TallaVik

Public Class FDiagrama

    ''' <summary>
    ''' Structure whose display settings the form reads and edits in place; Load and most handlers
    ''' use it without a Nothing check, so it must be assigned before the form is shown.
    ''' </summary>
    Public Estr As ClEstructura
    ''' <summary>
    ''' Screen position applied in Load; both must be set before the form is shown.
    ''' </summary>
    Public CoordenadaTop As Integer
    Public CoordenadaLeft As Integer

#Region "Evento"
    ''' <summary>
    ''' Reapplies the visibility rules and recomputes the concomitant codes each time the form gets
    ''' focus.
    ''' </summary>
    Private Sub FDiagrama_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Ocultar()
    End Sub
    Private Sub FDiagrama_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Left = CoordenadaLeft
            Me.Top = CoordenadaTop

            ' Four blocks of six in the fixed order Nx, Qy, Qz, Tx, My, Mz: maximum, minimum,
            ' absolute maximum, absolute minimum. The restore below and the decoding in Ocultar
            ' both depend on this order to convert between list index and the (tipo, esfuerzo)
            ' pair.
            CEsfMax.Items.Add("Nx máximo")
            CEsfMax.Items.Add("Qy máximo")
            CEsfMax.Items.Add("Qz máximo")
            CEsfMax.Items.Add("Tx máximo")
            CEsfMax.Items.Add("My máximo")
            CEsfMax.Items.Add("Mz máximo")
            CEsfMax.Items.Add("Nx mínimo")
            CEsfMax.Items.Add("Qy mínimo")
            CEsfMax.Items.Add("Qz mínimo")
            CEsfMax.Items.Add("Tx mínimo")
            CEsfMax.Items.Add("My mínimo")
            CEsfMax.Items.Add("Mz mínimo")
            CEsfMax.Items.Add("Abs(Nx) máximo")
            CEsfMax.Items.Add("Abs(Qy) máximo")
            CEsfMax.Items.Add("Abs(Qz) máximo")
            CEsfMax.Items.Add("Abs(Tx) máximo")
            CEsfMax.Items.Add("Abs(My) máximo")
            CEsfMax.Items.Add("Abs(Mz) máximo")
            CEsfMax.Items.Add("Abs(Nx) mínimo")
            CEsfMax.Items.Add("Abs(Qy) mínimo")
            CEsfMax.Items.Add("Abs(Qz) mínimo")
            CEsfMax.Items.Add("Abs(Tx) mínimo")
            CEsfMax.Items.Add("Abs(My) mínimo")
            CEsfMax.Items.Add("Abs(Mz) mínimo")

            If Estr.LeyConcomitante = 0 Then
                CConco.CheckState = System.Windows.Forms.CheckState.Unchecked
            Else
                ' Encodes the stored pair as a list index, e.g. LeyConcomitanteTipo 3 and
                ' LeyConcomitante 5 give (3-1)*6+5-1 = 16, "Abs(My) máximo".
                CEsfMax.SelectedIndex = (Estr.LeyConcomitanteTipo - 1) * 6 + Estr.LeyConcomitante - 1
                ' The index is set before the box is checked. The index change runs Ocultar, which
                ' zeroes the codes while the box is still unchecked. If checking changes the box,
                ' its handler runs Ocultar again and rebuilds the codes from the index just
                ' restored.
                CConco.CheckState = System.Windows.Forms.CheckState.Checked
            End If

            Select Case Estr.LeyActual
                Case 0
                    Me._o_diagram_0.Checked = True
                Case 1
                    Me._o_diagram_1.Checked = True
                Case 2
                    Me._o_diagram_2.Checked = True
                Case 3
                    Me._o_diagram_3.Checked = True
                Case 4
                    Me._o_diagram_4.Checked = True
                Case 5
                    Me._o_diagram_5.Checked = True
                Case 6
                    Me._o_diagram_6.Checked = True
                Case 7
                    Me._o_diagram_7.Checked = True
            End Select

            ' The fibre code is stored 1-based while the buttons are 0-based; CambiarFibra writes
            ' Index + 1 back.
            Select Case Estr.LeyTensionesFibra - 1
                Case 0
                    Me._OFibra_0.Checked = True
                Case 1
                    Me._OFibra_1.Checked = True
                Case 2
                    Me._OFibra_2.Checked = True
                Case 3
                    Me._OFibra_3.Checked = True
            End Select

            ' Restores the deformed-shape type check box straight from the stored value.
            Me.ch_tipo_def.Checked = Estr.LeyDeformadaTipo

            Select Case Estr.LeyDeformadaDireccion
                Case 1
                    Me._o_dir_def_1.Checked = True
                Case 2
                    Me._o_dir_def_2.Checked = True
                Case 3
                    Me._o_dir_def_3.Checked = True
            End Select

            ' Diagram options 1 to 6 are disabled whenever the structure's indexed value for that
            ' number is False; options 0 and 7 stay available.
            If Not Estr(1) Then _o_diagram_1.Enabled = False
            If Not Estr(2) Then _o_diagram_2.Enabled = False
            If Not Estr(3) Then _o_diagram_3.Enabled = False
            If Not Estr(4) Then _o_diagram_4.Enabled = False
            If Not Estr(5) Then _o_diagram_5.Enabled = False
            If Not Estr(6) Then _o_diagram_6.Enabled = False
            ' Deformed directions 1 and 2 are disabled when the matching OrdG entry is zero;
            ' direction 3 is never disabled here.
            If Estr.OrdG(1) = 0 Then _o_dir_def_1.Enabled = False
            If Estr.OrdG(2) = 0 Then _o_dir_def_2.Enabled = False

            ' The stored section is restored only if the concomitant box ended up checked.
            ' Checking _OSeccion_1 fires its handler, which shows the bar and x boxes before they
            ' are filled.
            If Estr.LeyConcomitanteSeccionDada Then
                If Me.CConco.Checked Then
                    _OSeccion_1.Checked = True
                    Me.TBarra.Text = Format(Estr.LeyConcomitanteSecBarra, "")
                    Me.Tx.Text = Format(Estr.LeyConcomitanteSec_x, "")
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TBarra_Enter(sender As Object, e As EventArgs) Handles TBarra.Enter
        TBarra.SelectAll()
    End Sub
    Private Sub Tx_Enter(sender As Object, e As EventArgs) Handles Tx.Enter
        Me.Tx.SelectAll()
    End Sub

    ''' <summary>
    ''' Validates both text boxes whenever either loses focus, so a bad bar number sends focus back
    ''' to TBarra even when leaving Tx.
    ''' </summary>
    Private Sub TBarra_Leave(sender As Object, e As EventArgs) Handles TBarra.Leave, Tx.Leave
        Try
            Dim bar As Integer = TBarra.Text.A_Integer(False)
            ' Bars are looked up by number from 1 to ColBarras.Count; zero, negative or unparsable
            ' input is rejected before x is read.
            If bar > 0 And bar <= Estr.ColBarras.Count Then
            Else
                MsgBox("Barra incorrecta")
                TBarra.Focus()
                Exit Sub
            End If

            Dim texto As String = UCase(Tx.Text)
            Dim xx As Double
            ' An "L" in the text (case-insensitive after UCase) is replaced by the formatted bar
            ' length, so typing L for a 6.0 bar becomes "6" and passes the range check as the far
            ' end.
            If InStr(texto, "L") > 0 Then
                xx = Estr.ColBarras(bar).L
                texto = texto.Replace("L", Format(xx, ""))
            End If

            xx = texto.A_Double(False)

            ' x is checked against zero and the bar length.
            If xx < 0 Or xx > Estr.ColBarras(bar).L Then
                MsgBox("x incorrecta. Máximo =" & Estr.ColBarras(bar).L)
                Tx.Focus()
                Exit Sub
            Else
                ' Bar and x are stored only together, after both pass validation.
                Estr.LeyConcomitanteSecBarra = bar
                Estr.LeyConcomitanteSec_x = xx
                Exit Sub
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Central refresh called by nearly every handler. It first restores default visibility, then
    ''' applies rules by diagram and by hypothesis type, relabels CConco, and finally writes the
    ''' concomitant codes to Estr from the current control state.
    ''' </summary>
    Private Sub Ocultar()
        Try
            CConco.Visible = True
            ch_tipo_def.Visible = True
            FrTensiones.Visible = False
            If Estr Is Nothing Then Exit Sub
            Select Case Estr.LeyActual
                Case 0
                    Me.FrDespla.Visible = True
                    Me.ch_tipo_def.Visible = True
                    Me.CConco.Visible = False
                    ' Unchecking here fires CConco_CheckedChanged, which calls Ocultar once more.
                    ' The nested call finds the box already unchecked, so it does not recurse
                    ' further.
                    Me.CConco.CheckState = CheckState.Unchecked
                Case 7
                    Me.CConco.Visible = False
                    Me.CConco.CheckState = CheckState.Unchecked
                    Me.ch_tipo_def.Visible = False
                    Me.FrDespla.Visible = False
                    Me.FrTensiones.Visible = True
                Case Else
                    Me.CConco.Visible = True
                    Me.FrDespla.Visible = False
                    Me.ch_tipo_def.Visible = False
            End Select

            ' Runs after the diagram rules and can only hide or uncheck further. PP and Envolvente
            ' always hide both options; SC hides them only when there are no envelopes.
            Select Case Estr.HipotesisActualTipo
                Case TipoHipotesis.PP
                    Me.ch_tipo_def.Visible = False
                    Me.CConco.Visible = False
                    Me.CConco.CheckState = CheckState.Unchecked
                Case TipoHipotesis.Otras
                Case TipoHipotesis.SC
                    If Estr.ColEnvol.Count = 0 Then
                        Me.ch_tipo_def.Visible = False
                        Me.CConco.Visible = False
                        Me.CConco.CheckState = CheckState.Unchecked
                    End If
                Case TipoHipotesis.Desplaza
                Case TipoHipotesis.Envolvente
                    Me.ch_tipo_def.Visible = False
                    Me.CConco.Visible = False
                    Me.CConco.CheckState = CheckState.Unchecked

            End Select

            ' For a LeyActual outside 0 to 7 the lookup returns Nothing, and the exception goes to
            ' the Catch, skipping the code update below.
            Me.CConco.Text = DimeRaDiagrama(Estr.LeyActual).Text + " concomitante de:"

            If CConco.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                Estr.LeyConcomitante = 0
                Estr.LeyConcomitanteTipo = 0
            Else
                ' Decodes the 1-based list position back into the pair, e.g. index 16 gives 17,
                ' which falls in 13 to 18, so tipo 3 and esfuerzo 17-12 = 5.
                Estr.LeyConcomitante = Me.CEsfMax.SelectedIndex + 1
                Select Case Estr.LeyConcomitante
                    Case 1 To 6
                        Estr.LeyConcomitanteTipo = 1
                    Case 7 To 12
                        Estr.LeyConcomitanteTipo = 2
                        Estr.LeyConcomitante = Estr.LeyConcomitante - 6
                    Case 13 To 18
                        Estr.LeyConcomitanteTipo = 3
                        Estr.LeyConcomitante = Estr.LeyConcomitante - 12
                    Case 19 To 24
                        Estr.LeyConcomitanteTipo = 4
                        Estr.LeyConcomitante = Estr.LeyConcomitante - 18
                    ' Covers an empty selection: SelectedIndex -1 gives 0, so both codes are
                    ' cleared.
                    Case Else
                        Estr.LeyConcomitanteTipo = 0
                        Estr.LeyConcomitante = 0
                End Select
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Maps a diagram number to its radio button, returning Nothing for any other number.
    ''' </summary>
    Private Function DimeRaDiagrama(ByVal I As Integer) As RadioButton
        Try
            Select Case I
                Case 0
                    Return Me._o_diagram_0
                Case 1
                    Return Me._o_diagram_1
                Case 2
                    Return Me._o_diagram_2
                Case 3
                    Return Me._o_diagram_3
                Case 4
                    Return Me._o_diagram_4
                Case 5
                    Return Me._o_diagram_5
                Case 6
                    Return Me._o_diagram_6
                Case 7
                    Return Me._o_diagram_7
                Case Else
                    Return Nothing
            End Select
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            DimeRaDiagrama = Nothing
        End Try
    End Function

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            If Estr.HipotesisActualTipo = TipoHipotesis.SC Then
                If CConco.Checked Then
                    ' Positions 19 to 24 are the absolute-minimum block; with SC hypotheses the
                    ' form stays open until another entry is chosen or the box is unchecked.
                    If Me.CEsfMax.SelectedIndex + 1 > 18 Then
                        MsgBox("No permitido concomitantes del mínimo absoluto en combinaciones")
                        Exit Sub
                    End If
                End If
            End If
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ocultar runs first so the codes and labels are updated before the list and section frame are
    ''' shown or hidden to match the box.
    ''' </summary>
    Private Sub CConco_CheckedChanged(sender As Object, e As EventArgs) Handles CConco.CheckedChanged
        Try
            Ocultar()
            Me.CEsfMax.Visible = Me.CConco.Checked
            Me.FrSeccionConcomitante.Visible = Me.CConco.Checked
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub CEsfMax_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CEsfMax.SelectedIndexChanged
        ' The display name is stored from the item text; Ocultar then stores the numeric codes.
        Estr.LeyConcomitanteNombre = Me.CEsfMax.Text
        Ocultar()
    End Sub

    Private Sub ch_tipo_def_CheckedChanged(sender As Object, e As EventArgs) Handles ch_tipo_def.CheckedChanged
        Estr.LeyDeformadaTipo = Me.ch_tipo_def.Checked
        Ocultar()
    End Sub
#End Region

#Region "Cambiar"
    Private Sub _o_diagram_0_CheckedChanged(sender As Object, e As EventArgs) Handles _o_diagram_0.CheckedChanged
        CambiarDiagrama(0)
    End Sub

    ''' <summary>
    ''' Stores the chosen diagram and its label, then refreshes so the CConco caption follows the
    ''' new diagram. Returns True on success and False if an error was reported.
    ''' </summary>
    Private Function CambiarDiagrama(ByVal Index As Integer) As Boolean
        Try
            Estr.LeyActual = Index
            Estr.LeyActualNombre = DimeRaDiagrama(Index).Text
            Ocultar()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Stores the deformed-shape direction (1 to 3) and refreshes; returns False only after a
    ''' reported error.
    ''' </summary>
    Private Function CambiarMov(ByVal Index As Integer) As Boolean
        Try
            Estr.LeyDeformadaDireccion = Index
            Ocultar()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Stores the 1-based fibre code when Estr exists, and renames diagram option 7 to include the
    ''' fibre label. Through Ocultar, the CConco caption picks up that new name when diagram 7 is
    ''' current.
    ''' </summary>
    Private Function CambiarFibra(ByVal Index As Integer, ByVal Texto As String) As Boolean
        Try
            If Not Estr Is Nothing Then
                Estr.LeyTensionesFibra = Index + 1
            End If
            _o_diagram_7.Text = "Tensiones " + Texto
            Ocultar()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub _o_diagram_1_CheckedChanged(sender As Object, e As EventArgs) Handles _o_diagram_1.CheckedChanged

        CambiarDiagrama(1)

    End Sub
    Private Sub _o_diagram_2_CheckedChanged(sender As Object, e As EventArgs) Handles _o_diagram_2.CheckedChanged
        CambiarDiagrama(2)
    End Sub

    Private Sub _o_diagram_3_CheckedChanged(sender As Object, e As EventArgs) Handles _o_diagram_3.CheckedChanged
        CambiarDiagrama(3)
    End Sub

    Private Sub _o_diagram_4_CheckedChanged(sender As Object, e As EventArgs) Handles _o_diagram_4.CheckedChanged
        CambiarDiagrama(4)
    End Sub

    Private Sub _o_diagram_5_CheckedChanged(sender As Object, e As EventArgs) Handles _o_diagram_5.CheckedChanged
        CambiarDiagrama(5)
    End Sub

    Private Sub _o_diagram_6_CheckedChanged(sender As Object, e As EventArgs) Handles _o_diagram_6.CheckedChanged
        CambiarDiagrama(6)
    End Sub

    Private Sub _o_diagram_7_CheckedChanged(sender As Object, e As EventArgs) Handles _o_diagram_7.CheckedChanged
        CambiarDiagrama(7)
    End Sub

    Private Sub _o_dir_def_1_CheckedChanged(sender As Object, e As EventArgs) Handles _o_dir_def_1.CheckedChanged
        CambiarMov(1)
    End Sub
    Private Sub _o_dir_def_2_CheckedChanged(sender As Object, e As EventArgs) Handles _o_dir_def_2.CheckedChanged
        CambiarMov(2)
    End Sub

    Private Sub _o_dir_def_3_CheckedChanged(sender As Object, e As EventArgs) Handles _o_dir_def_3.CheckedChanged
        CambiarMov(3)
    End Sub

    Private Sub _OFibra_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _OFibra_0.CheckedChanged
        CambiarFibra(0, _OFibra_0.Text)
    End Sub

    Private Sub _OFibra_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _OFibra_1.CheckedChanged
        CambiarFibra(1, _OFibra_1.Text)
    End Sub

    Private Sub _OFibra_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _OFibra_2.CheckedChanged
        CambiarFibra(2, _OFibra_2.Text)
    End Sub

    Private Sub _OFibra_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _OFibra_3.CheckedChanged
        CambiarFibra(3, _OFibra_3.Text)
    End Sub


    ''' <summary>
    ''' Shared by both section buttons: _OSeccion_1 means the user gives a specific bar and x. That
    ''' choice shows their inputs and is recorded in LeyConcomitanteSeccionDada.
    ''' </summary>
    Private Sub _OSeccion_0_CheckedChanged(sender As Object, e As EventArgs) Handles _OSeccion_1.CheckedChanged, _OSeccion_0.CheckedChanged
        Try
            Me.TBarra.Visible = _OSeccion_1.Checked
            Me.LBarra.Visible = _OSeccion_1.Checked
            Me.Lx.Visible = _OSeccion_1.Checked
            Me.Tx.Visible = _OSeccion_1.Checked
            If Not Estr Is Nothing Then
                Estr.LeyConcomitanteSeccionDada = _OSeccion_1.Checked
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

End Class
