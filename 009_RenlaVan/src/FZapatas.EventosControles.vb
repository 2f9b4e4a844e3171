' Wires the footing form's controls to its calculation and drawing. Every load or dimension text
' box calls Calcula_Zapata(False) on TextChanged. Its KeyPress goes to KeyPress_CorrigeComa, and
' its Enter selects the whole text. The view state X_O, Z_O and Esc is shared by several paths:
' mouse panning, the zoom buttons, centring in Paint, the clipboard copy and the page print.
' TSB_Centrar and TSB_Mano clear each other, so only one of automatic centring and hand panning is
' active at a time.
Imports MITEVEX
Imports SW.Form.__Eventos
Imports EVROLIN
Imports SL.Dibujo.__Vista
Imports SL.Dibujo.Convertir
Imports TallaVik

Partial Public Class FZapatas
    Inherits System.Windows.Forms.Form

#Region "Eventos Controles"
    ''' <summary>
    ''' TextChanged fires on every keystroke and also when code assigns Text, so the result is
    ''' recomputed live while the user types.
    ''' </summary>
    Private Sub t_densidad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_densidad.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub t_ancho_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_ancho.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub t_ancho_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_ancho.KeyPress
        ' All numeric boxes share this one key filter, so any change to accepted characters is
        ' made in KeyPress_CorrigeComa alone.
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_ancho_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_ancho.Enter
        ' Selecting all on focus lets a typed value replace the old one instead of being appended
        ' to it.
        t_ancho.SelectAll()
    End Sub
    Private Sub t_canto_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_canto.Enter
        t_canto.SelectAll()
    End Sub
    Private Sub t_canto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_canto.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_canto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_canto.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub t_largo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_largo.Enter
        t_largo.SelectAll()
    End Sub
    Private Sub t_largo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_largo.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_largo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_largo.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub _t_q_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_q_0.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub _t_q_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_q_0.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub _t_q_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_q_0.Enter
        t_q_0.SelectAll()
    End Sub
    Private Sub _t_q_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_q_1.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub _t_q_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_q_1.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub _t_q_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_q_1.Enter
        t_q_1.SelectAll()
    End Sub
    Private Sub t_si_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_si.Enter
        t_si.SelectAll()
    End Sub
    ''' <summary>
    ''' One handler covers both the _0 and _1 boxes through its Handles list, so either box triggers
    ''' the same recalculation.
    ''' </summary>
    Private Sub _t_qd_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qd_1.TextChanged, t_qd_0.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub _t_qd_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_qd_1.KeyPress, t_qd_0.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub _t_m_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_m_1.KeyPress, t_m_0.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub _t_m_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_m_0.Enter
        t_m_0.SelectAll()
    End Sub
    Private Sub _t_m_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_m_1.Enter
        t_m_1.SelectAll()
    End Sub
    Private Sub t_a_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_a.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub t_a_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_a.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_a_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_a.Enter
        t_a.SelectAll()
    End Sub
    Private Sub t_a_pila_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_a_pila.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub t_a_pila_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_a_pila.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub t_a_pila_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_a_pila.Enter
        t_a_pila.SelectAll()
    End Sub
    Private Sub _t_qi_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qi_1.TextChanged, t_qi_0.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub _t_qi_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_qi_1.KeyPress, t_qi_0.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub _t_qi_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qi_0.Enter
        t_qi_0.SelectAll()
    End Sub
    Private Sub _t_qi_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qi_1.Enter
        t_qi_1.SelectAll()
    End Sub
    Private Sub _t_qd_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qd_0.Enter
        t_qd_0.SelectAll()
    End Sub
    Private Sub _t_qd_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qd_1.Enter
        t_qd_1.SelectAll()
    End Sub
    Private Sub _t_n_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_n_1.KeyPress, t_n_0.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub _t_n_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_n_0.Enter
        t_n_0.SelectAll()
    End Sub
    Private Sub _t_n_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_n_1.Enter
        t_n_1.SelectAll()
    End Sub
    ''' <summary>
    ''' This handler does not test O_Muro_0.Checked, so it applies the wall layout whenever the
    ''' option's state changes, including when it is being cleared.
    ''' </summary>
    Private Sub _O_Muro_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles O_Muro_0.CheckedChanged
        Try

            ' In wall mode GrSobrecarga is shown, and the l_q labels and t_a_pila are hidden
            ' before recalculating, so the computation runs with the wall layout in place.
            l_esp.Text = "Esp.muro"
            GrSobrecarga.Visible = True
            l_q_0.Visible = False
            l_q_1.Visible = False
            t_a_pila.Visible = False
            Calcula_Zapata(False)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub _O_Muro_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles O_Muro_1.CheckedChanged
        Try

            ' The mirror of the wall layout: GrSobrecarga is hidden, and the l_q labels and
            ' t_a_pila are shown.
            l_esp.Text = "Esp.pilar"
            GrSobrecarga.Visible = False
            l_q_0.Visible = True
            l_q_1.Visible = True
            t_a_pila.Visible = True
            Calcula_Zapata(False)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' A drag starts only with the hand tool checked. The press point and the origin at that moment
    ''' are stored so that MouseMove and MouseUp can offset from them rather than accumulate deltas.
    ''' </summary>
    Private Sub P_I_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P_I.MouseDown
        Try
            If TSB_Mano.Checked Then
                _MoviendoGrafico = True
                _Origen = e.Location
                _X_O_Ini = X_O
                _Z_O_Ini = Z_O
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub P_I_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles P_I.Paint
        Try
            ' With centring on, X_O, Z_O and Esc are recomputed from the current panel size before
            ' each paint, so a resize recentres the drawing. Errors are swallowed so that a bad
            ' input value does not stop painting.
            If TSB_Centrar.Checked Then CentrarDiagrama(P_I.Width, P_I.Height, X_O, Z_O, Esc)
            Dibuja_Zapata(e.Graphics, 1, X_O, Z_O, Esc)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FrOtros_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FrOtros.Enter
    End Sub
    Private Sub ChTipoCarga_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub TSB_Calcular_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Calcular.Click
        Calcula_Zapata(False)
    End Sub
    Private Sub TSB_Cerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ImprimirDatosYResultadosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirDatosYResultadosToolStripMenuItem.Click
        Call Imprimir()
    End Sub
    Private Sub ImprimirDiagramaMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirDiagramaMenuItem.Click
        Call ImprimirDibujo(False)
    End Sub
    Private Sub SepararCargasPermanenteVariableMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SepararCargasPermanenteVariableMenuItem.Click
        ' Muestra los controles auxiliares para las cargas variables
        Try
            ' When loads are not split, mult is 2 and each _0 box takes twice the _1 width,
            ' covering the space of the hidden _1 box. For example, a t_n_1 width of 50 gives
            ' t_n_0 a width of 100. When split, both boxes have equal width.
            Dim Split = SepararCargasPermanenteVariableMenuItem.Checked
            Dim mult As Integer = 2
            If Split Then mult = 1
            t_n_1.Visible = Split
            t_q_1.Visible = Split
            t_m_1.Visible = Split
            t_qd_1.Visible = Split
            t_qad_1.Visible = Split
            t_qi_1.Visible = Split
            t_qai_1.Visible = Split
            t_n_0.Width = t_n_1.Width * mult
            t_q_0.Width = t_q_1.Width * mult
            t_m_0.Width = t_m_1.Width * mult
            t_qd_0.Width = t_qd_1.Width * mult
            t_qad_0.Width = t_qad_1.Width * mult
            t_qi_0.Width = t_qi_1.Width * mult
            t_qai_0.Width = t_qai_1.Width * mult
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TSB_Centrar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Centrar.CheckedChanged
        Try
            ' Zoom is disabled while centring because Paint would overwrite any manual change to
            ' Esc on the next repaint.
            TSB_ZoomMas.Enabled = Not TSB_Centrar.Checked
            TSB_ZoomMenos.Enabled = Not TSB_Centrar.Checked
            If TSB_Centrar.Checked Then
                ' Unchecking the hand tool here, together with TSB_Mano_CheckedChanged, keeps the
                ' two modes exclusive.
                TSB_Mano.Checked = False
                P_I.Invalidate()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the target rectangle (0, 0, Ancho, Alto) and a model rectangle as wide as the footing
    ''' length, centred on x = 0, spanning four times the depth from -2E to +2E. sh_Centrar then
    ''' writes the fitted origin and scale back through the ByRef XO, ZO and Escala. For example, a
    ''' length of 2 and a depth of 0.5 give RZ = (-1, -1, 2, 2).
    ''' </summary>
    Private Function CentrarDiagrama(ByVal Ancho As Single, ByVal Alto As Single, ByRef XO As Double, ByRef ZO As Double, ByRef Escala As Double) As Boolean
        Try
            Dim A As Single = t_largo.Text.A_Double
            ' When the length reads as 0, a width of 1 is used so that the model rectangle has a
            ' nonzero width to fit.
            If A = 0 Then A = 1

            Dim E As Single = t_canto.Text.A_Double

            Dim R As New RectangleF(0, 0, Ancho, Alto)

            Dim RZ As New RectangleF(-A / 2, (-E * 2), A, (E * 4))

            sh_Centrar(R, RZ, XO, ZO, Escala, 0, , False, False, False)


        Catch ex As Exception
        End Try
    End Function
    Private Sub TSB_ZoomMas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_ZoomMas.Click
        Try

            ' Each click multiplies the scale by 1.1 and ZoomMenos divides by 1.1. For example, 10
            ' becomes 11 and back to 10, apart from the rounding from CSng.
            Esc = CSng(Esc * 1.1)
            P_I.Invalidate()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub TSB_ZoomMenos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_ZoomMenos.Click
        Try
            Esc = CSng(Esc / 1.1)
            P_I.Invalidate()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub P_Tipo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_Tipo.Click
    End Sub
    Private Sub P_I_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_I.Click
    End Sub
    ''' <summary>
    ''' Ends the drag by applying the final pixel offset to the stored origin. For example, with a
    ''' press at (100,50), a release at (130,40) and _X_O_Ini = 200, X_O becomes 230 and Z_O drops
    ''' by 10.
    ''' </summary>
    Private Sub P_I_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P_I.MouseUp
        Try
            If TSB_Mano.Checked Then
                If _MoviendoGrafico Then
                    Dim DX As Integer = e.X - _Origen.X
                    Dim DY As Integer = e.Y - _Origen.Y
                    X_O = _X_O_Ini + DX
                    Z_O = _Z_O_Ini + DY
                    ' Clearing the flag makes later MouseMove events without a new press leave the
                    ' view unchanged.
                    _MoviendoGrafico = False
                    P_I.Invalidate()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub P_I_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P_I.MouseMove
        Try
            If TSB_Mano.Checked Then
                If _MoviendoGrafico Then
                    ' Uses the same offset formula as MouseUp so that the drawing follows the
                    ' pointer during the drag and does not jump on release.
                    Dim dx As Integer = e.X - _Origen.X
                    Dim dy As Integer = e.Y - _Origen.Y
                    X_O = _X_O_Ini + dx
                    Z_O = _Z_O_Ini + dy
                    P_I.Invalidate()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TSB_Mano_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Mano.CheckedChanged
        Try
            ' Turning the hand tool on stops centring, otherwise Paint would recentre and undo
            ' every pan.
            If TSB_Mano.Checked Then TSB_Centrar.Checked = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TSB_DiagramaImpresora_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_DiagramaImpresora.Click
        Try
            ' The printer settings are created once and then reused, so the page setup chosen here
            ' is kept for later diagram prints.
            If _ImpresoraDiagrama Is Nothing Then
                _ImpresoraDiagrama = New System.Drawing.Printing.PrinterSettings()
            End If
            Impresora.PrepararPagina(_ImpresoraDiagrama)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub TSB_CopiarDibujo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_CopiarDibujo.Click
        Dim bmp As Bitmap
        Dim g As Graphics = Nothing
        Try
            ' The bitmap takes the panel's size and is drawn with the on-screen X_O, Z_O and Esc,
            ' so the copy matches what is displayed.
            bmp = New Bitmap(P_I.Width, P_I.Height)
            g = Graphics.FromImage(bmp)

            ' The bitmap is cleared to white first, so the copied image does not have a
            ' transparent background.
            g.Clear(Color.White)

            Call Dibuja_Zapata(g, 1, X_O, Z_O, Esc)
            Clipboard.SetImage(bmp)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            ' The bitmap is not disposed: the clipboard keeps it and may read it later.
            If g IsNot Nothing Then g.Dispose()
        End Try
    End Sub
    Private Sub TSB_DiagramaImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_DiagramaImprimir.Click
        Call ImprimirDibujo(False)
    End Sub
    Private Sub TSB_DiagramaVistaPrevia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_DiagramaVistaPrevia.Click
        Call ImprimirDibujo(True)
    End Sub
    ''' <summary>
    ''' Draws one printed page. It asks for a title, stops if EsDemo returns True, and then draws a
    ''' header frame, the title, a footer and a separating line in millimetres. Last, it draws the
    ''' footing fitted into a 150 by 200 area.
    ''' </summary>
    Private Sub Pd_ImprimirPagina(ByVal Sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Try


            Dim Titulo As String = InputBox("Título :", "")
            Dim S As String = ""
            Dim A As String = ""
            Dim B As String = ""
            ' EsDemo fills S, A and B by reference. When it returns True the handler exits before
            ' drawing, so the page is left without content.
            If EsDemo(S, A, B) Then

                MsgBox("Copia no registrada")
                Exit Sub
            End If

            ' After this line all coordinates and sizes passed to the drawing calls are read as
            ' millimetres.
            e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter

            ' PageBounds is given in hundredths of an inch, so dividing by 100 gives inches for
            ' Pulgada_a_mm. The 15 taken off sets the bottom reference that places the footer text
            ' at LargoHoja - 6 and the line at LargoHoja - 7.
            Dim LargoHoja As Single = Pulgada_a_mm(e.PageBounds.Height / 100) - 15

            ' A pen width of 0 makes GDI+ draw lines one device pixel wide whatever the page unit.
            Dim Pe As New Pen(Color.Black, 0)

            Dibujo.DibujaRectanguloR(e.Graphics, Pe, 25, 10, 175, 20, False, Nothing)
            Dim F As New Font("Courier New", 14 / 1, FontStyle.Bold)
            Dibujo.DibujaTexto(e.Graphics, Brushes.Black, F, "Tecna Hormigón - Cálculo de zapatas", 30, 15, Nothing, 0)
            Dim F1 As New Font("Courier New", 12 / 1, FontStyle.Regular)
            Dibujo.DibujaTexto(e.Graphics, Brushes.Black, F1, Titulo, 30, 20, Nothing, 0)
            Dim F2 As New Font("Courier New", 7 / 1, FontStyle.Regular)
            Dibujo.DibujaTexto(e.Graphics, Brushes.Black, F2, "Tecna Cálculo de estructuras - www.tecna.example", 30, LargoHoja - 6, Nothing, 0)

            Dibujo.DibujaLineaR(e.Graphics, Pe, 25, LargoHoja - 7, 175, 0)
            ' The pen and fonts are created for this page only and are disposed once the header
            ' and footer are drawn.
            Pe.Dispose()
            F.Dispose()
            F1.Dispose()
            F2.Dispose()


            ' Fits the footing into a 150 by 200 area, then shifts it 30 across and 45 down to
            ' clear the header. The second argument passed is 2, where the screen and clipboard
            ' drawing pass 1.
            Dim XO, ZO, Escala As Double
            CentrarDiagrama(150, 200, XO, ZO, Escala)
            XO += 30
            ZO += 45
            Call Dibuja_Zapata(e.Graphics, 2, XO, ZO, Escala)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' The qad and qai boxes recalculate on TextChanged like the other load inputs, with one
    ''' handler serving both the _0 and _1 boxes.
    ''' </summary>
    Private Sub t_qad_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qad_1.TextChanged, t_qad_0.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub t_qai_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qai_1.TextChanged, t_qai_0.TextChanged
        Calcula_Zapata(False)
    End Sub
    Private Sub TSB_Centrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Centrar.Click

    End Sub
    Private Sub TSB_Mano_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Mano.Click

    End Sub
End Class
