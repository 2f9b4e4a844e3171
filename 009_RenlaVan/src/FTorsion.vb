' Windows form that checks a reinforced concrete linear member under torsion by the EHE-08 rules
' in the BelreMex library and sizes the extra transverse and longitudinal reinforcement. Section
' geometry comes from the section editor through EditarSeccion and ColocaSeccion, which fill the
' area, perimeter and width labels; the user can also overtype these by double-clicking them.
' CalcularTorsion reads those labels and the force and option inputs, then writes each result back
' into labels. Imprimir builds its report only from those label texts, so a calculation must run
' before printing for the report to be current. The material object and the design situation held
' in fields feed both.
Imports BelreMex
Imports BelreMex.EHE08.ELS
Imports BelreMex.EHE08
Imports JaldaFen
Imports SelraTra
Imports StrPrint
Imports System.Math
Imports TallaVik.Extensiones
Imports SW.Util

Public Class FTorsion

    ''' <summary>
    ''' Material used for f1cd and fytd. It is set by the caller or created in Load when still
    ''' Nothing, and the same instance is handed to FCortante.
    ''' </summary>
    Public EHE_Mat As CMaterial
    ''' <summary>
    ''' Created in EditarSeccion with a single section. If a caller sets it beforehand, _Seccion is
    ''' never assigned and ColocaSeccion returns without filling the area.
    ''' </summary>
    Public z_ColSecciones As JaldaFen.ColSecciones

    Private _Seccion As ClSeccion

    ''' <summary>
    ''' Design situation passed to Calcula_K, f1cd, fytd and PonMaterial. It changes only through
    ''' CoSituacion.
    ''' </summary>
    Dim _Situacion As TiposSituacion = TiposSituacion.Persistente

    ''' <summary>
    ''' Reads inputs from the form's controls and reports through its labels and LInfo. The Boolean
    ''' is not set True on any path, and callers ignore it.
    ''' </summary>
    Private Function CalcularTorsion() As Boolean

        Try
            Dim Version As String = ""
            Dim VersionBD As String = ""
            Dim VersionSH As String = ""
            If EsDemo(Version, VersionBD, VersionSH) Then
                MsgBox("Copia no registrada")
                Exit Function
            End If

            ' Clears old messages first. Later checks may each overwrite LInfo, so only the last
            ' problem found stays visible.
            LInfo.Text = ""

            'AREA
            Dim Area As Double = A_Double(L_A.Text)

            'PERIMETRO
            Dim Perimetro As Double = A_Double(L_U.Text)

            'Recubrimiento acero longitudinal (m)
            Dim recub As Double = A_Double(t_rec.Text) / 100 '(m)

            'COMPROBACIONES ENTRE LOS DATOS
            If Perimetro = 0 Then
                ' Perimetro returns 0 when it fails, so a failed section read stops here before
                ' any division by the perimeter.
                LInfo.Text = "Perímetro incorrecto"
                Return False
            End If


            'ESFUERZOS
            Dim Td As Double = A_Double(t_td.Text)  '(kN*m)
            Dim Vd As Double = A_Double(t_vd.Text)  '(KN)
            Dim Nd As Double = A_Double(TNd.Text)   ' (kN)


            'CARACTERISITICAS DE LA SECCION
            Dim ho As Double = A_Double(T_ho.Text) '(m)
            'Espesor eficaz de la pared
            Dim he As Double = EHE08.ELU.Torsion.EspesorEficaz_he_m(Area, Perimetro, recub, ChHueca.Checked, ho)
            ' he above comes from the library using the area, the perimeter, the cover converted
            ' from cm to m and, for hollow sections only, the wall thickness ho.
            Lhe.Text = Format(he, "0.0000")


            'Parametros según EHE08 44.2.3.1
            Dim sigma_p_cd As Double = 0
            ' k depends on the axial force Nd and the situation. sigma_p_cd starts at 0 and is
            ' displayed as it stands after the call.
            Dim k As Double = EHE08.ELU.Cortante.Calcula_K(Nd, 0, EHE_Mat, _Situacion, Area, sigma_p_cd)
            LK.Text = k.ToString

            LSigmaPrimaCd.Text = sigma_p_cd.ToString

            'Coeficiente alfa
            Dim alfa As Double
            ' 0.75 with stirrups on both faces of the equivalent hollow wall, 0.6 otherwise. The
            ' printed report states which case applied.
            If ChEstribosInt.Checked Then
                alfa = 0.75
            Else
                alfa = 0.6
            End If
            LAlfa.Text = alfa

            'Angulo de las bielas de compresión de hormigón
            Dim teta As Double = A_Double(TTeta.Text)
            ' Converts degrees to radians. The allowed ctg range 0.4 to 2.5 is roughly 68.2° down
            ' to 21.8°. An angle outside it is only flagged in red, and the calculation goes on
            ' with it. tg = 0 leaves ctg at 0.
            Dim tg As Double = Tan(teta * PI / 180)
            Dim ctg As Double
            If tg <> 0 Then
                ctg = 1 / tg
                Select Case ctg
                    Case Is < 0.4, Is > 2.5
                        LInfo.Text = "Ángulo bielas compresión de hormigón incorrecto"
                        TTeta.ForeColor = Color.Red
                    Case Else
                        TTeta.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
                End Select
            End If

            'AREA ENCERRADA AE
            Dim Radio_1 As Double = (Area / PI) ^ 0.5
            Dim Radio_2 As Double = Perimetro / 2 / PI
            Dim ro As Double = (Radio_1 + Radio_2) / 2
            ' The radius kept is the one of a circle with the same perimeter; the averaged value
            ' is overwritten. Example: u = 2 m gives ro = 0.3183 m.
            ro = Radio_2
            Dim rmedio As Double = ro - he / 2
            Dim Ae As Double = 2 * PI * rmedio * he
            ' Continuing the example with he = 0.1 m and A = 0.25 m²: rmedio = 0.2683, the ring
            ' area Ae = 0.1686, Ae0 = 0.25 − 0.0843 = 0.1657 m², and ue = 2π·0.2683 = 1.686 m.
            Dim Ae0 As Double = Area - Ae / 2
            LAe.Text = Format(Ae0, "0.00")

            'PERIMETRO SECCION MEDIA
            Dim ue As Double = PI * (rmedio) * 2
            LUe.Text = Format(ue, "0.00")


            ' f1cd is in N/mm² and is multiplied by 1000 below to get kN/m². With metres this
            ' gives Tu1 in kN·m, matching Td.
            Dim f1cd As Double = EHE_Mat.Hormigon.f1cd(_Situacion)
            LF1cd.Text = Format(f1cd, "0.00")

            Dim fytd As Double = CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fytd_Nmm2(_Situacion)
            LFytd.Text = Format(fytd, "0.00")

            'TORSOR AGOTAMIENTO BIELAS COMPRIMIDAS
            Dim Tu1 As Double = 2 * k * alfa * (f1cd * 1000) * Ae0 * he * ctg / (1 + ctg ^ 2)
            '        TU1=2·K·α·(f1cd*1000 kN/m²)·Ae·he·tg(teta)/(1+tg^2(teta))
            LTu1.Text = Format(Tu1, "0.00")

            ' Tu1 uses ctg/(1+ctg²), which equals tg/(1+tg²) (both are sinθ·cosθ), so the
            ' comment's form gives the same value. The factor peaks at 0.5 for 45°.
            If Tu1 > Td Then
                LOKTu1.Text = "OK"
                LOKTu1.ForeColor = Color.Black
            Else
                LOKTu1.Text = "MAL"
                LOKTu1.ForeColor = Color.Red
                LInfo.Text = "La resistencia máxima de las bielas comprimidas de hormigón no es suficiente."
            End If

            'ARMADURA TRANSVERSAL
            'Para las piezas macizas o huecas en las que es
            'posible un reparto uniforme de las tensiones tangenciales
            'en la pared de sección hueca equivalente:

            'At / s = Td / (2 * Ae * fytd * ctg(teta))
            Dim ATS As Double = Td / 2 / Ae0 / (fytd * 1000) / ctg * 10000
            ' Td / (Ae0·fytd·1000·ctg) yields m²/m, and ×10000 converts it to cm² per metre of
            ' member.
            P_Ats.Text = Format(ATS, "0.00")

            'Diámetro
            Dim Fi As Double = A_Double(CoDiametroAt.Text)
            Dim Separacion0 As Double = 0.0
            ' Separacion0 is read back after the call and used as bars per metre: 100 /
            ' Separacion0 below turns it into a spacing in cm. It is halved because each two-leg
            ' hoop supplies two bars.
            Dim numRedondos As Integer = EHE08.NumeroRedondos(ATS, Fi, Separacion0)
            Separacion0 /= 2 ' p.m.l. cercos con dos ramas

            'Filtro para numRedondos (por cercos transversales númedo par) 
            If numRedondos / 2 <> CInt(numRedondos / 2) Then
                numRedondos = CInt(numRedondos / 2 + 1)
            Else
                numRedondos = CInt(numRedondos / 2)
            End If
            l_longi_1.Text = Format(Separacion0, "0.#") & " c"

            'ESPACIAMIENTO MAXIMO ENTRE CERCOS st

            Dim Radio_11 As Double = Sqrt(Area) * 100 '(cm)
            Dim st As Double
            ' Radio_11 is the side in cm of a square of equal area. Example: A = 0.25 m² gives 50
            ' cm; with Td = Tu1/2 the middle band applies and st = 0.6·50 = 30 cm.
            If Td <= Tu1 / 5 Then
                st = 0.75 * Radio_11 * 1
            ElseIf Td <= Tu1 * 2 / 3 Then
                st = 0.6 * Radio_11 * 1
            Else
                st = 0.3 * Radio_11 * 1
            End If
            ' Keeps the spacing within what the required area demands. If Separacion0 is 0, 100/0
            ' is Infinity for Double, and Min keeps st.
            st = Min(st, 100 / Separacion0)
            LCercos.Text = "Cercos Ø" & CoDiametroAt.Text & " a " & Format(st, "0.##") & "cm" 'valido p.m.l. con dos ramas


            'ARMADURA LONGITUDINAL

            '        'Para las piezas macizas o huecas en las que es posible un reparto uniforme de las tensiones tangenciales
            '        'en la pared de sección hueca equivalente:
            '        'Asu / u = Td / (2*Ae*fytd*tag(teta))

            Dim ASU As Double = Td / 2 / Ae0 / (fytd * 1000) / tg * 10000
            ' Same as the transverse formula but divided by tg, giving cm² per metre of the
            ' perimeter.
            P_Asu.Text = Format(ASU, "0.00")

            'Diámetro
            Fi = A_Double(CoDiametroAsu.Text)
            Separacion0 = 0.0
            numRedondos = EHE08.NumeroRedondos(ASU, Fi, Separacion0)
            l_longi_0.Text = Format(Separacion0, "0.#")

            ' Total longitudinal area spread over the mean perimeter. Example: 2 cm²/m × 1.686 m =
            ' 3.37 cm².
            Dim AS0 As Double = ASU * ue
            P_As.Text = Format(AS0, "0.00")

            ' Counts bars for the total area with a literal 0 as the third argument. CoDiametroAs
            ' shows the same diameter Fi.
            numRedondos = EHE08.NumeroRedondos(AS0, Fi, 0)
            l_longi_2.Text = Format(numRedondos, "")

            'TORSION COMBINADA CON CORTANTE
            If L_B.Text = "" Then
                ' Fills the width only when empty, so a width typed by the user or set by
                ' ColocaSeccion is kept.
                L_B.Text = Format(2 * rmedio, "0.00") 'Ancho de la sección b
            End If
            ' Example: he = 0.1 m and b = 0.5 m give β = 2·(1 − 0.2) = 1.6.
            Dim beta As Double = 2 * (1 - he / A_Double(L_B.Text))
            Dim Vu1 As Double = A_Double(T_Vu1.Text)
            LBeta.Text = Format(beta, "0.00")
            LCompCortante.Text = ""
            LOKCortante.Text = ""
            ' Both divisors must be positive before the interaction sum is formed. Without a shear
            ' capacity Vu1 the check is left blank.
            If Vu1 > 0 And Tu1 > 0 Then
                Dim COMP As Double = (Td / Tu1) ^ beta + (Vd / Vu1) ^ beta
                LCompCortante.Text = Format(COMP, "0.00")
                If COMP <= 1 Then
                    LOKCortante.Text = "OK"
                    LOKCortante.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))
                Else
                    LOKCortante.Text = "MAL"
                    LOKCortante.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                End If
            End If

        Catch ex As Exception
            ' Any exception is shown in full, and the function ends with its default False.
            MsgBox(ex.ToString)

        End Try
    End Function

    ''' <summary>
    ''' Prints the label texts from the last CalcularTorsion without recalculating, so changed
    ''' inputs must be recalculated first.
    ''' </summary>
    Private Sub Imprimir()

        Try

            Dim Version As String = ""
            Dim VersionBD As String = ""
            Dim VersionSH As String = ""
            ' Unlike CalcularTorsion, the unregistered case is reported in LInfo, not in a message
            ' box.
            If EsDemo(Version, VersionBD, VersionSH) Then
                LInfo.Text = "Copia no registrada"
                Exit Sub
            End If

            'Imprimir Memoria con el Formato del Editor de Textos
            Dim M = New StrPrint.StrPrint
            M.IniciarSelraTra()

            'Capturar Datos 
            M.SelraTra.TituloDescripcion = TTitulo.Text    'Titulo largo
            M.SelraTra.TituloFecha = Format(Now, "dd/MM/yyyy")
            M.SelraTra.TituloNombre = "Torsión en elementos lineales"
            M.SelraTra.PiePaginaIzquierda = "Ejemplo-Hormigón"
            M.SelraTra.PiePaginaDerecha = "www.ejemplo.example"
            M.SelraTra.ColocarMarco = True 'Coloca automáticamente un marco

            'Aquí se escribe en el Editor de Textos

            M.DibujaTexto("N", "  SECCION:") : M.DibujaTexto("N", "  ————————")
            M.DibujaTexto("N", "")
            M.DibujaTexto("N", "     Area de la sección sin huecos     A = " & L_A.Text & " m²")
            M.DibujaTexto("N", "     Perímetro exterior                u = " & L_U.Text & " m")
            M.DibujaTexto("N", "     Recubrimiento arm. longitudinal   c = " & t_rec.Text & " cm")
            If ChHueca.Checked Then
                M.DibujaTexto("N", "     Sección aligerada")
                M.DibujaTexto("N", "     Espesor de la pared exterior     ho = " & T_ho.Text & " m")
            Else
                M.DibujaTexto("N", "     Sección maciza")
            End If
            ' Width, Vu1, β and the interaction result appear only when T_Vu1 > 0, the same
            ' condition that guards the check in CalcularTorsion.
            If A_Double(T_Vu1.Text) > 0 Then
                M.DibujaTexto("N", "     Ancho de la sección           b = " & L_B.Text & " m")
            End If
            If ChEstribosInt.Checked Then
                M.DibujaTexto("N", "     Con estribos interiores de la sección hueca equivalente")
            Else
                M.DibujaTexto("N", "     Sin estribos interiores de la sección hueca equivalente")
            End If
            M.DibujaTexto("N", "     Ángulo de las bielas de compresión  = " & TTeta.Text & " º")
            M.DibujaTexto("N", "")
            ' The material block goes between the section data and the forces, printed for the
            ' current situation.
            EHE_Mat.Imprimir_EHE_HA(M, _Situacion)

            M.DibujaTexto("N", "  ESFUERZOS:") : M.DibujaTexto("N", "  ——————————")
            M.DibujaTexto("N", "")
            M.DibujaTexto("N", "     Td  = " & t_td.Text & " m·kN")
            M.DibujaTexto("N", "     Vd  = " & t_vd.Text & " kN")
            M.DibujaTexto("N", "     Nd  = " & TNd.Text & " kN")
            M.DibujaTexto("N", "")
            M.DibujaTexto("N", "  RESULTADOS:") : M.DibujaTexto("N", "  ——————————")
            M.DibujaTexto("N", "")
            M.DibujaTexto("N", "     Espesor eficaz de la pared      he = " & Lhe.Text & " m")
            M.DibujaTexto("N", "     Sigma'cd                           = " & LSigmaPrimaCd.Text & " N/mm²")
            M.DibujaTexto("N", "     K  (EHE08-44.2.3.1)                = " & LK.Text)
            M.DibujaTexto("N", "     Coeficiente alfa                   = " & LAlfa.Text)
            M.DibujaTexto("N", "     Area encerrada linea media de la sección hueca eficaz (aprox.)  Ae = " & LAe.Text)
            M.DibujaTexto("N", "     Resistencia a compresión hon. f1cd = " & LF1cd.Text & " N/mm²")
            M.DibujaTexto("N", "     Resistencia de cálculo armaduras   = " & LFytd.Text & " N/mm²")
            M.DibujaTexto("N", "     Perímetro sección media(aprox.) ue = " & LUe.Text & " m")
            M.DibujaTexto("N", "     Torsor de agotamiento de bielas comprimidas    Tu1 = " & LTu1.Text & " m·kN   " & LOKTu1.Text)
            If A_Double(T_Vu1.Text) > 0 Then
                M.DibujaTexto("N", "     Cortante agotamiento        Vu1 = " & T_Vu1.Text & " kN")
                M.DibujaTexto("N", "     Coeficente beta               ß = " & LBeta.Text)
                M.DibujaTexto("N", "     (Td / Tu1)^ß + (Vd / Vu1)^ß = " & LCompCortante.Text & "   " & LOKCortante.Text)
            End If
            M.DibujaTexto("N", "")
            M.DibujaTexto("N", "     ARMADURA TRANSVERSAL    (Adicional a la de cortante)")
            M.DibujaTexto("N", "")
            M.DibujaTexto("N", "            At / s = " & P_Ats.Text & " cm²/m    » " & l_longi_1.Text & "Ø" & CoDiametroAt.Text & " p.m.l. de elemento")
            M.DibujaTexto("N", "            " & LCercos.Text)
            M.DibujaTexto("N", "")
            M.DibujaTexto("N", "     ARMADURA LONGITUDINAL   (Adicional a la de flexión)")
            M.DibujaTexto("N", "")
            M.DibujaTexto("N", "            As / u = " & P_Asu.Text & " cm²/m    »  " & l_longi_0.Text & "Ø" & CoDiametroAsu.Text & " p.m.l. de contorno")
            ' Uses CoDiametroAs, which CoDiametroAsu_SelectedIndexChanged keeps equal to the
            ' longitudinal diameter.
            M.DibujaTexto("N", "            As     = " & P_As.Text & " cm²/m    »  " & l_longi_2.Text & "Ø" & CoDiametroAs.Text & " en una sección")

            'Lanzar Editor de Textos
            ModActivacion.IniciaImpresionDoc(M)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

#Region " EVENTOS "

    ''' <summary>
    ''' Handles the concrete, steel and toolbar buttons alike. After editing, the material labels
    ''' are refreshed for the current situation.
    ''' </summary>
    Private Sub BHormigon_Click(sender As System.Object, e As System.EventArgs) Handles BHormigon.Click, BAcero.Click, TSB_Material.Click
        Try

            EHE_Mat.MostrarPantallaEditar()
            PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, _Situacion)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ho is only asked for on hollow sections. ColocaSeccion sets ChHueca, which also toggles
    ''' these controls.
    ''' </summary>
    Private Sub ChHueca_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChHueca.CheckedChanged
        LHUECA_0.Visible = ChHueca.Checked
        LHUECA_1.Visible = ChHueca.Checked
        T_ho.Visible = ChHueca.Checked
    End Sub

    ''' <summary>
    ''' F5 recalculates. Any exception here is swallowed.
    ''' </summary>
    Private Sub FTorsion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F5
                    CalcularTorsion()
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FTorsion_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try

            LInfo.Text = ""

            ' The situation combo is filled only when the material is created here, so a caller
            ' that supplies EHE_Mat also keeps the default situation unless the combo is set
            ' elsewhere.
            If EHE_Mat Is Nothing Then
                EHE_Mat = New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08)
                RellenaComboTiposSituacion(CoSituacion)
                CoSituacion.SelectedIndex = 0
            End If

            RellenaComboRedondosArmado(CoDiametroAt)
            RellenaComboRedondosArmado(CoDiametroAsu)
            RellenaComboRedondosArmado(CoDiametroAs)
            CoDiametroAt.Text = "10"
            CoDiametroAsu.Text = "16"

            ' Opens the section editor straight away so that area, perimeter and width are filled
            ' before the first calculation.
            EditarSeccion()
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the diameter of the total longitudinal count equal to the per-metre one, then
    ''' recalculates.
    ''' </summary>
    Private Sub CoDiametroAsu_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CoDiametroAsu.SelectedIndexChanged
        CoDiametroAs.Text = CoDiametroAsu.Text
        CalcularTorsion()
    End Sub

    Private Sub t_td_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles t_td.KeyPress, t_vd.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub t_rec_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles t_rec.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub T_ho_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles T_ho.KeyPress, TTeta.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the same material instance, so edits made in the shear form are seen here.
    ''' </summary>
    Private Sub TSB_Cortante_Click(sender As Object, e As System.EventArgs) Handles TSB_Cortante.Click
        Try

            Using f = New FCortante
                f.EHE_Mat = EHE_Mat
                f.ShowDialog()
            End Using

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TSB_Calcular_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Calcular.Click
        CalcularTorsion()
    End Sub

    Private Sub TSB_Imprimir_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Imprimir.Click
        Imprimir()
    End Sub

    Private Sub CoDiametroAt_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CoDiametroAt.SelectedIndexChanged
        CalcularTorsion()
    End Sub

    Private Sub TSB_Seccion_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Seccion.Click
        EditarSeccion()
    End Sub

#End Region

#Region " SECCIÓN "

    ''' <summary>
    ''' Creates the section collection once and keeps _Seccion as its only section, then shows the
    ''' editor and copies the geometry into the form. Errors go to MostrarError.
    ''' </summary>
    Private Function EditarSeccion() As Boolean
        Try

            If z_ColSecciones Is Nothing Then
                z_ColSecciones = New JaldaFen.ColSecciones(gl_OmitirHA)
                _Seccion = New JaldaFen.ClSeccion
                z_ColSecciones.Add(_Seccion)
            End If

            z_ColSecciones.PantallaEditar(1, False)
            ColocaSeccion()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Clears the area first, so any early exit leaves L_A empty and CalcularTorsion works with an
    ''' area of zero.
    ''' </summary>
    Private Function ColocaSeccion() As Boolean
        Try
            L_A.Text = ""
            If _Seccion Is Nothing Then Return False
            If _Seccion.ColContornos.Count = 0 Then Return False

            Dim imaxArea = 0
            Dim AreaMax = -9999999.0
            ' Picks the contour with the largest area. Circles use πr² from the first vertex's
            ' radius, and other contours take the larger of sub-contour 1 and the whole-contour
            ' area.
            For i = 1 To _Seccion.ColContornos.Count
                'Excluimos las áreas negativas
                Dim Area = _Seccion.ColContornos(i).AreaSubContorno(1)
                If _Seccion.ColContornos(i).Circular Then
                    Area = PI * _Seccion.ColContornos(i).ColVertices(1).radio ^ 2
                Else
                    Area = Math.Max(Area, _Seccion.ColContornos(i).Area)
                End If
                If Area > AreaMax Then
                    imaxArea = i
                    AreaMax = Area
                End If
            Next

            ' Perimetro and the hollow test both assume contour 1 is the outer boundary.
            If imaxArea <> 1 Then
                MsgBox("Error: Debe definir el contorno 1 como el contorno exterior")
                Exit Function
            End If


            ' The net area of the section differs from the outer area when there are holes.
            ' Example: outer 0.25 m² with a 0.04 m² hole gives A = 0.21, a difference above 0.01,
            ' so the section is marked hollow.
            If Abs(AreaMax - _Seccion.A) > 0.01 Then
                ChHueca.Checked = True
            Else
                ChHueca.Checked = False
            End If

            L_A.Text = Format(AreaMax, "0.00")

            'Perimetro exterior
            L_U.Text = Format(Perimetro(), "0.00")

            'Obtenemos el ancho de la sección
            Dim CantoMin As Double
            Dim CantoMax As Double
            _Seccion.CantoMax(CantoMax, CantoMin)

            ' Width is measured at mid-depth between the minimum and maximum depth.
            L_B.Text = Format(_Seccion.Ancho(0, (CantoMax + CantoMin) / 2), "0.00")

            If ChHueca.Checked Then
                ' For hollow sections, ho is given half the width as a starting value that the
                ' user can edit.
                T_ho.Text = Format(A_Double(L_B.Text) / 2, "")
            End If


        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Works only on contour 1. On error it returns 0, which CalcularTorsion rejects as an
    ''' incorrect perimeter.
    ''' </summary>
    Private Function Perimetro() As Double

        Dim esCirculo As Boolean = True
        Try
            Select Case _Seccion.ColContornos(1).Circular
                Case esCirculo  'CIRCULO----CIRCULO----CIRCULO
                    Dim num As Integer = _Seccion.ColContornos(1).ColVertices.Count
                    ' For an Integer, comparing with Nothing is comparing with 0, so an empty
                    ' circular contour gives a message and returns 0.
                    If num = Nothing Then
                        MsgBox("No se ha definido el contorno")
                        Exit Function
                    Else
                        Return 2 * PI * _Seccion.ColContornos(1).ColVertices(1).radio
                    End If

                Case Else

                    Dim PerimetroPoligono As Double = 0.0
                    For j As Integer = 1 To _Seccion.ColContornos(1).ColVertices.Count
                        Dim SalirdeFor As Boolean = False
                        Dim ui = _Seccion.ColContornos(1).ColVertices(j).U
                        Dim vi = _Seccion.ColContornos(1).ColVertices(j).V
                        Dim uf, vf As Double
                        ' Sums side lengths and closes back to vertex 1 at the last vertex, or
                        ' earlier at a vertex whose radio is 1; any vertices after that one are
                        ' not counted. Example: a 0.5 m square gives 2 m.
                        If j = _Seccion.ColContornos(1).ColVertices.Count Or _Seccion.ColContornos(1).ColVertices(j).radio = 1 Then
                            uf = _Seccion.ColContornos(1).ColVertices(1).U
                            vf = _Seccion.ColContornos(1).ColVertices(1).V
                            SalirdeFor = True
                        Else
                            uf = _Seccion.ColContornos(1).ColVertices(j + 1).U
                            vf = _Seccion.ColContornos(1).ColVertices(j + 1).V
                        End If
                        Dim DiLado As Double = ((vf - vi) ^ 2 + (uf - ui) ^ 2) ^ 0.5
                        PerimetroPoligono += DiLado
                        If SalirdeFor Then
                            Exit For
                        End If
                    Next

                    Return PerimetroPoligono
            End Select

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Lets the user overtype the area read by CalcularTorsion. Cancelling leaves it unchanged.
    ''' </summary>
    Private Sub L_A_DoubleClick(sender As Object, e As System.EventArgs) Handles L_A.DoubleClick
        Try

            Dim Str = L_A.Text
            If StrInputBox("Area:", Str) Then
                L_A.Text = Str
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Manual override of the width b used for β.
    ''' </summary>
    Private Sub L_B_DoubleClick(sender As Object, e As System.EventArgs) Handles L_B.DoubleClick
        Try

            Dim Str = L_B.Text
            If StrInputBox("Ancho (m):", Str) Then
                L_B.Text = Str
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Manual override of the perimeter used for he, ue and the zero check.
    ''' </summary>
    Private Sub L_U_DoubleClick(sender As Object, e As System.EventArgs) Handles L_U.DoubleClick
        Try

            Dim Str = L_U.Text
            If StrInputBox("Perímetro (m):", Str) Then
                L_U.Text = Str
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Updates the situation and the material labels but does not recalculate, so result labels
    ''' stay stale until the next CalcularTorsion.
    ''' </summary>
    Private Sub CoSituacion_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CoSituacion.SelectedIndexChanged
        Try

            _Situacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion)
            PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, _Situacion)

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

End Class
