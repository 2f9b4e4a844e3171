' Computes, load by load, the elastic stresses of an uncracked section at the start (state 0) and
' end (state 1) of a stage, and provides helpers that detect tensioned concrete and cut it away.
' CalculoElasticoSinFisuracion loops over the loads of SeccCalculo(0), calls CalculoElasticoCarga
' for each one, and stores the per-contour start and final results, strains and curvatures in
' arrays indexed by load. CalculoElasticoCarga picks a path by load type: prestress, bending or
' axial, shrinkage, or thermal. On each path it gets the area, inertia and centroid of the
' resisting elements from CalculoConstantes and the contour stresses from
' CalculoElasticoContornos, and later solves build on the result array the first solve returned.
' HayTracciones and RecortarSeccionHormigonTraccionada read such per-contour results for a single
' section. SeccCalculo must hold two sections, 0 for the start state and 1 for the final state,
' and the code indexes the contours of both with the same number from 1.
Option Strict On
Imports JaldaFen.ClSeccion.ResCalculoEstatico
Imports BelreMex
Imports TallaVik
Imports STRsw = MITEVEX.Util

Partial Public Class ClSeccion

#Region "CALCULO ELASTICO SIN FISURACION"

    ''' <summary>
    ''' Devuelve si se realiza el cálculo elástico de una sección sin fisuración
    ''' </summary>
    ''' <param name="SeccCalculo">0: Sección con el estado del principio de etapa;1:con el estado final</param>
    ''' <param name="Carga">Nº de la carga dentro de SeccCalculo(0).Cargas</param>
    ''' <param name="Res_i">[Out] Tensiones en los contornos al principio de las etapas (1º Ambas; 2º Pensado)</param>
    ''' <param name="Res_f">[Out] Tensiones en los contornos al final de las etapas</param>
    ''' <param name="Er_tm2">Rigidez del material que se emplea para el cálculo</param>
    ''' <param name="RespEpsilonGR">[Out]. Dimension(2)-> 1ºEpsilon y curvatura de las tensiones relativas, en la etapa inicial;
    ''' 2º en la etapa final.
    ''' </param>
    ''' <param name="RespCurvatura">[Out]. Dimension(2)</param>
    ''' <remarks>Realiza el cálculo tensional en las etapas inicial y final, debido a la aplicación de un esfuerzo
    ''' por el método de la rigidez equivalente del hormigón.
    ''' </remarks>
    Private Shared Function CalculoElasticoCarga(ByRef SeccCalculo As ClSeccion(),
                                    Carga As Integer,
                                    ByRef Res_i As ResCalculoEstatico(),
                                    ByRef Res_f As ResCalculoEstatico(),
                                    Er_tm2 As Double,
                                    ByRef RespEpsilonGR() As Double,
                                    ByRef RespCurvatura() As Double) As Boolean

        ' EpsilonAux and KAux receive the strain and curvature reported by each
        ' CalculoElasticoContornos call; in the subsection branch of the prestress final stage,
        ' the pair left by the initial solve is reused in the compatibility step, so nothing may
        ' overwrite them in between.
        Dim EpsilonAux As Double
        Dim KAux As Double
        Dim FgC2, JgC2, YgC2 As Double
        Dim FgC20, JgC20, YgC20 As Double
        Dim FgR, JgR, YgR As Double
        Dim FgT, JgT, YgT As Double

        Try
            Dim OBJ As ClCarga = SeccCalculo(0).Cargas.Item(Carga)
            Dim OrdenSubsecOrigen As Integer = SeccCalculo(0).OrdenSubseccion(OBJ.ActuaSobre)
            Dim OrdenSubsecAfectada As Integer = SeccCalculo(0).OrdenSubseccion(OBJ.SeccionAfectada)

            Dim da As Double = 0  'Axil y momento actuando en la subsección de actuación de la carga
            Dim M1 As Double = 0
            Dim Dmd As Double = 0  'Axil y momento a repartir en la subsección afectada
            Dim M2 As Double = 0
            Dim Fg As Double = 0   'Area de los elementos que resisten
            Dim Jg As Double = 0   'Jg de los elementos que resisten
            Dim Yg As Double = 0   'Profundidad del Cdg de los elementos que resisten

            ' Both outputs are resized to two slots (0 start, 1 final) and cleared, so the +=
            ' accumulations below start from zero; a load that touches only one state leaves the
            ' other slot at 0.
            ReDim RespEpsilonGR(1)
            ReDim RespCurvatura(1)

            ' Coef_m scales the lengths of SeccCalculo(0): areas are multiplied by its square
            ' (ARB_i) and the radius of gyration by Coef_m itself (EpsilonCr).
            Dim Coef_m = SeccCalculo(0).Coef_m

            ' Each case fills Res_i and Res_f for this load; a case may leave either one as
            ' Nothing, and the caller then leaves that state's entries empty.
            Select Case OBJ.TipoEsfuerzo
                Case ClCarga.TiposEsfuerzos.Pretensado

                    Dim VG_i, VG_fisura, ARB_i As Double
                    Dim PorcRel As Double
                    Dim IT As Double
                    Dim Epsilon_GR_i As Double
                    Dim Epsilon_GR_f As Double
                    Dim BrazoMaximaCurvatura As Double
                    Dim EpsilonCr As Double

                    'Propiedades de sección (1) en acero pretensado.
                    SeccCalculo(0).CalcularPropiedades(TiposCalculo.CaracGeometricas, 0, OrdenSubsecOrigen, 0, 0, 0, 0, 0, 0, False, False, Nothing, 0, 0)
                    ' ARB_i is the area of the origin subsection (the prestressing steel, per the
                    ' comment above) scaled by Coef_m squared and is used to turn the prestress
                    ' force into a uniform steel stress; VG_i is the depth at which the force
                    ' acts.
                    ARB_i = SeccCalculo(0).A * Coef_m * Coef_m
                    VG_i = SeccCalculo(0).VG_m


                    ' The pretensioned type works on SeccCalculo(0) directly; the other prestress
                    ' types work on a clone with prestressing contours removed, so SeccCalculo(0)
                    ' keeps its steel.
                    If OBJ.TipoPretensado = ClCarga.TiposPretensado.Pretesado Then

                        'Propiedades de sección (0), sin ese acero.
                        SeccCalculo(0).CalculoConstantes(0, OrdenSubsecAfectada, Fg, Jg, Yg)
                        SeccCalculo(0).CalcularPropiedades(TiposCalculo.Completo, 0, OrdenSubsecAfectada, 0, 0, 0, 0, 0, 0, False, False, Nothing, 0, 0)
                        VG_fisura = SeccCalculo(0).VG_m

                    Else
                        Dim SeccAux As ClSeccion = SeccCalculo(0).Clonar

                        If OrdenSubsecAfectada <> 0 Then
                            'En la sección sin armadura activa. En el elemento que soporta la variación en extremo de pretensado.
                            Dim SubsecAfect = SeccAux.ColSubsecciones.Item(OrdenSubsecAfectada)
                            Dim nC = SubsecAfect.ColContornos.Count
                            ' The loop runs from the last index down, so when Remove shifts later
                            ' items the indices not yet visited stay valid.
                            For I = nC To 1 Step -1
                                If SubsecAfect.ColContornos.Item(I).Material.Tipo = CMaterial.TipoMaterial.Pretensado Then
                                    SubsecAfect.ColContornos.Remove(I)
                                End If
                            Next
                            SubsecAfect = Nothing
                        Else
                            'En la sección sin armadura activa.
                            Dim nC = SeccAux.ColContornos.Count
                            ' With the whole section affected there is no subsection to edit, so
                            ' only the prestressing contours that ElContornoEstaEnLaSubseccion
                            ' places in the origin subsection are removed, again from the end
                            ' backwards.
                            For E = nC To 1 Step -1
                                If SeccAux.ColContornos(E).Material.Tipo = CMaterial.TipoMaterial.Pretensado Then
                                    'En la sección sin armadura activa. Se eliminan los contornos de armadura activa situados
                                    'en la subsección de origen.
                                    If SeccAux.ElContornoEstaEnLaSubseccion(E, OrdenSubsecOrigen) Then
                                        SeccAux.ColContornos.Remove(E)
                                    End If
                                End If
                            Next
                        End If
                        ' The Fg, Jg and Yg filled here are recomputed from SeccCalculo(0) before
                        ' the initial stage uses them.
                        SeccAux.CalculoConstantes(0, OrdenSubsecAfectada, Fg, Jg, Yg)
                        VG_fisura = SeccAux.VG_m
                    End If

                    'Axil a aplicar en etapa inicial (pueden cambiar las subsecciones al final)
                    da = -OBJ.ValorAccion_T * Math.Cos(OBJ.Pret_AlfaGrados * Math.PI / 180)
                    ' da is the prestress force projected on the axis with its sign flipped, so
                    ' tensioning acts as compression: 100 t at 0° gives da = -100, and at 60°
                    ' gives -50; the relaxation percentage becomes a fraction here.
                    PorcRel = OBJ.Pret_PorcRelajacion / 100
                    'Incremento de axil en el tesado
                    IT = da * PorcRel

                    If OrdenSubsecAfectada <> 0 Then
                        Dmd = da
                    Else
                        Dmd = da
                    End If
                    ' The final-stage force is Dmd = da·(1 − PorcRel): da = -100 with 5 % gives IT
                    ' = -5 and Dmd = -95.
                    Dmd -= IT

                    ' The uniform steel stress is force over steel area with the sign flipped
                    ' back, so tensioned steel gets a positive value; da = -100 and ARB_i = 0.01
                    ' give 100/0.01·1000/10000 = 1000. These values are added to the contours
                    ' after the elastic solves, weighted by n0 or n1.
                    Epsilon_GR_i = -da / ARB_i * 1000 / 10000
                    Epsilon_GR_f = -Dmd / ARB_i * 1000 / 10000

                    '-------------------------------  ETAPA INICIAL-----------------------------------------------------

                    'Caracteristicas mecánicas de contornos que resisten en la subsección afectada
                    SeccCalculo(0).CalculoConstantes(0, OrdenSubsecAfectada, Fg, Jg, Yg)
                    ' The force acts at the steel depth VG_i, so about the centroid Yg of the
                    ' resisting elements it adds the moment da·(VG_i − Yg); da = -100, VG_i = 0.9
                    ' and Yg = 0.5 give M1 = -40.
                    BrazoMaximaCurvatura = VG_i - Yg
                    M1 = da * BrazoMaximaCurvatura

                    ' The initial solve on SeccCalculo(0) at stage 0 returns a new result array
                    ' for all contours, and its strain and curvature go into slot 0.
                    Res_i = SeccCalculo(0).CalculoElasticoContornos(0, OrdenSubsecAfectada, Er_tm2, Fg, Jg, Yg, da, M1, EpsilonAux, KAux, Nothing)
                    RespEpsilonGR(0) += EpsilonAux
                    RespCurvatura(0) += KAux

                    Dim Fg_ini As Double = Fg
                    Dim Jg_ini As Double = Jg
                    Dim Yg_ini As Double = Yg

                    '---------------------------------- ETAPA FINAL ------------------------------------------------------------

                    If OrdenSubsecAfectada = 0 Then
                        ' When the whole section is affected, the final force Dmd is applied once
                        ' to SeccCalculo(1) at stage 1, keeping the initial steel depth VG_i as
                        ' its point of application.
                        SeccCalculo(1).CalculoConstantes(1, 0, Fg, Jg, Yg)
                        Dim Brazo_f As Double = VG_i - Yg
                        M2 = Dmd * Brazo_f
                        Res_f = SeccCalculo(1).CalculoElasticoContornos(1, 0, Er_tm2, Fg, Jg, Yg, Dmd, M2, EpsilonAux, KAux, Nothing)
                        RespEpsilonGR(1) += EpsilonAux
                        RespCurvatura(1) += KAux
                    Else
                        ' With a subsection affected, the final state takes three solves: Dmd on
                        ' the stage-1 elements of that subsection, then a compatibility force on
                        ' its stage-2 elements, then the opposite of that force on the whole
                        ' stage-2 section.
                        Dim Fg_1 As Double = 0
                        Dim Jg_1 As Double = 0
                        Dim Yg_1 As Double = 0
                        Dim EpsAux_1 As Double = 0
                        Dim KAux_1 As Double = 0
                        SeccCalculo(1).CalculoConstantes(1, OrdenSubsecAfectada, Fg_1, Jg_1, Yg_1)
                        Dim Brazo_1 As Double = VG_i - Yg_1
                        M2 = Dmd * Brazo_1
                        Res_f = SeccCalculo(1).CalculoElasticoContornos(1, OrdenSubsecAfectada, Er_tm2, Fg_1, Jg_1, Yg_1, Dmd, M2, EpsAux_1, KAux_1, Nothing)
                        RespEpsilonGR(1) += EpsAux_1
                        RespCurvatura(1) += KAux_1

                        Dim Fg_2 As Double = 0
                        Dim Jg_2 As Double = 0
                        Dim Yg_2 As Double = 0
                        Dim EpsAux_2 As Double = 0
                        Dim KAux_2 As Double = 0
                        SeccCalculo(1).CalculoConstantes(2, OrdenSubsecAfectada, Fg_2, Jg_2, Yg_2)
                        ' Each strain is carried from its own centroid to the stage-2 centroid
                        ' Yg_2 along its curvature: the initial solve about the initial Yg, the
                        ' stage-1 solve about Yg_1. For example, EpsilonAux = 0.0002, KAux =
                        ' 0.0001, Yg = 0.5 and Yg_2 = 0.3 give 0.0002 − 0.00002 = 0.00018.
                        Dim Eps_0 As Double = EpsilonAux - KAux * (Yg - Yg_2)
                        Dim Eps_1 As Double = EpsAux_1 - KAux_1 * (Yg_1 - Yg_2)
                        ' The strain and curvature that the stage-2 elements miss between the two
                        ' solves, times Er_tm2 and their area or inertia, give the force and
                        ' moment they pick up. The next calls pass Res_f instead of Nothing and
                        ' ignore the return value, so they build on the results already in Res_f.
                        Dmd = (Eps_0 - Eps_1) * Er_tm2 * Fg_2
                        M2 = (KAux - KAux_1) * Er_tm2 * Jg_2
                        SeccCalculo(1).CalculoElasticoContornos(2, OrdenSubsecAfectada, Er_tm2, Fg_2, Jg_2, Yg_2, Dmd, M2, EpsAux_2, KAux_2, Res_f)
                        RespEpsilonGR(1) += EpsAux_2
                        RespCurvatura(1) += KAux_2

                        Dim Fg_20 As Double = 0
                        Dim Jg_20 As Double = 0
                        Dim Yg_20 As Double = 0
                        Dim EpsAux_20 As Double = 0
                        Dim KAux_20 As Double = 0
                        SeccCalculo(1).CalculoConstantes(2, 0, Fg_20, Jg_20, Yg_20)
                        ' The same force is moved to the centroid of the whole stage-2 section,
                        ' which adds Dmd·(Yg_2 − Yg_20) to the moment, and is then applied to
                        ' subsection 0 with both signs negated, so the pair balances. For example,
                        ' Dmd = 10, Yg_2 = 0.5, Yg_20 = 0.8 and M2 = 3 give 3 + 10·(−0.3) = 0.
                        M2 += (Yg_2 - Yg_20) * Dmd
                        SeccCalculo(1).CalculoElasticoContornos(2, 0, Er_tm2, Fg_20, Jg_20, Yg_20, -Dmd, -M2, EpsAux_20, KAux_20, Res_f)
                        RespEpsilonGR(1) += EpsAux_20
                        RespCurvatura(1) += KAux_20
                    End If

                    'No se dan valores de tensión para el resto de subsecciones.
                    Dim N As Integer = SeccCalculo(0).ColContornos.Count
                    ' Only contours in the origin subsection get the uniform steel stress added,
                    ' weighted by n0 at the start and n1 at the end; CalculaPropAdicional is rerun
                    ' on each entry whose stresses changed.
                    For C = 1 To N
                        If SeccCalculo(0).ElContornoEstaEnLaSubseccion(C, OrdenSubsecOrigen) Then
                            Dim TensionC = Epsilon_GR_i * SeccCalculo(0).ColContornos(C).n0
                            Res_i(C).TensionSup_kgcm2 += TensionC
                            Res_i(C).TensionInf_kgcm2 += TensionC
                            SeccCalculo(0).CalculaPropAdicional(C, Res_i(C))

                            Dim TensionFC = Epsilon_GR_f * SeccCalculo(1).ColContornos(C).n1
                            Res_f(C).TensionSup_kgcm2 += TensionFC
                            Res_f(C).TensionInf_kgcm2 += TensionFC
                            SeccCalculo(1).CalculaPropAdicional(C, Res_f(C))
                        End If
                    Next

                    'Epsilon de rigidez final a aplicar a los contornos
                    EpsilonCr = Math.Sqrt(SeccCalculo(0).I1 / SeccCalculo(0).A) * Coef_m
                    ' EpsilonCr is the radius of gyration sqrt(I1/A) scaled by Coef_m. Alfa is (1
                    ' + (arm/radius)²) times ARB_i over A·Coef_m²; an arm of 0.3 and a radius of
                    ' 0.6 give 1.25 times that area ratio, and TensionFinalAux scales the steel
                    ' stress by Alfa.
                    Dim Alfa As Double = (1 + (BrazoMaximaCurvatura / EpsilonCr) ^ 2) * ARB_i / (SeccCalculo(0).A * Coef_m * Coef_m)

                    'Como estima que se recuperan completamente las tensiones, la que se mantiene la indica el coeficiente Alfa.

                    'A.T. las tensiones por fisuración fuerzan a la sección a estar comprimidias, lo que puede ser más desfavorable en 
                    '     la sección de tesado. Como alternativa segura. Deberían considerarse nulas las tensiones de fisuración.
                    Dim TensionFinalAux As Double = Alfa * da / ARB_i * 1000 / 10000
                    Dim EpsilonGr_f_rebasada As Double = TensionFinalAux

                Case ClCarga.TiposEsfuerzos.Flector, ClCarga.TiposEsfuerzos.Axil
                    ' A bending or axial load is instantaneous, so it is expected to affect the
                    ' subsection it acts on. On a mismatch the user is warned; if either side is
                    ' the whole section (0), both become 0, otherwise the calculation goes on with
                    ' two different subsections.
                    If Not OrdenSubsecOrigen = OrdenSubsecAfectada Then
                        MsgBox("La sección afectada de la sobrecarga, debería ser la misma que sobre la que actua, al ser instantanea.")
                        If OrdenSubsecAfectada = 0 Or OrdenSubsecOrigen = 0 Then
                            OrdenSubsecAfectada = 0
                            OrdenSubsecOrigen = 0
                        End If
                    End If

                    ' The start-state constants of the origin subsection locate the load. For
                    ' Axil, M1 = N·(ProfAccion − Yg): N = 50 at depth 0.9 with Yg = 0.6 gives M1 =
                    ' 15. For Flector the value is a pure moment, with no axial force in either
                    ' state.
                    SeccCalculo(0).CalculoConstantes(0, OrdenSubsecOrigen, Fg, Jg, Yg)
                    Dim Excentricidad As Double = 0
                    If OBJ.TipoEsfuerzo = ClCarga.TiposEsfuerzos.Flector Then
                        da = 0
                        M1 = OBJ.ValorAccion_T
                        Dmd = 0
                        M2 = M1
                    Else
                        da = OBJ.ValorAccion_T
                        Dmd = da
                        Excentricidad = -(Yg - OBJ.ProfAccion_m)
                        M1 = OBJ.ValorAccion_T * Excentricidad
                    End If

                    ' In the start state, SC, SCi and CP are solved on SeccCalculo(0); SCf and CP2
                    ' give no start results, so Res_i stays Nothing and the caller leaves those
                    ' entries empty.
                    Select Case OBJ.DuracionCarga
                        Case ClCarga.Duraciones.SC, ClCarga.Duraciones.SCi, ClCarga.Duraciones.CP
                            Res_i = SeccCalculo(0).CalculoElasticoContornos(0, OrdenSubsecAfectada, Er_tm2, Fg, Jg, Yg, da, M1, EpsilonAux, KAux, Nothing)
                            RespEpsilonGR(0) += EpsilonAux
                            RespCurvatura(0) += KAux
                        Case ClCarga.Duraciones.SCf
                            Res_i = Nothing
                        Case ClCarga.Duraciones.CP2
                            Res_i = Nothing
                    End Select

                    ' In the final state, SCi gives no result. SC and SCf are solved on
                    ' SeccCalculo(1) with its own centroid, so an axial load's eccentricity is
                    ' recomputed there. CP and CP2 use stage 1 or stage 2.
                    Select Case OBJ.DuracionCarga
                        Case ClCarga.Duraciones.SCi
                            Res_f = Nothing
                        Case ClCarga.Duraciones.SC, ClCarga.Duraciones.SCf
                            SeccCalculo(1).CalculoConstantes(0, OrdenSubsecOrigen, Fg, Jg, Yg)
                            If OBJ.TipoEsfuerzo = ClCarga.TiposEsfuerzos.Axil Then
                                Excentricidad = -(Yg - OBJ.ProfAccion_m)
                                M2 = OBJ.ValorAccion_T * Excentricidad
                            End If
                            Res_f = SeccCalculo(1).CalculoElasticoContornos(0, OrdenSubsecAfectada, Er_tm2, Fg, Jg, Yg, Dmd, M2, EpsilonAux, KAux, Nothing)
                            RespEpsilonGR(1) += EpsilonAux
                            RespCurvatura(1) += KAux
                        Case ClCarga.Duraciones.CP, ClCarga.Duraciones.CP2
                            Dim Etapa As Integer = 1
                            If OBJ.DuracionCarga = ClCarga.Duraciones.CP2 Then Etapa = 2
                            ' When the load acts on the whole section, a single solve at that
                            ' stage is enough.
                            If OrdenSubsecOrigen = 0 Then
                                SeccCalculo(1).CalculoConstantes(Etapa, 0, Fg, Jg, Yg)
                                If OBJ.TipoEsfuerzo = ClCarga.TiposEsfuerzos.Axil Then
                                    Excentricidad = -(Yg - OBJ.ProfAccion_m)
                                    M2 = OBJ.ValorAccion_T * Excentricidad
                                End If
                                Res_f = SeccCalculo(1).CalculoElasticoContornos(Etapa, OrdenSubsecAfectada, Er_tm2, Fg, Jg, Yg, Dmd, M2, EpsilonAux, KAux, Nothing)
                                RespEpsilonGR(1) += EpsilonAux
                                RespCurvatura(1) += KAux
                            Else
                                ' Otherwise the stage-2 part of the affected subsection (FgC2,
                                ' JgC2, YgC2) must follow the strain change between two solutions:
                                ' the start one (da, M1 on stage-0 constants) and the final one
                                ' (Dmd, M2 on stage-1 constants). Each strain is carried to YgC2
                                ' using its curvature.
                                SeccCalculo(1).CalculoConstantes(2, OrdenSubsecAfectada, FgC2, JgC2, YgC2)
                                SeccCalculo(1).CalculoConstantes(0, OrdenSubsecOrigen, Fg, Jg, Yg)
                                ' For example, da = 100, Fg = 0.5 and Er_tm2 = 2,000,000 give
                                ' EpsAxil_0 = 0.0001.
                                Dim EpsAxil_0 As Double = da / Fg / Er_tm2
                                Dim Curv_0 As Double = M1 / Jg / Er_tm2
                                Dim Eps_0 As Double = EpsAxil_0 + (YgC2 - Yg) * Curv_0
                                SeccCalculo(1).CalculoConstantes(1, OrdenSubsecOrigen, Fg, Jg, Yg)
                                If OBJ.TipoEsfuerzo = ClCarga.TiposEsfuerzos.Axil Then
                                    Excentricidad = -(Yg - OBJ.ProfAccion_m)
                                    M2 = OBJ.ValorAccion_T * Excentricidad
                                End If
                                Dim EpsAxil_1 As Double = Dmd / Fg / Er_tm2
                                Dim Curv_1 As Double = M2 / Jg / Er_tm2
                                Dim Eps_1 As Double = EpsAxil_1 + (YgC2 - Yg) * Curv_1
                                ' The strain and curvature differences, times Er_tm2 and the
                                ' stage-2 area or inertia, give the force and moment the stage-2
                                ' part picks up; a strain difference of 0.00001 with Er_tm2 =
                                ' 2,000,000 and FgC2 = 0.2 gives Axil_2 = 4.
                                Dim Axil_2 As Double = (Eps_0 - Eps_1) * Er_tm2 * FgC2
                                Dim Mom_2 As Double = (Curv_0 - Curv_1) * Er_tm2 * JgC2
                                Res_f = SeccCalculo(1).CalculoElasticoContornos(1, OrdenSubsecAfectada, Er_tm2, Fg, Jg, Yg, Dmd, M2, EpsilonAux, KAux, Nothing)
                                RespEpsilonGR(1) += EpsilonAux
                                RespCurvatura(1) += KAux
                                ' This step is skipped when Axil_2 and Mom_2 are both zero.
                                ' Otherwise they are applied to the stage-2 elements of the
                                ' affected subsection; their opposite, with the moment moved to
                                ' the whole-section centroid YgC20, is applied to subsection 0.
                                ' Both solves build on Res_f.
                                If Axil_2 <> 0 Or Mom_2 <> 0 Then
                                    Dim ResAux As ResCalculoEstatico() = SeccCalculo(1).CalculoElasticoContornos(2, OrdenSubsecAfectada, Er_tm2, FgC2, JgC2, YgC2, Axil_2, Mom_2, EpsilonAux, KAux, Res_f)
                                    RespEpsilonGR(1) += EpsilonAux
                                    RespCurvatura(1) += KAux
                                    SeccCalculo(1).CalculoConstantes(2, 0, FgC20, JgC20, YgC20)
                                    Dim Mom_20 As Double = Mom_2 + Axil_2 * (YgC2 - YgC20)
                                    SeccCalculo(1).CalculoElasticoContornos(2, 0, Er_tm2, FgC20, JgC20, YgC20, -Axil_2, -Mom_20, EpsilonAux, KAux, Res_f)
                                    RespEpsilonGR(1) += EpsilonAux
                                    RespCurvatura(1) += KAux
                                End If
                            End If
                    End Select

                Case ClCarga.TiposEsfuerzos.Retraccion
                    ' Shrinkage acts only on the final state, so Res_i is Nothing and slot 0 of
                    ' the strain and curvature stays at zero.
                    Res_i = Nothing
                    SeccCalculo(1).CalculoConstantes(0, OrdenSubsecOrigen, FgR, JgR, YgR)
                    ' An origin subsection with no area gives no force, and Res_f is then left as
                    ' the caller passed it.
                    If Not FgR = 0 Then
                        ' The force is AxilRetr = ValorAccion·FgR·Er_tm2, and the matching uniform
                        ' stress is AxilRetr over FgR times the 1000/10000 factor; ValorAccion =
                        ' -0.0003, FgR = 0.2 and Er_tm2 = 3,000,000 give AxilRetr = -180.
                        Dim AxilRetr As Double = OBJ.ValorAccion * FgR * Er_tm2
                        Dim TensionRetr As Double = AxilRetr / FgR * 1000 / 10000
                        SeccCalculo(1).CalculoConstantes(0, OrdenSubsecAfectada, Fg, Jg, Yg)
                        ' -AxilRetr acts at the origin centroid YgR, so about the affected
                        ' centroid Yg it brings AxilRetr·(Yg − YgR). TensionRetr, weighted by each
                        ' contour's n0, is then added to the origin contours on top of their
                        ' elastic response.
                        Dim MomRetr As Double = AxilRetr * (Yg - YgR)
                        Res_f = SeccCalculo(1).CalculoElasticoContornos(0, OrdenSubsecAfectada, Er_tm2, Fg, Jg, Yg, -AxilRetr, MomRetr, EpsilonAux, KAux, Nothing)
                        RespEpsilonGR(1) += EpsilonAux
                        RespCurvatura(1) += KAux
                        Dim NR As Integer = SeccCalculo(1).ColContornos.Count
                        For C = 1 To NR
                            If SeccCalculo(1).ElContornoEstaEnLaSubseccion(C, OrdenSubsecOrigen) Then
                                Dim TensionC = TensionRetr * SeccCalculo(1).ColContornos(C).n0
                                Res_f(C).TensionInf_kgcm2 += TensionC
                                Res_f(C).TensionSup_kgcm2 += TensionC
                                SeccCalculo(1).CalculaPropAdicional(C, Res_f(C))
                            End If
                        Next
                    End If

                Case ClCarga.TiposEsfuerzos.Termico
                    SeccCalculo(0).CalculoConstantes(0, OrdenSubsecOrigen, FgT, JgT, YgT)
                    If Not FgT = 0 Then
                        ' Same scheme as shrinkage, with ValorAccion times the material's Term
                        ' coefficient and the opposite sign; it is solved on SeccCalculo(1) and
                        ' counted in both slots of strain and curvature.
                        Dim AxilTerm As Double = -OBJ.ValorAccion * FgT * Er_tm2 * SeccCalculo(0).Material.Term
                        Dim TensionTerm As Double = AxilTerm / FgT * 1000 / 10000
                        SeccCalculo(1).CalculoConstantes(0, OrdenSubsecAfectada, Fg, Jg, Yg)
                        Dim MomTerm As Double = AxilTerm * (Yg - YgT)
                        Res_f = SeccCalculo(1).CalculoElasticoContornos(0, OrdenSubsecAfectada, Er_tm2, Fg, Jg, Yg, -AxilTerm, MomTerm, EpsilonAux, KAux, Nothing)
                        RespEpsilonGR(0) += EpsilonAux
                        RespCurvatura(0) += KAux
                        RespEpsilonGR(1) += EpsilonAux
                        RespCurvatura(1) += KAux
                        ' Res_i is resized to the start section's contour count. Each entry
                        ' receives what Res_f holds, for every contour and not only the origin
                        ' ones, so both states report the thermal result.
                        ReDim Res_i(SeccCalculo(0).ColContornos.Count)
                        Dim NT As Integer = SeccCalculo(0).ColContornos.Count
                        For C = 1 To NT
                            If SeccCalculo(0).ElContornoEstaEnLaSubseccion(C, OrdenSubsecOrigen) Then
                                Dim TensionC = TensionTerm * SeccCalculo(1).ColContornos(C).n0
                                Res_f(C).TensionInf_kgcm2 += TensionC
                                Res_f(C).TensionSup_kgcm2 += TensionC
                                SeccCalculo(1).CalculaPropAdicional(C, Res_f(C))
                            End If
                            Res_i(C) = Res_f(C)
                        Next
                    End If

            End Select

            ' Contours with zero area in a state are treated as inactive and their result entry is
            ' cleared; the Nothing checks are needed because several paths leave Res_i or Res_f
            ' unset.
            Dim N0 As Integer = SeccCalculo(0).ColContornos.Count
            For C = 1 To N0
                If SeccCalculo(0).ColContornos(C).Area = 0 Then
                    If Res_i IsNot Nothing Then Res_i(C) = Nothing
                End If
            Next
            Dim N1 As Integer = SeccCalculo(1).ColContornos.Count
            For C = 1 To N1
                If SeccCalculo(1).ColContornos(C).Area = 0 Then
                    If Res_f IsNot Nothing Then Res_f(C) = Nothing
                End If
            Next
            Return True

        Catch ex As Exception
            ' Any exception is shown to the user and reported as False, which makes
            ' CalculoElasticoSinFisuracion stop and return False as well.
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Devuelve si hay algún contorno de hormigón traccionado
    ''' </summary>
    Private Function HayTracciones(ByRef Res As ResCalculoEstatico()) As Boolean

        ' Res is indexed like ColContornos from 1, so it needs an entry for each active concrete
        ' contour. Steel and zero-area contours are skipped; a stress above 0.000001 at either
        ' face counts as tension, while zero or negative values do not.
        For I = 1 To ColContornos.Count
            Dim Cont As ClContorno = ColContornos.Item(I)

            'Sólo hay fisuración si se traccionan zonas de hormigón.
            If Cont.Material.EsHormigon Then
                If Not Cont.Area = 0 Then
                    'Está activo
                    Dim TensSup_Kgcm2 = Res(I).TensionSup_kgcm2
                    Dim TensInf_Kgcm2 = Res(I).TensionInf_kgcm2

                    If TensInf_Kgcm2 > 0.000001 Or TensSup_Kgcm2 > 0.000001 Then
                        Return True
                    End If
                End If
            End If

        Next
        Return False

    End Function

    ''' <summary>
    ''' Provoca la rotura del hormigón traccionado y devuelve una sección de esa nueva configuración
    ''' </summary>
    Private Function RecortarSeccionHormigonTraccionada(ByRef Res As ResCalculoEstatico(), Optional hayLog As Boolean = False, Optional FLog As MITEVEX.FListaMensajes = Nothing) As ClSeccion

        Try

            Dim secc As ClSeccion = Nothing
            ' A missing result array gives back an unchanged clone of the section.
            If Res Is Nothing Then
                'alguna errata que produce que no haya resultado, devuelve la misma
                Return Clonar()
            End If

            ' y_eliminadoInf only moves down (Math.Min) and y_eliminadoSup only moves up
            ' (Math.Max) from these large sentinels, so each cut uses the lowest or highest
            ' neutral-axis coordinate found so far.
            Dim y_eliminadoInf As Double = 999999
            Dim y_eliminadoSup As Double = -999999
            Dim eliminadoInf As Boolean = False
            Dim eliminadoSup As Boolean = False

            ' Each tensioned active concrete contour causes a cut; after the first one, later cuts
            ' are applied to the already cut secc, so the removals add up across contours.
            For J As Integer = 1 To ColContornos.Count
                Dim ConTmp As ClContorno = ColContornos.Item(J)
                If ConTmp.Material.EsHormigon Then
                    If ConTmp.Area <> 0 Then
                        Dim T_Sup = Res(J).TensionSup_kgcm2
                        Dim T_Inf = Res(J).TensionInf_kgcm2
                        ' Here any stress above zero at either face counts as tension.
                        If T_Inf > 0 Or T_Sup > 0 Then

                            Dim txt As String = ""
                            If hayLog Then
                                txt = " -> Eliminando hon. contorno (" & J & ") " & AjustaLongitud(ColContornos(J).Nombre, 8, True) & ": "
                            End If

                            'hay que eliminar los contornos a partir de las cotas traccionadas
                            CalculaPropAdicional(J, Res(J))
                            ' CalculaPropAdicional runs on the entry before Yn_cm, Vinf_m and
                            ' Vsup_m are read. The neutral axis comes in cm and the contour limits
                            ' in m, so all three are converted to UdLon before they are compared.
                            CalculaPropAdicional(J, Res(J))
                            Dim Yn_UdObj = EHE08.CalculaUnidades(EHE08.TiposUnidades.LONG, Res(J).Yn_cm, "cm", UdLon)

                            Dim Yinf_UdObj = EHE08.CalculaUnidades(EHE08.TiposUnidades.LONG, Res(J).Vinf_m, "m", UdLon)
                            Dim Ysup_UdObj = EHE08.CalculaUnidades(EHE08.TiposUnidades.LONG, Res(J).Vsup_m, "m", UdLon)
                            ' Yn at or below Ysup means the whole contour is tensioned, and the
                            ' cut goes through the third argument with y_eliminadoInf; Yn at or
                            ' above Yinf does the same through the fourth argument with
                            ' y_eliminadoSup.
                            If Yn_UdObj <= Ysup_UdObj Then
                                'todo el contorno está traccionado
                                eliminadoInf = True
                                y_eliminadoInf = Math.Min(y_eliminadoInf, Yn_UdObj)

                                If secc Is Nothing Then
                                    secc = RecortarSeccionSoloHormigon(999999, -999999, y_eliminadoInf, -999999, J)
                                Else
                                    secc = secc.RecortarSeccionSoloHormigon(999999, -999999, y_eliminadoInf, -999999, J)
                                End If
                                If hayLog Then
                                    txt += "Todo traccionado"
                                End If

                            ElseIf Yn_UdObj >= Yinf_UdObj Then
                                'todo el contorno está traccionado
                                eliminadoSup = True
                                y_eliminadoSup = Math.Max(y_eliminadoSup, Yn_UdObj)

                                If secc Is Nothing Then
                                    secc = RecortarSeccionSoloHormigon(999999, -999999, 999999, y_eliminadoSup, J)
                                Else
                                    secc = secc.RecortarSeccionSoloHormigon(999999, -999999, 999999, y_eliminadoSup, J)
                                End If
                                If hayLog Then
                                    txt += "Todo traccionado"
                                End If

                            Else
                                ' Otherwise the neutral axis crosses the contour (Ysup = 0.2, Yinf
                                ' = 0.8 and Yn = 0.5 fail both tests), and the tensioned face
                                ' picks the side: a tensioned top face cuts through the fourth
                                ' argument at Yn, a tensioned bottom face through the third.
                                If T_Sup > 0 Then
                                    'El contorno está traccionado desde cota superior a c.n.: se elimina la parte correspondiente. 
                                    'Cota inferior del contorno>c.n.
                                    eliminadoSup = True
                                    y_eliminadoSup = Math.Max(y_eliminadoSup, Yn_UdObj)

                                    If secc Is Nothing Then
                                        secc = RecortarSeccionSoloHormigon(999999, -999999, 999999, y_eliminadoSup, J)
                                    Else
                                        secc = secc.RecortarSeccionSoloHormigon(999999, -999999, 999999, y_eliminadoSup, J)
                                    End If
                                    If hayLog Then
                                        txt += "Traccionada parte sup. cota:" & Format(Yn_UdObj, "")
                                    End If

                                ElseIf T_Inf > 0 Then
                                    'El contorno está traccionado desde cota inferior a c.n.: se elimina la parte correspondiente. 
                                    'Cota superior < c.n.
                                    eliminadoInf = True
                                    y_eliminadoInf = Math.Min(y_eliminadoInf, Yn_UdObj)

                                    If secc Is Nothing Then
                                        secc = RecortarSeccionSoloHormigon(999999, -999999, y_eliminadoInf, -999999, J)
                                    Else
                                        secc = secc.RecortarSeccionSoloHormigon(999999, -999999, y_eliminadoInf, -999999, J)
                                    End If
                                    If hayLog Then
                                        txt += "Traccionada parte inf. cota:" & Format(Yn_UdObj, "")
                                    End If
                                Else
                                    MsgBox("Error cortando sección...")
                                    Exit For
                                End If


                            End If
                            ' With hayLog set, FLog must be supplied, since the line is written to
                            ' it without a check.
                            If hayLog Then
                                FLog.NuevaLinea(txt, False)
                            End If
                        End If
                    End If
                End If
            Next J
            ' If no contour was cut, a clone is returned, so the caller gets a new section object
            ' in both outcomes; an exception returns Nothing instead.
            If secc Is Nothing Then
                'tensiones demasiado bajas, devuelve copia
                Return Clonar()
            Else
                Return secc
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Devuelve si se realiza el cálculo elástico de una sección sin fisuración
    ''' </summary>
    ''' <param name="SeccCalculo">0: Sección con el estado del principio de la etapa; 1: Sección con el estado final</param>
    ''' <param name="Resultado">[Out] Dimensiones: 1º cargas; 2ºcontornos; 3º 0: Estado inicial (Ambos; Pensado); 1: Estado final</param>
    ''' <param name="EpsilonGR">[Out] Dimensiones: 1º cargas; 2º 0: Estado inicial, 1: Estado final</param>
    ''' <param name="Curvatura">[Out] Dimensiones: 1º cargas; 2º 0: Estado inicial, 1: Estado final</param>
    Public Shared Function CalculoElasticoSinFisuracion(ByRef SeccCalculo As ClSeccion(),
                                        ByRef Resultado As ResCalculoEstatico(,,),
                                        ByRef EpsilonGR(,) As Double,
                                        ByRef Curvatura(,) As Double) As Boolean

        Try

            ' All sizes come from SeccCalculo(0): the load count, the material stiffness E_Tm2
            ' used as Er_tm2 for every load, and the contour count used for both states.
            Dim NumCargas As Integer = SeccCalculo(0).Cargas.Count
            Dim E_tm2 As Double = SeccCalculo(0).Material.E_Tm2
            Dim numContornos As Integer = SeccCalculo(0).ColContornos.Count

            ' Index 0 of the load and contour dimensions is left unused, since both are numbered
            ' from 1; the last dimension is 0 for the start state and 1 for the final state.
            ReDim Resultado(NumCargas, numContornos, 1)
            ReDim EpsilonGR(NumCargas, 1)
            ReDim Curvatura(NumCargas, 1)
            ' Each load gets its own fresh Res_i, Res_f and two-slot arrays, so nothing carries
            ' over between loads through these locals.
            For NCarga = 1 To NumCargas
                'Estado principio y final
                Dim Res_i As ResCalculoEstatico() = Nothing
                Dim Res_f As ResCalculoEstatico() = Nothing
                Dim EpsiliGR(1) As Double
                Dim KCarga(1) As Double

                ' A failed load stops the loop and returns False, with Resultado filled only for
                ' the earlier loads.
                If Not CalculoElasticoCarga(SeccCalculo, NCarga, Res_i, Res_f, E_tm2, EpsiliGR, KCarga) Then Return False
                EpsilonGR(NCarga, 0) = EpsiliGR(0)
                Curvatura(NCarga, 0) = KCarga(0)
                EpsilonGR(NCarga, 1) = EpsiliGR(1)
                Curvatura(NCarga, 1) = KCarga(1)
                ' A state the load left as Nothing keeps its Resultado entries empty; otherwise
                ' each contour entry is taken from index B of the returned array.
                For B = 1 To numContornos
                    If Not Res_i Is Nothing Then Resultado(NCarga, B, 0) = Res_i(B)
                    If Not Res_f Is Nothing Then Resultado(NCarga, B, 1) = Res_f(B)
                Next
            Next
            Return True
        Catch ex As Exception
            STRsw.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Escribe la cabecera del log de resultados de cálculo elástico
    ''' </summary>
    Private Shared Function CabeceraLogCalculoElastico(ByVal FLog As MITEVEX.FListaMensajes) As Boolean

        Try
            ' It writes a title row of ten columns, each padded to 12 characters and separated by
            ' a space, with a dashed row beneath it. Nothing is written when FLog is Nothing, and
            ' errors are shown instead of thrown.
            If Not FLog Is Nothing Then
                FLog.NuevaLinea(STR_PonEspacios("Nºcarga", 12, True, False) & " " &
                                  STR_PonEspacios("Coef.", 12, True, False) & " " &
                                  STR_PonEspacios("∆Tsup_0", 12, True, False) & " " &
                                  STR_PonEspacios("Acum_Tsup_0", 12, True, False) & " " &
                                  STR_PonEspacios("∆Tinf_0", 12, True, False) & " " &
                                  STR_PonEspacios("Acum_Tinf_0", 12, True, False) & " " &
                                  STR_PonEspacios("∆Tsup_1", 12, True, False) & " " &
                                  STR_PonEspacios("Acum_Tsup_1", 12, True, False) & " " &
                                STR_PonEspacios("∆Tinf_1", 12, True, False) & " " &
                                  STR_PonEspacios("Acum_Tinf_1", 12, True, False), False)
                FLog.NuevaLinea(STR_PonEspacios("-------", 12, True, False) & " " &
                                  STR_PonEspacios("------", 12, True, False) & " " &
                                  STR_PonEspacios("--------", 12, True, False) & " " &
                                  STR_PonEspacios("------------", 12, True, False) & " " &
                                  STR_PonEspacios("--------", 12, True, False) & " " &
                                  STR_PonEspacios("------------", 12, True, False) & " " &
                                  STR_PonEspacios("--------", 12, True, False) & " " &
                                  STR_PonEspacios("------------", 12, True, False) & " " &
                                STR_PonEspacios("--------", 12, True, False) & " " &
                                  STR_PonEspacios("------------", 12, True, False), False)
            End If
        Catch ex As Exception
            STRsw.MostrarError(ex, "")
        End Try

    End Function

#End Region


End Class
