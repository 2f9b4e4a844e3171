' Draws the loads of the current load hypothesis onto a Graphics surface, changes the zoom of the
' active view, redistributes bar moments and deletes the loads on the current selection.
' DibujarCargas walks the nodal and bar loads of the state numbered mvarHipotesisActualNumero and
' sends each bar load by type to DibujarCargaPuntualBarra, DibujarCargaRepartidaBarra or
' DibujarCargaTempBarra. Those methods locate points along a bar from its NNeg node using the
' bar's C1, C2, S1 and S2 factors, offset them with the bar's PTrans, and project them through the
' view before drawing. The zoom methods copy the current view into the saved view before they
' change its origin or scale, and ZoomTodo finds a bounding box and hands it to ZoomVentana. Each
' method catches its own exceptions, shows them through MostrarError and then returns its default
' False or 0.
Option Strict Off
Option Explicit On

Imports SL.Dibujo


Partial Public Class ClEstructura

    ''' <summary>
    ''' Returns True only when it actually draws, that is when the hypothesis type is 0 and its
    ''' number is nonzero; in every other case it draws nothing and returns False.
    ''' </summary>
    Public Function DibujarCargas(ByRef SD As Graphics) As Boolean
        Try
            Dim Brocha As Brush = Brushes.Black
            Dim j As Integer

            Dim P1 As Double
            Dim P2 As Double
            Dim R1 As Double
            Dim R2 As Double
            Dim S1 As Double
            Dim S2 As Double
            Dim ValorCarga As Double

            ' When the only-selection option is on but no node or bar is selected, the option is
            ' dropped so that all loads are drawn instead of none.
            Dim SoloSeleccion As Boolean = OpcDib_CargasSoloSeleccion
            If SoloSeleccion Then
                If mvarColNudos.Hay_seleccion = False And mvarColBarras.Hay_seleccion = False Then SoloSeleccion = False
            End If

            If mvarHipotesisActualTipo = 0 Then
                If mvarHipotesisActualNumero <> 0 Then

                    ' Arrow length in world units is the load times ScaleP1 divided by 10, so a
                    ' load of 20 with ScaleP1 of 5 gives an arrow 10 units long.
                    P1 = Sesion.DibujarCargasEscalaP1 / 10
                    P2 = Sesion.DibujarCargasEscalaP2

                    R1 = Sesion.DibujarCargasEscalaR1
                    R2 = Sesion.DibujarCargasEscalaR2

                    S1 = Sesion.DibujarCargasEscalaS1
                    S2 = Sesion.DibujarCargasEscalaS2

                    '         DIBUJAR CARGAS PUNTUALES EN NUDOS====================================================
                    Dim EsXs As Single = 0.1 * mvarVA.EscalaX * P2
                    ' The EsXs computed just above is 0.1 times the view X scale times ScaleP2,
                    ' and it is passed unchanged to every Draw_P call for the nodal loads.
                    For Each C As CCargaNudo In mvarColEstados.Item(mvarHipotesisActualNumero).ColCargasNudo
                        With C
                            ValorCarga = .Carga
                            Dim Valor As Double = ValorCarga * P1
                            j = .Nudo
                            ' Zero loads and loads whose node index is 0 are skipped; both
                            ' conditions are evaluated because And does not short-circuit.
                            If ValorCarga <> 0 And j > 0 Then
                                If Nudo_EstaVisible(j) Then
                                    ' A load is drawn when its node is visible and either the
                                    ' only-selection mode is off or the node itself is selected.
                                    If (SoloSeleccion = False) Or (mvarColNudos.Item(j).Selected) Then
                                        With mvarColNudos.Item(j)
                                            Dim X, Y, Z As Double
                                            .DimeCoordenadas(X, Y, Z, 0, 0)

                                            ' For directions 1 to 3 the tail sits Valor before the
                                            ' node along X, Y or Z and the tip sits on the node;
                                            ' directions 4 to 6 use the same geometry with
                                            ' Draw_P's flag set to True, and any other direction
                                            ' draws nothing. For example, direction 2, load 20 and
                                            ' P1 0.5 put the tail at Y − 10; a negative load puts
                                            ' the tail on the other side of the node.
                                            Select Case C.Direccion
                                                Case 1
                                                    Draw_P(SD, Sesion.PlumaCargasPuntuales, Sesion.FuenteDefecto, Brocha, X - Valor, Y, Z, X, Y, Z, ValorCarga, False, mvarVA, EsXs)
                                                Case 2
                                                    Draw_P(SD, Sesion.PlumaCargasPuntuales, Sesion.FuenteDefecto, Brocha, X, Y - Valor, Z, X, Y, Z, ValorCarga, False, mvarVA, EsXs)
                                                Case 3
                                                    Draw_P(SD, Sesion.PlumaCargasPuntuales, Sesion.FuenteDefecto, Brocha, X, Y, Z - Valor, X, Y, Z, ValorCarga, False, mvarVA, EsXs)
                                                Case 4
                                                    Draw_P(SD, Sesion.PlumaCargasPuntuales, Sesion.FuenteDefecto, Brocha, X - Valor, Y, Z, X, Y, Z, ValorCarga, True, mvarVA, EsXs)
                                                Case 5
                                                    Draw_P(SD, Sesion.PlumaCargasPuntuales, Sesion.FuenteDefecto, Brocha, X, Y - Valor, Z, X, Y, Z, ValorCarga, True, mvarVA, EsXs)
                                                Case 6
                                                    Draw_P(SD, Sesion.PlumaCargasPuntuales, Sesion.FuenteDefecto, Brocha, X, Y, Z - Valor, X, Y, Z, ValorCarga, True, mvarVA, EsXs)
                                            End Select
                                        End With

                                    End If
                                End If
                            End If
                        End With
                    Next C

                    'dibujar  cargas sobre barra

                    For Each CC As CCargaBarra In mvarColEstados.Item(mvarHipotesisActualNumero).ColCargasBarra
                        With CC
                            ' Bar loads go through the same visibility and selection filters,
                            ' applied to the bar that carries the load.
                            If Barra_EstaVisible(.Barra) Then
                                If (SoloSeleccion = False) Or (mvarColBarras.Item(.Barra).Selected) Then
                                    ' Load types that are not listed below are skipped without
                                    ' drawing anything.
                                    Select Case .Tipo
                                        Case CCargaBarra.TiposCarga.Puntual '===========================================================
                                            ' A point load on a bar uses V1 as its value and L1 as
                                            ' its distance from the bar's NNeg end.
                                            DibujarCargaPuntualBarra(SD, Sesion.PlumaCargasPuntuales, .Barra, .V1, .L1, .Direccion, mvarVA)
                                        Case CCargaBarra.TiposCarga.Uniforme '================================================================
                                            ' DibujarCargaRepartidaBarra treats its L2 argument as
                                            ' a loaded length starting at L1, so a full uniform
                                            ' load passes 0 and the bar length L.
                                            DibujarCargaRepartidaBarra(SD, .Barra, .V1, .V1, .Direccion, Sesion.PlumaCargasRepartidas, 0, mvarColBarras(.Barra).L, mvarVA, False)
                                        Case CCargaBarra.TiposCarga.UniformeEnParte  '========================================================
                                            ' Partial uniform load: V1 at both ends, starting at
                                            ' L1 and extending over a length of L2 as the drawing
                                            ' routine reads it.
                                            DibujarCargaRepartidaBarra(SD, .Barra, .V1, .V1, .Direccion, Sesion.PlumaCargasRepartidas, .L1, .L2, mvarVA, False)
                                        Case CCargaBarra.TiposCarga.Trapecial 'trapecial='====================================================
                                            ' Trapezoidal load: the value runs linearly from V1 at
                                            ' L1 to V2 at L1 + L2.
                                            DibujarCargaRepartidaBarra(SD, .Barra, .V1, .V2, .Direccion, Sesion.PlumaCargasRepartidas, .L1, .L2, mvarVA, False)
                                        Case CCargaBarra.TiposCarga.Termica 'Dibujar las cargas de temp. en barras =====================================
                                            ' A thermal load is drawn from V1 as a parallel offset
                                            ' line with three ticks.
                                            DibujarCargaTempBarra(SD, Sesion.PlumaCargasPuntuales, Brocha, .Barra, .V1, mvarVA)
                                        Case CCargaBarra.TiposCarga.Pretensado 'dibujar cargas de pretensado ----------------------- .fpret
                                            ' A prestress load reuses the thermal drawing, taking
                                            ' its value from Fpret and using the distributed-load
                                            ' pen.
                                            DibujarCargaTempBarra(SD, Sesion.PlumaCargasRepartidas, Brocha, .Barra, .Fpret, mvarVA)
                                        Case CCargaBarra.TiposCarga.Superficial  '================================================================
                                            ' A surface load is scaled by the bar's tributary
                                            ' width, and every printed value is prefixed with that
                                            ' width followed by "x".
                                            Dim xx As Double = mvarColBarras(.Barra).AnchoTributario
                                            Dim Text As String = Format(xx, "") + "x"
                                            DibujarCargaRepartidaBarra(SD, .Barra, .V1, .V1, .Direccion, Sesion.PlumaCargasSuperficiales, 0, mvarColBarras(.Barra).L, mvarVA, True, xx, Text)
                                        Case CCargaBarra.TiposCarga.SuperficialEnParte
                                            ' Same as the surface load above, but over a part of
                                            ' the bar that starts at L1 and has length L2.
                                            Dim xx As Double = mvarColBarras(.Barra).AnchoTributario
                                            Dim Text As String = Format(xx, "") + "x"
                                            DibujarCargaRepartidaBarra(SD, .Barra, .V1, .V1, .Direccion, Sesion.PlumaCargasSuperficiales, .L1, .L2, mvarVA, True, xx, Text)
                                    End Select
                                End If
                            End If
                        End With
                    Next CC
                    ' Set only after both loops have finished, so an exception raised partway
                    ' through leaves the result False.
                    DibujarCargas = True
                End If
            End If

        Catch ex As Exception
            ' Any exception is shown to the user and the function returns its default False.
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Draws ticks perpendicular to the bar at its start, middle and end, each of length ValorCarga
    ''' × ScaleR1 / 700, joins the start and end tips with a line, and writes the value followed by
    ''' ChrW(186) at the middle tip.
    ''' </summary>
    Public Function DibujarCargaTempBarra(ByRef SD As Graphics, Pluma As Pen, Brocha As Brush, Ib As Integer, ValorCarga As Double, VF As __Vista) As Boolean
        Try
            Dim i As Double
            Dim Nudo As CNudo
            Dim X0 As Double
            Dim Y0 As Double
            Dim Z0 As Double

            Dim L As Double
            Dim S As Double

            Dim XB As Double
            Dim YB As Double
            Dim ZB As Double
            Dim XC As Double
            Dim YC As Double
            Dim ZC As Double
            Dim z As Double
            Dim xs1 As Single
            Dim ys1 As Single
            Dim xs2 As Single
            Dim ys2 As Single

            Dim X11 As Single
            Dim y11 As Single
            Dim X22 As Single
            Dim Y22 As Single
            Dim XP As Integer

            S = 0.1
            L = mvarColBarras.Item(Ib).L
            ' A zero-length bar draws nothing and returns False; it would otherwise give the loop
            ' below a zero step.
            If L <> 0 Then
                Nudo = mvarColNudos.Item(mvarColBarras.Item(Ib).NNeg)
                Nudo.DimeCoordenadas(X0, Y0, Z0, 0, 0)
                ' With a step of L/2 the loop runs exactly three times, at 0, L/2 and L, and XP
                ' counts these passes as 1, 2 and 3.
                For i = 0 To L Step L / 2
                    With mvarColBarras.Item(Ib)
                        z = ValorCarga * Sesion.DibujarCargasEscalaR1 / 700

                        ' The point at distance i along the bar, starting from the NNeg node, is
                        ' built from the bar's factors: C2·C1 for X, C2·S1 for Y and S2 for Z.
                        XB = X0 + i * .C2 * .C1
                        YB = Y0 + i * .C2 * .S1
                        ZB = Z0 + i * .S2

                        ' The tick tip is offset from the bar point by the components PTrans
                        ' returns for −z with indices 7, 8 and 9, one call for each coordinate.
                        XC = XB + .PTrans(-z, 3, 7)
                        YC = YB + .PTrans(-z, 3, 8)
                        ZC = ZB + .PTrans(-z, 3, 9)

                    End With
                    ' Both ends of the tick are projected straight to screen coordinates before
                    ' the line is drawn.
                    VF.Tr_W3D_SCREEN(XC, YC, ZC, xs1, ys1)
                    VF.Tr_W3D_SCREEN(XB, YB, ZB, xs2, ys2)

                    Call SD.DrawLine(Pluma, xs1, ys1, xs2, ys2)

                    XP = XP + 1

                    ' The first and third tips are kept for the closing line, and the second pass
                    ' writes the label instead.
                    If XP = 1 Then
                        X11 = xs1
                        y11 = ys1
                    ElseIf XP = 3 Then
                        X22 = xs1
                        Y22 = ys1
                    ElseIf XP = 2 Then
                        ' The label is placed 4·S, which is 0.4, above the middle tip in screen
                        ' units.
                        Call SD.DrawString(Format(ValorCarga, "") + ChrW(186), Sesion.FuenteDefecto, Brocha, xs1, CSng(ys1 - (4 * S)))
                    End If

                Next i
                ' Joins the tips at the start and the end, which gives a line parallel to the bar
                ' at the tick distance.
                Call SD.DrawLine(Pluma, X11, y11, X22, Y22)

                DibujarCargaTempBarra = True
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Places the load point Distancia along the bar from NNeg and draws an arrow of length
    ''' ValorCarga × ScaleP1 / 10 ending at that point; the arrow-head size is taken from mvarVA
    ''' rather than from the VF argument.
    ''' </summary>
    Public Function DibujarCargaPuntualBarra(ByRef SD As Graphics, Pluma As Pen, Ib As Integer, ValorCarga As Double, Distancia As Double, Direccion As Integer, ByRef VF As __Vista) As Boolean
        Try
            Dim Nudo As CNudo
            Dim xs1 As Double
            Dim ys1 As Double
            Dim Z0 As Double

            Dim X0 As Double
            Dim Y0 As Double
            Dim L As Double

            Dim P1 As Double
            Dim Direc As Integer

            Dim ZZ As Double
            Dim EsXs As Single

            With mvarColBarras.Item(Ib)
                L = .L
                Nudo = mvarColNudos.Item(.NNeg)
                Dim XS, yS As Double
                Nudo.DimeCoordenadas(X0, Y0, Z0, XS, yS)
                P1 = ValorCarga * Sesion.DibujarCargasEscalaP1 / 10
                X0 = X0 + (Distancia * .C2 * .C1)
                Y0 = Y0 + (Distancia * .C2 * .S1)
                Z0 = Z0 + (Distancia * .S2)

                ' Directions 4 to 6 and 10 to 12 use the same geometry as the direction three
                ' lower, for example 11 becomes 8, and differ only in the flag passed to Draw_P;
                ' any other value leaves Direc at 0.
                Select Case Direccion
                    Case 1, 2, 3, 7, 8, 9
                        Direc = Direccion
                    Case 4, 5, 6, 10, 11, 12
                        Direc = Direccion - 3
                End Select
                ' The arrow tail is the bar point offset by the PTrans components for −P1, and the
                ' tip is the bar point itself.
                xs1 = X0 + .PTrans(-P1, 7, Direc)
                ys1 = Y0 + .PTrans(-P1, 8, Direc)
                ZZ = Z0 + .PTrans(-P1, 9, Direc)

                EsXs = 0.1 * mvarVA.EscalaX * Sesion.DibujarCargasEscalaP2
                Select Case Direccion
                    Case 1, 2, 3, 7, 8, 9
                        Draw_P(SD, Pluma, Sesion.FuenteDefecto, Pluma.Brush, xs1, ys1, ZZ, X0, Y0, Z0, ValorCarga, False, VF, EsXs)
                    Case 4, 5, 6, 10, 11, 12
                        Draw_P(SD, Pluma, Sesion.FuenteDefecto, Pluma.Brush, xs1, ys1, ZZ, X0, Y0, Z0, ValorCarga, True, VF, EsXs)
                End Select
            End With
            DibujarCargaPuntualBarra = True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Samples npuntos + 1 = 11 points from L1 to L1 + L2, interpolates the value linearly from V1
    ''' to V2, and draws a scaled arrow at each nonzero sample. It then labels V1 and V2 at the ends
    ''' when they differ, or V1 once at the middle when they are equal, and joins the first and last
    ''' tips.
    ''' </summary>
    Public Function DibujarCargaRepartidaBarra(ByRef SD As Graphics, Ib As Integer, V1 As Double, V2 As Double, Direccion As Integer, ByRef Pluma As Pen, L1 As Double, L2 As Double, ByRef VF As __Vista, EsSuperficial As Boolean, Optional AnchoCarga As Double = 1, Optional TextoOpcional As String = "") As Boolean
        Try

            Dim i As Integer
            Dim X0 As Double

            Dim Y0 As Double
            Dim Z0 As Double

            Dim Xp As Double
            Const npuntos = 10

            Dim ValorCarga As Double
            Dim Nudo As CNudo

            Dim XX, YY, zz As Double
            Dim x2, y2, z2 As Double

            Dim EsXS As Double
            Dim EsYS As Double

            Dim xs1 As Single
            Dim ys1 As Single
            Dim Xs2 As Single
            Dim Ys2 As Single
            Dim xS As Single
            Dim yS As Single
            Dim X11 As Single
            Dim y11 As Single
            Dim X22 As Single
            Dim Y22 As Single
            Dim S As Double

            Dim escala As Single


            ' A zero L2 draws nothing and returns False; it would otherwise cause a division by
            ' zero in the interpolation below.
            If L2 <> 0 Then

                If EsSuperficial Then
                    ' Surface loads scale by ScaleS1 times the tributary width divided by 10, and
                    ' other distributed loads scale by ScaleR1 divided by 10; the second factor
                    ' sets the arrow-head size.
                    EsXS = Sesion.DibujarCargasEscalaS1 * AnchoCarga / 10
                    EsYS = Sesion.DibujarCargasEscalaS2
                Else
                    EsXS = Sesion.DibujarCargasEscalaR1 / 10
                    EsYS = Sesion.DibujarCargasEscalaR2
                End If

                With mvarColBarras.Item(Ib)
                    Nudo = mvarColNudos.Item(.NNeg)
                    Nudo.DimeCoordenadas(X0, Y0, Z0, 0, 0)
                    For i = 0 To npuntos
                        ' Example: with L1 = 1, L2 = 4, V1 = 2 and V2 = 6, the sample at i = 5 has
                        ' Xp = 3 and ValorCarga = 2 + 4 × 2 / 4 = 4, before scaling.
                        Xp = L1 + L2 / npuntos * i
                        ValorCarga = V1 + (V2 - V1) * (Xp - L1) / (L2)
                        ValorCarga = ValorCarga * EsXS
                        XX = X0 + Xp * .C2 * .C1
                        YY = Y0 + Xp * .C2 * .S1
                        zz = Z0 + Xp * .S2
                        ' A zero sample keeps its tip on the bar, so no arrow is drawn for it.
                        If ValorCarga <> 0 Then
                            x2 = XX + .PTrans(-ValorCarga, 7, Direccion)
                            y2 = YY + .PTrans(-ValorCarga, 8, Direccion)
                            z2 = zz + .PTrans(-ValorCarga, 9, Direccion)
                        Else
                            x2 = XX
                            y2 = YY
                            z2 = zz
                        End If


                        ' Only directions 1 to 3 and 7 to 9 draw anything; directions 4 to 6 and
                        ' 10 to 12 are accepted but produce no arrows or labels in this loop.
                        Select Case Direccion
                            Case 1, 2, 3, 7, 8, 9
                                ' The tip goes through 2D world coordinates here and is converted
                                ' to screen coordinates only where a label or closing point is
                                ' needed.
                                VF.Tr_W3D_W2D(x2, y2, z2, xS, yS)
                                VF.Tr_W3D_W2D(XX, YY, zz, xs1, ys1)
                                ' The arrow-head scale is 0.07 times the X scale of mvarVA times
                                ' the second scale factor chosen above.
                                escala = 0.07 * mvarVA.EscalaX * EsYS
                                If SD.PageUnit = GraphicsUnit.Millimeter Then
                                End If
                                ' Passes 0 rather than the load value; the numbers are written
                                ' separately by the DrawString calls below.
                                If ValorCarga <> 0 Then Draw_P(SD, Pluma, Sesion.FuenteDefecto, Pluma.Brush, x2, y2, z2, XX, YY, zz, 0, False, VF, escala)
                                ' Sample 0 stores the start tip, sample npuntos stores the end
                                ' tip, and sample npuntos / 2, which is 5, carries the single
                                ' label for a constant load.
                                Select Case i
                                    Case 0
                                        VF.Tr_W2D_SCREEN(xS, yS, X11, y11)
                                        If V1 <> V2 Then
                                            VF.Tr_W2D_SCREEN(xS, yS, X22, Y22)
                                            S = 0.4
                                            Call SD.DrawString(TextoOpcional + Format(V1, ""), Sesion.FuenteDefecto, Pluma.Brush, X22, CSng(Y22 - S))
                                        End If
                                    Case npuntos
                                        If V1 <> V2 Then
                                            VF.Tr_W2D_SCREEN(xS, yS, X22, Y22)
                                            S = 0.4
                                            Call SD.DrawString(TextoOpcional + Format(V2, ""), Sesion.FuenteDefecto, Pluma.Brush, X22, CSng(Y22 - S))
                                        End If
                                        VF.Tr_W2D_SCREEN(xS, yS, Xs2, Ys2)
                                    Case npuntos / 2
                                        If V1 = V2 Then
                                            VF.Tr_W2D_SCREEN(xS, yS, X22, Y22)
                                            S = 0.4
                                            Call SD.DrawString(TextoOpcional + Format(V1, ""), Sesion.FuenteDefecto, Pluma.Brush, X22, CSng(Y22 - S))

                                        End If
                                End Select
                            Case 4
                            Case 5
                            Case 6
                            Case 10
                            Case 11
                            Case 12
                        End Select

                    Next i
                End With
                ' Because the tips vary linearly with Xp, the straight line between the first and
                ' last tips passes through every intermediate tip and so outlines a trapezoidal
                ' load as well.
                Call SD.DrawLine(Pluma, X11, y11, Xs2, Ys2)
                DibujarCargaRepartidaBarra = True
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Moves a distance Salto forward from position XAnterior on BarraAnterior along a chain of
    ''' bars, where each next bar must start (NNeg) at the previous bar's end (NPos). Bars are
    ''' scanned in index order from BarraAnterior upward, and the method returns True with RespBarra
    ''' and RespX, the position measured from the start of that bar. A Salto of 0 returns False and
    ''' leaves the outputs unchanged.
    ''' </summary>
    Public Function Dime_Barra_X_DadoSalto(BarraAnterior As Integer, XAnterior As Double, Salto As Double, ByRef RespBarra As Integer, ByRef RespX As Double, AplicarASeleccion As Boolean, Optional ByVal NombreBarras As String = "") As Boolean
        Try

            Dim i As Integer
            Dim LAcumulada As Double
            Dim NB As Integer
            Dim Nudo As Integer
            Dim Encontrado As Boolean

            If Salto <> 0 Then

                ' With no previous bar, Nudo stays 0, so the first bar that passes the filters
                ' falls through to RespX = 0 and is returned at its start whatever Salto is.
                If BarraAnterior = 0 Then
                    NB = 1
                Else
                    NB = BarraAnterior
                    Nudo = mvarColBarras.Item(BarraAnterior).NPos
                End If

                If Salto > 0 Then
                    For i = NB To mvarColBarras.Count
                        Dim continuar As Boolean = False
                        ' Bars excluded by the selection or name filter are skipped without
                        ' changing Nudo or LAcumulada.
                        If AplicarASeleccion And Not mvarColBarras.Item(i).Selected Then
                            Continue For
                        End If

                        ' Like is applied with NombreBarras as the pattern and the member's name
                        ' as the text.
                        If NombreBarras = "" Or mvarColBarras.Item(i).Nombre Like NombreBarras Then

                            If i = BarraAnterior Then
                                ' The target stays on the current bar within a 0.001 tolerance and
                                ' is clamped to L. With L = 5 and XAnterior = 3, a Salto of 1.5
                                ' gives 4.5, and a Salto of 2.0005 is clamped to 5.
                                If XAnterior + Salto <= mvarColBarras.Item(i).L + 0.001 Then
                                    RespX = XAnterior + Salto
                                    If RespX > mvarColBarras.Item(i).L Then RespX = mvarColBarras.Item(i).L
                                Else
                                    ' The step overruns the bar, so the length left on this bar is
                                    ' stored and the next bar must start at this bar's NPos node.
                                    continuar = True
                                    LAcumulada = mvarColBarras.Item(i).L - XAnterior
                                    Nudo = mvarColBarras.Item(i).NPos
                                End If
                            Else
                                ' Example: L = 5, XAnterior = 3 and Salto = 4 leave LAcumulada =
                                ' 2; if the next bar starts at that node and has L = 6, the result
                                ' is X = 2 on that bar.
                                If Nudo = mvarColBarras.Item(i).NNeg Then
                                    If Salto - LAcumulada <= mvarColBarras.Item(i).L + 0.001 Then
                                        RespX = Salto - LAcumulada
                                        If RespX > mvarColBarras.Item(i).L Then RespX = mvarColBarras.Item(i).L
                                    Else
                                        continuar = True
                                        LAcumulada = LAcumulada + mvarColBarras.Item(i).L
                                        Nudo = mvarColBarras.Item(i).NPos
                                    End If
                                Else
                                    ' A following bar that does not start at the expected node is
                                    ' returned at X = 0.
                                    RespX = 0
                                End If
                            End If
                            If continuar Then
                            Else
                                If RespX <= mvarColBarras.Item(i).L Then
                                    RespBarra = i
                                    Encontrado = True
                                    Exit For
                                Else
                                    LAcumulada = LAcumulada + mvarColBarras.Item(i).L
                                    If Nudo = mvarColBarras.Item(i).NNeg Then
                                        Nudo = mvarColBarras.Item(i).NPos
                                    Else
                                        Nudo = 0
                                    End If
                                End If
                            End If
                        End If
                    Next i
                Else
                    MsgBox("No disponible con salto negativo")
                End If
                ' A negative Salto shows the message and returns False.
                Dime_Barra_X_DadoSalto = Encontrado
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Zooms in by Coeficiente while keeping the world point under the screen centre fixed.
    ''' Example: width 800, XsOrigen 100, EscalaX 2 and Coeficiente 2 give Pix = 150, a new origin
    ''' of −200 and a new scale of 4, and −200 + 150 × 4 is still 400.
    ''' </summary>
    Public Function ZoomMas(Coeficiente As Double, AnchoPantalla As Integer, AltoPantalla As Integer) As Boolean
        Try
            Dim Pix As Double
            Dim Piy As Double

            ' A zero coefficient returns False before the view is touched, so the scale never
            ' becomes zero.
            If Coeficiente = 0 Then Exit Function

            ' The view is copied into VO before any change is made.
            VO = VA.Clonar()
            Pix = (AnchoPantalla / 2 - VA.XsOrigen) / VA.EscalaX
            ' The Y offset is also divided by EscalaX, which relies on the scale being uniform.
            Piy = (AltoPantalla / 2 - VA.YsOrigen) / VA.EscalaX
            VA.XsOrigen = VA.XsOrigen + (Pix * VA.EscalaX * (1 - Coeficiente))
            VA.YsOrigen = VA.YsOrigen + (Piy * VA.EscalaX * (1 - Coeficiente))
            VA.EscalaX = VA.EscalaX * Coeficiente
            ' EscalaZ is kept equal to EscalaX so that the view keeps a single scale.
            VA.EscalaZ = VA.EscalaX

            ZoomMas = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Mirror of ZoomMas that divides the scale by Coeficiente and uses 1 − 1/Coeficiente in the
    ''' origin shift, so the screen centre stays fixed. For example, Coeficiente 2 halves the scale.
    ''' </summary>
    Public Function ZoomMenos(Coeficiente As Double, AnchoPantalla As Integer, AltoPantalla As Integer) As Boolean
        Try

            Dim Pix As Double
            Dim Piy As Double

            ' A zero coefficient returns False, which also avoids dividing by zero below.
            If Coeficiente = 0 Then Exit Function

            mvarVO = mvarVA.Clonar()
            Pix = (AnchoPantalla / 2 - mvarVA.XsOrigen) / mvarVA.EscalaX
            Piy = (AltoPantalla / 2 - mvarVA.YsOrigen) / mvarVA.EscalaX
            mvarVA.XsOrigen = mvarVA.XsOrigen + (Pix * mvarVA.EscalaX * (1 - (1 / Coeficiente)))
            mvarVA.YsOrigen = mvarVA.YsOrigen + (Piy * mvarVA.EscalaX * (1 - (1 / Coeficiente)))
            mvarVA.EscalaX = mvarVA.EscalaX / Coeficiente
            mvarVA.EscalaZ = mvarVA.EscalaX

            ZoomMenos = True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Fits the world rectangle given by the two X and two Y limits, in either order, into the
    ''' surface with margin Borde, and returns what Centrar returns. A zero width or height returns
    ''' False before the view is saved.
    ''' </summary>
    Public Function ZoomVentana(AnchoSuperficie As Integer, AltoSuperficie As Integer, MaxXX As Double, MinXX As Double,
                                MaxYY As Double, MinYY As Double, Borde As Double) As Boolean
        Try
            If AnchoSuperficie = 0 Then
                ZoomVentana = False
                Exit Function
            End If
            If AltoSuperficie = 0 Then
                ZoomVentana = False
                Exit Function
            End If

            ' The limits are sorted so that callers may pass them in either order.
            Dim MinX As Double = Math.Min(MaxXX, MinXX)
            Dim MinY As Double = Math.Min(MaxYY, MinYY)
            Dim MaxX As Double = Math.Max(MaxXX, MinXX)
            Dim MaxY As Double = Math.Max(MaxYY, MinYY)


            mvarVO = mvarVA.Clonar()

            Dim FrameScreen As RectangleF

            FrameScreen = New RectangleF(0, 0, AnchoSuperficie, AltoSuperficie)

            Dim FrameWorld As RectangleF
            ' RectangleF holds Single values, so the Double limits are narrowed here.
            FrameWorld = New RectangleF(MinX, MinY, MaxX - MinX, MaxY - MinY)

            ZoomVentana = mvarVA.Centrar(FrameScreen, FrameWorld, False, Borde, False, False)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Computes the bounding box of node Xp and Zp, optionally only for the selection, and fits it
    ''' with a margin HB of 25 through ZoomVentana.
    ''' </summary>
    Public Function ZoomTodo(AnchoSuperficie As Integer, AltoSuperficie As Integer, Optional ElementosSeleccionados As Boolean = False) As Boolean
        Try
            Const HB As Double = 25

            Dim X1 As Double
            Dim z1 As Double
            Dim X2 As Double
            Dim z2 As Double
            Dim i As Integer
            Dim XS As Double
            Dim ZS As Double


            mvarVO = mvarVA.Clonar()

            ' With no nodes the method returns False, after the current view has already been
            ' copied into mvarVO.
            If Me.ColNudos.Count = 0 Then Exit Function
            ' The box is seeded from node 1, so node 1 always lies inside it even when only
            ' selected elements are considered.
            X1 = mvarColNudos.Item(1).Xp
            z1 = mvarColNudos.Item(1).Zp
            X2 = mvarColNudos.Item(1).Xp
            z2 = mvarColNudos.Item(1).Zp

            With mvarColNudos
                For i = 1 To .Count
                    With .Item(i)
                        If Not ElementosSeleccionados Or .Selected Then
                            If .Xp > X2 Then X2 = .Xp
                            If .Xp < X1 Then X1 = .Xp
                            If .Zp > z2 Then z2 = .Zp
                            If .Zp < z1 Then z1 = .Zp
                        End If
                    End With
                Next i
            End With

            ' A selected bar adds both of its end nodes to the box, even when those nodes are not
            ' selected themselves.
            If ElementosSeleccionados Then
                With mvarColBarras
                    For i = 1 To .Count
                        With .Item(i)
                            If .Selected Then
                                XS = mvarColNudos.Item(.NNeg).Xp
                                ZS = mvarColNudos.Item(.NNeg).Zp
                                If XS > X2 Then X2 = XS
                                If XS < X1 Then X1 = XS
                                If ZS > z2 Then z2 = ZS
                                If ZS < z1 Then z1 = ZS
                                XS = mvarColNudos.Item(.NPos).Xp
                                ZS = mvarColNudos.Item(.NPos).Zp
                                If XS > X2 Then X2 = XS
                                If XS < X1 Then X1 = XS
                                If ZS > z2 Then z2 = ZS
                                If ZS < z1 Then z1 = ZS
                            End If
                        End With
                    Next i
                End With
            End If

            ' Z limits are passed as the vertical range, maximum before minimum as ZoomVentana's
            ' parameter order expects.
            ZoomTodo = ZoomVentana(AnchoSuperficie, AltoSuperficie, X2, X1, z2, z1, HB)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' For each selected bar with a positive length, adds to both moment envelopes a line running
    ''' from Porc percent of the negative VECT_ZMIN value at point 0 to Porc percent of the negative
    ''' value at point mvarNPI. Example: end values −100 and −60 with Porc 20 give m2 = 20 and M1 =
    ''' 12, so at j = 5 of 10 the shift is Mx = 16. Each call adds the shift again to the envelopes
    ''' as they stand.
    ''' </summary>
    Public Function RedistribuirMomentos(Porc As Double) As Boolean
        Try


            Dim j, i As Integer
            Dim m2, M1 As Double
            Dim l As Double
            Dim Mx As Double

            For i = 1 To Me.ColBarras.Count
                ' Both end values are read before the inner loop, so writing VECT_ZMIN(i, 0) below
                ' does not change M1 or m2.
                m2 = VECT_ZMIN(i, 0) * Porc / 100
                M1 = VECT_ZMIN(i, mvarNPI) * Porc / 100

                ' Positive end moments contribute nothing; only the size of a negative end moment
                ' is used.
                If m2 >= 0 Then m2 = 0
                If M1 >= 0 Then M1 = 0

                m2 = Math.Abs(m2)
                M1 = Math.Abs(M1)

                For j = 0 To mvarNPI
                    Mx = 0
                    ' Bars that are not selected get Mx = 0, so their envelopes are left
                    ' unchanged.
                    If ColBarras(i).Selected Then
                        l = ColBarras(i).L
                        If l > 0 Then
                            Mx = CDbl(M1 - m2) * j / mvarNPI + m2
                        End If
                    End If
                    VECT_ZMAX(i, j) = (VECT_ZMAX(i, j) + Mx)
                    VECT_ZMIN(i, j) = (VECT_ZMIN(i, j) + Mx)

                Next j
            Next i

            MITEVEX.Util.DarMensaje("Calculado")

            ' The redistribution flag is set only after every bar has been processed without
            ' error.
            mvarMomentosRedistribuidos = True

            RedistribuirMomentos = True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function


    ''' <summary>
    ''' Removes from state Estado every nodal load whose node is selected and every bar load whose
    ''' bar is selected, and returns how many loads were removed; it returns 0 on an exception.
    ''' </summary>
    Public Function BorrarCargasSeleccion(Estado As Integer) As Integer
        Try
            Dim Contador As Integer
            Dim nbarras As Integer
            Dim Nnudos As Integer

            Dim i, j As Integer
            Dim k As Integer

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Nnudos = ColNudos.Count
            For i = 1 To Nnudos

                If Me.ColNudos.Item(i).Selected Then


                    j = ColEstados.Item(Estado).ColCargasNudo.Count
                    ' The loads are scanned from the end so that removing item k does not shift
                    ' the indices still to be visited.
                    For k = j To 1 Step -1
                        With ColEstados.Item(Estado).ColCargasNudo
                            If .Item(k).Nudo = i Then
                                .Remove(k)
                                Contador = Contador + 1
                            End If
                        End With
                    Next k
                End If
            Next i

            nbarras = ColBarras.Count

            For i = 1 To nbarras
                If Me.ColBarras.Item(i).Selected Then

                    With ColEstados.Item(Estado).ColCargasBarra
                        j = .Count
                        ' The same backward scan applies to bar loads, matching each load's Barra
                        ' index against the selected bar i.
                        For k = j To 1 Step -1
                            If ColEstados.Item(Estado).ColCargasBarra.Item(k).Barra = i Then
                                .Remove(k)
                                Contador = Contador + 1
                            End If
                        Next k
                    End With
                End If
            Next i

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            ' The count covers nodal and bar loads together.
            BorrarCargasSeleccion = Contador
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
End Class
