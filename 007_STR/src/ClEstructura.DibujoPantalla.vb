Imports SL.Dibujo.Transf
Imports SW.Util

Partial Public Class ClEstructura

#Region "Variables - Propiedades"


    'TIPO DE HIPOTESIS PARA EL QUE SE MUESTRAN LOS RESULTADOS. PUEDEN SER:
    '0= TODAS
    'N= PARA LA HIPOTESIS Nº N
    'CN= PARA LA COMBINACION Nº N

    'Numero de puntos para el dibujo de diagramas

    'Propienedad que guarda la direccion de la deformada a dibujar- se usa cuando se dibuja una deformada de una fase


    'varaiables para dibujar diagramas




#End Region

#Region "Subrutinas de dibujo de apoyos y zapatas"

    '@ DESCRIPCION : Dibuja en 3D los simbolos de las restricciones
    '@ PARAMETROS  :
    '@ RETURNS     :
    '@ PROYECTO    :
    '@ MODIFICACIONES:

    Public Function DibujarApoyos(ByRef SD As System.Drawing.Graphics) As Boolean

        Dim OnlySelected As Boolean
        Try
            ' When the session option is off, only selected nodes get a support symbol.
            If Not (Me.Sesion.DibujarApoyos) Then
                OnlySelected = True
            End If
            With Me.ColNudos
                For I = 1 To .Count
                    Dim PintarNudo As Boolean = False
                    If OnlySelected Then
                        If Me.ColNudos(I).Selected Then
                            PintarNudo = True
                        End If
                    Else
                        PintarNudo = True
                    End If
                    If PintarNudo Then
                        ' Nodes with a footing are skipped while footings are drawn, because
                        ' DibujarTodo draws those through DibujarZapatas.
                        If Sesion.DibujarZapatas Then
                            If TieneZapata(I) Then
                                Continue For
                            End If
                        End If
                        DibujarApoyo(SD, Me.Sesion.PlumaApoyos, I)
                    End If
                Next
            End With
            ' On any exception the error is shown and the function returns the default False.
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    Public Sub DibujarApoyo(ByRef SD As System.Drawing.Graphics, Pluma As System.Drawing.Pen, Nudo As Integer)

        Dim xx, yy As Single
        Dim stype As Integer
        Try

            If Not Nudo_EstaVisible(Nudo) Then Exit Sub
            'ALTURA DE LOS SIMBOLOS
            Dim k As Double = 0.1
            Dim k2 As Double = 2 * k
            Dim k3 As Double = 3 * k
            Dim k4 As Double = 4 * k

            'SE GENERA EL BLOQUE PARA CADA TIPO DE APOYO EN X-Z SI TIENE Apoyo
            stype = Me.ColNudos.Item(Nudo).GET_FIX_SUP
            ' A code of 0 means the node has no support of this kind.
            If stype <> 0 Then
                ' Only Xp and Zp are projected, so symbols are placed in the X-Z plane.
                VA.Tr_W2D_SCREEN(Me.ColNudos.Item(Nudo).Xp, Me.ColNudos.Item(Nudo).Zp, xx, yy)

                Select Case stype
                    Case 3 'Apoyo normal sin resortes
                        CNudo.DibujoApoyo.DIB_APOYO_VERTIC(SD, Pluma, xx, yy)
                    Case 4   '; /* VINCULO VERTICAL  EN X-Z*/
                        CNudo.DibujoApoyo.DIB_APOYO_HORIZ(SD, Pluma, xx, yy, True)
                    Case 7   '; /* VINCULO HORIZONTAL EN X-Z*/
                        CNudo.DibujoApoyo.DIB_APOYO_HORIZ(SD, Pluma, xx, yy, False)

                    Case 59 '; /*EMPOTRA VERT*/
                        CNudo.DibujoApoyo.EmpotramientoVertical(SD, Pluma, xx, yy)

                    Case 60 '; /*EMPOTRA HORIZ +X*/
                        CNudo.DibujoApoyo.DIB_EMPOTRA_HORIZ(SD, Pluma, xx, yy, True)
                    Case 63  '; /*EMPOTRA HORIZ -X*/
                        CNudo.DibujoApoyo.DIB_EMPOTRA_HORIZ(SD, Pluma, xx, yy, False)
                    Case Else
                        CNudo.DibujoApoyo.DRAW_3dSupport(SD, Pluma, xx, yy)
                End Select
            End If

            'RESORTES DE TRASLACION
            stype = Me.ColNudos.Item(Nudo).GET_TYPE_SUPPORT(Me, 1)
            If stype <> 0 Then
                VA.Tr_W2D_SCREEN(Me.ColNudos.Item(Nudo).Xp, Me.ColNudos.Item(Nudo).Zp, xx, yy)
                'CIRCUNFERENCIA BASE DE LOS SIMBOLOS
                Select Case stype
                    Case 1
                    Case 4
                    Case Else
                        ' Only codes 1 and 4 keep their own value here; every other nonzero code
                        ' becomes 100, so the cases below draw the generic 3D support for it.
                        stype = 100
                End Select
                Select Case stype
                    Case 1, 5, 17, 21
                        CNudo.DibujoApoyo.DRAW_HORIZ_SPRING(SD, Pluma, xx, yy)
                End Select
                Select Case stype
                    Case 4, 5, 20, 21
                        CNudo.DibujoApoyo.DRAW_VERT_SPRING(SD, Pluma, xx, yy)
                End Select
                Select Case stype
                    Case 16, 17, 20, 21
                        CNudo.DibujoApoyo.DRAW_ROT_SPRING(SD, Pluma, xx, yy)
                    Case 100
                        CNudo.DibujoApoyo.DRAW_3dSupport(SD, Pluma, xx, yy)
                End Select
            End If

            'RESTRINGIDAS DE TRASLACION
            stype = Me.ColNudos.Item(Nudo).GET_TYPE_SUPPORT(Me, 2)
            If stype <> 0 Then
                VA.Tr_W2D_SCREEN(Me.ColNudos.Item(Nudo).Xp, Me.ColNudos.Item(Nudo).Zp, xx, yy)

                'CIRCUNFERENCIA BASE DE LOS SIMBOLOS
                If stype = 0 Then
                Else
                    ' Every nonzero code is turned into 100, so the cases below reduce to the
                    ' generic 3D support symbol.
                    stype = 100
                End If
                Select Case stype
                    Case 1, 5, 17, 21
                        CNudo.DibujoApoyo.DRAW_HORIZ_disp(SD, Pluma, xx, yy)
                End Select
                Select Case stype
                    Case 4, 5, 20, 21
                        CNudo.DibujoApoyo.DRAW_VERT_DISP(SD, Pluma, xx, yy)
                End Select
                Select Case stype
                    Case 16, 17, 20, 21
                        CNudo.DibujoApoyo.DRAW_ROT_DISP(SD, Pluma, xx, yy)
                    Case 100
                        CNudo.DibujoApoyo.DRAW_3dSupport(SD, Pluma, xx, yy)
                End Select
            End If

        Catch ex As Exception
        End Try


    End Sub


#End Region

#Region "SubRutinas de dibujo de ejes de barras"

    '@ DESCRIPCION : Dibuja los simbolos de carga en la memoria grafica
    '@ PARAMETROS  :
    '@ RETURNS     :
    '@ PROYECTO    :
    '@ MODIFICACIONES:

    Function DibujarSimboloBarra(ByRef SD As System.Drawing.Graphics, Ib As Integer, Escala As Double) As Boolean

        Try
            ' Only phases 301 to 306 have a bar symbol; any other phase leaves with False.
            Dim FASE As Integer = ModGlobal.Fase - 300
            Select Case FASE
                Case 1 To 6
                Case Else
                    Exit Function
            End Select

            Dim NN, NP As Integer
            Dim L As Double
            Dim SBET, CBET As Double
            Dim xx, ys As Single
            Dim Xi, Yi As Single
            Dim xi1, yi1 As Single

            Dim sy, xsp, yp, zsp, xsy, ysp As Double
            Dim xxp, yyp, xxy As Double
            Dim dxs, dys, xsy1, ysp1, escf As Double

            NN = Me.ColBarras.Item(Ib).NNeg
            NP = Me.ColBarras.Item(Ib).NPos
            L = Me.ColBarras.Item(Ib).L


            ' Sine and cosine of the bar in the X-Z plane; L must be nonzero.
            SBET = (Me.ColNudos.Item(NP).Zp - Me.ColNudos.Item(NN).Zp) / L
            CBET = (Me.ColNudos.Item(NP).Xp - Me.ColNudos.Item(NN).Xp) / L

            ''PASSERA LA TOMA DE N.PR EN FUNCION DE LA VISIBILIDAD
            VA.Tr_W2D_SCREEN(Me.ColNudos.Item(NN).Xp + L / 2 * CBET, Me.ColNudos.Item(NN).Zp + L / 2 * SBET, xx, ys)
            ' A zero scale falls back to 62.5, giving sy = 5.5115, alto = 18.75, largo = 50 and
            ' circle radius 1.875.
            If Escala = 0 Then Escala = 62.5
            sy = 0.08818342151675485 * Escala
            xsy = xx + sy * CBET
            ysp = ys + sy * SBET

            Dim pluma As System.Drawing.Pen = Sesion.PlumaSimboloDiagrama
            Dim alto = 0.3 * Escala '0.3
            Dim largo = 0.8 * Escala

            ' IX is 3 for phases 1, 3, 4 and 5 and 2 for phases 2 and 6; the earlier exit means no
            ' other phase reaches here.
            Dim IX As Integer
            Select Case FASE
                Case 1, 3, 4, 5
                    IX = 3
                Case 2, 6
                    IX = 2
                Case Else
            End Select

            With Me.mvarColBarras.Item(Ib)
                xsp = .PTrans(alto, 7, IX)        'XP DEL NUDO POSITIVO CON RESPECTO A LA BARRA
                yp = .PTrans(alto, 8, IX)        'YP DEL NUDO POSITIVO CON RESPECTO A LA BARRA
                zsp = .PTrans(alto, 9, IX)        'XY DEL PUNTO REAL
            End With

            ' The second point is the first scaled by largo / alto, that is by 8/3.
            xxp = xsp * largo / alto
            yyp = yp * largo / alto
            xxy = zsp * largo / alto

            'PASAR PUNTOS A POSCICION DE DATOS------------------------
            VA.Tr_W3D_W2D(xsp, yp, zsp, Xi, Yi)
            VA.Tr_W3D_W2D(xxp, yyp, xxy, xi1, yi1)

            Dibujo.Linea(SD, pluma, xx + Xi, ys + Yi, xx + xi1, ys + yi1, "")        'DE PUNTO A PUNTO
            Dibujo.Linea(SD, pluma, xsy + xi1, ysp + yi1, "")                       'ORTH A PUNTO
            Dibujo.Linea(SD, pluma, xsy + Xi, ysp + Yi, "")                        'ORTH A PUNTO
            Dibujo.Linea(SD, pluma, xx + Xi, ys + Yi, "")                            'PUNTO 1 A 4

            dxs = xsy - xx
            dys = ysp - ys

            ' Centre of the four corners drawn above, used as the base for the phase 1 and phase 4
            ' ticks.
            xsy1 = (xx + dxs / 2 + Xi) + (xi1 - Xi) / 2
            ysp1 = (ys + dys / 2 + Yi) + (yi1 - Yi) / 2

            Select Case FASE
                Case 1
                    ' Ticks run from one to four offsets out from the centre; circles sit at 0.9
                    ' and 0.7 of that length.
                    escf = 4

                    Dibujo.Linea(SD, pluma, xsy1 + dxs, ysp1 + dys, xsy1 + dxs * escf, ysp1 + dys * escf, "")
                    Dibujo.Circulo(SD, pluma, xsy1 + dxs * escf * 0.9, ysp1 + dys * escf * 0.9, 0.03 * Escala, False)

                    Dibujo.Linea(SD, pluma, xsy1 - dxs, ysp1 - dys, xsy1 - dxs * escf, ysp1 - dys * escf, "")
                    Dibujo.Circulo(SD, pluma, xsy1 - dxs * escf * 0.9, ysp1 - dys * escf * 0.9, 0.03 * Escala, False)
                Case 2, 3
                    Dibujo.Linea(SD, pluma, xx + Xi - dxs, ys + Yi - dys, xx + xi1 - dxs, ys + yi1 - dys, "")        'DE PUNTO A PUNTO
                    Dibujo.Circulo(SD, pluma, xx + Xi * 1.1 - dxs, ys + Yi * 1.1 - dys, 0.03 * Escala, False)

                    Dibujo.Linea(SD, pluma, xsy + Xi + dxs, ysp + Yi + dys, xsy + xi1 + dxs, ysp + yi1 + dys, "")        'DE PUNTO A PUNTO
                    Dibujo.Circulo(SD, pluma, xsy + xi1 * 0.9 + dxs, ysp + yi1 * 0.9 + dys, 0.03 * Escala, False)
                Case 4
                    escf = 4

                    Dibujo.Linea(SD, pluma, xsy1 + dxs, ysp1 + dys, xsy1 + dxs * escf, ysp1 + dys * escf, "")
                    Dibujo.Circulo(SD, pluma, xsy1 + dxs * escf * 0.9, ysp1 + dys * escf * 0.9, 0.03 * Escala, False)
                    Dibujo.Circulo(SD, pluma, xsy1 + dxs * escf * 0.7, ysp1 + dys * escf * 0.7, 0.03 * Escala, False)

                    Dibujo.Linea(SD, pluma, xsy1 - dxs, ysp1 - dys, xsy1 - dxs * escf, ysp1 - dys * escf, "")
                    Dibujo.Circulo(SD, pluma, xsy1 - dxs * escf * 0.9, ysp1 - dys * escf * 0.9, 0.03 * Escala, False)
                    Dibujo.Circulo(SD, pluma, xsy1 - dxs * escf * 0.7, ysp1 - dys * escf * 0.7, 0.03 * Escala, False)
                Case 5, 6
                    Dibujo.Linea(SD, pluma, xx + Xi - dxs, ys + Yi - dys, xx + Xi + (xi1 - Xi) / 3 - dxs * 2, ys + Yi + (yi1 - Yi) / 3 - dys * 2, "")        'DE PUNTO A PUNTO
                    Dibujo.Linea(SD, pluma, xx + Xi + (xi1 - Xi) * 2 / 3 - dxs * 2, ys + Yi + (yi1 - Yi) * 2 / 3 - dys * 2, "")        'DE PUNTO A PUNTO
                    Dibujo.Linea(SD, pluma, xx + xi1 - dxs, ys + yi1 - dys, "")        'DE PUNTO A PUNTO
                    Dibujo.Circulo(SD, pluma, xx + Xi * 1.1 - dxs, ys + Yi * 1.1 - dys, 0.03 * Escala, False)

                    Dibujo.Linea(SD, pluma, xsy + Xi + dxs, ysp + Yi + dys, xsy + Xi + (xi1 - Xi) / 3 + dxs * 2, ysp + Yi + (yi1 - Yi) / 3 + dys * 2, "")        'DE PUNTO A PUNTO
                    Dibujo.Linea(SD, pluma, xsy + Xi + (xi1 - Xi) * 2 / 3 + dxs * 2, ysp + Yi + (yi1 - Yi) * 2 / 3 + dys * 2, "")        'DE PUNTO A PUNTO
                    Dibujo.Linea(SD, pluma, xsy + xi1 + dxs, ysp + yi1 + dys, "")        'DE PUNTO A PUNTO
                    Dibujo.Circulo(SD, pluma, xsy + Xi * 1.1 + dxs, ysp + Yi * 1.1 + dys, 0.03 * Escala, False)

            End Select

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    Function DibujarEjesLocalesBarras(ByRef SD As System.Drawing.Graphics, Escala As Double) As Boolean

        Try
            For I As Integer = 1 To Me.ColBarras.Count
                DibujarEjesLocalesBarra(SD, I, Escala)
            Next
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

#End Region

#Region "SubRutinas de dibujo de diagramas"


    'SE ENTIENDE QUE EN LA VARIABLE VA ESTA LA VISTA Y LAS VARIABLES xMin (limite inferior)xMax (limite superior)zMin,zMax,yMin,YMax
    'SE ENTIENDE QUE TAMBIEN LAS VARIABLES "Xp" Y "Zp" poempiedad de las barras y de los nudos
    'SE ENTIENDE TAMBIEN LA FUNCION "PTrans" de las barras que devuelve la longitud a la que esta un PT
    'SE ENTIENDE TAMBIEN QUE LA VARIABLE sSerie hace referencia a la serie que se esta estudiando esfuerzos Max o minimos
    'SE ENTIENDE TAMBIEN LA VARIABLE F1 Que es el factor de conversion
    'SE ENTIENDE TAMBIEN QUE SE DEBE DES GENERAR EL NOMBRE DEL ENCABEZADO DEL DIAGRAMA
    'SE ENTIENDE TAMBIEN QUE PARA GENERAR EL NOMBRE SE CREA ANTES SUS RESPECTIVOS BLOQUES
    'SE ENTIENDE QUE XX, YY conteniene los puntos de cada nudo en coordenadas de pantalla

    Private Sub Draw_Diag_Member(ByRef SD As System.Drawing.Graphics, Ib As Integer, Pluma As System.Drawing.Pen, Max As Boolean, ByRef DatosDXF As String)

        Dim B As CBarra
        Dim XPB, YPB, ZPB, XPE, YPE, ZPE, ANX As Double
        Dim Ls As Double
        Dim yp, zp As Single
        Dim ni As Integer
        Dim NC As Integer
        Dim NVAR As Integer
        Dim XPM, YPM, ZMM, ZPM As Double
        Dim xx, zz As Single
        Dim ZZZ As Double
        Dim zmax, zmin, xmax, xmin As Double
        Dim zzmax, zzmin As Double
        Dim p_i, p_s As Integer
        ' Sentinels of plus and minus 1E16 so the first sample always replaces both.
        Dim valor_max As Double = -10000000000000000.0#
        Dim Valor_min As Double = 10000000000000000.0#

        Dim Esf(3) As Double

        B = Me.mvarColBarras(Ib)

        If Not (Barra_EstaVisible(Ib)) Then Exit Sub

        Dim Fa As Font = New Font("SansSerif", 8, FontStyle.Regular)

        With Me.mvarColNudos.Item(B.NNeg)
            .DimeCoordenadas(XPB, YPB, ZPB, 0, 0)

        End With

        With Me.mvarColNudos.Item(B.NPos)
            .DimeCoordenadas(XPE, YPE, ZPE, 0, 0)
        End With

        Ls = B.L
        B = Nothing

        If ModGlobal.Fase <> 310 Then

            If SD Is Nothing Then
                EVROLIN.Dibujo.DXF.PUNTO(XPB, YPB, ZPB)
            Else
                mvarVA.Tr_W3D_SCREEN(XPB, YPB, ZPB, yp, zp)
            End If
        End If
        p_i = Me.mvarNPI
        p_s = OpcDib_DiagramaValoresPuntos

        Dim incr As Integer
        ' p_s is how many values get labels. With 1 the label goes at the midpoint; otherwise
        ' labels go every incr points from 0. Example: p_i = 10, p_s = 3 gives incr = 5 and labels
        ' at points 0, 5 and 10.
        Select Case p_s
            Case 1
                ni = p_i / 2
            Case Else
                ni = 0
                incr = p_i / (p_s - 1)
        End Select
        ' In phase 310 NVAR indexes Esf, so it must lie in 0..3; only Esf(1) to Esf(3) are ever
        ' filled.
        If ModGlobal.Fase = 310 Then NVAR = Me.mvarLeyDeformadaDireccion

        'SE VAN RECORRIENDO LOS X,Y,Z PARA CADA UNO DE LOS PUNTOS
        For I = 0 To p_i
            ' The loop takes p_i + 1 samples so both member ends are included. Example: Ls = 5,
            ' p_i = 10 gives a step of 0.5.
            ANX = I * Ls / p_i

            If Max Then
                If Me.LEY_XMAX Then Esf(1) = Me.VECT_XMAX(Ib, I)
                If Me.LEY_YMAX Then
                    Esf(2) = Me.VECT_YMAX(Ib, I)
                    NC = 3
                End If
                ' Set after the Y branch, so when both the Y and Z laws are on the Z law decides
                ' NC and the axis used below.
                If Me.LEY_ZMAX Then
                    Esf(3) = Me.VECT_ZMAX(Ib, I)
                    NC = 1
                End If
            Else
                If Me.LEY_XMIN Then Esf(1) = Me.VECT_XMIN(Ib, I)
                If Me.LEY_YMIN Then
                    Esf(2) = Me.VECT_YMIN(Ib, I)
                    NC = 4
                End If
                If Me.LEY_ZMIN Then
                    Esf(3) = Me.VECT_ZMIN(Ib, I)
                    NC = 2
                End If
            End If
            zzmin = Esf(1) * OpcDib_DiagramaFactor
            zzmax = Esf(2) * OpcDib_DiagramaFactor
            ZZZ = Esf(3) * OpcDib_DiagramaFactor

            '  'EJECUTA PARA CADA UNA DE LAS BARRAS HAY QUE PONER F
            Select Case ModGlobal.Fase
                Case 310
                    B = Me.mvarColBarras(Ib)
                    ZPM = Esf(NVAR)

                    ' In phase 310 the three scaled values are added straight onto global X, Y and
                    ' Z, so the point is the deformed position rather than an offset along one
                    ' local axis.
                    XPM = XPB + B.PTrans(ANX, 1, 7) + zzmin
                    YPM = YPB + B.PTrans(ANX, 1, 8) + zzmax
                    ZMM = ZPB + B.PTrans(ANX, 1, 9) + ZZZ

                Case Else
                    'VERIRICAR BIEN ESTOS SIGNOS
                    Select Case NC
                        Case 1, 2
                            '; /* ESFUERZO EN DIRECCION "x" LOCAL (MTS) */
                            ZPM = Esf(3)
                            B = Me.mvarColBarras(Ib)
                            XPM = XPB + B.PTrans(ANX, 1, 7) + B.PTrans(ZZZ, 7, 3)
                            YPM = YPB + B.PTrans(ANX, 1, 8) + B.PTrans(ZZZ, 8, 3)
                            ZMM = ZPB + B.PTrans(ANX, 1, 9) + B.PTrans(ZZZ, 9, 3)

                        Case 3, 4
                            '; /* ESFUERZO EN DIRECCION "y" LOCAL (MTS) */
                            ZPM = Esf(2)
                            ' The Y-direction ordinate is sign-flipped before being sent along
                            ' local axis 2; Z-direction values go along axis 3 unchanged.
                            zzmax = -zzmax
                            B = Me.mvarColBarras(Ib)
                            XPM = XPB + B.PTrans(ANX, 1, 7) + B.PTrans(zzmax, 7, 2)
                            YPM = YPB + B.PTrans(ANX, 1, 8) + B.PTrans(zzmax, 8, 2)
                            ZMM = ZPB + B.PTrans(ANX, 1, 9) + B.PTrans(zzmax, 9, 2)
                    End Select
            End Select
            B = Nothing
            ' With no Graphics the diagram goes to drawing-exchange text accumulated in DatosDXF
            ' instead of the screen.
            If SD Is Nothing Then
                If ModGlobal.Fase = 310 And I = 0 Then
                    EVROLIN.Dibujo.DXF.PUNTO(XPM, YPM, ZMM)
                Else
                    DatosDXF = DatosDXF & EVROLIN.Dibujo.DXF.Linea(XPM, YPM, ZMM, "Diagrama")

                End If
            Else


                mvarVA.Tr_W3D_SCREEN(XPM, YPM, ZMM, yp, zp)

                ' The first screen point is joined back to the start node so the diagram closes
                ' onto the member axis; phase 310 draws only a zero-length line there because the
                ' deformed shape does not start on the axis.
                If I = 0 Then
                    If ModGlobal.Fase = 310 Then
                        Dibujo.Linea(SD, Pluma, yp, zp, yp, zp, "")
                    Else
                        Dim xxx, yyy As Single
                        mvarVA.Tr_W3D_SCREEN(XPB, YPB, ZPB, xxx, yyy)
                        Dibujo.Linea(SD, Pluma, xxx, yyy, yp, zp, "")
                    End If
                Else
                    ' Only the new end point is tested against the limits; xx and zz still hold
                    ' the previous point from the last pass.
                    If EstaDentroLimites(yp, zp) Then

                        Dibujo.Linea(SD, Pluma, xx, zz, yp, zp, "")

                    End If
                End If
            End If


            If ZPM > valor_max Then
                valor_max = ZPM
                xmax = yp
                zmax = zp
            End If

            If ZPM < Valor_min Then
                Valor_min = ZPM
                xmin = yp
                zmin = zp
            End If

            If Me.OpcDib_DiagramaValores = True Then
                If I = ni Then
                    DibDiagrama_PonValor(SD, Pluma.Brush, Fa, ZPM, DatosDXF)
                    ni = ni + incr
                End If
            End If

            xx = yp
            zz = zp

        Next


        ' Closes the diagram from its last point back to the end node, except for phase 310.
        If ModGlobal.Fase <> 310 Then
            If SD Is Nothing Then
                DatosDXF = DatosDXF & EVROLIN.Dibujo.DXF.Linea(XPE, YPE, ZPE, "Diagrama")
            Else
                mvarVA.Tr_W3D_SCREEN(XPE, YPE, ZPE, yp, zp)
                Dibujo.Linea(SD, Pluma, xx, zz, yp, zp, "")
            End If
        End If

        'SE SACAN SUS VALORES MAXIMO Y MINIMO
        If Me.OpcDib_DiagramaValoresMaximos = True Then
            ' A maximum of exactly zero gets no arrow or label.
            If valor_max <> 0 Then
                Dibujo.Flecha(SD, Pluma, xmax, zmax - 0.1, xmax, zmax, 0.2)
                Dibujo.Y = zmax - 0.55
                DibDiagrama_PonValor(SD, Pluma.Brush, Fa, valor_max, DatosDXF)
            End If
        End If
        '    'SE SACAN SUS VALORES MAXIMO Y MINIMO
        If Me.OpcDib_DiagramaValoresMinimos = True Then
            If Valor_min <> 0 Then
                Dibujo.Flecha(SD, Pluma, xmin, zmin + 0.1, xmin, zmin, 0.2)
                Dibujo.Y = zmin + 0.25
                DibDiagrama_PonValor(SD, Pluma.Brush, Fa, Valor_min, DatosDXF)
            End If
        End If

        Fa.Dispose()

    End Sub


#End Region

#Region "FUNCIONES - vista 3D"


    'CAlcula la vista axonomética
    'Desde - Cargando estructura, deformadas. calculando 
    Public Function CalculaVistaAxonometrica() As EVROLIN.Dibujo.__Vista

        Return Nothing
    End Function


#End Region


#Region "SubRutinas de Dibujo en Pantalla y memoria"

    '@ DESCRIPCION : Dibuja todos los elementos de la estructura en la memoria grafica
    '@ PARAMETROS  :
    '@ RETURNS     :
    '@ PROYECTO    :
    '@ MODIFICACIONES:

    Public Function DibujarTodo(ByRef Pict As System.Windows.Forms.PictureBox, Optional DibujarDiagrama As Boolean = False, Optional ByRef BarraProgreso As System.Windows.Forms.ToolStripProgressBar = Nothing) As Boolean

        Try
            'ACTIVAR BARRA DE STATUS DE PROGRESO
            If BarraProgreso IsNot Nothing Then BarraProgreso.Visible = True
            'CARGAR LAS VARIABLES DE CALCULO DE DIMENSIONES DE LOS ELEMENTOS
            Dim DrawArea As System.Drawing.Graphics = Nothing
            'CREA LA IMAGEN
            mvarImagen = New Bitmap(Pict.ClientRectangle.Width, Pict.ClientRectangle.Height)

            DrawArea = System.Drawing.Graphics.FromImage(mvarImagen)

            ' No status label is passed, so this pass does not change any status text.
            DibujarTodo(DrawArea, Nothing, False)
            ' The influence line needs no calculated load cases.
            If Me.EstaCalculada Or ModGlobal.Fase = FaseSTR.Fase309_LineaInfluencia Then

                'SI TIENE LA OPCION QUIERE DIBUJAR UN DIAGRAMA
                If DibujarDiagrama AndAlso (ModGlobal.Fase > 300 And ModGlobal.Fase < 312 And ModGlobal.Fase <> 311) Then
                    ' A hypothesis number above zero is needed except in phase 309.
                    If Me.HipotesisActualNumero > 0 Or ModGlobal.Fase = FaseSTR.Fase309_LineaInfluencia Then
                        ' The factor scales every ordinate, so with zero there is nothing to draw.
                        If Me.OpcDib_DiagramaFactor <> 0 Then
                            Me.DibujarDiagrama(DrawArea, ModGlobal.Fase - 300, 1, BarraProgreso, False, "")
                        End If
                    End If
                End If
            End If

            DrawArea.Dispose()

            'DESACTIVAR BARRA DE STATUS
            If BarraProgreso IsNot Nothing Then BarraProgreso.Visible = False
            'REGENERA LA PICTUREBOX con la imagen actual
            Pict.Invalidate()
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try


    End Function

    '@ DESCRIPCION : Dibuja todos los elementos de la estructura en la memoria grafica
    '@ PARAMETROS  :
    '@ RETURNS     :
    '@ PROYECTO    :
    '@ MODIFICACIONES:

    Public Function DibujarTodo(ByRef SD As System.Drawing.Graphics, Optional ByRef LInfo As System.Windows.Forms.ToolStripStatusLabel = Nothing, Optional EsImpresora As Boolean = False) As Boolean

        Try
            ' Reset at the start of every redraw.
            cancelarDibujo = False
            Dim StringBarraDibujoEstado As String = ""
            Dim CambiarBarraEstado As Boolean

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' The label's current text is kept so it can be put back when drawing ends.
            If LInfo Is Nothing Then
            Else
                CambiarBarraEstado = True
                StringBarraDibujoEstado = LInfo.Text
                LInfo.Text = "Dibujando.."
            End If
            'LIMPIA LA MEMORIA GRAFICA
            SD.Clear(Sesion.ColorFondo)

            'DIBUJAR REJILLA
            If CambiarBarraEstado Then LInfo.Text = "Dibujando malla"
            ModDibujo.D_GRID(Me, SD)

            'DIBUJA EJES DE REFERENCIA
            If CambiarBarraEstado Then LInfo.Text = "Dibujando ejes"
            DibujarEjesReferencia(SD)

            'DIBUJA LOS NUDOS
            If CambiarBarraEstado Then LInfo.Text = "Dibujando nudos"

            DibujarNudos(SD, EsImpresora, False)

            'DIBUJA LOS NUDOS SELECCIONADOS
            DibujarNudosSeleccionados(SD, EsImpresora)

            'DIBUJA LAS BARRAS
            If CambiarBarraEstado Then LInfo.Text = "Dibujando barras"
            DibujarBarras(SD, False, EsImpresora)
            'DIBUJA LAS BARRAS
            DibujarBarrasSeleccion(SD, EsImpresora)

            'DIBUJA LOS APOYOS
            If Me.Sesion.DibujarApoyos Then
                If CambiarBarraEstado Then LInfo.Text = "Dibujando apoyos"
                DibujarApoyos(SD)
            End If

            'DIBUJA LAS ZAPATAS
            If Me.Sesion.DibujarZapatas Then
                If CambiarBarraEstado Then LInfo.Text = "Dibujando apoyos"
                DibujarZapatas(SD, Sesion.DibujarZapatasPorTipos, Nothing, False)
            End If

            'ejes globales
            If Me.Sesion.DibujarEjesGlobales Then
                ModDibujo.D_EJES_GLOBALES(SD, Me.mvarVA, Me.Sesion.PlumaEjesGlobales)
            End If

            'DIBUJA EJES LOCALES DE LAS BARRAS
            If Me.Sesion.DibujarEjesLocales Then
                If CambiarBarraEstado Then LInfo.Text = "Dibujando ejes locales"
                DibujarEjesLocalesBarras(SD, Me.mvarVA.EscalaX)
            End If

            'DIBUJA LAS CARGAS
            If Me.Sesion.DibujarCargas Then
                ' Loads are drawn only when results are shown for all hypotheses, type 0.
                If Me.mvarHipotesisActualTipo = 0 Then
                    If CambiarBarraEstado Then LInfo.Text = "Dibujando cargas"
                    DibujarCargas(SD)
                End If
            End If
            ' Restored only on the normal path; after an exception the label keeps its last
            ' progress text.
            If CambiarBarraEstado Then LInfo.Text = StringBarraDibujoEstado

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            ' The cursor goes back to the default even when drawing fails.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Function


#End Region

End Class
