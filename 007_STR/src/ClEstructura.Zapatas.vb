' Adds to ClEstructura the zapata workflow and several screen helpers. GenerarZapatas creates one
' Zapata for each selected node that has none yet, using TieneZapata to check, and sizes its
' column from the sections of the bars meeting that node. GeneraAccionesEnZapatas later rebuilds
' each Zapata's hipótesis from the combinations flagged DimZapatas, using reactions from
' CalcReaccion, so it needs the structure to be calculated first. Other members find the bar, bar
' midpoint or node under a screen point, scan the active diagram for its extremes, draw the
' structure shifted by a drag, and show the licence form. The nested Archivo class reads a file
' through ModLeerArchivo and rewrites decimal separators in lines being written.
Imports SW.Util
Imports TallaVik

Partial Public Class ClEstructura


#Region "Dims"

#End Region

    ''' <summary>
    ''' Carga los valores de numeros de puntos de integración habitualmente usados y que son multiplos del NPI asignado a 
    ''' la estructura.</summary>
    ''' <param name="NumeroDivisiones">Puntos de integración (número de divisiones)</param>
    Public Function CargarComboDivisiones(ByRef Combo As ComboBox, Optional ByVal NumeroDivisiones As Integer = 0) As Boolean
        Try

            ' A zero argument means the list is built from the structure's own mvarNPI, so callers
            ' can omit the value.
            If NumeroDivisiones = 0 Then NumeroDivisiones = mvarNPI

            Combo.Items.Clear()

            Dim I As Integer
            Dim Vr As Double

            Dim A As Integer = NumeroDivisiones + 1

            For I = 0 To A
                Vr = (A + I) / (1 + I)
                If Vr = Int(Vr) Then
                    Combo.Items.Add(Vr)
                End If
            Next

            ' An even N also gets the entry "1", added as a string while the loop adds Double
            ' values. For N = 4 the combo ends up as 5, 3, 2, "1".
            If NumeroDivisiones / 2 = Int(NumeroDivisiones / 2) Then
                Combo.Items.Add("1")
            End If

            ' The last entry is preselected, which is "1" for an even N and 2 for an odd N greater
            ' than 1. The function returns False only when an exception was reported.
            If Combo.Items.Count > 0 Then Combo.SelectedIndex = Combo.Items.Count - 1

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Does a linear scan of every Zapata and every column in its PilaresZapata, both 1-based, for
    ''' a column attached to this node index. It returns False when no zapata collection exists yet,
    ''' and also after reporting an exception.
    ''' </summary>
    Function TieneZapata(Nudo As Integer) As Boolean
        Try
            If _Zapatas Is Nothing Then Return False

            Dim I As Integer
            Dim J As Integer

            For I = 1 To _Zapatas.Zapatas.Count
                For J = 1 To _Zapatas.Zapatas(I).PilaresZapata.Count
                    If _Zapatas.Zapatas(I).PilaresZapata(J).Nudo = Nudo Then Return True
                Next
            Next I
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Function GenerarZapatas() As Boolean
        Try
            Dim FL As MITEVEX.FListaMensajes
            Dim ConErrores As Boolean

            ' Nothing is created unless at least one node is selected; otherwise the user is only
            ' asked to select nodes.
            If mvarColNudos.Hay_seleccion Then
                FL = New MITEVEX.FListaMensajes
                ConErrores = False

                Dim I As Integer
                ' The first pass only collects messages. If any selected node already has a
                ' zapata, the list is shown and no zapata is created, so a node never receives a
                ' second one.
                For I = 1 To Me.ColNudos.Count
                    If Me.ColNudos(I).Selected Then
                        If TieneZapata(I) Then
                            FL.NuevaLinea("El nudo " & I.ToString & " ya tiene zapata")
                            ConErrores = True
                        End If
                    End If
                Next

                If ConErrores Then
                    FL.ShowDialog()
                Else

                    ' All options in FZapatas are read once and applied identically to every
                    ' selected node.
                    Dim FU As New FZapatas
                    If FU.ShowDialog() = Windows.Forms.DialogResult.OK Then

                        ' The collection is created lazily, on the first accepted generation.
                        If _Zapatas Is Nothing Then _Zapatas = New RenlaVan.EHE08.Zapatas


                        Dim NumeroZapatas As Integer

                        Dim J As Integer
                        For J = 1 To Me.ColNudos.Count
                            If Me.ColNudos(J).Selected Then

                                Dim UN As RenlaVan.EHE08.Zapata
                                ' The key is "Z" plus the node index. Uniqueness relies on the
                                ' TieneZapata pass above, because a node that already has a zapata
                                ' aborts the whole operation.
                                UN = _Zapatas.Zapatas.Add("Z" & J.ToString)
                                NumeroZapatas += 1

                                ' Combo indexes 1 to 3 map directly to TipoConexion. Any other
                                ' index, including -1 when nothing is chosen, gives 0.
                                Select Case FU.CoConexion.SelectedIndex
                                    '1-Totalmente empotrada, 2-Articulada, 3-Zapata central, 0-Sin definir
                                    Case 1
                                        UN.TipoConexion = 1
                                    Case 2
                                        UN.TipoConexion = 2
                                    Case 3
                                        UN.TipoConexion = 3
                                    Case Else
                                        UN.TipoConexion = 0
                                End Select


                                ' Indexes 0 and 1 mark the zapata as rectangular, which later
                                ' enables eccentricities. Index 2 only changes the first plan
                                ' contour to circular and leaves EsRectangular unset.
                                Dim EsRectangular As Boolean

                                '0-Cuadrada, 1-Rectangular, 2-Circular
                                Select Case FU.CoForma.SelectedIndex
                                    Case 0
                                        UN.Cuadrada = True
                                        EsRectangular = True
                                    Case 1
                                        UN.Cuadrada = False
                                        EsRectangular = True
                                    Case 2
                                        UN.GeometriaPlanta.ColContornos(1).TipoContorno = JaldaFen.ClContorno.TiposContorno.Circular
                                End Select


                                ' The two offsets are never assigned here, so the column is added
                                ' with zero offset from the zapata.
                                Dim Despl_U_P As Double
                                Dim Despl_V_P As Double
                                Dim En As Double = 0
                                Dim Ca As Double = 0

                                Dim K As Integer
                                ' Every bar whose negative or positive end is node J overwrites En
                                ' and Ca. The last connected bar in collection order therefore
                                ' decides the column size, and both stay 0 when no bar touches the
                                ' node.
                                For K = 1 To Me.ColBarras.Count
                                    If Me.ColBarras(K).NNeg = J Or Me.ColBarras(K).NPos = J Then

                                        Dim Sec As Integer = Me.ColBarras(K).Seccion
                                        Dim Se As JaldaFen.ClSeccion = ColSeccion.Item(Sec)

                                        Dim NewAmp As Double = 0
                                        Dim NewCan As Double = 0

                                        ' The section is fetched again and the scratch arguments
                                        ' are reset before CantoMax, so each query starts from
                                        ' zeroed inputs.
                                        En = Se.AnchoMax(NewAmp, NewCan)
                                        Se = ColSeccion.Item(Sec)
                                        NewCan = 0
                                        NewAmp = 0
                                        Ca = Se.CantoMax(NewCan, NewAmp)

                                        Dim ElAng As Double = Me.ColBarras(K).Incl
                                        ' Only inclined bars with a non-square section need
                                        ' attention, because a square section gives the same
                                        ' footprint in any orientation.
                                        If ElAng <> 0 And En <> Ca Then

                                            FL.NuevaLinea("** Cuidado con la orientación de las zapatas. Se realiza según los EJES GLOBALES DE LA ESTRUCTURA ***")

                                            ' Incl is taken in radians, converted to degrees, made
                                            ' positive and reduced below 360. For example, Incl =
                                            ' π/2 gives 90°, which swaps width and depth. Incl =
                                            ' 0.5 gives about 28.6°, which only adds warnings.
                                            Dim Ang As Double = Math.Abs(ElAng * 180 / Math.PI)
                                            Do While Ang >= 360
                                                Ang -= 360
                                            Loop

                                            ' Angles within 10° of 90 or 270 swap width and depth.
                                            ' Angles near 0 or 180 keep the sizes and are reported
                                            ' for manual checking together with the general
                                            ' orientation warning.
                                            If (Ang > 80 And Ang < 100) Or (Ang > 260 And Ang < 280) Then
                                                'Está orientada con el lado menor en el sentido de la barra
                                                Dim U As Double = En
                                                En = Ca
                                                Ca = U
                                            Else
                                                FL.NuevaLinea("La zapata del nudo " & J.ToString & " requiere un estudio especial")
                                                FL.NuevaLinea("El pilar no está orientado según los ejes globales.")
                                                FL.NuevaLinea("Compruebe las medidas asignadas.")
                                            End If

                                        End If


                                    End If
                                Next K


                                ' The node index J stored here is what TieneZapata matches later.
                                ' Ca and En are passed in that order as the column dimensions.
                                UN.PilaresZapata.Add("Pilar", Despl_U_P, Despl_V_P, Ca, En, J)
                                If EsRectangular Then
                                    ' Eccentricities are read only for square or rectangular
                                    ' shapes and only when CoUbicacion is 1. They are converted
                                    ' with the A_Double string extension.
                                    If FU.CoUbicacion.SelectedIndex = 1 Then
                                        '0-Centrado, 1-Excentrico, pero solo para zapatas rectangulares
                                        UN.Exc_U_Pos = FU.TExcUpos.Text.A_Double
                                        UN.Exc_U_Neg = FU.TExcUneg.Text.A_Double
                                        UN.Exc_V_Pos = FU.TExcVPos.Text.A_Double
                                        UN.Exc_V_Neg = FU.TExcVNeg.Text.A_Double
                                    End If
                                End If


                            End If
                        Next

                        ' The count goes into the same message list as any orientation warnings,
                        ' so the user sees all of them in one dialog.
                        FL.NuevaLinea(NumeroZapatas.ToString & " zapatas generadas")
                        FL.ShowDialog()

                    End If
                    ' The options form is disposed whether or not the user confirmed it. FL is
                    ' disposed further down on both the error path and the normal path.
                    FU.Dispose()

                End If
                FL.Dispose()
            Else
                MsgBox("Seleccione antes los nudos")
            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Must run after the structure is calculated, because it reads reactions through CalcReaccion.
    ''' Each zapata's hipótesis are cleared and rebuilt, so repeated calls do not accumulate.
    ''' </summary>
    Function GeneraAccionesEnZapatas() As Boolean
        Try

            If _Zapatas Is Nothing Then Return False

            'Necesita estar calculada la estructura

            Dim II As Integer, JJ As Integer
            Dim UN As RenlaVan.EHE08.Zapata
            Dim NC As Integer
            Dim Orden As Integer

            For JJ = 1 To _Zapatas.Zapatas.Count
                UN = _Zapatas.Zapatas(JJ)
                UN.Hipotesis.Clear()

                NC = 0
                ' NC counts only the combinations flagged DimZapatas. Hipotesis(NC) is therefore
                ' always the entry just added for combination II.
                For II = 1 To Me.ColCombi.Count
                    If Me.ColCombi(II).DimZapatas Then
                        NC += 1
                        ' Every hipótesis is added with the same situation type and a factor of 1,
                        ' named after the combination.
                        UN.Hipotesis.Add(Me.ColCombi(II).Nombre, BelreMex.EHE08.TiposSituacion.AceroVigas, 1)

                        Dim MM As Integer
                        For MM = 1 To UN.PilaresZapata.Count
                            Orden = UN.PilaresZapata(MM).Nudo
                            ' R1 and R2 are sized 0 to 6 and only indexes 1 to 6 are used, one per
                            ' degree of freedom. Degrees not active in OrdG stay 0.
                            Dim R1(6), R2(6) As Double
                            Dim M As Integer
                            For M = 1 To 6
                                If OrdG(M) Then
                                    ' OrdG(M) gives the local position of degree M, and GDL is the
                                    ' number of degrees per node. For node 3 with GDL = 6 and
                                    ' OrdG(3) = 3, the global number is (3 - 1) * 6 + 3 = 15.
                                    Dim OrdGenerico As Integer = ((Orden - 1) * GDL) + OrdG(M)

                                    CalcReaccion(OrdGenerico, 2, II, R1(M), R2(M))  'OK con el puntero de combinación no
                                End If
                            Next M

                            ' Each reaction is rounded to five decimals by formatting and
                            ' reparsing, then its sign is reversed to give the action the column
                            ' transmits. Component 3 becomes N, 1 and 2 become QU and QV, and 4
                            ' and 5 become MU and MV. Component 6 is not stored.
                            UN.Hipotesis(NC).Pilar_N(MM) = -CDbl(Format(R1(3), "0.00000"))
                            UN.Hipotesis(NC).Pilar_QU(MM) = -CDbl(Format(R1(1), "0.00000"))
                            UN.Hipotesis(NC).Pilar_QV(MM) = -CDbl(Format(R1(2), "0.00000"))
                            UN.Hipotesis(NC).Pilar_MU(MM) = -CDbl(Format(R1(4), "0.00000"))
                            UN.Hipotesis(NC).Pilar_MV(MM) = -CDbl(Format(R1(5), "0.00000"))
                        Next MM
                    End If
                Next II
                UN = Nothing

            Next JJ

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Scans every bar at NPI + 1 equally spaced stations and returns the extremes through the
    ''' ByRef arguments, both over all bars and over the selected ones only. The incoming values are
    ''' the starting bounds, so with the default zeros a maximum is recorded only if positive and a
    ''' minimum only if negative.
    ''' </summary>
    Function DimeValoresMaximosLeyActual(Optional ByRef MaxValue As Double = 0, Optional ByRef MinValue As Double = 0, Optional ByRef MaxBarra As Integer = 0, Optional ByRef MaxSecc As Double = 0, Optional ByRef MinBarra As Integer = 0, Optional ByRef MinSecc As Double = 0, Optional ByRef MaxVSel As Double = 0, Optional ByRef MinVSel As Double = 0, Optional ByRef MaxBSel As Integer = 0, Optional ByRef MaxSSel As Double = 0, Optional ByRef MinBSel As Integer = 0, Optional ByRef MinSSel As Double = 0, Optional ByRef DarMensaje As Boolean = False) As Boolean

        Try
            ' Returns False without touching the outputs when the structure is not calculated.
            If mvarEstaCalculada = False Then Exit Function

            Dim DatoInicio As Double
            Dim DatoFin As Double
            Dim Xs As Integer
            Dim Direccion As Integer

            ' Direccion is set only in phase 310. In other phases it stays 0 and is not used.
            Select Case ModGlobal.Fase
                Case 310
                    Direccion = mvarLeyDeformadaDireccion
            End Select

            Dim B As Integer
            For B = 1 To mvarColBarras.Count
                For Xs = 0 To mvarNPI

                    ' For example, with L = 5, NPI = 10 and Xs = 3, the station lies at 5 * 3 / 10
                    ' = 1.5 along the bar.
                    Dim Va_Abscisa As Double = (Xs * mvarColBarras.Item(B).L) / mvarNPI
                    DatoInicio = 0
                    DatoFin = 0

                    Select Case ModGlobal.Fase
                        Case 310
                            ' In phase 310 the direction picks the X, Y or Z vectors. When only
                            ' the minimum law is active, DatoInicio stays 0 and only DatoFin
                            ' carries data.
                            If Direccion = 1 Then
                                If LEY_XMAX Then
                                    DatoInicio = VECT_XMAX(B, Xs)
                                    DatoFin = DatoInicio
                                End If
                                If LEY_XMIN Then DatoFin = VECT_XMIN(B, Xs)
                            ElseIf Direccion = 2 Then
                                If LEY_YMAX Then
                                    DatoInicio = VECT_YMAX(B, Xs)
                                    DatoFin = DatoInicio
                                End If
                                If LEY_YMIN Then DatoFin = VECT_YMIN(B, Xs)

                            ElseIf Direccion = 3 Then
                                If LEY_ZMAX Then
                                    DatoInicio = VECT_ZMAX(B, Xs)
                                    DatoFin = DatoInicio
                                End If
                                If LEY_ZMIN Then DatoFin = VECT_ZMIN(B, Xs)
                            End If

                        ' In these phases the Y assignments come after the Z ones, so when both
                        ' laws are active the Y values win.
                        Case 301 To 306, 307
                            If LEY_ZMAX Then DatoInicio = VECT_ZMAX(B, Xs)
                            If LEY_ZMIN Then DatoFin = VECT_ZMIN(B, Xs)
                            If LEY_YMAX Then DatoInicio = VECT_YMAX(B, Xs)
                            If LEY_YMIN Then DatoFin = VECT_YMIN(B, Xs)
                    End Select


                    If DatoInicio > MaxValue Then
                        MaxValue = DatoInicio
                        MaxBarra = B
                        MaxSecc = Va_Abscisa
                    End If
                    ' DatoFin is lowered to DatoInicio so the minimum uses the smaller of the two
                    ' values. For example, a station with only a maximum law of -3 leaves DatoFin
                    ' = 0, which becomes -3 here.
                    If DatoInicio < DatoFin Then DatoFin = DatoInicio
                    If DatoFin < MinValue Then
                        MinValue = DatoFin
                        MinBarra = B
                        MinSecc = Va_Abscisa
                    End If
                    'Comprobamos si la barra está seleccionada
                    If mvarColBarras(B).Selected Then
                        If DatoInicio > MaxVSel Then
                            MaxVSel = DatoInicio
                            MaxBSel = B
                            MaxSSel = Va_Abscisa
                        End If
                        If DatoInicio < DatoFin Then DatoFin = DatoInicio
                        If DatoFin < MinVSel Then
                            MinVSel = DatoFin
                            MinBSel = B
                            MinSSel = Va_Abscisa
                        End If
                    End If
                Next Xs
            Next B

            ' Only bars that actually set an extreme, with index greater than 0, are included in
            ' the report.
            If DarMensaje Then
                Dim Cadena As String = ""
                If MaxBarra > 0 Then
                    Cadena = "MAXIMO: " & vbCrLf & _
                             "Barra : " & MaxBarra & vbCrLf & _
                             "Sección: " & MaxSecc & vbCrLf & _
                             "Valor: " & MaxValue
                End If
                If MinBarra > 0 Then
                    Cadena &= vbCrLf & vbCrLf & _
                              "MÍNIMO: " & vbCrLf & _
                              "Barra : " & MinBarra & vbCrLf & _
                              "Sección: " & MinSecc & vbCrLf & _
                              "Valor: " & MinValue
                End If
                Cadena &= vbCrLf & vbCrLf & vbCrLf & vbCrLf

                If mvarColBarras.Hay_seleccion Then
                    Cadena &= "SELECCION " & vbCrLf & vbCrLf
                    If MaxBSel > 0 Then
                        Cadena &= "MAXIMO: " & vbCrLf & _
                                 "Barra : " & MaxBSel & vbCrLf & _
                                 "Sección: " & MaxSSel & vbCrLf & _
                                 "Valor: " & MaxVSel
                    End If
                    If MinBSel > 0 Then
                        Cadena &= vbCrLf & vbCrLf & _
                                  "MÍNIMO: " & vbCrLf & _
                                  "Barra : " & MinBSel & vbCrLf & _
                                  "Sección: " & MinSSel & vbCrLf & _
                                  "Valor: " & MinVSel
                    End If

                End If

                ' If no extreme was found and no bars are selected, the text holds only the four
                ' line breaks, and the all-zero message is shown instead.
                If Cadena = vbCrLf & vbCrLf & vbCrLf & vbCrLf Then
                    MsgBox("Todos los valores son igual a cero")
                Else
                    MsgBox(Cadena)
                End If

            End If

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function


    ''' <summary>
    ''' Returns True when at least one visible bar lies within the session's action radius of the
    ''' screen point. The first hit goes to Barra, and each later hit overwrites RespBarra2, so it
    ''' ends up holding the last of the other hits.
    ''' </summary>
    Function Pointer_On_Member(ByRef Barra As Integer, ByVal CXPantalla As Double, ByVal CZPantalla As Double, Optional ByRef RespBarra2 As Integer = 0) As Boolean
        Try

            Barra = 0
            RespBarra2 = 0
            Dim I As Integer
            Dim II As Integer
            Dim YaHayUno As Boolean = False


            ' A zero horizontal scale returns False with both outputs reset to 0.
            If Me.mvarVA.EscalaX <> 0 Then
                II = Me.ColBarras.Count
                Dim RadioP As Single = Sesion.RadioAccion_px

                For I = 1 To II
                    If Barra_EstaVisible(I) Then

                        Dim UnaBarra As CBarra = mvarColBarras(I)
                        Dim PDef As New PointF(CXPantalla, CZPantalla)
                        ' The bar is tested against the screen coordinates Xp and Zp of its two
                        ' end nodes.
                        Dim PInicio As New PointF(mvarColNudos(UnaBarra.NNeg).Xp, mvarColNudos(UnaBarra.NNeg).Zp)
                        Dim PFinal As New PointF(mvarColNudos(UnaBarra.NPos).Xp, mvarColNudos(UnaBarra.NPos).Zp)
                        If mvarVA.PunteroSobreLinea(PDef, PInicio, PFinal, RadioP) Then
                            If YaHayUno Then
                                RespBarra2 = I
                            Else
                                YaHayUno = True
                                Barra = I
                            End If
                        End If

                        UnaBarra = Nothing

                    End If
                Next

            End If
            Return (YaHayUno)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns at the first visible bar, in collection order, whose midpoint lies within the action
    ''' radius. If there is no hit, it falls through with Barra = 0 and returns False.
    ''' </summary>
    Function Pointer_On_MiddleMember(ByRef Barra As Integer, ByVal CXPantalla As Double, ByVal CZPantalla As Double) As Boolean
        Try

            Barra = 0
            Dim I As Integer
            Dim II As Integer
            '1 - Vemos si toca algún punto medio
            Dim ESTA As Boolean = False

            If Me.mvarVA.EscalaX <> 0 Then
                II = Me.ColBarras.Count
                Dim RadioP As Single = Sesion.RadioAccion_px

                For I = 1 To II
                    If Barra_EstaVisible(I) Then
                        Dim UnaBarra As CBarra = mvarColBarras(I)
                        If mvarVA.PunteroSobrePunto(New PointF(CXPantalla, CZPantalla), New PointF(UnaBarra.Xp_PuntoMedio, UnaBarra.Zp_PuntoMedio), RadioP) = True Then
                            ESTA = True
                            Barra = I
                            Return True
                        End If
                        UnaBarra = Nothing

                    End If
                Next
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Function Pointer_On_Node(ByRef Node As Integer, ByVal CXPantalla As Double, ByVal CZPantalla As Double,
                             ByRef ValorCoordenadaFija As Double, Optional ByRef RespNode2 As Integer = 0) As Boolean
        'Si se pasa un valor a la coordenada fija, solo tendrá en cuenta los nudos que tengan este valor en dicha coordenada
        'ValorCoordenadaFija contiene el valor del punto donde hay que buscar, nunca debe ser cero
        Try
            Node = 0
            RespNode2 = 0
            Dim I As Integer
            '1 - Vemos si toca algún nudo
            Dim YaHayUno As Boolean = False
            If Me.mvarVA.EscalaX <> 0 Then
                Dim RadioP As Single = Sesion.RadioAccion_px
                For I = 1 To Me.ColNudos.Count
                    Dim UnNudo As CNudo = Me.ColNudos(I)
                    If Nudo_EstaVisible(I) Then
                        If mvarVA.PunteroSobrePunto(New PointF(CXPantalla, CZPantalla), New PointF(UnNudo.Xp, UnNudo.Zp), RadioP) = True Then
                            ' After the first hit, a node replaces the current one only if its
                            ' coordinate on the axis chosen by PlanoTrabajo (0 is Y, 2 is Z, 1 is
                            ' X) exactly equals ValorCoordenadaFija. The replaced node moves to
                            ' RespNode2. For example, with plane 0 and Y = 3, a first hit on node
                            ' 4 at Y = 0 and a later hit on node 9 at Y = 3 give Node = 9 and
                            ' RespNode2 = 4.
                            If YaHayUno Then
                                YaHayUno = True

                                If Me.PlanoTrabajo = 0 Then
                                    If Node > 0 Then
                                        If Me.ColNudos(Node).Y = ValorCoordenadaFija Then
                                            YaHayUno = True
                                        End If
                                    End If

                                    If Me.ColNudos(I).Y = ValorCoordenadaFija Then
                                        RespNode2 = Node
                                        Node = I
                                        YaHayUno = True
                                    End If

                                ElseIf Me.PlanoTrabajo = 2 Then
                                    If Node > 0 Then
                                        If Me.ColNudos(Node).Z = ValorCoordenadaFija Then
                                            YaHayUno = True
                                        End If
                                    End If

                                    If Me.ColNudos(I).Z = ValorCoordenadaFija Then
                                        RespNode2 = Node
                                        Node = I
                                        YaHayUno = True
                                    End If

                                ElseIf Me.PlanoTrabajo = 1 Then
                                    If Node > 0 Then
                                        If Me.ColNudos(Node).X = ValorCoordenadaFija Then
                                            YaHayUno = True
                                        End If
                                    End If

                                    If Me.ColNudos(I).X = ValorCoordenadaFija Then
                                        RespNode2 = Node
                                        Node = I
                                        YaHayUno = True
                                    End If
                                End If
                            Else
                                ' The first node under the pointer is taken whatever its
                                ' coordinate, so Node is filled even when no node matches the
                                ' fixed value.
                                If YaHayUno = False Then
                                    YaHayUno = True
                                    Node = I
                                End If
                            End If
                        End If

                    End If

                    UnNudo = Nothing
                Next
            End If
            Return (YaHayUno)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#Region "Licencia"

    ''' <summary>
    ''' Gestor de Licencia de STR2014</summary>
    Public Shared Function MostrarLicencia(Optional ByVal ForzarMostrarPantalla As Boolean = False) As Boolean
        ' Shared, so it can be called before any structure exists. It returns True only when the
        ' form was shown, and returns False when the setting suppresses it.
        Try
            ' _NoMostrarLicenciaAlIniciar me interesa si es True asi que si es TRUE no paso
            If ForzarMostrarPantalla Or Not My.Settings._NoMostrarLicenciaAlIniciar Then
                Dim FL As New FLicencia
                FL.ShowDialog()
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Zero for both limits disables the check. Otherwise a point must be above -100 on both axes
    ''' and below the limits. With limits of 800 and 600, the point (-50, 300) passes and (-150,
    ''' 300) fails.
    ''' </summary>
    Function EstaDentroLimites(ByVal Xs As Double, ByVal Zs As Double) As Boolean
        Try

            If _LimiteXs = 0 And _LimiteZs = 0 Then Return True

            If Xs > -100 And Zs > -100 Then
                If Xs < _LimiteXs And Zs < _LimiteZs Then
                    Return True
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Function DibujarEstructuraDesplazada(ByRef SD As Graphics, ByVal Desde As PointF, ByVal Hasta As PointF) As Boolean
        Try
            ' The drag vector is drawn first, so it still appears when the scale is zero and the
            ' method exits.
            SD.DrawLine(Pens.DarkGray, Desde.X, Desde.Y, Hasta.X, Hasta.Y)

            Dim EsXV As Double = Me.VA.EscalaX
            If EsXV = 0 Then Exit Function

            'Xs mas los desplazamientos
            Dim Xs0 = Me.VA.XsOrigen
            Dim Zs0 = Me.VA.YsOrigen

            ' The screen origin is moved by the drag vector. The vertical component is added
            ' directly because displacements are taken upward.
            Dim Xs = Xs0 + (Hasta.X - Desde.X)
            Dim Zs = Zs0 + (Hasta.Y - Desde.Y) 'los despl se toman hacia arriba

            Dim LaBarra As CBarra
            Dim Zp_0 As Double, Xp_0 As Double
            Dim Zp_L As Double, Xp_L As Double
            Dim Zs_0 As Single, Xs_0 As Single
            Dim Zs_L As Single, Xs_L As Single

            Dim J As Integer
            For J = 1 To Me.ColBarras.Count
                LaBarra = Me.ColBarras(J)

                Xp_0 = Me.ColNudos.Item(LaBarra.NNeg).Xp
                Zp_0 = Me.ColNudos.Item(LaBarra.NNeg).Zp

                Xp_L = Me.ColNudos.Item(LaBarra.NPos).Xp
                Zp_L = Me.ColNudos.Item(LaBarra.NPos).Zp

                ' Both axes use EscalaX. For example, with Xp = 2, EscalaX = 50, XsOrigen = 100
                ' and a drag of +10, the bar end is drawn at x = 210.
                Xs_0 = (Xp_0 * EsXV) + Xs
                Zs_0 = (Zp_0 * EsXV) + Zs

                Xs_L = (Xp_L * EsXV) + Xs
                Zs_L = (Zp_L * EsXV) + Zs

                ' A bar is drawn only when both of its ends pass EstaDentroLimites. A bar with
                ' only one end inside is not drawn at all.
                If EstaDentroLimites(Xs_0, Zs_0) Then
                    If EstaDentroLimites(Xs_L, Zs_L) Then
                        SD.DrawLine(Pens.Black, Xs_0, Zs_0, Xs_L, Zs_L)
                    End If
                End If

                LaBarra = Nothing
            Next J


        Catch ex As Exception
        End Try
    End Function

#Region "Archivo"
    Partial Public Class Archivo

        ''' <summary>
        ''' Maps Nothing or blank text to "0" and otherwise strips every space. For example, " 1 + 2
        ''' " becomes "1+2". On an exception it returns the text as it was at that moment.
        ''' </summary>
        Private Shared Function Expresion(ByVal TextoInicial As String) As String
            Try
                If TextoInicial Is Nothing Then Return "0"
                If TextoInicial.Trim = "" Then Return "0"

                'Reemplazamos los espacios en blanco
                TextoInicial = TextoInicial.Replace(" ", "")

                Return TextoInicial

            Catch ex As Exception
                MostrarError(ex, "")
                Return TextoInicial
            End Try
        End Function

        ''' <summary>
        ''' Apertura y lectura del cdb completo </summary>
        Public Shared Function Leer(ByRef Estr As ClEstructura, ByVal NombreArchivo As String, _
              Optional ByRef LInfo1 As ToolStripStatusLabel = Nothing, _
              Optional ByRef LInfo2 As ToolStripStatusLabel = Nothing) As Boolean
            ' NombreArchivo is assigned before LeerArchivoAscii receives the structure. The result
            ' is True only when the read succeeds and ComprobarClave(True) does not return False.
            ' A failed read, or an exception, leaves the default False.
            Try
                'MODULO: LEER
                Estr.NombreArchivo = NombreArchivo

                If ModLeerArchivo.LeerArchivoAscii(Estr, LInfo1, LInfo2) Then
                    If Estr.ComprobarClave(True) = False Then Return False
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        Private Shared Sub ImprimeLinea(ByRef Contenido As String, ByVal Linea As String, _
                                        Optional ByVal DejarPunto As Boolean = False)
            ' Each call prepends a line break, so Contenido starts with one before its first line.
            ' When the decimal separator is not ".", periods are removed from non-comment lines
            ' unless DejarPunto is set, and then the separator becomes ".". For example, with ","
            ' the line "1.234,5" becomes "1234.5".
            Try

                Dim SDs As String = ModGlobal.gl_SepDec
                If SDs <> "." Then
                    If Linea <> "" Then
                        ' Lines starting with *, >, c or C count as comments and keep their
                        ' periods, although their separators are still replaced. The empty check
                        ' prevents Substring from failing on an empty line.
                        Select Case Linea.Substring(0, 1)
                            'Si es comentario
                            Case "*", ">", "c", "C"
                            Case Else
                                If DejarPunto = False Then Linea = Linea.Replace(".", "")
                        End Select
                    End If
                    Linea = Linea.Replace(SDs, ".")
                End If

                Contenido &= vbCrLf & Linea

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

    End Class
#End Region


End Class
