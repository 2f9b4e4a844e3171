' Dialog for editing P-Delta iteration settings: the caller fills the public fields, shows the
' form, and reads the fields back when the result is OK. Load copies the fields into the text
' boxes, and Leave handlers clamp some entries as the user types. The Accept button parses every
' box back into the fields, validates them, and closes with OK. Cancel closes with Cancel without
' reparsing.
Imports TallaVik

Public Class FCalculoPDelta

#Region "Declaraciones"
    Public z_Tolerancia As Double
    Public z_MaxIteraciones As Integer
    ''' <summary>
    ''' Defaults shown in the dialog unless the caller overwrites them before showing it.
    ''' </summary>
    Public z_MinIteraciones As Integer = 3
    Public z_IncrAxil As Double = 0.001
    Public z_UComprMin As Double = 0.01
    Public z_PDeltaGlobal As Boolean
    Public z_PDeltaLocal As Boolean
    Public z_UdLongi As String

#End Region 'Declaraciones

    Private Sub FCalculoPDelta_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' An empty unit string keeps the label's designer text.
            If z_UdLongi <> "" Then LUdLongi.Text = z_UdLongi
            TTolerancia.Text = Format(z_Tolerancia)
            TIteraciones.Text = Format(z_MaxIteraciones)
            TIteracionesMin.Text = Format(z_MinIteraciones)
            ' This replaces the designer text "1/100" with the caller's value.
            TUComprMin.Text = Format(z_UComprMin)
            TIncrAxil.Text = Format(z_IncrAxil)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)

        End Try

    End Sub

#Region "Button"
    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BAceptar.Click
        Try
            ' Choosing local mode without local compression is rejected before any field is parsed
            ' or written.
            If ChLocalCompresion.Checked = False And RaLocal.Checked Then MsgBox("Pdelta local mal asignado") : Exit Sub
            z_Tolerancia = TTolerancia.Text.A_Double
            z_MaxIteraciones = TIteraciones.Text.A_Integer()
            z_MinIteraciones = TIteracionesMin.Text.A_Integer()
            z_IncrAxil = TIncrAxil.Text.A_Double()
            z_UComprMin = TUComprMin.Text.A_Double()
            z_PDeltaGlobal = Me.RaGlobal.Checked
            z_PDeltaLocal = Me.RaLocal.Checked

            If z_PDeltaGlobal Then
                ' Tolerance is checked only in global mode, so a zero tolerance passes when local
                ' mode is selected.
                If z_Tolerancia <= 0 Then MsgBox("Tolerancia incorrecta. Debe ser >0.") : TTolerancia.Focus() : Exit Sub
            End If

            ' At least 3 maximum iterations are required, so an entry of 2 is rejected and focus
            ' returns to that box.
            If z_MaxIteraciones <= 2 Then MsgBox("Iteraciones incorrectas") : TIteraciones.Focus() : Exit Sub
            ' Setting OK tells the caller the fields now hold the edited values.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)

        End Try
    End Sub
    Private Sub BCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCancelar.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

            Me.Close()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)

        End Try
    End Sub
#End Region 'Button

#Region "Leave"
    Private Sub TUComprMin_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TUComprMin.Leave
        Try
            ' The field takes the unclamped value here, but Accept parses the clamped text again.
            z_UComprMin = TUComprMin.Text.A_Double()

            ' Out-of-range entries are clamped, so 5 becomes 4.49 and 0.0005 becomes 0.001.
            Select Case z_UComprMin
                Case Is < 0.001
                    TUComprMin.Text = Format(0.001)
                Case Is > 4.49
                    TUComprMin.Text = Format(4.49)
            End Select
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TPorcIncrAxil_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TIncrAxil.Leave
        Try
            Dim PorcIncrAxil As Double = TIncrAxil.Text.A_Double()
            ' Over 100 resets to 10, not 100, so 150 becomes 10. Zero or negative becomes 1.
            If PorcIncrAxil > 100 Then TIncrAxil.Text = "10"
            If PorcIncrAxil <= 0 Then TIncrAxil.Text = "1"
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TIteracionesMin_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TIteracionesMin.Leave
        Try
            ' Values below 2 are raised to 2, and the integer is converted to text on assignment.
            If TIteracionesMin.Text.A_Double() < 2 Then TIteracionesMin.Text = 2
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub
#End Region 'Leave

#Region "CheckChanged"
    Private Sub ChLocalCompresion_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChLocalCompresion.CheckedChanged
        ' The minimum-compression box is shown only while local compression is checked.
        TUComprMin.Visible = Me.ChLocalCompresion.Checked
    End Sub
    Private Sub RaGlobal_CheckedChanged(sender As Object, e As EventArgs) Handles RaGlobal.CheckedChanged
        FrGlobal.Visible = Me.RaGlobal.Checked
    End Sub
    Private Sub RaLocal_CheckedChanged(sender As Object, e As EventArgs) Handles RaLocal.CheckedChanged
        FrLocal.Visible = Me.RaLocal.Checked
    End Sub

#End Region 'CheckChanged

    Private Sub LActivar_DoubleClick(sender As Object, e As EventArgs) Handles LActivar.DoubleClick
        ' Double-clicking this label is the only code here that enables the global option.
        RaGlobal.Enabled = True
    End Sub
End Class
