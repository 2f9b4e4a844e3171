' Edits the view-limiting options of the structure held in Estr and manages named sets of clipping
' planes stored in Estr.ColPlanosTrabajo. Index 0, 1 and 2 stand for the XZ plane (bounded in Y),
' the YZ plane (bounded in X) and the XY plane (bounded in Z), and the ControlXxx helpers turn
' that index into the matching control. Load copies Estr into the controls. BAceptar checks the
' ranges, writes them back and closes the form. BGrabar, BBorrar and the combo's selection handler
' save, delete and recall named sets, and RellenaCoPlanos refreshes the combo after each change.
Imports TallaVik

Public Class FPlanoTrabajo
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load reads it at once and several
    ''' handlers write to it directly.
    ''' </summary>
    Public Estr As ClEstructura
    Private Sub FPlanoTrabajo_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load

        Try

            ' Checking the radio button fires its CheckedChanged handler, which writes the same
            ' index back to Estr.PlanoTrabajo.
            ControlOplano(Estr.PlanoTrabajo).Checked = True

            ' Checking ChW fires ChW_CheckedChanged, which shows the FrDib frame.
            If Estr.OpcDib_LimitarVista = True Then
                ChW.CheckState = CheckState.Checked
            End If

            ' Each checkbox fires its own handler, which shows that plane's range frame. The
            ' bounds are loaded even when the plane is unchecked, so the boxes keep their last
            ' stored values.
            If Estr.OpcDib_LimitarVista_XZ = True Then _ChPlano_0.Checked = True
            _TMinima_0.Text = Format(Estr.OpcDib_LimitarVista_Ymin, "")
            _TMaxima_0.Text = Format(Estr.OpcDib_LimitarVista_Ymax, "")

            If Estr.OpcDib_LimitarVista_YZ = True Then _ChPlano_1.Checked = True
            _TMinima_1.Text = Format(Estr.OpcDib_LimitarVista_Xmin, "")
            _TMaxima_1.Text = Format(Estr.OpcDib_LimitarVista_Xmax, "")

            If Estr.OpcDib_LimitarVista_XY = True Then _ChPlano_2.Checked = True
            _TMinima_2.Text = Format(Estr.OpcDib_LimitarVista_Zmin, "")
            _TMaxima_2.Text = Format(Estr.OpcDib_LimitarVista_Zmax, "")

            ' Runs last so the combo lists the saved sets that already exist when the form opens.
            RellenaCoPlanos()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' This helper and the three below it share one order: 0 is XZ, 1 is YZ and 2 is XY. The loops
    ''' in BAceptar_Click and CoPlanos_SelectedIndexChanged depend on that order. Any other index
    ''' returns Nothing.
    ''' </summary>
    Private Function ControlOplano(ByVal Plano As Integer) As RadioButton
        Try

            Select Case Plano
                Case 0 : Return _OPlano_0
                Case 1 : Return _OPlano_1
                Case 2 : Return _OPlano_2
                Case Else : Return Nothing
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    Private Function ControlChPlano(ByVal Plano As Integer) As CheckBox
        Try

            Select Case Plano
                Case 0 : Return _ChPlano_0
                Case 1 : Return _ChPlano_1
                Case 2 : Return _ChPlano_2
                Case Else : Return Nothing
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    Private Function ControlTMin(ByVal Plano As Integer) As TextBox
        Try

            Select Case Plano
                Case 0 : Return _TMinima_0
                Case 1 : Return _TMinima_1
                Case 2 : Return _TMinima_2
                Case Else : Return Nothing
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    Private Function ControlTMax(ByVal Plano As Integer) As TextBox
        Try

            Select Case Plano
                Case 0 : Return _TMaxima_0
                Case 1 : Return _TMaxima_1
                Case 2 : Return _TMaxima_2
                Case Else : Return Nothing
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True on success. If an exception is caught, the function ends without a Return and
    ''' gives the default False.
    ''' </summary>
    Private Function RellenaCoPlanos() As Boolean
        Try
            Dim NomPlano As String
            Dim Incluido As Boolean
            CoPlanos.Items.Clear()
            ' A blank first item lets the user choose no set. The handlers treat a trimmed empty
            ' text as "no selection".
            CoPlanos.Items.Add(" ")
            ' The collection is read with indexes starting at 1, from 1 to Count.
            For i As Integer = 1 To Estr.ColPlanosTrabajo.Count Step 1
                NomPlano = Estr.ColPlanosTrabajo.Item(i).Nombre
                Incluido = False
                ' One name can have up to three entries, one per plane, so each name is added only
                ' once. For example, entries A/XZ, A/XY and B/YZ give the items " ", "A", "B".
                For j As Integer = 0 To (CoPlanos.Items.Count - 1)
                    If CoPlanos.Items(j).ToString = NomPlano Then Incluido = True
                Next
                If Incluido = False Then CoPlanos.Items.Add(NomPlano)
            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function 'Rellena el combo de planos

    ''' <summary>
    ''' All six range boxes share this handler and the two below it. Selecting the whole text on
    ''' entry lets typing replace the old value.
    ''' </summary>
    Private Sub _T_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TMaxima_0.Enter, _TMinima_0.Enter, _TMaxima_1.Enter, _TMinima_1.Enter, _TMaxima_2.Enter, _TMinima_2.Enter
        Try
            Dim tb As TextBox = CType(sender, TextBox)
            tb.SelectAll()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub _T_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _TMaxima_0.KeyPress, _TMinima_0.KeyPress, _TMaxima_1.KeyPress, _TMinima_1.KeyPress, _TMaxima_2.KeyPress, _TMinima_2.KeyPress
        Try
            MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub _T_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _TMaxima_0.KeyDown, _TMinima_0.KeyDown, _TMaxima_1.KeyDown, _TMinima_1.KeyDown, _TMaxima_2.KeyDown, _TMinima_2.KeyDown
        Try
            MITEVEX.Form.__Eventos.KeyDown_TabConEnter(e)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGrabar.Click
        Try

            ' At least one plane must be checked, otherwise there would be nothing to store under
            ' the name.
            If (_ChPlano_0.Checked = False And _ChPlano_1.Checked = False And _ChPlano_2.Checked = False) Then
                MsgBox("Fije los planos de visualización")
                Exit Sub
            End If

            Dim Nombre As String
            Nombre = CoPlanos.Text
            ' A blank or empty combo text, including the blank first item, makes the code ask for
            ' a name. A cancelled prompt gives an empty string and is rejected below.
            If Trim(Nombre) = "" Then
                Nombre = InputBox("Nombre")
                Nombre = Trim(Nombre)
            End If
            If Nombre = "" Then
                MsgBox("Nombre incorrecto")
                Exit Sub
            End If

            ' Spaces become underscores, so "plano 1" is stored as "plano_1".
            Nombre = Nombre.Replace(" ", "_")

            Dim NomPlano As String
            ' The loop runs backwards so that removing an item does not shift the items not yet
            ' visited. Any existing entries with the same name are dropped, compared without
            ' regard to case, so saving again replaces the whole set.
            For i As Integer = Estr.ColPlanosTrabajo.Count To 1 Step -1
                NomPlano = Estr.ColPlanosTrabajo.Item(i).Nombre
                If UCase(NomPlano) = UCase(Nombre) Then Estr.ColPlanosTrabajo.Remove(i)
            Next

            If _ChPlano_0.Checked = True Then
                ' Each checked plane adds its own entry. The key joins the plane label and the
                ' name, for example "XZplano_1".
                Estr.ColPlanosTrabajo.Add(Nombre, "XZ", _TMinima_0.Text.A_Double(False), _TMaxima_0.Text.A_Double(False), "XZ" & Nombre)
            End If
            If _ChPlano_1.Checked = True Then
                Estr.ColPlanosTrabajo.Add(Nombre, "YZ", _TMinima_1.Text.A_Double(False), _TMaxima_1.Text.A_Double(False), "YZ" & Nombre)
            End If
            If _ChPlano_2.Checked = True Then
                Estr.ColPlanosTrabajo.Add(Nombre, "XY", _TMinima_2.Text.A_Double(False), _TMaxima_2.Text.A_Double(False), "XY" & Nombre)
            End If

            MITEVEX.Util.DarMensaje("Guardado")

            ' The list is refilled so the new name appears in it, and the name is then shown as
            ' the current text.
            RellenaCoPlanos()
            CoPlanos.Text = Nombre

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChW.CheckedChanged
        FrDib.Visible = ChW.Checked
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Try

            ' For each checked plane, the minimum may not exceed the maximum. For example, a
            ' minimum of 5 and a maximum of 2 shows the message, puts focus on the minimum box and
            ' returns before anything is written to Estr.
            For i As Integer = 0 To 2 Step 1
                If ControlChPlano(i).Checked = True Then
                    If ControlTMin(i).Text.A_Double(False) > ControlTMax(i).Text.A_Double(False) Then
                        MsgBox("No puede ser mayor el valor mínimo que el máximo")
                        ControlTMin(i).Focus()
                        Exit Sub
                    End If
                End If
            Next

            Estr.OpcDib_LimitarVista = ChW.Checked

            If _ChPlano_0.Checked = True Then
                Estr.OpcDib_LimitarVista_XZ = True
                Estr.OpcDib_LimitarVista_Ymin = _TMinima_0.Text.A_Double(False)
                Estr.OpcDib_LimitarVista_Ymax = _TMaxima_0.Text.A_Double(False)
            Else
                ' Only the flag is cleared. The stored bounds keep their earlier values.
                Estr.OpcDib_LimitarVista_XZ = False
            End If

            If _ChPlano_1.Checked = True Then
                Estr.OpcDib_LimitarVista_YZ = True
                Estr.OpcDib_LimitarVista_Xmin = _TMinima_1.Text.A_Double(False)
                Estr.OpcDib_LimitarVista_Xmax = _TMaxima_1.Text.A_Double(False)
            Else
                Estr.OpcDib_LimitarVista_YZ = False
            End If

            If _ChPlano_2.Checked = True Then
                Estr.OpcDib_LimitarVista_XY = True
                Estr.OpcDib_LimitarVista_Zmin = _TMinima_2.Text.A_Double(False)
                Estr.OpcDib_LimitarVista_Zmax = _TMaxima_2.Text.A_Double(False)
            Else
                Estr.OpcDib_LimitarVista_XY = False
            End If

            Close()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter on the radio buttons or on ChW goes through the same shared key helper as the
    ''' range boxes.
    ''' </summary>
    Private Sub _OPlano_0_KeyDown(sender As Object, e As KeyEventArgs) Handles _OPlano_0.KeyDown, _OPlano_1.KeyDown, _OPlano_2.KeyDown, ChW.KeyDown
        MITEVEX.Form.__Eventos.KeyDown_TabConEnter(e)
    End Sub
    ''' <summary>
    ''' The working plane is written to Estr as soon as the selection changes, not when Aceptar is
    ''' pressed, so it stays changed even if the form is closed some other way.
    ''' </summary>
    Private Sub _OPlano_0_CheckedChanged(sender As Object, e As EventArgs) Handles _OPlano_0.CheckedChanged
        If _OPlano_0.Checked = True Then Estr.PlanoTrabajo = 0
    End Sub
    Private Sub _OPlano_1_CheckedChanged(sender As Object, e As EventArgs) Handles _OPlano_1.CheckedChanged
        If _OPlano_1.Checked = True Then Estr.PlanoTrabajo = 1
    End Sub
    Private Sub _OPlano_2_CheckedChanged(sender As Object, e As EventArgs) Handles _OPlano_2.CheckedChanged
        If _OPlano_2.Checked = True Then Estr.PlanoTrabajo = 2
    End Sub
    ''' <summary>
    ''' Each plane's range frame is visible only while its checkbox is checked.
    ''' </summary>
    Private Sub _ChPlano_0_CheckedChanged(sender As Object, e As EventArgs) Handles _ChPlano_0.CheckedChanged
        _FrPlano_0.Visible = _ChPlano_0.Checked
    End Sub
    Private Sub _ChPlano_1_CheckedChanged(sender As Object, e As EventArgs) Handles _ChPlano_1.CheckedChanged
        _FrPlano_1.Visible = _ChPlano_1.Checked
    End Sub
    Private Sub _ChPlano_2_CheckedChanged(sender As Object, e As EventArgs) Handles _ChPlano_2.CheckedChanged
        _FrPlano_2.Visible = _ChPlano_2.Checked
    End Sub
    Private Sub BBorrar_Click(sender As Object, e As EventArgs) Handles BBorrar.Click
        Try
            Dim NomPlano As String
            NomPlano = CoPlanos.Text
            ' A blank selection hides the delete button and does nothing else.
            Select Case Trim(NomPlano)
                Case ""
                    BBorrar.Visible = False
                    Exit Sub
                Case Else
            End Select
            Dim NP As ClPlanoTrabajo
            Dim Borrado As Boolean = False
            ' The loop runs backwards for the same reason as in BGrabar. Here the names are
            ' compared exactly, with case, so every plane entry with this name is removed.
            For i As Integer = Estr.ColPlanosTrabajo.Count To 1 Step -1
                NP = Estr.ColPlanosTrabajo.Item(i)
                If NP.Nombre = NomPlano Then
                    Estr.ColPlanosTrabajo.Remove(i)
                    Borrado = True
                End If
            Next
            ' Unchecking the planes hides their frames. HayCambios marks the structure as changed,
            ' and the combo is rebuilt without the deleted name.
            If Borrado = True Then
                _ChPlano_0.Checked = False
                _ChPlano_1.Checked = False
                _ChPlano_2.Checked = False
                Estr.HayCambios = True
                RellenaCoPlanos()
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub CoPlanos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoPlanos.SelectedIndexChanged
        Try
            Dim NomPlano As String
            NomPlano = CoPlanos.Text
            Dim i As Int16
            Select Case Trim(NomPlano)
                Case ""
                    BBorrar.Visible = False
                    Exit Sub
                Case Else
            End Select

            ' The delete button is shown only while a non-blank set is selected.
            BBorrar.Visible = True

            ' The checkboxes are cleared first, so planes not stored for this name stay unchecked
            ' and their frames stay hidden.
            _ChPlano_0.Checked = False
            _ChPlano_1.Checked = False
            _ChPlano_2.Checked = False

            Dim NP As ClPlanoTrabajo
            ' A name can match up to three entries. Each entry turns on one plane and fills in
            ' that plane's bounds.
            For Each NP In Estr.ColPlanosTrabajo
                If NP.Nombre = NomPlano Then
                    i = 0
                    Do
                        ' The plane is found by comparing the checkbox caption with the stored
                        ' label ("XZ", "YZ" or "XY"). A label that matches no caption leaves every
                        ' plane unchanged for that entry.
                        If ControlChPlano(i).Text = NP.Plano Then
                            ControlChPlano(i).Checked = True
                            ControlTMin(i).Text = Format(NP.CoordInicial, "")
                            ControlTMax(i).Text = Format(NP.CoordFinal, "")
                            Exit Do
                        End If
                        i = i + 1
                    Loop Until i > 2
                End If
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
