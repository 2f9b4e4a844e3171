' Dialog for editing the unit and axis settings held by a ColSecciones collection. On load it
' reads the collection's diagram force unit, length unit, axis letters and signs into the
' controls. On accept it writes them back and can copy the new units to each section. ColSecc and
' LV must be assigned before the form loads, because Load dereferences both.
Imports TallaVik
Imports SW.Form

Public Class FUnidades
    Public ColSecc As ColSecciones
    Public LV As ListView

    Private Sub FUnidades_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim I As Integer
            Dim x As Integer
            Dim ud As String
            ud = ColSecc.UdLon
            CoUdFuerza.Items.Add("kN")
            CoUdFuerza.Items.Add("T")
            ' A stored "T" or "TON", in any letter case, selects T at index 1. Any other value,
            ' including an empty one, falls back to kN.
            Select Case UCase(ColSecc.UdFzaDiagrama)
                Case "T", "TON"

                    CoUdFuerza.SelectedIndex = 1
                Case Else
                    CoUdFuerza.SelectedIndex = 0
            End Select

            CoUdLongitud.Text = ColSecc.UdLon
            For Each item As ListViewItem In LV.SelectedItems
                x += 1
                I = item.Text.A_Integer(False)
                If x = 1 Then
                    ud = ColSecc(I).UdLon
                Else
                    If UCase(ColSecc(I).UdLon) = UCase(ud) Then
                    Else
                        ud = "Varias"
                        Exit For
                    End If
                End If
            Next

            _TEje_0.Text = ColSecc.LetraX
            _TEje_1.Text = ColSecc.LetraY
            ' The box is checked only when the sign is exactly 1. On accept an unchecked box is
            ' written back as -1.
            If ColSecc.SignoX = 1 Then _CSigno_0.Checked = True Else _CSigno_0.Checked = False
            If ColSecc.SignoY = 1 Then _CSigno_1.Checked = True Else _CSigno_1.Checked = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Function RellenaComboFormato(ByVal Combo As ComboBox) As Boolean
        Try
            Combo.Items.Add("0.0####")
            Combo.Items.Add("0.00###")
            Combo.Items.Add("0.00000")
            Combo.Items.Add("0.00e+00")
            RellenaComboFormato = True
        Catch ex As Exception

            MITEVEX.Util.MostrarError(ex, "")
            Exit Function
        End Try

    End Function


    Private Sub Tcoef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Try
            ' Cancel returns without writing anything back to ColSecc.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try

            ' The collection units are set first, so the loop below compares each section against
            ' the new values.
            ColSecc.UdFzaDiagrama = CoUdFuerza.Text
            ColSecc.UdLon = CoUdLongitud.Text

            Dim yttodas As Boolean = False
            ' Sections are indexed from 1 to Count. The question is asked once, at the first
            ' section whose force unit differs. Answering No leaves every section unchanged.
            ' Answering Yes updates that section and each later mismatch. Only sections whose
            ' force unit differs also get the length unit.
            For i As Integer = 1 To ColSecc.Count
                If ColSecc(i).UdFzaDiagrama <> ColSecc.UdFzaDiagrama Then
                    If yttodas = False Then
                        If MsgBox("¿Desea aplicar las unidades a las secciones existentes?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit For
                        End If
                        yttodas = True
                    End If
                    ColSecc(i).UdFzaDiagrama = ColSecc.UdFzaDiagrama
                    ColSecc(i).UdLon = ColSecc.UdLon
                End If
            Next
            ColSecc.LetraX = _TEje_0.Text
            ColSecc.LetraY = _TEje_1.Text
            If _CSigno_0.Checked = True Then ColSecc.SignoX = 1 Else ColSecc.SignoX = -1
            If _CSigno_1.Checked = True Then ColSecc.SignoY = 1 Else ColSecc.SignoY = -1
            ' OK is set only if nothing above threw. After an error the form stays open, and any
            ' values already written keep their new settings.
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

   End Class
