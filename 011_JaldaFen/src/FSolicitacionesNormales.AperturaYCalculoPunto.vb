' Sets up and drives a window for ultimate strength checks of a cross-section under axial force
' and bending. On load, settings are read, labels are adapted to the ACI 318 standard when it is
' selected, the combos and the action grid are filled, and a material and a section are created if
' none were supplied. CambiaSeccion refreshes the depth labels and then calls CambiaFN, which
' keeps the two neutral-fibre inputs consistent with each other. CalcularPunto builds the ultimate
' strain plane from the section and the form inputs, then passes it to ELU to get the ultimate
' forces. Settings are written back when the form closes.
Imports SL.Extensiones
Imports SL.ConstantesGenerales
Imports SL.Dibujo
Imports SL.Dialogo
Imports SL.TratarTexto
Imports SL.TratarNumeros
Imports EVROLIN
Imports MITEVEX
Imports TelreVia
Imports TallaVik
Imports BelreMex
Imports BelreMex.ConstMateriales
Imports BelreMex.EHE08
Imports StrPrint

Partial Public Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

    Public WithEvents LPresolicitacionPretensadoPorcentajeEpsy As Label
    Public WithEvents PictSignoTraccionMas As PictureBox
    Public WithEvents LLProfG As Label
    Public WithEvents Label25 As Label
    Public WithEvents LProfG As Label

    ''' <summary>
    ''' Saves the current options. Any exception is swallowed, so a settings failure can never block
    ''' the form from closing.
    ''' </summary>
    Private Sub FSolicitacionesNormales_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            GrabarSettings()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub FSolicitacionesNormales_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode

                ' F5 runs Calcular with False. Every other key is ignored here.
                Case Keys.F5
                    Calcular(False)

            End Select

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Builds the seven grid columns only when the grid has none, so repeated calls never duplicate
    ''' them. Columns 0-2 hold the editable Nd, Md,y and Md,z inputs. Columns 3-6 are yellow and
    ''' read-only for results. Returns True on success; after an error it shows the error and
    ''' returns the default False.
    ''' </summary>
    Private Function CrearColumnas() As Boolean

        Try

            If StrGr.StrGr.ColumnCount = 0 Then
                StrGr.StrGr.Columns.Add("Nd", t_Nd())
                StrGr.StrGr.Columns.Add("Mdy", t_Md() & ",y")
                StrGr.StrGr.Columns.Add("Mdz", t_Md() & ",z")
                StrGr.StrGr.Columns.Add("Md", t_Md())
                StrGr.StrGr.Columns.Add("µ", "µ")
                StrGr.StrGr.Columns.Add("e", "e")
                StrGr.StrGr.Columns.Add("CDS", "CDS")

                For i As Integer = 0 To 6
                    StrGr.StrGr.Columns.Item(i).Width = 50
                    ' A Double value type makes the grid parse and store cell values as numbers.
                    StrGr.StrGr.Columns(i).ValueType = Type.GetType("System.Double")
                    StrGr.StrGr.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
                For i As Integer = 3 To 6
                    StrGr.StrGr.Columns.Item(i).DefaultCellStyle.BackColor = Color.Yellow
                    StrGr.StrGr.Columns.Item(i).ReadOnly = True
                Next
            End If
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Picks the contour collection of the whole section or of the selected subsection. It then
    ''' shows the reinforcement distances, the total steel area, and a tooltip with the concrete
    ''' area, and finally updates the neutral-fibre controls.
    ''' </summary>
    Private Function CambiaSeccion() As Boolean
        Try

            Dim ColCon As ColContornos = Nothing
            Dim Ss As Integer = CoSubseccion.SelectedIndex
            If z_Seccion IsNot Nothing Then
                ' Ss is -1 when nothing is selected and 0 for the whole-section entry added at
                ' load, so both cases use the full section's contours.
                If Ss <= 0 Then
                    ColCon = z_Seccion.ColContornos
                Else
                    ColCon = z_Seccion.ColSubsecciones.Item(Ss).ColContornos
                End If
            End If

            P_As_Total.Text = ""
            ToolTip1.SetToolTip(P_As_Total, "")

            ' OrElse short-circuits, so ColCon.Count is never read while ColCon is still Nothing.
            If z_Seccion Is Nothing OrElse ColCon.Count = 0 Then
                Ld.Text = ""
                LCantoTotal.Text = ""
            Else

                Dim DistMin As Double
                Dim DistMax As Double
                ' The distances come back in metres and are shown in centimetres below.
                z_Seccion.CalculaDistanciasArmaduras_m(Ss, DistMin, DistMax)

                Dim Visible As Boolean = True
                ' The effective-depth and maximum-steel-strain labels are hidden when DistMin is
                ' under half of DistMax. For example, 0.20 m against 0.50 m gives 0.20 < 0.25, so
                ' they are hidden.
                If DistMin < DistMax / 2 Then Visible = False
                Ld.Visible = Visible
                LLd.Visible = Visible
                LLLd.Visible = Visible
                LDefMaxAcero.Visible = Visible
                LLDefMaxAcero.Visible = Visible

                Ld.Text = Format(DistMin * 100, "0.0#")
                LCantoTotal.Text = Format(DistMax * 100, "0.0#")

                P_As_Total.Text = Format(z_Seccion.Armadura_As_cm2, "0.0#")
                ToolTip1.SetToolTip(P_As_Total, "Ac=" & Format(z_Seccion.Ac_cm2, "0.##") & "cm2")

                ' Runs only when contours exist, so CambiaFN always has a non-empty section to
                ' work with.
                CambiaFN()
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Keeps the neutral-fibre position (t_x) and its distance from the centroid (TDistGFN) tied by
    ''' DistGFN = HGfn - UX - GfnX. RaXfn chooses which of the two is the input and which is
    ''' recomputed. All values are in centimetres.
    ''' </summary>
    Private Function CambiaFN() As Boolean

        Try
            ' Checks the whole section's contours whatever the subsection, and leaves the inputs
            ' untouched when there are none.
            If z_Seccion Is Nothing OrElse z_Seccion.ColContornos.Count = 0 Then Exit Try

            Dim HGfn, DistGFN, GfnX, UX, UY As Double
            HGfn = z_Seccion.VG_m * 100

            Dim Ss As Integer = CoSubseccion.SelectedIndex
            ' CantoMax_m returns the maximum depth and fills UY and UX by reference. All three are
            ' scaled to centimetres.
            Dim Hmax = z_Seccion.CantoMax_m(Ss, UY, UX) * 100
            UY *= 100
            UX *= 100

            'Hay restricciones por arriba y por abajo.'
            '                                       'Debe cumplirse hGFn>=min  y hGfn<=max.'
            '                                       'Xgfn,min <= vg - hgfn < Xgfn,max.'
            '                                       'Xgfn,min = 0........................'
            '                                       '------------------------------------------'


            'Rasante'
            'La suma de secc.v.g_m + secc.v.fn_cm debe ser menor que cm_CantoMax '
            If RaXfn.Checked Then

                'Nota: Al poner el Scroll, también se dispara el TextChange y se modifica TdistGFN_TextChanged.
                'ESO EVITARÁ QUE SE RECALCULE.

                SC_Xfn.Maximum = CInt(Hmax * 2) + 1
                ' Worked example: VG = 0.30 m gives HGfn = 30. With UX = 5 and t_x = 10, TDistGFN
                ' becomes 30 - 5 - 10 = 15.
                GfnX = A_Double(t_x.Text, False)
                DistGFN = HGfn - UX - GfnX
                TDistGFN.Text = Format(DistGFN, "0.####")

            Else

                ' The scroll range is stored with its sign flipped. With HGfn = 30, UY = 60 and UX
                ' = 0, the range is Minimum = -30 and Maximum = 30. CInt rounds any fractional
                ' part.
                SC_DGF.Maximum = -CInt(HGfn - UY)
                SC_DGF.Minimum = -CInt(HGfn - UX)

                'Nota: Al poner el Scroll, también se dispara el TextChange y se modifica TdistGFN_TextChanged.
                'ESO EVITARÁ QUE SE RECALCULE.

                DistGFN = A_Double(TDistGFN.Text, False)
                ' This is the inverse of the other branch. With HGfn = 30, UX = 5 and TDistGFN =
                ' 15, t_x becomes 10.
                GfnX = HGfn - UX - DistGFN
                t_x.Text = Format(GfnX, "0.####")

            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function


    ''' <summary>
    ''' Item 0 is blank and stands for no sequence. Item k shows "k - name" for load increment k,
    ''' matching the 1-based IncrementosCarga collection. Returns True only when a section exists;
    ''' otherwise the combo is left as it was and False is returned.
    ''' </summary>
    Private Function RellenaComboSecuencias() As Boolean

        Try

            If z_Seccion IsNot Nothing Then
                CoSecuencias.Items.Clear()
                CoSecuencias.Items.Add("")

                For Nro As Integer = 1 To z_Seccion.IncrementosCarga.Count
                    Dim t As String = Nro.ToString() & " - " & z_Seccion.IncrementosCarga.Item(Nro).Nombre
                    CoSecuencias.Items.Add(t)
                Next

                Return True
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function


    ''' <summary>
    ''' When the stored version differs from the running assembly, Upgrade carries over the settings
    ''' from the previous version. The new version number is then saved, so this runs once per
    ''' version. Errors are swallowed and return False.
    ''' </summary>
    Private Function LeerSettings() As Boolean
        Try
            Dim V As String = My.Settings.Version

            If V <> My.Application.Info.Version.ToString Then
                My.Settings.Upgrade()
                My.Settings.Version = My.Application.Info.Version.ToString
                My.Settings.Save()
            End If

            ' A stored zero means the concrete tension limit is off. A non-zero value ticks the
            ' box and fills the text; a zero never unticks a box that is already ticked.
            Dim a As Double = My.Settings.N_M_LimitarDeformacionTraccionHormigon
            If a <> 0 Then
                ChLimitarDefTraccionHormigon.Checked = True
                TDefTraccionHormigon.Text = a.ToString
            End If

            a = My.Settings.N_M_DeformacionPretensado
            ' A stored zero falls back to 8.5 for the prestress strain.
            If a = 0 Then a = 8.5
            TDefPretensado.Text = a.ToString

            TraccionesPositivasMenuItem.Checked = My.Settings.N_M_TraccionPositiva

            Return True
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Mirrors LeerSettings. An unticked tension limit is stored as 0, which the next load reads as
    ''' disabled. A prestress strain that parses to 0 is replaced by 8.5 on the next load.
    ''' </summary>
    Private Function GrabarSettings() As Boolean
        Try
            Dim a As Double = 0
            If ChLimitarDefTraccionHormigon.Checked Then
                a = A_Double(TDefTraccionHormigon.Text, False)
            End If
            My.Settings.N_M_LimitarDeformacionTraccionHormigon = a

            My.Settings.N_M_DeformacionPretensado = A_Double(TDefPretensado.Text, False)
            My.Settings.N_M_TraccionPositiva = TraccionesPositivasMenuItem.Checked

            My.Settings.Save()
            Return True
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Flips the sign of a value when the tensions-positive option is ticked and returns it
    ''' unchanged otherwise. If an error occurs, it returns the default 0.
    ''' </summary>
    Private Function PonSigno(Valor As Double) As Double
        Try
            If TraccionesPositivasMenuItem.Checked = True Then
                Return -Valor
            Else
                Return Valor
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' The order matters. Settings are read first. Columns exist before rows are added. Materials
    ''' exist before a new section takes the first one. z_Seccion is set before its name and
    ''' IniciaSeccion are used.
    ''' </summary>
    Private Sub FSolicitacionesNormales_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try

            WindowState = FormWindowState.Maximized
            LeerSettings()

            TCurvaturaMaxima.Text = Format(0.015, "")

            GrMomentosCurvatura.Visible = False

            ' For ACI 318, Nu/Mu wording becomes Pn/Mn. The concrete tension limit and the
            ' standard-specific buttons are hidden, and the ACI diagram and balance options are
            ' shown.
            If z_NormaHormigon = CMaterial.Normativas.AMERICA_ACI318 Then
                ChLimitarDefTraccionHormigon.Enabled = False
                ChLimitarDefTraccionHormigon.Visible = False
                GrAci.Visible = True
                LSituacion.Visible = False
                CoSituacion.Visible = False
                LP_Nu.Text = "Pn"
                LP_Muy.Text = "Mn.y"
                LP_Muz.Text = "Mn.z"
                LLRo.Font = LP_Muz.Font
                LLRo.Text = "µ (Mny, Mnz)"
                TSL_Mu.Text = LLRo.Text
                LvContorno.Columns.Item(1).Text = "Pn(kN)"
                LNd.Text = "Pn"
                LMdEn.Text = "Mu en"
                LNdEn.Text = "Nu en"
                BPandeo.Visible = False
                BAsMinima.Visible = False
                BDefinirAcciones.Visible = False
                CoSecuencias.Visible = False
                VerDiagramaAciConPhiMenuItem.Visible = True
                VerDiagramaSinPhiMenuItem.Visible = True
                CalcularInerciaFisuradaMenuItem.Visible = False
                LTipoElemento.Visible = False
                LCoefMax.Visible = True
                LLCoefMax.Visible = True
                LLLCoefMax.Visible = True
                P_DOM_1.Visible = False
                BalanceoMenuItem.Visible = True
            Else
                BalanceoMenuItem.Visible = False
            End If

            ' Only the whole-section entry is offered and the combo is disabled, so index 0 keeps
            ' CambiaSeccion on the full section's contours.
            CoSubseccion.Items.Add(My.Resources.UserMsg.SeccionCompleta)
            CoSubseccion.Enabled = False
            CoSubseccion.SelectedIndex = 0

            _Vista = New __Vista("Defecto", __Vista.TiposVista.Isometrica, 0, 0)
            If z_EnT Then
                UdFuerzaTMenuItem.Checked = True
            End If

            EHE08.RellenaComboTiposSituacion(CoSituacion)

            ' Index 0 is unused. Entries 1-6 are added in order, so a CoTipoDibujo index equals
            ' the array index minus one.
            Dim ListaTipoCalculo(6) As String
            ListaTipoCalculo(1) = My.Resources.UserMsg.CalculoNoEsviadoMuy
            ListaTipoCalculo(2) = My.Resources.UserMsg.CalculoNoEsviadoMuz
            ListaTipoCalculo(3) = My.Resources.UserMsg.CalculoEsviado3D
            ListaTipoCalculo(4) = My.Resources.UserMsg.CalculoEsviadoVertical
            ListaTipoCalculo(5) = My.Resources.UserMsg.CalculoEsviadoHorizontal
            ListaTipoCalculo(6) = My.Resources.UserMsg.MomentoCurvatura

            If z_NormaHormigon = CMaterial.Normativas.AMERICA_ACI318 Then
                For i As Integer = 1 To 6
                    ' Replace only changes texts that contain "Nu" or "Mu". Any other text is left
                    ' as it is.
                    ListaTipoCalculo(i) = ListaTipoCalculo(i).Replace("Nu", "Pn")
                    ListaTipoCalculo(i) = ListaTipoCalculo(i).Replace("Mu", "Mn")
                Next
            End If

            CoTipoDibujo.Items.Add(ListaTipoCalculo(1))
            CoTipoDibujo.Items.Add(ListaTipoCalculo(2))
            CoTipoDibujo.Items.Add(ListaTipoCalculo(3))
            CoTipoDibujo.Items.Add(ListaTipoCalculo(4))
            CoTipoDibujo.Items.Add(ListaTipoCalculo(5))
            CoTipoDibujo.Items.Add(ListaTipoCalculo(6))
            CoTipoDibujo.SelectedIndex = 0

            'Crear Columnas.'
            CrearColumnas()

            If z_Acciones IsNot Nothing Then
                ' Each action becomes a grid row with the same index. Only N, M_y and M_z are
                ' copied, and ComprobarFila then processes that row.
                For i As Integer = 0 To z_Acciones.GetUpperBound(0)
                    StrGr.StrGr.Rows.Add()
                    Dim j As Integer = i
                    StrGr.StrGr.Item(0, j).Value = z_Acciones(i).N
                    StrGr.StrGr.Item(1, j).Value = z_Acciones(i).M_y
                    StrGr.StrGr.Item(2, j).Value = z_Acciones(i).M_z

                    ComprobarFila(j)
                Next
            End If

            ' With no material list, the list gets the section's material. If there is none, it
            ' gets a default reinforced-concrete material in kN and m for the current standard,
            ' computed before it is added.
            If z_Materiales Is Nothing Then
                z_Materiales = New ColMateriales

                Dim Mater As CMaterial = Nothing

                If z_Seccion IsNot Nothing Then
                    Mater = z_Seccion.Material
                End If

                If Mater Is Nothing Then
                    Mater = New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", z_NormaHormigon)
                    Mater.Calcular()
                End If
                z_Materiales.Add(Mater)
            End If

            RellenaListaMateriales()

            RellenaComboSecuencias()

            ' A missing section is created with the first material (a 1-based Item(1)) and opened
            ' in its editor. The steps below therefore always see a section.
            If z_Seccion Is Nothing Then
                'Seleccionamos el primer material...'
                z_Seccion = New ClSeccion()
                z_Seccion.MostrarArmado = True
                If z_Materiales.Count > 0 Then
                    z_Seccion.Material = z_Materiales.Item(1)
                End If
                z_Seccion.PantallaEditar(z_Materiales, True, True)
            End If

            TTitulo.Text = z_Seccion.Nombre
            IniciaSeccion()

            ' z_Situacion must fall within the items that RellenaComboTiposSituacion added above.
            ' An out-of-range value throws and lands in the catch.
            CoSituacion.SelectedIndex = z_Situacion

            LTipoElemento.Text = "PILARES"

            TabC_SelectedIndexChanged(Nothing, Nothing)

        Catch ex As Exception
            ' The full exception text is shown rather than being passed to MostrarError.
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Computes one ultimate point for a neutral fibre at PFN_cm and an angle TetaRad in radians.
    ''' It returns True on success and False when the section is missing, has no contours, or an
    ''' error occurs. On success Secc is replaced by ELU.SeccUltimoCalculo, and the ByRef outputs
    ''' are filled by ELU.
    ''' </summary>
    Private Function CalcularPunto(ByRef Secc As ClSeccion, _
                                   ByVal Subseccion As Integer, _
                                   ByVal PFN_cm As Double, _
                                   ByVal TetaRad As Double, _
                                   ByRef R_EsfuerzosUltimos As ELU.AccionesNormales, _
                                   ByRef R_Dominio As Integer, _
                                   ByRef R_H_cm As Double, _
                                   ByRef R_d_cm As Double, _
                                   Optional ByRef DefMaxAcero As Double = 0, _
                                   Optional ByRef AxilContornos() As Double = Nothing, _
                                   Optional ByVal UsarResistenciasCaracteristicas As Boolean = False, _
                                   Optional ByVal DefLimiteTraccionHormigon As Double = 0, _
                                   Optional ByVal FLog As FListaMensajes = Nothing) As Boolean
        Try

            '0- Comprobaciones...'
            If Secc Is Nothing Then Exit Function
            ' With no contours there is nothing to integrate, so the default False is returned.
            If Secc.ColContornos.Count = 0 Then Exit Function

            If ElimininarHormigonTraccionadoMenuItem.Checked Then

            End If

            'Cálculos Previos'
            Dim D_cm As Double
            Dim ArmEpsy As Double
            Dim ArmEpsMin As Double
            Dim ArmEpsMax As Double

            ' The subsection's properties are computed first, because the distances and the strain
            ' plane below rely on them.
            Secc.CalcularPropiedades(, , Subseccion)

            ' The distances come back in metres in the cm-named variables and are scaled to
            ' centimetres just below.
            Secc.CalculaDistanciasArmaduras_m(Subseccion, D_cm, R_H_cm, ArmEpsMin, ArmEpsMax)

            'Distancias en cm'
            D_cm *= 100
            R_H_cm *= 100
            ArmEpsMin *= 100
            ArmEpsMax *= 100

            'Tensiones de Pretensado en grupos de armadura.'
            Dim PretN_cm As Double = A_Double(TDefPretensado.Text, False) / 1000
            'Plano de deformaciones último'
            Dim PFN_m As Double = PFN_cm / 100
            ' The plane takes the neutral fibre in metres and the angle in degrees, while
            ' CalculaNuMu later receives radians. The text prestress strain is in per mille and is
            ' divided by 1000, so 8.5 becomes 0.0085. Only element 0 of each Presol array is used.
            Dim PlanoDeform As ClPlanoDeformacion = Secc.PlanoDeformacionUltimo(Subseccion, PFN_m, TetaRad * 180 / Math.PI, PretN_cm, DefLimiteTraccionHormigon, _Presol_SubseccionAfectada, _Presol_Curvatura(0), _Presol_EpsG(0))

            ' When ticked, the form shows the ultimate plane's curvature and centroid strain.
            ' Otherwise the user's curvature overrides the plane about the same neutral fibre.
            If ChCurvaturaUltima.Checked Then
                'Resetearla.'
                TCurvatura.Text = Format(PlanoDeform.Curvatura, "0.00000000")
                TEpsG.Text = Format(PlanoDeform.Eps_G, "")
            Else
                'Recipocamente esta...'
                Dim Curvx As Double = A_Double(TCurvatura.Text, False)
                Dim eps As Double = 0
                ' The centroid strain (per mille divided by 1000) is used only for zero curvature,
                ' the uniform-strain case. For any other curvature, eps stays 0.
                If (Curvx = 0) Then eps = A_Double(TEpsG.Text, False) / 1000
                PlanoDeform.CambiarCurvatura_XFN(PFN_m, Curvx, eps)
            End If

            Dim DistaGF As Double = Secc.VG_m * 100
            Dim NxFN As Double = ArmEpsMin - ArmEpsMax

            If FLog IsNot Nothing Then
                FLog.NuevaLinea("·Canto          H     =" & STR_PonEspacios(Format(R_H_cm, "0.00"), 10, True, False) & " cm", False)
                ' The effective depth is logged only when it exceeds three quarters of the total
                ' depth. For example, H = 50 and d = 45 gives 45 > 37.5, so it is logged.
                If D_cm > R_H_cm * 3 / 4 Then _
                  FLog.NuevaLinea("·Canto_util     d     =" & STR_PonEspacios(Format(D_cm, "0.00"), 10, True, False) & " cm", False)
                FLog.NuevaLinea("·Posición_g     Vg    =" & STR_PonEspacios(Format(DistaGF, "0.00"), 10, True, False) & " cm", False)
                FLog.NuevaLinea("                pr.g  =" & STR_PonEspacios(Format(PlanoDeform.X_G * 100, "0.00"), 10, True, False) & " cm", False)
                FLog.NuevaLinea("·Posición_fn    pr.fn =" & STR_PonEspacios(Format(PlanoDeform.X_FN * 100, "0.00"), 10, True, False) & " cm", False)
            End If

            'Buscar FN con Giro'
            ' 1- Partimos de un Giro dado'
            ' 2- Definimos un PFN (Algoritmo para que este balanceado...)'


            '////////////////////////////////////////////////////////////////////////////////////////////////////
            '1º calculamos el esfuerzo y el estado de deformaciones y tensiones.'
            Dim ELU As New ELU

            ' The section, subsection, division count and design situation are loaded into ELU
            ' before CalculaNuMu can run.
            ELU.AsignaDatos(Secc, Subseccion, _DivisionesSeccion, z_Situacion)

            ' Results come in kN unless the T force unit option is checked.
            Dim En_kN As Boolean = (Not UdFuerzaTMenuItem.Checked)
            ' CalculaNuMu fills R_EsfuerzosUltimos, R_Dominio, DefMaxAcero and AxilContornos. It
            ' can drop concrete in tension, and it can use characteristic strengths instead of
            ' design strengths.
            ELU.CalculaNuMu(En_kN, PlanoDeform, TetaRad, R_EsfuerzosUltimos, _
                            ElimininarHormigonTraccionadoMenuItem.Checked, R_Dominio, _
                            DefMaxAcero, AxilContornos, PretN_cm, _Presol_SubseccionAfectada, _Presol_Curvatura(0), _Presol_EpsG(0), _
                            UsarResistenciasCaracteristicas, FLog)

            ' The caller receives the section state left by the last ELU calculation in place of
            ' the section it passed in.
            Secc = ELU.SeccUltimoCalculo
            ELU = Nothing

            Return True

        Catch ex As Exception
            ' Any error is shown as full text, and the default False is returned.
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
