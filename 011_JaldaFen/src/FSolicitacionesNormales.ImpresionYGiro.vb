' Prints the current diagram with its section data, and handles the toolbar buttons that edit or
' rotate the section. Pd_ImprimirPagina is the print-page handler. It draws the header, footer,
' materials and the contour list from ImprimirSeccion. On the first page it also draws the
' section, the diagram scaled from panel P_I and a table of principal points built by
' ImprimirValorPunto. On every page it ends with the action table. _ImprimirDiagramaPaginaActual
' and _ImprimirDiagramaAccionActual carry pagination from one page event to the next. Printing
' principal points moves the form to each point, so the on-screen labels change while a page
' prints. GirarSeccion rotates the section and reruns the display and calculation steps in a fixed
' order.
Imports System.Drawing.Printing
Imports BelreMex
Imports BelreMex.EHE08
Imports SL.Dibujo
Imports JaldaFen.ELU
Imports TallaVik.Extensiones
Imports SelraTra
Imports SW.Util

Partial Public Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

#Region "Imprimir datos del armado de la sección"

    ''' <summary>
    ''' Draws a framed table with a bold header row and one row per contour of the subsection chosen
    ''' in CoSubseccion, then an optional prestress line and an optional presolicitation line. Y_mm
    ''' comes in at the header row and goes out at the top of the last row drawn. It returns True
    ''' when drawing finishes; after an error is shown it returns the default False.
    ''' </summary>
    Private Function ImprimirSeccion(ByVal SD As Graphics, ByVal X_mm As Single, ByRef Y_mm As Single) As Boolean
        Try
            Dim PenRect = New Pen(Color.Black, 0)
            Dim Brush = PenRect.Brush
            Dim FuenteRes = New Font("Courier New", 7, FontStyle.Regular)
            ' All positions are millimetres, because the caller sets PageUnit to Millimeter; each
            ' row is 3 mm high.
            Dim AltRenglo As Single = 3
            Dim AnchoTexto As Single = 110

            ' This first rectangle frames only the header row; the rows below get their own frame
            ' at the end.
            DibujaRectanguloR(SD, PenRect, X_mm, Y_mm, AnchoTexto, AltRenglo, False, Nothing)

            Dim Fuentenegrita = New Font("Courier New", 7, FontStyle.Bold)
            Dim PieDatosSeccion = "(" & z_Materiales.UdFuerza & "/" & z_Materiales.UdLongitud & "²)"
            ' Column widths are fixed character counts, so the monospaced Courier New font keeps
            ' the columns aligned.
            Dim Texto = "Contorno       " & AjustaLongitud("Material", 11, False) & AjustaLongitud("Tipo", 46, False)
            DibujaTexto(SD, Brush, Fuentenegrita, Texto, X_mm, Y_mm, Nothing)
            ' YY moves down one row per printed line, while Y_mm stays at the header so the
            ' closing frame can span all rows.
            Dim YY = Y_mm
            For Each Contorno As ClContorno In z_Seccion.ColC(CoSubseccion.SelectedIndex)
                YY += AltRenglo
                Texto = AjustaLongitud(Contorno.Nombre, 15, True)
                ' A contour without its own material shows the section's material, and "**FALTA**"
                ' when neither is set.
                If Contorno.Material Is Nothing Then
                    If z_Seccion.Material Is Nothing Then
                        Texto &= AjustaLongitud("**FALTA**", 10, False) & " "
                    Else
                        Texto &= AjustaLongitud(z_Seccion.Material.Nombre, 10, False) & " "
                    End If
                Else
                    Texto &= AjustaLongitud(Contorno.Material.Nombre, 10, False) & " "
                End If
                Texto &= Contorno.NombreTipo & " " & AjustaLongitud(Contorno.TextoDimension(z_Seccion.UdLon, z_Seccion.UdLonVis), 46, False)
                DibujaTexto(SD, Brush, FuenteRes, Texto, X_mm, YY, Nothing)
            Next

            '  Armadura activa
            Dim Mat As CMaterial = Nothing
            ' The prestrain line appears only when the subsection holds prestressed concrete and
            ' TDefPretensado parses to a nonzero value.
            If z_Seccion.HayMaterial(CoSubseccion.SelectedIndex, CMaterial.TipoMaterial.Hormigon_Pretensado, Mat) Then
                Dim ValorDefPretensado = A_Double(TDefPretensado.Text, False)
                If ValorDefPretensado <> 0 Then
                    Dim TX = "Armadura activa con deformación inicial εp=" & TDefPretensado.Text & "‰"
                    YY += AltRenglo
                    DibujaTexto(SD, Brush, FuenteRes, TX, X_mm, YY, Nothing)
                End If
            End If

            '  Presolicitaciones
            If _Presol_Curvatura(0) <> 0 Or _Presol_EpsG(0) <> 0 Then
                ' Printed when either the first curvature or the first strain value of the
                ' presolicitation is nonzero.
                Dim TX1 As String = "Presolicitación " & CoSecuencias.Text &
                    " actuando sobre " & _Presol_SubseccionAfectada.ToString & " " &
                    LPresolicitacionSeccionAfectada.Text
                YY += AltRenglo
                DibujaTexto(SD, Brush, FuenteRes, TX1, X_mm, YY, Nothing)
            End If

            '  Dibuja rectángulo final
            DibujaRectanguloR(SD, PenRect, X_mm, Y_mm + AltRenglo, AnchoTexto, YY - Y_mm, False, Nothing)

            ' With three contours, YY = Y_mm + 9, so the closing frame runs from Y_mm + 3 with
            ' height 9 and ends at the bottom of the last row. The caller adds its own gap after
            ' this.
            Y_mm = YY
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' PrintPage handler. It draws one page and sets e.HasMorePages when the action table does not
    ''' fit. Only the first page carries the section drawing, the diagram and the principal-point
    ''' table.
    ''' </summary>
    Private Sub Pd_ImprimirPagina(ByVal Sender As Object, ByVal e As PrintPageEventArgs)
        Try
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            ' PageBounds is in hundredths of an inch, so dividing by 100 gives inches. After
            ' conversion to millimetres, 15 mm is kept for the footer; an 11.69 in page gives
            ' about 297 − 15 = 282 mm.
            Dim AltoPagina As Single = Convertir.Pulgada_a_mm(CSng(e.PageBounds.Height / 100)) - 15
            Dim PenRect As New Pen(Color.Black, 0)
            Dim MargenDer As Single = 200
            Dim MargenIzq As Single = 25
            ' Usable width is 200 − 25 = 175 mm, which is the width of the header frame, the
            ' footer line and the diagram.
            Dim AnchoUtil As Single = MargenDer - MargenIzq

            DibujaRectanguloR(e.Graphics, PenRect, MargenIzq, 10, AnchoUtil, 20, False, Nothing)
            Dim FuenteTitulo As New Font("Arial", 14, FontStyle.Bold)

            '  Logotipo
            Dim XTexto As Single
            Dim FicheroLogo As String = My.Application.Info.DirectoryPath & "\Logo.bmp"
            ' The logo is optional; without Logo.bmp next to the executable, the titles start at x
            ' = 30.
            If IO.File.Exists(FicheroLogo) Then
                Dim Logo As Image = Image.FromFile(FicheroLogo)
                Dim AnchoLogo As Single = Convertir.Pixel_a_mm(Logo.HorizontalResolution, Logo.Width)
                Dim AltoLogo As Single = Convertir.Pixel_a_mm(Logo.VerticalResolution, Logo.Height)
                ' The logo must fit an 18 mm band inside the 20 mm header frame. A shorter one is
                ' centred vertically, so a 10 mm logo is drawn at 11 + (18 − 10)/2 = 15.
                If AltoLogo > 18 Then
                    Dim Factor As Single = 18 / AltoLogo
                    AltoLogo *= Factor
                    AnchoLogo *= Factor
                    DibujaImagen(e.Graphics, 26, 11, Logo)
                Else
                    DibujaImagen(e.Graphics, 26, 11 + (18 - AltoLogo) / 2, Logo)
                End If
                ' Titles start 5 mm to the right of the logo width computed above.
                XTexto = 26 + AnchoLogo + 5
                ' Image.FromFile keeps the file locked until the image is disposed.
                Logo.Dispose()
            Else
                XTexto = 30
            End If

            '  Cabecera
            Dim TituloDiagrama As String
            Dim SubtituloDiagrama As String
            ' A moment–curvature diagram shows its axial load in the subtitle; every other type
            ' shows the selected drawing type.
            If _TipoDiagrama = ELU.TipoDiagrama.MomentoCurvatura Then
                TituloDiagrama = "Momento/curvatura"
                SubtituloDiagrama = t_Nd() & "=" & TNd.Text & LNu.Text
            Else
                TituloDiagrama = My.Resources.UserMsg.DiagramaInteraccion
                SubtituloDiagrama = CoTipoDibujo.Text
            End If
            DibujaTexto(e.Graphics, Brushes.Black, FuenteTitulo, TituloDiagrama, XTexto, 15, Nothing)
            Dim FuenteSub As New Font("Courier New", 10, FontStyle.Regular)
            DibujaTexto(e.Graphics, Brushes.Black, FuenteSub, SubtituloDiagrama, XTexto, 20, Nothing)
            DibujaTexto(e.Graphics, Brushes.Black, FuenteSub, TTitulo.Text, XTexto, 24, Nothing)

            Dim FuentePie As New Font("Courier New", 7, FontStyle.Regular)
            DibujaTexto(e.Graphics, Brushes.Black, FuentePie, z_ProyectoNombre, XTexto, 12, Nothing)
            If z_ProyectoCodigo <> "" Then
                DibujaTexto(e.Graphics, Brushes.Black, FuentePie, "Proyecto: " & z_ProyectoCodigo, MargenDer - 40, 12, Nothing)
            End If
            ' The menu option can hide the date completely; otherwise a stored project date takes
            ' precedence over today's date.
            If Not OmitirImpresionDeLaFechaMenuItem.Checked Then
                Dim Fecha As String = Format(Now, "dd/MM/yyyy")
                If z_ProyectoFecha <> "" Then Fecha = z_ProyectoFecha
                DibujaTexto(e.Graphics, Brushes.Black, FuentePie, "Fecha: " & Fecha, MargenDer - 40, 15, Nothing)
            End If
            If z_ProyectoAutor <> "" Then
                DibujaTexto(e.Graphics, Brushes.Black, FuentePie, "Autor: " & z_ProyectoAutor, MargenDer - 40, 18, Nothing)
            End If

            '  Pie de página
            DibujaTexto(e.Graphics, Brushes.Black, FuentePie, My.Application.Info.ProductName & " - " &
                        My.Application.Info.Version.Major.ToString & "." &
                        My.Application.Info.Version.Minor.ToString & " - www.calculo-estructural.example",
                        30, AltoPagina - 2, Nothing)
            ' Rule 1 mm above the footer text, across the 175 mm usable width.
            DibujaLineaR(e.Graphics, PenRect, 25, AltoPagina - 3, 175, 0)

            '  Materiales y sección
            Dim Y As Single = 34
            ImprimirMateriales(e.Graphics, MargenIzq, Y, AnchoUtil)
            ' YSeccion keeps the height reached after the materials block and anchors the section
            ' drawing on the right of the page.
            Dim YSeccion As Single = Y
            Y += 4
            ImprimirSeccion(e.Graphics, MargenIzq, Y)

            Dim YDiagrama As Single = 80
            Dim AltoDiagrama As Integer = 150
            Dim YTabla As Single = YDiagrama
            Dim YLimite As Single
            ' Later pages print only the action table, which may run down to 270 mm. HasMorePages
            ' is cleared here and set again below if rows remain.
            If _ImprimirDiagramaPaginaActual > 1 Then
                e.HasMorePages = False
                YDiagrama = 50
                AltoDiagrama = 0
                YTabla = 70
                YLimite = 270
            Else
                Dim Datos As String = z_Seccion.DatosSeccion(True, True)
                Y += 4
                ' Without a homogenisation material the page stops after a message, and
                ' HasMorePages stays unset, so printing ends.
                If z_Seccion.Material Is Nothing Then
                    MsgBox("Debería indicar un material de homogeneización de la sección")
                    Exit Sub
                End If
                If z_Materiales.Count > 0 Then
                    Datos = "Sección bruta (E homog.=" & Format(z_Seccion.Material.E_ud, DimeFormato(z_Seccion.Material.E_ud)) &
                        z_Materiales.UdFuerza & "/" & z_Materiales.UdLongitud & "²)" & vbCrLf & Datos
                Else
                    Datos = "Sección bruta" & vbCrLf & Datos
                End If
                DibujaTexto(e.Graphics, Brushes.Black, FuentePie, Datos, MargenIzq, Y, Nothing)
                ' Frame around the gross-section data, 110 mm wide like the contour table; Y then
                ' moves below it.
                DibujaRectanguloR(e.Graphics, PenRect, MargenIzq, Y, 110, 14, False, Nothing)
                Y += 14

                '  Dibujo de la sección
                Dim Vista As New __Vista("Defecto", __Vista.TiposVista.Planta, 0, 0)
                ' The section is fitted into an 80 × 40 box. A copy of the view is moved to x =
                ' 170, to the right of the 110 mm text blocks that start at x = 25.
                z_Seccion.Centrar(80, 40, Vista)
                Dim VistaSeccion As __Vista = Vista.Clonar()
                VistaSeccion.XsOrigen = 170
                VistaSeccion.YsOrigen = YSeccion + 10
                z_Seccion.DibujarSeccion(e.Graphics, 2, VistaSeccion, _TipoElemento, False, CoSubseccion.SelectedIndex)

                ' The neutral-axis angle note is printed only for the uniaxial and
                ' moment–curvature types, and only when the angle is nonzero.
                Select Case _TipoDiagrama
                    Case ELU.TipoDiagrama.NoEsviadoMuy, ELU.TipoDiagrama.NoEsviadoMuz, ELU.TipoDiagrama.MomentoCurvatura
                        If A_Double(TTeta.Text, False) <> 0 Then
                            DibujaTexto(e.Graphics, Brushes.Black, FuentePie, "Inclinación fibra neutra=" & TTeta.Text & "º", 150, Y + 4, Nothing)
                        End If
                End Select

                '  Diagrama
                Dim Rect As New RectangleF(25, YDiagrama, 175, AltoDiagrama)
                Vista = _Vista.Clonar()
                Dim EscalaX As Double = Rect.Width / P_I.DisplayRectangle.Width
                Dim EscalaY As Double = Rect.Height / P_I.DisplayRectangle.Height
                ' The smaller ratio keeps the panel's aspect inside the 175 × 150 mm area. A 700 ×
                ' 500 px panel gives 0.25 and 0.3; using 0.25, it prints at 175 × 125 mm.
                Dim Escala As Double = Math.Min(EscalaX, EscalaY)
                Vista.EscalaX = Vista.EscalaX * Escala
                Vista.EscalaZ = Vista.EscalaZ * Escala
                ' Origins are scaled the same way and shifted to the printed panel corner at (25,
                ' Y + 6).
                Vista.XsOrigen = 25 + Vista.XsOrigen * Escala
                Vista.YsOrigen = Y + 6 + Vista.YsOrigen * Escala
                ' El diagrama se recorta a la imagen del panel en el papel, que da los límites de sus ejes
                e.Graphics.SetClip(New RectangleF(25, Y + 6, CSng(P_I.DisplayRectangle.Width * Escala), CSng(P_I.DisplayRectangle.Height * Escala)))
                DibujarDiagrama(e.Graphics, True, Vista, False, False)
                ' Clears the clip so the text drawn afterwards is not cut off.
                e.Graphics.ResetClip()

                ' The table goes below the full 150 mm reserve, whatever height the scaled diagram
                ' used. This also sets the first-page limit for the action table: 80 + 150 + 10 =
                ' 240.
                YTabla = YDiagrama + AltoDiagrama + 10
                YLimite = YTabla

                '  Tabla de puntos principales
                Dim Teta As String = TTeta.Text
                ' The principal-point table is printed only at a zero angle and only for the
                ' non-skewed diagram types.
                If A_Double(Teta, False) = 0 Then
                    Select Case _TipoDiagrama
                        Case ELU.TipoDiagrama.Esviado3D, ELU.TipoDiagrama.EsviadoNConstante, ELU.TipoDiagrama.EsviadoMConstante
                        Case Else
                            ' ImprimirValorPunto moves the form to each point and overwrites the x
                            ' and angle boxes, so both are saved here and restored after the rows.
                            Dim X_Guardado As String = t_x.Text
                            Dim FuenteTabla As New Font("Courier New", 7, FontStyle.Bold)
                            Dim Cabecera As String = "                     Giro(º) prof.g(cm)    " & t_PFN() & "(cm)    " &
                                STR_PonEspacios(t_Nu() & "(" & LNu.Text & ")", 7, True, False) & " " &
                                STR_PonEspacios(t_Mu() & ",y(" & LMu.Text & ")", 10, True, False) & " " &
                                STR_PonEspacios(t_Mu() & ",z(" & LMu.Text & ")", 10, True, False)
                            ' The strain columns match the ones ImprimirValorPunto adds for 0° and
                            ' 180°.
                            Select Case A_Double(Teta, False)
                                Case 0, 180
                                    Cabecera &= "      ε,sup        ε,g      ε,inf"
                            End Select
                            DibujaTexto(e.Graphics, Brushes.Black, FuenteTabla, Cabecera, MargenIzq, YTabla, Nothing)
                            FuenteTabla = New Font("Courier New", 7, FontStyle.Regular)
                            YTabla += EVROLIN.Dibujo.Fuente.Altura(e.Graphics, FuenteTabla)

                            ' Row order: tension, positive simple bending, the maximum moment(s)
                            ' for the diagram type, then compression. The negative branch follows
                            ' unless moments are shown as absolute values.
                            ImprimirValorPunto(e.Graphics, PuntosPrincipales.NMin, FuenteTabla, MargenIzq, YTabla)
                            ImprimirValorPunto(e.Graphics, PuntosPrincipales.NNuloMas, FuenteTabla, MargenIzq, YTabla)
                            Select Case _TipoDiagrama
                                Case ELU.TipoDiagrama.NoEsviadoMuy
                                    ImprimirValorPunto(e.Graphics, PuntosPrincipales.MyMax, FuenteTabla, MargenIzq, YTabla)
                                Case ELU.TipoDiagrama.NoEsviadoMuz
                                    ImprimirValorPunto(e.Graphics, PuntosPrincipales.MzMax, FuenteTabla, MargenIzq, YTabla)
                                Case ELU.TipoDiagrama.Esviado3D
                                    ImprimirValorPunto(e.Graphics, PuntosPrincipales.MyMax, FuenteTabla, MargenIzq, YTabla)
                                    ImprimirValorPunto(e.Graphics, PuntosPrincipales.MzMax, FuenteTabla, MargenIzq, YTabla)
                            End Select
                            ImprimirValorPunto(e.Graphics, PuntosPrincipales.NMax, FuenteTabla, MargenIzq, YTabla)
                            If Not MuyValorAbsolutoMenuItem.Checked Then
                                Select Case _TipoDiagrama
                                    Case ELU.TipoDiagrama.NoEsviadoMuy
                                        ImprimirValorPunto(e.Graphics, PuntosPrincipales.NNuloMenos, FuenteTabla, MargenIzq, YTabla)
                                        ImprimirValorPunto(e.Graphics, PuntosPrincipales.MyMin, FuenteTabla, MargenIzq, YTabla)
                                    Case ELU.TipoDiagrama.NoEsviadoMuz
                                        ImprimirValorPunto(e.Graphics, PuntosPrincipales.NNuloMenos, FuenteTabla, MargenIzq, YTabla)
                                        ImprimirValorPunto(e.Graphics, PuntosPrincipales.MzMin, FuenteTabla, MargenIzq, YTabla)
                                End Select
                            End If
                            TTeta.Text = Teta
                            t_x.Text = X_Guardado
                    End Select
                End If
            End If

            '  Tabla de acciones
            Dim XTabla As Single = 130
            ' The action table always starts at 100 mm on the right of the page, on the first page
            ' and on continuation pages alike.
            YTabla = 100
            ' Requires an upper bound above zero, that is, at least two entries in z_Acciones.
            If z_Acciones IsNot Nothing AndAlso z_Acciones.GetUpperBound(0) > 0 Then
                Dim HayMz As Boolean = False
                ' Only the actions not yet printed decide whether the Mz column appears. Without
                ' it the table is one column narrower and starts at 145 instead of 130.
                For i As Integer = _ImprimirDiagramaAccionActual To z_Acciones.GetUpperBound(0)
                    With z_Acciones(i)
                        If .M_z <> 0 Then
                            HayMz = True
                            Exit For
                        End If
                    End With
                Next
                If HayMz Then
                    XTabla = 130
                Else
                    XTabla = 145
                End If

                Dim AltoLinea As Single = 0
                Dim Linea As String = STR_PonEspacios(t_Nd() & "(" & LNu.Text & ")", 12, True, False)
                Linea &= STR_PonEspacios(t_Md() & ",y(" & LMu.Text & ")", 12, True, False)
                If HayMz Then Linea &= STR_PonEspacios(t_Md() & ",z(" & LMu.Text & ")", 12, True, False)
                Linea &= STR_PonEspacios("CDS", 12, True, False)
                ' The AltoLinea variable passed to DibujaTexto is then used as the step between
                ' rows.
                DibujaTexto(e.Graphics, Brushes.Black, FuentePie, Linea, XTabla, YTabla, Nothing, AltoLinea)
                YTabla += AltoLinea

                For i As Integer = _ImprimirDiagramaAccionActual To z_Acciones.GetUpperBound(0)
                    With z_Acciones(i)
                        ' Actions with all three values zero produce no row and use no space.
                        If .N = 0 And .M_y = 0 And .M_z = 0 Then Continue For
                        Dim Fila As String = STR_PonEspacios(Format(.N, "0.00##"), 12, True, False)
                        Fila &= STR_PonEspacios(Format(.M_y, "0.00##"), 12, True, False)
                        If HayMz Then Fila &= STR_PonEspacios(Format(.M_z, "0.00##"), 12, True, False)
                        ' The CDS column text comes from StrGr for the same index i.
                        Fila &= STR_PonEspacios(StrGr.Texto(6, i), 12, True, False)
                        DibujaTexto(e.Graphics, Brushes.Black, FuentePie, Fila, XTabla, YTabla, Nothing, AltoLinea)
                        YTabla += AltoLinea
                        ' Breaks when fewer than 25 mm remain above YLimite, so on page 1 after a
                        ' row ending beyond 215. The counters make the next page event resume at
                        ' action i + 1.
                        If YTabla + 25 > YLimite Then
                            _ImprimirDiagramaPaginaActual += 1
                            _ImprimirDiagramaAccionActual = i + 1
                            e.HasMorePages = True
                            Exit For
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the form to the given principal point and redraws the section preview. It then builds
    ''' one fixed-width row from the result labels. The row goes to SD, moving CoordenadaY down one
    ''' font height, or else to StrEd. SinDefinir skips the move, leaves the name blank and prefixes
    ''' the x value with "*".
    ''' </summary>
    Private Function ImprimirValorPunto(ByVal SD As Graphics, ByVal Punto As PuntosPrincipales, ByVal Fuente As Font, _
                                        ByVal CoordenadaX As Single, ByRef CoordenadaY As Single, Optional ByVal StrEd As ClassSelraTra = Nothing) As Boolean
        Try
            Dim Texto As String = ""
            Dim S_Tmp As String = ""

            If Punto = PuntosPrincipales.SinDefinir Then
                S_Tmp = "*"
            Else
                ColocarPuntoPrincipal(Punto)
                ' The section preview on screen is redrawn for each point; the Using block
                ' disposes the temporary Graphics.
                Using GSeccion As Graphics = PictSeccion.CreateGraphics()
                    DibujarSeccion(GSeccion, _VistaSeccion)
                End Using
                Select Case Punto
                    Case PuntosPrincipales.MyMax
                        Texto = "My máximo"
                    Case PuntosPrincipales.MyMin
                        Texto = "My mínimo"
                    Case PuntosPrincipales.MzMax
                        Texto = "Mz máximo"
                    Case PuntosPrincipales.MzMin
                        Texto = "Mz mínimo"
                    Case PuntosPrincipales.NMax
                        Texto = "Compresión"
                    Case PuntosPrincipales.NMin
                        Texto = "Tracción"
                    Case PuntosPrincipales.NNuloMas
                        Texto = "Flexión simple +"
                    Case PuntosPrincipales.NNuloMenos
                        Texto = "Flexión simple -"
                End Select
            End If

            Dim xx_Dbl = A_Double(t_x.Text, False)
            Dim xx As String
            ' Neutral-axis depths beyond ±99999 are printed as infinity symbols instead of huge
            ' numbers.
            If xx_Dbl < -99999 Then
                xx = "-∞"
            ElseIf xx_Dbl > 99999 Then
                xx = "+∞"
            Else
                xx = Format(xx_Dbl, DimeFormato(xx_Dbl))
            End If

            Texto = AjustaLongitud(Texto, 18, True)
            Texto &= STR_PonEspacios(TTeta.Text & "º", 10, True, False) & " "

            ' The depth columns are filled only for 0° and 180°. LProfG is multiplied by 100 to
            ' give the centimetres named in the header.
            Select Case A_Double(TTeta.Text, False)
                Case 0
                    Texto &= STR_PonEspacios(Format(A_Double(LProfG.Text, False) * 100, "0.00"), 10, True, False) & " "
                    Texto &= STR_PonEspacios(S_Tmp & xx, 10, True, False) & " "
                Case 180
                    ' At 180° depths are measured from the opposite face: with LCantoTotal 50 and
                    ' LProfG 0.20, the printed depth is 50 − 20 = 30.
                    Dim CT As Double = A_Double(LCantoTotal.Text, False)
                    Texto &= STR_PonEspacios(Format(CT - A_Double(LProfG.Text, False) * 100, "0.00"), 10, True, False) & " "
                    ' An infinite depth has no opposite face to measure from, so it is printed
                    ' unchanged.
                    If xx_Dbl > 99999 Or xx_Dbl < -99999 Then
                        Texto &= STR_PonEspacios(S_Tmp & xx, 10, True, False) & " "
                    Else
                        Texto &= STR_PonEspacios(Format(CT - xx_Dbl, "0.00"), 10, True, False) & " "
                    End If
            End Select

            Texto &= STR_PonEspacios(P_Nu.Text, 10, True, False) & " "
            Texto &= STR_PonEspacios(P_Muy.Text, 10, True, False) & " "
            Texto &= STR_PonEspacios(P_Muz.Text, 10, True, False) & " "

            ' At 180° the top and bottom fibres swap places, so the two outer strain columns are
            ' exchanged.
            Select Case A_Double(TTeta.Text, False)
                Case 0
                    Texto &= STR_PonEspacios(LDefFibraSup.Text, 10, True, False) & " "
                    Texto &= STR_PonEspacios(LDefG.Text, 10, True, False) & " "
                    Texto &= STR_PonEspacios(LDefFibraInf.Text, 10, True, False) & " "
                Case 180
                    Texto &= STR_PonEspacios(LDefFibraInf.Text, 10, True, False) & " "
                    Texto &= STR_PonEspacios(LDefG.Text, 10, True, False) & " "
                    Texto &= STR_PonEspacios(LDefFibraSup.Text, 10, True, False) & " "
            End Select

            ' SD takes precedence; with neither target, the row is built but not output.
            If SD IsNot Nothing Then
                DibujaTexto(SD, Brushes.Black, Fuente, Texto, CoordenadaX, CoordenadaY, Nothing)
                CoordenadaY += EVROLIN.Dibujo.Fuente.Altura(SD, Fuente)
            ElseIf StrEd IsNot Nothing Then
                StrEd.AgregarLinea(Texto, Nothing)
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Toggling the hand tool switches the diagram panel cursor between a move cursor and the
    ''' default; errors are ignored.
    ''' </summary>
    Private Sub TSB_Mano_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_Mano.CheckedChanged
        Try
            If TSB_Mano.Checked Then
                P_I.Cursor = Cursors.SizeAll
            Else
                P_I.Cursor = Cursors.Default
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TSB_Armado_Click(sender As Object, e As EventArgs) Handles TSB_Armado.Click
        '  Editar armado de la sección
        Try
            If z_Seccion Is Nothing Then Exit Sub
            ' Opens the editor in reinforcement mode. IniciaSeccion afterwards rebuilds the form
            ' from the edited section.
            z_Seccion.PantallaEditar(z_Materiales, True, True)
            Me.Refresh()
            IniciaSeccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub TSB_Seccion_Click(sender As Object, e As EventArgs) Handles TSB_Seccion.Click
        '  Editar sección
        Try
            ' Same editor with the last flag False, for the section geometry instead of the
            ' reinforcement.
            z_Seccion.PantallaEditar(z_Materiales, True, False)
            Me.Refresh()
            IniciaSeccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rotates the section, shows the accumulated GiroAplicadoGrados rather than this step, and
    ''' repaints the preview. It then runs CambiaSeccion, CentrarDiagrama and CALC_GEN in that
    ''' order, so the diagram is recentred before it is recalculated.
    ''' </summary>
    Private Function GirarSeccion(ByVal Grados As Double) As Boolean
        '  Girar
        Try
            z_Seccion.Girar(Grados)
            TST_Giro.Text = z_Seccion.GiroAplicadoGrados.ToString
            PictSeccion.Invalidate()
            CambiaSeccion()
            CentrarDiagrama()
            CALC_GEN(Nothing)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Girar_Click(sender As Object, e As EventArgs) Handles TSB_Girar.Click
        Try
            ' The prompt asks for clockwise degrees; a zero result leaves the section unchanged.
            Dim Grados = A_Double(InputBox("Grados horarios:"), False)
            If Grados = 0 Then Exit Sub
            GirarSeccion(Grados)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TSB_GirarMas_Click(sender As Object, e As EventArgs) Handles TSB_GirarMas.Click
        Try
            ' Fixed 5° clockwise step per click.
            GirarSeccion(5)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
