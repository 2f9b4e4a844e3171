' Edits bar geometry, decides which bars and nodes fall inside the drawing limits, and computes
' stiffness and distances for the structure. It also computes load laws along a bar. ValorEmpLey
' adds up the fixed-end contribution of every load in a state. ValDeformation starts from the
' bar-end results stored in EsfueMatr, corrects them with those fixed-end values, and then
' superposes the deflection of each load. DimeValorEsfuerzoPunto_DebidoMatricial interpolates the
' same matrix end results without loads. All methods share the bar and node collections, the
' per-state load lists and the mvarOrdL degree-of-freedom flags, and geometry edits set
' mvarHayCambios.
Option Strict Off
Option Explicit On
Imports STR.MEsfCarga
Imports SL.Datos
Imports SW.Util
Imports JaldaFen
Imports BelreMex
Imports TallaVik
Imports SelraTra
Imports ZalmeLix
Imports SL.DibujarEnVista

Partial Public Class ClEstructura

#Region "Declaraciones"

#End Region


#Region "Propiedades y Metodos Camb"

    ''' <summary>
    ''' Splits bar Ib into NumeroPartes pieces and returns True only when a split was made. It
    ''' returns False when NumeroPartes is 1 or less, when Barra_PuedoDividir refuses, or on an
    ''' error. The new nodes are interpolated between the original end nodes. For example, with 3
    ''' parts and ends (0,0,0) and (6,0,0), nodes are added at x = 2, 4 and 6.
    ''' </summary>
    Public Function Barra_DividirEnPartesIguales(ByVal Ib As Integer, ByVal NumeroPartes As Integer) As Boolean
        Try

            If NumeroPartes > 1 Then
                If Barra_PuedoDividir(Ib) Then
                    Dim L As Double
                    L = ColBarras(Ib).L
                    Dim NX1, NY1, NZ1 As Double
                    ' Both end coordinates are read before the loop, because the first iteration
                    ' moves NPos of this same bar.
                    ColNudos(ColBarras(Ib).NNeg).DimeCoordenadas(NX1, NY1, NZ1)
                    Dim NX2, NY2, NZ2 As Double
                    ColNudos(ColBarras(Ib).NPos).DimeCoordenadas(NX2, NY2, NZ2)
                    Dim NudoAnt As Integer = 0
                    For i = 1 To NumeroPartes
                        Dim NNudo As Integer = 0

                        Dim NewPX As Double = NX1 + (NX2 - NX1) * i / NumeroPartes
                        Dim NewPY As Double = NY1 + (NY2 - NY1) * i / NumeroPartes
                        Dim NewPZ As Double = NZ1 + (NZ2 - NZ1) * i / NumeroPartes

                        ' Coordinates go to the collection as text through PA_Texto, and the index
                        ' of the created node comes back in NNudo.
                        ColNudos.Add(PA_Texto(NewPX), PA_Texto(NewPY), PA_Texto(NewPZ), Me, "", NNudo)

                        ' The first piece reuses the original bar: only its positive end moves to
                        ' the first new node, so its section, material and loads stay on it.
                        If i = 1 Then
                            ColBarras(Ib).NPos = NNudo
                            NudoAnt = NNudo
                            Barra_CalcLongitud(Ib)
                        Else
                            ' Each later piece links the previously created node to the current
                            ' one.
                            Dim Nn = NudoAnt
                            Dim Np = NNudo
                            NudoAnt = NNudo
                            Dim LInc As Double = ColBarras(Ib).Incl
                            Dim AT As Double = ColBarras(Ib).AnchoTributario
                            Dim KI As Double = ColBarras(Ib).K_I
                            ' The new bar copies section, material, inclination, tributary width
                            ' and K_I from the original and is always created straight.
                            Dim NewBarra = ColBarras.Add(Nn, Np, ColBarras(Ib).Seccion, ColBarras(Ib).Mate, EN_TipoBarra.Recta, LInc, AT, "", "", 0, 0, 0, 0, KI)
                            ' The bar just added is taken to be the last one in the collection, so
                            ' its index is ColBarras.Count.
                            Barra_CalcLongitud(ColBarras.Count)

                            ' The original bar's loads are repeated on every new piece in each
                            ' load state.
                            ColEstados.CopiarCargasBarra(Ib, ColBarras.Count)


                        End If
                    Next


                    mvarHayCambios = True
                    Return True


                End If
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Returns True when bar Ib should be drawn. On every early exit the result stays at the
    ''' default False, and the bar is deselected.
    ''' </summary>
    Public Function Barra_EstaVisible(ByVal Ib As Integer) As Boolean
        Try
            If OpcDib_OcultarBarrasFicticeas Then
                ' When fictitious bars are hidden, a bar of type "F" is dropped before any limit
                ' check.
                If ColBarras(Ib).Tipo = "F" Then
                    ColBarras(Ib).Selected = False
                    Exit Function
                End If
            End If

            'Gestionar los limites del dibujado si existen
            If OpcDib_LimitarVista Then
                Dim ni, nj As Integer
                ni = ColBarras(Ib).NNeg
                nj = ColBarras(Ib).NPos
                ' Under view limits a bar is kept only if both end nodes pass. Nudo_EstaVisible
                ' also deselects a failing node.
                If Nudo_EstaVisible(ni) = False Then ColBarras(Ib).Selected = False : Exit Function
                If Nudo_EstaVisible(nj) = False Then ColBarras(Ib).Selected = False : Exit Function
                Return True
            Else
                Return True
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Public Function Nudo_EstaVisible(ByVal I As Integer) As Boolean
        Try
            'Gestionar los limites del dibujado si existen
            If OpcDib_LimitarVista Then
                Dim C As Double
                If OpcDib_LimitarVista_XZ Then
                    C = mvarColNudos.Item(I).Y
                    If C < OpcDib_LimitarVista_Ymin Or C > OpcDib_LimitarVista_Ymax Then mvarColNudos(I).Selected = False : Exit Function
                End If
                If OpcDib_LimitarVista_XY Then
                    C = mvarColNudos.Item(I).Z
                    If C < OpcDib_LimitarVista_Zmin Or C > OpcDib_LimitarVista_Zmax Then mvarColNudos(I).Selected = False : Exit Function
                End If
                If OpcDib_LimitarVista_YZ Then
                    C = mvarColNudos.Item(I).X
                    If C < OpcDib_LimitarVista_Xmin Or C > OpcDib_LimitarVista_Xmax Then mvarColNudos(I).Selected = False : Exit Function
                End If
                Return True
            Else
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns True when both end nodes share X and Y within 0.0001, so only a change in Z is
    ''' allowed. Otherwise, or on error, it returns False.
    ''' </summary>
    Public Function Barra_EsVertical(ByVal Ib As Integer) As Boolean
        Try
            Dim Nn As Integer = ColBarras(Ib).NPos
            Dim Np As Integer = ColBarras(Ib).NNeg
            If Math.Abs(ColNudos(Nn).X - ColNudos(Np).X) < 0.0001 Then
                If Math.Abs(ColNudos(Nn).Y - ColNudos(Np).Y) < 0.0001 Then
                    Return True
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds the bending stiffness as the material's E in the current force and length units,
    ''' times the section's I1 for Mb2 or I2 for Mb3, times the bar's K_I factor.
    ''' </summary>
    Public Function Barra_Inercia(ByVal Ib As Integer, ByVal Dir_m As Integer) As Double
        Try
            Dim NMat As Integer = mvarColBarras(Ib).Material(Me)
            Dim Inercia As Double
            Dim NSec As Integer = mvarColBarras(Ib).Seccion
            ' A zero material or section index, or any other Dir_m, leaves the result at 0.
            If NMat > 0 And NSec > 0 Then
                Select Case Dir_m
                    Case EN_DirMom.Mb2
                        Inercia = mvarColSeccion.Materiales(NMat).E(Ud_Fza, Ud_Longitud) * mvarColSeccion.Item(NSec).I1 * mvarColBarras(Ib).K_I
                    Case EN_DirMom.Mb3
                        Inercia = mvarColSeccion.Materiales(NMat).E(Ud_Fza, Ud_Longitud) * mvarColSeccion.Item(NSec).I2 * mvarColBarras(Ib).K_I
                End Select
            End If

            Return Inercia
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    'Devuelve la distancia existente entre dos nudos
    Public Function DimeDistanciaEntreDosNudos(ByVal N1 As Integer, ByVal N2 As Integer) As Double
        Try
            ' The same node on both sides jumps past the calculation, so the function returns 0.
            If N1 = N2 Then GoTo Salir
            Dim X1, Y1, Z1 As Double
            ColNudos(N1).DimeCoordenadas(X1, Y1, Z1)
            Dim Dx As Double = X1 - ColNudos(N2).X
            Dim Dy As Double = Y1 - ColNudos(N2).Y
            Dim Dz As Double = Z1 - ColNudos(N2).Z
            Dim R As Double = Math.Sqrt(Dx * Dx + Dy * Dy + Dz * Dz)
            ' The distance is rounded by formatting it with the session distance format and
            ' parsing it back. Distances are therefore compared at display precision, for example
            ' 3-4-0 offsets give exactly 5.
            R = A_Double(Format(R, Sesion.FmtDistancia))
            Return R
Salir:
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Recomputes every bar length and shows a message for each bar whose length comes out as 0. It
    ''' still returns True, so zero lengths do not stop the caller.
    ''' </summary>
    Public Function Barras_CalcLongitud() As Boolean
        Try
            Dim Ib As Integer
            For Ib = 1 To ColBarras.Count
                If Barra_CalcLongitud(Ib) = 0 Then MsgBox("Barra " & Ib & " con longitud = 0")
            Next
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Public Function DimeFase() As Integer
        Return Fase
    End Function

    ''' <summary>
    ''' Reorders bars so that those whose NNeg is node 1 come first, then node 2, and so on. For
    ''' NNeg values [2,1,1] the first pass gives [1,1,2] and the second pass finds nothing more.
    ''' Bars whose NNeg matches no node index keep the remaining positions.
    ''' </summary>
    Public Function RenumerarBarras(Optional ByRef LInfo As ToolStripLabel = Nothing) As Boolean
        Try
            Dim NuevaPos As Integer
            ' The optional label shows the node being processed over the total node count.
            Dim TxtTotal As String = " / " & mvarColNudos.Count
            Dim MostrarInfo As Boolean
            If LInfo IsNot Nothing Then MostrarInfo = True
            NuevaPos = 1
            Cursor.Current = Cursors.WaitCursor
            Dim Encontrada As Boolean
            For N As Integer = 1 To mvarColNudos.Count
                If MostrarInfo Then LInfo.Text = N & TxtTotal
                ' The scan repeats while a match was found. A swap sends the displaced bar behind
                ' the cursor, so one pass may miss bars that still belong to node N.
                Do
                    Encontrada = False
                    For Ib As Integer = NuevaPos To mvarColBarras.Count
                        If mvarColBarras(Ib).NNeg = N Then
                            Encontrada = True
                            If Not NuevaPos = Ib Then
                                mvarColBarras.Swap(Me, NuevaPos, Ib)
                                mvarHayCambios = True
                            End If
                            NuevaPos += 1
                        End If
                    Next
                Loop While Encontrada
            Next
            ' Positions change after swapping, so lengths and alignments are rebuilt on the final
            ' order.
            Barras_CalcLongitud()
            ColBarras.CalcularAlineaciones(Me)
            If MostrarInfo Then LInfo.Text = ""
            Cursor.Current = Cursors.Default
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
#End Region



    ''' <summary>
    ''' Returns the deformation of bar Ib at position X for moment direction Dir_m in state Est. It
    ''' superposes three parts: the effect of the end moments, corrected for fixed-end values, and
    ''' then the contribution of each load on the bar. It returns 0 for directions other than Mb2
    ''' and Mb3, for zero EI, or on error.
    ''' </summary>
    Private Function ValDeformation(ByVal Ib As Integer, ByVal X As Double, ByVal Dir_m As Integer, ByVal Est As Integer, ByVal Est_ini As Integer, ByVal EI As Double) As Double
        Try
            Dim V As Double
            Dim L As Double, PI As Double, LI As Double, PF As Double, LF As Double
            Dim NC As Integer
            Dim Ley As Integer
            Select Case Dir_m
                ' Ley is the direction passed to PTrans for force loads: Mb2 bends under direction
                ' 3 and Mb3 under direction 2.
                Case EN_DirMom.Mb2 : Ley = 3
                Case EN_DirMom.Mb3 : Ley = 2
                Case Else
                    ValDeformation = 0
                    Exit Function
            End Select

            'El valor de NC depende del tipo de grado de libertad que tenemos en cada dirección y el tipo de movimiento que Dir_m
            If mvarOrdL(Dir_m) Then
                ' NC is the position of Dir_m among the enabled degrees of freedom. For flags
                ' True, False, True and Dir_m = 3, NC = 2. If Dir_m itself is disabled, NC stays
                ' 0.
                For i As Integer = 1 To Dir_m
                    If mvarOrdL(i) Then
                        NC = NC + 1
                    End If
                Next
            End If

            'Si EI es 0 la deformación también será 0
            If EI = 0 Then
                ValDeformation = 0
                Exit Function
            End If
            L = mvarColBarras(Ib).L

            ' End values come from the matrix results of node 1 and node 2 of the bar. The state
            ' is offset by Est_ini, while the loads below are read from Est itself.
            PI = ResCalcEsfuerzo(1, NC, Ib, Est - Est_ini)
            PF = ResCalcEsfuerzo(2, NC, Ib, Est - Est_ini)
            ' The fixed-end value at X = 0 is subtracted at the start and the one at L is added at
            ' the end, with loads included.
            PI = PI - ValorEmpLey(Est, Dir_m, Ib, 0, True)
            PF = PF + ValorEmpLey(Est, Dir_m, Ib, L, True)

            V = val_def_extmom(PI, PF, EI, L, X)

            'Si el tipo de momento es b el signo se invierte respecto al movimiento calculado
            If Dir_m = EN_DirMom.Mb3 Then
                V = -V
            End If

            ' Each load on this bar is projected with PTrans and added. Loads that project to zero
            ' are skipped.
            For Each CB As CCargaBarra In mvarColEstados.Item(Est).ColCargasBarra
                With CB
                    If .Barra = Ib Then
                        Select Case .Tipo
                            Case CCargaBarra.TiposCarga.Puntual
                                PI = .V1 : LI = .L1
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ                              'Depende de si se mide desde un extremo o desde o central momento en nudo ficticio
                                        PI = mvarColBarras(Ib).PTrans(PI, Ley, .Direccion)
                                        If PI = 0 Then
                                        Else
                                            ' Force-direction point loads are projected with Ley,
                                            ' while point moments below are projected with Dir_m
                                            ' itself.
                                            V += Val_Def_CP(PI, LI, EI, L, X)
                                        End If
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ                           'Si se arregla colBarras(Ib).PTrans
                                        PI = mvarColBarras(Ib).PTrans(PI, Dir_m, .Direccion)
                                        If PI = 0 Then
                                        Else

                                            V += Val_def_mb(PI, LI, EI, L, X)
                                        End If
                                End Select

                            Case CCargaBarra.TiposCarga.Uniforme
                                PI = .V1
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        PI = mvarColBarras(Ib).PTrans(PI, Ley, .Direccion)
                                        If PI = 0 Then
                                        Else
                                            V += val_def_sc(PI, EI, L, X)
                                        End If
                                    ' Distributed moment loads add nothing to the deformation.
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ

                                End Select

                            Case CCargaBarra.TiposCarga.Superficial
                                ' Surface loads become line loads by multiplying by the bar's
                                ' tributary width.
                                PI = .V1 * mvarColBarras(.Barra).AnchoTributario
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        PI = mvarColBarras(Ib).PTrans(PI, Ley, .Direccion)
                                        If PI = 0 Then
                                        Else
                                            V += val_def_sc(PI, EI, L, X)
                                        End If
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                End Select

                            Case CCargaBarra.TiposCarga.SuperficialEnParte
                                PI = .V1 * mvarColBarras(.Barra).AnchoTributario
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        PI = mvarColBarras(Ib).PTrans(PI, Ley, .Direccion)
                                        If PI = 0 Then
                                        Else
                                            LI = .L1 : LF = .L2
                                            V += val_def_sp(PI, EI, L, X, LI, LF)
                                        End If
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                End Select

                            Case CCargaBarra.TiposCarga.UniformeEnParte
                                PI = .V1
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        PI = mvarColBarras(Ib).PTrans(PI, Ley, .Direccion)
                                        If PI = 0 Then
                                        Else
                                            LI = .L1 : LF = .L2
                                            V += val_def_sp(PI, EI, L, X, LI, LF)
                                        End If
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ

                                End Select

                            Case CCargaBarra.TiposCarga.Trapecial
                                PI = .V1 : PF = .V2
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        PI = mvarColBarras(Ib).PTrans(PI, Ley, .Direccion)
                                        PF = mvarColBarras(Ib).PTrans(PF, Ley, .Direccion)
                                        If PI = 0 And PF = 0 Then
                                        Else
                                            ' A trapezoid is split into four pieces. For PI = 10,
                                            ' PF = 4, LI = 1 and LF = 3, the pieces are 4 between
                                            ' LI and LF, a triangle of 8 up to 4, a block of -6 up
                                            ' to 1 and a triangle of -2 up to 1.
                                            Dim P_N1, P_N2, P_N3, P_N4 As Double
                                            LI = .L1 : LF = .L2
                                            'Posición 0 Longitud = LInicial()******Cuadrado*******Llamamos P_N1 a PF porque en la integración se calcula en LF sobre la longitud LF
                                            P_N1 = PF
                                            'Sólo calculamos strCuadrado en valores que no sean nulos. P_N1 viene definido con signo + Hacia abajo
                                            If P_N1 <> 0 And LF <> 0 Then V += val_def_sp(P_N1, EI, L, X, LI, LF) 'Calcula hasta LF
                                            'Posición LInicial Longitud = LFinal()******Triangular*******P_N2 Valor del cortante en la junta desde PI hasta el Cmax, en el resto de la barra será 0
                                            P_N2 = (PI - PF) * (LI + LF) / LF
                                            ' P_N2 scales the end difference by (LI + LF) / LF, so
                                            ' the triangle's slope over the longer base matches
                                            ' the original ramp.
                                            If P_N2 <> 0 And (LI + LF) <> 0 Then V += val_def_td(P_N2, EI, L, X, LI + LF) 'Calcula hasta LInicial + LFinal  El "Cmax" de la varilla triangular sólo se llega hasta la longitud de barra
                                            'Posición 0 Longitud = LInicial()****** 1/3 Rectangular en LInicial Triangular en LInic->LTotal *******
                                            'Rect. opuesto al Triang hasta LInicial
                                            P_N3 = (-(PI - PF))
                                            If P_N3 <> 0 And LI <> 0 Then V += val_def_sp(P_N3, EI, L, X, 0, LI)                  'Calcula hasta LI
                                            'El par del 1/2 trianglo Calcula hasta LInicial
                                            P_N4 = -(P_N2 + P_N3)
                                            ' P_N4 removes the part of the long triangle that lies
                                            ' before LI, leaving only the ramp beyond it.
                                            If P_N4 <> 0 And LI <> 0 Then V += val_def_td(P_N4, EI, L, X, LI)
                                        End If
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                End Select

                            ' Thermal loads add nothing to the deformation.
                            Case CCargaBarra.TiposCarga.Termica

                            Case CCargaBarra.TiposCarga.Pretensado
                                Dim R, L1, L2 As Double
                                Dim N1, N2, DX, DZ As Double
                                ' The cable runs from (L1, L2) to (N1, N2) in the locals. R is
                                ' spread into components through the unit direction, for example
                                ' (0,0) to (3,4) gives DX = 0.8 and DZ = 0.6.
                                R = .Fpret() : L1 = .L1 : N1 = .V1 : L2 = .L2 : N2 = .V2
                                'Calcula la longitud del cable y mediante triangulos semejantes especifica la longitud en cada punto
                                Dim Longitud As Double = Math.Sqrt((N1 - L1) ^ 2 + (N2 - L2) ^ 2)
                                'Si no existe longitud de cable
                                If Longitud = 0 Then
                                Else
                                    DX = (N2 - L2) / Longitud
                                    DZ = (N1 - L1) / Longitud
                                    Select Case Dir_m
                                        ' For Mb2, opposite point forces and moments are applied
                                        ' at the two anchor positions L1 and N1. For Mb3 the cable
                                        ' adds nothing.
                                        Case EN_DirMom.Mb2
                                            V += Val_Def_CP(R * DX, L1, EI, L, X)
                                            V += Val_Def_CP(-R * DX, N1, EI, L, X)
                                            V += Val_def_mb(R * DZ * L2, L1, EI, L, X)
                                            V += Val_def_mb(-R * DZ * N2, N1, EI, L, X)
                                        Case EN_DirMom.Mb3

                                    End Select
                                End If

                        End Select
                    End If
                End With
            Next

            ValDeformation = V
            Exit Function

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the stored matrix result for end Nudo (1 or 2), result component Esfuerzo, bar and
    ''' state. It reports errors and returns 0 on failure.
    ''' </summary>
    Public Function ResCalcEsfuerzo(ByVal Nudo As Integer, ByVal Esfuerzo As Integer, ByVal Barra As Integer, ByVal Estado As Integer) As Double
        Try
            ResCalcEsfuerzo = EsfueMatr(Nudo, Esfuerzo, Barra, Estado)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the stored movement for a node degree of freedom in a state, with the same error
    ''' handling.
    ''' </summary>
    Public Function ResCalcMovimiento(ByVal GdlNudo As Integer, ByVal Nudo As Integer, ByVal Estado As Integer) As Double
        Try
            ResCalcMovimiento = MovimMatr(GdlNudo, Nudo, Estado)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds up, over every load of state Est on bar Ib, that load's fixed-end contribution to law
    ''' Ley at position X. The bar's interior hinge value ry is passed to every helper.
    ''' </summary>
    Public Function ValorEmpLey(ByVal Est As Integer, ByVal Ley As Integer, ByVal Ib As Integer, ByVal X As Double, ByVal Meter_Cargas As Boolean) As Double
        Try
            'Si el número de barra = 0 es que se está calculando una varilla y como en varillas no hay empotramientos la función retorna 0
            If Ib = 0 Then ValorEmpLey = 0 : Exit Function
            Dim V As Double, L As Double, PI As Double, LI As Double, LF As Double, PF As Double
            Dim ry As Integer
            With mvarColBarras(Ib)
                L = .L

                'Coge si hay rotula interior
                ry = .Rotula
            End With
            For Each CB As CCargaBarra In mvarColEstados.Item(Est).ColCargasBarra
                With CB
                    If .Barra = Ib Then
                        Select Case .Tipo
                            Case CCargaBarra.TiposCarga.Puntual
                                Select Case .Direccion
                                    'Depende de si se mide desde un extremo o desde o central momento en nudo ficticio
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        ' Meter_Cargas is forwarded only to the point-force and
                                        ' point-moment helpers. Distributed helpers do not receive
                                        ' it.
                                        V += ValorEmp_CP(Ley, X, .V1, .L1, .Direccion, L, mvarColBarras(Ib), Meter_Cargas, ry)
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                        'Si se arregla colBarras(Ib).PTrans
                                        V += ValorEmp_MB(Ley, X, .V1, .L1, .Direccion, L, mvarColBarras(Ib), Meter_Cargas, ry)
                                End Select

                            Case CCargaBarra.TiposCarga.Uniforme
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        V += ValorEmp_SC(Ley, X, .V1, .Direccion, L, mvarColBarras(Ib), ry)
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                        ' Each distributed moment shows a message and contributes
                                        ' nothing, so several such loads give several messages.
                                        MsgBox("Se ha definido un momento repartido - No calculado -")
                                End Select
                            Case CCargaBarra.TiposCarga.Superficial
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        ' Surface loads are scaled by the tributary width before
                                        ' being treated as uniform loads.
                                        V += ValorEmp_SC(Ley, X, .V1 * mvarColBarras(Ib).AnchoTributario, .Direccion, L, mvarColBarras(Ib), ry)
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                        MsgBox("Se ha definido un momento repartido - No calculado -")
                                End Select
                            Case CCargaBarra.TiposCarga.SuperficialEnParte
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        V += ValorEmp_SP(Ley, X, .V1 * mvarColBarras(Ib).AnchoTributario, .L1, .L2, .Direccion, L, mvarColBarras(Ib), ry)
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                        MsgBox("Se ha definido un momento repartido - No calculado -")
                                End Select
                            Case CCargaBarra.TiposCarga.UniformeEnParte
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        V += ValorEmp_SP(Ley, X, .V1, .L1, .L2, .Direccion, L, mvarColBarras(Ib), ry)
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                        MsgBox("Se ha definido un momento repartido - No calculado -")
                                End Select
                            Case CCargaBarra.TiposCarga.Trapecial
                                PI = .V1 : PF = .V2
                                LI = .L1 : LF = .L2
                                Select Case .Direccion
                                    Case EN_Dir.X, EN_Dir.Y, EN_Dir.Z, EN_Dir.XmY, EN_Dir.XmZ, EN_Dir.YmZ
                                        'Posición LInicial Longitud = LFinal()******Rectangular*******P_N6 
                                        Dim P_N6 As Double = PF
                                        'Sólo calculamos strCuadrado en valores que no sean nulos. P_N6 viene definido con signo + Hacia abajo
                                        If P_N6 <> 0 Then V += ValorEmp_SP(Ley, X, P_N6, LI, LF, .Direccion, L, mvarColBarras(Ib), ry) 'Calcula hasta LF
                                        'Posición LInicial Longitud = LFinal()******Triangular*******P_N7 Valor del cortante en la junta desde PI hasta el Cmax, en el resto de la barra será 0
                                        Dim P_N7 As Double = (PI - PF) * (LI + LF) / LF
                                        If P_N7 <> 0 Then V += ValorEmp_TD(Ley, X, P_N7, LI + LF, .Direccion, L, mvarColBarras(Ib), ry) 'Calcula hasta LInicial + LFinal  El "Cmax" de la varilla triangular sólo se llega hasta la longitud de barra
                                        'Posición 0 Longitud = LInicial()****** 1/3 Rectangular en LInicial Triangular en LInic->LTotal
                                        'Rect. opuesto al Triang hasta LInicial
                                        Dim P_N8 As Double = -(PI - PF)
                                        If P_N8 <> 0 And LI <> 0 Then V += ValorEmp_SP(Ley, X, P_N8, 0, LI, .Direccion, L, mvarColBarras(Ib), ry)                  'Calcula hasta LI


                                        'El par del 1/2 trianglo Calcula hasta LInicial
                                        Dim P_N9 As Double = -(P_N7 + P_N8)
                                        If P_N9 <> 0 And LI <> 0 Then V += ValorEmp_TD(Ley, X, P_N9, LI, .Direccion, L, mvarColBarras(Ib), ry)
                                    Case EN_DirMom.Ma1, EN_DirMom.Mb2, EN_DirMom.Mb3, EN_DirMom.MaXmY, EN_DirMom.MaXmZ, EN_DirMom.MaYmZ
                                        MsgBox("Se ha definido un momento repartido - No calculado -")
                                End Select
                            Case CCargaBarra.TiposCarga.Termica
                                ' Temperature only enters the axial law. Its stiffness term is the
                                ' product of section A, material E and the material's Term factor.
                                If Ley = EN_Esf.Nx Then
                                    Dim Mat As Integer = mvarColBarras(Ib).Material(Me)
                                    Dim AE As Double
                                    AE = mvarColSeccion(mvarColBarras(Ib).Seccion).A * mvarColSeccion.Materiales.Item(Mat).E(Ud_Fza, Ud_Longitud) * mvarColSeccion.Materiales.Item(Mat).Term
                                    V += ValorEmp_TE(Ley, X, .V1, L, AE)
                                End If
                            Case CCargaBarra.TiposCarga.Pretensado
                                Dim R, L1, L2 As Double
                                Dim N1, N2, DX, DZ As Double
                                R = .Fpret() : L1 = .L1 : N1 = .V1 : L2 = .L2 : N2 = .V2
                                'Calcula la longitud del cable y mediante triangulos semejantes especifica la longitud en cada punto
                                Dim Longitud As Double = Math.Sqrt((N1 - L1) ^ 2 + (N2 - L2) ^ 2)
                                'Si no existe longitud de cable
                                If Longitud = 0 Then
                                Else
                                    ' Cable force R is resolved into DX and DZ. Each anchor
                                    ' receives a force in Z, a force in X and an Mb2 moment, with
                                    ' opposite signs at L1 and N1, making six contributions.
                                    DX = (N2 - L2) / Longitud
                                    DZ = (N1 - L1) / Longitud
                                    V += ValorEmp_CP(Ley, X, R * DX, L1, EN_Dir.Z, L, mvarColBarras(Ib), Meter_Cargas, ry)
                                    V += ValorEmp_CP(Ley, X, R * DZ, L1, EN_Dir.X, L, mvarColBarras(Ib), Meter_Cargas, ry)
                                    V += ValorEmp_MB(Ley, X, R * DZ * L2, L1, EN_DirMom.Mb2, L, mvarColBarras(Ib), Meter_Cargas, ry)
                                    V += ValorEmp_CP(Ley, X, -R * DX, N1, EN_Dir.Z, L, mvarColBarras(Ib), Meter_Cargas, ry)
                                    V += ValorEmp_CP(Ley, X, -R * DZ, N1, EN_Dir.X, L, mvarColBarras(Ib), Meter_Cargas, ry)
                                    V += ValorEmp_MB(Ley, X, -R * DZ * N2, N1, EN_DirMom.Mb2, L, mvarColBarras(Ib), Meter_Cargas, ry)
                                End If
                        End Select
                    End If
                End With
            Next

            ValorEmpLey = V
            Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Gives the value of law Ley at X from the matrix end results only, by linear interpolation
    ''' over the bar length. When Ley is disabled in mvarOrdL, nothing is computed and the result is
    ''' 0.
    ''' </summary>
    Public Function DimeValorEsfuerzoPunto_DebidoMatricial(ByVal Est As Integer, ByVal Ley As Integer, ByVal Ib As Integer, ByVal X As Double) As Double
        If mvarOrdL(Ley) Then
            Dim NC As Integer
            ' This uses the same count as ValDeformation: NC is the rank of Ley among the enabled
            ' flags.
            For i As Integer = 1 To Ley
                If mvarOrdL(i) Then
                    NC = NC + 1
                End If
            Next
            Dim Pi As Double = ResCalcEsfuerzo(1, NC, Ib, Est)
            Dim PF As Double = ResCalcEsfuerzo(2, NC, Ib, Est)
            '*****MEsfCarga. val_diag_lineal calcula la pendiente de la variación que llega a la barra y a partir de esa pendiente y de la distancia hasta el punto X.
            '       No suma los efectos de las cargas
            Return val_diag_lineal(Pi, PF, mvarColBarras(Ib).L, X)
        Else
            'El cálculo se hará después
        End If
    End Function

End Class
