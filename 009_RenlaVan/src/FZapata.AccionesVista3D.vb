' Handles the actions tab and the 3D view of the FZapata form. RellenaAcciones copies the wall,
' surcharge and pillar values of the current Hipotesis into text boxes and a grid, and the
' TextChanged and CellEndEdit handlers write edits back into z_Zapata. The _RellenandoAcciones
' flag stops those handlers from writing back while the form is being filled. The 3D picture box
' is panned, zoomed, rotated and optionally auto-centred through the shared view _VistaPe, and a
' drag keeps its state in _X, _Y, _XO, _ZO and _Moviendo3D from MouseDown to MouseUp. Printing,
' page setup and clipboard copy reuse DibujaZapata3D, and the printing paths share the lazily
' created _Impresora.
Imports TallaVik

Partial Public Class FZapata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the values of the Hipotesis chosen by HipotesisActual into the controls. When
    ''' HipotesisActual gives 0, the actions tab and its label are hidden instead. The function has
    ''' no Return, so it always yields False.
    ''' </summary>
    Private Function RellenaAcciones() As Boolean

        Try
            ' Setting each TextBox.Text below raises TextChanged, and AsignaAccionMuro returns
            ' early while this flag is True. The Finally block clears it on every path, including
            ' the early Exit Function and any exception.
            _RellenandoAcciones = True
            Dim NumH As Integer = HipotesisActual(False)

            If NumH = 0 Then
                TabCAcciones.Visible = False
                LAcciones.Visible = False
                Exit Function
            End If

            TabCAcciones.Visible = True
            LAcciones.Visible = True

            TMuroN.Text = Format(z_Zapata.Hipotesis(NumH).Muro_N, "")
            TMuroQU.Text = Format(z_Zapata.Hipotesis(NumH).Muro_QU, "")
            TMuroQV.Text = Format(z_Zapata.Hipotesis(NumH).Muro_QV, "")
            TMuroMU.Text = Format(z_Zapata.Hipotesis(NumH).Muro_MU, "")
            TMuroMV.Text = Format(z_Zapata.Hipotesis(NumH).Muro_MV, "")

            TSc.Text = Format(z_Zapata.Hipotesis(NumH).SC_TierrasSolera, "")
            TScIzda.Text = Format(z_Zapata.Hipotesis(NumH).SC_Izda, "")
            TScDcha.Text = Format(z_Zapata.Hipotesis(NumH).SC_Dcha, "")
            TScLIzda.Text = Format(z_Zapata.Hipotesis(NumH).SCL_Izda, "")
            TScLDcha.Text = Format(z_Zapata.Hipotesis(NumH).SCL_Dcha, "")

            ' The grid is cleared first so that reloading, for example after a change of
            ' Hipotesis, does not append the pillars a second time.
            StrGrAccionesPilares.StrGr.Rows.Clear()

            Dim NumP As Integer = z_Zapata.PilaresZapata.Count
            ' PilaresZapata and the Pilar_* arrays are indexed from 1 while grid rows start at 0,
            ' so pillar i goes to row i - 1. The column order (name, N, QU, MV, QV, MU) must match
            ' the column-to-field mapping in StrGrAccionesPilares_CellEndEdit.
            For i = 1 To NumP
                StrGrAccionesPilares.StrGr.Rows.Add()
                StrGrAccionesPilares.StrGr.Item(0, i - 1).Value = z_Zapata.PilaresZapata(i).Nombre
                StrGrAccionesPilares.StrGr.Item(1, i - 1).Value = z_Zapata.Hipotesis(NumH).Pilar_N(i)
                StrGrAccionesPilares.StrGr.Item(2, i - 1).Value = z_Zapata.Hipotesis(NumH).Pilar_QU(i)
                StrGrAccionesPilares.StrGr.Item(3, i - 1).Value = z_Zapata.Hipotesis(NumH).Pilar_MV(i)
                StrGrAccionesPilares.StrGr.Item(4, i - 1).Value = z_Zapata.Hipotesis(NumH).Pilar_QV(i)
                StrGrAccionesPilares.StrGr.Item(5, i - 1).Value = z_Zapata.Hipotesis(NumH).Pilar_MU(i)
            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            _RellenandoAcciones = False
        End Try

    End Function
    Private Sub TMuroN_TextChanged(sender As Object, e As EventArgs) Handles TMuroN.TextChanged
        ' TextChanged fires on every keystroke, so the model is updated with the converted text
        ' after each character typed.
        Call AsignaAccionMuro("N", TMuroN.Text.A_Double(False))
    End Sub
    ''' <summary>
    ''' Writes one wall or surcharge value into the current Hipotesis, with the Tipo code choosing
    ''' the field. A code not listed in the Select Case changes nothing.
    ''' </summary>
    Private Function AsignaAccionMuro(Tipo As String, Valor As Double) As Boolean
        Try
            If _RellenandoAcciones = True Then Exit Function

            Dim NumH As Integer = HipotesisActual(False)

            ' Values of 0 or less mean there is no usable Hipotesis, so nothing is written.
            If HipotesisActual(False) <= 0 Then Exit Function

            Select Case Tipo
                Case "N"
                    z_Zapata.Hipotesis(NumH).Muro_N = Valor
                Case "QU"
                    z_Zapata.Hipotesis(NumH).Muro_QU = Valor
                Case "QV"
                    z_Zapata.Hipotesis(NumH).Muro_QV = Valor
                Case "MU"
                    z_Zapata.Hipotesis(NumH).Muro_MU = Valor
                Case "MV"
                    z_Zapata.Hipotesis(NumH).Muro_MV = Valor
                Case "SCI"
                    z_Zapata.Hipotesis(NumH).SC_Izda = Valor
                Case "SCD"
                    z_Zapata.Hipotesis(NumH).SC_Dcha = Valor
                Case "SCLI"
                    z_Zapata.Hipotesis(NumH).SCL_Izda = Valor
                Case "SCLD"
                    z_Zapata.Hipotesis(NumH).SCL_Dcha = Valor
            End Select
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TMuroQU_TextChanged(sender As Object, e As EventArgs) Handles TMuroQU.TextChanged
        Call AsignaAccionMuro("QU", TMuroQU.Text.A_Double(False))
    End Sub

    Private Sub TMuroQV_TextChanged(sender As Object, e As EventArgs) Handles TMuroQV.TextChanged
        Call AsignaAccionMuro("QV", TMuroQV.Text.A_Double(False))
    End Sub

    Private Sub TMuroMV_TextChanged(sender As Object, e As EventArgs) Handles TMuroMV.TextChanged
        Call AsignaAccionMuro("MV", TMuroMV.Text.A_Double(False))
    End Sub

    Private Sub TMuroMU_TextChanged(sender As Object, e As EventArgs) Handles TMuroMU.TextChanged
        Call AsignaAccionMuro("MU", TMuroMU.Text.A_Double(False))
    End Sub

    Private Sub Pict3D_Click(sender As Object, e As EventArgs) Handles Pict3D.Click

    End Sub

    ''' <summary>
    ''' Panning works only while the hand tool is checked. The pointer position and the view origin
    ''' are recorded at the press, so MouseMove can place the origin at start plus total offset
    ''' instead of adding up small deltas.
    ''' </summary>
    Private Sub Pict3D_MouseDown(sender As Object, e As MouseEventArgs) Handles Pict3D.MouseDown
        Try
            If TSB_Mano.Checked = False Then Exit Sub
            _X = e.X
            _Y = e.Y
            _XO = _VistaPe.XsOrigen
            _ZO = _VistaPe.YsOrigen
            _Moviendo3D = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' With a press at (100, 50) and a starting origin of (200, 300), moving to (130, 40) gives DX
    ''' = 30 and DY = -10, so the origin becomes (230, 290) and the box is repainted.
    ''' </summary>
    Private Sub Pict3D_MouseMove(sender As Object, e As MouseEventArgs) Handles Pict3D.MouseMove
        Try
            Dim DX As Double
            Dim DY As Double

            If _Moviendo3D Then
                DX = e.X - _X
                DY = e.Y - _Y
                _VistaPe.XsOrigen = _XO + DX
                _VistaPe.YsOrigen = _ZO + DY
                Pict3D.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the final offset once more and clears _Moviendo3D, so later mouse moves without a
    ''' press do not pan.
    ''' </summary>
    Private Sub Pict3D_MouseUp(sender As Object, e As MouseEventArgs) Handles Pict3D.MouseUp
        Try
            Dim DX As Double
            Dim DY As Double

            If _Moviendo3D = True Then
                _Moviendo3D = False
                DX = e.X - _X
                DY = e.Y - _Y
                _VistaPe.XsOrigen = _XO + DX
                _VistaPe.YsOrigen = _ZO + DY
                Pict3D.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Pict3D_Paint(sender As Object, e As PaintEventArgs) Handles Pict3D.Paint
        DibujaZapata3D(e.Graphics)
    End Sub

    ''' <summary>
    ''' With no Vista passed, it draws the on-screen view _VistaPe, first re-centring it when
    ''' TSB_Centrar is checked. The print path passes its own cloned view, so that view is not
    ''' re-centred here. On an exception it returns False.
    ''' </summary>
    Private Function DibujaZapata3D(Superficie As Graphics,
                                    Optional Vista As EVROLIN.Dibujo.__Vista = Nothing) As Boolean
        Try
            If Vista Is Nothing Then
                Vista = _VistaPe
                If TSB_Centrar.Checked = True Then Call Centrar3D()
            End If

            Dim NH As Integer = 0
            ' SelectedIndex starts at 0, so it is shifted to the 1-based Hipotesis number. With no
            ' selection the index is -1, which gives NH = 0.
            NH = CoHipotesis.SelectedIndex + 1

            Return z_Zapata.DibujaZapata3D(Superficie, Vista, NH, TEscalaLey.Text.A_Double(False), VerValoresMenuItem.Checked, VerEjesMenuItem.Checked)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' The hand tool and auto-centre cannot both be on. Unchecking TSB_Centrar here raises its own
    ''' handler, which re-enables the zoom buttons.
    ''' </summary>
    Private Sub TSB_Mano_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_Mano.CheckedChanged
        Try

            If TSB_Mano.Checked = True Then
                Pict3D.Cursor = Cursors.SizeAll
                TSB_Centrar.Checked = False
            Else
                Pict3D.Cursor = Cursors.Default
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Builds a PrintDocument whose PrintPage event is drawn by Pd_ImprimirPagina. It then shows a
    ''' preview dialog or prints directly, using the same _Impresora settings that the page-setup
    ''' button edits. Exceptions are shown in a message box, not through MostrarError.
    ''' </summary>
    Private Function ImprimirVista3D(VistaPrevia As Boolean) As Boolean
        Try
            Dim Df As EVROLIN.Dibujo.__Dibujo
            Dim Sup As Graphics = Nothing
            Df = New EVROLIN.Dibujo.__Dibujo(Sup)
            Dim Pd As Printing.PrintDocument
            Pd = New Printing.PrintDocument
            AddHandler Pd.PrintPage, AddressOf Pd_ImprimirPagina
            '== Impresora ==
            If _Impresora Is Nothing Then
                _Impresora = New Printing.PrinterSettings
            End If
            Pd.PrinterSettings = _Impresora
            If VistaPrevia = True Then
                Dim V As New PrintPreviewDialog
                V.Document = Pd
                V.DesktopLocation = New Point(0, 0)
                Dim Rec As Rectangle = My.Computer.Screen.WorkingArea
                Rec.Inflate(-100, -100)
                V.DesktopBounds = Rec
                V.StartPosition = FormStartPosition.CenterParent
                V.WindowState = FormWindowState.Maximized
                V.ShowDialog()
                V.Dispose()
            Else
                Pd.Print()
            End If
            Pd.Dispose()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Draws one page: a header box with title, a footer, an optional plan, then the 3D view fitted
    ''' to the rest of the page. The title is asked for with InputBox each time a page is rendered,
    ''' so a preview asks for it too.
    ''' </summary>
    Private Sub Pd_ImprimirPagina(ByVal Sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try

            Dim Titulo As String = InputBox("Título :")

            Dim AnchoM As Single
            Dim AltoM As Single

            Dim Lapiz As Pen
            Dim Fuente As Font
            Dim FuenteC As Font

            Dim Alerta As String = "" : Dim idDemo As String = "" : Dim idProyecto As String = ""
            ' For a demo copy the page is left empty and only a message is shown.
            If EsDemo(Alerta, idDemo, idProyecto) Then
                MsgBox("Copia no registrada")
                Exit Sub
            End If

            e.Graphics.PageUnit = GraphicsUnit.Millimeter

            '== Cálculo de dimensiones ==
            AnchoM = EVROLIN.Dibujo.Convertir.Pulgada_a_mm(e.PageBounds.Width / 100) - 15
            ' PageBounds is in hundredths of an inch, so /100 gives inches, which are converted to
            ' millimetres; 15 mm is then taken off. For an A4 width of 827 this gives about 210 -
            ' 15 = 195 mm.
            AltoM = EVROLIN.Dibujo.Convertir.Pulgada_a_mm(e.PageBounds.Height / 100) - 15


            Lapiz = New Pen(Color.Black, 0)
            EVROLIN.Dibujo.DibujaRectanguloR(e.Graphics, Lapiz, 25, 10, 175, 20, False, Nothing)

            Fuente = New Font("Courier New", 14, FontStyle.Bold)

            Call EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, Fuente, "STR Hormigón - Cálculo de zapatas", 30, 15, Nothing, 0)

            Fuente.Dispose()
            Fuente = New Font("Courier New", 12, FontStyle.Regular)
            Call EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, Fuente, Titulo, 30, 20, Nothing, 0)

            FuenteC = New Font("Courier New", 7, FontStyle.Regular)
            EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, FuenteC, "STR Cálculo de estructuras - www.calculo-estructuras.example", 30, AltoM - 6, Nothing, 0)

            ' The footer text sits at AltoM - 6 and this rule at AltoM - 7, so both follow the
            ' page height.
            EVROLIN.Dibujo.DibujaLineaR(e.Graphics, Lapiz, 25, AltoM - 7, 175, 0)
            Lapiz.Dispose()
            Fuente.Dispose()
            FuenteC.Dispose()

            Dim VD As EVROLIN.Dibujo.__Vista
            VD = New EVROLIN.Dibujo.__Vista("")
            ' The page uses a clone of _VistaPe, so centring it on paper does not move or rescale
            ' the on-screen view.
            VD = _VistaPe.Clonar()

            ' YO is the top in millimetres of the next drawing band. It starts below the header
            ' and moves to 50 after the plan is drawn.
            Dim YO As Single = 30

            '*************************************************************************************************************
            '== Dibujo de la planta
            '*************************************************************************************************************

            If ChOmitirPlanta.Checked = False Then
                '== Planta ==
                Dim VP As New EVROLIN.Dibujo.__Vista("Planta")
                VP.tipo = EVROLIN.Dibujo.__Vista.TiposVista.Planta
                VP.Calcular()

                Dim Ventana As RectangleF
                Ventana = z_Zapata.GeometriaPlanta.DimeVentanaW2D(VP, 0, 0)

                ' The plan is fitted to a rectangle at (20, YO) whose height is YO + 40, which is
                ' 70 mm when YO is 30.
                VP.Centrar(New RectangleF(20, YO, AnchoM, YO + 40), Ventana, False, 50, False, False)

                Call z_Zapata.DibujarPlanta(e.Graphics, VP, True)

                YO = 50
            End If

            '*************************************************************************************************************

            Dim Ventana3D As RectangleF
            ' The 3D window is computed with 0 and z_Zapata.Canto, whereas the plan uses 0 and 0.
            Ventana3D = z_Zapata.GeometriaPlanta.DimeVentanaW2D(VD, 0, z_Zapata.Canto)

            VD.Centrar(New RectangleF(20, YO, AnchoM, AltoM), Ventana3D, False, 50, False, False)

            Call DibujaZapata3D(e.Graphics, VD)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Fits the footing window into the full client size of Pict3D, passing 60 as the margin
    ''' argument. DibujaZapata3D calls it before every screen paint while auto-centre is checked. It
    ''' has no Return.
    ''' </summary>
    Private Function Centrar3D() As Boolean
        Try
            '== Dimensiones del área de dibujo 3D ==
            Dim R As New RectangleF(0, 0, Pict3D.Width, Pict3D.Height)
            Dim VentanaW2D As RectangleF
            VentanaW2D = z_Zapata.GeometriaPlanta.DimeVentanaW2D(_VistaPe, 0, z_Zapata.Canto)
            '== Centrado de la vista en el área de dibujo ==
            _VistaPe.Centrar(R, VentanaW2D, False, 60, False, False)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Centrar_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_Centrar.CheckedChanged
        Try

            If TSB_Centrar.Checked = True Then
                TSB_Mano.Checked = False
                Pict3D.Invalidate()
            End If

            ' Zoom is disabled during auto-centre because every paint would re-centre the view and
            ' undo the zoom.
            TSB_ZoomMas.Enabled = Not TSB_Centrar.Checked
            TSB_ZoomMenos.Enabled = Not TSB_Centrar.Checked

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_ZoomMas_Click(sender As Object, e As EventArgs) Handles TSB_ZoomMas.Click
        Try
            ' Both zoom buttons pass the picture-box rectangle and a step of 10 to the view, then
            ' repaint.
            _VistaPe.ZoomMas(New RectangleF(0, 0, Pict3D.Width, Pict3D.Height), 10)
            Pict3D.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_ZoomMenos_Click(sender As Object, e As EventArgs) Handles TSB_ZoomMenos.Click
        Try
            _VistaPe.ZoomMenos(New RectangleF(0, 0, Pict3D.Width, Pict3D.Height), 10)
            Pict3D.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_CopiarDibujo_Click(sender As Object, e As EventArgs) Handles TSB_CopiarDibujo.Click
        Try
            '== Copiar diagrama al portapapeles ==
            '-- Crear bitmap donde dibujar
            Dim BM As Bitmap
            Dim Gr As Graphics
            ' The bitmap matches the picture box size, and the same screen view and auto-centre
            ' rule as a normal paint apply to it.
            BM = New Bitmap(Pict3D.Width, Pict3D.Height)
            '-- Crear la zona de dibujo sobre el bitmap
            Gr = Graphics.FromImage(BM)
            '-- Borrar el fondo de la zona de dibujo con un fondo blanco 
            Gr.Clear(Color.White)
            '-- Dibujar en el bitmap
            DibujaZapata3D(Gr)
            ' Only the Graphics is disposed. The Bitmap is handed to the clipboard.
            Gr.Dispose()
            '-- Añadir al portapapeles (BM no se libera: el portapapeles lo guarda y puede leerlo después)
            Clipboard.SetImage(BM)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_DiagramaImprimir_Click(sender As Object, e As EventArgs) Handles TSB_DiagramaImprimir.Click
        Call ImprimirVista3D(False)
    End Sub

    Private Sub TSB_DiagramaVistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_DiagramaVistaPrevia.Click
        Call ImprimirVista3D(True)
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item share this handler, which creates the settings if
    ''' needed before opening page setup on them.
    ''' </summary>
    Private Sub TSB_DiagramaImpresora_Click(sender As Object, e As EventArgs) Handles TSB_DiagramaImpresora.Click, ImpresoraToolStripMenuItem.Click
        Try
            If _Impresora Is Nothing Then
                _Impresora = New Printing.PrinterSettings
            End If
            MITEVEX.Impresora.PrepararPagina(_Impresora)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' A new Hipotesis selection triggers Calcular, and any exception it throws is discarded.
    ''' </summary>
    Private Sub CoHipotesis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoHipotesis.SelectedIndexChanged
        Try
            Call Calcular()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The column index chooses the Pilar_* array and RowIndex + 1 turns the row into the 1-based
    ''' pillar index. Column 0, the pillar name, has no case and is not written back. When there is
    ''' no Hipotesis, the edit is dropped.
    ''' </summary>
    Private Sub StrGrAccionesPilares_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrAccionesPilares.CellEndEdit
        Try

            Dim NumH As Integer = HipotesisActual(False)
            If NumH = 0 Then Exit Sub

            Select Case e.ColumnIndex
                Case 1
                    z_Zapata.Hipotesis(NumH).Pilar_N(e.RowIndex + 1) = StrGrAccionesPilares.ValorD(e.ColumnIndex, e.RowIndex)
                Case 2
                    z_Zapata.Hipotesis(NumH).Pilar_QU(e.RowIndex + 1) = StrGrAccionesPilares.ValorD(e.ColumnIndex, e.RowIndex)
                Case 3
                    z_Zapata.Hipotesis(NumH).Pilar_MV(e.RowIndex + 1) = StrGrAccionesPilares.ValorD(e.ColumnIndex, e.RowIndex)
                Case 4
                    z_Zapata.Hipotesis(NumH).Pilar_QV(e.RowIndex + 1) = StrGrAccionesPilares.ValorD(e.ColumnIndex, e.RowIndex)
                Case 5
                    z_Zapata.Hipotesis(NumH).Pilar_MU(e.RowIndex + 1) = StrGrAccionesPilares.ValorD(e.ColumnIndex, e.RowIndex)
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try


    End Sub

    Private Sub TScIzda_TextChanged(sender As Object, e As EventArgs) Handles TScIzda.TextChanged
        Call AsignaAccionMuro("SCI", TScIzda.Text.A_Double(False))
    End Sub

    Private Sub TScDcha_TextChanged(sender As Object, e As EventArgs) Handles TScDcha.TextChanged
        Call AsignaAccionMuro("SCD", TScDcha.Text.A_Double(False))
    End Sub

    Private Sub TScLIzda_TextChanged(sender As Object, e As EventArgs) Handles TScLIzda.TextChanged
        Call AsignaAccionMuro("SCLI", TScLIzda.Text.A_Double(False))
    End Sub

    Private Sub TScLDcha_TextChanged(sender As Object, e As EventArgs) Handles TScLDcha.TextChanged
        Call AsignaAccionMuro("SCLD", TScLDcha.Text.A_Double(False))
    End Sub

    ''' <summary>
    ''' Both scroll bars share this handler, and both angles are read on each scroll. Longitude is
    ''' limited to 360 and latitude to 90. The view's projection is then recomputed before the
    ''' redraw.
    ''' </summary>
    Private Sub HS1_Scroll(sender As Object, e As ScrollEventArgs) Handles HS1.Scroll, VS1.Scroll
        Try
            'Estas líneas evitan que el valor máximo que puede 
            'contener la variable Long sea de 360.
            Dim long_gra As Double
            long_gra = Math.Min(HS1.Value, 360)
            '== Lo mismo para el ángulo φ cuyo máximo es 90 ==
            Dim lat_gra As Double
            lat_gra = Math.Min(VS1.Value, 90)

            _VistaPe.longitud_gra = long_gra
            _VistaPe.latitud_gra = lat_gra
            ToolTip1.SetToolTip(VS1, "φ " & Format(lat_gra, "0") & "º")
            ToolTip1.SetToolTip(HS1, "ω " & Format(long_gra, "0º"))
            _VistaPe.Calcular()
            Redibujar()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Although named Click, it handles CheckedChanged on both menu items, so toggling values or
    ''' axes redraws immediately.
    ''' </summary>
    Private Sub VerValoresMenuItem_Click(sender As Object, e As EventArgs) Handles VerValoresMenuItem.CheckedChanged, VerEjesMenuItem.CheckedChanged
        Call Redibujar()
    End Sub

    ''' <summary>
    ''' The friction coefficient and its group are shown only while sliding is checked.
    ''' </summary>
    Private Sub ChDeslizamiento_CheckedChanged(sender As Object, e As EventArgs) Handles ChDeslizamiento.CheckedChanged
        Try
            LCoefRozamiento.Visible = ChDeslizamiento.Checked
            TCoefRozamiento.Visible = ChDeslizamiento.Checked
            GrDeslizamiento.Visible = ChDeslizamiento.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChVuelco_CheckedChanged(sender As Object, e As EventArgs) Handles ChVuelco.CheckedChanged
        GrVuelco.Visible = ChVuelco.Checked
    End Sub

    Private Sub TCoefRozamiento_TextChanged(sender As Object, e As EventArgs) Handles TCoefRozamiento.TextChanged
        Try
            ' Each keystroke stores the converted text in the model.
            z_Zapata.CoeficienteRozamiento = TCoefRozamiento.Text.A_Double(False)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a StrPrint document with a frame, a title with the footing name and today's date, and
    ''' footers. It then lets z_Zapata.Imprimir write the body, passing z_Zapatas, before
    ''' ModActivacion starts the job. The same _Impresora settings as the diagram printing are used.
    ''' </summary>
    Private Function Imprimir(Optional VistaPrevia As Boolean = False) As Boolean
        Try

            Dim I As New StrPrint.StrPrint
            '== Impresora ==
            I.Impresora = _Impresora
            I.IniciarSelraTra()
            Dim Titulo As String = "STR - Cálculo de zapata"
            I.SelraTra.ColocarMarco = True
            I.SelraTra.TituloNombre = Titulo
            I.SelraTra.TituloDescripcion = z_Zapata.Nombre
            I.SelraTra.TituloFecha = Format(Now(), "dd/MM/yyyy")
            I.SelraTra.PiePaginaIzquierda = "STR-Hormigón " & Version()
            I.SelraTra.PiePaginaDerecha = "www.calculo-estructuras.example"
            I.DibujaTexto("N", "", Nothing, 0, Nothing, 0)
            z_Zapata.Imprimir(I, z_Zapatas)
            ModActivacion.IniciaImpresionDoc(I)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Imprimir_ButtonClick(sender As Object, e As EventArgs) Handles TSB_Imprimir.ButtonClick
        Call Imprimir()
    End Sub

    Private Sub ImprimirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        Call Imprimir()
    End Sub

    Private Sub VistaPreviaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VistaPreviaToolStripMenuItem.Click
        Call Imprimir(True)
    End Sub

    Private Sub TNombre_TextChanged(sender As Object, e As EventArgs) Handles TNombre.TextChanged
        Try
            z_Zapata.Nombre = TNombre.Text
            Me.Text = TNombre.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four connection radio buttons. Both caliz groups are hidden first,
    ''' then shown again according to the checked option. InSitu is the fallback when none of the
    ''' other three is checked. The groups are hidden even when z_Zapata is Nothing.
    ''' </summary>
    Private Sub RaConexionEmpotrada_CheckedChanged(sender As Object, e As EventArgs) Handles RaConexionEmpotrada.CheckedChanged,
                                                                                            RaConexionCalizInterior.CheckedChanged,
                                                                                            RaConexionCalizExterior.CheckedChanged,
                                                                                            RaConexionVainas.CheckedChanged
        Try

            GrCalizInterior.Visible = False
            GrResCaliz.Visible = False

            If z_Zapata Is Nothing Then Exit Sub

            If RaConexionCalizInterior.Checked = True Then
                z_Zapata.TipoConexion = EHE08.Zapata.TipoDeConexion.CalizInterior
                GrCalizInterior.Visible = True
                GrResCaliz.Visible = True
            ElseIf RaConexionVainas.Checked = True Then
                z_Zapata.TipoConexion = EHE08.Zapata.TipoDeConexion.Vainas
            ElseIf RaConexionCalizExterior.Checked = True Then
                z_Zapata.TipoConexion = EHE08.Zapata.TipoDeConexion.CalizExterior
                GrResCaliz.Visible = True
            Else
                z_Zapata.TipoConexion = EHE08.Zapata.TipoDeConexion.InSitu
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub ChCuadrada_CheckedChanged(sender As Object, e As EventArgs) Handles ChCuadrada.CheckedChanged
        Try
            If z_Zapata Is Nothing Then Exit Sub

            ' Square mode needs the rectangular option, the checkbox and its visibility all true.
            ' Width is then locked and copied from length; in every other case width is unlocked
            ' and Cuadrada is cleared.
            If RaRectangular.Checked = True And ChCuadrada.Checked = True And ChCuadrada.Visible Then
                TAncho.Enabled = False
                TAncho.Text = TLargo.Text
                z_Zapata.Cuadrada = True
            Else
                TAncho.Enabled = True
                z_Zapata.Cuadrada = False
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Both stress boxes share this handler, and the box that raised the event is passed on as
    ''' sender.
    ''' </summary>
    Private Sub TTensionAdmisible_TextChanged(sender As Object, e As EventArgs) Handles TTensionAdmisible.TextChanged,
                                                                                       TTensionAdmisible_MPa.TextChanged
        Call ColocaTensiones(sender)
    End Sub


End Class
