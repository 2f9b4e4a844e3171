' Lets the user edit a section and its contours and subsections, formats and prints the section's
' properties, and draws or frames its outline in a view. The edit dialogs get the section, the
' materials and either a copy or a fresh contour. On OK they write the contour back into
' ColContornos and then call CalcularPropiedades, so every stored value read later (area, inertias
' and the values in UG and VG) is current. The DatosSeccion overloads scale those stored values
' for display. The printing handler and the 3D drawing both walk ColContornos, where a circular
' contour treats each vertex as a circle centre with radio as its radius.
Imports SL.Dibujo
Imports TallaVik
Imports SW.Util
Imports System.Math

Partial Public Class ClSeccion

#Region "Declaraciones"
#End Region

#Region "Funciones"
    ''' <summary>
    ''' Returns True at the first contour of ColC(SubSeccion) whose effective material has the
    ''' requested type, and hands that material back through MaterialCumple. A contour with no
    ''' material of its own falls back to the section's Material, and if that is also Nothing the
    ''' contour is skipped. When nothing matches, or an exception is shown, the result is False and
    ''' MaterialCumple keeps whatever the caller passed in.
    ''' </summary>
    Function HayMaterial(SubSeccion As Integer, TipoMaterial As BelreMex.CMaterial.TipoMaterial, Optional ByRef MaterialCumple As BelreMex.CMaterial = Nothing) As Boolean
        Try
            For Each Con As ClContorno In ColC(SubSeccion)
                If Con.Material Is Nothing Then
                    If Material IsNot Nothing Then
                        If Material.Tipo = TipoMaterial Then
                            MaterialCumple = Material
                            Return True
                        End If
                    End If
                Else
                    If Con.Material.Tipo = TipoMaterial Then
                        MaterialCumple = Con.Material
                        Return True
                    End If
                End If
            Next

            Return False
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' The dialog works on this section directly through z_Seccion, and the form is disposed once
    ''' ShowDialog returns. If an exception is shown instead, the function returns the default
    ''' DialogResult, None.
    ''' </summary>
    Function PantallaEditar(ByRef Materiales As BelreMex.ColMateriales, Optional ByVal GeometriaObligatoria As Boolean = False, Optional EditarArmado As Boolean = False) As DialogResult
        Try
            Dim pantalla As New FSeccion
            pantalla.GeometriaObligatoria = GeometriaObligatoria
            pantalla.EditarArmado = EditarArmado
            pantalla.z_Materiales = Materiales
            pantalla.z_Seccion = Me
            PantallaEditar = pantalla.ShowDialog
            pantalla.Dispose()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The dialog edits a new contour built in this section's UdLon. Only on OK does it reach
    ''' ColContornos, so a cancelled dialog leaves the collection untouched and the function returns
    ''' False. The form receives the Seccion argument, not necessarily Me.
    ''' </summary>
    Function PantallaNuevoContorno(ByVal Seccion As ClSeccion, ByRef Materiales As BelreMex.ColMateriales) As Boolean
        Try
            Dim pantalla As New FContorno
            Dim Contorno As New ClContorno(UdLon)
            Contorno.MostrarArmado = MostrarArmado
            pantalla.z_Seccion = Seccion
            pantalla.z_Contorno = Contorno
            pantalla.z_LetraX = LetraX
            pantalla.z_LetraY = LetraY
            pantalla.z_SignoX = 1
            pantalla.z_SignoY = 1
            pantalla.z_Materiales = Materiales
            If pantalla.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Add builds a new last item from the edited contour's basic parameters.
                ' CopiaContorno then copies everything else into it, addressed as item Count
                ' because the collection is 1-based.
                ColContornos.Add(Contorno.Nombre, Contorno.Circular, Contorno.TipoContorno, Contorno.d(1), Contorno.d(2), Contorno.d(3), Contorno.d(4), Contorno.d(5), Contorno.d(6), Nothing, UdLon, Nothing, "")
                ColContornos.CopiaContorno(Contorno, ColContornos(ColContornos.Count))
                ' CalcularPropiedades needs these as arguments. Their results are thrown away; the
                ' call is made for the section fields it refreshes after the new contour.
                Dim i As Double = Nothing,
                       minG As Double = Nothing,
                       minI As Double = Nothing,
                       minI2 As Double = Nothing,
                       J As Double = Nothing,
                       Jv As Double = Nothing,
                       Centro As Boolean = Nothing,
                       SoloCalculoCentro As Boolean = False,
                       ColC As ClSeccion = Nothing,
                       CantoFibrasMaxCompresion As Double = Nothing,
                       CantoFibrasMaxTraccion As Double = Nothing

                CalcularPropiedades(TiposCalculo.Todo,
                                    0,
                                    0,
                                    i, minG, minI, minI2, J, Jv,
                                    Centro,
                                    SoloCalculoCentro,
                                    ColC,
                                    CantoFibrasMaxCompresion,
                                    CantoFibrasMaxTraccion)

                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Edits a copy of contour number Contorno, so a cancelled dialog changes nothing. Only on OK
    ''' is the copy written back and the section recalculated. Returns False on cancel.
    ''' </summary>
    Function PantallaEditarContorno(ByVal Contorno As Integer, ByVal Materiales As BelreMex.ColMateriales, Optional ByVal PantallaArmado As Boolean = False) As Boolean
        Try
            Dim pantalla As New FContorno
            pantalla.z_LetraX = LetraX
            pantalla.z_LetraY = LetraY
            pantalla.z_SignoX = 1
            pantalla.z_SignoY = 1

            pantalla.z_Seccion = Me
            Dim Cont As New ClContorno(UdLon)
            ColContornos.CopiaContorno(ColContornos(Contorno), Cont)
            pantalla.z_Contorno = Cont
            pantalla.z_Materiales = Materiales

            ' The reinforcement view is shown if the section or the contour asks for it, or if the
            ' contour already has perimeter or coordinate reinforcement. With PantallaArmado set,
            ' the dialog then opens on the tab at index 2.
            Cont.MostrarArmado = MostrarArmado Or ColContornos(Contorno).MostrarArmado Or ColContornos(Contorno).HayArmadoPerimetral Or ColContornos(Contorno).HayArmadoPorCoordenadas
            If Cont.MostrarArmado Then
                If PantallaArmado Then
                    pantalla.TabControl1.SelectedIndex = 2
                End If
            End If

            If pantalla.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ColContornos.CopiaContorno(Cont, ColContornos(Contorno))
                Dim i As Double = Nothing,
                     minG As Double = Nothing,
                     minI As Double = Nothing,
                     minI2 As Double = Nothing,
                     J As Double = Nothing,
                     Jv As Double = Nothing,
                     Centro As Boolean = Nothing,
                     SoloCalculoCentro As Boolean = False,
                     ColC As ClSeccion = Nothing,
                     CantoFibrasMaxCompresion As Double = Nothing,
                     CantoFibrasMaxTraccion As Double = Nothing

                CalcularPropiedades(TiposCalculo.Todo,
                                    0,
                                    0,
                                    i, minG, minI, minI2, J, Jv,
                                    Centro,
                                    SoloCalculoCentro,
                                    ColC,
                                    CantoFibrasMaxCompresion,
                                    CantoFibrasMaxTraccion)

                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Each stored value is scaled by _Coef_Vis according to its dimension: lengths by k, area by
    ''' k², inertias and Jx by k⁴. For example, with k = 100 an area of 0.06 shows as 600 and an
    ''' inertia of 0.00045 shows as 45000. Unit suffixes are added only when _UdLon is not empty.
    ''' </summary>
    Public Function DatosSeccion(ByRef sA As String, Optional ByRef sIy As String = "", Optional ByRef sIz As String = "", Optional ByRef sJx As String = "", Optional ByRef sAncho As String = "", Optional ByRef sCanto As String = "", Optional ByRef sUg As String = "", Optional ByRef sVg As String = "") As Boolean
        Try
            Dim sUnidad As String = "", sUnidadA As String = "", sUnidadP As String = ""
            If _UdLon <> "" Then
                sUnidad = " " & _UdLonVis
                sUnidadA = " " & _UdLonVis & "²"
                sUnidadP = " " & _UdLonVis & "⁴"
            End If

            Dim Iy As Double, Iz As Double, A As Double, Jx As Double
            Dim xUG As Double, xVG As Double
            Dim Ancho As Double, Canto As Double, Tot_Ancho As Double, Tot_Canto As Double
            Dim Formato1 As String, FormatoProp As String

            'Ancho
            Tot_Ancho = Nothing
            Dim tAncho As Double = Nothing
            ' AnchoMax and CantoMax fill their ByRef totals here, but only the returned extreme is
            ' displayed.
            Ancho = AnchoMax(Tot_Ancho, tAncho, 0)
            Ancho = Ancho * _Coef_Vis

            'Canto
            Tot_Canto = Nothing
            Dim tCanto As Double = Nothing
            Canto = CantoMax(tCanto, Tot_Canto, 0)
            Canto = Canto * _Coef_Vis

            A = _A * (_Coef_Vis ^ 2)
            Iy = _I1 * (_Coef_Vis ^ 4)
            Iz = _I2 * (_Coef_Vis ^ 4)
            Jx = _J * (_Coef_Vis ^ 4)

            xUG = UG * _Coef_Vis
            xVG = VG * _Coef_Vis

            ' One number format serves area, width, depth and the centroid coordinates, chosen by
            ' DimeFormato from the smallest of area, width and depth. A second format, chosen from
            ' the smaller inertia, serves Iy, Iz and Jx.
            Formato1 = BelreMex.EHE08.DimeFormato(Min(A, Min(Ancho, Canto)))
            FormatoProp = BelreMex.EHE08.DimeFormato(Min(Iy, Iz))

            sA = "Area   =" & Format(A, Formato1).STR_PonEspacios(20) & sUnidadA
            sIy = "Iyg    =" & Format(Iy, FormatoProp).STR_PonEspacios(20) & sUnidadP
            sIz = "Izg    =" & Format(Iz, FormatoProp).STR_PonEspacios(20) & sUnidadP
            sJx = "Jxg    =" & Format(Jx, FormatoProp).STR_PonEspacios(20) & sUnidadP


            ' A zero width or depth leaves sAncho or sCanto as the caller passed them, so the
            ' combined text then shows an empty slot there.
            If Ancho <> Nothing Then sAncho = My.Resources.UserMsg.Ancho & "  =" & Format(Ancho, Formato1).STR_PonEspacios(20) & sUnidad
            If Canto <> Nothing Then sCanto = My.Resources.UserMsg.Canto & "  =" & Format(Canto, Formato1).STR_PonEspacios(20) & sUnidad
            sUg = LetraX & "g     =" & Format(xUG, Formato1).STR_PonEspacios(20) & sUnidad
            sVg = LetraY & "g     =" & Format(xVG, Formato1).STR_PonEspacios(20) & sUnidad

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the printable block from the ByRef overload. With Agrupar, the eight values are
    ''' paired side by side on four lines (area with width, Iy with depth, Iz and Jx with the two
    ''' centroid lines). Otherwise they go one per line. The section-type header is added unless
    ''' OmitirTipoSeccion is set, and the result is an empty string if the other overload fails.
    ''' </summary>
    Function DatosSeccion(Optional ByVal OmitirTipoSeccion As Boolean = False, Optional ByVal Agrupar As Boolean = False) As String
        Try
            Dim sA As String = "", sIy As String = "", sIz As String = "", sJx As String = ""
            Dim sAncho As String = "", sCanto As String = "", sUg As String = "", sVg As String = ""
            If DatosSeccion(sA, sIy, sIz, sJx, sAncho, sCanto, sUg, sVg) Then

                Dim S As String
                If OmitirTipoSeccion Then
                    S = ""
                Else
                    S = My.Resources.UserMsg.TipoSeccion & ":  " & ClContorno.DimeNombreTipoContorno(TipoContorno)
                    S += vbNewLine
                End If

                If Agrupar Then
                    S += sA & "      " & sAncho
                    S += vbNewLine & sIy & "      " & sCanto
                    S += vbNewLine & sIz & "      " & sUg
                    S += vbNewLine & sJx & "      " & sVg
                Else
                    S += sA
                    S += vbNewLine & sIy
                    S += vbNewLine & sIz
                    S += vbNewLine & sJx
                    S += vbNewLine & sAncho
                    S += vbNewLine & sCanto
                    S += vbNewLine & sUg
                    S += vbNewLine & sVg
                End If
                Return S
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Breaks the default DatosSeccion text into one string per line for the print page. CRLF is
    ''' first reduced to LF so that splitting on LF leaves no stray carriage returns.
    ''' </summary>
    Function DatosSeccionArray() As String()
        Try
            Dim S As String = DatosSeccion
            S = S.Replace(Chr(13) & Chr(10), Chr(10))
            Return S.Split(Chr(10))
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' A subsection index of zero or below checks the section's own contours. Any other index
    ''' checks that subsection's contours. Returns False when no contour is circular or an exception
    ''' is shown.
    ''' </summary>
    Function HayContornosCirculares(Subseccion As Integer) As Boolean
        Try
            Dim ColC As ColContornos
            If Subseccion <= 0 Then
                ColC = ColContornos
            Else
                ColC = ColSubsecciones(Subseccion).ColContornos
            End If

            For c = 1 To ColC.Count
                If ColC(c).Circular Then Return True
            Next
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Lays out one printed page in millimetres. It draws a title frame, then the section drawing,
    ''' then the property lines from y = 40, and then a vertex table from y = 190. Each text row
    ''' moves down 4 mm, with an extra 4 mm after each contour.
    ''' </summary>
    Private Sub Pd_ImprimirPagina(ByVal Sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ArmaduraCircular As Boolean = True
        Try
            Dim Multiplicar_U = 1, Multiplicar_V = 1
            ' Empty axis letters are replaced permanently on the section, not just for this page.
            If _LetraX = "" Then _LetraX = "U"
            If _LetraY = "" Then _LetraY = "V"

            Dim FuenteG As Font = New Font("Verdana", 16, FontStyle.Bold)
            Dim fuente1 As Font = New Font("Courier New", 12, FontStyle.Regular)
            Dim fuente2 As Font = New Font("Courier New", 8, FontStyle.Regular)
            Dim fuente3 As Font = New Font("Courier New", 8, FontStyle.Bold)

            e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter
            Dim solidBrush As Pen = New Pen(Color.Black, 0)
            e.Graphics.DrawRectangle(solidBrush, 20, 10, 180, 20)
            EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, FuenteG, "STR   Propiedades de secciones", 60, 10)
            Dim S = _Nombre
            S = S.Replace("_", " ")
            EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, fuente1, S, 60, 20)

            'Dibujar Seccion
            Dim Vista As New EVROLIN.Dibujo.__Vista("Defecto", EVROLIN.Dibujo.__Vista.TiposVista.Planta, 0, 0)

            ' Fits the drawing into a 190 by 105 area, then shifts the view origin by (20, 80) so
            ' the drawing sits below the title frame.
            Centrar(190, 105, Vista)

            Vista.XsOrigen += 20
            Vista.YsOrigen += 80
            Dibuja(e.Graphics, Vista, True, True, 0, True, True, 0)

            Dim Datos() As String = DatosSeccionArray()
            Dim Yfila As Single = 40
            For c = 0 To Datos.GetUpperBound(0)
                EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, fuente2, Datos(c), 40, Yfila)
                Yfila += 4

            Next

            Dim Yt As Single = 190
            EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, fuente3, My.Resources.UserMsg.Contorno & "                       " & LetraX & "                     " & _LetraY & "                 " & My.Resources.UserMsg.Radio, 40, Yt)
            Yt += 4
            For c = 1 To ColContornos.Count
                For V = 1 To ColContornos(c).ColVertices.Count
                    Dim Vertice As __Vertice = ColContornos(c).ColVertices(V)

                    Dim LINEA As String = Format(c).STR_PonEspacios(6) & "    "
                    LINEA &= Format(Vertice.U * Multiplicar_U).STR_PonEspacios(22) & Format(Vertice.V * Multiplicar_V).STR_PonEspacios(22)
                    ' ArmaduraCircular is always True here, so only circular contours get the
                    ' radius column.
                    Select Case ColContornos(c).Circular = ArmaduraCircular
                        Case True
                            LINEA &= Format(Vertice.radio).STR_PonEspacios(22)

                    End Select
                    Yt += 4
                    EVROLIN.Dibujo.DibujaTexto(e.Graphics, Brushes.Black, fuente2, LINEA, 40, Yt)
                Next
                Yt += 4
            Next

            FuenteG.Dispose()
            fuente1.Dispose()
            fuente2.Dispose()
            fuente3.Dispose()
            solidBrush.Dispose()

        Catch ex As Exception
            MostrarError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Fills the steel area, the concrete area and the greatest effective depth over the contours
    ''' of one subsection (0 means the section's own contours). The totals are reset first so that
    ''' repeated calls do not accumulate.
    ''' </summary>
    Function CalculaDistanciasArmaduras_m(Subseccion As Integer, Optional ByRef CantoUtil_m As Double = Nothing, Optional ByRef Canto_m As Double = Nothing, Optional ByRef YMax_m As Double = Nothing, Optional ByRef YMin_m As Double = Nothing) As Boolean
        Try
            Dim tUxmax As Double = Nothing, tUxmin As Double = Nothing
            Dim UG As Double = AnchoMax_m(Subseccion, tUxmax, tUxmin)
            ' CantoMax_m must run before the loop because it fills YMin_m, which every contour
            ' needs as its reference.
            Canto_m = CantoMax_m(Subseccion, YMax_m, YMin_m)
            CantoUtil_m = Nothing
            _Armadura_As_cm2 = Nothing
            _Ac = Nothing 'Area sin armaduras

            'Muy importante el pasar las distancias a las unidades del contorno, asi, como siempre esta en metros, se calcula en unidades de contorno y se pasa al final
            Dim ColC As ColContornos
            If Subseccion = 0 Then
                ColC = ColContornos
            Else
                ColC = ColSubsecciones(Subseccion).ColContornos
            End If

            For c = 1 To ColC.Count
                Dim Aux = UdLon
                ColC(c).CalculaDistanciasArmaduras_m(
                    UG_m, YMin_m, UdLon, Coef_m)
                _Armadura_As_cm2 += ColC(c).Armadura_As_cm2
                ' Only contours whose effective material is concrete add to _Ac. Steel area from
                ' every contour adds to _Armadura_As_cm2.
                If EsHormigon(ColC, c) Then _Ac += ColC(c).A_sin_armaduras
                Dim Canto = ColC(c).Armadura_CantoUtil_m
                ' Keeps the greatest effective depth, starting from zero. For example, contours
                ' giving 0.45 and 0.52 leave 0.52 in CantoUtil_m and _ArmaduraCantoUtil_m.
                If Canto > CantoUtil_m Then CantoUtil_m = Canto
            Next

            _ArmaduraCantoUtil_m = CantoUtil_m

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Decides whether contour number Contorno is concrete. A contour without its own material
    ''' inherits the section's Material, and with neither the result is False.
    ''' </summary>
    Function EsHormigon(ColC As ColContornos, Contorno As Integer) As Boolean
        Try
            If ColC(Contorno).Material Is Nothing Then
                If Material Is Nothing Then Return False
                Return Material.EsHormigon
            Else
                If ColC(Contorno).Material Is Nothing Then
                    Return False
                Else
                    Return ColC(Contorno).Material.EsHormigon
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

#End Region 'Funciones

    ''' <summary>
    ''' Centres Vista on the Screen rectangle before drawing. The window comes from DimeVentanaW2D
    ''' at the same W and IncW, with PorcBorde as the margin. Any exception is swallowed and yields
    ''' False.
    ''' </summary>
    Public Function Dibuja3D(Superficie As Drawing.Graphics, Vista As EVROLIN.Dibujo.__Vista, Pluma As System.Drawing.Pen, W As Double, Screen As RectangleF, Optional IncW As Double = 0, Optional PorcBorde As Double = 20) As Boolean
        Try
            Dim W2D As RectangleF = DimeVentanaW2D(Vista, W, IncW)
            Vista.Centrar(Screen, W2D, False, PorcBorde, False)
            Return Dibuja3D(Superficie, Vista, Pluma, W, IncW)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Draws every contour at depth W. When IncW is not zero, it also draws a copy shifted on
    ''' screen by IncW2, with connecting lines of offset (0, IncW2) between the two copies.
    ''' </summary>
    Public Function Dibuja3D(Superficie As Drawing.Graphics, Vista As EVROLIN.Dibujo.__Vista, Pluma As System.Drawing.Pen, W As Double, Optional IncW As Double = 0) As Boolean
        Try

            ' The depth increment is turned into a screen offset by both Z scales of the view.
            Dim IncW2 As Double = IncW * Vista.escalaZ3D * Vista.EscalaZ

            For Con = 1 To ColContornos.Count
                With ColContornos(Con)
                    ' Each vertex of a circular contour is a centre, and abs(radio) is the radius
                    ' of a circle drawn as a 16-sided polygon. The first projected point is kept
                    ' so the last segment can close the polygon.
                    If .Circular Then
                        For v = 1 To .ColVertices.Count
                            Dim CN As Integer = 16
                            Dim Theta As Double = 0.0, Fi As Double = 2 * PI / CN, Xp As Single, Yp As Single, Xp1 As Single = Nothing, Yp1 As Single = Nothing, X0 As Single = Nothing, Y0 As Single = Nothing
                            For c1 = 1 To CN
                                Dim Radio As Double = Abs(.ColVertices(v).radio)
                                Dim U As Double = .ColVertices(v).U + Radio * Math.Cos(Theta)
                                Dim Vcoord As Double = .ColVertices(v).V + Radio * Math.Sin(Theta)
                                Vista.Tr_W3D_SCREEN(U, Vcoord, W, Xp, Yp)
                                If c1 = 1 Then
                                    Xp1 = Xp
                                    Yp1 = Yp
                                Else
                                    DibujaLinea(Superficie, Pluma, X0, Y0, Xp, Yp)
                                    If IncW <> 0 Then
                                        DibujaLinea(Superficie, Pluma, X0, Y0 + IncW2, Xp, Yp + IncW2) 'Dibuja las lineas arriba
                                        DibujaLineaR(Superficie, Drawing.Pens.LightGray, Xp, Yp, 0, IncW2) 'Dibuja las lineas arriba
                                    End If
                                End If
                                Theta += Fi
                                X0 = Xp
                                Y0 = Yp
                            Next
                            DibujaLinea(Superficie, Pluma, X0, Y0, Xp1, Yp1)
                            If IncW <> 0 Then
                                DibujaLinea(Superficie, Pluma, X0, Y0 + IncW2, Xp1, Yp1 + IncW2) 'Dibuja las lineas arriba
                                DibujaLineaR(Superficie, Pluma, Xp1, Yp1, 0, IncW2) 'Dibuja las lineas arriba
                            End If

                        Next
                    Else
                        Dim Xp1 As Single = Nothing, Yp1 As Single = Nothing
                        Dim Xp As Single, Yp As Single, X0 As Single = Nothing, Y0 As Single = Nothing, Primero As Boolean = True
                        For v = 1 To .ColVertices.Count
                            Dim U As Double = .ColVertices(v).U
                            Dim Vcoord As Double = .ColVertices(v).V
                            Vista.Tr_W3D_SCREEN(U, Vcoord, W, Xp, Yp)
                            If Primero Then
                                Xp1 = Xp
                                Yp1 = Yp
                                Primero = False
                            Else
                                ' In a polygonal contour, a vertex with positive radio closes the
                                ' loop drawn so far back to its first point. The next vertex then
                                ' starts a new loop. No segment is drawn to the marker vertex
                                ' itself.
                                If .ColVertices(v).radio > 0 Then
                                    DibujaLinea(Superficie, Pluma, X0, Y0, Xp1, Yp1)
                                    If IncW <> 0 Then
                                        DibujaLinea(Superficie, Pluma, X0, Y0 + IncW2, Xp1, Yp1 + IncW2) 'Dibuja las lineas arriba
                                        DibujaLineaR(Superficie, Pluma, X0, Y0, 0, IncW2) 'Dibuja las lineas arriba
                                    End If
                                    Primero = True
                                Else
                                    DibujaLinea(Superficie, Pluma, X0, Y0, Xp, Yp)
                                    If IncW <> 0 Then
                                        DibujaLinea(Superficie, Pluma, X0, Y0 + IncW2, Xp, Yp + IncW2) 'Dibuja las lineas arriba
                                        DibujaLineaR(Superficie, Pluma, Xp, Yp, 0, IncW2) 'Dibuja las lineas arriba
                                    End If
                                End If
                            End If
                            X0 = Xp
                            Y0 = Yp
                        Next
                        ' Closes the last loop back to its first point.
                        DibujaLinea(Superficie, Pluma, X0, Y0, Xp1, Yp1)
                        If IncW <> 0 Then
                            DibujaLinea(Superficie, Pluma, X0, Y0 + IncW2, Xp1, Yp1 + IncW2) 'Dibuja las lineas arriba
                            DibujaLineaR(Superficie, Pluma, Xp1, Yp1, 0, IncW2) 'Dibuja las lineas arriba
                        End If

                    End If
                End With
            Next

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Finds a subsection by reference identity, not by value, and returns its 1-based position.
    ''' Returns 0 for Nothing or a subsection not in the collection.
    ''' </summary>
    Function OrdenSubseccion(Subseccion As ClSubseccion) As Integer
        Try
            If Subseccion Is Nothing Then Return 0
            For c = 1 To ColSubsecciones.Count
                If ColSubsecciones(c) Is Subseccion Then Return c
            Next
            Return 0
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the bounding rectangle of all contours in the view's 2D coordinates. Circles are
    ''' sampled at 8 points each, which is coarser than the 16 used for drawing. When IncW is not
    ''' zero, each point is also sampled at W + IncW.
    ''' </summary>
    Public Function DimeVentanaW2D(Vista As EVROLIN.Dibujo.__Vista, Optional W As Double = Nothing, Optional IncW As Double = 0) As RectangleF
        Try
            Dim Xmin As Single = 99999.0, Xmax As Single = -99999.0, Ymin As Single = 99999.0, Ymax As Single = -999999.0
            'Recorremos todos los viertices 
            For Con = 1 To ColContornos.Count
                With ColContornos(Con)
                    If .Circular Then
                        For v = 1 To .ColVertices.Count
                            Dim CN As Integer = 8
                            Dim Theta As Double = 0.0, Fi As Double = 2 * PI / CN
                            For c1 = 1 To CN
                                Dim Radio As Double = Abs(.ColVertices(v).radio)
                                Dim U As Double = .ColVertices(v).U + Radio * Math.Cos(Theta)
                                Dim Vcoord As Double = .ColVertices(v).V + Radio * Math.Sin(Theta)
                                DimeVentanaW2D_ComprobarPunto(Vista, U, Vcoord, W, IncW, Xmin, Xmax, Ymin, Ymax)
                                Theta += Fi
                            Next
                        Next
                    Else
                        For v = 1 To .ColVertices.Count
                            Dim U As Double = .ColVertices(v).U
                            Dim Vcoord As Double = .ColVertices(v).V
                            DimeVentanaW2D_ComprobarPunto(Vista, U, Vcoord, W, IncW, Xmin, Xmax, Ymin, Ymax)
                        Next
                    End If
                End With
            Next

            Return New RectangleF(Xmin, Ymin, Xmax - Xmin, Ymax - Ymin)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Projects a point at Z, and also at Z + IncZ when IncZ is not zero, then widens the ByRef
    ''' bounds to include it. The bounds are named MinZ and MaxZ but receive the projected Y values.
    ''' </summary>
    Private Function DimeVentanaW2D_ComprobarPunto(Vista As EVROLIN.Dibujo.__Vista, X As Double, Y As Double, Z As Double, IncZ As Double, ByRef MinX As Single, ByRef MaxX As Single, ByRef MinZ As Single, ByRef MaxZ As Single) As Boolean
        Try
            Dim Z1 As Double = Z, Z2 As Double = Z + IncZ
            Dim xp1, xp2, yp1, yp2 As Single

            'PUNTA SUPERIOR DE LAS BARRAS
            Vista.Tr_W3D_W2D(X, Y, Z1, xp1, yp1)
            If xp1 < MinX Then MinX = xp1
            If xp1 > MaxX Then MaxX = xp1
            If yp1 < MinZ Then MinZ = yp1
            If yp1 > MaxZ Then MaxZ = yp1
            If IncZ <> 0 Then
                Vista.Tr_W3D_W2D(X, Y, Z2, xp2, yp2)
                If xp2 < MinX Then MinX = xp2
                If xp2 > MaxX Then MaxX = xp2
                If yp2 < MinZ Then MinZ = yp2
                If yp2 > MaxZ Then MaxZ = yp2
            End If

            Return True
        Catch ex As Exception
        End Try
    End Function


#Region "Pantallas"
    ''' <summary>
    ''' Returns True whenever the dialog closes without an exception, whatever button was pressed.
    ''' The form works on this section directly through z_Seccion.
    ''' </summary>
    Function PantallaNuevaSubseccion() As Boolean
        Try
            Dim pantalla As New FSubseccion
            pantalla.z_Seccion = Me
            pantalla.ShowDialog()

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Subseccion is a 1-based index into ColSubsecciones. As with a new subsection, the result is
    ''' True however the dialog was closed.
    ''' </summary>
    Function PantallaEditarSubseccion(Subseccion As Integer) As Boolean
        Try
            Dim pantalla As New FSubseccion
            pantalla.z_Seccion = Me
            pantalla.z_Subseccion = ColSubsecciones(Subseccion)
            pantalla.ShowDialog()

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
#End Region

End Class
