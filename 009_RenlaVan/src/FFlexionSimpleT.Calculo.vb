' Drives a Windows form that designs the reinforcement of a rectangular or T concrete section
' under simple bending, using the EHE08 library. IniciarFormulario builds the material, the
' section and the unit list once. The first activation fills default bar diameters, and every
' activation refreshes the minimums and the material labels. Calcular reads the inputs, writes the
' shape into the shared _Seccion, runs a Flexion object and copies its outputs into result labels;
' LimpiarTodo blanks those labels when input is rejected. impr_f_s_t builds a printed report from
' the same labels, and editing the moment or pressing F5 triggers a recalculation.
Imports BelreMex.EHE08
Imports MITEVEX
Imports JaldaFen
Imports BelreMex
Imports SelraTra
Imports StrPrint
Imports TallaVik.Extensiones
Imports ZalmeLix
Imports TelreVia
Imports SW.Lenguaje


Partial Public Class FFlexionSimpleT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The T section is stored as a T contour (flange at the top) with slots D(1) to D(4) holding H1, B1, H2,
    ''' B2 in that order. Swapping arguments changes the shape. B1 receives the effective width and
    ''' B2 the web width.
    ''' </summary>
    Private Sub ASIGNA_SECC_t(ByRef B1 As Double, ByRef B2 As Double, ByRef H1 As Double, ByRef H2 As Double)
        ' Only the first contour of the shared section is overwritten, so _Seccion must already
        ' hold at least one contour when this runs.
        With _Seccion.ColContornos.Item(1)
            .TipoContorno = JaldaFen.ClContorno.TiposContorno.T
            .D(1) = H1
            .D(2) = B1
            .D(3) = H2
            .D(4) = B2
            .Material = EHE_Mat
        End With
    End Sub
    ''' <summary>
    ''' Runs one design pass: check the input, shape the section, call CalculaR or CalculaT on a
    ''' fresh Flexion object, then format each output into its label. Any exception is shown in a
    ''' message box and ends the pass at that point.
    ''' </summary>
    Private Sub Calcular()
        Try
            Dim ec_HA_m As Double
            ' Only a negative moment is rejected; a zero moment passes through to the calculation.
            If t_md.Text.A_Double() < 0 Then
                MsgBox("El momento debe de ser mayor de cero.")
                LimpiarTodo()
                Exit Sub
            End If
            Select Case TabSeccion.SelectedIndex
                Case 0 '   seccion rectangular
                    Dim base As Double = TAncho.Text.A_Double
                    Dim altura As Double = TCanto.Text.A_Double
                    ' DatosSeccionRectangular fills the section; if _Seccion is Nothing the pass
                    ' stops quietly, without clearing the previous results.
                    DatosSeccionRectangular(_Seccion, base, altura)
                    If _Seccion Is Nothing Then Exit Sub
                    _Seccion.ColContornos(1).Material = EHE_Mat
                    ' This check comes after the section is built. A non-positive width, depth or
                    ' design strength for the current situation clears the results without a
                    ' message.
                    If (base <= 0) Or altura <= 0 Or EHE_Mat.AceroPasivo.fyd_Nmm2(z_Situacion) <= 0 Or EHE_Mat.Hormigon.fcd_Nmm2(z_Situacion) <= 0 Then
                        LimpiarTodo()
                        Exit Sub
                    End If
                Case 1 '   seccion T
                    Dim Beficaz As Double = t_st_0.Text.A_Double
                    Dim Bw = t_st_3.Text.A_Double
                    Dim H1 As Double = t_st_1.Text.A_Double
                    Dim H2 As Double = t_st_2.Text.A_Double

                    ' The section is written before H1 is checked, so a zero or negative H1 still
                    ' leaves that T shape in _Seccion while the results are cleared.
                    ASIGNA_SECC_t(Beficaz, Bw, H1, H2)
                    If H1 <= 0 Then
                        MsgBox("H1 no puede ser cero ")
                        LimpiarTodo()
                        Exit Sub
                    End If
                    ' ec_HA_m is set only for the T case. For the rectangular case it stays 0, and
                    ' CalculaR takes no such argument.
                    ec_HA_m = t_st_4.Text.A_Double
                Case Else
                    Exit Sub
            End Select
            ' ###############################################################################################################
            '                                               Calculos        Flexión Simple
            ' ###############################################################################################################

            Dim FLE As New EHE08.ELU.Flexion

            ' Every calculation input comes straight from the form: the minimum ratios, which
            ' minimum checks apply, the bar diameters, the extra tension from shear and the load
            ' situation. MinimosManuales is always set True here, alongside the two typed
            ' coefficients.
            With FLE
                .Seccion = _Seccion
                .Material = EHE_Mat
                .CoefMinGeoTraccion = TMinGeoTraccion.Text.A_Double()
                .CoefMinGeoCompresion = TMinGeoCompresion.Text.A_Double()
                .MinimosManuales = True
                .MinC30T = C_Min_C.Checked
                .TipoElemento = z_TipoElemento
                .CalcMinGeom = C_Geom.Checked
                .CalcMinMeca = C_Meca.Checked

                .DC = CoDiametroC.Text.A_Double()
                .DT_mm = CoDiametroT.Text.A_Double()
                .DCerco = CoDiametroCercos.Text.A_Double()
                ' No assembly bar diameter is given.
                .DMontaje = 0
                .IncTCortante = UsCortante.Text.A_Double()

                .Situacion = z_Situacion
            End With

            ' The moment is taken from the LMd label, not from t_md. The printout labels LMd in
            ' m·kN, while t_md is in the unit chosen in CoUds.
            Dim Md As Double = LMd.Text.A_Double

            Dim ds As Double, dsPrima As Double
            Dim Uc_alma As Double, Uc_ala As Double
            Dim Us1 As Double, Us2 As Double
            Dim x As Double, kr As Double
            Dim As1_Cal As Double, As2_Cal As Double
            Dim Asmm As Double, Asmg As Double, Asmgc As Double
            Dim n_t1 As Integer, n_t2 As Integer
            Dim As_max_0 As Double, As_max_1 As Double
            Dim Dominio As Integer, Mlim As Double
            Dim d_Infl As Integer
            ' Results come back in the variables declared above. CalculaR has no flange or
            ' design-mode outputs, so for the rectangular tab Uc_ala and d_Infl stay 0.
            If (TabSeccion.SelectedIndex = 0) Then
                FLE.CalculaR(Md, n_t1, n_t2, As_max_0, As_max_1, ds, dsPrima, Uc_alma,
                             Us1, Us2, x, Dominio, kr, As1_Cal, As2_Cal, Asmm, Asmg, Asmgc, Mlim, 0, 0)
            Else
                FLE.CalculaT(Md, n_t1, n_t2, As_max_0, As_max_1, ds, dsPrima, Uc_ala, Uc_alma,
                             Us1, Us2, x, Dominio, kr, As1_Cal, As2_Cal, Asmm, Asmg, Asmgc, d_Infl, ec_HA_m, Mlim, 0, 0)
            End If
            FLE = Nothing

            ' For a rectangular section d_Infl is still 0, so no case matches and l_com keeps its
            ' earlier text; LimpiarTodo is what resets it to "--".
            Select Case d_Infl
                Case 1 : l_com.Text = "Equivalente a sección rectangular"
                Case 2 : l_com.Text = "Dimensionado como T"
                Case 3 : l_com.Text = "Dimens. como T, As compresión necesaria"
            End Select

            ' Escribe Resultados
            P_d.Text = Format(ds, "0.00#")
            P_dPrima.Text = Format(dsPrima, "0.00#")
            P_Uc_ala.Text = Format(Uc_ala, "0.00")
            P_Uc_alma.Text = Format(Uc_alma, "0.00")
            P_Us1.Text = Format(Us1, "0.00")
            P_Us2.Text = Format(Us2, "0.00")
            P_Xfn.Text = Format(x, "0.00##")
            P_Domi.Text = Format(Dominio, "")
            ' Curvature is shown in scientific notation, e.g. 0.0042 becomes 4.20e-03.
            P_Curv.Text = Format(kr, "0.00e+00")
            P_As1.Text = Format(As1_Cal, "0.00")
            P_As2.Text = Format(As2_Cal, "0.00")
            P_Asmm.Text = Format(Asmm, "0.00")
            P_Asmg.Text = Format(Asmg, "0.00")
            P_Asmgc.Text = Format(Asmgc, "0.00")
            _p_asmax_0.Text = Format(As_max_0, "0.00")
            _p_AsMax_1.Text = Format(As_max_1, "0.00")
            P_Mlim.Text = Format(Mlim, "0.00")

            t_nt_0.Text = " "
            t_nt_1.Text = " "
            t_nt_0.Text = Format(n_t1, "")
            t_nt_1.Text = Format(n_t2, "")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' The defaults run only on the first activation, guarded by _FormularioIniciado. ColocaMinimos
    ''' and PonMaterial run on every activation.
    ''' </summary>
    Private Sub f_flex_t_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Try
            If _FormularioIniciado = False Then
                ' A blank tension or compression diameter defaults to 16.
                If CoDiametroT.Text = "" Then CoDiametroT.Text = "16"
                If CoDiametroC.Text = "" Then CoDiametroC.Text = "16"
                If CoDiametroCercos.Text = "" Then
                    Select Case z_TipoElemento
                        ' For slabs, footings, walls and rib-type precast pieces the stirrup box
                        ' is left empty. Solid elements get 6 and linear elements get 10.
                        Case BelreMex.EHE08.TipoElemento.Losas, BelreMex.EHE08.TipoElemento.Zapata,
                             BelreMex.EHE08.TipoElemento.MuroPantalla, BelreMex.EHE08.TipoElemento.PiezasPrefabricadasTipoNervio,
                             BelreMex.EHE08.TipoElemento.ZapataMuro
                        Case BelreMex.EHE08.TipoElemento.ElementosMacizos : CoDiametroCercos.Text = "6"
                        Case BelreMex.EHE08.TipoElemento.ElementosLineales : CoDiametroCercos.Text = "10"
                    End Select
                End If
                _FormularioIniciado = True
            End If

            ColocaMinimos()
            PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, z_Situacion)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the report through CLP line by line in style "N": section data, material, bar layout,
    ''' forces, then results. Result values are copied from the labels Calcular filled, so the
    ''' report shows whatever the last pass left there.
    ''' </summary>
    Private Sub impr_f_s_t(ByVal CLP As StrPrint.StrPrint)
        Try
            Dim bt As Double, bw As Double, h As Double, cantf As Double
            Select Case TabSeccion.SelectedIndex
                Case 0
                    Dim b As Double = TAncho.Text.A_Double
                    Dim d As Double = TCanto.Text.A_Double
                    CLP.DibujaTexto("N", "  SECCION:")
                    CLP.DibujaTexto("N", "  ————————")
                    CLP.DibujaTexto("N", "     Tipo de elemento = " & BTipo.Text)
                    CLP.DibujaTexto("N", "     Ancho = " & b & " m")
                    CLP.DibujaTexto("N", "     Canto = " & d & " m")
                    CLP.DibujaTexto("N", "")
                Case Else
                    bt = t_st_0.Text.A_Double
                    bw = t_st_3.Text.A_Double
                    h = t_st_1.Text.A_Double
                    cantf = t_st_2.Text.A_Double
                    Dim acero As Double = t_st_4.Text.A_Double
                    ' The width shown for placing tension bars is the larger of bw and the t_st_4
                    ' value, e.g. bw 0.30 and 0.40 gives 0.40.
                    Dim d As Double = Math.Max(bw, acero)

                    CLP.DibujaTexto("N", "  SECCION:")
                    CLP.DibujaTexto("N", "  ————————")
                    CLP.DibujaTexto("N", "     Tipo de elemento  = " & BTipo.Text)
                    CLP.DibujaTexto("N", "     Ancho eficaz   be = " & bt & " m")
                    CLP.DibujaTexto("N", "     Ancho inferior bw = " & bw & " m")
                    CLP.DibujaTexto("N", "     Canto total    h  = " & h & " m")
                    CLP.DibujaTexto("N", "     Espesor ala    hw = " & cantf & " m")
                    CLP.DibujaTexto("N", "     Ancho para colocar armadura de tracción = " & d & " m")
                    CLP.DibujaTexto("N", "")
            End Select

            Dim diam_t As Double = CoDiametroT.Text.A_Double     ' Diámetro armado a tracción
            Dim diam_c As Double = CoDiametroC.Text.A_Double     ' Diámetro armado a compresion
            Dim diam_cercos As Double = CoDiametroCercos.Text.A_Double     ' Diámetro armado para cercos

            ' Every cover and spacing value is looked up from the concrete for the tension bar
            ' diameter.
            Dim RI As Double = EHE_Mat.Hormigon.DimeRI_cm(diam_t)
            Dim RL As Double = EHE_Mat.Hormigon.DimeRL_cm(diam_t)
            Dim SV As Double = EHE_Mat.Hormigon.DimeSV_cm(diam_t)
            Dim SL As Double = EHE_Mat.Hormigon.DimeSH_cm(diam_t)

            EHE_Mat.Imprimir_EHE_HA(CLP, z_Situacion)
            CLP.DibujaTexto("N", "  DISPOSICION ARMADURAS:")
            CLP.DibujaTexto("N", "  ———————————————————————")
            ' The bottom cover adds the stirrup diameter converted from mm to cm, e.g. RI 3 cm
            ' with 10 mm stirrups prints 4 cm. This line runs before diam_cercos is zeroed below,
            ' so it includes the stirrups for every element type.
            CLP.DibujaTexto("N", "     Ø tracción   = " & Format(diam_t, "").STR_PonEspacios(4) & " mm" &
                                 Space(15) & "Recubrimiento inferior armadura principal = " & Format(RI + diam_cercos / 10, "").STR_PonEspacios(4) & " cm")
            Dim R_L As String = "", R_Ic As String = ""
            ' Side cover and stirrup cover are printed only for solid and linear elements. For
            ' other types diam_cercos is set to 0, which suppresses the stirrup line.
            Select Case z_TipoElemento
                Case BelreMex.EHE08.TipoElemento.ElementosMacizos, BelreMex.EHE08.TipoElemento.ElementosLineales

                    R_L = Space(15) & "Recubrimiento lateral                     = " & Format(RL, "").STR_PonEspacios(4) & " cm"
                    R_Ic = Space(15) & "Recubrimiento inferior y superior cercos  = " & Format(RI, "").STR_PonEspacios(4) & " cm"
                Case Else
                    diam_cercos = 0
            End Select
            CLP.DibujaTexto("N", "     Ø compresión = " & Format(diam_c, "").STR_PonEspacios(4) & " mm" & R_L)

            If diam_cercos > 0 Then CLP.DibujaTexto("N", "     Ø cercos     = " &
                                Format(diam_cercos, "").STR_PonEspacios(4) & " mm" & R_Ic)

            ' Linear elements get separate vertical and horizontal spacing lines; other types
            ' print a single minimum spacing taken from SL.
            If (z_TipoElemento = TipoElemento.ElementosLineales) Then
                CLP.DibujaTexto("N", Space(42) & "Separación vertical de armaduras          = " & Format(SV, "").STR_PonEspacios(4) & " cm")
                CLP.DibujaTexto("N", Space(42) & "Separación horizontal mínima de armaduras = " & Format(SL, "").STR_PonEspacios(4) & " cm")
            Else
                CLP.DibujaTexto("N", Space(42) & "Separación mínima entre armaduras         = " & Format(SL, "").STR_PonEspacios(4) & " cm")
            End If

            CLP.DibujaTexto("N", "")
            CLP.DibujaTexto("N", "  ESFUERZOS:")
            CLP.DibujaTexto("N", "  ——————————")
            CLP.DibujaTexto("N", "     Md = " & t_md.Text & " " & CoUds.Text)
            ' When the moment was typed in another unit, its m·kN value from LMd is printed as a
            ' second line.
            If CoUds.SelectedIndex <> 0 Then CLP.DibujaTexto("N", Space(5) & "Md = " & LMd.Text & " m·kN")
            CLP.DibujaTexto("N", "")
            CLP.DibujaTexto("N", "  RESULTADOS:")
            CLP.DibujaTexto("N", "  ———————————")
            CLP.DibujaTexto("N", "     Canto útil   d = " & P_d.Text.STR_PonEspacios(8) & " m")
            CLP.DibujaTexto("N", "     d'             = " & P_dPrima.Text.STR_PonEspacios(8) & " m")

            ' Flange compression is printed only for a T section.
            Select Case TabSeccion.SelectedIndex
                Case 0
                    CLP.DibujaTexto("N", "     Uc             = " & P_Uc_alma.Text.STR_PonEspacios(8) & " kN")
                Case 1
                    CLP.DibujaTexto("N", "     Uc ala         = " & P_Uc_ala.Text.STR_PonEspacios(8) & " kN")
                    CLP.DibujaTexto("N", "     Uc alma        = " & P_Uc_alma.Text.STR_PonEspacios(8) & " kN")
            End Select
            CLP.DibujaTexto("N", "     x fibra neutra = " & P_Xfn.Text.STR_PonEspacios(8) & " m")
            CLP.DibujaTexto("N", "     Dominio        = " & P_Domi.Text.STR_PonEspacios(8))
            CLP.DibujaTexto("N", "     Curvatura 1/r  = " & P_Curv.Text & " /m")
            CLP.DibujaTexto("N", "")
            CLP.DibujaTexto("N", "     Us tracción              =" & P_Us1.Text.STR_PonEspacios(8) & " kN " & Space(13) &
                                 "Us compresión            =" & P_Us2.Text.STR_PonEspacios(8) & " kN")
            ' The shear tension increment is printed only when it is nonzero.
            If UsCortante.Text.A_Double() <> 0 Then
                CLP.DibujaTexto("N", "     Us por cortante= " & UsCortante.Text.STR_PonEspacios(8) & " kN")
            End If

            CLP.DibujaTexto("N", "     As tracción cálculo      = " & P_As1.Text.STR_PonEspacios(7) & " cm²" & Space(13) &
                                 "As compresión cálculo    = " & P_As2.Text.STR_PonEspacios(7) & " cm²")
            ' The T design-mode text from l_com is printed only for the T tab.
            If TabSeccion.SelectedIndex = 1 Then CLP.DibujaTexto("N", "     " & Me.l_com.Text)
            CLP.DibujaTexto("N", "     As mínimos mecánicos     = " & P_Asmm.Text.STR_PonEspacios(7) & " cm²")
            CLP.DibujaTexto("N", "     As mín. geom. tracción   = " & P_Asmg.Text.STR_PonEspacios(7) & " cm²" & Space(13) &
                                 "As mín. geom. compresión = " & P_Asmgc.Text.STR_PonEspacios(7) & " cm²")
            CLP.DibujaTexto("N", "     As tracción             >= " & p_asmax_0.Text.STR_PonEspacios(7) & " cm²" & Space(13) &
                                 "As compresión           >= " & p_AsMax_1.Text.STR_PonEspacios(7) & " cm²")
            CLP.DibujaTexto("N", "     Nº redondos tracción     =  " & t_nt_0.Text.STR_PonEspacios(3) & "Ø" & Format(diam_t, "").STR_PonEspacios(4, False) &
                                 Space(15) &
                                 "Nº redondos compresión   =  " & t_nt_1.Text.STR_PonEspacios(3) & "Ø" & Format(diam_c, "").STR_PonEspacios(4, False))
            CLP.DibujaTexto("N", "     As tracción final        = " & p_asfinal_0.Text.STR_PonEspacios(7) & " cm²" & Space(13) &
                                 "As compresión final      = " & p_asfinal_1.Text.STR_PonEspacios(7) & " cm²")
            CLP.DibujaTexto("N", "")
            CLP.DibujaTexto("N", "     Comprobación:         Mu = " & P_Mu.Text & " m·kN")
            CLP.DibujaTexto("N", "")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' F5 recalculates. Errors here are swallowed, though Calcular already reports its own.
    ''' </summary>
    Private Sub FFlexionSimpleT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.F5
                    Calcular()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the form up once: later calls return True at once through _IniciarFormularioHecho,
    ''' which also keeps the unit items from being added twice. On an exception it shows the message
    ''' and returns False, the Boolean default.
    ''' </summary>
    Public Function IniciarFormulario(Optional ByVal TipoElemento As TipoElemento = Nothing, Optional ByVal Material As CMaterial = Nothing, Optional Ancho As Double = 0, Optional Canto As Double = 0, Optional Md As Double = 0, Optional mT As Boolean = False) As Boolean
        Try
            If _IniciarFormularioHecho Then Return True
            RellenaComboTiposSituacion(Me.CoSituacion)
            RellenaComboRedondosArmado(CoDiametroT)
            RellenaComboRedondosArmado(CoDiametroC)
            RellenaComboRedondosArmado(CoDiametroCercos)

            If Material Is Nothing Then
                EHE_Mat = New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.EHE08)
            Else
                EHE_Mat = Material
            End If

            'Situación. Se le pasa el valor
            CoSituacion.SelectedIndex = z_Situacion
            'Tipo de elemento. Se le pasa el valor
            If TipoElemento = Nothing Then
                ' An omitted type equals Nothing, the enum's zero value, so the form keeps its
                ' current z_TipoElemento.
                TipoElemento = z_TipoElemento
            End If
            z_TipoElemento = TipoElemento
            ' If the type is still the zero value, it falls back to linear elements.
            If z_TipoElemento = Nothing Then z_TipoElemento = BelreMex.EHE08.TipoElemento.ElementosLineales
            ' A new section replaces any earlier one. AsignarDatosSeccionRectangular takes the
            ' depth before the width.
            _Seccion = New JaldaFen.ClSeccion
            'Datos de sección
            _Seccion.AsignarDatosSeccionRectangular(Canto, Ancho)
            ' Zero arguments leave the text boxes as they are.
            If Canto <> 0 Then Me.TCanto.Text = Canto.ToString
            If Ancho <> 0 Then Me.TAncho.Text = Ancho.ToString

            If Md <> 0 Then Me.t_md.Text = Md.ToString

            'unidades del momento
            With CoUds
                ' The item order fixes the indexes: 0 is m·kN, 1 is m·T and 2 is m·N. The printout
                ' treats index 0 as m·kN.
                .Items.Add("m·kN")
                .Items.Add("m·T")
                .Items.Add("m·N")
                If mT Then
                    .SelectedIndex = 1
                Else
                    .SelectedIndex = 0
                End If
            End With

            _IniciarFormularioHecho = True
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub f_flex_t_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        ' Runs with all defaults. If a caller already called IniciarFormulario with values, this
        ' returns at once and keeps them.
        IniciarFormulario()
    End Sub

    Private Sub f_flex_t_Closed(eventSender As Object, eventArgs As EventArgs) Handles Me.Closed
        Try
            ' Drops the shared section on close; any error is ignored.
            _Seccion = Nothing
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' This clears the calculated values only, and input boxes are left
    ''' untouched.
    ''' </summary>
    Private Sub LimpiarTodo()
        ' l_com goes back to "--" rather than empty.
        l_com.Text = "--"
        P_d.Text = ""
        P_dPrima.Text = ""
        P_Uc_ala.Text = ""
        P_Uc_alma.Text = ""
        P_Us1.Text = ""
        P_Us2.Text = ""
        P_Xfn.Text = ""
        P_Domi.Text = ""
        P_Curv.Text = ""
        P_As1.Text = ""
        P_As2.Text = ""
        P_Asmm.Text = ""
        P_Asmg.Text = ""
        P_Asmgc.Text = ""
        _p_asmax_0.Text = ""
        _p_AsMax_1.Text = ""
        P_Mlim.Text = ""
        t_nt_0.Text = ""
        t_nt_1.Text = ""
    End Sub


#Region "Sobrecarga Controles"

    ''' <summary>
    ''' Both minimum-ratio boxes share one KeyPress handler from MITEVEX.
    ''' </summary>
    Private Sub TMinGeo_KeyPress(sender As Object, e As KeyPressEventArgs) _
        Handles TMinGeoTraccion.KeyPress, TMinGeoCompresion.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub t_md_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_md.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' Every edit of the moment recalculates. PonMomento runs first because Calcular reads the
    ''' moment from LMd.
    ''' </summary>
    Private Sub t_md_TextChanged(sender As Object, e As EventArgs) Handles t_md.TextChanged
        PonMomento()
        Calcular()
    End Sub
#End Region

    ''' <summary>
    ''' The bar count boxes use the same key handler as the numeric inputs.
    ''' </summary>
    Private Sub _t_nt_0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_nt_0.KeyPress, t_nt_1.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
End Class
