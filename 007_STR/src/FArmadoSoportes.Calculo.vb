' Builds and processes the rows of a column check list for bars: each row holds a bar end, a load
' combination, first-order axial force and two bending moments read from the structure model Estr,
' plus buckling lengths and factors. NuevaLinea appends the rows; EfectosSegundoOrden then reads
' back the same cells by fixed column indexes and writes second-order moments into the _ColMpy and
' _ColMpz columns, so rows must be added first. AsignarArmado walks every row and hands it to
' AsignarArmadoLinea, and CumpleParametros checks a reinforcement layout against ratio and spacing
' limits. Progress is shown through pb1 and the wait cursor.
Imports TallaVik
Imports BelreMex
Imports JaldaFen

Partial Public Class FArmadoSoportes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one row per checked bar end and axis; every method here addresses its cells by column
    ''' index, so the order of SubItems.Add calls in NuevaLinea fixes the layout.
    ''' </summary>
    Public WithEvents LV As ListView
    ''' <summary>
    ''' Read once per run of EfectosSegundoOrden and passed as the last argument of the
    ''' approximate-method eccentricity call.
    ''' </summary>
    Public WithEvents ChNoLimitarEsbelted As CheckBox

    'NUMERO DE COLUMNA EN LISTVIEW
#Region "listview"
    ''' <summary>
    ''' Appends one row for bar Ib at the end Extremo (0 = start node NNeg, 1 = end node NPos), or
    ''' two identical rows when CoTipoSegundoOrden is at index 0, so that EfectosSegundoOrden can
    ''' check My on the first and Mz on the second. Errors are shown to the user and the row being
    ''' built is dropped.
    ''' </summary>
    Private Function NuevaLinea(ByVal Ib As Integer, ByVal Combi As Integer, ByVal Extremo As Integer, ByVal Ley As Integer, ByVal TipoConco As Integer, ByVal Observacion As String) As Boolean
        Try
            Dim MdZ As Double
            Dim L As Double
            Dim Seccion As Integer
            Dim Defor As String = "", Defor_nv As String = ""
            Dim fi As Double

            Dim nveces As Integer
            Dim NumVeces As Integer
            Dim EstadoNd As String
            Dim CalculadoSegundoOrden As Boolean
            ' The second pass produces an identical row; the axis split happens later in
            ' EfectosSegundoOrden, which alternates the axis row by row.
            If CoTipoSegundoOrden.SelectedIndex = 0 Then
                NumVeces = 2
            Else
                NumVeces = 1
            End If
            Dim NdMat As Double = TMatricialMayAxil.Text.A_Double(False)
            Dim MdMat As Double = TMatricialMayFlector.Text.A_Double(False)
            Dim Diag As String
            For nveces = 1 To NumVeces 'cantidad de veces para poder intercambiar la falla en my o en mz
                Estr.LeyConcomitante = Ley
                Estr.LeyConcomitanteTipo = TipoConco
                'comprobación de que la combinación se encuentra calculada
                If Estr.ColCombi(Combi).CalculadoSegundoOrden Then CalculadoSegundoOrden = True
                Dim B As CBarra = Estr.ColBarras(Ib)
                Dim Objeto0 As New ListViewItem
                ' Unnamed bars show only their index; named ones show index-name.
                If Estr.ColBarras(Ib).Nombre = "" Then
                    Objeto0.Text = Ib
                Else
                    Objeto0.Text = Ib & "-" & Estr.ColBarras(Ib).Nombre
                End If
                Objeto0.SubItems.Add(B.L)
                'betay
                Dim LJ0 As Double
                Dim LJ1 As Double
                ' L is the position along the bar where forces are read: 0 at the start, the full
                ' length B.L at the end.
                If Extremo = 0 Then L = 0
                If Extremo = 1 Then L = B.L
                ' The length, beta and beta·L columns are only added when second order is not
                ' ignored (option 0); EfectosSegundoOrden reads them only in that same case.
                If OSegundoOrden_0.Checked = False Then
                    LJ0 = DimeLongitudPilar(Ib, "y", Combi, L, Ley, TipoConco)
                    Objeto0.SubItems.Add(LJ0)
                    LJ1 = DimeLongitudPilar(Ib, "z", Combi, L, Ley, TipoConco)
                    Objeto0.SubItems.Add(LJ1)
                    Objeto0.SubItems.Add(B.Betay)
                    Objeto0.SubItems.Add(B.Betaz) 'Beta y beta*L
                    Objeto0.SubItems.Add(B.Betay * LJ0)
                    Objeto0.SubItems.Add(B.Betaz * LJ1)
                End If
                If Extremo = 0 Then
                    Objeto0.SubItems.Add("Nudo " & B.NNeg)
                    L = 0
                ElseIf Extremo = 1 Then
                    Objeto0.SubItems.Add("Nudo " & B.NPos)
                    L = B.L
                End If

                'Sección
                Seccion = Estr.ColBarras(Ib).Seccion
                Objeto0.SubItems.Add(Seccion & "-" & Estr.ColSeccion(Seccion).Nombre)

                Objeto0.SubItems.Add("")
                Objeto0.SubItems.Add("")
                ' CalculadoSegundoOrden is never reset, so once the combination reports P-Delta
                ' results the label stays "PDel." for the second pass too.
                If CalculadoSegundoOrden Then
                    EstadoNd = "PDel."
                Else
                    EstadoNd = "Comb."
                End If

                Objeto0.SubItems.Add(EstadoNd & Combi & "-" & Observacion)
                ' Reads the value of law Ley at point L for this combination and also fills the
                ' two deformation-domain strings used for the diagnosis cell.
                Call Estr.DimeValorEsfuerzoPunto(MdZ, fi, 2, Combi, Ley, Ib, L, Ley, TipoConco, True, Ib, L, Defor, Defor_nv)

                ' Equal domains are shown once; otherwise both are joined as "a-b".
                If Defor = Defor_nv Then
                    Diag = Defor
                Else
                    Diag = Defor & "-" & Defor_nv
                End If
                Objeto0.SubItems.Add(Diag)



                'aquí hago el bucle para cuantificar los fuegos para My
                'y luego repito el bucle para Mz

                Dim Nd1 As Double
                Dim Mz1 As Double
                Dim Mz2 As Double
                ' The law already read into MdZ fills its own slot (1 = axial, 5 and 6 = the two
                ' moments) and the other two are queried; for any other Ley all three stay 0.
                If Ley = 1 Then
                    Nd1 = MdZ
                    Call Estr.DimeValorEsfuerzoPunto(Mz1, fi, 2, Combi, 5, Ib, L, Ley, TipoConco, True, Ib, L)
                    Call Estr.DimeValorEsfuerzoPunto(Mz2, fi, 2, Combi, 6, Ib, L, Ley, TipoConco, True, Ib, L)
                ElseIf Ley = 5 Then
                    Mz1 = MdZ
                    Call Estr.DimeValorEsfuerzoPunto(Nd1, fi, 2, Combi, 1, Ib, L, Ley, TipoConco, True, Ib, L)
                    Call Estr.DimeValorEsfuerzoPunto(Mz2, fi, 2, Combi, 6, Ib, L, Ley, TipoConco, True, Ib, L)
                ElseIf Ley = 6 Then
                    Mz2 = MdZ
                    Call Estr.DimeValorEsfuerzoPunto(Nd1, fi, 2, Combi, 1, Ib, L, Ley, TipoConco, True, Ib, L)
                    Call Estr.DimeValorEsfuerzoPunto(Mz1, fi, 2, Combi, 5, Ib, L, Ley, TipoConco, True, Ib, L)
                End If
                ' Each value is scaled by the factor typed in the form (axial and moment factors
                ' separately) before formatting with the session's force format.
                Objeto0.SubItems.Add(Format(Nd1 * NdMat, Estr.Sesion.FmtEsfuerzos))
                Objeto0.SubItems.Add(Format(Mz1 * MdMat, Estr.Sesion.FmtEsfuerzos))
                Objeto0.SubItems.Add(Format(Mz2 * MdMat, Estr.Sesion.FmtEsfuerzos))
                LV.Items.Add(Objeto0)
                B = Nothing
            Next
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

#End Region




#Region "METODOS INICIALES"
    ''' <summary>
    ''' Copies the concrete and steel grade names of EHE_Mat into their labels; returns True, or
    ''' False after showing an error.
    ''' </summary>
    Private Function PonMateriales() As Boolean
        Try
            Me.LHormigon.Text = EHE_Mat.Hormigon.Denominacion
            Me.LAcero.Text = EHE_Mat.AceroPasivo.Denominacion
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills the second-order moment columns of every row. Section properties are reloaded only
    ''' when the section changes from the previous row. Moments are amplified only for rows with
    ''' negative axial force whose combination has no P-Delta results, and only when a second-order
    ''' method is selected; otherwise the first-order moments are copied.
    ''' </summary>
    Private Function EfectosSegundoOrden() As Boolean
        Dim mpy As Double ' Momento en my por efectos de 2o orden (0 si la seccion está dimensionada con esfuerzos reales)
        Dim mpz As Double
        Dim Lpy As Double ' longitud de pandeo vinculacion y
        Dim Lpz As Double
        Dim Betay As Double
        Dim Betaz As Double
        Dim Ny As Double
        Dim Nz As Double
        Dim Nd As Double
        Dim NdMat As Double
        Dim Mdy As Double
        Dim Mdz As Double
        Dim Seccion As Integer
        Dim NumeroBarra As Integer

        Dim SeccionAnterior As Integer = 0
        Dim Area As Double
        Dim I1 As Double
        Dim I2 As Double
        Dim CantoY As Double
        Dim CantoZ As Double
        Dim Combi As Integer
        Dim ExcAdicionalMy As Double
        Dim ExcAdicionalMz As Double
        Dim ExcTotalMy As Double, ExcTotalMz As Double

        Dim SegundaFila As Boolean
        ' Read once so the whole run uses the same setting.
        Dim NoLimitarEsbelted As Boolean = ChNoLimitarEsbelted.Checked
        Dim Fcd As Double

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim EjeMy, EjeMz As Boolean
            Dim K As Integer
            SegundaFila = True
            ' Without the alternating mode the checked axes come from the two check boxes and
            ' apply to every row.
            If Me.ChMyp.Checked Then EjeMy = True Else EjeMy = False
            If Me.ChMzp.Checked Then EjeMz = True Else EjeMz = False
            pb1.Visible = True
            pb1.Maximum = LV.Items.Count
            Fcd = EHE_Mat.Hormigon.fcd(BelreMex.EHE08.TiposSituacion.PersistenteTransitoria)
            For K = 0 To LV.Items.Count - 1
                pb1.Value = K
                ' SegundaFila starts True and flips before each row, so row 0 checks My, row 1 Mz,
                ' row 2 My, and so on, matching the row pairs written by NuevaLinea.
                If Me.CoTipoSegundoOrden.SelectedIndex = 0 Then
                    SegundaFila = Not (SegundaFila)
                    If SegundaFila Then
                        EjeMy = False
                        EjeMz = True
                    Else
                        EjeMy = True
                        EjeMz = False
                    End If
                End If
                NumeroBarra = DimeNumeroBarra(K) ' la columna 1 del listview es el numero de barra
                Seccion = Estr.ColBarras(NumeroBarra).Seccion
                If Seccion > 0 Then
                    ' Cache of section properties; CantoY is the depth used with I1 and CantoZ the
                    ' width used with I2.
                    If Seccion <> SeccionAnterior Then
                        Area = Estr.ColSeccion(Seccion).A
                        I1 = Estr.ColSeccion(Seccion).I1
                        I2 = Estr.ColSeccion(Seccion).I2
                        CantoY = Estr.ColSeccion(Seccion).CantoMax()
                        CantoZ = Estr.ColSeccion(Seccion).AnchoMax()
                    End If
                    Combi = DimeCombinacion(K)
                    Nd = StrToDouble(LV.Items(K).SubItems(_ColN).Text)
                    Mdy = StrToDouble(LV.Items(K).SubItems(_ColMy).Text)
                    Mdz = StrToDouble(LV.Items(K).SubItems(_ColMz).Text)
                    ' Combinations already solved with P-Delta keep their moments as they are.
                    If Estr.ColCombi(Combi).CalculadoSegundoOrden Then
                        mpy = Mdy
                        mpz = Mdz
                    Else
                        If OSegundoOrden_0.Checked Then
                            mpy = Mdy
                            mpz = Mdz
                        Else
                            Betay = StrToDouble(LV.Items(K).SubItems(_ColBetay).Text)
                            Betaz = StrToDouble(LV.Items(K).SubItems(_ColBetaz).Text)
                            ' Lengths in metres, as EHE_Pandeo takes them (Longitud_m).
                            Lpy = StrToDouble(LV.Items(K).SubItems(_ColLy).Text)
                            Lpz = StrToDouble(LV.Items(K).SubItems(_ColLz).Text)
                            ' Only a negative axial force is amplified; zero or positive values
                            ' copy the first-order moments.
                            If Nd < 0 Then
                                ' Converts the axial force for the buckling methods; any other
                                ' unit name leaves NdMat at the previous row's value, or 0 on the
                                ' first.
                                Select Case UdFza.ToUpper
                                    Case "N"
                                        NdMat = Nd / gl_g / 1000
                                    Case "KN"
                                        NdMat = Nd / gl_g

                                    Case "T"
                                        NdMat = Nd
                                End Select

                                'GIRO DE SEGUNDO ORDEN
                                If EjeMy Then
                                    ' First-order eccentricity about y, e.g. Mdy = 50 and Nd =
                                    ' -500 give Ny = 0.1.
                                    Ny = Math.Abs(Mdy / Nd)
                                    ' With zero eccentricity and the minimum eccentricity box
                                    ' checked, the amplified moment is set to 0 rather than
                                    ' computed.
                                    If Ny = 0 And ChExcMinY.Checked Then
                                        mpy = 0
                                    Else
                                        ' Loads the buckling calculator with the section, length,
                                        ' beta and eccentricities for this axis, plus two values
                                        ' derived from Fcd; the eccentricity calls below use this
                                        ' state, so it must be set first.
                                        Call EHE_Pan.AsignaVariables(Area, I1, CantoY, Lpy, Betay, Ny, Ny, 8500 * Fcd ^ (1 / 3) / gl_g * 1000, Fcd / gl_g * 1000)
                                        'DETERMINACION DE LAS EXCENTRICIDADES AÑADIDAS EN FUNCION DEL PANDEO. EHE 08
                                        If OSegundoOrden_1.Checked Then
                                            ' General method: returns the total eccentricity
                                            ' directly, using the quasi-permanent force ratio TNsg
                                            ' and the creep coefficient from the form.
                                            ExcTotalMy = EHE_Pan.DimeExcTotalMetGeneral(NdMat, CDbl(TNsg.Text) * NdMat, CDbl(TCoefFluencia.Text))
                                        ElseIf OSegundoOrden_2.Checked Then
                                            ' Approximate method: the added eccentricity is summed
                                            ' with the first-order one, e.g. 0.1 + 0.02 = 0.12,
                                            ' which with Nd = -500 gives mpy = 60.
                                            ExcAdicionalMy = EHE_Pan.DimeExcAdicionalMetAproximado(, , , , , , , NoLimitarEsbelted)
                                            ExcTotalMy = ExcAdicionalMy + Ny
                                        End If
                                        mpy = Math.Abs(ExcTotalMy * Nd)
                                    End If
                                Else
                                    mpy = Mdy
                                End If

                                ' Same procedure about z, using I2, the width and the z length and
                                ' beta.
                                If EjeMz Then
                                    Nz = Math.Abs(Mdz / Nd)
                                    If Nz = 0 And ChExcMinZ.Checked Then
                                        mpz = 0
                                    Else
                                        Call EHE_Pan.AsignaVariables(Area, I2, CantoZ, Lpz, Betaz, Nz, Nz, 8500 * Fcd ^ (1 / 3) / gl_g * 1000, Fcd / gl_g * 1000)
                                        If OSegundoOrden_1.Checked Then
                                            ExcTotalMz = EHE_Pan.DimeExcTotalMetGeneral(NdMat, CDbl(TNsg.Text) * NdMat, CDbl(TCoefFluencia.Text))
                                        ElseIf OSegundoOrden_2.Checked Then
                                            ExcAdicionalMz = EHE_Pan.DimeExcAdicionalMetAproximado(, , , , , , , NoLimitarEsbelted)
                                            ExcTotalMz = ExcAdicionalMz + Nz
                                        End If
                                        mpz = Math.Abs(ExcTotalMz * Nd)
                                    End If
                                Else
                                    mpz = Mdz
                                End If
                            Else
                                mpy = Mdy
                                mpz = Mdz
                            End If
                        End If
                    End If

                    ' Rows that already have the column get their text replaced; shorter rows get
                    ' a new cell inserted at that index, so a second run overwrites rather than
                    ' appends.
                    If LV.Items(K).SubItems.Count > _ColMpy Then
                        LV.Items(K).SubItems(_ColMpy).Text = Format(mpy, Estr.Sesion.FmtEsfuerzos)
                    Else
                        LV.Items(K).SubItems.Insert(_ColMpy, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Format(mpy, Estr.Sesion.FmtEsfuerzos)))
                    End If
                    If LV.Items(K).SubItems.Count > _ColMpz Then
                        LV.Items(K).SubItems(_ColMpz).Text = Format(mpz, Estr.Sesion.FmtEsfuerzos)
                    Else
                        LV.Items(K).SubItems.Insert(_ColMpz, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Format(mpz, Estr.Sesion.FmtEsfuerzos)))
                    End If

                Else
                    ' Bars without a section get a marker in both columns instead of moments.
                    If LV.Items(K).SubItems.Count > _ColMpy Then
                        LV.Items(K).SubItems(_ColMpy).Text = "¿Sección?"
                    Else
                        LV.Items(K).SubItems.Insert(_ColMpy, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "¿Sección?"))
                    End If
                    If LV.Items(K).SubItems.Count > _ColMpz Then
                        LV.Items(K).SubItems(_ColMpz).Text = "¿Sección?"
                    Else
                        LV.Items(K).SubItems.Insert(_ColMpz, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "¿Sección?"))
                    End If
                End If
                ' Updated after every row, including rows without a section, so the cache test
                ' compares with the previous row only.
                SeccionAnterior = Seccion
            Next
            pb1.Visible = False
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Function


    ''' <summary>
    ''' Returns True when the steel area passes every limit set in FAP, and False with the failure
    ''' reason in Info otherwise. A zero limit disables its check. With Dimensionar the area comes
    ''' from reinforcement type TipoArmado; without it, the section's own reinforcement is used, and
    ''' non-reinforced-concrete sections pass at once. Spacing is checked only when Dimensionar is
    ''' set. After an error is shown the result is False.
    ''' </summary>
    Private Function CumpleParametros(Material As CMaterial, Dimensionar As Boolean, TipoArmado As Integer, Seccion As Integer, Nd_kN As Double,
    Optional ByRef Info As String = "") As Boolean
        Dim Area As Double
        Dim AsTotal As Double
        Dim Sep_Y As Double ' en cm
        Dim Sep_Z As Double

        Try
            Dim CominicoInfo As String

            ' Invalid type or section indexes fail without setting Info.
            If TipoArmado <= 0 And Dimensionar Then Return False
            If Seccion <= 0 Then Return False
            If TipoArmado > ColTipos.Count Then Return False

            ' TOMA  EL AREA DE ACERO
            If Dimensionar Then
                ' The message prefix keeps whatever Info held and adds a new line; Info itself is
                ' changed only when a check fails.
                CominicoInfo = Info & vbLf & "P-Tipo armado " & ColTipos(TipoArmado).Nombre & "  "
                AsTotal = ColTipos(TipoArmado).DimeAsTotal_cm2
            Else
                CominicoInfo = Info & vbLf & "P-Comprobar  "
                If Estr.ColSeccion(Seccion).Material.Tipo = CMaterial.TipoMaterial.HormigonArmado Then
                    AsTotal = Estr.ColSeccion(Seccion).Armadura_As_cm2
                Else
                    Return True
                End If
            End If

            ' Section area in m² converted to cm², the same unit as AsTotal.
            Area = Estr.ColSeccion(Seccion).A * 10000  'En cm2
            With FAP
                If Area = 0 Then
                    Info = CominicoInfo & "Sección " & Seccion & " con area=0  !!!"
                    Return False
                End If

                ' Geometric ratio in per mille, e.g. 12 cm² over 1600 cm² gives 7.5.
                Dim CuantiaActual As Double = AsTotal / Area * 1000   ' o/oo

                If .AsMinimo <> 0 Then
                    If CuantiaActual >= .AsMinimo Then
                    Else
                        Info = CominicoInfo & "Falla cuantía mínima"
                        Return False
                    End If
                End If

                If .AsMaximo <> 0 Then
                    If CuantiaActual <= .AsMaximo Then
                    Else
                        Info = CominicoInfo & "Falla cuantía máxima"
                        Return False
                    End If
                End If

                Dim fcd As Double = Material.Hormigon.fcd(BelreMex.EHE08.TiposSituacion.PersistenteTransitoria)
                Dim fyd As Double = Material.AceroPasivo.fyd(BelreMex.EHE08.TiposSituacion.PersistenteTransitoria)
                If .PMin <> 0 Then
                    ' Compares steel capacity with a fraction PMin of the design axial force, with
                    ' As converted from cm² to mm² and Nd from kN to N.
                    If AsTotal * fyd * 100 >= .PMin * Nd_kN * 1000 Then
                    Else
                        Info = CominicoInfo & "Falla cuantía mínima con relación a N actuante"
                        Return False
                    End If
                End If

                If .PMax <> 0 Then
                    ' PMax only switches this check on; its value is not used, and the steel
                    ' capacity is compared with the concrete capacity over the gross area.
                    If AsTotal * fyd <= fcd * Area Then
                    Else
                        Info = CominicoInfo & "Falla cuantía máxima relacionada con la resistencia del hormigón"
                        Return False
                    End If
                End If

                If Dimensionar Then
                    ' Spacing between bars is only computed when one of the three spacing limits
                    ' is set; with a single bar or none on a face the layout fails.
                    If .z_SepMinima <> 0 Or .z_SepMaxima <> 0 Or .SepMinDiam <> 0 Then
                        Dim Ancho As Double = Estr.ColSeccion(Seccion).AnchoMax * 100
                        Dim Canto As Double = Estr.ColSeccion(Seccion).CantoMax * 100
                        With ColTipos(TipoArmado)
                            Sep_Y = .n_Redondos_cara_superior
                            If Sep_Y > 1 Then
                                ' Clear width less 10 cm shared among the gaps, e.g. 40 cm and 4
                                ' bars give 30 / 3 = 10 cm.
                                Sep_Y = (Ancho - 10) / (Sep_Y - 1)
                            Else
                                Info = CominicoInfo & "Falla definición armadura de la sección"
                                Return False
                            End If

                            Sep_Z = .n_Redondos_cara_lateral
                            If Sep_Z > 1 Then
                                Sep_Z = (Canto - 10) / (Sep_Z - 1)
                            Else
                                Info = CominicoInfo & "Falla definición armadura de la sección"
                                Return False
                            End If
                        End With
                    End If

                    ' The smallest of the two face spacings must reach the minimum, and the
                    ' largest must not exceed the maximum.
                    If Not (.z_SepMinima = 0) Then
                        If Math.Min(Sep_Y, Sep_Z) < .z_SepMinima Then
                            Info = CominicoInfo & "Falla separación mínima de barras"
                            Return False
                        End If
                    End If

                    If Not (.z_SepMaxima = 0) Then
                        If Math.Max(Sep_Y, Sep_Z) > .z_SepMaxima Then
                            Info = CominicoInfo & "Falla separación máxima de barras"
                            Return False
                        End If
                    End If

                    If Not (.SepMinDiam = 0) Then
                        ' Bar diameter in mm divided by 10 gives cm, e.g. 2 diameters of 20 mm
                        ' require 4 cm.
                        If Math.Min(Sep_Y, Sep_Z) < (.SepMinDiam * ColTipos(TipoArmado).Diametro_redondos / 10) Then
                            Info = CominicoInfo & "Falla separación mínima de barras de " & .SepMinDiam & " diámetros"
                            Return False
                        End If
                    End If
                End If
            End With
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Runs AsignarArmadoLinea on each row in order, showing progress as "k/n"; returns True once
    ''' every row is processed.
    ''' </summary>
    Private Function AsignarArmado() As Boolean

        Dim K As Integer
        Dim NumFilas As Integer
        Try
            NumFilas = LV.Items.Count
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            pb1.Visible = True
            pb1.Maximum = NumFilas


            Dim Diagonal(,) As Diag
            ' Upper bounds are inclusive, so indexes 1..Count of sections and types are valid; one
            ' array is shared by all row calls, so anything a row stores in it is seen by later
            ' rows.
            ReDim Diagonal(Estr.ColSeccion.Count, ColTipos.Count)
            For K = 1 To NumFilas
                pb1.Value = K
                LInfo.Text = K & "/" & NumFilas
                ' Forces the label to repaint while the loop keeps the UI thread busy.
                LInfo.Refresh()
                ' The loop counter is 1-based for the progress bar; rows are 0-based.
                AsignarArmadoLinea(K - 1, False, Diagonal)
            Next
            System.Windows.Forms.Cursor.Current = Cursors.Default
            pb1.Visible = False
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

#End Region


End Class
