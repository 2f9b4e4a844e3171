' Main window from which the separate calculation forms are opened. On load it upgrades the user
' settings and checks activation. It then builds the shared Material and fills the situation
' combo, the bar table and the bar-count combo, in an order that matters because each selection
' raises an event that reads the earlier state. A command-line beam file, if given, is opened
' instead of the window. Material feeds the Fyd box, and the Fyd box feeds the bar-capacity table,
' while _Proyecto holds the current project. The two unit boxes convert into each other, guarded
' by CalculandoUnidades so the updates do not echo back and forth.
Imports BelreMex.EHE08
Imports StrLib.Utils
Imports EVROLIN
Imports TelreVia
Imports MITEVEX
Imports TallaVik.Extensiones

Public Class FMain

    ''' <summary>
    ''' Re-entry guard for the two unit-conversion handlers: writing one text box raises the other
    ''' box's TextChanged, and this flag makes that nested call return at once.
    ''' </summary>
    Dim CalculandoUnidades As Boolean
    ''' <summary>
    ''' Material used for the Fyd box; it is edited through the Materiales menu and the Fyd box. The
    ''' Cortante, Punzonamiento and Armadura mínima buttons do not use it; they build their own
    ''' fresh material.
    ''' </summary>
    Dim Material As BelreMex.CMaterial

    Private Sub FMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Try
                ' When the stored Version differs from the running assembly version, Upgrade pulls
                ' the settings over from the previous install. Storing the current version
                ' afterwards makes the upgrade run once per version. Any error here is swallowed
                ' so that startup carries on with the current settings.
                If My.Settings.Version <> My.Application.Info.Version.ToString Then
                    My.Settings.Upgrade()
                    My.Settings.Version = My.Application.Info.Version.ToString
                End If
            Catch ex As Exception

            End Try

            ' A TabPage can belong to only one TabControl, so adding TabPageAci to this invisible
            ' TabControl, which is never placed on the form, takes the page off the visible tabs.
            If A_Boolean(EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("OcultarTab_ACI")) Then
                Dim C As New TabControl
                C.Visible = False
                C.TabPages.Add(TabPageAci)
            End If

            gl_Sesion = New ZalmeLix.ClSesion
            gl_Sesion.NombreArchivoEjecutable = "RENLAVAN"
            ' gl_Activacion is filled by this call and then drives both the licence label below
            ' and the licence string sent by RegistroWeb.
            ComprobarActivacion(gl_Sesion, gl_Activacion, True, False)

            Select Case gl_Activacion
                Case TipoActivacion.Demo
                    LInfoLicencia.Text = "Producto no activado. (Uso exclusivo en modo demostración)."
                    LInfoLicencia.ForeColor = Color.Red
                Case TipoActivacion.Educacional
                    LInfoLicencia.Text = "Versión educacional."
                Case TipoActivacion.Registrada
                    ' A registered copy shows no licence notice at all.
                    LInfoLicencia.Text = ""
            End Select

            LeerConfiguracion()
            ' Material must exist before the situation combo gets an index, because
            ' CoSituacion_SelectedIndexChanged reads Material.AceroPasivo at once.
            Material = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado,
                                                    "kN",
                                                    "m",
                                                    BelreMex.CMaterial.Normativas.Ehe08)
            BelreMex.EHE08.RellenaComboTiposSituacion(CoSituacion)
            ' Setting the index raises CoSituacion_SelectedIndexChanged, which fills P_Fyd and
            ' then the bar table, so the steps above must already be done.
            CoSituacion.SelectedIndex = 0

            ' Column order here must match the order of the sub-items added in
            ' RellenaLvRedondosArmado: diameter, area, weight, then capacity.
            LV.Columns.Add("Ø(mm)", 60, HorizontalAlignment.Left)
            LV.Columns.Add("Area(cm²)", 80, HorizontalAlignment.Right)
            LV.Columns.Add("Peso(kg/ml)", 80, HorizontalAlignment.Right)
            LV.Columns.Add("Us(kN)", 80, HorizontalAlignment.Right)
            Dim I As Integer
            For I = 1 To 10
                CoNRedondos.Items.Add(I.ToString)
            Next
            ' Selecting the first count, "1", raises CoNRedondos_SelectedIndexChanged and refills
            ' the bar table, now with a real bar count.
            CoNRedondos.SelectedIndex = 0

            If My.Application.CommandLineArgs.Count > 0 Then
                Dim J As Integer
                ' Only the first argument that names an existing file containing ".VIG" or ".FLX"
                ' is acted on. The match is case-insensitive and can fall anywhere in the path.
                ' Other arguments are ignored.
                For J = 0 To My.Application.CommandLineArgs.Count - 1
                    Dim F As String = My.Application.CommandLineArgs(J)
                    If System.IO.File.Exists(F) Then
                        If InStr(F, ".VIG", CompareMethod.Text) > 0 Or InStr(F, ".FLX", CompareMethod.Text) > 0 Then
                            Dim FV As New FVigas
                            FV.ArchivoArmado = F
                            ' After the beam dialog closes, End stops the process, so the main
                            ' window is never shown and RegistroWeb is not reached.
                            FV.ShowDialog()
                            End
                        End If

                    End If
                Next

            End If

            RegistroWeb()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reports one use of the program along with a licence string: "PRO" for registered, "EDU" for
    ''' educational, and "DEMO" otherwise. It returns the service's result. With no network, or if
    ''' the call throws, it returns the default False and startup is not interrupted.
    ''' </summary>
    Private Function RegistroWeb() As Boolean
        Try
            If My.Computer.Network.IsAvailable Then
                Dim Licencia As String = "DEMO"
                Select Case gl_Activacion
                    Case TipoActivacion.Registrada
                        Licencia = "PRO"
                    Case TipoActivacion.Educacional
                        Licencia = "EDU"
                End Select
                Return PelvaRa.Utils.RegistroUsoAplicacion("RenlaVan", Licencia, 0, 0)
            End If
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Rebuilds the bar table with one row per diameter in ModGlobal.RedondosDisponibles. The bar
    ''' count and Fyd are read from the combo and the Fyd box on every pass. Capacity is the area
    ''' converted to mm² times Fyd, divided by 1000. For example, 2.00 cm² and Fyd 400 give
    ''' 2.00·100·400/1000 = 80.00 kN. Any exception is shown and the function returns False.
    ''' </summary>
    Function RellenaLvRedondosArmado() As Boolean
        Try
            LV.Items.Clear()
            Dim I As Integer
            For I = 0 To UBound(ModGlobal.RedondosDisponibles)
                Dim R As New System.Windows.Forms.ListViewItem(Format(ModGlobal.RedondosDisponibles(I), ""))
                Dim Numero As Integer = A_Integer(CoNRedondos.Text, False)
                Dim Area As Double = Calculo.Armadura.Area_cm2(ModGlobal.RedondosDisponibles(I), Numero)
                ' The trailing 1 asks for the weight of one metre, which matches the kg/ml column.
                Dim Peso As Double = Calculo.Armadura.Peso_kg(ModGlobal.RedondosDisponibles(I), Numero, 1)
                Dim Fyd As Double = A_Double(P_Fyd.Text, False)
                R.SubItems.Add(Format(Area, "0.00"))
                R.SubItems.Add(Format(Peso, "0.00"))
                R.SubItems.Add(Format(Area * 100 * Fyd / 1000, "0.00"))   'kN
                LV.Items.Add(R)
            Next
            RellenaLvRedondosArmado = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub BPilares_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPilares.Click
        Try
            Dim F As New FPilares
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub BCortante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCortante.Click
        Try
            ' A fresh default material is built for each opening, so changes made through the
            ' Materiales menu to the form's Material do not reach this form.
            Dim Mat As New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado,
                                                    "kN",
                                                    "m",
                                                    BelreMex.CMaterial.Normativas.Ehe08)

            Dim B As New FCortante
            B.EHE_Mat = Mat
            B.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BMensulas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMensulas.Click
        ' Unlike the other launchers, this call has no Try, so an exception here is not caught in
        ' this handler.
        EHE08.Elementos.MensulasCortas.MostrarPantalla(Nothing)
    End Sub

    Private Sub BSolicitacionesNormales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSolicitacionesNormales.Click
        Try
            Dim F As New JaldaFen.FSolicitacionesNormales
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub BFisura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFisura.Click
        Try
            Dim F As New FFisuracion
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub BFluencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFluencia.Click
        Try
            Dim S As New BelreMex.EHE08.Fluencia
            S.MostrarPantalla()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BZapatas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZapatas.Click
        Try
            Dim F As New FZapatas
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub BFlexionT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFlexionT.Click
        Try
            Dim F As New FFlexionSimpleT
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub b_pandeo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_pandeo.Click
        Try
            Dim P As New JaldaFen.EHE_Pandeo
            P.MostrarPantalla()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BVigasFlexion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVigasFlexion.Click
        Try
            Dim F As New FVigas
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub b_anclaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_anclaje.Click
        Try
            Dim F As New FSolapesAnclajes
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BTorsion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTorsion.Click
        Try
            Dim F As New FTorsion
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub BMuros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMuros.Click
        Try
            Dim F As New FMuro
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Refills both unit lists with force units and sets the defaults kN and t. CoUd1 and CoUd2
    ''' always carry the same list, so either unit can be converted to the other.
    ''' </summary>
    Private Sub RaFuerza_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaFuerza.CheckedChanged
        Try
            If RaFuerza.Checked Then
                LInfo.Text = "S.I.: newton   N = kg·m/s²"

                CoUd1.Items.Clear()
                CoUd1.Items.Add("kN")
                CoUd1.Items.Add("N")
                CoUd1.Items.Add("t")
                CoUd1.Items.Add("kg")
                CoUd1.Text = "kN"

                CoUd2.Items.Clear()
                CoUd2.Items.Add("kN")
                CoUd2.Items.Add("N")
                CoUd2.Items.Add("t")
                CoUd2.Items.Add("kg")
                CoUd2.Text = "t"

            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Same as the force case but with stress units, using the defaults N/mm² and kg/cm².
    ''' </summary>
    Private Sub RaTension_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaTension.CheckedChanged
        Try
            If RaTension.Checked Then
                LInfo.Text = "S.I.: pascal   Pa = N/m²"
                CoUd1.Items.Clear()
                CoUd1.Items.Add("N/mm²")
                CoUd1.Items.Add("kg/cm²")
                CoUd1.Items.Add("Pa")
                CoUd1.Items.Add("kN/m²")
                CoUd1.Text = "N/mm²"

                CoUd2.Items.Clear()
                CoUd2.Items.Add("N/mm²")
                CoUd2.Items.Add("kg/cm²")
                CoUd2.Items.Add("Pa")
                CoUd2.Items.Add("kN/m²")
                CoUd2.Text = "kg/cm²"
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Converts the value in T1 from unit CoUd1 to unit CoUd2 and writes it to T2. A change of the
    ''' target unit CoUd2 also runs this, so T1 stays fixed and T2 is recomputed.
    ''' </summary>
    Private Sub T1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T1.TextChanged, CoUd2.SelectedIndexChanged
        Try
            ' Setting T2.Text below raises T2_TextChanged; the flag makes that nested call leave
            ' without rewriting T1.
            If CalculandoUnidades = True Then Exit Sub
            CalculandoUnidades = True

            Dim Tipo As BelreMex.EHE08.TiposUnidades
            If RaFuerza.Checked Then
                Tipo = BelreMex.EHE08.TiposUnidades.Fuerza
            ElseIf RaTension.Checked Then
                Tipo = BelreMex.EHE08.TiposUnidades.Tension
            End If

            Dim V1 As Double = A_Double(T1.Text, False)
            Dim V2 As Double = BelreMex.EHE08.CalculaUnidades(Tipo, V1, CoUd1.Text, CoUd2.Text)
            T2.Text = Format(V2)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Cleared outside the Try so that a failed conversion does not leave the converter locked.
        CalculandoUnidades = False
    End Sub

    ''' <summary>
    ''' Mirror of T1_TextChanged: converts T2 from CoUd2 back into CoUd1. A change of CoUd1
    ''' recomputes T1 from the value held in T2.
    ''' </summary>
    Private Sub T2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T2.TextChanged, CoUd1.SelectedIndexChanged
        Try
            If CalculandoUnidades Then Exit Sub
            CalculandoUnidades = True
            Dim Tipo As BelreMex.EHE08.TiposUnidades
            If RaFuerza.Checked Then
                Tipo = BelreMex.EHE08.TiposUnidades.Fuerza
            ElseIf RaTension.Checked Then
                Tipo = BelreMex.EHE08.TiposUnidades.Tension
            End If

            Dim V2 As Double = A_Double(T2.Text, False)
            Dim V1 As Double = BelreMex.EHE08.CalculaUnidades(Tipo, V2, CoUd2.Text, CoUd1.Text)
            T1.Text = Format(V1)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        CalculandoUnidades = False
    End Sub

    Private Sub BPunzonamiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPunzonamiento.Click
        Try
            Dim Mat As New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado,
                                                    "kN",
                                                    "m",
                                                    BelreMex.CMaterial.Normativas.Ehe08)

            Dim B As New FPunzonamiento
            B.EHE_Mat = Mat
            B.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        End
    End Sub

    Private Sub ConfiguraciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraciónToolStripMenuItem.Click
        Try
            Dim F As New FConfiguracion
            F.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ImpresoraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripMenuItem.Click
        Try
            Dim PS As New System.Drawing.Printing.PrinterSettings
            MITEVEX.Impresora.Mostrar(PS)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub MaterialesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaterialesToolStripMenuItem.Click
        MostrarMaterial()
    End Sub



    ''' <summary>
    ''' Refreshes P_Fyd only when the material editor returns OK, and then returns True. Cancel or
    ''' an error leave the box unchanged and return the default False.
    ''' </summary>
    Private Function MostrarMaterialAcero() As Boolean
        Try

            If Material.MostrarPantallaEditar = DialogResult.OK Then
                P_Fyd.Text = CType(Material.AceroPasivo, Acero).Fyd_Nmm2(TipoSituacionDelCombo(CoSituacion))
                Return True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Unlike MostrarMaterialAcero, this recomputes P_Fyd whatever the editor returns. It does not
    ''' refill the bar table, so the capacity column keeps the old Fyd until the next refill.
    ''' </summary>
    Private Function MostrarMaterial() As Boolean
        Try
            Material.MostrarPantallaEditar()
            P_Fyd.Text = CType(Material.AceroPasivo, Acero).Fyd_Nmm2(TipoSituacionDelCombo(CoSituacion))
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Function

    Private Sub SolapesYAnclajesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolapesYAnclajesToolStripMenuItem.Click
        Try
            Dim F As New FSolapesAnclajes
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ArmaduraMínimaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArmaduraMínimaToolStripMenuItem.Click, BArmaduraMinima.Click
        Try
            Dim m As New JaldaFen.FArmaduraMinima
            Dim Mat As New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
            m.EHE_Mat = Mat
            m.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub AyudaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaToolStripMenuItem.Click
        Try
            ' The help file path is quoted so that a startup folder with spaces still works. Wait
            ' is False, so the call returns without waiting for the viewer.
            Shell("winhlp32 """ & Application.StartupPath & "\RenlaVan.hlp""", AppWinStyle.NormalFocus, False, -1)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub AcercaDeStrHormigónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeStrHormigónToolStripMenuItem.Click
        Try
            Dim F As New FAcercaDe
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub CoNRedondos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CoNRedondos.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Moving focus to LV and back raises CoNRedondos.Leave, which recomputes the table
                ' from the typed count. The text is then selected so the next number replaces it.
                LV.Focus()
                CoNRedondos.Focus()
                CoNRedondos.SelectAll()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Catches counts typed by hand, which do not raise SelectedIndexChanged until they match an
    ''' item.
    ''' </summary>
    Private Sub CoNRedondos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoNRedondos.Leave
        RellenaLvRedondosArmado()
    End Sub

    Private Sub CoNRedondos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoNRedondos.SelectedIndexChanged
        RellenaLvRedondosArmado()
    End Sub

    Private Sub P_Fyd_Click(sender As Object, e As EventArgs) Handles P_Fyd.Click
        ' The table is refilled after the editor closes so that the capacity column uses any new
        ' Fyd.
        MostrarMaterialAcero()
        RellenaLvRedondosArmado()
    End Sub

    Private Sub EHE08MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EHE08MenuItem.Click
        Try
            ' The PDF is looked for only in the program's own folder.
            Dim doc As String = My.Application.Info.DirectoryPath + "\EHE08.pdf"
            If System.IO.File.Exists(doc) Then
                MITEVEX.Sistema.EjecutarArchivo(doc, "", "", ProcessWindowStyle.Normal, "open", 0)
            Else
                MsgBox("No se ha encontrado el archivo" + vbNewLine + doc)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_ProyectoNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_ProyectoNuevo.Click, NuevoProyectoToolStripMenuItem.Click
        Try
            Dim F As New FProyecto
            ' _Proyecto is replaced only when the dialog returns OK; cancelling keeps the current
            ' project.
            If F.ShowDialog() = DialogResult.OK Then _Proyecto = F.z_Proyecto
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Proyecto actual: lo crea Nuevo proyecto, lo abre Abrir proyecto y lo edita Propiedades.
    ''' </summary>
    Private _Proyecto As RenlaVanProyecto

    Private Sub AbrirProyecto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirProyectoToolStripMenuItem.Click, ToolStripButton1.Click
        Try
            Dim P As New RenlaVanProyecto
            ' _Proyecto is replaced only if reading returns without an exception, so a failed open
            ' keeps the previous project.
            P.LeerArchivo()
            _Proyecto = P
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub PropiedadesProyecto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropiedadesToolStripMenuItem.Click, ToolStripButton2.Click
        Try
            Dim F As New FProyecto
            ' _Proyecto may still be Nothing here if no project has been created or opened yet.
            F.z_Proyecto = _Proyecto
            If F.ShowDialog() = DialogResult.OK Then _Proyecto = F.z_Proyecto
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BZapata_Click(sender As Object, e As EventArgs) Handles BZapata.Click
        Try
            ' Any exception from this list form is swallowed without a message.
            Dim Z As New FZapatasLista
            Z.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoSituacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSituacion.SelectedIndexChanged
        ' Fyd depends on the chosen design situation, so both the Fyd box and the capacities in
        ' the table are recomputed on every change.
        P_Fyd.Text = CType(Material.AceroPasivo, Acero).Fyd_Nmm2(TipoSituacionDelCombo(CoSituacion))
        RellenaLvRedondosArmado()
    End Sub

    Private Sub LInfoLicencia_Click(sender As Object, e As EventArgs) Handles LInfoLicencia.Click
        ' Runs the activation check again with True as the last argument. The label text set at
        ' load is not changed here.
        ComprobarActivacion(gl_Sesion, gl_Activacion, True, True)
    End Sub

    Private Sub BCortanteACI_Click(sender As Object, e As EventArgs) Handles BCortanteACI.Click
        Try
            Dim F As FCortanteAci
            F = New FCortanteAci
            F.ShowDialog()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BApoyos_Click(sender As Object, e As EventArgs) Handles BApoyos.Click
        Try
            Dim F As New FApoyos
            F.ShowDialog()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
