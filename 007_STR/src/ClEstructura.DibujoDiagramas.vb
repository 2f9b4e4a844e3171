' Draws the structural model onto a Graphics surface or into DXF text. It covers bars, nodes,
' footings and each bar's force, influence-line and deformation diagrams, plus three helpers that
' act on the model: generating self-weight loads, selecting bars by diagram value and a session
' check. Collection-level routines loop over the 1-based ColBarras, ColNudos and footing
' collections and hand each item to a per-item routine (DibujarBarra, DibujarNudo, DibujarZapata,
' Draw_Diagram_Member), which maps world coordinates to screen through the view VA. Shared state
' steers the output: Fase selects the active law as 300 plus the law number, Sesion supplies pens,
' colours, formats and on/off flags, and the Selected flags on bars and nodes narrow what is drawn
' or numbered. Most routines report exceptions through MostrarError and then return the default
' False.
Imports SL.Dibujo
Imports SL.Dibujo.Convertir
Imports SL.ModDXF
Imports SL.ModLibrary
Imports SL_2

Imports BelreMex.Estudiar_Seccion
Imports RenlaVan
Imports RenlaVan.EHE08
Imports JaldaFen.ModSeccionPublic
Imports JaldaFen
Imports TelreVia
Imports TallaVik
Imports SW.Util

Partial Public Class ClEstructura


#Region "Dibujo"

    ''' <summary>
    ''' Adds a uniform load with the expression "D*A" to the bar loads of load state Estado, for
    ''' every bar or only the selected ones. Estado must lie in 1..ColEstados.Count; otherwise a
    ''' message is shown and the function returns False without adding anything.
    ''' </summary>
    Public Function GenerarAccionesPesoPropio(Estado As Integer, SoloSeleccion As Boolean) As Boolean
        Try
            ' Or evaluates both sides, which is harmless here because both sides are plain
            ' comparisons.
            If Estado <= 0 Or Estado > Me.ColEstados.Count Then
                MsgBox("Debe indicar el estado donde generar las cargas de peso propio.")
                Exit Try
            End If

            Cursor.Current = Cursors.WaitCursor

            Dim Ib As Integer
            Dim D As Double, A As Double
            For Ib = 1 To Me.ColBarras.Count
                With Me.ColBarras(Ib)
                    ' With SoloSeleccion False every bar passes; with it True only bars whose
                    ' Selected flag is set pass.
                    If (Not SoloSeleccion) Or .Selected Then
                        Dim nMat As Integer = .Material(Me)

                        ' Bars without a material (index 0 or less) are skipped, and so are bars
                        ' without a section, so no load is added for them.
                        If nMat > 0 Then
                            ' Ro is read in the current force and length units, so the density
                            ' matches the unit system the load expression will be evaluated in.
                            D = ColSeccion.Materiales.Item(nMat).Ro(Ud_Fza, Ud_Longitud)
                            If (.Seccion > 0) Then
                                A = ColSeccion.Item(.Seccion).A

                                Me.ColEstados(Estado).ColCargasBarra.Add(Me, Ib, 9, CCargaBarra.TiposCarga.Uniforme, "D*A", "", "", "", 0, "")
                            End If
                        End If
                    End If
                End With
            Next

            Cursor.Current = Cursors.Default

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the session data passes the checks below; when any check fails it
    ''' shows Msg and returns False.
    ''' </summary>
    Private Function ComprobarClave(ComprobarDemo As Boolean) As Boolean
        Dim Msg As String = "Datos incompletos"

        Dim Salir As Boolean

        ' NumDigitosAp must have at least two characters. Its last character must be "O", and its
        ' first character, read as an integer, must equal the length of Aplicacion plus 2. If any
        ' of these fails, Salir is set.
        If (Len(Sesion.Aplicacion) > 0) And (Len(Sesion.NumDigitosAp) > 1) Then
            If Right(Sesion.NumDigitosAp, 1) = "O" Then
                ' Example: with an Aplicacion of 5 characters the first character of NumDigitosAp
                ' must read as 7 for the check to pass.
                If A_Integer(Left(Sesion.NumDigitosAp, 1), False) = Len(Sesion.Aplicacion) + 2 Then
                Else
                    Salir = True
                End If
            Else
                Salir = True
            End If
        Else
            Salir = True
        End If

        ' The demo check runs only on request. It refreshes the activation state first, so the
        ' comparison below uses current data.
        If ComprobarDemo Then
            Sesion.ComprobarActivacion(True, False)

            If Sesion.Activacion = ModActivacion.TipoActivacion.DemoTime_OutOfPeriod Then
                ' An out-of-period demo is refused only for structures with more than 50 nodes,
                ' and the message is replaced with the evaluation notice.
                If mvarColNudos.Count > 50 Then
                    Msg = "Esta versión es de evaluación."
                    Msg += vbCrLf & "Esta operación no está permitida para estructuras de más de 50 nudos."
                    Msg += vbCrLf & "Prohibido el uso profesional de este programa sin autorización."

                    Salir = True
                End If
            End If
        End If

        Dim Aceptar = False
        ' Once Salir is False, every branch below sets Aceptar to True, whatever the node count or
        ' activation state.
        If Not Salir Then
            If mvarColNudos.Count > 50 Then
                If Sesion.Activacion = ModActivacion.TipoActivacion.DemoTime_InPeriod Then
                    Aceptar = True
                Else
                    Aceptar = True
                End If
            Else
                Aceptar = True
            End If
        Else
            MsgBox(Msg)
        End If

        Return Aceptar
    End Function

#End Region

#Region "Valores del Diagrama"

    ''' <summary>
    ''' Selects each not yet selected bar whose active diagram, at any of its points 0..mvarNPI,
    ''' exceeds VMax or falls below VMin. Works only for Fase 301..307 and 310.
    ''' </summary>
    Public Function SelBarrasConValoresDiagramaMayorValor(VMax As Double, VMin As Double) As Integer

        'Selecciono las barras que no estén seleccionadas y que tengan diagrama con algún valor mayor a un VMax o menor de VMin, dado como argumento.

        Try

            ' Cont counts threshold crossings, not bars: one bar can add several to Cont, once per
            ' crossing point and per active max/min law.
            Dim IB As Integer, IL As Integer
            Dim Ok As Boolean, Cont As Integer

            '    LEY                     Linea / Arista
            '1 = Axiles (N)             L_
            '2 = Cortantes (Qx)         L_
            '3 = Cortantes (Qy)         L_
            '4 = Torsores (Mt)          L_
            '5 = Flectores (Myy)        L_
            '6 = Flectores (Mzz)        L_

            '7 = Tensiones en la arista An
            '8 = Tensiones en la arista Cn
            '9 = Línea de influencia en barras.

            Select Case Fase

                ' Any other Fase shows a message and returns 0.
                Case 301 To 307,
                     310
                    For IB = 1 To Me.mvarColBarras.Count
                        ' The Selected test is made once per bar before its points are scanned. A
                        ' bar selected partway through the scan keeps being checked and counted at
                        ' its later points.
                        If Not Me.mvarColBarras(IB).Selected Then

                            For IL = 0 To mvarNPI
                                ' The LEY_* flags say which envelope arrays hold valid data for
                                ' the current law. MAX arrays are tested against both thresholds,
                                ' MIN arrays only against VMin.
                                If LEY_XMAX Then
                                    'LEY_XMAX = N////Q2Q3////MT////MFyy////MFzz
                                    If Me.VECT_XMAX(IB, IL) > VMax Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If
                                    If Me.VECT_XMAX(IB, IL) < VMin Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If

                                End If

                                If LEY_XMIN Then
                                    If Me.VECT_XMIN(IB, IL) < VMin Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If

                                End If

                                If LEY_YMAX Then
                                    'LEY_YMAX = N////Q2Q3////MT////MFyy////MFzz
                                    If Me.VECT_YMAX(IB, IL) > VMax Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If
                                    If Me.VECT_YMAX(IB, IL) < VMin Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If

                                End If
                                If LEY_YMIN Then
                                    'LEY_YMIN = MT
                                    If Me.VECT_YMIN(IB, IL) < VMin Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If

                                End If

                                If LEY_ZMAX Then
                                    'LEY_ZMAX = N////Q2Q3////MT////MFyy////MFzz
                                    If Me.VECT_ZMAX(IB, IL) > VMax Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If
                                    If Me.VECT_ZMAX(IB, IL) < VMin Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If

                                End If
                                If LEY_ZMIN Then
                                    'LEY_ZMIN = MT
                                    If Me.VECT_ZMIN(IB, IL) < VMin Then
                                        Me.mvarColBarras(IB).Selected = True
                                        Ok = True
                                        Cont = Cont + 1
                                    End If

                                End If

                            Next

                        End If
                    Next

                    ' When no bar crossed a threshold, the selection flag is left untouched and
                    ' the function returns 0.
                    If Ok Then
                        mvarColBarras.Hay_seleccion = True
                        Return Cont
                    End If

                Case Else
                    MsgBox("Sólo para leyes de esfuerzos, tensiones y deformadas.")
                    Exit Try
            End Select

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

#End Region

#Region "Border"
    ''' <summary>
    ''' Redraws only the selected bars in the selection style. Nothing is drawn when the bar
    ''' collection reports no selection.
    ''' </summary>
    Public Function DibujarBarrasSeleccion(ByRef SD As Graphics, EsImpresora As Boolean) As Boolean

        Try
            If Me.ColBarras.Hay_seleccion Then
                For IB As Integer = 1 To Me.ColBarras.Count
                    If Me.ColBarras(IB).Selected Then
                        DibujarBarra(SD, IB, True, False, False, False, EsImpresora)
                    End If


                Next

            End If

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Draws every bar when the session's bar-drawing flag is on. Negro is passed on so each bar is
    ''' drawn in black for monochrome output.
    ''' </summary>
    Public Function DibujarBarras(ByRef SD As Graphics, Optional Negro As Boolean = False, Optional EsImpresora As Boolean = False) As Boolean

        Try

            If Me.Sesion.DibujarBarras Then

                For IB As Integer = 1 To Me.ColBarras.Count
                    DibujarBarra(SD, IB, True, False, False, Negro, EsImpresora)
                Next

            End If

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function
#End Region
#Region "Nudos"
    ''' <summary>
    ''' Redraws the selected nodes with the session selection pen, leaving the radius at its default
    ''' so DibujarNudo derives it from the session millimetre size.
    ''' </summary>
    Public Function DibujarNudosSeleccionados(ByRef SD As Graphics, EsImpresora As Boolean) As Boolean
        Try
            If Me.ColNudos.Hay_seleccion Then
                For i As Integer = 1 To Me.ColNudos.Count
                    If Me.ColNudos(i).Selected Then
                        DibujarNudo(SD, i, True, False, Me.Sesion.PlumaSeleccion, , , , EsImpresora)
                    End If
                Next
            End If
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Draws every node, or only the selected ones when node drawing is off. Nodes are always shown
    ''' when the model has no bars, so a model of bare nodes stays visible.
    ''' </summary>
    Public Function DibujarNudos(ByRef SD As Graphics, Optional ByVal DibujarSoloUnPunto As Boolean = False, Optional EsImpresora As Boolean = False) As Boolean
        Try
            If SD Is Nothing Then
                MsgBox("Destino no definido")
            Else

                Dim DibNudos As Boolean = Me.Sesion.DibujarNudos
                If Me.ColBarras.Count = 0 Then
                    DibNudos = True
                End If
                Dim EnumerarNudos As Boolean = Me.Sesion.DibujarNumeracionNudos

                ' SoloSeleccionados is simply the opposite of DibNudos, so the inner else branch
                ' below always applies the selection rule.
                Dim SoloSeleccionados As Boolean = True
                If DibNudos Then
                    SoloSeleccionados = False
                End If

                ' The radius is converted from millimetres once and reused for every node, so
                ' DibujarNudo does not recompute it per call.
                Dim Radio_SD As Single = mm_a_SD(Me.Sesion.RadioAccion_mm, SD, EsImpresora)

                Dim Dib_Valor As Boolean

                For i As Integer = 1 To Me.ColNudos.Count

                    If DibNudos Then
                        Dib_Valor = True
                    Else
                        If SoloSeleccionados Then
                            If Me.ColNudos(i).Selected Then
                                Dib_Valor = True
                            Else
                                Dib_Valor = False
                            End If
                        End If
                    End If

                    ' DibujarNudo is called for every node even when Dib_Valor is False, because
                    ' it can still write the node number when EnumerarNudos is on.
                    DibujarNudo(SD, i, Dib_Valor, EnumerarNudos, Me.Sesion.PlumaNudos, DibujarSoloUnPunto, , Radio_SD, EsImpresora)

                Next
            End If
            Return True


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Marks the midpoint of a bar with a red X, whose half-size is twice the session action
    ''' radius. Bars that are not visible are skipped and the function returns False.
    ''' </summary>
    Public Function DibujarMitadBarra(ByRef SD As Graphics, Barra As Integer) As Boolean
        Try


            If Not Barra_EstaVisible(Barra) Then
                Exit Try
            End If

            Dim RadioSD As Single = 2.0# * mm_a_SD(Me.Sesion.RadioAccion_mm, SD, False)

            Dim Xs As Single, Zs As Single
            ' The midpoint uses the bar's projected 2D coordinates (Xp, Zp), converted to screen
            ' coordinates by the view VA.
            Call Me.VA.Tr_W2D_SCREEN(Me.ColBarras(Barra).Xp_PuntoMedio, Me.ColBarras(Barra).Zp_PuntoMedio, Xs, Zs)

            Return DibujaCruz_X(SD, Pens.Red, Xs, Zs, CInt(RadioSD))

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function
#End Region
#Region "Zapatas"
    ''' <summary>
    ''' Draws the outline of every footing when footing data exists. It uses the pen given, else a
    ''' new black pen when Negro is set, else the session bar pen.
    ''' </summary>
    Public Function DibujarZapatas(ByRef SD As Graphics, PorTipo As Boolean, Optional Pluma As Pen = Nothing, Optional ByVal Negro As Boolean = False) As Boolean
        Try
            Dim IZ As Integer, [IN] As Integer

            If Not (Me._Zapatas Is Nothing) Then
                If Pluma Is Nothing Then
                    If Negro Then
                        Pluma = New Pen(Color.Black)
                    Else
                        Pluma = Me.Sesion.PlumaBarras
                    End If
                End If

                For IZ = 1 To Me._Zapatas.Zapatas.Count

                    ' The node of the footing's first pillar anchors the drawing. If a footing has
                    ' no pillars, [IN] keeps the value left from the previous footing, or 0 on the
                    ' first pass.
                    If Me._Zapatas.Zapatas(IZ).PilaresZapata.Count > 0 Then
                        'Dibujo contorno de los pilares.
                        [IN] = Me._Zapatas.Zapatas(IZ).PilaresZapata(1).Nudo
                    End If

                    Call DibujarZapata(SD, Pluma, IZ, PorTipo, [IN])

                Next
            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Draws one footing as a prism. Its plan outline is taken from the first contour of
    ''' GeometriaPlanta, placed at the node's coordinates and extruded upward by the footing depth
    ''' Canto.
    ''' </summary>
    Public Function DibujarZapata(ByRef SD As Graphics, Pluma As Pen, Zapata As Integer, PorTipo As Boolean, Nudo As Integer) As Boolean
        Try
            Dim ZapataVR As RenlaVan.EHE08.Zapata

            If Not (Me._Zapatas Is Nothing) Then

                ZapataVR = Nothing

                ' With PorTipo the geometry comes from the template in TiposZapatas whose
                ' TipoZapata matches. The position still comes from the given footing's node. If
                ' the type is empty or no template matches, the footing's own geometry is used.
                If PorTipo Then
                    Dim TipoZapata = Me._Zapatas.Zapatas(Zapata).TipoZapata

                    If TipoZapata <> "" Then
                        For Each Zap As RenlaVan.EHE08.Zapata In Me._Zapatas.TiposZapatas
                            If Zap.TipoZapata = TipoZapata Then
                                ZapataVR = Zap
                                Exit For
                            End If
                        Next
                    End If

                End If


                If ZapataVR Is Nothing Then ZapataVR = Me._Zapatas.Zapatas(Zapata)

                With ZapataVR

                    If .PilaresZapata.Count > 0 Then

                        'Dibujo contorno de los pilares.
                        If Nudo = 0 Then
                            Nudo = .PilaresZapata(1).Nudo
                        End If

                        Dim N1 = Me.ColNudos(Nudo)

                        Dim X As Double, Y As Double, Z As Double
                        Dim Ux As Double = 0
                        Dim Uy As Double = 0

                        ' Only X, Y and Z are used below. The vertex offsets U and V are added to
                        ' X and Y, so the outline is centred on the pillar node.
                        N1.DimeCoordenadas(X, Y, Z, Ux, Uy)

                        Dim H As Double = .Canto

                        Dim Xs_1 As Single, Zs_1 As Single
                        Dim Xs_2 As Single, Zs_2 As Single
                        Dim Xs_3 As Single, Zs_3 As Single
                        Dim Xs_4 As Single, Zs_4 As Single

                        Dim Xw As Double, Yw As Double, Zw As Double
                        Dim Xs_Inf As Single, Zs_Inf As Single
                        Dim Xs_Sup As Single, Zs_Sup As Single

                        ' For each vertex, a bottom point at Z and a top point at Z + H are
                        ' projected. A vertical edge joins them, and the bottom and top edges run
                        ' from the previous vertex. Example: a 4-vertex square gives 4 verticals,
                        ' 3 bottom and 3 top edges in the loop, and 2 closing edges after it.
                        For Iv As Integer = 1 To .GeometriaPlanta.ColContornos(1).ColVertices.Count
                            With .GeometriaPlanta.ColContornos(1).ColVertices(Iv)
                                Xw = X + .U
                                Yw = Y + .V
                                Zw = Z

                                Me.VA.Tr_W3D_SCREEN(Xw, Yw, Zw, Xs_Inf, Zs_Inf)
                                Me.VA.Tr_W3D_SCREEN(Xw, Yw, Zw + H, Xs_Sup, Zs_Sup)

                                ' The first vertex has no predecessor, so its projected points are
                                ' only stored in Xs_1/Zs_1 and Xs_3/Zs_3 for closing the outline
                                ' after the loop.
                                If Iv = 1 Then
                                    Xs_1 = Xs_Inf
                                    Zs_1 = Zs_Inf
                                    Xs_3 = Xs_Sup
                                    Zs_3 = Zs_Sup
                                Else
                                    Linea(SD, Pluma, Xs_2, Zs_2, Xs_Inf, Zs_Inf, "")
                                    Linea(SD, Pluma, Xs_4, Zs_4, Xs_Sup, Zs_Sup, "")

                                End If

                                Linea(SD, Pluma, Xs_Inf, Zs_Inf, Xs_Sup, Zs_Sup, "")
                                Xs_2 = Xs_Inf
                                Zs_2 = Zs_Inf
                                Xs_4 = Xs_Sup
                                Zs_4 = Zs_Sup

                            End With

                        Next

                        ' Closes the bottom and top polygons by joining the last vertex back to
                        ' the first.
                        Linea(SD, Pluma, Xs_2, Zs_2, Xs_1, Zs_1, "")
                        Linea(SD, Pluma, Xs_4, Zs_4, Xs_3, Zs_3, "")


                    End If
                End With

            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function
#End Region
#Region "Diagrams"
    ''' <summary>
    ''' Draws one node as a marker and/or its number. Returns False when neither is requested or the
    ''' node is off screen.
    ''' </summary>
    Public Function DibujarNudo(ByRef SD As Graphics,
                                Nudo As Integer,
                                Optional ByVal DibNudo As Boolean = True,
                                Optional ByVal EnumerarNudo As Boolean = False,
                                Optional ByRef PlumaNudo As Pen = Nothing,
                                Optional DibujarSoloUnPunto As Boolean = False,
                                Optional ByVal Rellenar As Boolean = False,
                                Optional Radio As Single = 0,
                                Optional EsImpresora As Boolean = False) As Boolean


        Try
            Dim EN As Boolean = EnumerarNudo

            ' When any node is selected, numbers are written only for selected nodes, so a
            ' selection narrows the numbering.
            If EN Then
                If Me.ColNudos.Hay_seleccion Then
                    If Not Me.ColNudos(Nudo).Selected Then
                        EN = False
                    End If
                End If

            End If

            If (Not DibNudo) And (Not EN) Then
                Return False
            End If

            If Not Nudo_EstaVisible(Nudo) Then Return False

            ' A Radio of 0 means the caller gave none, and it is derived from the session
            ' millimetre size for screen or printer.
            If Radio = 0 Then
                Radio = mm_a_SD(Me.Sesion.RadioAccion_mm, SD, EsImpresora)
            End If

            Dim Xs As Single, Zs As Single
            Call Me.VA.Tr_W2D_SCREEN(Me.ColNudos(Nudo).Xp, Me.ColNudos(Nudo).Zp, Xs, Zs)

            ' The single-point mode draws a tiny circle of radius 0.01 and skips both the marker
            ' and the number.
            If DibujarSoloUnPunto Then
                Circulo(SD, PlumaNudo, Xs, Zs, 0.01, False)
                Return True
            End If


            If DibNudo Then
                If Rellenar Then
                    ' Filling sets the shared brush _Brocha, so later fills that use _Brocha also
                    ' come out aquamarine.
                    _Brocha = Brushes.Aquamarine
                End If

                ' A circle is used unless mvarOrdL(2) or mvarOrdL(3) is set; then a square of side
                ' 2*Radio centred on the node is drawn.
                If Not (Me.mvarOrdL(2)) And Not (Me.mvarOrdL(3)) Then
                    Call Circulo(SD, PlumaNudo, Xs, Zs, Radio, Rellenar)     'Cuatro puntos de control.
                Else
                    Call RectanguloR(SD, PlumaNudo, Xs - Radio, Zs - Radio, 2 * Radio, 2 * Radio, Rellenar)     'Ocho puntos de control.
                End If


            End If

            If EN Then
                ' The number is placed right of the marker and four radii above it, so it does not
                ' overlap the symbol.
                Call Texto(SD, Me.Sesion.BrochaNumeracionNudos, Xs + Radio, Zs - Radio * 4, Format$(Nudo), "")
            End If

            Return True


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Formats one diagram value and either draws it on SD or, when SD is Nothing, appends a DXF
    ''' text entity to DatosDxf on layer "Valores". Any exception is swallowed without a message.
    ''' </summary>
    Private Sub DibDiagrama_PonValor(ByRef SD As Graphics, ByRef Brocha As Brush, Fuente As Font, VV As Double, ByRef DatosDxf As String)
        Try
            Dim s As String

            '/////////////////////
            '///// VALORES ///////
            '/////////////////////

            'Aquí tiene que ver, si es temperatura, ...etc
            Dim Fmt As String

            ' Displacement format is used for Fase 310 and for deformed shapes (309) when the
            ' current law is 0. Every other case uses the force format.
            Select Case Fase
                Case 310
                    Fmt = Me.Sesion.FmtDesplazamientos
                Case 309
                    'Deformadas. LeyAct {0 linea / 1 Area}
                    Select Case mvarLeyActual
                        Case 0
                            Fmt = Me.Sesion.FmtDesplazamientos
                        Case Else
                            Fmt = Me.Sesion.FmtEsfuerzos
                    End Select
                Case Else
                    Fmt = Me.Sesion.FmtEsfuerzos
            End Select

            ' Whole numbers are formatted with an empty format string, not Fmt. Example: 12.0
            ' skips the decimal format that 12.345 would get.
            If VV = Int(VV) Then
                s = Format$(VV, "")
            Else
                s = Format$(VV, Fmt)
            End If

            If SD Is Nothing Then
                ' The DXF text height defaults to "0.3" when none has been set, and that value
                ' stays in place for later DXF texts.
                If DXF.alturaTextoActual = "" Then
                    DXF.alturaTextoActual = "0.3"
                End If
                DatosDxf = DatosDxf & DXF.Texto(DXF.X, DXF.Y, DXF.Z, s, "", "Valores")
            Else
                Call Texto(SD, Brocha, Fuente, s, "")
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws the full scene for printing at a given scale and origin, then restores the on-screen
    ''' view. The view VA is cloned first and copied back at the end.
    ''' </summary>
    Public Function DibujarTodoImpresora(ByRef SD As Graphics,
                                         Escala As Double,
                                         CX_OR As Double, CZ_OR As Double,
                                         Blanco_Y_Negro As Boolean,
                                         GrosorBarras As Single,
                                         GrosorBarrasSel As Single,
                                         GrosorDiagrama As Integer,
                                         DibDiagrama As Boolean) As Boolean

        Try
            Dim VaCopia As __Vista

            Try
                'Almazeno la VA actual y le asigno como valores iniciales los de la impresión.
                VaCopia = Me.mvarVA.Clonar

                ' The print scale is inverted and then multiplied by 100. Example: Escala 50 gives
                ' 1/50 = 0.02, then 2, and the same value is used for both axes so the drawing is
                ' not distorted.
                Me.mvarVA.EscalaX = 1 / Escala
                ' The zero test catches only a scale so large that 1/Escala becomes zero. The
                ' original view is restored before returning False.
                If Me.mvarVA.EscalaX = 0 Then
                    MsgBox("La escala es indeterminada. (VA).")
                    Me.mvarVA = VaCopia.Clonar
                    Return False
                End If

                Me.mvarVA.EscalaX = Me.mvarVA.EscalaX * 100


                Me.mvarVA.EscalaZ = Me.mvarVA.EscalaX

                Me.mvarVA.XsOrigen = CX_OR
                Me.mvarVA.YsOrigen = CZ_OR

                Cursor.Current = Cursors.WaitCursor

                Dim GB As Single = GrosorBarras
                Dim GBsel As Single = GrosorBarrasSel
                Dim GDiag As Integer = GrosorDiagrama

                'Siempre se imprime con los ejes porque están en el marco y los nudos y los aoyos porque un poco.

                Call DibujarEjesReferencia(SD)

                ' Fase - 300 turns the phase into the law number DibujarDiagrama expects. Example:
                ' Fase 305 gives law 5, bending moments. The diagram is drawn before the bars so
                ' the bars appear on top.
                If DibDiagrama Then Call DibujarDiagrama(SD, Fase - 300, GDiag, , Blanco_Y_Negro)

                Cursor.Current = Cursors.WaitCursor

                ' The session bar thicknesses are saved, replaced with the print values for
                ' DibujarBarras, and put back right after. DibujarBarras reads them from Sesion
                ' rather than from arguments.
                Dim GBAct As Single = Sesion.GrosorBarras
                Dim GBselAct As Single = Sesion.GrosorBarrasSel

                'Paso la información actual de las variables de usuarios. Con esto lo indico aquí y no hay que pasarlo como argumento.
                Sesion.GrosorBarras = GB
                Sesion.GrosorBarrasSel = GBsel

                Call Me.DibujarBarras(SD, Blanco_Y_Negro, True)

                Sesion.GrosorBarras = GBAct
                Sesion.GrosorBarrasSel = GBselAct


                If Me.Sesion.DibujarCargas Then Call Me.DibujarCargas(SD)

                ' Nodes are drawn in printer mode so their radius is converted with printer
                ' resolution.
                Call Me.DibujarNudos(SD, , True)

                If Sesion.DibujarApoyos Then
                    ' The support symbol scale is set to 1 for printing and then set to 5
                    ' afterward, not to whatever value it had before.
                    CNudo.DibujoApoyo._EscalaDibujoApoyo = 1
                    Call DibujarApoyos(SD)
                    CNudo.DibujoApoyo._EscalaDibujoApoyo = 5
                End If

                If Me.Sesion.DibujarEjesGlobales Then
                    D_EJES_GLOBALES(SD, Me.mvarVA, Me.Sesion.PlumaEjesGlobales)
                End If

                If Me.Sesion.DibujarEjesLocales Then Call Me.DibujarEjesLocalesBarras(SD, Me.mvarVA.EscalaX)

                'Recupero las variables de vista.
                Me.mvarVA = VaCopia.Clonar

                Return True

            Catch ex As Exception
                MostrarError(ex, "")
            End Try       'Cierro Try de Reestablecer los valores anteriores.


        Finally
            ' The Finally resets the cursor on every exit path, including the early return for a
            ' bad scale.
            Cursor.Current = Cursors.Default

        End Try

    End Function
#End Region

    ''' <summary>
    ''' Draws the diagram of law Ley (1 axial, 2-3 shear, 4 torsion, 5-6 bending, 7-8 edge stresses,
    ''' 9 influence line, 10 deformed shape) for the bars chosen by OpcDib_DiagramaSelBarras. Output
    ''' goes to SD, or to DatosDxf when SD is Nothing.
    ''' </summary>
    Public Function DibujarDiagrama(ByRef SD As Graphics,
                                    ByRef Ley As Integer,
                                    Optional ByVal GrosorLinea As Integer = 1,
                                    Optional ByRef BarraProgreso As ToolStripProgressBar = Nothing,
                                    Optional ByVal BlancoYNegro As Boolean = False,
                                    Optional ByRef DatosDxf As String = "") As Boolean

        Try

            Dim IB As Integer
            Dim D_MAX As Boolean, D_MIN As Boolean

            '1 LEY N, 
            '2 Q13
            '3 Q12
            '4 MT 
            '5 MFxx
            '6 MFyy
            '7 N arista       
            '8 N arista
            '9 con fp

            '///Necesito:    Leyes.Count Para calcular el valor de las leyes.
            'Barras.Count y sus datos de leyes, Nponderaciones y demás.
            'Leyes.mvarValor. Será una matriz b, que contendrá todos los valores de una sección.
            'Conjunto_de_Secciones.
            '/////
            '
            '1   - 2 (nudos).
            '-3 - 4

            '////
            Dim s As String = ""
            Dim PlumaLey As Pen
            Dim ColorLey As Color

            ' ColorLey is a fresh local, so this branch runs. It fixes the colour and the label s
            ' per law, and returns False for a law number outside 1..10.
            If ColorLey = Nothing Then
                Select Case Ley
                    Case 1
                        s = "Axiles "
                        ColorLey = Me.Sesion.ColorLey_N

                    Case 2, 3
                        s = "Cortantes "
                        ColorLey = Me.Sesion.ColorLey_Q

                    Case 4
                        s = "Torsores "
                        ColorLey = Me.Sesion.ColorLey_T

                    Case 5, 6
                        s = "Flectores "
                        ColorLey = Me.Sesion.ColorLey_M

                    Case 9
                        s = "Línea de influencia "
                        ColorLey = Me.Sesion.ColorLey_LI

                    Case 10
                        s = "Deformada "
                        ColorLey = Me.Sesion.ColorLeyDeformada

                    ' Laws 7 and 8 reuse the deformed-shape colour and get no label text.
                    Case 7, 8
                        ColorLey = Me.Sesion.ColorLeyDeformada
                    Case Else
                        Return False
                End Select
            Else
                Select Case Ley
                        'Se puede dibujar.
                    Case 1 To 10
                    Case Else
                        Exit Try
                End Select
            End If

            ' Black-and-white output overrides every law colour.
            If BlancoYNegro Then
                ColorLey = Color.Black
            End If

            Cursor.Current = Cursors.WaitCursor


            ' DiagramaOpcMaxMin decides whether the maximum envelope, the minimum envelope or both
            ' are drawn for each bar.
            Call DiagramaOpcMaxMin(D_MAX, D_MIN)


            'Defino la pluma.
            PlumaLey = New Pen(ColorLey, CType(GrosorLinea, Single))

            ' Screen limits are set to ten times the clip area. For DXF output there is no clip
            ' area, so the limits are made effectively unbounded.
            If SD IsNot Nothing Then
                _LimiteXs = 10 * SD.ClipBounds.Width
                _LimiteZs = 10 * SD.ClipBounds.Height
            Else
                _LimiteXs = 999999999.0
                _LimiteZs = 999999999.0
            End If

            Dim TieneBarraProgreso As Boolean = False
            If Not (BarraProgreso Is Nothing) Then
                'Utilizo las 2 primeras celdas de la barra de progreso.
                BarraProgreso.Visible = True
                TieneBarraProgreso = True

                ' Progress runs from 0 to the bar count and is advanced with the bar index IB, so
                ' it tracks position in the collection, not the number of bars drawn.
                BarraProgreso.Maximum = Me.mvarColBarras.Count
            End If


            ' OpcDib_DiagramaSelBarras: 0 draws nothing, a positive value is the index of one bar,
            ' -1 draws the selected bars and -2 draws all bars. Other negative values draw
            ' nothing.
            Select Case Me.OpcDib_DiagramaSelBarras
                Case 0
                   'No dibuja Nada.
                Case Is > 0
                    'Dibuja una sola barra.
                    Call Draw_Diagram_Member(SD, Me.OpcDib_DiagramaSelBarras, PlumaLey, Ley, D_MAX, D_MIN, DatosDxf)

                'Dibujamos las seleccionadas. No hay comprobación de selección porque en el caso de lista es porque no hay seleccionadas, en tal caso hay que dibujarlas todas.
                Case -1
                    For IB = 1 To Me.mvarColBarras.Count
                        If Me.mvarColBarras(IB).Selected Then
                            Call Draw_Diagram_Member(SD, IB, PlumaLey, Ley, D_MAX, D_MIN, DatosDxf)
                            If TieneBarraProgreso Then
                                BarraProgreso.Value = IB
                            End If
                        End If
                    Next
                Case -2

                    For IB = 1 To Me.mvarColBarras.Count
                        Call Draw_Diagram_Member(SD, IB, PlumaLey, Ley, D_MAX, D_MIN, DatosDxf)
                        If TieneBarraProgreso Then
                            BarraProgreso.Value = IB
                        End If
                    Next
                Case Else
            End Select

            ' Diagram symbols are drawn last, only for Fase 301..306, and only on selected bars,
            ' so they sit on top of every diagram line.
            If Me.Sesion.DibujarSimboloDiagrama Then
                If Fase > 300 And Fase < 307 Then
                    If Me.mvarColBarras.Hay_seleccion Then
                        'Una vez dibujado todos los diagramas, dibujo los símbolos de estos.
                        For IB = 1 To Me.mvarColBarras.Count
                            If Me.mvarColBarras(IB).Selected Then
                                DibujarSimboloBarra(SD, IB, Me.mvarVA.EscalaX)
                            End If
                        Next
                    End If
                End If
            End If

            ' The progress bar is reset and hidden, so a later call starts from an empty bar.
            If TieneBarraProgreso Then
                BarraProgreso.Value = 0
                BarraProgreso.Visible = False
            End If

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <param name="Ib">Indica el diagrama a dibujar.</param>
    ''' <param name="Pluma">La pluma con la que dibujar las leyes.</param>
    Private Sub Draw_Diagram_Member(ByRef SD As Graphics, Ib As Integer, Pluma As Pen, Ley As Integer, DibujarMAX As Boolean, DibujarMIN As Boolean, ByRef DatosDxf As String)

        ' Influence lines (law 9) are drawn only for a selected bar, and only its maximum branch.
        ' With no selection nothing is drawn for law 9. Every other law draws the max and/or min
        ' envelope as flagged by the caller.
        Select Case Ley
            'Debemos establecer las cuatro posibilidades (Ley max. y min. Umbrales máximo y mínimo). Las normales, y que no son objeto de diseño, sólo tienen las máximas o mínimas.
            Case 9
                If Me.mvarColBarras.Hay_seleccion Then
                    If Me.mvarColBarras(Ib).Selected Then
                        'Sólo dibujará una.
                        Call Draw_Diag_Member(SD, Ib, Pluma, True, DatosDxf)
                    End If
                End If
                Return
            Case Else
                'Dibujo los MAX.
                If DibujarMAX Then Call Draw_Diag_Member(SD, Ib, Pluma, True, DatosDxf)
                If DibujarMIN Then Call Draw_Diag_Member(SD, Ib, Pluma, False, DatosDxf)
        End Select

    End Sub

End Class
