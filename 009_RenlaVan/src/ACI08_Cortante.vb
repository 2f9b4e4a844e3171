Public Class ACI08_Cortante
    Private _Calculado As Boolean
    Private _Material As BelreMex.CMaterial
    ' Propiedades de entrada        
    ''' <summary>
    ''' Resistencia a compresión real del hormigón
    ''' </summary>
    Public Property fc_real_Nmm2 As Double
    ''' <summary>
    ''' Límite elástico real del acero pasivo.
    ''' </summary>
    Public Property fy_real_Nmm2 As Double
    ''' <summary>
    ''' Límite máximo del acero activo. NO tiene consideraciones sus tensiones en ELS. Según ACI08: 18.7.5.1 "it shall be assumed to be fse + 200 MPa, where fse is the precompressive stress in the concrete after allowance for all prestress losses" pero debe ser menor que fpy, 0.9fpk y 420Mpa
    ''' </summary>
    Public Property fpu_Nmm2 As Double
    Public Property Vu_kN As Double
    Public Property Vd_kN As Double
    Public Property Vp_kN As Double
    Public Property bw_m As Double
    Public Property d_m As Double
    Public Property dp_m As Double
    Public Property H_m As Double
    Public Property Fhi As Double
    Public Property MsgError As String
    ' Propiedades de entrada pretensado
    Public Property EsPretensado As Boolean
    Public Property Aps_cm2 As Double
    Public Property db_mm As Double
    ' Si es 0, no se tiene en cuenta la longitud de transferencia
    Public Property Lx_m As Double
    Public Property Info_As_min As String
    Public Property Achf_m2 As Double
    Public Property Ychf_m As Double
    Public Property Ichf_m4 As Double
    Public Property Pinf_kN As Double
    Public Property Mu_mkN As Double
    Public Property Md_mkN As Double

    ' Variables de salida pretensado    
    ''' <summary>
    ''' Ltransf = (fse/21) * dbar
    ''' </summary>
    Public ReadOnly Property Ltransf_m As Double
        Get
            If db_mm = 0 Then
                MsgError = "db?"
                ' With no bar diameter, 1.5 m is used as the transfer length.
                Return 1.5
            Else
                ' The result is in metres, because fse is in N/mm² and db in mm. For example, fse
                ' = 1000 and db = 12.7 give 1000/21·12.7/1000 ≈ 0.605 m.
                Return (fse_Nmm2 / 21) * db_mm / 1000.0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Alfa = min(Lx/1.2/Ltransf, 1)
    ''' </summary>
    Public ReadOnly Property Alfa As Double
        Get
            If Ltransf_m = 0 OrElse Lx_m = 0 Then
                Return 1
            Else
                ' The ratio is clamped to 1. For example, Lx = 0.3 with Ltransf = 0.605 gives
                ' 0.413.
                Return Math.Min(Lx_m / 1.2 / Ltransf_m, 1)
            End If
        End Get
    End Property
    ''' <summary>
    ''' fpc = Pinf / Achf * Alfa  (Según des III-4 y art 18.7.5.1) / 1000 conversión a N/mm2
    ''' </summary>
    Public ReadOnly Property fpc_Nmm2 As Double
        Get
            If Achf_m2 = 0 Then
                MsgError = "Achf?"
                Return 99999
            Else
                ' kN/m² divided by 1000 gives N/mm². For example, 1000 kN over 0.2 m² with Alfa =
                ' 1 gives 5 N/mm².
                Return Pinf_kN / Achf_m2 * Alfa / 1000.0
            End If
        End Get
    End Property
    ''' <summary>
    ''' fse = Pinf / Aps
    ''' </summary>
    Public ReadOnly Property fse_Nmm2 As Double
        Get
            If Aps_cm2 = 0 Then
                MsgError = "Aps?"
                Return 99999
            Else
                ' Pinf in kN over Aps in cm² gives kN/cm²; ×1000 turns it into N/cm² and /100 into
                ' N/mm². For example, 1000 kN over 10 cm² gives 1000 N/mm². With Aps = 0 it
                ' returns 99999 and sets MsgError, and that value then feeds Ltransf, Alfa and
                ' fpc.
                Return Pinf_kN / Aps_cm2 * 1000 / 100
            End If
        End Get
    End Property
    ''' <summary>
    ''' fpe = Pinf / Achf + Pinf * (Ychf - dp) * Ychf / Ichf * Alfa (Según des III-4 y art 18.7.5.1)
    ''' </summary>
    Public ReadOnly Property fpe_Nmm2 As Double
        Get
            If Ichf_m4 <> 0 And Achf_m2 <> 0 Then
                If Pinf_kN <= 0 Then MsgError = "Pinf?"
                Return (Pinf_kN / Achf_m2 + Pinf_kN * (Ychf_m - dp_m) * Ychf_m / Ichf_m4) * Alfa / 1000.0
            Else
                MsgError = "Ichf? Achf?"
                Return 99999
            End If
        End Get
    End Property
    ''' <summary>
    ''' fd = Md * Ychf / Ichf
    ''' </summary>
    Public ReadOnly Property fd_Nmm2 As Double
        Get
            If Ichf_m4 = 0 Then
                MsgError = "Ichf?"
                Return 99999
            Else
                ' mkN·m/m⁴ gives kN/m², and /1000 gives N/mm².
                Return Md_mkN * Ychf_m / Ichf_m4 / 1000.0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Momento para el que se produce la fisuración Mcre = Ichf / Yt * (0.5*RaizCua(fc) + fpe - fd)
    ''' </summary>
    Public ReadOnly Property Mcre_mkN As Double
        Get
            If Ychf_m = 0 Then
                Return 0
            Else
                ' I/Y in m³ times a stress in N/mm² gives MN·m, and ×1000 gives kN·m. For example,
                ' I = 0.01 and Y = 0.5 give 0.02 m³; at 3 N/mm² that is 60 mkN.
                Return (Ichf_m4 / Ychf_m * (0.5 * RaizFc_Nmm2 + fpe_Nmm2 - fd_Nmm2)) * 1000
            End If
        End Get
    End Property

    ''' <summary>
    ''' Momento máximo en la ménsula que produce cañas Mmax = Mu - Md
    ''' </summary>
    Public ReadOnly Property Mmax_mkN As Double
        Get
            Return Mu_mkN - Md_mkN
        End Get
    End Property
    ''' <summary>
    ''' Esfuerzo rasante mínimo que resiste el hormigón.
    ''' </summary>
    Public ReadOnly Property Vc_kN As Double
        Get
            Return _Vc_kN
        End Get
    End Property
    Private _Vc_kN As Double
    ''' <summary>
    ''' Esfuerzo rasante que produciría la aparición de cañas por fuerte flexión 
    ''' </summary>
    Public ReadOnly Property Vi_kN As Double
        Get
            Return Vu_kN - Vd_kN
        End Get
    End Property

    Public ReadOnly Property Vci_kN As Double
        Get
            Return _Vci_kN
        End Get
    End Property
    Private _Vci_kN As Double
    Public ReadOnly Property Vcw_kN As Double
        Get
            Return _Vcw_kN
        End Get
    End Property
    Private _Vcw_kN As Double
    Public ReadOnly Property VsMax_kN As Double
        Get
            Return _VsMax_kN
        End Get
    End Property
    Private _VsMax_kN As Double
    Public ReadOnly Property Vs_kN As Double
        Get
            Return _Vs_kN
        End Get
    End Property
    Private _Vs_kN As Double
    Public ReadOnly Property As_v_cm2m As Double
        Get
            Return _As_v_cm2m
        End Get
    End Property
    Private _As_v_cm2m As Double
    Public ReadOnly Property As_min_cm2m As Double
        Get
            Return _As_min_cm2m
        End Get
    End Property
    Private _As_min_cm2m As Double
    Public ReadOnly Property As_necesario_cm2m As Double
        Get
            Return _As_necesario_cm2m

        End Get
    End Property
    Private _As_necesario_cm2m As Double

    ' Propiedades calculadas
    Public ReadOnly Property fc_Nmm2 As Double
        Get
            ' The cap of 68.89 N/mm² keeps √fc at no more than 8.3.
            Return Math.Min(fc_real_Nmm2, 68.89)
        End Get
    End Property
    Public ReadOnly Property RaizFc_Nmm2 As Double
        Get
            Return Math.Sqrt(fc_Nmm2)
        End Get
    End Property
    Public ReadOnly Property fy_Nmm2 As Double
        Get
            ' fy is capped at 420 N/mm² wherever it is used: Vs area, minimum area and the
            ' prestress term.
            Return Math.Min(fy_real_Nmm2, 420)
        End Get
    End Property

    ''' <summary>
    ''' Separación en centímetros de los cercos, en función del número de brazos de estos
    ''' </summary>
    ''' <param name="DiametroCercos_mm">Diámetro de cálculo de los cercos (en milímetros)</param>
    ''' <param name="NumeroRamas">Número de ramas del cerco</param>
    Public Function SeparacionCercos_cm(DiametroCercos_mm As Double, NumeroRamas As Integer) As Integer
        ' The results are worked out only once. _Calculado is never cleared, so inputs changed
        ' after a successful Calcular are not picked up here. If Calcular fails, As_necesario
        ' stays 0 and the spacing comes back as the 99999 sentinel.
        If Not _Calculado Then Calcular()
        Dim Separacion_cm As Double = Calculo.Armadura.SeparacionCercos_cm(DiametroCercos_mm, As_necesario_cm2m, NumeroRamas)
        ' The spacing is rounded down, so the stirrups provided never fall below the required
        ' area.
        Return CInt(Math.Floor(Separacion_cm))
    End Function

    Public Function Calcular() As Boolean
        ' The MsgError cleared here can be set again by property getters (fse, fpc, fpe, fd,
        ' Ltransf) while the method runs. Those messages are warnings only, and Calcular still
        ' returns True.
        MsgError = ""
        If bw_m <= 0 Then
            MsgError = "bw?"
            Return False
        ElseIf d_m <= 0 Then
            MsgError = "d_m?"
            Return False
        Else
            ' √fc in N/mm² times bw·d in m² gives MN, and ×1000 gives kN. For example, fc = 25, bw
            ' = 0.3 and d = 0.5 give 0.17·5·0.15·1000 = 127.5 kN.
            _Vc_kN = 0.17 * RaizFc_Nmm2 * bw_m * d_m * 1000
            If EsPretensado Then
                ' Formulación según ACI-08
                If Mmax_mkN = 0 Then
                    MsgError = "Mmax?"
                    Return False
                Else
                    _Vci_kN = 0.05 * RaizFc_Nmm2 * bw_m * dp_m * 1000 + Vd_kN + Vi_kN * Mcre_mkN / Mmax_mkN
                    ' This takes the larger of Vci and the plain 0.17·√fc value that _Vc_kN still
                    ' holds here. It must run before _Vc_kN is overwritten below.
                    _Vci_kN = Math.Max(_Vci_kN, _Vc_kN)
                    _Vcw_kN = (0.29 * RaizFc_Nmm2 + 0.3 * fpc_Nmm2) * bw_m * dp_m * 1000 + Vp_kN

                    ' From here on, Vc means the smaller of Vci and Vcw. The Vs, 0.5·Fhi·Vc and
                    ' stirrup results all use this value.
                    _Vc_kN = Math.Min(_Vci_kN, _Vcw_kN)
                    ' A missing db only sets a warning, because Ltransf falls back to 1.5 m.
                    If db_mm = 0 Then MsgError = "db?"
                End If
            End If

            'Si no existe el coeficiente de minoración de rasante lo igualamos a 0.75
            If Fhi = 0 Then Fhi = 0.75

            ' Esfuerzo rasante máximo que debe resistir la armadura de cortante
            _Vs_kN = Math.Max((Vu_kN / Fhi) - Vc_kN, 0)

            ' Límite máximo al que se puede llegar para el esfuerzo cortante en rasante
            _VsMax_kN = 0.66 * RaizFc_Nmm2 * bw_m * d_m * 1000
            ' Exceeding VsMax only sets a message. The stirrup area is still worked out and
            ' Calcular returns True.
            If _Vs_kN > _VsMax_kN Then
                MsgError = "Vs > VsMax (ACI08:11.4.7.9)"
            End If

            ' Necesidad de armadura de cortante
            ' Cálculo del área mínima necesaria en función del esfuerzo rasante (sin considerar el mínimo reglamentario o el de torsión)
            _As_v_cm2m = Vs_kN * 1000 / fy_Nmm2 / d_m / 100

            ' Verificación de la armadura mínima que se debe disponer
            _As_min_cm2m = Math.Max(0.062 * RaizFc_Nmm2 * bw_m * 1000 / fy_Nmm2 * 10, 0.35 * bw_m * 1000 / fy_Nmm2 * 10)

            ' This uses Fhi after the 0.75 default and Vc after the prestressed minimum. For
            ' example, Vc = 127.5 with Fhi = 0.75 puts the threshold at 47.8 kN.
            If Vu_kN > 0.5 * Fhi * Vc_kN Then
                Info_As_min = ""
            Else
                Info_As_min = "Av min not required (ACI-08:11.4.6)"
            End If

            ' The prestress minimum converts Aps to mm² and d to mm, giving mm²/mm, which is then
            ' scaled to cm²/m. For example, fpu/fy = 4, Aps = 10, d = 0.5 and bw = 0.3 give
            ' 4·1000/80/500·1.291 ≈ 1.29 cm²/m.
            If EsPretensado Then
                ' último sumando de 11.4.6.3 en cm2/m
                Dim Ast_11_4_6_3 As Double = fpu_Nmm2 / fy_Nmm2 * Aps_cm2 * 100 / 80 / (d_m * 1000) * Math.Sqrt(d_m / bw_m) / 100 * 1000

                _As_min_cm2m = Math.Max(_As_min_cm2m, Ast_11_4_6_3)
            End If

            ' La armadura necesaria (considerando la necesidad estructural y la mínima por norma)
            _As_necesario_cm2m = Math.Max(_As_min_cm2m, _As_v_cm2m)

            ' _Calculado is set only on this success path.
            _Calculado = True
            Return True
        End If
    End Function

    Public Sub New(MaterialHormigonArmado As BelreMex.CMaterial,
                    Vu_kN_ As Double, bw_m_ As Double, d_m_ As Double,
                    Optional EsPretensado_ As Boolean = False, Optional H_m_ As Double = 0,
                    Optional Aps_cm2_ As Double = 0, Optional dp_m_ As Double = 0, Optional Vd_kN_ As Double = 0, Optional Vp_kN_ As Double = 0,
                    Optional Mu_mkN_ As Double = 0, Optional Md_mkN_ As Double = 0,
                    Optional Achf_m2_ As Double = 0, Optional Ychf_m_ As Double = 0, Optional Ichf_m4_ As Double = 0, Optional Pinf_kN_ As Double = 0,
                    Optional db_mm_ As Double = 0, Optional Lx_m_ As Double = 0, Optional Fhi_ As Double = 0.75)

        _Material = MaterialHormigonArmado
        fc_real_Nmm2 = MaterialHormigonArmado.HormigonAci.fc_Nmm2
        ' CType fails if the passive steel is not an EHE08.Acero.
        fy_real_Nmm2 = CType(MaterialHormigonArmado.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2

        Vu_kN = Vu_kN_
        bw_m = bw_m_
        H_m = H_m_
        d_m = d_m_
        Fhi = Fhi_

        EsPretensado = EsPretensado_
        Aps_cm2 = Aps_cm2_
        ' fpu is read only for prestressed sections; otherwise it stays 0.
        If EsPretensado Then fpu_Nmm2 = CType(MaterialHormigonArmado.AceroActivo, BelreMex.EHE08.Acero).fymaxk_Nmm2

        dp_m = dp_m_
        ' Only this constructor defaults H, to d + 0.05. The other constructor keeps H = 0, so
        ' there dp is not raised.
        If H_m = 0 Then H_m = d_m + 0.05
        ' dp is never below 0.8·H. For example, d = 0.5 gives H = 0.55 and dp ≥ 0.44.
        If dp_m < 0.8 * H_m Then dp_m = 0.8 * H_m
        Vd_kN = Vd_kN_
        Vp_kN = Vp_kN_
        Mu_mkN = Mu_mkN_
        Md_mkN = Md_mkN_

        Achf_m2 = Achf_m2_
        Ychf_m = Ychf_m_
        Ichf_m4 = Ichf_m4_
        Pinf_kN = Pinf_kN_

        db_mm = db_mm_
        Lx_m = Lx_m_

    End Sub

    Public Sub New(fc_Nmm2_ As Double, fy_Nmm2_ As Double,
                    Vu_kN_ As Double, bw_m_ As Double, d_m_ As Double,
                    EsPretensado_ As Boolean, Optional H_m_ As Double = 0,
                    Optional Aps_cm2_ As Double = 0, Optional fpu_Nmm2_ As Double = 0, Optional dp_m_ As Double = 0, Optional Vd_kN_ As Double = 0, Optional Vp_kN_ As Double = 0,
                    Optional Mu_mkN_ As Double = 0, Optional Md_mkN_ As Double = 0,
                    Optional Achf_m2_ As Double = 0, Optional Ychf_m_ As Double = 0, Optional Ichf_m4_ As Double = 0, Optional Pinf_kN_ As Double = 0,
                    Optional db_mm_ As Double = 0, Optional Lx_m_ As Double = 0, Optional Fhi_ As Double = 0.75)

        fc_real_Nmm2 = fc_Nmm2_
        fy_real_Nmm2 = fy_Nmm2_

        Vu_kN = Vu_kN_
        bw_m = bw_m_
        H_m = H_m_
        d_m = d_m_
        Fhi = Fhi_

        EsPretensado = EsPretensado_
        Aps_cm2 = Aps_cm2_
        fpu_Nmm2 = fpu_Nmm2_
        dp_m = dp_m_
        If dp_m < 0.8 * H_m Then dp_m = 0.8 * H_m
        Vd_kN = Vd_kN_
        Vp_kN = Vp_kN_
        Mu_mkN = Mu_mkN_
        Md_mkN = Md_mkN_

        Achf_m2 = Achf_m2_
        Ychf_m = Ychf_m_
        Ichf_m4 = Ichf_m4_
        Pinf_kN = Pinf_kN_

        db_mm = db_mm_
        Lx_m = Lx_m_
    End Sub

    ''' <summary>
    ''' Presenta el formulario de Estribos con el problema definido 
    ''' </summary>
    Public Function Formulario() As Form
        ' The uncapped real fc and fy are passed here, not the capped fc_Nmm2 and fy_Nmm2.
        Return Formulario(fc_real_Nmm2, fy_real_Nmm2, Vu_kN, bw_m, d_m, EsPretensado, H_m, Aps_cm2, fpu_Nmm2, dp_m, Vd_kN, Vp_kN, Mu_mkN, Md_mkN, Achf_m2, Ychf_m, Ichf_m4, Pinf_kN, db_mm, Lx_m, Fhi)
    End Function

    ''' <summary>
    ''' Presenta el formulario de Estribos con los datos ya cargados
    ''' </summary>
    Public Shared Function Formulario(MaterialHormigonArmado As BelreMex.CMaterial, Vu_kN As Double, bw_m As Double, d_m As Double,
                EsPretensado As Boolean, Optional H_m As Double = 0, Optional Aps_cm2 As Double = 0, Optional dp_m As Double = 0, Optional Vd_kN As Double = 0, Optional Vp_kN As Double = 0,
                Optional Mu_mkN As Double = 0, Optional Md_mkN As Double = 0,
                Optional Achf_m2 As Double = 0, Optional Ychf_m As Double = 0, Optional Ichf_m4 As Double = 0, Optional Pinf_kN As Double = 0,
                Optional db_mm As Double = 0, Optional Lx_m As Double = 0, Optional Fhi As Double = 0.75) As Form

        Dim Formato As String = "#,###,##0.####"
        Dim F As New FCortanteAci
        Dim material As BelreMex.CMaterial = MaterialHormigonArmado

        ' Fhi has no text box, so it travels to the form in z_Fhi.
        F.z_Material = MaterialHormigonArmado
        F.z_Fhi = Fhi

        ' Carga de datos al Formulario
        F.TVu_kN.Text = Format(Vu_kN, Formato)
        F.Tbw_m.Text = Format(bw_m, Formato)
        F.Th_m.Text = Format(H_m, Formato)
        F.Td_m.Text = Format(d_m, Formato)

        F.ChPretensado.Checked = EsPretensado
        F.TAps.Text = Format(Aps_cm2, Formato)
        F.Tdp_m.Text = Format(dp_m, Formato)
        F.TVd_kN.Text = Format(Vd_kN, Formato)
        F.TVp_kN.Text = Format(Vp_kN, Formato)
        F.TMu_mkN.Text = Format(Mu_mkN, Formato)
        F.TMd_mkN.Text = Format(Md_mkN, Formato)

        F.TAchf_m2.Text = Format(Achf_m2, Formato)
        F.TYchf_m.Text = Format(Ychf_m, Formato)
        F.TIchf_m4.Text = Format(Ichf_m4, Formato)
        F.TPinf_kN.Text = Format(Pinf_kN, Formato)

        F.Tdb_mm.Text = Format(db_mm, Formato)
        F.TLx_m.Text = Format(Lx_m, Formato)


        Formulario = F

    End Function

    ''' <summary>
    ''' Presenta el formulario de Estribos con los datos ya cargados
    ''' </summary>
    Public Shared Function Formulario(fc_Nmm2 As Double, fy_Nmm2 As Double,
                Vu_kN As Double, bw_m As Double, d_m As Double,
                EsPretensado As Boolean, Optional H_m As Double = 0,
                Optional Aps_cm2 As Double = 0, Optional fpu_Nmm2 As Double = 0, Optional dp_m As Double = 0, Optional Vd_kN As Double = 0, Optional Vp_kN As Double = 0,
                Optional Mu_mkN As Double = 0, Optional Md_mkN As Double = 0,
                Optional Achf_m2 As Double = 0, Optional Ychf_m As Double = 0, Optional Ichf_m4 As Double = 0, Optional Pinf_kN As Double = 0,
                Optional db_mm As Double = 0, Optional Lx_m As Double = 0, Optional Fhi As Double = 0.75) As Form


        Dim Formato As String = "#,###,##0.####"
        Dim F As New FCortanteAci
        Dim material As BelreMex.CMaterial
        If EsPretensado Then
            material = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonPretensado, "kN", "m", BelreMex.CMaterial.Normativas.Aci08)
            ' The material takes no fpu directly, so fpu is stored as a ratio to the active
            ' steel's fyk.
            CType(material.AceroActivo, BelreMex.EHE08.Acero).CoefFmaxFy = fpu_Nmm2 / CType(material.AceroActivo, BelreMex.EHE08.Acero).fyk_Nmm2
        Else
            material = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Aci08)
        End If

        ' These values overwrite the defaults the material constructor set.
        material.HormigonAci.fc_Nmm2 = fc_Nmm2
        CType(material.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2 = fy_Nmm2

        Return Formulario(material, Vu_kN, bw_m, d_m, EsPretensado, H_m, Aps_cm2, dp_m, Vd_kN, Vp_kN,
                          Mu_mkN, Md_mkN,
                          Achf_m2, Ychf_m, Ichf_m4, Pinf_kN,
                          db_mm, Lx_m, Fhi)

    End Function

End Class

Public Class Calculo
    Public Class Armadura
        ''' <summary>
        ''' NBarras must be above zero, because the area per bar divides by it.
        ''' </summary>
        Public Shared Function DiametroNecesario_mm(As_nec_cm2 As Double, NBarras As Integer, DiametrosDisponibles_mm() As Double, Optional ByRef As_final_cm2 As Double = 0) As Double
            ' Para determinar el diámetro de las armaduras necesitamos conocer el área necesaria y los diámetros disponibles,

            Dim DiameNecesario_mm As Double  'diámetro mínimo necesario
            Dim DiamCalculo_mm As Double ' diámetro resultante

            ' Con NBarras barras, el area por barra es:
            Dim Area_barra_cm2 As Double = As_nec_cm2 / NBarras

            ' Con NBarras barras, el diámetro mínimo necesario teórico sería:
            DiameNecesario_mm = Math.Sqrt((4 * Area_barra_cm2) / (Math.PI)) * 10
            DiamCalculo_mm = 0

            ' Buscamos el diámetro más próximo superior a DiametroNecesario_mm 
            Dim DiametroEncontrado As Boolean = False
            ' The first diameter that is not smaller is taken, so the list must be in ascending
            ' order. For example, 6 cm² over 3 bars needs 15.96 mm, which picks 16 from {12, 16,
            ' 20}.
            For i As Integer = 0 To UBound(DiametrosDisponibles_mm)
                If DiametrosDisponibles_mm(i) >= DiameNecesario_mm Then
                    DiamCalculo_mm = DiametrosDisponibles_mm(i)
                    DiametroEncontrado = True
                    Exit For
                End If
            Next

            ' Si no hemos encontrado ningun diámetro disponible superior al necesario, tomamos por diámetro el siguiente entero superior
            If Not DiametroEncontrado Then DiamCalculo_mm = Math.Floor(DiameNecesario_mm) + 1


            ' Área final
            As_final_cm2 = Area_cm2(DiamCalculo_mm, NBarras)

            Return DiamCalculo_mm

        End Function

        Public Shared Function NumeroBarrasNecesarias(As_nec_cm2 As Double, Diametro_mm As Double, Optional ByRef As_final_cm2 As Double = 0) As Integer
            If Diametro_mm = 0 Then
                ' 99999 is the sentinel for a zero diameter.
                Return 99999
            Else
                ' Primero calculamos el área de una barra
                Dim Area_barra_cm2 As Double = Armadura.Area_cm2(Diametro_mm, 1)

                ' Calculamos cuántas barras son necesarias
                Dim Nbarras_teorico As Double = As_nec_cm2 / Area_barra_cm2
                Dim Nbarras As Integer
                ' Si no tiene decimales significativos tomamos la parte entera; si los tiene, redondeamos al siguiente número entero
                If (Nbarras_teorico - Math.Floor(Nbarras_teorico)) <= 0.0001 Then
                    Nbarras = CInt(Math.Floor(Nbarras_teorico))
                Else
                    Nbarras = CInt(Math.Floor(Nbarras_teorico)) + 1
                End If
                ' Área final
                As_final_cm2 = Area_cm2(Diametro_mm, Nbarras)
                Return Nbarras
            End If
        End Function

        Public Shared Function Peso_kg(Diametro_mm As Double, Optional Numero As Integer = 1, Optional Longitud As Double = 1) As Double
            ' Peso especifico del acero 7850 kg/m3
            Dim Area_cm2 As Double = Armadura.Area_cm2(Diametro_mm, Numero)
            ' cm² times 7850 kg/m³ divided by 10000 gives kg per metre, which is then scaled by
            ' Longitud in metres. For example, a 16 mm bar gives 2.011 cm², or 1.578 kg/m.
            Return Area_cm2 * 7850 / 10000 * Longitud
        End Function

        Public Shared Function Area_cm2(Diametro_mm As Double, Numero As Integer) As Double
            Dim Diametro_cm As Double = Diametro_mm / 10
            Dim Area As Double = Math.PI / 4 * Diametro_cm ^ 2
            Return Area * Numero
        End Function

        Public Shared Function AreaCercos_cm2m(Diametro_mm As Double, Separacion_cm As Double, NumeroRamas As Integer) As Double
            If Separacion_cm = 0 Then
                Return 99999
            Else

                ' The area of all the legs times 100/s gives cm² per metre. For example, 2 legs of
                ' 8 mm at 20 cm give 1.005·100/20 = 5.03 cm²/m.
                Return Area_cm2(Diametro_mm, NumeroRamas) * 100 / Separacion_cm
            End If
        End Function

        Public Shared Function SeparacionCercos_cm(Diametro_mm As Double, Area_cm2m As Double, NumeroRamas As Integer) As Double
            If Area_cm2m = 0 Then
                Return 99999
            Else
                ' This inverts AreaCercos_cm2m. A zero area returns the 99999 sentinel instead of
                ' dividing.
                Return Area_cm2(Diametro_mm, NumeroRamas) * 100 / Area_cm2m
            End If
        End Function


    End Class


End Class
