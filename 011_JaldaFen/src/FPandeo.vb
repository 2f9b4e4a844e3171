''' <summary>
''' Pandeo de un soporte (EHE, método aproximado): con los datos de la sección (área, inercia,
''' canto), la longitud, el factor α de longitud de pandeo y las excentricidades de primer orden
''' muestra esbelteces, excentricidad equivalente, adicional y total. Los parámetros (β,
''' traslacionalidad, ε, excentricidad mínima) se editan en FPandeoParametros.
''' </summary>
Public Class FPandeo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These five calculation parameters are copied into each EHE_Pandeo that DimePandeo builds.
    ''' After editing, the parameters button copies all of them except ey back, so they persist
    ''' between calculations while the form is open.
    ''' </summary>
    Public ey As Double
    Public Traslacional As Boolean
    Public Epsilon As Double
    Public FactorArmadoBeta As Double
    Public AplicarExcMinima As Boolean = True

    ''' <summary>
    ''' The input boxes are Friend so the caller can fill them before showing the form; in this form
    ''' their text is read, as numbers, only when DimePandeo runs.
    ''' </summary>
    Friend t_area As New TextBox
    Friend t_inercia As New TextBox
    Friend T_H As New TextBox
    Friend T_LONGI As New TextBox
    Friend t_alfa As New TextBox
    Friend t_eo_0 As New TextBox
    Friend t_eo_1 As New TextBox
    ''' <summary>
    ''' A fixed-width font keeps the padded captions built in Calcular lined up in columns.
    ''' </summary>
    Private LResultados As New Label With {.Dock = DockStyle.Fill, .Font = New Font("Courier New", 9), .Padding = New Padding(8)}
    Private Tabla As New TableLayoutPanel With {.Dock = DockStyle.Top, .ColumnCount = 2, .Height = 230, .Padding = New Padding(8)}
    Private WithEvents ToolStrip1 As New ToolStrip
    Private WithEvents TSB_Calcular As New ToolStripButton("(F5) &Calcular")
    Private WithEvents TSB_Parametros As New ToolStripButton("&Parámetros")
    Private WithEvents TSB_Cerrar As New ToolStripButton("Cerrar")

    Public Sub New()
        Me.Text = "Pandeo (EHE-08, método aproximado)"
        Me.ClientSize = New Size(420, 470)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.KeyPreview = True
        ToolStrip1.Items.AddRange(New ToolStripItem() {TSB_Calcular, TSB_Parametros, TSB_Cerrar})
        Tabla.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 230))
        Tabla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        AgregarFila("Área (m²)", t_area)
        AgregarFila("Inercia (m⁴)", t_inercia)
        AgregarFila("Canto h (m)", T_H)
        AgregarFila("Longitud (m)", T_LONGI)
        AgregarFila("Factor de longitud de pandeo α", t_alfa)
        AgregarFila("Excentricidad e1 (m)", t_eo_0)
        AgregarFila("Excentricidad e2 (m)", t_eo_1)
        ' The fill-docked label is added before the top-docked table and toolbar, so those take
        ' their space first and the results get what remains.
        Me.Controls.Add(LResultados)
        Me.Controls.Add(Tabla)
        Me.Controls.Add(ToolStrip1)
    End Sub

    ''' <summary>
    ''' Each call appends one row at index RowCount with a fixed 28-pixel height, puts the caption
    ''' in column 0 and the box in column 1, and hooks KeyPress_CorrigeComa on the box; so the seven
    ''' calls in New give rows 0 to 6 in call order.
    ''' </summary>
    Private Sub AgregarFila(Texto As String, Control As TextBox)
        Dim Fila As Integer = Tabla.RowCount
        Tabla.RowCount = Fila + 1
        Tabla.RowStyles.Add(New RowStyle(SizeType.Absolute, 28))
        Tabla.Controls.Add(New Label With {.Text = Texto, .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, Fila)
        Control.Dock = DockStyle.Fill
        AddHandler Control.KeyPress, Sub(s, e) MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
        Tabla.Controls.Add(Control, 1, Fila)
    End Sub

    ''' <summary>
    ''' A new object is built on each call, so an edit in any box takes effect at the next
    ''' calculation; the last two arguments are read from P itself after its parameters have been
    ''' set.
    ''' </summary>
    Private Function DimePandeo() As EHE_Pandeo
        Dim P As New EHE_Pandeo
        P.ey = ey
        P.Traslacional = Traslacional
        P.Epsilon = Epsilon
        P.FactorArmadoBeta = FactorArmadoBeta
        P.AplicarExcMinima = AplicarExcMinima
        P.AsignaVariables(TallaVik.Extensiones.A_Double(t_area.Text, False), TallaVik.Extensiones.A_Double(t_inercia.Text, False),
                          TallaVik.Extensiones.A_Double(T_H.Text, False), TallaVik.Extensiones.A_Double(T_LONGI.Text, False),
                          TallaVik.Extensiones.A_Double(t_alfa.Text, False), TallaVik.Extensiones.A_Double(t_eo_0.Text, False),
                          TallaVik.Extensiones.A_Double(t_eo_1.Text, False), P.Ec_T_m2, P.fcd_T_m2)
        Return P
    End Function

    Private Sub Calcular()
        Try
            Dim P As EHE_Pandeo = DimePandeo()
            Dim Ok As Boolean, RGiro, LPandeo, EGeom, EMeca, ExcCalc, ExcTotal As Double
            ' The values printed below are whatever this call leaves in the local variables; a
            ' result of 9999 or more is treated as the method not applying.
            Dim ExcAdic As Double = P.DimeExcAdicionalMetAproximado(Ok, RGiro, LPandeo, EGeom, EMeca, ExcCalc, ExcTotal)
            Dim T As String = ""
            T &= "Radio de giro           i  = " & Format(RGiro, "0.0000") & " m" & vbCrLf
            T &= "Longitud de pandeo      lo = " & Format(LPandeo, "0.000") & " m" & vbCrLf
            T &= "Esbeltez geométrica        = " & Format(EGeom, "0.00") & vbCrLf
            T &= "Esbeltez mecánica       λ  = " & Format(EMeca, "0.00") & vbCrLf
            T &= vbCrLf
            T &= "Excentricidad equivalente  = " & Format(ExcCalc, "0.0000") & " m" & vbCrLf
            If ExcAdic >= 9999 Then
                T &= "Esbeltez mecánica mayor de 100: método aproximado no aplicable" & vbCrLf
            Else
                T &= "Excentricidad adicional ea = " & Format(ExcAdic, "0.0000") & " m" & vbCrLf
                T &= "Excentricidad total        = " & Format(ExcTotal, "0.0000") & " m" & vbCrLf
            End If
            LResultados.Text = T
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Calculating on Shown means values put in the boxes before the form is shown appear as
    ''' results straight away.
    ''' </summary>
    Private Sub FPandeo_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Calcular()
    End Sub
    Private Sub FPandeo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview, set in New, lets F5 reach here even while a text box has focus.
        If e.KeyCode = Keys.F5 Then Calcular()
    End Sub
    Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
        Calcular()
    End Sub
    Private Sub TSB_Parametros_Click(sender As Object, e As EventArgs) Handles TSB_Parametros.Click
        ' The edited parameters are copied back, and the results recalculated, only after
        ' MostrarPropiedades returns.
        Dim P As EHE_Pandeo = DimePandeo()
        P.MostrarPropiedades()
        FactorArmadoBeta = P.FactorArmadoBeta
        Traslacional = P.Traslacional
        Epsilon = P.Epsilon
        AplicarExcMinima = P.AplicarExcMinima
        Calcular()
    End Sub
    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Close()
    End Sub
End Class
