' Shows a small progress window that runs a bar diagram calculation for a structure and then
' closes itself. The caller sets Estr, TipoHipotesis, NumeroEstado, the position fields and Tag
' before showing it. The work starts from Activated, or from Shown when no activation arrives.
' Cancel only raises Estr.cancelarCalculo; after CalcDiagrama returns, that flag decides whether
' the incomplete-result message appears.
Imports SW.Util

Public Class FDiagramaCalcular
    Inherits System.Windows.Forms.Form
    Public TipoHipotesis As Integer
    Public NumeroEstado As Integer
    Public Estr As ClEstructura
    Public FormTop As Integer, FormLeft As Integer
    Public Superficie As Drawing.Graphics
    ''' <summary>
    ''' Set for the duration of a calculation so that a second Activated or Shown event does not
    ''' start it again.
    ''' </summary>
    Private Calculando As Boolean

    Private Sub FDiagramaCalcular_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' Places the window at the coordinates the caller supplied rather than the default
            ' start position.
            Top = FormTop : Left = FormLeft
            If Estr.Sesion.Idioma = Idioma.Ingles Then B_CANCELAR.Text = "&Cancel"

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sin gestor de ventanas (Mono en Xvfb) la ventana no llega a activarse: entonces se calcula al
    ''' mostrarse. Con él Activated ya ha calculado y cerrado la ventana, y esto no hace nada.
    ''' </summary>
    Private Sub FDiagramaCalcular_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not IsDisposed AndAlso Visible Then f_diag_Activated(sender, e)
    End Sub

    Private Sub b_cancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_CANCELAR.Click
        Estr.cancelarCalculo = True
    End Sub

    Private Sub Calculo_Diagrama()
        Try
            Titulo()
            Estr.ColBarras.CalcDiagrama(Estr, TipoHipotesis, NumeroEstado)
            If Estr.cancelarCalculo = True Then MsgBox("El cálculo no ha sido realizado en todas las barras")

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub f_diag_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Try
            If Calculando Then Exit Sub

            Dim NC As String

            Me.Refresh()
            ' When the hypothesis is EST_PP or no positive state number was given, and the phase
            ' is earlier than CalculoDiagramaAcciones_, the form closes without calculating.
            If (TipoHipotesis = TipoHipótesis.EST_PP Or NumeroEstado <= 0) And Fase < Fases.CalculoDiagramaAcciones_ Then

                Me.Close()
                Exit Sub
            End If
            Estr.cancelarCalculo = False
            ' Tag must be set by the caller; only "1" runs the calculation, and any other value
            ' just closes the form.
            NC = Me.Tag.ToString
            Calculando = True

            Select Case NC
                Case "1" : Calculo_Diagrama()
            End Select

            ' Clears the flag so the next calculation does not start already cancelled.
            Estr.cancelarCalculo = False
            Calculando = False
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

            Me.Close()
            Exit Sub

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    Private Sub p2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Titulo()
        Try

       
        Dim Text As String = ""
        Dim N As Integer
        ' Offset of the current phase from preProcesoMenu_. For example, offset 9 gives
        ' "Influence-Line Calculation" in English, and offsets outside 1–6, 9 and 10 leave the
        ' name empty.
        N = Fase - Fases.preProcesoMenu_
        Select Case N
            Case 1 To 6, 10 : Text = Estr.LeyActualNombre
            Case 9 : Text = "Influence-Line"

        End Select
        Select Case Estr.Sesion.Idioma
                Case Idioma.Español : p_d.Text = "Calculando " + Text
                Case Idioma.Ingles : p_d.Text = Text + " Calculation"
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class
