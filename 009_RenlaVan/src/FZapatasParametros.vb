' Edits the parameters of an EHE08.Zapatas set as a modal dialog. The caller assigns Z_Zap; Load
' copies its project data, minimum sizes, soil values, safety coefficients and material into the
' controls. PulsarAceptar, run by the toolbar button or F3, writes them back and closes with
' DialogResult.OK. The coefficient grid is built by RellenaTabla with a fixed row and column
' layout that PulsarAceptar reads back by index, so the two must change together. The allowable
' soil stress is shown in kg/cm2 and in MPa and kept in step by ColocaTensiones, while the CAD
' folder paths and the reinforcement steps text are also kept in My.Settings.
Imports MITEVEX
Imports SW.Util
Imports TallaVik
Public Class FZapatasParametros

    ''' <summary>
    ''' The caller must set this before the form is shown. Every handler reads or writes it
    ''' directly, and Load closes the form at once when it is Nothing.
    ''' </summary>
    Public Z_Zap As EHE08.Zapatas

    ''' <summary>
    ''' F3 does the same as the accept button. Any exception here is swallowed without a message.
    ''' </summary>
    Private Sub FZapatasParametros_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Re-entrancy flag for ColocaTensiones. Writing one stress box raises TextChanged on the other
    ''' box, which calls back in. While the flag is True that nested call returns at once, so the
    ''' box the user is typing in is never overwritten by a rounded reconversion.
    ''' </summary>
    Dim _AQui As Boolean
    ''' <summary>
    ''' Converts whichever stress box raised the event into the other unit and writes the formatted
    ''' result there. It returns True even when it skips because of the flag, and only reaches False
    ''' implicitly after an error.
    ''' </summary>
    Private Function ColocaTensiones(ByVal sender As TextBox) As Boolean
        Try
            If _AQui = True Then Return True
            _AQui = True

            Dim Tension_kgcm2 As Double
            Dim Tension_MPa As Double

            If sender Is Me.TTensionAdmisible Then
                'Conversión kg/cm2 a MPa
                Tension_kgcm2 = sender.Text.A_Double(False)
                ' Example: 2 kg/cm2 gives 2 * 0.098 = 0.196 MPa, which "0.00##" shows as "0.196".
                ' The format keeps at least two decimals and at most four.
                Tension_MPa = Tension_kgcm2 * 0.098
                Me.TTensionAdmisible_MPa.Text = Format(Tension_MPa, "0.00##")
            ElseIf sender Is Me.TTensionAdmisible_MPa Then
                'Conversión MPa a kg/cm2
                Tension_MPa = sender.Text.A_Double(False)
                ' Example: 0.2 MPa gives 0.2 / 0.098 = 2.0408163... kg/cm2, shown as "2.0408".
                ' Converting that back would not give exactly 0.2, which is why the flag must stop
                ' the round trip.
                Tension_kgcm2 = Tension_MPa / 0.098
                Me.TTensionAdmisible.Text = Format(Tension_kgcm2, "0.00##")
            End If

            Return True
        Catch ex As Exception
            ' Parsing or formatting failures are reported, and the other box keeps its previous
            ' text.
            MostrarError(ex, "")
        Finally
            ' The flag is reset even after an exception; otherwise every later conversion would
            ' return early and the two boxes would stop following each other.
            _AQui = False
        End Try

    End Function

    Private Sub FZapatasParametros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Inserta carpetas por defecto
            MITEVEX.Form.__Eventos.ColocarEventosSeleccionarF12(TCarpetaPlanillas)
            MITEVEX.Form.__Eventos.ColocarEventosSeleccionarF12(TCarpetaPlantillas)
            ' Reading the stored folder paths has its own Try, so a settings failure leaves both
            ' boxes unchanged and the rest of the load still runs.
            Try
                TCarpetaPlanillas.Text = My.Settings.ZapatasRutaPlanillas
                TCarpetaPlantillas.Text = My.Settings.ZapatasRutaPlantillas
            Catch ex As Exception
            End Try

            If Z_Zap Is Nothing Then
                MsgBox("Error: Falta definir el conjunto de zapatas")
                ' Exit Sub is needed after Close, because the remaining lines would dereference
                ' the missing object.
                Me.Close()
                Exit Sub
            Else
                ' A missing material is replaced by reinforced concrete in kN and m under EHE08.
                ' The material buttons and PonMaterial_K that follow therefore always get an
                ' object.
                If Z_Zap.EHE_Mat Is Nothing Then Z_Zap.EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.EHE08)
            End If

            'Proyecto
            TProyectoCodigo.Text = Z_Zap.ProyectoCodigo
            TProyectoNombre.Text = Z_Zap.ProyectoNombre
            TProyectoSituacion.Text = Z_Zap.ProyectoSituacion
            TProyectoFecha.Text = Z_Zap.ProyectoFecha
            TProyectoAutor.Text = Z_Zap.ProyectoAutor

            'Pasos de armado
            Me.TArmadoPasos.Text = Z_Zap.ArmadoPasos

            'Materiales
            ModFunciones.PonMaterial_K(Z_Zap.EHE_Mat, Me.BHormigon, Me.BAcero, Me.LFck, Me.LFyk)

            'Coeficientes
            RellenaTabla()

            'Dimensiones mínimas
            Me.TAnchoMin.Text = Z_Zap.AnchoMin_m.ToString
            Me.TLargoMin.Text = Z_Zap.LargoMin_m.ToString
            Me.TCantoMin.Text = Z_Zap.CantoMin_m.ToString
            Me.TLargoCanto.Text = Z_Zap.LargoCanto.ToString

            'Terreno
            Me.TTensionAdmisible.Text = Z_Zap.TensionAdm_kg_cm2.ToString
            ' Assigning the kg/cm2 box just above raises its TextChanged, so ColocaTensiones fills
            ' the MPa box; the MPa value needs no separate load.
            Me.TKa.Text = Z_Zap.Kah.ToString
            Me.TCoefRozamiento.Text = Z_Zap.CoefRozamiento.ToString
            Me.TDensidadTerreno.Text = Z_Zap.DensidadTerreno_kN_m3.ToString

            'Otros
            Me.TEspesorSolera.Text = Z_Zap.EspesorSolera_m.ToString
            Me.TEspesorTierras.Text = Z_Zap.EspesorTierras_m.ToString

        Catch ex As Exception
            ' Any failure part-way through leaves the controls after that point empty or at their
            ' designer values, and the form stays open.
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both material buttons. The material is edited on the object held by Z_Zap, then
    ''' both buttons and the fck/fyk labels are refreshed from it.
    ''' </summary>
    Private Sub BHormigon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BHormigon.Click, BAcero.Click
        Try
            Z_Zap.EHE_Mat.MostrarPantallaEditar()
            ModFunciones.PonMaterial_K(Z_Zap.EHE_Mat, Me.BHormigon, Me.BAcero, Me.LFck, Me.LFyk)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the coefficient grid from scratch. It uses four columns (label, description,
    ''' permanent/transient value, accidental/seismic value) and five rows, one per coefficient pair
    ''' read from Z_Zap.
    ''' </summary>
    Private Function RellenaTabla() As Boolean
        Try
            With StrGrCoef.StrGr
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                StrGrCoef.StrGr.Ordenacion = DataGridViewColumnSortMode.NotSortable

                ' Clearing first lets the layout be rebuilt without doubling the columns.
                .Columns.Clear()
                .Columns.Add("Tipo", "Tipo")
                .Columns.Add("Coeficiente", "Coeficiente")
                .Columns.Add("Perm./trans.", "Perm./trans.")
                .Columns.Add("Accid./sismo", "Accid./sismo")

                ' The first two columns are read-only labels on a yellow background; only columns
                ' 2 and 3 hold values the user edits.
                With .Columns(0)
                    .ReadOnly = True
                    .DefaultCellStyle.BackColor = Color.LightYellow
                    .Width = 100
                End With

                With .Columns(1)
                    .ReadOnly = True
                    .DefaultCellStyle.BackColor = Color.LightYellow
                    .Width = 200
                End With

                With .Columns(2)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Width = 120
                End With

                With .Columns(3)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Width = 120
                End With

                Dim Fila As New DataGridViewRow
                ' Five empty rows are added, then filled through Item(column, row). For example,
                ' Item(2, 0) is the permanent/transient value of the first overturning row.
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()

                ' Row order is 0 overturning destabilising, 1 overturning stabilising, 2 sliding
                ' unfavourable, 3 sliding favourable, 4 reinforcement. PulsarAceptar reads the
                ' same indices, so reordering here needs the same change there.
                .Item(0, 0).Value = "Vuelco"
                .Item(1, 0).Value = "May.acciones.desestabilizadoras"
                .Item(2, 0).Value = Z_Zap.CoefVuelcoMay
                .Item(3, 0).Value = Z_Zap.CoefVuelcoMayS

                .Item(0, 1).Value = "Vuelco"
                .Item(1, 1).Value = "Min.acciones.estabilizadoras Z,S,T"
                .Item(2, 1).Value = Z_Zap.CoefVuelcoMin
                .Item(3, 1).Value = Z_Zap.CoefVuelcoMinS

                .Item(0, 2).Value = "Deslizamiento"
                .Item(1, 2).Value = "May.acciones.desfavorables"
                .Item(2, 2).Value = Z_Zap.CoefDeslizaMay
                .Item(3, 2).Value = Z_Zap.CoefDeslizaMayS

                .Item(0, 3).Value = "Deslizamiento"
                .Item(1, 3).Value = "Min.acciones.favorables"
                .Item(2, 3).Value = Z_Zap.CoefDeslizaMin
                .Item(3, 3).Value = Z_Zap.CoefDeslizaMinS

                .Item(0, 4).Value = "Armado"
                .Item(1, 4).Value = "May.acciones"
                .Item(2, 4).Value = Z_Zap.CoefArmadoMay
                .Item(3, 4).Value = Z_Zap.CoefArmadoMayS

            End With

        Catch ex As Exception
            ' Errors while filling the grid are reported, and the rest of Load still continues.
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        ' Values are copied into Z_Zap in order, with no validation pass first. If one conversion
        ' throws, the fields already assigned keep their new values, the error is shown and the
        ' dialog stays open.
        Try
            'Proyecto
            Z_Zap.ProyectoCodigo = TProyectoCodigo.Text
            Z_Zap.ProyectoNombre = TProyectoNombre.Text
            Z_Zap.ProyectoSituacion = TProyectoSituacion.Text
            Z_Zap.ProyectoFecha = TProyectoFecha.Text
            Z_Zap.ProyectoAutor = TProyectoAutor.Text

            'Zapatas
            Z_Zap.AnchoMin_m = Me.TAnchoMin.Text.A_Double(False)
            ' Text is turned into numbers with the same A_Double(False) call used for the stress
            ' conversion.
            Z_Zap.LargoMin_m = Me.TLargoMin.Text.A_Double(False)
            Z_Zap.CantoMin_m = Me.TCantoMin.Text.A_Double(False)
            Z_Zap.LargoCanto = Me.TLargoCanto.Text.A_Double(False)
            Z_Zap.ArmadoPasos = Me.TArmadoPasos.Text

            'Coeficientes
            Z_Zap.CoefVuelcoMay = StrGrCoef.StrGr.ValorD(2, 0)
            ' ValorD(column, row) mirrors the RellenaTabla layout: column 2 holds the
            ' permanent/transient coefficient and column 3 the accidental/seismic one, for rows 0
            ' to 4.
            Z_Zap.CoefVuelcoMayS = StrGrCoef.StrGr.ValorD(3, 0)

            Z_Zap.CoefVuelcoMin = StrGrCoef.StrGr.ValorD(2, 1)
            Z_Zap.CoefVuelcoMinS = StrGrCoef.StrGr.ValorD(3, 1)

            Z_Zap.CoefDeslizaMay = StrGrCoef.StrGr.ValorD(2, 2)
            Z_Zap.CoefDeslizaMayS = StrGrCoef.StrGr.ValorD(3, 2)

            Z_Zap.CoefDeslizaMin = StrGrCoef.StrGr.ValorD(2, 3)
            Z_Zap.CoefDeslizaMinS = StrGrCoef.StrGr.ValorD(3, 3)

            Z_Zap.CoefArmadoMay = StrGrCoef.StrGr.ValorD(2, 4)
            Z_Zap.CoefArmadoMayS = StrGrCoef.StrGr.ValorD(3, 4)

            'Terreno
            Z_Zap.TensionAdm_kg_cm2 = Me.TTensionAdmisible.Text.A_Double(False)
            ' Only the kg/cm2 box is stored. A value typed into the MPa box reaches Z_Zap only
            ' through its conversion into this box.
            Z_Zap.Kah = Me.TKa.Text.A_Double(False)
            Z_Zap.CoefRozamiento = Me.TCoefRozamiento.Text.A_Double(False)
            Z_Zap.DensidadTerreno_kN_m3 = Me.TDensidadTerreno.Text.A_Double(False)

            'Otros
            Z_Zap.EspesorSolera_m = Me.TEspesorSolera.Text.A_Double(False)
            Z_Zap.EspesorTierras_m = Me.TEspesorTierras.Text.A_Double(False)

            'Rutas CAD
            My.Settings.ZapatasRutaPlanillas = TCarpetaPlanillas.Text
            ' The two CAD folder paths are stored only in the application settings, not in Z_Zap,
            ' so they are shared across every zapata set.
            My.Settings.ZapatasRutaPlantillas = TCarpetaPlantillas.Text

            ' The steps text is stored both in Z_Zap and in the settings, while Load fills the box
            ' from Z_Zap only.
            My.Settings.ZapatasArmadoPasos = TArmadoPasos.Text

            ' DialogResult OK tells the caller the accept path completed; it is reached only when
            ' every assignment above succeeded.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' None of the text or grid values reach Z_Zap on this path, since only PulsarAceptar writes
    ''' them.
    ''' </summary>
    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BCarpetaPlantillas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCarpetaPlantillas.Click
        Try
            Dim DDlg As New FolderBrowserDialog
            ' The path box changes only when the folder dialog returns OK; cancelling keeps the
            ' current text.
            If DDlg.ShowDialog = DialogResult.OK Then
                TCarpetaPlantillas.Text = DDlg.SelectedPath
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Same pattern as the templates folder button, for the schedules folder.
    ''' </summary>
    Private Sub BCarpetaPlanillas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCarpetaPlanillas.Click
        Try
            Dim DDlg As New FolderBrowserDialog
            If DDlg.ShowDialog = DialogResult.OK Then
                TCarpetaPlanillas.Text = DDlg.SelectedPath
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows a read-only list of the DXF template file names and the naming rules for the square,
    ''' U, V and combined variants. The list is plain text and nothing in this form checks it
    ''' against the chosen folder.
    ''' </summary>
    Private Sub BNombresPlantillas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BNombresPlantillas.Click
        Try
            Dim FMen As New FListaMensajes
            FMen.NuevaLinea("Nombres de las plantillas: (Para zapatas rectangulares, reemplazar 'Cuadrada' por 'Rectangular')", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("  Zapatas cuadradas con un pilar centrado:", False)
            FMen.NuevaLinea("  ----------------------------------------", False)
            FMen.NuevaLinea("· CuadradaCentradaEmpotrada.dxf", False)
            FMen.NuevaLinea("· CuadradaCentradaCaliz.dxf", False)
            FMen.NuevaLinea("· CuadradaCentradaCalizExterior.dxf", False)
            FMen.NuevaLinea("· CuadradaCentradaVainas.dxf", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("  Zapatas cuadradas con un pilar desplazado en la dirección U:", False)
            FMen.NuevaLinea("  ------------------------------------------------------------", False)
            FMen.NuevaLinea("· CuadradaUEmpotrada.dxf", False)
            FMen.NuevaLinea("· CuadradaUCaliz.dxf", False)
            FMen.NuevaLinea("· CuadradaUCalizExterior.dxf", False)
            FMen.NuevaLinea("· CuadradaUVainas.dxf", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("  (Para pilares desplazados en la dirección 'V', reemplazar 'U' por 'V')", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("  Zapatas cuadradas con un pilar desplazado en la dirección U y V:", False)
            FMen.NuevaLinea("  ----------------------------------------------------------------", False)
            FMen.NuevaLinea("· CuadradaEmpotrada.dxf", False)
            FMen.NuevaLinea("· CuadradaCaliz.dxf", False)
            FMen.NuevaLinea("· CuadradaCalizExterior.dxf", False)
            FMen.NuevaLinea("· CuadradaVainas.dxf", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea(" ****  Al nombre de la zapata se le añade PU si la dimensión del pilar U es mayor que la V", False)
            FMen.NuevaLinea(" ****  Al nombre de la zapata se le añade PV si la dimensión del pilar V es mayor que la U", False)

            FMen.ShowDialog()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BVariables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVariables.Click
        Try
            Dim FMen As New FListaMensajes
            FMen.NuevaLinea("Nombres de las variables de las plantillas:", False)
            FMen.NuevaLinea("-------------------------------------------", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$ProyectoCodigo$      Código del proyecto", False)
            FMen.NuevaLinea("$$ProyectoNombre$      Nombre del proyecto", False)
            FMen.NuevaLinea("$$ProyectoSituacion$   Situación del proyecto", False)
            FMen.NuevaLinea("$$ProyectoFecha$       Fecha del proyecto", False)
            FMen.NuevaLinea("$$ProyectoAutor$       Autor del proyecto", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$Hormigon$            Denominación del hormigón", False)
            FMen.NuevaLinea("$$fck$                 fck (N/mm2)", False)
            FMen.NuevaLinea("$$fcd$                 fcd (N/mm2)", False)
            FMen.NuevaLinea("$$fcd_Acc$             fcd (N/mm2) sit. accidental", False)
            FMen.NuevaLinea("$$Acero$               Denominación del acero", False)
            FMen.NuevaLinea("$$fyk$                 fyk (N/mm2)", False)
            FMen.NuevaLinea("$$fyd$                 fyd (N/mm2)", False)
            FMen.NuevaLinea("$$fyd_Acc$             fyd (N/mm2) sit. accidental", False)
            FMen.NuevaLinea("$$GammaC$              Coeficiente minoración hormigón", False)
            FMen.NuevaLinea("$$GammaS$              Coeficiente minoración acero", False)
            FMen.NuevaLinea("$$GammaC_Acc$          Coeficiente minoración hormigón sit. accidental", False)
            FMen.NuevaLinea("$$GammaS_Acc$          Coeficiente minoración acero sit. accidental", False)
            FMen.NuevaLinea("$$GammaF$              Coeficiente mayoración acciones armado", False)
            FMen.NuevaLinea("$$Control$             Control de ejecución (Normal/Intenso)", False)
            FMen.NuevaLinea("$$RecMinimo_mm$        Recubrimiento mínimo (mm)", False)
            FMen.NuevaLinea("$$RecNominal_mm$       Recubrimiento nominal (mm)", False)
            FMen.NuevaLinea("$$AmbClaseGeneral$     Ambiente: Clase general", False)
            FMen.NuevaLinea("$$AmbClaseEspecifica$  Ambiente: Clase específica", False)
            FMen.NuevaLinea("$$Consistencia$        Consistencia", False)
            FMen.NuevaLinea("$$TMArido$             Tamaño máximo del árido", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$Nombre$       Nombre de la zapata", False)
            FMen.NuevaLinea("$$TipoConexion$ Tipo de conexión de la zapata", False)
            FMen.NuevaLinea("$$Largo$        Longitud de zapata cm (dirección U) ($$Largo_m$)", False)
            FMen.NuevaLinea("$$Ancho$        Ancho de zapata cm (dirección V)    ($$Ancho_m$)", False)
            FMen.NuevaLinea("$$Canto$        Canto de la zapata cm               ($$Canto_m$)", False)
            FMen.NuevaLinea("$$CantoUtil$    Canto útil de la zapata cm          ($$CantoUtil_m$)", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$U1$           Coordenada U del vértice 1 cm       ($$U1_m$)", False)
            FMen.NuevaLinea("$$V1$           Coordenada V del vértice 1 cm       ($$V1_m$)", False)
            FMen.NuevaLinea("$$U2$           Coordenada U del vértice 2 cm       ($$U2_m$)", False)
            FMen.NuevaLinea("$$V2$           Coordenada V del vértice 2 cm       ($$V2_m$)", False)
            FMen.NuevaLinea("$$U3$           Coordenada U del vértice 3 cm       ($$U3_m$)", False)
            FMen.NuevaLinea("$$V3$           Coordenada V del vértice 3 cm       ($$V3_m$)", False)
            FMen.NuevaLinea("$$U4$           Coordenada U del vértice 4 cm       ($$U4_m$)", False)
            FMen.NuevaLinea("$$V4$           Coordenada V del vértice 4 cm       ($$V4_m$)", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$Pilar$        Nombre de pilar (Largo X Ancho) cm", False)
            FMen.NuevaLinea("$$NombrePilar$  Nombre de pilar", False)
            FMen.NuevaLinea("$$LPilar$       Longitud de pilar (dirección U) cm  ($$LPilar_m$)", False)
            FMen.NuevaLinea("$$APilar$       Ancho de pilar (dirección V) cm     ($$APilar_m$)", False)
            FMen.NuevaLinea("$$UPilar$       Coordenada U centro de pilar cm     ($$UPilar_m$)", False)
            FMen.NuevaLinea("$$VPilar$       Coordenada V centro de pilar cm     ($$VPilar_m$)", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$HCaliz$       Profundidad de cáliz cm             ($$HCaliz_m$)", False)
            FMen.NuevaLinea("$$LCaliz$       Longitud de cáliz (dirección U) = LPilar+20 cm  ($$LCaliz_m$)", False)
            FMen.NuevaLinea("$$ACaliz$       Longitud de cáliz (dirección V) = APilar+20 cm  ($$ACaliz_m$)", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$L1$           Longitud entre borde pilar y borde izquierdo de zapata cm ($$L1_m$)", False)
            FMen.NuevaLinea("$$L2$           Longitud entre borde pilar y borde derecho de zapata cm   ($$L2_m$)", False)
            FMen.NuevaLinea("$$A1$           Longitud entre borde pilar y borde superior de zapata cm  ($$A1_m$)", False)
            FMen.NuevaLinea("$$A2$           Longitud entre borde pilar y borde inferior de zapata cm  ($$A2_m$)", False)
            FMen.NuevaLinea("$$L1C$          Longitud entre borde cáliz y borde izquierdo de zapata cm ($$L1C_m$)", False)
            FMen.NuevaLinea("$$L2C$          Longitud entre borde cáliz y borde derecho de zapata cm   ($$L2C_m$)", False)
            FMen.NuevaLinea("$$A1C$          Longitud entre borde cáliz y borde superior de zapata cm  ($$A1C_m$)", False)
            FMen.NuevaLinea("$$A2C$          Longitud entre borde cáliz y borde inferior de zapata cm  ($$A2C_m$)", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$MallaInf$     Malla inferior: #5Ø16pml", False)
            FMen.NuevaLinea("$$MallaSup$     Malla superior: #5Ø16pml", False)
            FMen.NuevaLinea("$$MallaInfN$    Malla inferior: #Ø16a20", False)
            FMen.NuevaLinea("$$MallaSupN$    Malla superior: #Ø16a20", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$CercosCalizSup$   Cercos superiores en cáliz", False)
            FMen.NuevaLinea("$$CercosCalizInf$   Cercos inferiores en cáliz", False)
            FMen.NuevaLinea("$$CalizArmVert$     Armadura vertical de cáliz", False)
            FMen.NuevaLinea("$$CalizArmInf$      Armadura inferior de cáliz", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("$$TAdm$         Tensión admisible N/mm²  ($$TAdm_MPa$) ($$TAdm_kgcm2$)", False)
            FMen.NuevaLinea("", False)
            FMen.NuevaLinea("Fórmulas:", False)
            FMen.NuevaLinea("---------", False)
            FMen.NuevaLinea("@@Opera:operación@              Ejemplo: Superficie=@@Opera:$$Largo$*$$Ancho$@cm²", False)
            FMen.NuevaLinea("@@Calcula:Decimales:Operacion@  Ejemplo: Superficie=@@Calcula:1:$$Largo$*$$Ancho$@cm²", False)
            FMen.NuevaLinea("@@Calcula:Fformato:Operacion@   Ejemplo: Superficie=@@Calcula:F0.0#:$$Largo$*$$Ancho$@cm²", False)

            FMen.ShowDialog()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both stress boxes; the sender tells ColocaTensiones which direction to
    ''' convert.
    ''' </summary>
    Private Sub TTensionAdmisible_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTensionAdmisible.TextChanged, TTensionAdmisible_MPa.TextChanged
        ColocaTensiones(sender)
    End Sub
    Private Sub BKa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BKa.Click
        Try
            ' Calculadora del coeficiente de empuje activo; su valor pasa a Kah.
            Dim F As New FKa
            F.ShowDialog()
            ' Only a positive result replaces the text; zero or a negative value leaves the
            ' current Ka as it was.
            If F.Ka > 0 Then TKa.Text = Format(F.Ka, "")
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its value has been read.
            F.Dispose()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class
