' Dialog that asks for a value of a named quantity in a chosen unit and converts it into a fixed
' final unit. The caller fills the public z_ fields and shows the form. Load builds the unit list
' from z_UdFinal, sets the unit category and converts z_ValorInicial into the selected unit for
' editing. Each edit of TValor or change of unit recomputes LValor in the final unit, and
' accepting copies that label into z_Valor with DialogResult OK.
Imports SW.Form.Control
Imports TallaVik

Public Class FPreguntarValor
    Public z_Variable As String
    Public z_UdFinal As String
    Public z_UdInicial As String
    Public z_Valor As Double
    ''' <summary>
    ''' Expressed in the final unit: Load converts it from LUdFinal's unit into CoUd's unit.
    ''' </summary>
    Public z_ValorInicial As Double
    ''' <summary>
    ''' Set by Load from the unit names; if no case matches, the caller's value stays.
    ''' </summary>
    Public z_TipoUds As EHE08.TiposUnidades

#Region "Formulario"
    ''' <summary>
    ''' F3 accepts and Escape cancels; any exception here is ignored.
    ''' </summary>
    Private Sub FPreguntarValor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
                Case Keys.Escape
                    PulsarCancelar()
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FPreguntarValor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            LError.Text = ""

            ' Empty or Nothing fields fall back to fck, N/mm² and kg/cm², since VB compares
            ' Nothing equal to "".
            If z_Variable = "" Then z_Variable = "fck"
            If z_UdFinal = "" Then z_UdFinal = "N/mm²"
            If z_UdInicial = "" Then z_UdInicial = "kg/cm²"

            LVariable.Text = z_Variable

            If z_UdFinal <> "" Then
                LUdFinal.Text = z_UdFinal

                Dim Cad As String = z_UdFinal
                Dim C1 As String = EVROLIN.Datos.VCad(Cad, "/").Trim
                Dim C2 As String = Cad.Trim

                ' A plain 2 becomes ², so for example "mm2" turns into "mm²" and matches the MM²
                ' case after ToUpper.
                C1 = C1.Replace("2", "²")
                C2 = C2.Replace("2", "²")

                ' An empty C2 selects single units (length, area, force or moment); otherwise C1
                ' must name a force and C2 an area, giving stress units. Names that match no case
                ' leave CoUd empty.
                If C2 = "" Then
                    Select Case C1.ToUpper
                        Case "M", "DM", "CM", "MM"
                            CoUd.Items.Add("m")
                            CoUd.Items.Add("dm")
                            CoUd.Items.Add("cm")
                            CoUd.Items.Add("mm")
                            z_TipoUds = EHE08.TiposUnidades.Longitud
                        Case "M²", "DM²", "CM²", "MM²"
                            CoUd.Items.Add("m²")
                            CoUd.Items.Add("dm²")
                            CoUd.Items.Add("cm²")
                            CoUd.Items.Add("mm²")
                            z_TipoUds = EHE08.TiposUnidades.Area
                        Case "N", "KN", "T", "TON", "KG"
                            CoUd.Items.Add("kN")
                            CoUd.Items.Add("T")
                            CoUd.Items.Add("kg")
                            z_TipoUds = EHE08.TiposUnidades.Fuerza
                        Case "M·KN", "M·T"
                            CoUd.Items.Add("m·kN")
                            CoUd.Items.Add("m·T")
                            z_TipoUds = EHE08.TiposUnidades.Fuerza
                    End Select
                Else
                    Select Case C1.ToUpper
                        Case "N", "KN", "T", "TON", "KG"
                            Select Case C2.ToUpper
                                Case "M²", "DM²", "CM²", "MM²"
                                    CoUd.Items.Add("N/mm²")
                                    CoUd.Items.Add("kN/m²")
                                    CoUd.Items.Add("kg/cm²")
                                    CoUd.Items.Add("T/m²")

                                    z_TipoUds = EHE08.TiposUnidades.Tension
                            End Select
                    End Select
                End If

            End If

            ' Normalized the same way as the final unit so it matches the ² entries added to CoUd.
            z_UdInicial = z_UdInicial.Replace("2", "²")
            If z_UdInicial <> "" Then
                MITEVEX.Form.Control.Combo.Situar(CoUd, z_UdInicial)
            End If


            Dim Result As Double
            ' Converts from the final unit to the combo unit, the reverse order of
            ' TValor_TextChanged; setting TValor.Text then raises that handler, which fills
            ' LValor.
            Result = EHE08.CalculaUnidades(z_TipoUds, z_ValorInicial, LUdFinal.Text, CoUd.Text)
            TValor.Text = Format(Result, EHE08.DimeFormato(Result))

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Also bound to CoUd.SelectedIndexChanged, so picking a new unit recomputes LValor as well.
    ''' </summary>
    Private Sub TValor_TextChanged(sender As Object, e As EventArgs) Handles TValor.TextChanged, CoUd.SelectedIndexChanged
        Try
            LError.Text = ""
            Dim ValorInicial As Double = TValor.Text.A_Double(False)
            Dim Result As Double = EHE08.CalculaUnidades(z_TipoUds, ValorInicial, CoUd.Text, LUdFinal.Text)
            LValor.Text = Format(Result, EHE08.DimeFormato(Result / 100))
        Catch ex As Exception
            ' Failures show as full exception text in LError instead of a dialog; clicking LError
            ' opens that text in a message box.
            LError.Text = ex.ToString
        End Try
    End Sub
    Private Sub LError_Click(sender As Object, e As EventArgs) Handles LError.Click
        MsgBox(LError.Text)
    End Sub

#End Region

#Region "Funciones"
    Private Function PulsarCancelar() As Boolean
        Try
            ' Cancel leaves z_Valor unchanged, so the caller keeps its previous value.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function PulsarAceptar() As Boolean
        Try
            ' Reads the formatted label, not TValor, so z_Valor holds only the digits that format
            ' kept.
            z_Valor = LValor.Text.A_Double(False)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function


#End Region

#Region "Botones"
    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub
    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

#End Region

End Class
