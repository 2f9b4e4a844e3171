' Lays out a structure on a printer page, previews it, prints it and exports it as DXF. The page
' size comes from the printer settings and is shown in LAlto and LAncho. CalcularOrigen fits the
' nodes' Xp/Zp extents into that page as a whole-number scale (TEscala) and an origin (TX, TZ).
' Those three values drive both the painted preview in P_I and the printed page. Screen zoom lives
' only in _PantallaEscala and the scroll offsets. Load copies Estr.VA into VF and saves the
' diagram bar choice, and FormClosed writes both back, so the drawing settings changed here are
' undone on close.
Option Strict Off
Option Explicit On
Imports vb = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports MITEVEX
Imports TallaVik
Public Class FImprimirGraficos
    Inherits System.Windows.Forms.Form
    '
    '
    Public Estr As ClEstructura
    '
    Private VF As EVROLIN.Dibujo.__Vista
    ''' <summary>
    ''' Scale and origin recorded after a page is printed; f_graf_Load applies them over
    ''' CalcularOrigen's result whenever UltimoEsc is not zero.
    ''' </summary>
    Private UltimoEsc As Double
    Private UltimoX As Double
    Private UltimoZ As Double
    ''' <summary>
    ''' Diagram bar selection saved in f_graf_Load and written back to Estr in f_graf_FormClosed,
    ''' because the radio buttons below change it directly.
    ''' </summary>
    Private AnteriorOpcDiagramSelBarras As Integer
    '
    ' Posición y escala actual en pantalla ( metros )
    Private _PantallaEscala As Double
    ''' <summary>
    ''' Zero means the preview has not been fitted yet, and DibujarEnPantalla then calls Centrar
    ''' first.
    ''' </summary>
    Private _PantallaX As Double
    Private _PantallaZ As Double
    '
    Private _PSetting As Printing.PrinterSettings
    ''' <summary>
    ''' Kept in a field so the key and focus handlers attached in f_graf_Load stay referenced while
    ''' the form lives.
    ''' </summary>
    Private _Eventos As MITEVEX.Form.__Eventos
    ''' <summary>
    ''' Bounding box of the nodes' Xp/Zp, filled by CalcularOrigen: X1/Z1 hold the minimums and
    ''' X2/Z2 the maximums.
    ''' </summary>
    Private X1 As Double, Z1 As Double
    Private X2 As Double, Z2 As Double
    '
    ' Distancia de margen al centrar un dibujo
    Private IncrBordeCentrado_cm As Double = 2.5
    '
    Private pd As PrintDocument
    '
    Private Sub b_conf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BImpresora.Click
        ' The dialog may change _PSetting, so the labels and orientation buttons are refreshed
        ' from it afterwards.
        MITEVEX.Impresora.Mostrar(_PSetting)
        CaractImpresora()
    End Sub
    ''' <summary>
    ''' Picks the whole-number scale at which the node extents fill the usable page, then places the
    ''' minimum corner at the margin. Example: labels 297 by 210 leave 297-30-50=217 wide and
    ''' 210-50-50=110 high (ratio 1.97). A 10 by 4 structure (ratio 2.5) is wider, so
    ''' Escala=10/217*100=4.61, and CInt makes it 5. With X1=2 the origin is
    ''' nX=(2.5+2.5-2/5*10)*10=10.
    ''' </summary>
    Private Sub CalcularOrigen()
        Try
            Dim DiferenciaX As Double
            Dim DiferenciaZ As Double
            Dim DifPantallaLargo As Double, DifPantallaAncho As Double
            Dim DifPantallaLargo_cm As Double, DifPantallaAncho_cm As Double
            Dim VecEstr As Double, VecPantalla As Double, Escala As Double
            Dim nX As Double, nZ As Double
            '
            X1 = 999999
            ' Seeds the min/max search; the first node within these bounds replaces each value.
            Z1 = 999999
            X2 = -999999
            Z2 = -999999
            '
            For i As Integer = 1 To Estr.ColNudos.Count
                With Estr.ColNudos(i)
                    If .Xp < X1 Then X1 = .Xp
                    If .Xp > X2 Then X2 = .Xp
                    '
                    If .Zp < Z1 Then Z1 = .Zp
                    If .Zp > Z2 Then Z2 = .Zp
                End With
            Next
            DiferenciaX = X2 - X1
            DiferenciaZ = Z2 - Z1
            '
            '
            If DiferenciaZ <> 0 Then
                VecEstr = DiferenciaX / DiferenciaZ
            Else
                VecEstr = 999999999999
            End If
            ' Diferencia en pantalla ( cm. )
            DifPantallaLargo_cm = LAncho.Text.A_Double(False) - 30 - IncrBordeCentrado_cm * 10 * 2
            DifPantallaAncho_cm = LAlto.Text.A_Double(False) - 50 - IncrBordeCentrado_cm * 10 * 2
            ' Prevents dividing by zero when the page height equals exactly the margins taken off.
            If DifPantallaAncho_cm = 0 Then Exit Sub
            VecPantalla = DifPantallaLargo_cm / DifPantallaAncho_cm
            ' Una vez la escala vamos a ver que ha de ser numero entero y luego ajustarlo,
            ' y por ultimo calcular los origenes
            If VecEstr > VecPantalla Then
                Escala = DiferenciaX / (DifPantallaLargo_cm) * 100
            Else
                Escala = DiferenciaZ / (DifPantallaAncho_cm) * 100
            End If
            ' CInt rounds to nearest with ties to even, so 4.5 becomes 4.
            TEscala.Value = CInt(Escala)
            ' Damos cifras enteras a todo
            Escala = CInt(Escala)
            ' Caculamos origen
            If Escala <> 0 Then ' Cambiamos de base a la centesima
                nX = (2.5 + IncrBordeCentrado_cm - (X1) / Escala * 10) * 10
                nZ = (5 + IncrBordeCentrado_cm - (Z1) / Escala * 10) * 10
            End If
            TX.Value = CInt(nX) : TZ.Value = CInt(nZ)
            '
            '
            '
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the whole DXF as one string: an empty HEADER, a TABLES section with three layers,
    ''' then ENTITIES with the bar lines and optionally the diagram, closed by EOF and written in a
    ''' single call. The local X1..Z2 hide the bounding-box fields of the same name, so the fit
    ''' computed by CalcularOrigen is left untouched.
    ''' </summary>
    Private Function Crear_Dxf(ByVal ArchivoDXF As String) As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            '
            Dim TextoDxf As String, X1 As Double, X2 As Double
            Dim Y1 As Double, Y2 As Double, Z1 As Double, Z2 As Double
            Dim NNeg As Integer, NPos As Integer
            TextoDxf = ""
            ' Capa de las barras
            '
            ' Cabecera
            TextoDxf = EVROLIN.Dibujo.DXF.OPEN_SECTION("HEADER")
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.CLOSE_SECTION
            '
            ' Tabla
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.OPEN_SECTION("TABLES")
            ' Raw DXF group-code/value pairs open the LAYER table; each code line is followed by
            ' its value line, and ENDTAB below must close it.
            TextoDxf = TextoDxf & "  0" & vbCrLf
            TextoDxf = TextoDxf & "TABLE" & vbCrLf
            TextoDxf = TextoDxf & "  2" & vbCrLf
            TextoDxf = TextoDxf & "LAYER" & vbCrLf
            TextoDxf = TextoDxf & " 70" & vbCrLf
            TextoDxf = TextoDxf & "    5" & vbCrLf
            '
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.LAYER("Estructura", "7", "CONTINUOUS")
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.LAYER("Diagrama", "4", "CONTINUOUS")
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.LAYER("Valores", "7", "CONTINUOUS")
            '
            TextoDxf = TextoDxf & "  0" & vbCrLf
            TextoDxf = TextoDxf & "ENDTAB" & vbCrLf
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.CLOSE_SECTION
            '
            ' Dibujo
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.OPEN_SECTION("ENTITIES")
            '
            ' Escribimos
            If Estr.Sesion.DibujarBarras Then
                For i As Integer = 1 To Estr.ColBarras.Count
                    If Estr.Sesion.DibujarBarras OrElse Estr.ColBarras.Item(i).Selected Then
                        ' Lines use the nodes' X, Y and Z directly, with no paper scale or origin,
                        ' so the DXF keeps model coordinates.
                        NNeg = Estr.ColBarras.Item(i).NNeg : NPos = Estr.ColBarras.Item(i).NPos
                        X1 = Estr.ColNudos.Item(NNeg).X : Y1 = Estr.ColNudos.Item(NNeg).Y : Z1 = Estr.ColNudos.Item(NNeg).Z
                        X2 = Estr.ColNudos.Item(NPos).X : Y2 = Estr.ColNudos.Item(NPos).Y : Z2 = Estr.ColNudos.Item(NPos).Z
                        TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.Linea(X1, Y1, Z1, X2, Y2, Z2, "Estructura")
                    End If
                Next
            End If
            ' Diagrama
            If Me._ch_6.Checked Then
                If Estr.OpcDib_DiagramaValores Then
                    ' The chosen height is stored in the DXF module before the diagram is
                    ' generated, so it applies to the value texts written next.
                    Dim AlturaTexto As String = InputBox("Altura de textos:", , 0.3)
                    EVROLIN.Dibujo.DXF.alturaTextoActual = AlturaTexto
                End If
                ' The target layer is held as module state in the DXF helper, so it must be set
                ' before DibujarDiagrama emits entities.
                EVROLIN.Dibujo.DXF.capaActual = "Diagrama"
                Dim LisDXF As String
                LisDXF = ""
                ' LisDXF starts empty, and whatever DibujarDiagrama leaves in it is appended to
                ' the ENTITIES section.
                Estr.DibujarDiagrama(Nothing, Fase - 300, 1, Nothing, False, LisDXF)
                TextoDxf = TextoDxf & LisDXF
            End If
            '
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.CLOSE_SECTION
            '
            TextoDxf = TextoDxf & EVROLIN.Dibujo.DXF.EOF
            ' The message reflects only the write result; exceptions while building the text go to
            ' MostrarError instead.
            If EVROLIN.Sistema.Archivo.GrabarTexto(ArchivoDXF, TextoDxf, False, Nothing) Then
                MsgBox("DXF Generado")
            Else
                MsgBox("Error grabando")
            End If
            '
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            ' Restores the cursor on every path, including after an error.
            Cursor.Current = Cursors.Default
        End Try
    End Function
    Private Sub BDibujo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BDibujo.Click
        Estr.MostrarOpcionesDibujo()
    End Sub
    ''' <summary>
    ''' Converts the print scale and origin into screen values using the zoom and scroll offsets. It
    ''' then draws a red page outline, the frame, nodes and bars. Example: TEscala=5 and
    ''' _PantallaEscala=3 give EscalaX=1/(5/10/3)=6. TX=50 with the horizontal scroll at 1 gives
    ''' XsOrigen=5*3+10=25.
    ''' </summary>
    Private Sub DibujarEnPantalla(ByVal SD As System.Drawing.Graphics)
        Try
            ' ----------------------------------------------------------------------------------------
            Dim DifPantallaLargo As Double
            Dim DifPantallaAncho As Double
            Dim DifPantallaLargo_Metros As Double
            Dim DifPantallaAncho_Metros As Double
            ' Diferencia en pantalla ( metros )
            If Estr Is Nothing Then Exit Sub
            ' First paint, or zoom reset to zero, fits the page to the panel before anything is
            ' scaled.
            If _PantallaEscala = 0 Then Centrar()
            ' Cambia unidades mm . en cm. - 1* Convierte en pantalla
            ' Cambia unidades en metros
            Estr.VA.EscalaX = 1 / (TEscala.Value / 10 / _PantallaEscala)
            If Estr.VA.EscalaX = 0 Then Exit Sub
            Estr.VA.EscalaZ = Estr.VA.EscalaX
            ' Cambia origen
            Dim Off_X, Off_Y As Double
            ' Scroll offsets are added to both the outline and the structure origin, so scrolling
            ' moves page and drawing together.
            Off_X = HScrollBar1.Value * 10 ' Mm
            Off_Y = VScrollBar1.Value * 10 ' Mm
            Estr.VA.XsOrigen = (TX.Value / 10) * _PantallaEscala + Off_X ' Metros
            Estr.VA.YsOrigen = (TZ.Value / 10) * _PantallaEscala + Off_Y
            ' CAmbio 3 - 10
            ' ----------------------------------------------------------------------------------------
            DifPantallaLargo_Metros = LAlto.Text.A_Double(False) / 10 'AQUI
            DifPantallaAncho_Metros = LAncho.Text.A_Double(False) / 10  'AQUI
            ' ----------------------------------------------------------------------------------------
            DifPantallaLargo = DifPantallaLargo_Metros * _PantallaEscala
            DifPantallaAncho = DifPantallaAncho_Metros * _PantallaEscala
            ' Recuadro Rojo
            Dibujo.Linea(SD, System.Drawing.Pens.Red, 0 + Off_X, 0 + Off_Y, 0 + Off_X, 0 + DifPantallaLargo + Off_Y, "")
            Dibujo.Linea(SD, System.Drawing.Pens.Red, 0 + DifPantallaAncho + Off_X, 0 + DifPantallaLargo + Off_Y, "")
            Dibujo.Linea(SD, System.Drawing.Pens.Red, 0 + DifPantallaAncho + Off_X, 0 + Off_Y, "")
            Dibujo.Linea(SD, System.Drawing.Pens.Red, 0 + Off_X, 0 + Off_Y, "")
            '
            Dim ChBarrasDibujo As String = "", ChEsfuerzosDibujo As String = ""
            If ChEmpresa.Checked Then
            End If
            '
            ModDibujo.ImprimirBorde(SD, True, Off_X, Off_Y, _PantallaEscala, DifPantallaAncho_Metros, DifPantallaLargo_Metros, False, ChBorde.Checked, TTitulo.Text, "", Estr.Sesion.LicenciaNombre, Estr.Sesion.LicenciaEmpresa, Format(vb.Now, "dd/MM/yyyy"))
            '
            Estr.DibujarNudos(SD, True, False)
            Estr.DibujarBarras(SD, False, False)
            ' After drawing, Estr.VA's scale and origin are set straight from TEscala, TX and TZ;
            ' they stay that way until the next paint, and VF restores them on close.
            If TEscala.Value <> 0 Then Estr.VA.EscalaX = (1 / TEscala.Value) / 100 'AQUI
            Estr.VA.XsOrigen = TX.Value 'AQUI
            Estr.VA.YsOrigen = TZ.Value 'AQUI
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub f_graf_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Try
            P_I.Invalidate()
            ' Enable or disable
            If Fase > 300 And Fase < 312 Then
                Me.p_dia.Visible = True
                _ch_6.Checked = True
                Select Case Estr.OpcDib_DiagramaSelBarras
                    Case -2
                        _o_b_s_2.Checked = True
                    Case -1
                        _o_b_s_1.Checked = True
                    Case Else
                        _o_b_s_0.Checked = True
                        t_una_b.Text = Format(Estr.OpcDib_DiagramaSelBarras)
                End Select
            Else
                Me.p_dia.Visible = False
            End If
            ' Re-read on each activation so a printer change made elsewhere appears in the labels.
            CaractImpresora()
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Order matters here. _PSetting must exist before CaractImpresora reads it. CaractImpresora
    ''' must fill LAlto/LAncho before CalcularOrigen uses them. VF is cloned before any paint
    ''' changes Estr.VA.
    ''' </summary>
    Private Sub f_graf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            _Eventos = New MITEVEX.Form.__Eventos
            _Eventos.KeyPress_CorrigeComa(Me, False)
            _Eventos.Enter_SelectAll(Me)
            _Eventos.KeyDown_TabConEnter(Me)
            _PSetting = New Printing.PrinterSettings
            VF = Estr.VA.Clonar
            AnteriorOpcDiagramSelBarras = Estr.OpcDib_DiagramaSelBarras
            If Estr.Sesion.Idioma = 1 Then
                ModIdioma.Traduce(Me, True)
            End If
            TGrosorBarras.Text = Format(Estr.Sesion.GrosorBarras)
            CaractImpresora()
            CalcularOrigen()
            ' Zero means nothing has been printed yet, so the fitted values from CalcularOrigen
            ' are kept.
            If UltimoEsc = 0 Then
            Else
                TEscala.Value = UltimoEsc
                TX.Value = UltimoX
                TZ.Value = UltimoZ
            End If
            MITEVEX.Form.Control.Combo.RellenaFuentes(Me.c_tipos)
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub f_graf_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' Undoes every scale and origin change that painting made to Estr.VA while the form
            ' was open.
            Estr.VA = VF.Clonar
            Estr.OpcDib_DiagramaSelBarras = AnteriorOpcDiagramSelBarras
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub LAlto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LAlto.Click
        PreguntaAnchoAltoPapel()
    End Sub
    Private Sub LAncho_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LAncho.Click
        PreguntaAnchoAltoPapel()
    End Sub
    Private Sub t_gr_b_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TGrosorBarras.TextChanged
        ' Negative widths are reset to "0"; that assignment raises TextChanged again, which then
        ' finds 0 and stops.
        If TGrosorBarras.Text.A_Double(False) < 0 Then TGrosorBarras.Text = "0"
    End Sub
    Private Sub t_gr_d_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_gr_d.TextChanged
        If t_gr_d.Text.A_Double(False) < 0 Then t_gr_d.Text = "0"
    End Sub
    Private Sub T_UNA_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_una_b.TextChanged
        Dim nmb As Integer
        Try
            ' Only text accepted by Ajustar_Rango for 0 to the bar count goes on to change the
            ' selection.
            If Not Ajustar_Rango(t_una_b, 0, Estr.ColBarras.Count) Then Exit Sub
            If _o_b_s_0.Checked Then
                nmb = t_una_b.Text.A_Integer(False)
                ' Out-of-range bar numbers fall back to 0.
                If nmb < 0 Or nmb > Estr.ColBarras.Count Then nmb = 0
                Estr.OpcDib_DiagramaSelBarras = nmb
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Copies printer name, orientation and page size in whole mm into the controls that every
    ''' layout calculation reads. On Error Resume Next lets the remaining lines run if the printer
    ''' cannot be queried. Checking an orientation button can re-enter through
    ''' _OOrient_0_CheckedChanged. The second pass sets the same Checked value, so no further event
    ''' fires.
    ''' </summary>
    Private Sub CaractImpresora()
        On Error Resume Next
        BImpresora.Text = _PSetting.PrinterName
        ToolTip1.SetToolTip(BImpresora, BImpresora.Text)
        If _PSetting.DefaultPageSettings.Landscape Then
            _OOrient_1.Checked = True
        Else
            _OOrient_0.Checked = True
        End If
        Dim V As Double, H As Double
        ' Height goes to LAlto and width to LAncho, despite the variable names.
        H = Impresora.AltoPagina_mm(_PSetting)
        V = Impresora.AnchoPagina_mm(_PSetting)
        LAlto.Text = Format(H, "0")
        LAncho.Text = Format(V, "0")
        P_I.Invalidate()
    End Sub
    ''' <summary>
    ''' PaperSize is in hundredths of an inch, so *2.54/100 gives cm: 827 becomes 21.01. Going back,
    ''' 21 cm gives 21/2.54*100=826.8, and CInt stores 827. Returns True only when both answers are
    ''' positive; otherwise nothing is changed.
    ''' </summary>
    Private Function PreguntaAnchoAltoPapel() As Boolean
        Try
            Dim V As Double
            V = InputBox("Ancho de papel (cm):", , Format(_PSetting.DefaultPageSettings.PaperSize.Width * 2.54 / 100, "0.00")).A_Double(False)
            If V > 0 Then
                Dim Horiz As Double
                Horiz = InputBox("Alto de papel (cm):", , Format(_PSetting.DefaultPageSettings.PaperSize.Height * 2.54 / 100, "0.00")).A_Double(False)
                If Horiz > 0 Then
                    _PSetting.DefaultPageSettings.PaperSize.Height = CInt(Horiz / 2.54 * 100)
                    _PSetting.DefaultPageSettings.PaperSize.Width = CInt(V / 2.54 * 100)
                    CaractImpresora()
                    Return True
                End If
            End If
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub _ch_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ch_6.CheckedChanged
        Try
            Me.f_dia.Visible = _ch_6.Checked
            Me.P_I.Invalidate()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Runs when _o_b_s_0 gains or loses the check; the Else branch then reads the other two
    ''' buttons. -1 is set only when some bar is selected, otherwise the previous choice stays.
    ''' </summary>
    Private Sub _o_b_s_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _o_b_s_0.CheckedChanged
        Dim nB As Integer
        Try
            Me.t_una_b.Visible = False
            If _o_b_s_0.Checked Then
                Me.t_una_b.Visible = True
                nB = t_una_b.Text.A_Integer(False)
                If nB < 0 Or nB > Estr.ColBarras.Count Then nB = 0
                Estr.OpcDib_DiagramaSelBarras = nB
            Else
                If _o_b_s_1.Checked Then
                    If Estr.ColBarras.Hay_seleccion Then Estr.OpcDib_DiagramaSelBarras = -1
                Else
                    Estr.OpcDib_DiagramaSelBarras = -2
                End If
            End If
            P_I.Invalidate()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub _pP_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _pP_2.Click
        MsgBox(" 1/100 -->   1 Ud. de dibujo <> 1 cm. ")
    End Sub
    Private Sub o_color_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles o_color.CheckedChanged, o_bn.CheckedChanged
        P_I.Invalidate()
    End Sub
    ''' <summary>
    ''' Only _OOrient_0 is handled; choosing _OOrient_1 unchecks it, which lands in the Else and
    ''' sets landscape.
    ''' </summary>
    Private Sub _OOrient_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _OOrient_0.CheckedChanged
        Try
            If _OOrient_0.Checked Then
                _PSetting.DefaultPageSettings.Landscape = False
            Else
                _PSetting.DefaultPageSettings.Landscape = True
            End If
            CaractImpresora()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Anything not already caught inside DibujarEnPantalla is dropped here, so painting never
    ''' shows an error from this handler.
    ''' </summary>
    Private Sub p_i_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles P_I.Paint
        Try
            DibujarEnPantalla(e.Graphics)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TEscala_ValueChanged(sender As Object, e As EventArgs) Handles TEscala.ValueChanged
        P_I.Invalidate()
    End Sub
    Private Sub TX_ValueChanged(sender As Object, e As EventArgs) Handles TX.ValueChanged, TZ.ValueChanged
        P_I.Invalidate()
    End Sub
    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar1.Scroll, HScrollBar1.Scroll
        P_I.Invalidate()
    End Sub
    ''' <summary>
    ''' Zoom changes only the preview in 10% steps, for example 30 to 33 to 36.3; the printed scale
    ''' stays in TEscala.
    ''' </summary>
    Private Sub TSB_ZoomMas_Click(sender As Object, e As EventArgs) Handles TSB_ZoomMas.Click
        Try
            _PantallaEscala = _PantallaEscala * 1.1
            P_I.Invalidate()
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_ZoomMenos_Click(sender As Object, e As EventArgs) Handles TSB_ZoomMenos.Click
        Try
            _PantallaEscala = _PantallaEscala / 1.1
            P_I.Invalidate()
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        Imprimir(False)
    End Sub
    ''' <summary>
    ''' A new PrintDocument is made per call with Pd_ImprimirPagina attached. It shares _PSetting,
    ''' so size and orientation chosen on the form apply. The preview renders its pages through the
    ''' same handler as a real print.
    ''' </summary>
    Private Function Imprimir(ByVal EsVistaPrevia As Boolean) As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            pd = New PrintDocument
            AddHandler pd.PrintPage, AddressOf Pd_ImprimirPagina
            pd.PrinterSettings = _PSetting
            If EsVistaPrevia Then
                Dim ppd As New PrintPreviewDialog
                ppd.Document = pd
                ppd.WindowState = FormWindowState.Maximized
                ppd.ShowDialog()
            Else
                pd.Print()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Draws one page in millimetres, reading scale and origin from the controls' text. The frame
    ''' gets a fixed scale of 10 and no offset, unlike the screen version, which uses zoom and
    ''' scroll.
    ''' </summary>
    Private Sub Pd_ImprimirPagina(Sender As Object, e As PrintPageEventArgs)
        Try
            Dim EscalaImpr As Double, PosXimpr As Double, PosZimpr As Double, Lalto_metros As Double, LAnchoMetros As Double
            EscalaImpr = TEscala.Text.A_Double(False)
            PosXimpr = TX.Text.A_Double(False)
            PosZimpr = TZ.Text.A_Double(False)
            Lalto_metros = LAlto.Text.A_Double(False) / 10 '1*AQUI
            LAnchoMetros = LAncho.Text.A_Double(False) / 10 '1*AQUI
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            Dim LongH As Single
            LongH = MITEVEX.Impresora.AltoPagina_mm(_PSetting) - 15
            '
            Dim VTexto As String
            '
            ModDibujo.ImprimirBorde(e.Graphics, True, 0, 0, 10, LAnchoMetros, Lalto_metros, True, ChBorde.Checked, Estr.TituloProyecto & " . " & Estr.TituloEstructura, TTitulo.Text, Estr.Sesion.LicenciaNombre, Estr.Sesion.LicenciaEmpresa, Format(vb.Now, "dd/MM/yyyy"))
            '
            ' Texto
            VTexto = TTexto.Text
            ' Free text is drawn at 30,30 mm from the page corner only when the box is not empty.
            If VTexto <> "" Then
                Using fuente_mini As New Font("Courier New", 8, FontStyle.Regular)
                    e.Graphics.DrawString(VTexto, fuente_mini, Brushes.Black, 30, 30)
                End Using
            End If
            '
            Dim GrosorBarras As Single, GrosorBarrasSel As Single
            ' Grosores
            GrosorBarras = TGrosorBarras.Text.A_Double(False)
            GrosorBarrasSel = TGrosorBarrasSel.Text.A_Double(False)
            '
            Estr.DibujarTodoImpresora(e.Graphics, EscalaImpr, PosXimpr, PosZimpr, o_bn.Checked, _
                                      GrosorBarras, GrosorBarrasSel, t_gr_d.Text.A_Integer(False), _ch_6.Checked)

            ' Saved only after the page is drawn, so a failed print leaves the earlier values.
            UltimoEsc = TEscala.Value
            UltimoX = TX.Value
            UltimoZ = TZ.Value
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Dxf_Click(sender As Object, e As EventArgs) Handles TSB_Dxf.Click
        Try
            Dim ArchivoDXF As String
            ArchivoDXF = MITEVEX.Util.FormGuardarArchivo("Archivo DXF", "*.DXF", "Archivos DXF (*.dxf)|*.dxf|")
            ' An empty name means the save dialog was cancelled.
            If ArchivoDXF <> "" Then
                Crear_Dxf(ArchivoDXF)
            Else
                MITEVEX.Util.DarMensaje("Cancelado")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
    Private Sub TSB_ZoomTodo_Click(sender As Object, e As EventArgs) Handles TSB_ZoomTodo.Click
        Centrar()
        P_I.Invalidate()
    End Sub
    ''' <summary>
    ''' Resets scrolling and picks the zoom at which the whole page fits the panel with a 10%
    ''' margin. Example: panel 600x400 and page 297x210 give EscAlto=4000/210*0.9=17.1 and
    ''' EscAncho=6000/297*0.9=18.2, so the zoom is 17.1.
    ''' </summary>
    Private Function Centrar() As Boolean
        Try
            VScrollBar1.Value = 1
            HScrollBar1.Value = 1
            Dim EscAlto As Double, EscAncho As Double
            ' Calculamos
            EscAlto = (P_I.Height * 10) / LAlto.Text.A_Double(False) * 0.9
            EscAncho = (P_I.Width * 10) / LAncho.Text.A_Double(False) * 0.9
            _PantallaEscala = Math.Min(EscAlto, EscAncho)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            ' Falls back to 30 when the fit came out zero, for example with a panel of zero
            ' height.
            If _PantallaEscala = 0 Then _PantallaEscala = 30
        End Try
    End Function
    Private Sub ChBorde_CheckedChanged(sender As Object, e As EventArgs) Handles ChBorde.CheckedChanged
        P_I.Invalidate()
    End Sub
    Private Sub TSB_VistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_VistaPrevia.Click
        Imprimir(True)
    End Sub
    Private Sub BCentrar_Click(sender As Object, e As EventArgs) Handles BCentrar.Click
        ' Refits the screen zoom and then recomputes the print scale and origin from the current
        ' page size.
        Centrar()
        CalcularOrigen()
        P_I.Invalidate()
    End Sub
    Private Sub P_I_Click(sender As Object, e As EventArgs) Handles P_I.Click
    End Sub
End Class
