' Runs a shear check on a rectangular concrete section through EHE08.ELU.Cortante.Calcular and
' writes every result into the form's labels, which also serve as the result store. There are two
' ways in. IniciarFormulario fills the fields and controls and then shows the form modally.
' CalculaCortante works without showing the window: it calls the Load handler itself, then
' IntroduceDatos, then Calcular, and reads the separation, final Vsu and tension increment back
' from label text. The fields EHE_Mat, _Situacion, z_TipoElemento and z_DiametroCerco_mm are
' shared by loading, calculating, material editing and printing. ImprimirCortante recalculates and
' then copies label texts into a report.
Imports TallaVik
Imports SW.Form

Partial Public Class FCortante
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F5 runs the same calculation as the toolbar button; any exception raised here is swallowed
    ''' with no message.
    ''' </summary>
    Private Sub FCortante_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Calcular()
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every field and control is set before ShowDialog, so that Load sees the stirrup diameter and
    ''' a material that is not Nothing, and does not replace the material with the default one.
    ''' </summary>
    Public Function IniciarFormulario(ByVal Ancho_m As Double, ByVal Canto_m As Double, ByVal Material As BelreMex.CMaterial, ByVal Vrd As Double, ByVal Nd As Double, ByVal AsL As Double, ByVal DCerco_mm As Double, ByVal TipoElemento As BelreMex.EHE08.TipoElemento, Optional NRamas As Integer = 2, Optional EnTon As Boolean = False, Optional ConArmadura As Boolean = True, Optional D_Comprimido_mm As Double = 0) As Boolean
        Try
            z_TipoElemento = TipoElemento
            z_DiametroCerco_mm = DCerco_mm
            EHE_Mat = Material
            If ConArmadura Then RaConArmadura.Checked = True Else RaSinArmadura.Checked = True
            t_ancho.Text = Format(Ancho_m, "")
            t_canto.Text = Format(Canto_m, "")
            TRamas.Text = Format(NRamas, "")
            ' The units combo must hold its items before index 1 can be selected. The later call
            ' from Load finds items already there and does nothing, so a tonnes selection made
            ' here survives.
            RellenaComboUnidades()
            If EnTon = True Then CoUds.SelectedIndex = 1
            t_as.Text = Format(AsL, "")
            t_vd.Text = Format(Vrd, "")
            TNd.Text = Format(Nd, "")

            ' A positive compressed-bar diameter ticks the compressed-steel box and puts that
            ' diameter in both the max and min combos; zero or less leaves the box and combos
            ' untouched.
            If D_Comprimido_mm > 0 Then
                ChHayArmaduraComprimida.Checked = True
                CoFiMax.Text = D_Comprimido_mm.ToString
                CoFiMin.Text = D_Comprimido_mm.ToString
            End If

            ' The call blocks until the form is closed; Load and Activated run during it.
            ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Prepares combos and a default material on first display; it is also called directly by
    ''' CalculaCortante when no window is shown.
    ''' </summary>
    Private Sub FCortante_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Quien no pasa material (el muro) calcula con el hormigón armado por defecto.
            If EHE_Mat Is Nothing Then EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
            BelreMex.EHE08.RellenaComboTiposSituacion(CoSituacion)
            ModFunciones.RellenaComboRedondosArmado(CoFiMax)
            ModFunciones.RellenaComboRedondosArmado(CoFiMin)
            ModFunciones.RellenaComboRedondosArmado(CoDiametroCercos)

            ' The first load situation is always selected on load.
            CoSituacion.SelectedIndex = 0
            LInfo.Text = ""

            RellenaComboUnidades()

            ' The stirrup diameter is written only after the diameter combo has been filled, and
            ' only when a positive value was passed in.
            If z_DiametroCerco_mm > 0 Then
                CoDiametroCercos.Text = Format(z_DiametroCerco_mm, "")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the units combo only once: index 0 is kN and index 1 is t. Calcular treats any index
    ''' other than 0 as tonnes.
    ''' </summary>
    Private Sub RellenaComboUnidades()
        If CoUds.Items.Count = 0 Then
            CoUds.Items.Add("kN")
            CoUds.Items.Add("t")
            CoUds.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Recalculates first, so every label copied into the report matches the current inputs; the
    ''' report contains only control texts, not recomputed numbers.
    ''' </summary>
    Private Sub ImprimirCortante(ByVal StrEd As SelraTra.ClassSelraTra)
        Try
            Dim EsCorrecto As Boolean = False
            Calcular()

            StrEd.AgregarLinea("", Nothing)
            StrEd.AgregarLinea("  SECCION:", Nothing)
            StrEd.AgregarLinea("  ————————", Nothing)
            StrEd.AgregarLinea("", Nothing)

            'imprimimos la sección
            StrEd.AgregarLinea("     Ancho neto  bo = " & t_ancho.Text & " m", Nothing)
            StrEd.AgregarLinea("     Canto útil   d = " & t_canto.Text & " m", Nothing)
            StrEd.AgregarLinea("", Nothing)

            'imprimimos el material usado
            EHE_Mat.Imprimir(StrEd, _Situacion)

            StrEd.AgregarLinea("     f1cd           = " & LF1cd.Text & " N/mm²", Nothing)
            StrEd.AgregarLinea("", Nothing)

            StrEd.AgregarLinea("  DISPOSICION ARMADURAS:", Nothing)
            StrEd.AgregarLinea("  ——————————————————————", Nothing)
            StrEd.AgregarLinea("", Nothing)

            ' The radio state is read once and controls both the reinforcement block and the
            ' Vu1/Vsu result block below.
            Dim ConArmadura As Boolean = RaConArmadura.Checked
            'imprimimos el armado
            If ConArmadura Then
                StrEd.AgregarLinea("     Ø cercos   = " & CoDiametroCercos.Text & " mm", Nothing)
                StrEd.AgregarLinea("     Ángulo de las armaduras con el eje de la PIeza          = " & TAlfa.Text & "º", Nothing)
                StrEd.AgregarLinea("     Ángulo de las bielas de compresión y el eje de la PIeza = " & TTeta_0.Text & "º", Nothing)
                StrEd.AgregarLinea("     Ángulo de referencia de inclinación de las fisuras      = " & TTeta_1.Text & "º", Nothing)
            Else
                StrEd.AgregarLinea("     Sin armadura de cortante", Nothing)
            End If
            StrEd.AgregarLinea("     Armadura longitudinal traccionada   As = " & t_as.Text & "cm²", Nothing)
            StrEd.AgregarLinea("", Nothing)

            StrEd.AgregarLinea("  ESFUERZOS:", Nothing)
            StrEd.AgregarLinea("  ——————————", Nothing)
            StrEd.AgregarLinea("", Nothing)

            'imprimimos los esfuerzos
            StrEd.AgregarLinea("     Vrd = " & t_vd.Text & " " & CoUds.Text, Nothing)
            ' Nd is reparsed and reformatted, whereas Vrd is printed exactly as typed.
            StrEd.AgregarLinea("     Nd  = " & Format(A_Double(TNd.Text), "") & " " & CoUds.Text, Nothing)
            StrEd.AgregarLinea("", Nothing)

            StrEd.AgregarLinea("  RESULTADOS:", Nothing)
            StrEd.AgregarLinea("  ———————————", Nothing)
            StrEd.AgregarLinea("", Nothing)
            StrEd.AgregarLinea("     Coeficiente        Chi = " & LChi.Text, Nothing)
            StrEd.AgregarLinea("     Cuantía geométrica de la armadura long. traccionada  Rho1 = " & LRo1.Text, Nothing)
            StrEd.AgregarLinea("     Tensión axil efectiva en la sección         Sigma'cd= " & LSigmaCD.Text & " N/mm²", Nothing)

            If ConArmadura Then
                StrEd.AgregarLinea("     Coeficiente K por efecto del axil " & SSPK.Text, Nothing)
                StrEd.AgregarLinea("     " & t_vu1.Text & " " & P_Vu1.Text & " kN", Nothing)

                StrEd.AgregarLinea("", Nothing)
                StrEd.AgregarLinea("     Resistencia de cálculo de la armadura transversal    fyœd = " & LFyad.Text & " N/mm²", Nothing)
                StrEd.AgregarLinea("     Coeficiente beta     ß = " & LBeta.Text, Nothing)
                StrEd.AgregarLinea("     " & t_vcu.Text & " " & P_Vcu.Text & " kN", Nothing)
                StrEd.AgregarLinea("     Brazo mecánico       z = " & LZ.Text & " m", Nothing)
                StrEd.AgregarLinea("     " & t_vsu.Text & " " & P_Vsu.Text & " kN", Nothing)
                StrEd.AgregarLinea("     Aœ mínimo              = " & LAAlfaMin.Text & " cm²/m", Nothing)
                StrEd.AgregarLinea("     Separación por mínimos = " & P_SMin.Text & " cm", Nothing)
                StrEd.AgregarLinea("     Aœ de cálculo          = " & P_AAlfa.Text & " cm²/m", Nothing)
                StrEd.AgregarLinea("     Separación de cálculo  = " & P_SCalc.Text & " cm", Nothing)
            End If
            StrEd.AgregarLinea("     Cortante de agotamiento por tracción en el alma Vu2 = " & P_Vu2a.Text & " kN", Nothing)
            StrEd.AgregarLinea("", Nothing)
            StrEd.AgregarLinea("     " & P_Puede.Text, Nothing)
            StrEd.AgregarLinea("", Nothing)

            ' The verdict is taken from the colour of the result label: only a colour whose OLE
            ' value equals RGB(0,0,255) counts as correct.
            If ColorTranslator.ToOle(P_Puede.ForeColor) = RGB(0, 0, 255) Then EsCorrecto = True

            'RESULTADOS FINALES
            If EsCorrecto = False And ConArmadura Then
                StrEd.AgregarLinea("", Nothing)
                StrEd.AgregarLinea("  ARMADURA FINAL A DISPONER:   " & LResultado.Text, Nothing)
                StrEd.AgregarLinea("  ——————————————————————————", Nothing)

                StrEd.AgregarLinea("     Vsu final = " & LVsu.Text & " kN", Nothing)
                StrEd.AgregarLinea("     Incremento tracción armadura longitudunal de flexión = " & LIncT.Text & " kN —> " & LIncAs.Text & " cm²", Nothing)
            End If

            ModActivacion.MostrarStrEd(StrEd)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    'Devuelve el diámetro en mm de la armadura de cortante calculada con esta sección y si es o no adecuada. Si no hay que calcular armadura el valor de Vsu en la sección será cero.
    Public Sub CalculaCortante _
        (ByRef Ancho As Double,
         ByRef CantoUtil As Double,
         ByRef PonerArmaduraCortante As Boolean,
         ByRef Vrd As Double,
         ByRef Nd As Double,
         ByRef AsLongi As Double,
         ByRef EsEnToneladas As Boolean,
         Optional ByRef Separacion_cm As Double = 0,
         Optional ByRef VsuFinal_KN As Double = 0,
         Optional ByRef IncTcortante_KN As Double = 0)

        Try
            ' Sin ventana no hay Load: los combos y el material se preparan aquí.
            If CoUds.Items.Count = 0 Then FCortante_Load(Me, EventArgs.Empty)
            ' The numbers are passed into the text boxes; apart from the three optional outputs,
            ' nothing is written back to the ByRef arguments.
            IntroduceDatos(Ancho, CantoUtil, PonerArmaduraCortante, Vrd, Nd, AsLongi, EsEnToneladas)

            ' With a depth of zero or less no calculation runs, so the outputs below are read from
            ' whatever the labels hold from an earlier run.
            If CantoUtil > 0 Then Calcular()

            ' Outputs are parsed from label text, so the display rounding applies. For example, a
            ' separation of 12.345 is shown as "12.35" and returned as 12.35. Without
            ' reinforcement the label holds -1 when reinforcement is required and 0 when it is
            ' not.
            Separacion_cm = A_Double(LSepFinal.Text)
            VsuFinal_KN = A_Double(LVsu.Text)
            IncTcortante_KN = A_Double(LIncT.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the input controls from plain numbers using implicit conversion to text, and always
    ''' sets the units index, unlike IniciarFormulario, which only switches to tonnes.
    ''' </summary>
    Public Sub IntroduceDatos _
        (ByRef Ancho As Double,
         ByRef CantoUtil As Double,
         ByRef PonerArmaduraCortante As Boolean,
         ByRef Vrd As Double,
         ByRef Nd As Double,
         ByRef AsLongi As Double,
         ByRef EsEnToneladas As Boolean)

        Try
            t_ancho.Text = Ancho
            t_canto.Text = CantoUtil
            If PonerArmaduraCortante Then RaConArmadura.Checked = True Else RaSinArmadura.Checked = True

            t_vd.Text = Vrd
            TNd.Text = Nd
            t_as.Text = AsLongi

            RellenaComboUnidades()
            If EsEnToneladas = True Then CoUds.SelectedIndex = 1 Else CoUds.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Requires Vrd, width and depth all greater than zero; otherwise it shows "Datos
    ''' insuficientes" and leaves every label unchanged.
    ''' </summary>
    Private Function Calcular() As Boolean

        Try
            Dim Usuario As String = ""
            Dim Referencia As String = ""
            Dim Proyecto As String = ""
            If EsDemo(Usuario, Referencia, Proyecto) Then
            End If

            If A_Double(t_vd.Text) > 0 And A_Double(t_ancho.Text) > 0 And A_Double(t_canto.Text) > 0 Then
                ' The final separation and area are cleared before calculating, so a calculation
                ' that returns not Ok leaves them empty instead of stale.
                LSepFinal.Text = ""
                LAAlfaFinal.Text = ""

                Dim Ancho_m As Double = A_Double(t_ancho.Text)
                Dim Canto_m As Double = A_Double(t_canto.Text)
                ' Index 0 is kN; any other selection is tonnes.
                Dim EnTon As Boolean = (CoUds.SelectedIndex <> 0)
                Dim Vrd_kN As Double = A_Double(t_vd.Text)
                Dim Nd_kN As Double = A_Double(TNd.Text)
                Dim DCerco_mm As Double = A_Double(CoDiametroCercos.Text)
                Dim Alfa As Double = A_Double(TAlfa.Text)
                Dim Teta_0 As Double = A_Double(TTeta_0.Text)
                Dim Teta_1 As Double = A_Double(TTeta_1.Text)
                Dim AsLongi_cm2 As Double = A_Double(t_as.Text)

                Dim NRamas As Integer = A_Integer(TRamas.Text)

                Dim ConArmadura As Boolean = RaConArmadura.Checked
                ' MTeta is true when the not-cracked option is selected.
                Dim MTeta As Boolean = RaNoFisuradas.Checked

                ' With the compressed-steel box unticked, both diameters stay at 0 when passed to
                ' the calculation.
                Dim FMaxCompr_mm, FMinCompr_mm As Double
                If ChHayArmaduraComprimida.Checked Then
                    FMaxCompr_mm = A_Double(CoFiMax.Text)
                    FMinCompr_mm = A_Double(CoFiMin.Text)
                End If

                Dim Chi As Double 'coeficiente para el cálculo de la cuantía mecánica de la armadura traccionada
                Dim MRo1 As Double 'Cuantía mecánica de la armadura longitudinal traccionada
                Dim Fyad As Double 'limite elastico de la armadura transversal
                Dim BrazoMecanico As Double 'brazo mecánico en el cálculo de la cortante

                Dim SigmaCD As Double 'tensión axil efectiva en la sección
                Dim K_Axil As Double 'Coeficiente K por efecto del axil
                Dim Beta As Double
                Dim Vu1 As Double 'Cortante de agotamiento por compresión oblicua (N)
                Dim Vcu As Double
                Dim Vsu As Double
                Dim Vu2a As Double 'Cortante de agotamiento por tracción en el alma (N)
                Dim ArmaduraNecesaria As Boolean
                Dim ASalfamin As Double
                Dim ASmindefinitivo As Double
                Dim ASAlfa As Double
                Dim SCalcAproximada As Double
                Dim SepFinal As Double
                Dim ASalfaFinal As Double

                Dim Vsu_KN_Final As Double
                Dim Incremento_Tracc_AsL_KN As Double
                Dim Incremento_Tracc_AsL_cm2 As Double

                ' Inputs are passed first and the remaining locals receive the results. LInfo is
                ' also passed in, so the calculation can write messages to it. The labels below
                ' are updated only when the call returns Ok.
                Dim Ok As Boolean = EHE08.ELU.Cortante.Calcular _
(Ancho_m,
Canto_m,
Vrd_kN,
Nd_kN,
EHE_Mat,
_Situacion,
AsLongi_cm2,
ConArmadura,
MTeta,
DCerco_mm,
NRamas,
FMaxCompr_mm,
FMinCompr_mm,
z_TipoElemento,
Alfa,
Teta_0,
Teta_1,
EnTon,
LInfo,
Chi,
MRo1,
BrazoMecanico,
Fyad,
K_Axil,
SigmaCD,
Vu1,
Beta,
Vcu,
Vu2a,
ArmaduraNecesaria,
Vsu,
ASAlfa,
SCalcAproximada,
ASalfamin,
SepFinal,
ASalfaFinal,
Vsu_KN_Final,
Incremento_Tracc_AsL_KN,
Incremento_Tracc_AsL_cm2,
ASmindefinitivo)

                If Ok Then

                    'Ponemos el diámetro de los cercos
                    If A_Double(CoDiametroCercos.Text) <> DCerco_mm Then
                        CoDiametroCercos.Text = DCerco_mm.ToString
                        MsgBox("Se ha cambiado el diámetro de los cercos")
                    End If

                    LChi.Text = Format(Chi, "0.00##") 'coef para la cuantía mecánica de la armadura
                    LFyad.Text = Format(Fyad, "0.00")
                    LRo1.Text = Format(MRo1, "0.00##") 'Cuantía armadura traccionada
                    LZ.Text = Format(BrazoMecanico, "") 'brazo mecánico
                    LSigmaCD.Text = Format(SigmaCD, "0.00")
                    SSPK.Text = Format(K_Axil, "")
                    P_Vu1.Text = Format(Vu1, "0.00")
                    ' Compares the crushing resistance Vu1 with the design shear. For example, Vu1
                    ' = 80 with Vrd = 100 marks the check red as MAL and asks for a larger
                    ' section.
                    If Vu1 < Vrd_kN Then
                        P_C_Vu1.Text = "MAL"
                        P_C_Vu1.ForeColor = Color.Red
                        MsgBox("Vu1<Vrd :  Aumentar sección")
                    Else
                        P_C_Vu1.ForeColor = Color.DarkBlue
                        P_C_Vu1.Text = "Ok"
                    End If
                    LBeta.Text = Format(Beta, "")
                    P_Vcu.Text = Format(Vcu, "0.00")

                    P_Vu2a.Text = Format(Vu2a, "0.00")
                    ' Without reinforcement, the verdict rests on Vu2a and the depth. For example,
                    ' Vu2a = 120, Vrd = 100 and depth 0.6 m give "No necesita armadura
                    ' transversal" and separation 0; the same values with depth 0.9 m give
                    ' "NECESARIA" and -1.
                    If ConArmadura = False Then
                        If Vu2a >= Vrd_kN Then
                            If Canto_m > 0.8 Then
                                P_Puede.ForeColor = Color.Red
                                P_Puede.Text = "Armadura transversal NECESARIA con cantos mayores a 0.8m"
                                LSepFinal.Text = "-1"
                            Else
                                P_Puede.ForeColor = Color.DarkBlue
                                P_Puede.Text = "No necesita armadura transversal"
                                LSepFinal.Text = "0"
                            End If
                        Else
                            LSepFinal.Text = "-1"
                            P_Puede.ForeColor = Color.Red
                            P_Puede.Text = "Armadura transversal NECESARIA"
                        End If
                    End If

                    ' This visibility follows the calculation result and overrides what the
                    ' radio-button handler set.
                    GrArmaduraNecesaria.Visible = ArmaduraNecesaria

                    ' When no reinforcement is required, the Vsu, area and computed-separation
                    ' labels show dashes instead of numbers.
                    If ArmaduraNecesaria Then
                        P_Vsu.Text = Format(Vsu, "0.00")
                        P_AAlfa.Text = Format(ASAlfa, "0.00")
                        P_SCalc.Text = Format(SCalcAproximada, "0.00")
                        P_SMin.Text = Format(ASalfamin, "0.00")
                        LAAlfaMin.Text = Format(ASmindefinitivo, "0.00")
                    Else
                        P_Vsu.Text = "---"
                        P_AAlfa.Text = "--"
                        P_SCalc.Text = "--"
                        P_SMin.Text = ""
                    End If

                    If ConArmadura Then
                        LSepFinal.Text = Format(SepFinal, "0.##")
                        ' The number of stirrups is half the number of legs, and the separation is
                        ' read back from the rounded label. For example, 4 legs, Ø8 and 15 cm give
                        ' "2c Ø8 a 15 cm".
                        LResultado.Text = NRamas / 2 & "c Ø" & DCerco_mm.ToString & " a " & A_Double(LSepFinal.Text) & " cm"
                        LAAlfaFinal.Text = Format(ASalfaFinal, "0.00")
                    Else
                        LResultado.Text = ""
                    End If

                    ' These three labels are set in every Ok path; CalculaCortante reads them back
                    ' as its outputs.
                    LVsu.Text = Format(Vsu_KN_Final, "0.00")

                    LIncT.Text = Format(Incremento_Tracc_AsL_KN, "0.00")
                    LIncAs.Text = Format(Incremento_Tracc_AsL_cm2, "0.00")
                End If
            Else
                MsgBox("Datos insuficientes")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' One handler serves the material toolbar button and both material buttons: it opens the
    ''' material editor and then refreshes the material labels.
    ''' </summary>
    Private Sub BAcero_Click(sender As Object, e As EventArgs) Handles TSB_Material.Click, BHormigon.Click, BAcero.Click
        Try
            EHE_Mat.MostrarPantallaEditar()
            ColocaMaterial()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the material values for the current situation and returns True; any exception is
    ''' swallowed and the function returns False.
    ''' </summary>
    Private Function ColocaMaterial() As Boolean
        Try
            ModFunciones.PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, _Situacion)
            LF1cd.Text = Format(EHE_Mat.Hormigon.f1cd(_Situacion), "0.00")
            Return True
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Runs each time the form gains focus, so the material labels and element-type caption are
    ''' refreshed after dialogs close.
    ''' </summary>
    Private Sub FCortante_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Try
            ColocaMaterial()
            BTipoElemento.Text = BelreMex.EHE08.Elementos.DimeNombre(z_TipoElemento)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub t_as_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_as.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub
    ''' <summary>
    ''' Shared by both radio buttons, so it runs for each of them on every change. The reinforcement
    ''' groups follow RaConArmadura and the unreinforced groups follow RaSinArmadura.
    ''' </summary>
    Private Sub RaConArmadura_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RaSinArmadura.CheckedChanged, RaConArmadura.CheckedChanged
        Try
            GrArmado.Visible = RaConArmadura.Checked
            GrCoefVu1.Visible = RaConArmadura.Checked
            GrVu1.Visible = RaConArmadura.Checked
            GrArmaduraDef.Visible = RaConArmadura.Checked
            GrArmaduraNecesaria.Visible = RaConArmadura.Checked

            f_vu2a.Visible = RaSinArmadura.Checked
            GrPiezasSinArmadura.Visible = RaSinArmadura.Checked
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a rectangular section from the current depth and width so that the element type can
    ''' be chosen on the minimum-reinforcement screen, always using situation "F".
    ''' </summary>
    Private Sub BTipoElemento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTipoElemento.Click
        Try
            Dim Canto_m As Double = A_Double(t_canto.Text)
            Dim Ancho_m As Double = A_Double(t_ancho.Text)

            Dim SituacionProyecto As String = "F"

            Dim Sec As New JaldaFen.ClSeccion
            Sec.ColContornos.Add("-", False, JaldaFen.ClContorno.TiposContorno.Rectangular, Canto_m, Ancho_m, 0, 0, 0, 0, Nothing, Sec.UdLon, Nothing, "")
            Sec.CalcularPropiedades()

            Dim Elem As BelreMex.EHE08.TipoElemento
            ' The element type changes only if the screen returns True; a cancelled screen keeps
            ' the previous type.
            If JaldaFen.EHE08.ArmaduraMinima.MostrarPantalla(Sec, SituacionProyecto, EHE_Mat, Elem) Then
                z_TipoElemento = Elem
                BTipoElemento.Text = BelreMex.EHE08.Elementos.DimeNombre(Elem)
            End If

            ' The radio buttons are reset from the element type even when the screen was
            ' cancelled: beams, ribbed slabs and long solid slabs get shear reinforcement, and
            ' every other type gets none.
            Select Case z_TipoElemento
                Case BelreMex.EHE08.TipoElemento.Viga, BelreMex.EHE08.TipoElemento.LosaNerv, BelreMex.EHE08.TipoElemento.LosaMacizaAPiezasLarga
                    RaConArmadura.Checked = True
                Case Else
                    RaSinArmadura.Checked = True
            End Select

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Checks both strut angles through their cotangent, which must lie between 0.5 and 2 (about
    ''' 26.6° to 63.4°). For example, 45° gives 1 and the text turns black, while 20° gives about
    ''' 2.75 and the text turns red.
    ''' </summary>
    Private Sub _TTeta_0_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TTeta_1.TextChanged, TTeta_0.TextChanged
        Try
            Dim TT As TextBox = CType(sender, TextBox)
            Dim Teta As Double = A_Double(TT.Text) * Math.PI / 180
            ' An angle of 0 makes the tangent 0, so the cotangent becomes infinity and falls into
            ' the red case.
            Teta = 1 / Math.Tan(Teta)

            Select Case Teta
                Case < 0.5, > 2
                    TT.ForeColor = Color.Red
                    LInfo.Text = "Angulo incorrecto"
                Case Else
                    TT.ForeColor = Color.Black
                    LInfo.Text = ""
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The width, depth, shear and longitudinal-steel boxes share the same KeyPress_CorrigeComa
    ''' handler.
    ''' </summary>
    Private Sub t_vd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_vd.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub

    Private Sub t_ancho_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_ancho.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub

    Private Sub t_canto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_canto.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' Only the units label changes here; the values typed in are not converted between kN and t.
    ''' </summary>
    Private Sub CoUds_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CoUds.SelectedIndexChanged
        Try
            Select Case CoUds.SelectedIndex
                Case 0
                    LU.Text = "kN"
                Case 1
                    LU.Text = "T"
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all on entry lets a typed value replace the old number of legs.
    ''' </summary>
    Private Sub TRamas_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TRamas.Enter
        TRamas.SelectAll()
    End Sub

    ''' <summary>
    ''' Fewer than 2 legs is reset to 2. An odd count, such as 3, gives 3/2 = 1.5 against CInt = 2,
    ''' so the user is warned and focus is sent back to the box.
    ''' </summary>
    Private Sub TRamas_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TRamas.Leave
        Try
            If A_Integer(TRamas.Text) < 2 Then
                MsgBox("Mínimo 1 cerco = 2 ramas")
                TRamas.Text = "2"

            ElseIf A_Integer(TRamas.Text) / 2 <> CInt(A_Integer(TRamas.Text) / 2) Then
                MsgBox("El nº de ramas debe de ser par")
                TRamas.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar button runs the same calculation as F5.
    ''' </summary>
    Private Sub TSB_Calcular_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Calcular.Click
        Calcular()
    End Sub

    ''' <summary>
    ''' Closing the form ends the ShowDialog call made in IniciarFormulario.
    ''' </summary>
    Private Sub TSB_Cerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

End Class
