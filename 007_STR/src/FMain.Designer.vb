Partial Class FMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.MenuNuevo = New System.Windows.Forms.ToolStripButton()
        Me.MenuAbrir = New System.Windows.Forms.ToolStripButton()
        Me.MenuGrabar = New System.Windows.Forms.ToolStripButton()
        Me.SEP_Archivo = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuImprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.SEP_Impresora = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_ZoomVentana = New System.Windows.Forms.ToolStripButton()
        Me.TS_ZoomTodo = New System.Windows.Forms.ToolStripButton()
        Me.TS_ZoomAnterior = New System.Windows.Forms.ToolStripButton()
        Me.TS_ZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.TS_ZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.TS_DesplazarVentana = New System.Windows.Forms.ToolStripButton()
        Me.SEP_Zoom = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_DibujoOpciones = New System.Windows.Forms.ToolStripButton()
        Me.TS_Redibujar = New System.Windows.Forms.ToolStripButton()
        Me.SEP_Dibujo = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Seleccionar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeleccionarTodo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_AnularSeleccion = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeleccionarMenu = New System.Windows.Forms.ToolStripSplitButton()
        Me.SEP_Seleccion = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Grupos = New System.Windows.Forms.ToolStripButton()
        Me.SEP_Grupos = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Vistas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_3D = New System.Windows.Forms.ToolStripButton()
        Me.TSB_PantallaCompleta = New System.Windows.Forms.ToolStripButton()
        Me.SEP_Vistas = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_CX = New System.Windows.Forms.ToolStripLabel()
        Me.TST_CX = New System.Windows.Forms.ToolStripTextBox()
        Me.TSL_CY = New System.Windows.Forms.ToolStripLabel()
        Me.TST_CY = New System.Windows.Forms.ToolStripTextBox()
        Me.TSL_CZ = New System.Windows.Forms.ToolStripLabel()
        Me.TST_CZ = New System.Windows.Forms.ToolStripTextBox()
        Me.SEP_Coordenadas = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Plano = New System.Windows.Forms.ToolStripLabel()
        Me.TSC_Plano = New System.Windows.Forms.ToolStripComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoNuevoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoAbrirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoGrabarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoGrabarComoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparadorCerrar = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivoCerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparadorConfiguracion = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivoConfiguracionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivoEditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivoUltimo1MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoUltimo2MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoUltimo3MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoUltimo4MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoUltimo5MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivoSalirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneraciónAutomáticaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.PropiedadesDeSeccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropiedadesDeMaterialesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ParametrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosNudosCoordenadasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesplazarSelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlinearNudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.FijarSeparacionEntreNudosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenumerarNudosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntercambiarNumeracionEntreDosNudosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarrasDefMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarMaterialYSeccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarAnchoTributarioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarTipoElementoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarCoefReduccionDeRigidezMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarGiroEjeXLocalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarrasGiroEnValorAbsolutoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarrasIncrementoDeGiroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarRotulasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarrasAsignarNombreSelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarrasAsignarNombreEjesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.DividirBarrasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnirBarrasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.BarrasIntercambiarNumeroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenumerarBarrasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApoyosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosCargasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadosDeCargaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CargasEnNudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargasEnBarrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.CargasDebidasAPretensadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarCargasDePesoPropioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarCargaMovilMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiarCargasNudoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarCargasBarraSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.CargasCambiarDeEstadoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargaMultiplicarCoefMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZapatasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZapatasParametrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarZapatasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaZapatasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZapatasSeleccionadasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelZapatasAsignarTipoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NombrarZapatasSegunEjesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarZapatasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarSelGraficamenteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarSelNumericamenteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarNudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarNudosSeleccionadosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarNudosPorNumeroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarNudosGraficamenteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarBarrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarBarrasPorNumeroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarBarrasSeleccionadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarApoyosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarHipotesisActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarCargasSelEstadoActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelNudoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelNumBarraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelGrupoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelPorSeccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelPorMaterialMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelPlanoXYMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelPlanoXZMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelPlanoYZMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelBarrasConValoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelBarrasPorNombreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelTodoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularSelNudosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularSelBarrasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularSelGrupoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularSelTodoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpcionesEscalaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomVentanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomTodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomAnteriorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomAumentarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomReducirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesDesplazarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefinirMallaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_EjesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.GruposMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoGrupoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarGruposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.VistasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarVistaActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecuperarVistaGuardadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.PuntoDeVistaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistasPredefinidasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPlantaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaAlzadoXZMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaAlzadoYZMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.VistaIsometricaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaAxonometricaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaCaballera455MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaCaballera451MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaCaballera305MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaCaballera301MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcularMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculoElasticoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculoPDeltaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculoLineasInfluenciaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferenciasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DibujarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedibujarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesDibujoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GuardarDibujoComoMapaDeBitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarDibujoActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirTextosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirGraficosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarResultadosArchivoSeparador = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarResultadosAArchivoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarEsfuerzosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarReaccionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultadosMatricialSeparador = New System.Windows.Forms.ToolStripSeparator()
        Me.ResultadosMatricialMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DimensionarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HormigonMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElementosFlexionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoportesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DimZapatasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenlaVanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AceroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculadoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentanaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReglaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.MostrarPanelIzquierdoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarAyudaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_Licencia = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Activar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.WebStrMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeSTRMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LInfo1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LInfo2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSPB = New System.Windows.Forms.ToolStripProgressBar()
        Me.TS2 = New System.Windows.Forms.ToolStrip()
        Me.TSL_NombreProyecto = New System.Windows.Forms.ToolStripLabel()
        Me.SEP_Proyecto = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Hipotesis = New System.Windows.Forms.ToolStripLabel()
        Me.CoHipotesisTipo = New System.Windows.Forms.ToolStripComboBox()
        Me.TSL_NumHipotesis = New System.Windows.Forms.ToolStripLabel()
        Me.CoHipotesisNumero = New System.Windows.Forms.ToolStripComboBox()
        Me.BHipotesisPropiedades = New System.Windows.Forms.ToolStripButton()
        Me.SeparadorInfo = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Info = New System.Windows.Forms.ToolStripLabel()
        Me.SeparadorInfoNudo = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_InfoNudo = New System.Windows.Forms.ToolStripLabel()
        Me.SeparadorInfoBarra = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_InfoBarra = New System.Windows.Forms.ToolStripLabel()
        Me.SplitPanelIzda = New System.Windows.Forms.SplitContainer()
        Me.TS_Barras = New System.Windows.Forms.ToolStrip()
        Me.TSL_BarrasSeccion = New System.Windows.Forms.ToolStripLabel()
        Me.TSC_Seccion = New System.Windows.Forms.ToolStripComboBox()
        Me.TSL_SeccionNombre = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_BarrasMaterial = New System.Windows.Forms.ToolStripLabel()
        Me.TSC_Material = New System.Windows.Forms.ToolStripComboBox()
        Me.TSL_MaterialNombre = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Rotulas = New System.Windows.Forms.ToolStripButton()
        Me.TS_Apoyos = New System.Windows.Forms.ToolStrip()
        Me.TSB_ApoyoFijo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ApoyoHorizontal = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ApoyoVertical = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ApoyoEmpotramiento = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ApoyoEmpZLibre = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ApoyoEmpXYLibre = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_MuelleGiro = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MuelleVertical = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MuelleHorizontal = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ApGiroYImpuesto = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ApDespZImpuesto = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ApDespXImpuesto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ApoyoGeneral = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ApoyarSeleccion = New System.Windows.Forms.ToolStripButton()
        Me.TS_Nudos = New System.Windows.Forms.ToolStrip()
        Me.TSB_NudosDefinirMalla = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MallaMostrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MallaAlinear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_NudosDefinirEjes = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EjesMostrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EjesAlinearNudos = New System.Windows.Forms.ToolStripButton()
        Me.TS_CargasNudos = New System.Windows.Forms.ToolStrip()
        Me.TSB_PX = New System.Windows.Forms.ToolStripButton()
        Me.TSB_PY = New System.Windows.Forms.ToolStripButton()
        Me.TSB_PZ = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MX = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MY = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MZ = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CargarSelNudos = New System.Windows.Forms.ToolStripButton()
        Me.TS_Cargas = New System.Windows.Forms.ToolStrip()
        Me.TSB_Estados = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CargasNudos = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CargasBarras = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ArchivoEsfuerzos = New System.Windows.Forms.ToolStripButton()
        Me.TSB_PesoPropio = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Pretensado = New System.Windows.Forms.ToolStripButton()
        Me.PanelIzdaSup = New System.Windows.Forms.Panel()
        Me.LTituloPanel = New System.Windows.Forms.Label()
        Me.BPanelIzqCerrar = New System.Windows.Forms.Button()
        Me.BFinalizar = New System.Windows.Forms.Button()
        Me.BCalcular = New System.Windows.Forms.Button()
        Me.BMateriales = New System.Windows.Forms.Button()
        Me.BSecciones = New System.Windows.Forms.Button()
        Me.BP_Cargas = New System.Windows.Forms.Button()
        Me.BP_Apoyos = New System.Windows.Forms.Button()
        Me.BP_Barras = New System.Windows.Forms.Button()
        Me.BP_Nudos = New System.Windows.Forms.Button()
        Me.RaP_Nudos = New System.Windows.Forms.RadioButton()
        Me.RaP_Barras = New System.Windows.Forms.RadioButton()
        Me.RaP_Cargas = New System.Windows.Forms.RadioButton()
        Me.RaP_Apoyos = New System.Windows.Forms.RadioButton()
        Me.P_Visu_Ley = New System.Windows.Forms.Panel()
        Me.p_env = New System.Windows.Forms.GroupBox()
        Me._O_MAXMIN_0 = New System.Windows.Forms.RadioButton()
        Me._O_MAXMIN_1 = New System.Windows.Forms.RadioButton()
        Me._O_MAXMIN_2 = New System.Windows.Forms.RadioButton()
        Me._f_fff_3 = New System.Windows.Forms.GroupBox()
        Me.T_UNA_B = New System.Windows.Forms.TextBox()
        Me._o_b_s_0 = New System.Windows.Forms.RadioButton()
        Me._o_b_s_1 = New System.Windows.Forms.RadioButton()
        Me._o_b_s_2 = New System.Windows.Forms.RadioButton()
        Me.p_val_punt = New System.Windows.Forms.GroupBox()
        Me.c_n_p = New System.Windows.Forms.ComboBox()
        Me.ChMinimos = New System.Windows.Forms.CheckBox()
        Me.ChMaximos = New System.Windows.Forms.CheckBox()
        Me.c_valores = New System.Windows.Forms.CheckBox()
        Me.B_tipos_esf = New System.Windows.Forms.Button()
        Me.BRedMomentos = New System.Windows.Forms.Button()
        Me.L_VISUAL = New System.Windows.Forms.GroupBox()
        Me.T_factor = New System.Windows.Forms.TextBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.TS_Resultados = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.T_1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.T_2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.LResultadoMaximo = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.LResultadoMinimo = New System.Windows.Forms.ToolStripLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NudoContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PropiedadesNudoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesplazarNudoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_CargasNudo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarNudoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarraContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PropiedadesBarraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DividirBarraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_CargasBarra = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarBarraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelScrollHorizontal = New System.Windows.Forms.Panel()
        Me.HS1 = New System.Windows.Forms.HScrollBar()
        Me.PanelScrollVertical = New System.Windows.Forms.Panel()
        Me.VS1 = New System.Windows.Forms.VScrollBar()
        Me.PanelReglaIzquierda = New System.Windows.Forms.Panel()
        Me.PictReglaV = New System.Windows.Forms.PictureBox()
        Me.PanelReglaSuperior = New System.Windows.Forms.Panel()
        Me.PictReglaH = New System.Windows.Forms.PictureBox()
        Me.PanelZoom = New System.Windows.Forms.Panel()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.TS1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TS2.SuspendLayout()
        CType(Me.SplitPanelIzda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanelIzda.Panel1.SuspendLayout()
        Me.SplitPanelIzda.Panel2.SuspendLayout()
        Me.SplitPanelIzda.SuspendLayout()
        Me.TS_Barras.SuspendLayout()
        Me.TS_Apoyos.SuspendLayout()
        Me.TS_Nudos.SuspendLayout()
        Me.TS_CargasNudos.SuspendLayout()
        Me.TS_Cargas.SuspendLayout()
        Me.PanelIzdaSup.SuspendLayout()
        Me.P_Visu_Ley.SuspendLayout()
        Me.p_env.SuspendLayout()
        Me._f_fff_3.SuspendLayout()
        Me.p_val_punt.SuspendLayout()
        Me.L_VISUAL.SuspendLayout()
        Me.TS_Resultados.SuspendLayout()
        Me.NudoContextMenu.SuspendLayout()
        Me.BarraContextMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelScrollHorizontal.SuspendLayout()
        Me.PanelScrollVertical.SuspendLayout()
        Me.PanelReglaIzquierda.SuspendLayout()
        CType(Me.PictReglaV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelReglaSuperior.SuspendLayout()
        CType(Me.PictReglaH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNuevo, Me.MenuAbrir, Me.MenuGrabar, Me.SEP_Archivo, Me.MenuImprimir, Me.SEP_Impresora, Me.TS_ZoomVentana, Me.TS_ZoomTodo, Me.TS_ZoomAnterior, Me.TS_ZoomMas, Me.TS_ZoomMenos, Me.TS_DesplazarVentana, Me.SEP_Zoom, Me.TS_DibujoOpciones, Me.TS_Redibujar, Me.SEP_Dibujo, Me.TS_Seleccionar, Me.TSB_SeleccionarTodo, Me.TSB_AnularSeleccion, Me.TSB_SeleccionarMenu, Me.SEP_Seleccion, Me.TSB_Grupos, Me.SEP_Grupos, Me.TSB_Vistas, Me.TSB_3D, Me.TSB_PantallaCompleta, Me.SEP_Vistas, Me.TSL_CX, Me.TST_CX, Me.TSL_CY, Me.TST_CY, Me.TSL_CZ, Me.TST_CZ, Me.SEP_Coordenadas, Me.TSL_Plano, Me.TSC_Plano})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(1016, 25)
        Me.TS1.TabIndex = 1
        Me.TS1.Text = "ToolStrip1"
        '
        'MenuNuevo
        '
        Me.MenuNuevo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuNuevo.Image = CType(resources.GetObject("MenuNuevo.Image"), System.Drawing.Image)
        Me.MenuNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuNuevo.Name = "MenuNuevo"
        Me.MenuNuevo.Size = New System.Drawing.Size(23, 22)
        Me.MenuNuevo.Text = "Nuevo archivo"
        '
        'MenuAbrir
        '
        Me.MenuAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuAbrir.Image = CType(resources.GetObject("MenuAbrir.Image"), System.Drawing.Image)
        Me.MenuAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuAbrir.Name = "MenuAbrir"
        Me.MenuAbrir.Size = New System.Drawing.Size(23, 22)
        Me.MenuAbrir.Text = "Abrir archivo"
        '
        'MenuGrabar
        '
        Me.MenuGrabar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuGrabar.Image = CType(resources.GetObject("MenuGrabar.Image"), System.Drawing.Image)
        Me.MenuGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuGrabar.Name = "MenuGrabar"
        Me.MenuGrabar.Size = New System.Drawing.Size(23, 22)
        Me.MenuGrabar.Text = "Grabar (F2)"
        '
        'SEP_Archivo
        '
        Me.SEP_Archivo.Name = "SEP_Archivo"
        Me.SEP_Archivo.Size = New System.Drawing.Size(6, 25)
        '
        'MenuImprimir
        '
        Me.MenuImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuImprimir.Image = My.Resources.Resources.PrintHS
        Me.MenuImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuImprimir.Name = "MenuImprimir"
        Me.MenuImprimir.Size = New System.Drawing.Size(32, 22)
        Me.MenuImprimir.Text = "Imprimir"
        '
        'SEP_Impresora
        '
        Me.SEP_Impresora.Name = "SEP_Impresora"
        Me.SEP_Impresora.Size = New System.Drawing.Size(6, 25)
        '
        'TS_ZoomVentana
        '
        Me.TS_ZoomVentana.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_ZoomVentana.Image = My.Resources.Resources.ZoomVentana
        Me.TS_ZoomVentana.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_ZoomVentana.Name = "TS_ZoomVentana"
        Me.TS_ZoomVentana.Size = New System.Drawing.Size(23, 22)
        Me.TS_ZoomVentana.Text = "Zoom ventana"
        '
        'TS_ZoomTodo
        '
        Me.TS_ZoomTodo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_ZoomTodo.Image = My.Resources.Resources.ZoomTodo
        Me.TS_ZoomTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_ZoomTodo.Name = "TS_ZoomTodo"
        Me.TS_ZoomTodo.Size = New System.Drawing.Size(23, 22)
        Me.TS_ZoomTodo.Text = "Zoom todo"
        '
        'TS_ZoomAnterior
        '
        Me.TS_ZoomAnterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_ZoomAnterior.Image = My.Resources.Resources.ZoomAnterior
        Me.TS_ZoomAnterior.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_ZoomAnterior.Name = "TS_ZoomAnterior"
        Me.TS_ZoomAnterior.Size = New System.Drawing.Size(23, 22)
        Me.TS_ZoomAnterior.Text = "Zoom anterior"
        '
        'TS_ZoomMas
        '
        Me.TS_ZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_ZoomMas.Image = My.Resources.Resources.ZoomMas
        Me.TS_ZoomMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_ZoomMas.Name = "TS_ZoomMas"
        Me.TS_ZoomMas.Size = New System.Drawing.Size(23, 22)
        Me.TS_ZoomMas.Text = "Ampliar zoom"
        '
        'TS_ZoomMenos
        '
        Me.TS_ZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_ZoomMenos.Image = My.Resources.Resources.ZoomMenos
        Me.TS_ZoomMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_ZoomMenos.Name = "TS_ZoomMenos"
        Me.TS_ZoomMenos.Size = New System.Drawing.Size(23, 22)
        Me.TS_ZoomMenos.Text = "Reducir zoom"
        '
        'TS_DesplazarVentana
        '
        Me.TS_DesplazarVentana.CheckOnClick = True
        Me.TS_DesplazarVentana.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_DesplazarVentana.Image = My.Resources.Resources.Desplazar
        Me.TS_DesplazarVentana.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_DesplazarVentana.Name = "TS_DesplazarVentana"
        Me.TS_DesplazarVentana.Size = New System.Drawing.Size(23, 22)
        Me.TS_DesplazarVentana.Text = "Desplazar ventana"
        '
        'SEP_Zoom
        '
        Me.SEP_Zoom.Name = "SEP_Zoom"
        Me.SEP_Zoom.Size = New System.Drawing.Size(6, 25)
        '
        'TS_DibujoOpciones
        '
        Me.TS_DibujoOpciones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_DibujoOpciones.Image = My.Resources.Resources.CheckBoxHS
        Me.TS_DibujoOpciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_DibujoOpciones.Name = "TS_DibujoOpciones"
        Me.TS_DibujoOpciones.Size = New System.Drawing.Size(23, 22)
        Me.TS_DibujoOpciones.Text = "Opciones de dibujo"
        '
        'TS_Redibujar
        '
        Me.TS_Redibujar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_Redibujar.Image = My.Resources.Resources.Dibujar
        Me.TS_Redibujar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Redibujar.Name = "TS_Redibujar"
        Me.TS_Redibujar.Size = New System.Drawing.Size(23, 22)
        Me.TS_Redibujar.Text = "Redibujar (F5)"
        '
        'SEP_Dibujo
        '
        Me.SEP_Dibujo.Name = "SEP_Dibujo"
        Me.SEP_Dibujo.Size = New System.Drawing.Size(6, 25)
        '
        'TS_Seleccionar
        '
        Me.TS_Seleccionar.Checked = True
        Me.TS_Seleccionar.CheckOnClick = True
        Me.TS_Seleccionar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TS_Seleccionar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_Seleccionar.Image = My.Resources.Resources.Seleccionar
        Me.TS_Seleccionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Seleccionar.Name = "TS_Seleccionar"
        Me.TS_Seleccionar.Size = New System.Drawing.Size(23, 22)
        Me.TS_Seleccionar.Text = "Activar/desactivar selección"
        '
        'TSB_SeleccionarTodo
        '
        Me.TSB_SeleccionarTodo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_SeleccionarTodo.Image = My.Resources.Resources.SeleccionarTodo
        Me.TSB_SeleccionarTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SeleccionarTodo.Name = "TSB_SeleccionarTodo"
        Me.TSB_SeleccionarTodo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_SeleccionarTodo.Text = "Seleccionar todo"
        '
        'TSB_AnularSeleccion
        '
        Me.TSB_AnularSeleccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_AnularSeleccion.Image = My.Resources.Resources.SeleccionAnular
        Me.TSB_AnularSeleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AnularSeleccion.Name = "TSB_AnularSeleccion"
        Me.TSB_AnularSeleccion.Size = New System.Drawing.Size(23, 22)
        Me.TSB_AnularSeleccion.Text = "Anular selección"
        '
        'TSB_SeleccionarMenu
        '
        Me.TSB_SeleccionarMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_SeleccionarMenu.Image = My.Resources.Resources.SeleccionarMenu
        Me.TSB_SeleccionarMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SeleccionarMenu.Name = "TSB_SeleccionarMenu"
        Me.TSB_SeleccionarMenu.Size = New System.Drawing.Size(32, 22)
        Me.TSB_SeleccionarMenu.Text = "Menú selección"
        '
        'SEP_Seleccion
        '
        Me.SEP_Seleccion.Name = "SEP_Seleccion"
        Me.SEP_Seleccion.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Grupos
        '
        Me.TSB_Grupos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Grupos.Image = My.Resources.Resources.ThumbnailViewHS
        Me.TSB_Grupos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grupos.Name = "TSB_Grupos"
        Me.TSB_Grupos.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Grupos.Text = "Grupos"
        '
        'SEP_Grupos
        '
        Me.SEP_Grupos.Name = "SEP_Grupos"
        Me.SEP_Grupos.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Vistas
        '
        Me.TSB_Vistas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Vistas.Image = My.Resources.Resources.camera
        Me.TSB_Vistas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Vistas.Name = "TSB_Vistas"
        Me.TSB_Vistas.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Vistas.Text = "Vistas"
        '
        'TSB_3D
        '
        Me.TSB_3D.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_3D.Image = CType(resources.GetObject("TSB_3D.Image"), System.Drawing.Image)
        Me.TSB_3D.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_3D.Name = "TSB_3D"
        Me.TSB_3D.Size = New System.Drawing.Size(25, 22)
        Me.TSB_3D.Text = "3D"
        Me.TSB_3D.ToolTipText = "Elegir vista 3D"
        '
        'TSB_PantallaCompleta
        '
        Me.TSB_PantallaCompleta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_PantallaCompleta.Image = My.Resources.Resources.FullScreen
        Me.TSB_PantallaCompleta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PantallaCompleta.Name = "TSB_PantallaCompleta"
        Me.TSB_PantallaCompleta.Size = New System.Drawing.Size(23, 22)
        Me.TSB_PantallaCompleta.Text = "Pantalla completa"
        '
        'SEP_Vistas
        '
        Me.SEP_Vistas.Name = "SEP_Vistas"
        Me.SEP_Vistas.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_CX
        '
        Me.TSL_CX.Name = "TSL_CX"
        Me.TSL_CX.Size = New System.Drawing.Size(22, 22)
        Me.TSL_CX.Text = "X="
        '
        'TST_CX
        '
        Me.TST_CX.Name = "TST_CX"
        Me.TST_CX.Size = New System.Drawing.Size(70, 25)
        '
        'TSL_CY
        '
        Me.TSL_CY.Name = "TSL_CY"
        Me.TSL_CY.Size = New System.Drawing.Size(22, 22)
        Me.TSL_CY.Text = "Y="
        '
        'TST_CY
        '
        Me.TST_CY.Name = "TST_CY"
        Me.TST_CY.Size = New System.Drawing.Size(70, 25)
        '
        'TSL_CZ
        '
        Me.TSL_CZ.Name = "TSL_CZ"
        Me.TSL_CZ.Size = New System.Drawing.Size(22, 22)
        Me.TSL_CZ.Text = "Z="
        '
        'TST_CZ
        '
        Me.TST_CZ.Name = "TST_CZ"
        Me.TST_CZ.Size = New System.Drawing.Size(70, 25)
        '
        'SEP_Coordenadas
        '
        Me.SEP_Coordenadas.Name = "SEP_Coordenadas"
        Me.SEP_Coordenadas.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Plano
        '
        Me.TSL_Plano.Name = "TSL_Plano"
        Me.TSL_Plano.Size = New System.Drawing.Size(37, 22)
        Me.TSL_Plano.Text = "Plano"
        '
        'TSC_Plano
        '
        Me.TSC_Plano.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TSC_Plano.Name = "TSC_Plano"
        Me.TSC_Plano.Size = New System.Drawing.Size(75, 25)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.DatosMenuItem, Me.OpcionesMenuItem, Me.CalcularMenuItem, Me.DibujarMenuItem, Me.ImprimirMenuItem, Me.DimensionarMenuItem, Me.HerramientasMenuItem, Me.VentanaMenuItem, Me.AyudaMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoNuevoMenuItem, Me.ArchivoAbrirMenuItem, Me.ArchivoGrabarMenuItem, Me.ArchivoGrabarComoMenuItem, Me.SeparadorCerrar, Me.ArchivoCerrarMenuItem, Me.SeparadorConfiguracion, Me.ArchivoConfiguracionMenuItem, Me.ToolStripSeparator3, Me.ArchivoEditarMenuItem, Me.ToolStripMenuItem1, Me.ArchivoUltimo1MenuItem, Me.ArchivoUltimo2MenuItem, Me.ArchivoUltimo3MenuItem, Me.ArchivoUltimo4MenuItem, Me.ArchivoUltimo5MenuItem, Me.SalirToolStripMenuItem, Me.ArchivoSalirMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'ArchivoNuevoMenuItem
        '
        Me.ArchivoNuevoMenuItem.Image = CType(resources.GetObject("ArchivoNuevoMenuItem.Image"), System.Drawing.Image)
        Me.ArchivoNuevoMenuItem.Name = "ArchivoNuevoMenuItem"
        Me.ArchivoNuevoMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoNuevoMenuItem.Text = "Nuevo"
        '
        'ArchivoAbrirMenuItem
        '
        Me.ArchivoAbrirMenuItem.Image = CType(resources.GetObject("ArchivoAbrirMenuItem.Image"), System.Drawing.Image)
        Me.ArchivoAbrirMenuItem.Name = "ArchivoAbrirMenuItem"
        Me.ArchivoAbrirMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoAbrirMenuItem.Text = "Abrir"
        '
        'ArchivoGrabarMenuItem
        '
        Me.ArchivoGrabarMenuItem.Image = CType(resources.GetObject("ArchivoGrabarMenuItem.Image"), System.Drawing.Image)
        Me.ArchivoGrabarMenuItem.Name = "ArchivoGrabarMenuItem"
        Me.ArchivoGrabarMenuItem.ShortcutKeyDisplayString = "F2"
        Me.ArchivoGrabarMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.ArchivoGrabarMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoGrabarMenuItem.Text = "Grabar"
        '
        'ArchivoGrabarComoMenuItem
        '
        Me.ArchivoGrabarComoMenuItem.Name = "ArchivoGrabarComoMenuItem"
        Me.ArchivoGrabarComoMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoGrabarComoMenuItem.Text = "Grabar como..."
        '
        'SeparadorCerrar
        '
        Me.SeparadorCerrar.Name = "SeparadorCerrar"
        Me.SeparadorCerrar.Size = New System.Drawing.Size(203, 6)
        '
        'ArchivoCerrarMenuItem
        '
        Me.ArchivoCerrarMenuItem.Name = "ArchivoCerrarMenuItem"
        Me.ArchivoCerrarMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoCerrarMenuItem.Text = "Cerrar estructura actual"
        '
        'SeparadorConfiguracion
        '
        Me.SeparadorConfiguracion.Name = "SeparadorConfiguracion"
        Me.SeparadorConfiguracion.Size = New System.Drawing.Size(203, 6)
        '
        'ArchivoConfiguracionMenuItem
        '
        Me.ArchivoConfiguracionMenuItem.Image = CType(resources.GetObject("ArchivoConfiguracionMenuItem.Image"), System.Drawing.Image)
        Me.ArchivoConfiguracionMenuItem.Name = "ArchivoConfiguracionMenuItem"
        Me.ArchivoConfiguracionMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoConfiguracionMenuItem.Text = "Configuración"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(203, 6)
        '
        'ArchivoEditarMenuItem
        '
        Me.ArchivoEditarMenuItem.Name = "ArchivoEditarMenuItem"
        Me.ArchivoEditarMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoEditarMenuItem.Text = "Editar el archivo de datos"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(203, 6)
        '
        'ArchivoUltimo1MenuItem
        '
        Me.ArchivoUltimo1MenuItem.Name = "ArchivoUltimo1MenuItem"
        Me.ArchivoUltimo1MenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoUltimo1MenuItem.Text = "~"
        '
        'ArchivoUltimo2MenuItem
        '
        Me.ArchivoUltimo2MenuItem.Name = "ArchivoUltimo2MenuItem"
        Me.ArchivoUltimo2MenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoUltimo2MenuItem.Text = "~"
        '
        'ArchivoUltimo3MenuItem
        '
        Me.ArchivoUltimo3MenuItem.Name = "ArchivoUltimo3MenuItem"
        Me.ArchivoUltimo3MenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoUltimo3MenuItem.Text = "~"
        '
        'ArchivoUltimo4MenuItem
        '
        Me.ArchivoUltimo4MenuItem.Name = "ArchivoUltimo4MenuItem"
        Me.ArchivoUltimo4MenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoUltimo4MenuItem.Text = "~"
        '
        'ArchivoUltimo5MenuItem
        '
        Me.ArchivoUltimo5MenuItem.Name = "ArchivoUltimo5MenuItem"
        Me.ArchivoUltimo5MenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoUltimo5MenuItem.Text = "~"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(203, 6)
        '
        'ArchivoSalirMenuItem
        '
        Me.ArchivoSalirMenuItem.Image = My.Resources.Resources.Cerrar16
        Me.ArchivoSalirMenuItem.Name = "ArchivoSalirMenuItem"
        Me.ArchivoSalirMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ArchivoSalirMenuItem.Text = "Salir"
        '
        'DatosMenuItem
        '
        Me.DatosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneraciónAutomáticaToolStripMenuItem, Me.ToolStripSeparator10, Me.PropiedadesDeSeccionesToolStripMenuItem, Me.PropiedadesDeMaterialesToolStripMenuItem, Me.ToolStripSeparator25, Me.ParametrosMenuItem, Me.NudosToolStripMenuItem, Me.BarrasToolStripMenuItem, Me.ApoyosMenuItem, Me.DatosCargasMenuItem, Me.ToolStripSeparator24, Me.ZapatasMenuItem, Me.ToolStripSeparator35, Me.ToolStripMenuItem6, Me.ToolStripSeparator16, Me.BorrarToolStripMenuItem})
        Me.DatosMenuItem.Name = "DatosMenuItem"
        Me.DatosMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.DatosMenuItem.Text = "Datos"
        '
        'GeneraciónAutomáticaToolStripMenuItem
        '
        Me.GeneraciónAutomáticaToolStripMenuItem.Image = My.Resources.Resources.Web_GlobalAppClass
        Me.GeneraciónAutomáticaToolStripMenuItem.Name = "GeneraciónAutomáticaToolStripMenuItem"
        Me.GeneraciónAutomáticaToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.GeneraciónAutomáticaToolStripMenuItem.Text = "Generación automática"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(209, 6)
        '
        'PropiedadesDeSeccionesToolStripMenuItem
        '
        Me.PropiedadesDeSeccionesToolStripMenuItem.Image = My.Resources.Resources.Seccion
        Me.PropiedadesDeSeccionesToolStripMenuItem.Name = "PropiedadesDeSeccionesToolStripMenuItem"
        Me.PropiedadesDeSeccionesToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.PropiedadesDeSeccionesToolStripMenuItem.Text = "Propiedades de secciones"
        '
        'PropiedadesDeMaterialesToolStripMenuItem
        '
        Me.PropiedadesDeMaterialesToolStripMenuItem.Image = My.Resources.Resources.Material
        Me.PropiedadesDeMaterialesToolStripMenuItem.Name = "PropiedadesDeMaterialesToolStripMenuItem"
        Me.PropiedadesDeMaterialesToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.PropiedadesDeMaterialesToolStripMenuItem.Text = "Propiedades de materiales"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(209, 6)
        '
        'ParametrosMenuItem
        '
        Me.ParametrosMenuItem.Name = "ParametrosMenuItem"
        Me.ParametrosMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ParametrosMenuItem.Text = "Parámetros"
        '
        'NudosToolStripMenuItem
        '
        Me.NudosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosNudosCoordenadasMenuItem, Me.DesplazarSelecciónToolStripMenuItem, Me.AlinearNudosToolStripMenuItem, Me.ToolStripSeparator17, Me.FijarSeparacionEntreNudosMenuItem, Me.ToolStripSeparator32, Me.RenumerarNudosMenuItem, Me.IntercambiarNumeracionEntreDosNudosMenuItem})
        Me.NudosToolStripMenuItem.Image = My.Resources.Resources.Nudo
        Me.NudosToolStripMenuItem.Name = "NudosToolStripMenuItem"
        Me.NudosToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.NudosToolStripMenuItem.Text = "Nudos"
        '
        'DatosNudosCoordenadasMenuItem
        '
        Me.DatosNudosCoordenadasMenuItem.Name = "DatosNudosCoordenadasMenuItem"
        Me.DatosNudosCoordenadasMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.DatosNudosCoordenadasMenuItem.Text = "Coordenadas de los nudos"
        '
        'DesplazarSelecciónToolStripMenuItem
        '
        Me.DesplazarSelecciónToolStripMenuItem.Name = "DesplazarSelecciónToolStripMenuItem"
        Me.DesplazarSelecciónToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.DesplazarSelecciónToolStripMenuItem.Text = "Desplazar selección"
        '
        'AlinearNudosToolStripMenuItem
        '
        Me.AlinearNudosToolStripMenuItem.Name = "AlinearNudosToolStripMenuItem"
        Me.AlinearNudosToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.AlinearNudosToolStripMenuItem.Text = "Alinear nudos seleccionados"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(293, 6)
        '
        'FijarSeparacionEntreNudosMenuItem
        '
        Me.FijarSeparacionEntreNudosMenuItem.Name = "FijarSeparacionEntreNudosMenuItem"
        Me.FijarSeparacionEntreNudosMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.FijarSeparacionEntreNudosMenuItem.Text = "Fijar separación entre nudos"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(293, 6)
        '
        'RenumerarNudosMenuItem
        '
        Me.RenumerarNudosMenuItem.Name = "RenumerarNudosMenuItem"
        Me.RenumerarNudosMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.RenumerarNudosMenuItem.Text = "Renumerar nudos"
        '
        'IntercambiarNumeracionEntreDosNudosMenuItem
        '
        Me.IntercambiarNumeracionEntreDosNudosMenuItem.Name = "IntercambiarNumeracionEntreDosNudosMenuItem"
        Me.IntercambiarNumeracionEntreDosNudosMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.IntercambiarNumeracionEntreDosNudosMenuItem.Text = "Intercambiar numeración entre dos nudos"
        '
        'BarrasToolStripMenuItem
        '
        Me.BarrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BarrasDefMenuItem, Me.ToolStripMenuItem7, Me.ToolStripSeparator43, Me.BarrasIntercambiarNumeroMenuItem, Me.RenumerarBarrasMenuItem})
        Me.BarrasToolStripMenuItem.Image = My.Resources.Resources.Barra
        Me.BarrasToolStripMenuItem.Name = "BarrasToolStripMenuItem"
        Me.BarrasToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.BarrasToolStripMenuItem.Text = "Barras"
        '
        'BarrasDefMenuItem
        '
        Me.BarrasDefMenuItem.Name = "BarrasDefMenuItem"
        Me.BarrasDefMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.BarrasDefMenuItem.Text = "Definición de barras"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarMaterialYSeccionMenuItem, Me.AsignarAnchoTributarioMenuItem, Me.AsignarTipoElementoMenuItem, Me.AsignarCoefReduccionDeRigidezMenuItem, Me.AsignarGiroEjeXLocalMenuItem, Me.AsignarRotulasMenuItem, Me.BarrasAsignarNombreSelMenuItem, Me.BarrasAsignarNombreEjesMenuItem, Me.ToolStripSeparator14, Me.DividirBarrasMenuItem, Me.UnirBarrasMenuItem})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(295, 22)
        Me.ToolStripMenuItem7.Text = "Barras seleccionadas"
        '
        'AsignarMaterialYSeccionMenuItem
        '
        Me.AsignarMaterialYSeccionMenuItem.Name = "AsignarMaterialYSeccionMenuItem"
        Me.AsignarMaterialYSeccionMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.AsignarMaterialYSeccionMenuItem.Text = "Asignar material y sección"
        '
        'AsignarAnchoTributarioMenuItem
        '
        Me.AsignarAnchoTributarioMenuItem.Name = "AsignarAnchoTributarioMenuItem"
        Me.AsignarAnchoTributarioMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.AsignarAnchoTributarioMenuItem.Text = "Asignar ancho tributario para cargas superficiales"
        '
        'AsignarTipoElementoMenuItem
        '
        Me.AsignarTipoElementoMenuItem.Name = "AsignarTipoElementoMenuItem"
        Me.AsignarTipoElementoMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.AsignarTipoElementoMenuItem.Text = "Asignar tipo de elemento"
        '
        'AsignarCoefReduccionDeRigidezMenuItem
        '
        Me.AsignarCoefReduccionDeRigidezMenuItem.Name = "AsignarCoefReduccionDeRigidezMenuItem"
        Me.AsignarCoefReduccionDeRigidezMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.AsignarCoefReduccionDeRigidezMenuItem.Text = "Asignar coeficiente de reducción de rigidez (Reducción de Iy, Iz)"
        '
        'AsignarGiroEjeXLocalMenuItem
        '
        Me.AsignarGiroEjeXLocalMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BarrasGiroEnValorAbsolutoMenuItem, Me.BarrasIncrementoDeGiroMenuItem})
        Me.AsignarGiroEjeXLocalMenuItem.Name = "AsignarGiroEjeXLocalMenuItem"
        Me.AsignarGiroEjeXLocalMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.AsignarGiroEjeXLocalMenuItem.Text = "Asignar giro a eje x local"
        '
        'BarrasGiroEnValorAbsolutoMenuItem
        '
        Me.BarrasGiroEnValorAbsolutoMenuItem.Name = "BarrasGiroEnValorAbsolutoMenuItem"
        Me.BarrasGiroEnValorAbsolutoMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.BarrasGiroEnValorAbsolutoMenuItem.Text = "Giro en valor absoluto"
        '
        'BarrasIncrementoDeGiroMenuItem
        '
        Me.BarrasIncrementoDeGiroMenuItem.Name = "BarrasIncrementoDeGiroMenuItem"
        Me.BarrasIncrementoDeGiroMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.BarrasIncrementoDeGiroMenuItem.Text = "Incremento de giro"
        '
        'AsignarRotulasMenuItem
        '
        Me.AsignarRotulasMenuItem.Name = "AsignarRotulasMenuItem"
        Me.AsignarRotulasMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.AsignarRotulasMenuItem.Text = "Asignar rótulas"
        '
        'BarrasAsignarNombreSelMenuItem
        '
        Me.BarrasAsignarNombreSelMenuItem.Name = "BarrasAsignarNombreSelMenuItem"
        Me.BarrasAsignarNombreSelMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.BarrasAsignarNombreSelMenuItem.Text = "Asignar nombre"
        '
        'BarrasAsignarNombreEjesMenuItem
        '
        Me.BarrasAsignarNombreEjesMenuItem.Name = "BarrasAsignarNombreEjesMenuItem"
        Me.BarrasAsignarNombreEjesMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.BarrasAsignarNombreEjesMenuItem.Text = "Asignar nombre según ejes"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(407, 6)
        '
        'DividirBarrasMenuItem
        '
        Me.DividirBarrasMenuItem.Name = "DividirBarrasMenuItem"
        Me.DividirBarrasMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.DividirBarrasMenuItem.Text = "Dividir barras"
        '
        'UnirBarrasMenuItem
        '
        Me.UnirBarrasMenuItem.Name = "UnirBarrasMenuItem"
        Me.UnirBarrasMenuItem.Size = New System.Drawing.Size(410, 22)
        Me.UnirBarrasMenuItem.Text = "Unir barras"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(292, 6)
        '
        'BarrasIntercambiarNumeroMenuItem
        '
        Me.BarrasIntercambiarNumeroMenuItem.Name = "BarrasIntercambiarNumeroMenuItem"
        Me.BarrasIntercambiarNumeroMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.BarrasIntercambiarNumeroMenuItem.Text = "Intercambiar numeración entre dos barras"
        '
        'RenumerarBarrasMenuItem
        '
        Me.RenumerarBarrasMenuItem.Name = "RenumerarBarrasMenuItem"
        Me.RenumerarBarrasMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.RenumerarBarrasMenuItem.Text = "Renumerar barras"
        '
        'ApoyosMenuItem
        '
        Me.ApoyosMenuItem.Image = My.Resources.Resources.Apoyos
        Me.ApoyosMenuItem.Name = "ApoyosMenuItem"
        Me.ApoyosMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ApoyosMenuItem.Text = "Apoyos"
        '
        'DatosCargasMenuItem
        '
        Me.DatosCargasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EstadosDeCargaToolStripMenuItem, Me.ToolStripSeparator2, Me.CargasEnNudosToolStripMenuItem, Me.CargasEnBarrasToolStripMenuItem, Me.ToolStripSeparator13, Me.CargasDebidasAPretensadoToolStripMenuItem, Me.GenerarCargasDePesoPropioToolStripMenuItem, Me.GenerarCargaMovilMenuItem, Me.ToolStripSeparator41, Me.CopiarCargasNudoMenu, Me.CopiarCargasBarraSel, Me.ToolStripSeparator42, Me.CargasCambiarDeEstadoMenuItem, Me.CargaMultiplicarCoefMenuItem})
        Me.DatosCargasMenuItem.Image = My.Resources.Resources.Cargas1
        Me.DatosCargasMenuItem.Name = "DatosCargasMenuItem"
        Me.DatosCargasMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.DatosCargasMenuItem.Text = "Cargas"
        '
        'EstadosDeCargaToolStripMenuItem
        '
        Me.EstadosDeCargaToolStripMenuItem.Name = "EstadosDeCargaToolStripMenuItem"
        Me.EstadosDeCargaToolStripMenuItem.Size = New System.Drawing.Size(445, 22)
        Me.EstadosDeCargaToolStripMenuItem.Text = "Hipótesis de carga"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(442, 6)
        '
        'CargasEnNudosToolStripMenuItem
        '
        Me.CargasEnNudosToolStripMenuItem.Name = "CargasEnNudosToolStripMenuItem"
        Me.CargasEnNudosToolStripMenuItem.Size = New System.Drawing.Size(445, 22)
        Me.CargasEnNudosToolStripMenuItem.Text = "Cargas en nudos"
        '
        'CargasEnBarrasToolStripMenuItem
        '
        Me.CargasEnBarrasToolStripMenuItem.Name = "CargasEnBarrasToolStripMenuItem"
        Me.CargasEnBarrasToolStripMenuItem.Size = New System.Drawing.Size(445, 22)
        Me.CargasEnBarrasToolStripMenuItem.Text = "Cargas en barras"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(442, 6)
        '
        'CargasDebidasAPretensadoToolStripMenuItem
        '
        Me.CargasDebidasAPretensadoToolStripMenuItem.Name = "CargasDebidasAPretensadoToolStripMenuItem"
        Me.CargasDebidasAPretensadoToolStripMenuItem.Size = New System.Drawing.Size(445, 22)
        Me.CargasDebidasAPretensadoToolStripMenuItem.Text = "Cargas debidas a pretensado"
        '
        'GenerarCargasDePesoPropioToolStripMenuItem
        '
        Me.GenerarCargasDePesoPropioToolStripMenuItem.Name = "GenerarCargasDePesoPropioToolStripMenuItem"
        Me.GenerarCargasDePesoPropioToolStripMenuItem.Size = New System.Drawing.Size(445, 22)
        Me.GenerarCargasDePesoPropioToolStripMenuItem.Text = "Generar cargas de peso propio"
        '
        'GenerarCargaMovilMenuItem
        '
        Me.GenerarCargaMovilMenuItem.Name = "GenerarCargaMovilMenuItem"
        Me.GenerarCargaMovilMenuItem.Size = New System.Drawing.Size(445, 22)
        Me.GenerarCargaMovilMenuItem.Text = "Generar carga puntual móvil"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(442, 6)
        '
        'CopiarCargasNudoMenu
        '
        Me.CopiarCargasNudoMenu.Name = "CopiarCargasNudoMenu"
        Me.CopiarCargasNudoMenu.Size = New System.Drawing.Size(445, 22)
        Me.CopiarCargasNudoMenu.Text = "Copiar las cargas de un nudo a la selección actual"
        '
        'CopiarCargasBarraSel
        '
        Me.CopiarCargasBarraSel.Name = "CopiarCargasBarraSel"
        Me.CopiarCargasBarraSel.Size = New System.Drawing.Size(445, 22)
        Me.CopiarCargasBarraSel.Text = "Copiar las cargas de una barra a la selección actual"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(442, 6)
        '
        'CargasCambiarDeEstadoMenuItem
        '
        Me.CargasCambiarDeEstadoMenuItem.Name = "CargasCambiarDeEstadoMenuItem"
        Me.CargasCambiarDeEstadoMenuItem.Size = New System.Drawing.Size(445, 22)
        Me.CargasCambiarDeEstadoMenuItem.Text = "Cambiar de estado las cargas en los elementos seleccionados"
        '
        'CargaMultiplicarCoefMenuItem
        '
        Me.CargaMultiplicarCoefMenuItem.Name = "CargaMultiplicarCoefMenuItem"
        Me.CargaMultiplicarCoefMenuItem.Size = New System.Drawing.Size(445, 22)
        Me.CargaMultiplicarCoefMenuItem.Text = "Multiplicar las cargas de la selección por un coeficiente (estado actual)"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(209, 6)
        '
        'ZapatasMenuItem
        '
        Me.ZapatasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZapatasParametrosMenuItem, Me.GenerarZapatasMenuItem, Me.ToolStripSeparator44, Me.ListaZapatasMenuItem, Me.ToolStripSeparator40, Me.ZapatasSeleccionadasMenuItem})
        Me.ZapatasMenuItem.Name = "ZapatasMenuItem"
        Me.ZapatasMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ZapatasMenuItem.Text = "Zapatas"
        '
        'ZapatasParametrosMenuItem
        '
        Me.ZapatasParametrosMenuItem.Name = "ZapatasParametrosMenuItem"
        Me.ZapatasParametrosMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.ZapatasParametrosMenuItem.Text = "Parámetros generales"
        '
        'GenerarZapatasMenuItem
        '
        Me.GenerarZapatasMenuItem.Name = "GenerarZapatasMenuItem"
        Me.GenerarZapatasMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.GenerarZapatasMenuItem.Text = "Generar zapatas en los nudos seleccionados"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(301, 6)
        '
        'ListaZapatasMenuItem
        '
        Me.ListaZapatasMenuItem.Name = "ListaZapatasMenuItem"
        Me.ListaZapatasMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.ListaZapatasMenuItem.Text = "Lista de zapatas"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(301, 6)
        '
        'ZapatasSeleccionadasMenuItem
        '
        Me.ZapatasSeleccionadasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelZapatasAsignarTipoMenuItem, Me.NombrarZapatasSegunEjesMenuItem, Me.ToolStripSeparator45, Me.BorrarZapatasMenuItem})
        Me.ZapatasSeleccionadasMenuItem.Name = "ZapatasSeleccionadasMenuItem"
        Me.ZapatasSeleccionadasMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.ZapatasSeleccionadasMenuItem.Text = "Zapatas seleccionadas"
        '
        'SelZapatasAsignarTipoMenuItem
        '
        Me.SelZapatasAsignarTipoMenuItem.Name = "SelZapatasAsignarTipoMenuItem"
        Me.SelZapatasAsignarTipoMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.SelZapatasAsignarTipoMenuItem.Text = "Asignar tipo de zapata"
        '
        'NombrarZapatasSegunEjesMenuItem
        '
        Me.NombrarZapatasSegunEjesMenuItem.Name = "NombrarZapatasSegunEjesMenuItem"
        Me.NombrarZapatasSegunEjesMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.NombrarZapatasSegunEjesMenuItem.Text = "Renombrar en función de los ejes de referencia"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(318, 6)
        '
        'BorrarZapatasMenuItem
        '
        Me.BorrarZapatasMenuItem.Name = "BorrarZapatasMenuItem"
        Me.BorrarZapatasMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.BorrarZapatasMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(209, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarSelGraficamenteMenuItem, Me.CopiarSelNumericamenteMenuItem})
        Me.ToolStripMenuItem6.Image = My.Resources.Resources.CopyHS
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(212, 22)
        Me.ToolStripMenuItem6.Text = "Copiar selección"
        '
        'CopiarSelGraficamenteMenuItem
        '
        Me.CopiarSelGraficamenteMenuItem.Name = "CopiarSelGraficamenteMenuItem"
        Me.CopiarSelGraficamenteMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CopiarSelGraficamenteMenuItem.Text = "Gráficamente"
        '
        'CopiarSelNumericamenteMenuItem
        '
        Me.CopiarSelNumericamenteMenuItem.Name = "CopiarSelNumericamenteMenuItem"
        Me.CopiarSelNumericamenteMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CopiarSelNumericamenteMenuItem.Text = "Numéricamente"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(209, 6)
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BorrarNudosToolStripMenuItem, Me.BorrarBarrasToolStripMenuItem, Me.BorrarApoyosToolStripMenuItem, Me.BorrarHipotesisActualMenuItem, Me.BorrarCargasSelEstadoActualMenuItem})
        Me.BorrarToolStripMenuItem.Image = My.Resources.Resources.DeleteHS
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        '
        'BorrarNudosToolStripMenuItem
        '
        Me.BorrarNudosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BorrarNudosSeleccionadosMenu, Me.BorrarNudosPorNumeroMenuItem, Me.BorrarNudosGraficamenteMenuItem})
        Me.BorrarNudosToolStripMenuItem.Name = "BorrarNudosToolStripMenuItem"
        Me.BorrarNudosToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.BorrarNudosToolStripMenuItem.Text = "Borrar nudos"
        '
        'BorrarNudosSeleccionadosMenu
        '
        Me.BorrarNudosSeleccionadosMenu.Name = "BorrarNudosSeleccionadosMenu"
        Me.BorrarNudosSeleccionadosMenu.Size = New System.Drawing.Size(219, 22)
        Me.BorrarNudosSeleccionadosMenu.Text = "Borrar nudos seleccionados"
        '
        'BorrarNudosPorNumeroMenuItem
        '
        Me.BorrarNudosPorNumeroMenuItem.Name = "BorrarNudosPorNumeroMenuItem"
        Me.BorrarNudosPorNumeroMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.BorrarNudosPorNumeroMenuItem.Text = "Borrar nudos por número"
        '
        'BorrarNudosGraficamenteMenuItem
        '
        Me.BorrarNudosGraficamenteMenuItem.Name = "BorrarNudosGraficamenteMenuItem"
        Me.BorrarNudosGraficamenteMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.BorrarNudosGraficamenteMenuItem.Text = "Borrar nudos gráficamente"
        '
        'BorrarBarrasToolStripMenuItem
        '
        Me.BorrarBarrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BorrarBarrasPorNumeroMenuItem, Me.BorrarBarrasSeleccionadasToolStripMenuItem})
        Me.BorrarBarrasToolStripMenuItem.Name = "BorrarBarrasToolStripMenuItem"
        Me.BorrarBarrasToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.BorrarBarrasToolStripMenuItem.Text = "Borrar barras"
        '
        'BorrarBarrasPorNumeroMenuItem
        '
        Me.BorrarBarrasPorNumeroMenuItem.Name = "BorrarBarrasPorNumeroMenuItem"
        Me.BorrarBarrasPorNumeroMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.BorrarBarrasPorNumeroMenuItem.Text = "Por número"
        '
        'BorrarBarrasSeleccionadasToolStripMenuItem
        '
        Me.BorrarBarrasSeleccionadasToolStripMenuItem.Name = "BorrarBarrasSeleccionadasToolStripMenuItem"
        Me.BorrarBarrasSeleccionadasToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.BorrarBarrasSeleccionadasToolStripMenuItem.Text = "Borrar barras seleccionadas"
        '
        'BorrarApoyosToolStripMenuItem
        '
        Me.BorrarApoyosToolStripMenuItem.Name = "BorrarApoyosToolStripMenuItem"
        Me.BorrarApoyosToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.BorrarApoyosToolStripMenuItem.Text = "Borrar apoyos seleccionados"
        '
        'BorrarHipotesisActualMenuItem
        '
        Me.BorrarHipotesisActualMenuItem.Name = "BorrarHipotesisActualMenuItem"
        Me.BorrarHipotesisActualMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.BorrarHipotesisActualMenuItem.Text = "Borrar hipótesis de carga actual"
        '
        'BorrarCargasSelEstadoActualMenuItem
        '
        Me.BorrarCargasSelEstadoActualMenuItem.Name = "BorrarCargasSelEstadoActualMenuItem"
        Me.BorrarCargasSelEstadoActualMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.BorrarCargasSelEstadoActualMenuItem.Text = "Borrar cargas del estado actual en elementos seleccionados"
        '
        'OpcionesMenuItem
        '
        Me.OpcionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionarMenuItem, Me.AnularSeleccionMenuItem, Me.ToolStripSeparator33, Me.OpcionesEscalaMenuItem, Me.ZoomMenuItem, Me.OpcionesDesplazarMenuItem, Me.ToolStripSeparator34, Me.DefinirMallaMenuItem, Me.TSM_EjesMenuItem, Me.ToolStripSeparator29, Me.GruposMenu, Me.ToolStripSeparator36, Me.VistasMenuItem})
        Me.OpcionesMenuItem.Name = "OpcionesMenuItem"
        Me.OpcionesMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.OpcionesMenuItem.Text = "Opciones"
        '
        'SeleccionarMenuItem
        '
        Me.SeleccionarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelNudoMenuItem, Me.SelNumBarraMenuItem, Me.SelGrupoMenuItem, Me.SelPorSeccionMenuItem, Me.SelPorMaterialMenuItem, Me.SelPlanoXYMenuItem, Me.SelPlanoXZMenuItem, Me.SelPlanoYZMenuItem, Me.SelBarrasConValoresMenuItem, Me.SelBarrasPorNombreMenuItem, Me.SelTodoMenuItem})
        Me.SeleccionarMenuItem.Image = My.Resources.Resources.Seleccionar
        Me.SeleccionarMenuItem.Name = "SeleccionarMenuItem"
        Me.SeleccionarMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.SeleccionarMenuItem.Text = "Seleccionar"
        '
        'SelNudoMenuItem
        '
        Me.SelNudoMenuItem.Name = "SelNudoMenuItem"
        Me.SelNudoMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelNudoMenuItem.Text = "Número de nudo"
        '
        'SelNumBarraMenuItem
        '
        Me.SelNumBarraMenuItem.Name = "SelNumBarraMenuItem"
        Me.SelNumBarraMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelNumBarraMenuItem.Text = "Numero de barra"
        '
        'SelGrupoMenuItem
        '
        Me.SelGrupoMenuItem.Name = "SelGrupoMenuItem"
        Me.SelGrupoMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelGrupoMenuItem.Text = "Grupo"
        '
        'SelPorSeccionMenuItem
        '
        Me.SelPorSeccionMenuItem.Name = "SelPorSeccionMenuItem"
        Me.SelPorSeccionMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelPorSeccionMenuItem.Text = "Por número de sección"
        '
        'SelPorMaterialMenuItem
        '
        Me.SelPorMaterialMenuItem.Name = "SelPorMaterialMenuItem"
        Me.SelPorMaterialMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelPorMaterialMenuItem.Text = "Por número de material"
        '
        'SelPlanoXYMenuItem
        '
        Me.SelPlanoXYMenuItem.Name = "SelPlanoXYMenuItem"
        Me.SelPlanoXYMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelPlanoXYMenuItem.Text = "Plano XY"
        '
        'SelPlanoXZMenuItem
        '
        Me.SelPlanoXZMenuItem.Name = "SelPlanoXZMenuItem"
        Me.SelPlanoXZMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelPlanoXZMenuItem.Text = "Plano XZ"
        '
        'SelPlanoYZMenuItem
        '
        Me.SelPlanoYZMenuItem.Name = "SelPlanoYZMenuItem"
        Me.SelPlanoYZMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelPlanoYZMenuItem.Text = "Plano YZ"
        '
        'SelBarrasConValoresMenuItem
        '
        Me.SelBarrasConValoresMenuItem.Name = "SelBarrasConValoresMenuItem"
        Me.SelBarrasConValoresMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelBarrasConValoresMenuItem.Text = "Barras con valores de diagrama mayor a un valor"
        '
        'SelBarrasPorNombreMenuItem
        '
        Me.SelBarrasPorNombreMenuItem.Name = "SelBarrasPorNombreMenuItem"
        Me.SelBarrasPorNombreMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelBarrasPorNombreMenuItem.Text = "Barras por su nombre"
        '
        'SelTodoMenuItem
        '
        Me.SelTodoMenuItem.Name = "SelTodoMenuItem"
        Me.SelTodoMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.SelTodoMenuItem.Text = "Todo"
        '
        'AnularSeleccionMenuItem
        '
        Me.AnularSeleccionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnularSelNudosMenuItem, Me.AnularSelBarrasMenuItem, Me.AnularSelGrupoMenuItem, Me.AnularSelTodoMenuItem})
        Me.AnularSeleccionMenuItem.Image = My.Resources.Resources.AnularSeleccion
        Me.AnularSeleccionMenuItem.Name = "AnularSeleccionMenuItem"
        Me.AnularSeleccionMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AnularSeleccionMenuItem.Text = "Anular selección"
        '
        'AnularSelNudosMenuItem
        '
        Me.AnularSelNudosMenuItem.Name = "AnularSelNudosMenuItem"
        Me.AnularSelNudosMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AnularSelNudosMenuItem.Text = "Anular selección de nudos"
        '
        'AnularSelBarrasMenuItem
        '
        Me.AnularSelBarrasMenuItem.Name = "AnularSelBarrasMenuItem"
        Me.AnularSelBarrasMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AnularSelBarrasMenuItem.Text = "Anular selección de barras"
        '
        'AnularSelGrupoMenuItem
        '
        Me.AnularSelGrupoMenuItem.Name = "AnularSelGrupoMenuItem"
        Me.AnularSelGrupoMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AnularSelGrupoMenuItem.Text = "Grupo"
        '
        'AnularSelTodoMenuItem
        '
        Me.AnularSelTodoMenuItem.Name = "AnularSelTodoMenuItem"
        Me.AnularSelTodoMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AnularSelTodoMenuItem.Text = "Todo"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(200, 6)
        '
        'OpcionesEscalaMenuItem
        '
        Me.OpcionesEscalaMenuItem.Image = My.Resources.Resources.ResizeHS
        Me.OpcionesEscalaMenuItem.Name = "OpcionesEscalaMenuItem"
        Me.OpcionesEscalaMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.OpcionesEscalaMenuItem.Text = "Escala"
        '
        'ZoomMenuItem
        '
        Me.ZoomMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomVentanaToolStripMenuItem, Me.ZoomTodoToolStripMenuItem, Me.ZoomAnteriorMenuItem, Me.ZoomAumentarToolStripMenuItem, Me.ZoomReducirToolStripMenuItem})
        Me.ZoomMenuItem.Image = My.Resources.Resources.ZoomHS
        Me.ZoomMenuItem.Name = "ZoomMenuItem"
        Me.ZoomMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ZoomMenuItem.Text = "Zoom"
        '
        'ZoomVentanaToolStripMenuItem
        '
        Me.ZoomVentanaToolStripMenuItem.Image = My.Resources.Resources.ZoomVentana
        Me.ZoomVentanaToolStripMenuItem.Name = "ZoomVentanaToolStripMenuItem"
        Me.ZoomVentanaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ZoomVentanaToolStripMenuItem.Text = "Zoom ventana"
        '
        'ZoomTodoToolStripMenuItem
        '
        Me.ZoomTodoToolStripMenuItem.Image = My.Resources.Resources.ZoomTodo
        Me.ZoomTodoToolStripMenuItem.Name = "ZoomTodoToolStripMenuItem"
        Me.ZoomTodoToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ZoomTodoToolStripMenuItem.Text = "Zoom todo"
        '
        'ZoomAnteriorMenuItem
        '
        Me.ZoomAnteriorMenuItem.Image = My.Resources.Resources.ZoomAnterior
        Me.ZoomAnteriorMenuItem.Name = "ZoomAnteriorMenuItem"
        Me.ZoomAnteriorMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ZoomAnteriorMenuItem.Text = "Zoom anterior"
        '
        'ZoomAumentarToolStripMenuItem
        '
        Me.ZoomAumentarToolStripMenuItem.Image = My.Resources.Resources.ZoomMas
        Me.ZoomAumentarToolStripMenuItem.Name = "ZoomAumentarToolStripMenuItem"
        Me.ZoomAumentarToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ZoomAumentarToolStripMenuItem.Text = "Aumentar"
        '
        'ZoomReducirToolStripMenuItem
        '
        Me.ZoomReducirToolStripMenuItem.Image = My.Resources.Resources.ZoomMenos
        Me.ZoomReducirToolStripMenuItem.Name = "ZoomReducirToolStripMenuItem"
        Me.ZoomReducirToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ZoomReducirToolStripMenuItem.Text = "Reducir"
        '
        'OpcionesDesplazarMenuItem
        '
        Me.OpcionesDesplazarMenuItem.Image = My.Resources.Resources.Desplazar
        Me.OpcionesDesplazarMenuItem.Name = "OpcionesDesplazarMenuItem"
        Me.OpcionesDesplazarMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.OpcionesDesplazarMenuItem.Text = "Desplazar ventana"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(200, 6)
        '
        'DefinirMallaMenuItem
        '
        Me.DefinirMallaMenuItem.Image = My.Resources.Resources.Malla
        Me.DefinirMallaMenuItem.Name = "DefinirMallaMenuItem"
        Me.DefinirMallaMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.DefinirMallaMenuItem.Text = "Definir malla"
        '
        'TSM_EjesMenuItem
        '
        Me.TSM_EjesMenuItem.Image = My.Resources.Resources.ShowGridlines2HS
        Me.TSM_EjesMenuItem.Name = "TSM_EjesMenuItem"
        Me.TSM_EjesMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.TSM_EjesMenuItem.Text = "Definir ejes de referencia"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(200, 6)
        '
        'GruposMenu
        '
        Me.GruposMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoGrupoToolStripMenuItem, Me.BorrarGruposToolStripMenuItem})
        Me.GruposMenu.Image = My.Resources.Resources.ThumbnailViewHS
        Me.GruposMenu.Name = "GruposMenu"
        Me.GruposMenu.Size = New System.Drawing.Size(203, 22)
        Me.GruposMenu.Text = "Grupos"
        '
        'NuevoGrupoToolStripMenuItem
        '
        Me.NuevoGrupoToolStripMenuItem.Name = "NuevoGrupoToolStripMenuItem"
        Me.NuevoGrupoToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NuevoGrupoToolStripMenuItem.Text = "Nuevo grupo"
        '
        'BorrarGruposToolStripMenuItem
        '
        Me.BorrarGruposToolStripMenuItem.Image = My.Resources.Resources.DeleteHS
        Me.BorrarGruposToolStripMenuItem.Name = "BorrarGruposToolStripMenuItem"
        Me.BorrarGruposToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.BorrarGruposToolStripMenuItem.Text = "Borrar grupos"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(200, 6)
        '
        'VistasMenuItem
        '
        Me.VistasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuardarVistaActualToolStripMenuItem, Me.RecuperarVistaGuardadaToolStripMenuItem, Me.ToolStripSeparator37, Me.PuntoDeVistaToolStripMenuItem, Me.VistasPredefinidasToolStripMenuItem})
        Me.VistasMenuItem.Image = My.Resources.Resources.camera
        Me.VistasMenuItem.Name = "VistasMenuItem"
        Me.VistasMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.VistasMenuItem.Text = "Vistas"
        '
        'GuardarVistaActualToolStripMenuItem
        '
        Me.GuardarVistaActualToolStripMenuItem.Name = "GuardarVistaActualToolStripMenuItem"
        Me.GuardarVistaActualToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.GuardarVistaActualToolStripMenuItem.Text = "Guardar vista actual"
        '
        'RecuperarVistaGuardadaToolStripMenuItem
        '
        Me.RecuperarVistaGuardadaToolStripMenuItem.Name = "RecuperarVistaGuardadaToolStripMenuItem"
        Me.RecuperarVistaGuardadaToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RecuperarVistaGuardadaToolStripMenuItem.Text = "Recuperar vista guardada"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(204, 6)
        '
        'PuntoDeVistaToolStripMenuItem
        '
        Me.PuntoDeVistaToolStripMenuItem.Name = "PuntoDeVistaToolStripMenuItem"
        Me.PuntoDeVistaToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.PuntoDeVistaToolStripMenuItem.Text = "Punto de vista"
        '
        'VistasPredefinidasToolStripMenuItem
        '
        Me.VistasPredefinidasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VistaPlantaMenuItem, Me.VistaAlzadoXZMenuItem, Me.VistaAlzadoYZMenuItem, Me.ToolStripSeparator38, Me.VistaIsometricaMenuItem, Me.VistaAxonometricaMenuItem, Me.VistaCaballera455MenuItem, Me.VistaCaballera451MenuItem, Me.VistaCaballera305MenuItem, Me.VistaCaballera301MenuItem})
        Me.VistasPredefinidasToolStripMenuItem.Name = "VistasPredefinidasToolStripMenuItem"
        Me.VistasPredefinidasToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.VistasPredefinidasToolStripMenuItem.Text = "Vistas predefinidas"
        '
        'VistaPlantaMenuItem
        '
        Me.VistaPlantaMenuItem.Name = "VistaPlantaMenuItem"
        Me.VistaPlantaMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaPlantaMenuItem.Text = "Planta XY"
        '
        'VistaAlzadoXZMenuItem
        '
        Me.VistaAlzadoXZMenuItem.Name = "VistaAlzadoXZMenuItem"
        Me.VistaAlzadoXZMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaAlzadoXZMenuItem.Text = "Alzado XZ"
        '
        'VistaAlzadoYZMenuItem
        '
        Me.VistaAlzadoYZMenuItem.Name = "VistaAlzadoYZMenuItem"
        Me.VistaAlzadoYZMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaAlzadoYZMenuItem.Text = "Alzado YZ"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(179, 6)
        '
        'VistaIsometricaMenuItem
        '
        Me.VistaIsometricaMenuItem.Name = "VistaIsometricaMenuItem"
        Me.VistaIsometricaMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaIsometricaMenuItem.Text = "Isométrica"
        '
        'VistaAxonometricaMenuItem
        '
        Me.VistaAxonometricaMenuItem.Name = "VistaAxonometricaMenuItem"
        Me.VistaAxonometricaMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaAxonometricaMenuItem.Text = "Axonométrica"
        '
        'VistaCaballera455MenuItem
        '
        Me.VistaCaballera455MenuItem.Name = "VistaCaballera455MenuItem"
        Me.VistaCaballera455MenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaCaballera455MenuItem.Text = "Caballera 45º Ry=0.5"
        '
        'VistaCaballera451MenuItem
        '
        Me.VistaCaballera451MenuItem.Name = "VistaCaballera451MenuItem"
        Me.VistaCaballera451MenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaCaballera451MenuItem.Text = "Caballera 45º Ry=1"
        '
        'VistaCaballera305MenuItem
        '
        Me.VistaCaballera305MenuItem.Name = "VistaCaballera305MenuItem"
        Me.VistaCaballera305MenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaCaballera305MenuItem.Text = "Caballera 30º Ry=0.5"
        '
        'VistaCaballera301MenuItem
        '
        Me.VistaCaballera301MenuItem.Name = "VistaCaballera301MenuItem"
        Me.VistaCaballera301MenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VistaCaballera301MenuItem.Text = "Caballera 30º Ry=1"
        '
        'CalcularMenuItem
        '
        Me.CalcularMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculoElasticoMenuItem, Me.CalculoPDeltaMenuItem, Me.CalculoLineasInfluenciaMenuItem, Me.ToolStripSeparator4, Me.PreferenciasMenuItem})
        Me.CalcularMenuItem.Name = "CalcularMenuItem"
        Me.CalcularMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.CalcularMenuItem.Text = "Calcular"
        '
        'CalculoElasticoMenuItem
        '
        Me.CalculoElasticoMenuItem.Name = "CalculoElasticoMenuItem"
        Me.CalculoElasticoMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.CalculoElasticoMenuItem.Text = "Cálculo elástico lineal"
        '
        'CalculoPDeltaMenuItem
        '
        Me.CalculoPDeltaMenuItem.Name = "CalculoPDeltaMenuItem"
        Me.CalculoPDeltaMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.CalculoPDeltaMenuItem.Text = "Cálculo 2º orden (P-Delta)"
        '
        'CalculoLineasInfluenciaMenuItem
        '
        Me.CalculoLineasInfluenciaMenuItem.Name = "CalculoLineasInfluenciaMenuItem"
        Me.CalculoLineasInfluenciaMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.CalculoLineasInfluenciaMenuItem.Text = "Cálculo de líneas de influencia"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(231, 6)
        '
        'PreferenciasMenuItem
        '
        Me.PreferenciasMenuItem.Name = "PreferenciasMenuItem"
        Me.PreferenciasMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.PreferenciasMenuItem.Text = "Preferencias"
        '
        'DibujarMenuItem
        '
        Me.DibujarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RedibujarMenuItem, Me.OpcionesDibujoMenuItem, Me.ToolStripSeparator1, Me.GuardarDibujoComoMapaDeBitsToolStripMenuItem, Me.CopiarDibujoActualMenuItem})
        Me.DibujarMenuItem.Name = "DibujarMenuItem"
        Me.DibujarMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.DibujarMenuItem.Text = "Dibujar"
        '
        'RedibujarMenuItem
        '
        Me.RedibujarMenuItem.Image = My.Resources.Resources.Dibujar
        Me.RedibujarMenuItem.Name = "RedibujarMenuItem"
        Me.RedibujarMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RedibujarMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.RedibujarMenuItem.Text = "Redibujar"
        '
        'OpcionesDibujoMenuItem
        '
        Me.OpcionesDibujoMenuItem.Image = My.Resources.Resources.CheckBoxHS
        Me.OpcionesDibujoMenuItem.Name = "OpcionesDibujoMenuItem"
        Me.OpcionesDibujoMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.OpcionesDibujoMenuItem.Text = "Opciones de dibujo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(290, 6)
        '
        'GuardarDibujoComoMapaDeBitsToolStripMenuItem
        '
        Me.GuardarDibujoComoMapaDeBitsToolStripMenuItem.Name = "GuardarDibujoComoMapaDeBitsToolStripMenuItem"
        Me.GuardarDibujoComoMapaDeBitsToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.GuardarDibujoComoMapaDeBitsToolStripMenuItem.Text = "Guardar dibujo actual como mapa de bits"
        '
        'CopiarDibujoActualMenuItem
        '
        Me.CopiarDibujoActualMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopiarDibujoActualMenuItem.Name = "CopiarDibujoActualMenuItem"
        Me.CopiarDibujoActualMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.CopiarDibujoActualMenuItem.Text = "Copiar dibujo actual"
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirTextosMenuItem, Me.ImprimirGraficosMenuItem, Me.ExportarResultadosArchivoSeparador, Me.ExportarResultadosAArchivoMenuItem, Me.ResultadosMatricialSeparador, Me.ResultadosMatricialMenuItem})
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ImprimirTextosMenuItem
        '
        Me.ImprimirTextosMenuItem.Name = "ImprimirTextosMenuItem"
        Me.ImprimirTextosMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ImprimirTextosMenuItem.Text = "Datos y resultados numéricos"
        '
        'ImprimirGraficosMenuItem
        '
        Me.ImprimirGraficosMenuItem.Name = "ImprimirGraficosMenuItem"
        Me.ImprimirGraficosMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ImprimirGraficosMenuItem.Text = "Gráficos y dibujos"
        '
        'ExportarResultadosArchivoSeparador
        '
        Me.ExportarResultadosArchivoSeparador.Name = "ExportarResultadosArchivoSeparador"
        Me.ExportarResultadosArchivoSeparador.Size = New System.Drawing.Size(267, 6)
        '
        'ExportarResultadosAArchivoMenuItem
        '
        Me.ExportarResultadosAArchivoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarEsfuerzosMenuItem, Me.ExportarReaccionesMenuItem})
        Me.ExportarResultadosAArchivoMenuItem.Name = "ExportarResultadosAArchivoMenuItem"
        Me.ExportarResultadosAArchivoMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ExportarResultadosAArchivoMenuItem.Text = "Exportar resultados a archivo de texto"
        '
        'ExportarEsfuerzosMenuItem
        '
        Me.ExportarEsfuerzosMenuItem.Name = "ExportarEsfuerzosMenuItem"
        Me.ExportarEsfuerzosMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ExportarEsfuerzosMenuItem.Text = "Exportar esfuerzos"
        '
        'ExportarReaccionesMenuItem
        '
        Me.ExportarReaccionesMenuItem.Name = "ExportarReaccionesMenuItem"
        Me.ExportarReaccionesMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ExportarReaccionesMenuItem.Text = "Exportar reacciones"
        '
        'ResultadosMatricialSeparador
        '
        Me.ResultadosMatricialSeparador.Name = "ResultadosMatricialSeparador"
        Me.ResultadosMatricialSeparador.Size = New System.Drawing.Size(267, 6)
        '
        'ResultadosMatricialMenuItem
        '
        Me.ResultadosMatricialMenuItem.Name = "ResultadosMatricialMenuItem"
        Me.ResultadosMatricialMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ResultadosMatricialMenuItem.Text = "Resultados matricial"
        '
        'DimensionarMenuItem
        '
        Me.DimensionarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HormigonMenuItem, Me.AceroMenuItem})
        Me.DimensionarMenuItem.Name = "DimensionarMenuItem"
        Me.DimensionarMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.DimensionarMenuItem.Text = "Dimensionar"
        '
        'HormigonMenuItem
        '
        Me.HormigonMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ElementosFlexionMenuItem, Me.SoportesToolStripMenuItem, Me.DimZapatasMenuItem, Me.ToolStripSeparator21, Me.RenlaVanToolStripMenuItem})
        Me.HormigonMenuItem.Name = "HormigonMenuItem"
        Me.HormigonMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.HormigonMenuItem.Text = "Hormigón"
        '
        'ElementosFlexionMenuItem
        '
        Me.ElementosFlexionMenuItem.Name = "ElementosFlexionMenuItem"
        Me.ElementosFlexionMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ElementosFlexionMenuItem.Text = "Elementos a flexión"
        '
        'SoportesToolStripMenuItem
        '
        Me.SoportesToolStripMenuItem.Name = "SoportesToolStripMenuItem"
        Me.SoportesToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SoportesToolStripMenuItem.Text = "Soportes"
        '
        'DimZapatasMenuItem
        '
        Me.DimZapatasMenuItem.Name = "DimZapatasMenuItem"
        Me.DimZapatasMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DimZapatasMenuItem.Text = "Zapatas"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(173, 6)
        '
        'RenlaVanToolStripMenuItem
        '
        Me.RenlaVanToolStripMenuItem.Name = "RenlaVanToolStripMenuItem"
        Me.RenlaVanToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.RenlaVanToolStripMenuItem.Text = "Str Hormigón"
        '
        'AceroMenuItem
        '
        Me.AceroMenuItem.Name = "AceroMenuItem"
        Me.AceroMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.AceroMenuItem.Text = "Acero"
        Me.AceroMenuItem.Visible = False
        '
        'HerramientasMenuItem
        '
        Me.HerramientasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculadoraToolStripMenuItem})
        Me.HerramientasMenuItem.Name = "HerramientasMenuItem"
        Me.HerramientasMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.HerramientasMenuItem.Text = "Herramientas"
        '
        'CalculadoraToolStripMenuItem
        '
        Me.CalculadoraToolStripMenuItem.Image = CType(resources.GetObject("CalculadoraToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CalculadoraToolStripMenuItem.Name = "CalculadoraToolStripMenuItem"
        Me.CalculadoraToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.CalculadoraToolStripMenuItem.Text = "Calculadora"
        '
        'VentanaMenuItem
        '
        Me.VentanaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReglaMenuItem, Me.ToolStripSeparator28, Me.MostrarPanelIzquierdoMenuItem})
        Me.VentanaMenuItem.Name = "VentanaMenuItem"
        Me.VentanaMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.VentanaMenuItem.Text = "Ventana"
        '
        'ReglaMenuItem
        '
        Me.ReglaMenuItem.Name = "ReglaMenuItem"
        Me.ReglaMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ReglaMenuItem.Text = "Ver regla"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(196, 6)
        '
        'MostrarPanelIzquierdoMenuItem
        '
        Me.MostrarPanelIzquierdoMenuItem.Checked = True
        Me.MostrarPanelIzquierdoMenuItem.CheckOnClick = True
        Me.MostrarPanelIzquierdoMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MostrarPanelIzquierdoMenuItem.Name = "MostrarPanelIzquierdoMenuItem"
        Me.MostrarPanelIzquierdoMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.MostrarPanelIzquierdoMenuItem.Text = "Mostrar panel izquierdo"
        '
        'AyudaMenuItem
        '
        Me.AyudaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MostrarAyudaMenuItem, Me.ToolStripSeparator9, Me.TSM_Licencia, Me.TSM_Activar, Me.ToolStripSeparator39, Me.WebStrMenuItem, Me.AcercaDeSTRMenuItem})
        Me.AyudaMenuItem.Name = "AyudaMenuItem"
        Me.AyudaMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.AyudaMenuItem.Text = "?"
        '
        'MostrarAyudaMenuItem
        '
        Me.MostrarAyudaMenuItem.Name = "MostrarAyudaMenuItem"
        Me.MostrarAyudaMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.MostrarAyudaMenuItem.Text = "Ayuda"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(188, 6)
        '
        'TSM_Licencia
        '
        Me.TSM_Licencia.Name = "TSM_Licencia"
        Me.TSM_Licencia.Size = New System.Drawing.Size(191, 22)
        Me.TSM_Licencia.Text = "Licencia de uso"
        '
        'TSM_Activar
        '
        Me.TSM_Activar.Name = "TSM_Activar"
        Me.TSM_Activar.Size = New System.Drawing.Size(191, 22)
        Me.TSM_Activar.Text = "Activación de equipos"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(188, 6)
        '
        'WebStrMenuItem
        '
        Me.WebStrMenuItem.Name = "WebStrMenuItem"
        Me.WebStrMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.WebStrMenuItem.Text = "Web de LorraVel"
        '
        'AcercaDeSTRMenuItem
        '
        Me.AcercaDeSTRMenuItem.Name = "AcercaDeSTRMenuItem"
        Me.AcercaDeSTRMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.AcercaDeSTRMenuItem.Text = "Acerca de STR"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo, Me.LInfo1, Me.LInfo2, Me.TSPB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 740)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1016, 22)
        Me.StatusStrip1.TabIndex = 4
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(13, 17)
        Me.LInfo.Text = ".."
        Me.LInfo.ToolTipText = "Nombre de proyecto"
        '
        'LInfo1
        '
        Me.LInfo1.Name = "LInfo1"
        Me.LInfo1.Size = New System.Drawing.Size(13, 17)
        Me.LInfo1.Text = ".."
        '
        'LInfo2
        '
        Me.LInfo2.Name = "LInfo2"
        Me.LInfo2.Size = New System.Drawing.Size(13, 17)
        Me.LInfo2.Text = ".."
        '
        'TSPB
        '
        Me.TSPB.Name = "TSPB"
        Me.TSPB.Size = New System.Drawing.Size(100, 16)
        Me.TSPB.Visible = False
        '
        'TS2
        '
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_NombreProyecto, Me.SEP_Proyecto, Me.TSL_Hipotesis, Me.CoHipotesisTipo, Me.TSL_NumHipotesis, Me.CoHipotesisNumero, Me.BHipotesisPropiedades, Me.SeparadorInfo, Me.TSL_Info, Me.SeparadorInfoNudo, Me.TSL_InfoNudo, Me.SeparadorInfoBarra, Me.TSL_InfoBarra})
        Me.TS2.Location = New System.Drawing.Point(0, 49)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(1016, 25)
        Me.TS2.TabIndex = 6
        Me.TS2.Text = "ToolStrip2"
        '
        'TSL_NombreProyecto
        '
        Me.TSL_NombreProyecto.Name = "TSL_NombreProyecto"
        Me.TSL_NombreProyecto.Size = New System.Drawing.Size(54, 22)
        Me.TSL_NombreProyecto.Text = "Proyecto"
        Me.TSL_NombreProyecto.ToolTipText = "Nombre de proyecto"
        '
        'SEP_Proyecto
        '
        Me.SEP_Proyecto.Name = "SEP_Proyecto"
        Me.SEP_Proyecto.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Hipotesis
        '
        Me.TSL_Hipotesis.Name = "TSL_Hipotesis"
        Me.TSL_Hipotesis.Size = New System.Drawing.Size(56, 22)
        Me.TSL_Hipotesis.Text = "Hipótesis"
        '
        'CoHipotesisTipo
        '
        Me.CoHipotesisTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoHipotesisTipo.Name = "CoHipotesisTipo"
        Me.CoHipotesisTipo.Size = New System.Drawing.Size(121, 25)
        '
        'TSL_NumHipotesis
        '
        Me.TSL_NumHipotesis.Name = "TSL_NumHipotesis"
        Me.TSL_NumHipotesis.Size = New System.Drawing.Size(21, 22)
        Me.TSL_NumHipotesis.Text = "Nº"
        '
        'CoHipotesisNumero
        '
        Me.CoHipotesisNumero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoHipotesisNumero.Name = "CoHipotesisNumero"
        Me.CoHipotesisNumero.Size = New System.Drawing.Size(121, 25)
        '
        'BHipotesisPropiedades
        '
        Me.BHipotesisPropiedades.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BHipotesisPropiedades.Image = My.Resources.Resources.PropertiesHS
        Me.BHipotesisPropiedades.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BHipotesisPropiedades.Name = "BHipotesisPropiedades"
        Me.BHipotesisPropiedades.Size = New System.Drawing.Size(23, 22)
        Me.BHipotesisPropiedades.Text = "Editar hipótesis"
        '
        'SeparadorInfo
        '
        Me.SeparadorInfo.Name = "SeparadorInfo"
        Me.SeparadorInfo.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Info
        '
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(36, 22)
        Me.TSL_Info.Text = "(Info)"
        '
        'SeparadorInfoNudo
        '
        Me.SeparadorInfoNudo.Name = "SeparadorInfoNudo"
        Me.SeparadorInfoNudo.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_InfoNudo
        '
        Me.TSL_InfoNudo.Name = "TSL_InfoNudo"
        Me.TSL_InfoNudo.Size = New System.Drawing.Size(67, 22)
        Me.TSL_InfoNudo.Text = "(Info nudo)"
        '
        'SeparadorInfoBarra
        '
        Me.SeparadorInfoBarra.Name = "SeparadorInfoBarra"
        Me.SeparadorInfoBarra.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_InfoBarra
        '
        Me.TSL_InfoBarra.Name = "TSL_InfoBarra"
        Me.TSL_InfoBarra.Size = New System.Drawing.Size(66, 22)
        Me.TSL_InfoBarra.Text = "(Info barra)"
        '
        'SplitPanelIzda
        '
        Me.SplitPanelIzda.Dock = System.Windows.Forms.DockStyle.Left
        Me.SplitPanelIzda.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitPanelIzda.Location = New System.Drawing.Point(0, 74)
        Me.SplitPanelIzda.Name = "SplitPanelIzda"
        Me.SplitPanelIzda.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitPanelIzda.Panel1
        '
        Me.SplitPanelIzda.Panel1.AutoScroll = True
        Me.SplitPanelIzda.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_Barras)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_Apoyos)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_Nudos)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_CargasNudos)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_Cargas)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.PanelIzdaSup)
        '
        'SplitPanelIzda.Panel2
        '
        Me.SplitPanelIzda.Panel2.AutoScroll = True
        Me.SplitPanelIzda.Panel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.BFinalizar)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.BCalcular)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.BMateriales)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.BSecciones)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.BP_Cargas)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.BP_Apoyos)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.BP_Barras)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.BP_Nudos)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Nudos)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Barras)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Cargas)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Apoyos)
        Me.SplitPanelIzda.Panel2MinSize = 50
        Me.SplitPanelIzda.Size = New System.Drawing.Size(213, 666)
        Me.SplitPanelIzda.SplitterDistance = 404
        Me.SplitPanelIzda.TabIndex = 11
        '
        'TS_Barras
        '
        Me.TS_Barras.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_BarrasSeccion, Me.TSC_Seccion, Me.TSL_SeccionNombre, Me.ToolStripSeparator19, Me.TSL_BarrasMaterial, Me.TSC_Material, Me.TSL_MaterialNombre, Me.ToolStripSeparator20, Me.TSB_Rotulas})
        Me.TS_Barras.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_Barras.Location = New System.Drawing.Point(0, 26)
        Me.TS_Barras.Name = "TS_Barras"
        Me.TS_Barras.Size = New System.Drawing.Size(213, 171)
        Me.TS_Barras.TabIndex = 16
        Me.TS_Barras.Text = "ToolStrip3"
        Me.TS_Barras.Visible = False
        '
        'TSL_BarrasSeccion
        '
        Me.TSL_BarrasSeccion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.TSL_BarrasSeccion.Name = "TSL_BarrasSeccion"
        Me.TSL_BarrasSeccion.Size = New System.Drawing.Size(211, 13)
        Me.TSL_BarrasSeccion.Text = "Sección"
        '
        'TSC_Seccion
        '
        Me.TSC_Seccion.Name = "TSC_Seccion"
        Me.TSC_Seccion.Size = New System.Drawing.Size(209, 23)
        '
        'TSL_SeccionNombre
        '
        Me.TSL_SeccionNombre.Name = "TSL_SeccionNombre"
        Me.TSL_SeccionNombre.Size = New System.Drawing.Size(211, 15)
        Me.TSL_SeccionNombre.Text = "..."
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(211, 6)
        '
        'TSL_BarrasMaterial
        '
        Me.TSL_BarrasMaterial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.TSL_BarrasMaterial.Name = "TSL_BarrasMaterial"
        Me.TSL_BarrasMaterial.Size = New System.Drawing.Size(211, 13)
        Me.TSL_BarrasMaterial.Text = "Material"
        '
        'TSC_Material
        '
        Me.TSC_Material.Name = "TSC_Material"
        Me.TSC_Material.Size = New System.Drawing.Size(209, 23)
        '
        'TSL_MaterialNombre
        '
        Me.TSL_MaterialNombre.Name = "TSL_MaterialNombre"
        Me.TSL_MaterialNombre.Size = New System.Drawing.Size(211, 15)
        Me.TSL_MaterialNombre.Text = "..."
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(211, 6)
        '
        'TSB_Rotulas
        '
        Me.TSB_Rotulas.Image = My.Resources.Resources.Rotula
        Me.TSB_Rotulas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Rotulas.Name = "TSB_Rotulas"
        Me.TSB_Rotulas.Size = New System.Drawing.Size(211, 20)
        Me.TSB_Rotulas.Text = "Definir rótulas"
        Me.TSB_Rotulas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TS_Apoyos
        '
        Me.TS_Apoyos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_ApoyoFijo, Me.TSB_ApoyoHorizontal, Me.TSB_ApoyoVertical, Me.ToolStripSeparator6, Me.TSB_ApoyoEmpotramiento, Me.TSB_ApoyoEmpZLibre, Me.TSB_ApoyoEmpXYLibre, Me.ToolStripSeparator5, Me.TSB_MuelleGiro, Me.TSB_MuelleVertical, Me.TSB_MuelleHorizontal, Me.ToolStripSeparator8, Me.TSB_ApGiroYImpuesto, Me.TSB_ApDespZImpuesto, Me.TSB_ApDespXImpuesto, Me.ToolStripSeparator12, Me.TSB_ApoyoGeneral, Me.ToolStripSeparator15, Me.TSB_ApoyarSeleccion})
        Me.TS_Apoyos.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_Apoyos.Location = New System.Drawing.Point(0, 26)
        Me.TS_Apoyos.Name = "TS_Apoyos"
        Me.TS_Apoyos.Size = New System.Drawing.Size(196, 574)
        Me.TS_Apoyos.TabIndex = 142
        Me.TS_Apoyos.Text = "ToolStrip3"
        Me.TS_Apoyos.Visible = False
        '
        'TSB_ApoyoFijo
        '
        Me.TSB_ApoyoFijo.CheckOnClick = True
        Me.TSB_ApoyoFijo.Image = My.Resources.Resources.AP_FIJO
        Me.TSB_ApoyoFijo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApoyoFijo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApoyoFijo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyoFijo.Name = "TSB_ApoyoFijo"
        Me.TSB_ApoyoFijo.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApoyoFijo.Text = "  Apoyo fijo XYZ"
        '
        'TSB_ApoyoHorizontal
        '
        Me.TSB_ApoyoHorizontal.CheckOnClick = True
        Me.TSB_ApoyoHorizontal.Image = My.Resources.Resources.AP_Horizontal
        Me.TSB_ApoyoHorizontal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApoyoHorizontal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApoyoHorizontal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyoHorizontal.Name = "TSB_ApoyoHorizontal"
        Me.TSB_ApoyoHorizontal.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApoyoHorizontal.Text = "  Apoyo horizontal XY"
        '
        'TSB_ApoyoVertical
        '
        Me.TSB_ApoyoVertical.CheckOnClick = True
        Me.TSB_ApoyoVertical.Image = My.Resources.Resources.AP_Vertical
        Me.TSB_ApoyoVertical.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApoyoVertical.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApoyoVertical.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyoVertical.Name = "TSB_ApoyoVertical"
        Me.TSB_ApoyoVertical.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApoyoVertical.Text = "  Apoyo vertical Z"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(194, 6)
        '
        'TSB_ApoyoEmpotramiento
        '
        Me.TSB_ApoyoEmpotramiento.CheckOnClick = True
        Me.TSB_ApoyoEmpotramiento.Image = My.Resources.Resources.AP_Empotramiento
        Me.TSB_ApoyoEmpotramiento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApoyoEmpotramiento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApoyoEmpotramiento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyoEmpotramiento.Name = "TSB_ApoyoEmpotramiento"
        Me.TSB_ApoyoEmpotramiento.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApoyoEmpotramiento.Text = "  Empotramiento"
        '
        'TSB_ApoyoEmpZLibre
        '
        Me.TSB_ApoyoEmpZLibre.CheckOnClick = True
        Me.TSB_ApoyoEmpZLibre.Image = My.Resources.Resources.AP_Emp_Z_Libre
        Me.TSB_ApoyoEmpZLibre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApoyoEmpZLibre.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApoyoEmpZLibre.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyoEmpZLibre.Name = "TSB_ApoyoEmpZLibre"
        Me.TSB_ApoyoEmpZLibre.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApoyoEmpZLibre.Text = "  Empot. (Z libre)"
        '
        'TSB_ApoyoEmpXYLibre
        '
        Me.TSB_ApoyoEmpXYLibre.CheckOnClick = True
        Me.TSB_ApoyoEmpXYLibre.Image = My.Resources.Resources.AP_Emp_XY_Libre
        Me.TSB_ApoyoEmpXYLibre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApoyoEmpXYLibre.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApoyoEmpXYLibre.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyoEmpXYLibre.Name = "TSB_ApoyoEmpXYLibre"
        Me.TSB_ApoyoEmpXYLibre.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApoyoEmpXYLibre.Text = "  Empot. (XY libre)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(194, 6)
        '
        'TSB_MuelleGiro
        '
        Me.TSB_MuelleGiro.CheckOnClick = True
        Me.TSB_MuelleGiro.Image = My.Resources.Resources.MuelleGiro
        Me.TSB_MuelleGiro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_MuelleGiro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_MuelleGiro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MuelleGiro.Name = "TSB_MuelleGiro"
        Me.TSB_MuelleGiro.Size = New System.Drawing.Size(194, 36)
        Me.TSB_MuelleGiro.Text = "  K Muelle al giro Y"
        '
        'TSB_MuelleVertical
        '
        Me.TSB_MuelleVertical.CheckOnClick = True
        Me.TSB_MuelleVertical.Image = My.Resources.Resources.MuelleVertical
        Me.TSB_MuelleVertical.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_MuelleVertical.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_MuelleVertical.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MuelleVertical.Name = "TSB_MuelleVertical"
        Me.TSB_MuelleVertical.Size = New System.Drawing.Size(194, 36)
        Me.TSB_MuelleVertical.Text = "  K Muelle vertical Z"
        '
        'TSB_MuelleHorizontal
        '
        Me.TSB_MuelleHorizontal.CheckOnClick = True
        Me.TSB_MuelleHorizontal.Image = My.Resources.Resources.MuelleHorizontal
        Me.TSB_MuelleHorizontal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_MuelleHorizontal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_MuelleHorizontal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MuelleHorizontal.Name = "TSB_MuelleHorizontal"
        Me.TSB_MuelleHorizontal.Size = New System.Drawing.Size(194, 36)
        Me.TSB_MuelleHorizontal.Text = "  K Muelle horizontal X"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(194, 6)
        '
        'TSB_ApGiroYImpuesto
        '
        Me.TSB_ApGiroYImpuesto.CheckOnClick = True
        Me.TSB_ApGiroYImpuesto.Image = My.Resources.Resources.ApGiroImpuesto
        Me.TSB_ApGiroYImpuesto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApGiroYImpuesto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApGiroYImpuesto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApGiroYImpuesto.Name = "TSB_ApGiroYImpuesto"
        Me.TSB_ApGiroYImpuesto.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApGiroYImpuesto.Text = "  Giro Y impuesto"
        '
        'TSB_ApDespZImpuesto
        '
        Me.TSB_ApDespZImpuesto.CheckOnClick = True
        Me.TSB_ApDespZImpuesto.Image = My.Resources.Resources.ApDespl_Z_Impuesta
        Me.TSB_ApDespZImpuesto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApDespZImpuesto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApDespZImpuesto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApDespZImpuesto.Name = "TSB_ApDespZImpuesto"
        Me.TSB_ApDespZImpuesto.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApDespZImpuesto.Text = "  Despl. Z impuesto"
        '
        'TSB_ApDespXImpuesto
        '
        Me.TSB_ApDespXImpuesto.CheckOnClick = True
        Me.TSB_ApDespXImpuesto.Image = My.Resources.Resources.ApDespl_X_Impuesto
        Me.TSB_ApDespXImpuesto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApDespXImpuesto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApDespXImpuesto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApDespXImpuesto.Name = "TSB_ApDespXImpuesto"
        Me.TSB_ApDespXImpuesto.Size = New System.Drawing.Size(194, 36)
        Me.TSB_ApDespXImpuesto.Text = "  Despl. X impuesto"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(194, 6)
        '
        'TSB_ApoyoGeneral
        '
        Me.TSB_ApoyoGeneral.CheckOnClick = True
        Me.TSB_ApoyoGeneral.Image = My.Resources.Resources.CheckBoxHS
        Me.TSB_ApoyoGeneral.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApoyoGeneral.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApoyoGeneral.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyoGeneral.Name = "TSB_ApoyoGeneral"
        Me.TSB_ApoyoGeneral.Size = New System.Drawing.Size(194, 20)
        Me.TSB_ApoyoGeneral.Text = "  Otros apoyos"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(194, 6)
        '
        'TSB_ApoyarSeleccion
        '
        Me.TSB_ApoyarSeleccion.Image = My.Resources.Resources.Seleccionar
        Me.TSB_ApoyarSeleccion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ApoyarSeleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyarSeleccion.Name = "TSB_ApoyarSeleccion"
        Me.TSB_ApoyarSeleccion.Size = New System.Drawing.Size(194, 20)
        Me.TSB_ApoyarSeleccion.Text = "  Apoyar selección"
        '
        'TS_Nudos
        '
        Me.TS_Nudos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_NudosDefinirMalla, Me.TSB_MallaMostrar, Me.TSB_MallaAlinear, Me.ToolStripSeparator18, Me.TSB_NudosDefinirEjes, Me.TSB_EjesMostrar, Me.TSB_EjesAlinearNudos})
        Me.TS_Nudos.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_Nudos.Location = New System.Drawing.Point(0, 26)
        Me.TS_Nudos.Name = "TS_Nudos"
        Me.TS_Nudos.Size = New System.Drawing.Size(213, 162)
        Me.TS_Nudos.TabIndex = 3
        Me.TS_Nudos.Text = "ToolStrip3"
        Me.TS_Nudos.Visible = False
        '
        'TSB_NudosDefinirMalla
        '
        Me.TSB_NudosDefinirMalla.Image = My.Resources.Resources.Malla
        Me.TSB_NudosDefinirMalla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_NudosDefinirMalla.Name = "TSB_NudosDefinirMalla"
        Me.TSB_NudosDefinirMalla.Size = New System.Drawing.Size(211, 20)
        Me.TSB_NudosDefinirMalla.Text = "Definición de malla"
        '
        'TSB_MallaMostrar
        '
        Me.TSB_MallaMostrar.CheckOnClick = True
        Me.TSB_MallaMostrar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSB_MallaMostrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MallaMostrar.Name = "TSB_MallaMostrar"
        Me.TSB_MallaMostrar.Size = New System.Drawing.Size(211, 19)
        Me.TSB_MallaMostrar.Text = "Mostrar malla"
        Me.TSB_MallaMostrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSB_MallaMostrar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'TSB_MallaAlinear
        '
        Me.TSB_MallaAlinear.CheckOnClick = True
        Me.TSB_MallaAlinear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSB_MallaAlinear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MallaAlinear.Name = "TSB_MallaAlinear"
        Me.TSB_MallaAlinear.Size = New System.Drawing.Size(211, 19)
        Me.TSB_MallaAlinear.Text = "Alinear nudos"
        Me.TSB_MallaAlinear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSB_MallaAlinear.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(211, 6)
        '
        'TSB_NudosDefinirEjes
        '
        Me.TSB_NudosDefinirEjes.Image = My.Resources.Resources.ShowGridlines2HS
        Me.TSB_NudosDefinirEjes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_NudosDefinirEjes.Name = "TSB_NudosDefinirEjes"
        Me.TSB_NudosDefinirEjes.Size = New System.Drawing.Size(211, 20)
        Me.TSB_NudosDefinirEjes.Text = "Ejes de referencia"
        '
        'TSB_EjesMostrar
        '
        Me.TSB_EjesMostrar.CheckOnClick = True
        Me.TSB_EjesMostrar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSB_EjesMostrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EjesMostrar.Name = "TSB_EjesMostrar"
        Me.TSB_EjesMostrar.Size = New System.Drawing.Size(211, 19)
        Me.TSB_EjesMostrar.Text = "Mostrar ejes"
        Me.TSB_EjesMostrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSB_EjesMostrar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'TSB_EjesAlinearNudos
        '
        Me.TSB_EjesAlinearNudos.CheckOnClick = True
        Me.TSB_EjesAlinearNudos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSB_EjesAlinearNudos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EjesAlinearNudos.Name = "TSB_EjesAlinearNudos"
        Me.TSB_EjesAlinearNudos.Size = New System.Drawing.Size(211, 19)
        Me.TSB_EjesAlinearNudos.Text = "Alinear nudos"
        Me.TSB_EjesAlinearNudos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSB_EjesAlinearNudos.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'TS_CargasNudos
        '
        Me.TS_CargasNudos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_PX, Me.TSB_PY, Me.TSB_PZ, Me.TSB_MX, Me.TSB_MY, Me.TSB_MZ, Me.ToolStripSeparator31, Me.TSB_CargarSelNudos})
        Me.TS_CargasNudos.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_CargasNudos.Location = New System.Drawing.Point(0, 26)
        Me.TS_CargasNudos.Name = "TS_CargasNudos"
        Me.TS_CargasNudos.Size = New System.Drawing.Size(213, 293)
        Me.TS_CargasNudos.TabIndex = 18
        Me.TS_CargasNudos.Text = "ToolStrip1"
        Me.TS_CargasNudos.Visible = False
        '
        'TSB_PX
        '
        Me.TSB_PX.CheckOnClick = True
        Me.TSB_PX.Image = My.Resources.Resources.PX
        Me.TSB_PX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_PX.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_PX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PX.Name = "TSB_PX"
        Me.TSB_PX.Size = New System.Drawing.Size(211, 36)
        Me.TSB_PX.Text = "Carga dirección X"
        '
        'TSB_PY
        '
        Me.TSB_PY.CheckOnClick = True
        Me.TSB_PY.Image = My.Resources.Resources.PY
        Me.TSB_PY.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_PY.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_PY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PY.Name = "TSB_PY"
        Me.TSB_PY.Size = New System.Drawing.Size(211, 36)
        Me.TSB_PY.Text = "Carga dirección Y"
        '
        'TSB_PZ
        '
        Me.TSB_PZ.CheckOnClick = True
        Me.TSB_PZ.Image = My.Resources.Resources.PZ
        Me.TSB_PZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_PZ.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_PZ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PZ.Name = "TSB_PZ"
        Me.TSB_PZ.Size = New System.Drawing.Size(211, 36)
        Me.TSB_PZ.Text = "Carga dirección Z"
        '
        'TSB_MX
        '
        Me.TSB_MX.CheckOnClick = True
        Me.TSB_MX.Image = My.Resources.Resources.MX
        Me.TSB_MX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_MX.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_MX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MX.Name = "TSB_MX"
        Me.TSB_MX.Size = New System.Drawing.Size(211, 36)
        Me.TSB_MX.Text = "Momento dirección X"
        '
        'TSB_MY
        '
        Me.TSB_MY.CheckOnClick = True
        Me.TSB_MY.Image = My.Resources.Resources.MY
        Me.TSB_MY.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_MY.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_MY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MY.Name = "TSB_MY"
        Me.TSB_MY.Size = New System.Drawing.Size(211, 36)
        Me.TSB_MY.Text = "Momento dirección Y"
        '
        'TSB_MZ
        '
        Me.TSB_MZ.CheckOnClick = True
        Me.TSB_MZ.Image = My.Resources.Resources.MZ
        Me.TSB_MZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_MZ.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_MZ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MZ.Name = "TSB_MZ"
        Me.TSB_MZ.Size = New System.Drawing.Size(211, 36)
        Me.TSB_MZ.Text = "Momento dirección Z"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(211, 6)
        '
        'TSB_CargarSelNudos
        '
        Me.TSB_CargarSelNudos.Image = My.Resources.Resources.Seleccionar
        Me.TSB_CargarSelNudos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_CargarSelNudos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CargarSelNudos.Name = "TSB_CargarSelNudos"
        Me.TSB_CargarSelNudos.Size = New System.Drawing.Size(211, 20)
        Me.TSB_CargarSelNudos.Text = "  Cargar selección"
        '
        'TS_Cargas
        '
        Me.TS_Cargas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Estados, Me.ToolStripSeparator22, Me.TSB_CargasNudos, Me.TSB_CargasBarras, Me.ToolStripSeparator23, Me.TSB_ArchivoEsfuerzos, Me.TSB_PesoPropio, Me.TSB_Pretensado})
        Me.TS_Cargas.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_Cargas.Location = New System.Drawing.Point(0, 26)
        Me.TS_Cargas.Name = "TS_Cargas"
        Me.TS_Cargas.Size = New System.Drawing.Size(213, 162)
        Me.TS_Cargas.TabIndex = 141
        Me.TS_Cargas.Text = "Cargas"
        Me.TS_Cargas.Visible = False
        '
        'TSB_Estados
        '
        Me.TSB_Estados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_Estados.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Estados.Name = "TSB_Estados"
        Me.TSB_Estados.Size = New System.Drawing.Size(211, 19)
        Me.TSB_Estados.Text = "Hipótesis de carga"
        Me.TSB_Estados.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(211, 6)
        '
        'TSB_CargasNudos
        '
        Me.TSB_CargasNudos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_CargasNudos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CargasNudos.Name = "TSB_CargasNudos"
        Me.TSB_CargasNudos.Size = New System.Drawing.Size(211, 19)
        Me.TSB_CargasNudos.Text = "Cargas en nudos"
        Me.TSB_CargasNudos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TSB_CargasBarras
        '
        Me.TSB_CargasBarras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_CargasBarras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CargasBarras.Name = "TSB_CargasBarras"
        Me.TSB_CargasBarras.Size = New System.Drawing.Size(211, 19)
        Me.TSB_CargasBarras.Text = "Cargas en barras"
        Me.TSB_CargasBarras.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(211, 6)
        '
        'TSB_ArchivoEsfuerzos
        '
        Me.TSB_ArchivoEsfuerzos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_ArchivoEsfuerzos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ArchivoEsfuerzos.Name = "TSB_ArchivoEsfuerzos"
        Me.TSB_ArchivoEsfuerzos.Size = New System.Drawing.Size(211, 19)
        Me.TSB_ArchivoEsfuerzos.Text = "Archivo de esfuerzos"
        Me.TSB_ArchivoEsfuerzos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TSB_PesoPropio
        '
        Me.TSB_PesoPropio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_PesoPropio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PesoPropio.Name = "TSB_PesoPropio"
        Me.TSB_PesoPropio.Size = New System.Drawing.Size(211, 19)
        Me.TSB_PesoPropio.Text = "Peso propio"
        Me.TSB_PesoPropio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TSB_Pretensado
        '
        Me.TSB_Pretensado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_Pretensado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Pretensado.Name = "TSB_Pretensado"
        Me.TSB_Pretensado.Size = New System.Drawing.Size(211, 19)
        Me.TSB_Pretensado.Text = "Pretensado"
        Me.TSB_Pretensado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelIzdaSup
        '
        Me.PanelIzdaSup.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PanelIzdaSup.Controls.Add(Me.LTituloPanel)
        Me.PanelIzdaSup.Controls.Add(Me.BPanelIzqCerrar)
        Me.PanelIzdaSup.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelIzdaSup.Location = New System.Drawing.Point(0, 0)
        Me.PanelIzdaSup.Name = "PanelIzdaSup"
        Me.PanelIzdaSup.Size = New System.Drawing.Size(213, 26)
        Me.PanelIzdaSup.TabIndex = 2
        '
        'LTituloPanel
        '
        Me.LTituloPanel.AutoSize = True
        Me.LTituloPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTituloPanel.ForeColor = System.Drawing.Color.White
        Me.LTituloPanel.Location = New System.Drawing.Point(12, 6)
        Me.LTituloPanel.Name = "LTituloPanel"
        Me.LTituloPanel.Size = New System.Drawing.Size(11, 13)
        Me.LTituloPanel.TabIndex = 3
        Me.LTituloPanel.Text = "."
        '
        'BPanelIzqCerrar
        '
        Me.BPanelIzqCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPanelIzqCerrar.BackColor = System.Drawing.Color.Transparent
        Me.BPanelIzqCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPanelIzqCerrar.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BPanelIzqCerrar.Image = CType(resources.GetObject("BPanelIzqCerrar.Image"), System.Drawing.Image)
        Me.BPanelIzqCerrar.Location = New System.Drawing.Point(189, 1)
        Me.BPanelIzqCerrar.Name = "BPanelIzqCerrar"
        Me.BPanelIzqCerrar.Size = New System.Drawing.Size(21, 23)
        Me.BPanelIzqCerrar.TabIndex = 3
        Me.BPanelIzqCerrar.UseVisualStyleBackColor = False
        '
        'BFinalizar
        '
        Me.BFinalizar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFinalizar.BackColor = System.Drawing.SystemColors.Control
        Me.BFinalizar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BFinalizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BFinalizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BFinalizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BFinalizar.Location = New System.Drawing.Point(0, 225)
        Me.BFinalizar.Name = "BFinalizar"
        Me.BFinalizar.Size = New System.Drawing.Size(213, 30)
        Me.BFinalizar.TabIndex = 14
        Me.BFinalizar.Text = "FINALIZAR ACCION"
        Me.BFinalizar.UseVisualStyleBackColor = False
        '
        'BCalcular
        '
        Me.BCalcular.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCalcular.BackColor = System.Drawing.SystemColors.Control
        Me.BCalcular.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BCalcular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCalcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCalcular.Image = My.Resources.Resources.services
        Me.BCalcular.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCalcular.Location = New System.Drawing.Point(0, 194)
        Me.BCalcular.Name = "BCalcular"
        Me.BCalcular.Size = New System.Drawing.Size(213, 30)
        Me.BCalcular.TabIndex = 13
        Me.BCalcular.Text = "CALCULAR"
        Me.BCalcular.UseVisualStyleBackColor = False
        '
        'BMateriales
        '
        Me.BMateriales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMateriales.BackColor = System.Drawing.SystemColors.Control
        Me.BMateriales.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BMateriales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BMateriales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BMateriales.Image = My.Resources.Resources.Material
        Me.BMateriales.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BMateriales.Location = New System.Drawing.Point(0, 160)
        Me.BMateriales.Name = "BMateriales"
        Me.BMateriales.Size = New System.Drawing.Size(213, 30)
        Me.BMateriales.TabIndex = 12
        Me.BMateriales.Text = "MATERIALES"
        Me.BMateriales.UseVisualStyleBackColor = False
        '
        'BSecciones
        '
        Me.BSecciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSecciones.BackColor = System.Drawing.SystemColors.Control
        Me.BSecciones.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BSecciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSecciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSecciones.Image = My.Resources.Resources.Seccion
        Me.BSecciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BSecciones.Location = New System.Drawing.Point(0, 129)
        Me.BSecciones.Name = "BSecciones"
        Me.BSecciones.Size = New System.Drawing.Size(213, 30)
        Me.BSecciones.TabIndex = 11
        Me.BSecciones.Text = "SECCIONES"
        Me.BSecciones.UseVisualStyleBackColor = False
        '
        'BP_Cargas
        '
        Me.BP_Cargas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BP_Cargas.BackColor = System.Drawing.SystemColors.Control
        Me.BP_Cargas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BP_Cargas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BP_Cargas.Location = New System.Drawing.Point(179, 94)
        Me.BP_Cargas.Name = "BP_Cargas"
        Me.BP_Cargas.Size = New System.Drawing.Size(34, 30)
        Me.BP_Cargas.TabIndex = 10
        Me.BP_Cargas.Text = "..."
        Me.BP_Cargas.UseVisualStyleBackColor = False
        '
        'BP_Apoyos
        '
        Me.BP_Apoyos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BP_Apoyos.BackColor = System.Drawing.SystemColors.Control
        Me.BP_Apoyos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BP_Apoyos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BP_Apoyos.Location = New System.Drawing.Point(179, 63)
        Me.BP_Apoyos.Name = "BP_Apoyos"
        Me.BP_Apoyos.Size = New System.Drawing.Size(34, 30)
        Me.BP_Apoyos.TabIndex = 9
        Me.BP_Apoyos.Text = "..."
        Me.BP_Apoyos.UseVisualStyleBackColor = False
        '
        'BP_Barras
        '
        Me.BP_Barras.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BP_Barras.BackColor = System.Drawing.SystemColors.Control
        Me.BP_Barras.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BP_Barras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BP_Barras.Location = New System.Drawing.Point(179, 32)
        Me.BP_Barras.Name = "BP_Barras"
        Me.BP_Barras.Size = New System.Drawing.Size(34, 30)
        Me.BP_Barras.TabIndex = 8
        Me.BP_Barras.Text = "..."
        Me.BP_Barras.UseVisualStyleBackColor = False
        '
        'BP_Nudos
        '
        Me.BP_Nudos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BP_Nudos.BackColor = System.Drawing.SystemColors.Control
        Me.BP_Nudos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BP_Nudos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BP_Nudos.Location = New System.Drawing.Point(179, 1)
        Me.BP_Nudos.Name = "BP_Nudos"
        Me.BP_Nudos.Size = New System.Drawing.Size(34, 30)
        Me.BP_Nudos.TabIndex = 7
        Me.BP_Nudos.Text = "..."
        Me.BP_Nudos.UseVisualStyleBackColor = False
        '
        'RaP_Nudos
        '
        Me.RaP_Nudos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaP_Nudos.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaP_Nudos.BackColor = System.Drawing.SystemColors.Control
        Me.RaP_Nudos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Nudos.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RaP_Nudos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Nudos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaP_Nudos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaP_Nudos.Image = My.Resources.Resources.Nudo
        Me.RaP_Nudos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RaP_Nudos.Location = New System.Drawing.Point(0, 1)
        Me.RaP_Nudos.Name = "RaP_Nudos"
        Me.RaP_Nudos.Size = New System.Drawing.Size(178, 30)
        Me.RaP_Nudos.TabIndex = 0
        Me.RaP_Nudos.Text = "   NUDOS"
        Me.RaP_Nudos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RaP_Nudos.UseVisualStyleBackColor = False
        '
        'RaP_Barras
        '
        Me.RaP_Barras.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaP_Barras.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaP_Barras.BackColor = System.Drawing.SystemColors.Control
        Me.RaP_Barras.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Barras.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RaP_Barras.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Barras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaP_Barras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaP_Barras.Image = My.Resources.Resources.Barra
        Me.RaP_Barras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RaP_Barras.Location = New System.Drawing.Point(0, 32)
        Me.RaP_Barras.Name = "RaP_Barras"
        Me.RaP_Barras.Size = New System.Drawing.Size(178, 30)
        Me.RaP_Barras.TabIndex = 2
        Me.RaP_Barras.Text = "   BARRAS"
        Me.RaP_Barras.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RaP_Barras.UseVisualStyleBackColor = False
        '
        'RaP_Cargas
        '
        Me.RaP_Cargas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaP_Cargas.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaP_Cargas.BackColor = System.Drawing.SystemColors.Control
        Me.RaP_Cargas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Cargas.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RaP_Cargas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Cargas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaP_Cargas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaP_Cargas.Image = My.Resources.Resources.Cargas1
        Me.RaP_Cargas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RaP_Cargas.Location = New System.Drawing.Point(0, 94)
        Me.RaP_Cargas.Name = "RaP_Cargas"
        Me.RaP_Cargas.Size = New System.Drawing.Size(178, 30)
        Me.RaP_Cargas.TabIndex = 4
        Me.RaP_Cargas.Text = "   CARGAS"
        Me.RaP_Cargas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RaP_Cargas.UseVisualStyleBackColor = False
        '
        'RaP_Apoyos
        '
        Me.RaP_Apoyos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaP_Apoyos.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaP_Apoyos.BackColor = System.Drawing.SystemColors.Control
        Me.RaP_Apoyos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Apoyos.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RaP_Apoyos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Apoyos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaP_Apoyos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaP_Apoyos.Image = My.Resources.Resources.Apoyos
        Me.RaP_Apoyos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RaP_Apoyos.Location = New System.Drawing.Point(0, 63)
        Me.RaP_Apoyos.Name = "RaP_Apoyos"
        Me.RaP_Apoyos.Size = New System.Drawing.Size(178, 30)
        Me.RaP_Apoyos.TabIndex = 3
        Me.RaP_Apoyos.Text = "   APOYOS"
        Me.RaP_Apoyos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RaP_Apoyos.UseVisualStyleBackColor = False
        '
        'P_Visu_Ley
        '
        Me.P_Visu_Ley.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_Visu_Ley.AutoScroll = True
        Me.P_Visu_Ley.BackColor = System.Drawing.SystemColors.Control
        Me.P_Visu_Ley.Controls.Add(Me.p_env)
        Me.P_Visu_Ley.Controls.Add(Me._f_fff_3)
        Me.P_Visu_Ley.Controls.Add(Me.p_val_punt)
        Me.P_Visu_Ley.Controls.Add(Me.B_tipos_esf)
        Me.P_Visu_Ley.Controls.Add(Me.BRedMomentos)
        Me.P_Visu_Ley.Controls.Add(Me.L_VISUAL)
        Me.P_Visu_Ley.Location = New System.Drawing.Point(36, 36)
        Me.P_Visu_Ley.Name = "P_Visu_Ley"
        Me.P_Visu_Ley.Size = New System.Drawing.Size(207, 372)
        Me.P_Visu_Ley.TabIndex = 17
        Me.P_Visu_Ley.Visible = False
        '
        'p_env
        '
        Me.p_env.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p_env.BackColor = System.Drawing.Color.Transparent
        Me.p_env.Controls.Add(Me._O_MAXMIN_0)
        Me.p_env.Controls.Add(Me._O_MAXMIN_1)
        Me.p_env.Controls.Add(Me._O_MAXMIN_2)
        Me.p_env.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_env.Location = New System.Drawing.Point(3, 293)
        Me.p_env.Name = "p_env"
        Me.p_env.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_env.Size = New System.Drawing.Size(201, 37)
        Me.p_env.TabIndex = 137
        Me.p_env.TabStop = False
        Me.p_env.Visible = False
        '
        '_O_MAXMIN_0
        '
        Me._O_MAXMIN_0.AutoSize = True
        Me._O_MAXMIN_0.BackColor = System.Drawing.Color.Transparent
        Me._O_MAXMIN_0.Checked = True
        Me._O_MAXMIN_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._O_MAXMIN_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._O_MAXMIN_0.Location = New System.Drawing.Point(4, 11)
        Me._O_MAXMIN_0.Name = "_O_MAXMIN_0"
        Me._O_MAXMIN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._O_MAXMIN_0.Size = New System.Drawing.Size(80, 17)
        Me._O_MAXMIN_0.TabIndex = 9
        Me._O_MAXMIN_0.TabStop = True
        Me._O_MAXMIN_0.Text = "MAX && MIN"
        Me._O_MAXMIN_0.UseVisualStyleBackColor = False
        '
        '_O_MAXMIN_1
        '
        Me._O_MAXMIN_1.AutoSize = True
        Me._O_MAXMIN_1.BackColor = System.Drawing.Color.Transparent
        Me._O_MAXMIN_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._O_MAXMIN_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._O_MAXMIN_1.Location = New System.Drawing.Point(93, 11)
        Me._O_MAXMIN_1.Name = "_O_MAXMIN_1"
        Me._O_MAXMIN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._O_MAXMIN_1.Size = New System.Drawing.Size(48, 17)
        Me._O_MAXMIN_1.TabIndex = 10
        Me._O_MAXMIN_1.Text = "MAX"
        Me._O_MAXMIN_1.UseVisualStyleBackColor = False
        '
        '_O_MAXMIN_2
        '
        Me._O_MAXMIN_2.AutoSize = True
        Me._O_MAXMIN_2.BackColor = System.Drawing.Color.Transparent
        Me._O_MAXMIN_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._O_MAXMIN_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._O_MAXMIN_2.Location = New System.Drawing.Point(150, 11)
        Me._O_MAXMIN_2.Name = "_O_MAXMIN_2"
        Me._O_MAXMIN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._O_MAXMIN_2.Size = New System.Drawing.Size(45, 17)
        Me._O_MAXMIN_2.TabIndex = 11
        Me._O_MAXMIN_2.Text = "MIN"
        Me._O_MAXMIN_2.UseVisualStyleBackColor = False
        '
        '_f_fff_3
        '
        Me._f_fff_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._f_fff_3.BackColor = System.Drawing.Color.Transparent
        Me._f_fff_3.Controls.Add(Me.T_UNA_B)
        Me._f_fff_3.Controls.Add(Me._o_b_s_0)
        Me._f_fff_3.Controls.Add(Me._o_b_s_1)
        Me._f_fff_3.Controls.Add(Me._o_b_s_2)
        Me._f_fff_3.ForeColor = System.Drawing.SystemColors.Highlight
        Me._f_fff_3.Location = New System.Drawing.Point(3, 229)
        Me._f_fff_3.Name = "_f_fff_3"
        Me._f_fff_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._f_fff_3.Size = New System.Drawing.Size(201, 58)
        Me._f_fff_3.TabIndex = 136
        Me._f_fff_3.TabStop = False
        Me._f_fff_3.Text = "Ver diagrama"
        '
        'T_UNA_B
        '
        Me.T_UNA_B.AcceptsReturn = True
        Me.T_UNA_B.BackColor = System.Drawing.Color.White
        Me.T_UNA_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_UNA_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_UNA_B.Location = New System.Drawing.Point(82, 15)
        Me.T_UNA_B.MaxLength = 0
        Me.T_UNA_B.Name = "T_UNA_B"
        Me.T_UNA_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_UNA_B.Size = New System.Drawing.Size(41, 20)
        Me.T_UNA_B.TabIndex = 6
        Me.T_UNA_B.Visible = False
        '
        '_o_b_s_0
        '
        Me._o_b_s_0.AutoSize = True
        Me._o_b_s_0.BackColor = System.Drawing.Color.Transparent
        Me._o_b_s_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_b_s_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_b_s_0.Location = New System.Drawing.Point(4, 17)
        Me._o_b_s_0.Name = "_o_b_s_0"
        Me._o_b_s_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_b_s_0.Size = New System.Drawing.Size(72, 17)
        Me._o_b_s_0.TabIndex = 5
        Me._o_b_s_0.Text = "Una barra"
        Me._o_b_s_0.UseVisualStyleBackColor = False
        '
        '_o_b_s_1
        '
        Me._o_b_s_1.AutoSize = True
        Me._o_b_s_1.BackColor = System.Drawing.Color.Transparent
        Me._o_b_s_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_b_s_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_b_s_1.Location = New System.Drawing.Point(113, 36)
        Me._o_b_s_1.Name = "_o_b_s_1"
        Me._o_b_s_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_b_s_1.Size = New System.Drawing.Size(72, 17)
        Me._o_b_s_1.TabIndex = 7
        Me._o_b_s_1.Text = "Selección"
        Me._o_b_s_1.UseVisualStyleBackColor = False
        '
        '_o_b_s_2
        '
        Me._o_b_s_2.AutoSize = True
        Me._o_b_s_2.BackColor = System.Drawing.Color.Transparent
        Me._o_b_s_2.Checked = True
        Me._o_b_s_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_b_s_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_b_s_2.Location = New System.Drawing.Point(4, 36)
        Me._o_b_s_2.Name = "_o_b_s_2"
        Me._o_b_s_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_b_s_2.Size = New System.Drawing.Size(103, 17)
        Me._o_b_s_2.TabIndex = 8
        Me._o_b_s_2.TabStop = True
        Me._o_b_s_2.Text = "Todas las barras"
        Me._o_b_s_2.UseVisualStyleBackColor = False
        '
        'p_val_punt
        '
        Me.p_val_punt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p_val_punt.BackColor = System.Drawing.Color.Transparent
        Me.p_val_punt.Controls.Add(Me.c_n_p)
        Me.p_val_punt.Controls.Add(Me.ChMinimos)
        Me.p_val_punt.Controls.Add(Me.ChMaximos)
        Me.p_val_punt.Controls.Add(Me.c_valores)
        Me.p_val_punt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.p_val_punt.Location = New System.Drawing.Point(3, 156)
        Me.p_val_punt.Name = "p_val_punt"
        Me.p_val_punt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_val_punt.Size = New System.Drawing.Size(201, 67)
        Me.p_val_punt.TabIndex = 135
        Me.p_val_punt.TabStop = False
        Me.p_val_punt.Text = "Ver valores numéricos"
        '
        'c_n_p
        '
        Me.c_n_p.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c_n_p.BackColor = System.Drawing.Color.White
        Me.c_n_p.Cursor = System.Windows.Forms.Cursors.Default
        Me.c_n_p.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_n_p.ForeColor = System.Drawing.SystemColors.WindowText
        Me.c_n_p.Location = New System.Drawing.Point(112, 16)
        Me.c_n_p.Name = "c_n_p"
        Me.c_n_p.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.c_n_p.Size = New System.Drawing.Size(83, 21)
        Me.c_n_p.TabIndex = 4
        '
        'ChMinimos
        '
        Me.ChMinimos.AutoSize = True
        Me.ChMinimos.BackColor = System.Drawing.Color.Transparent
        Me.ChMinimos.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMinimos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMinimos.Location = New System.Drawing.Point(99, 40)
        Me.ChMinimos.Name = "ChMinimos"
        Me.ChMinimos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMinimos.Size = New System.Drawing.Size(86, 17)
        Me.ChMinimos.TabIndex = 134
        Me.ChMinimos.Text = "Val. mínimos"
        Me.ChMinimos.UseVisualStyleBackColor = False
        '
        'ChMaximos
        '
        Me.ChMaximos.AutoSize = True
        Me.ChMaximos.BackColor = System.Drawing.Color.Transparent
        Me.ChMaximos.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMaximos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMaximos.Location = New System.Drawing.Point(5, 40)
        Me.ChMaximos.Name = "ChMaximos"
        Me.ChMaximos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMaximos.Size = New System.Drawing.Size(87, 17)
        Me.ChMaximos.TabIndex = 133
        Me.ChMaximos.Text = "Val. máximos"
        Me.ChMaximos.UseVisualStyleBackColor = False
        '
        'c_valores
        '
        Me.c_valores.AutoSize = True
        Me.c_valores.BackColor = System.Drawing.Color.Transparent
        Me.c_valores.Cursor = System.Windows.Forms.Cursors.Default
        Me.c_valores.ForeColor = System.Drawing.SystemColors.ControlText
        Me.c_valores.Location = New System.Drawing.Point(5, 18)
        Me.c_valores.Name = "c_valores"
        Me.c_valores.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.c_valores.Size = New System.Drawing.Size(102, 17)
        Me.c_valores.TabIndex = 3
        Me.c_valores.Text = "Nº puntos/barra"
        Me.c_valores.UseVisualStyleBackColor = False
        '
        'B_tipos_esf
        '
        Me.B_tipos_esf.BackColor = System.Drawing.SystemColors.Control
        Me.B_tipos_esf.Cursor = System.Windows.Forms.Cursors.Default
        Me.B_tipos_esf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_tipos_esf.Location = New System.Drawing.Point(3, 3)
        Me.B_tipos_esf.Name = "B_tipos_esf"
        Me.B_tipos_esf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_tipos_esf.Size = New System.Drawing.Size(201, 51)
        Me.B_tipos_esf.TabIndex = 133
        Me.B_tipos_esf.Text = "Diagrama"
        Me.B_tipos_esf.UseVisualStyleBackColor = False
        '
        'BRedMomentos
        '
        Me.BRedMomentos.BackColor = System.Drawing.SystemColors.Control
        Me.BRedMomentos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRedMomentos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRedMomentos.Location = New System.Drawing.Point(3, 73)
        Me.BRedMomentos.Name = "BRedMomentos"
        Me.BRedMomentos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRedMomentos.Size = New System.Drawing.Size(201, 25)
        Me.BRedMomentos.TabIndex = 134
        Me.BRedMomentos.Text = "Redistribuir momentos"
        Me.BRedMomentos.UseVisualStyleBackColor = False
        Me.BRedMomentos.Visible = False
        '
        'L_VISUAL
        '
        Me.L_VISUAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_VISUAL.BackColor = System.Drawing.Color.Transparent
        Me.L_VISUAL.Controls.Add(Me.T_factor)
        Me.L_VISUAL.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_VISUAL.Location = New System.Drawing.Point(3, 104)
        Me.L_VISUAL.Name = "L_VISUAL"
        Me.L_VISUAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_VISUAL.Size = New System.Drawing.Size(201, 46)
        Me.L_VISUAL.TabIndex = 43
        Me.L_VISUAL.TabStop = False
        Me.L_VISUAL.Text = "Escala visualización"
        '
        'T_factor
        '
        Me.T_factor.AcceptsReturn = True
        Me.T_factor.BackColor = System.Drawing.Color.White
        Me.T_factor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_factor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_factor.Location = New System.Drawing.Point(31, 20)
        Me.T_factor.MaxLength = 0
        Me.T_factor.Name = "T_factor"
        Me.T_factor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_factor.Size = New System.Drawing.Size(76, 20)
        Me.T_factor.TabIndex = 2
        Me.T_factor.Text = "1"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(213, 74)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 666)
        Me.Splitter1.TabIndex = 13
        Me.Splitter1.TabStop = False
        '
        'TS_Resultados
        '
        Me.TS_Resultados.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS_Resultados.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.T_1, Me.ToolStripLabel6, Me.T_2, Me.ToolStripSeparator30, Me.ToolStripLabel7, Me.LResultadoMaximo, Me.ToolStripLabel9, Me.LResultadoMinimo})
        Me.TS_Resultados.Location = New System.Drawing.Point(216, 715)
        Me.TS_Resultados.Name = "TS_Resultados"
        Me.TS_Resultados.Size = New System.Drawing.Size(800, 25)
        Me.TS_Resultados.TabIndex = 145
        Me.TS_Resultados.Text = "ToolStrip1"
        Me.TS_Resultados.Visible = False
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripLabel4.Text = "Barra"
        '
        'T_1
        '
        Me.T_1.Name = "T_1"
        Me.T_1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(108, 22)
        Me.ToolStripLabel6.Text = "Coordenada x local"
        '
        'T_2
        '
        Me.T_2.Name = "T_2"
        Me.T_2.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel7.Text = "Máximo"
        '
        'LResultadoMaximo
        '
        Me.LResultadoMaximo.Name = "LResultadoMaximo"
        Me.LResultadoMaximo.Size = New System.Drawing.Size(13, 22)
        Me.LResultadoMaximo.Text = ".."
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripLabel9.Text = "Mínimo"
        '
        'LResultadoMinimo
        '
        Me.LResultadoMinimo.Name = "LResultadoMinimo"
        Me.LResultadoMinimo.Size = New System.Drawing.Size(13, 22)
        Me.LResultadoMinimo.Text = ".."
        '
        'NudoContextMenu
        '
        Me.NudoContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropiedadesNudoMenuItem, Me.DesplazarNudoMenuItem, Me.ToolStripSeparator26, Me.TSM_CargasNudo, Me.ToolStripSeparator7, Me.BorrarNudoMenuItem})
        Me.NudoContextMenu.Name = "NudoContextMenu"
        Me.NudoContextMenu.Size = New System.Drawing.Size(140, 104)
        '
        'PropiedadesNudoMenuItem
        '
        Me.PropiedadesNudoMenuItem.Image = My.Resources.Resources.PropertiesHS
        Me.PropiedadesNudoMenuItem.Name = "PropiedadesNudoMenuItem"
        Me.PropiedadesNudoMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.PropiedadesNudoMenuItem.Text = "Propiedades"
        '
        'DesplazarNudoMenuItem
        '
        Me.DesplazarNudoMenuItem.Name = "DesplazarNudoMenuItem"
        Me.DesplazarNudoMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.DesplazarNudoMenuItem.Text = "Desplazar"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(136, 6)
        '
        'TSM_CargasNudo
        '
        Me.TSM_CargasNudo.Name = "TSM_CargasNudo"
        Me.TSM_CargasNudo.Size = New System.Drawing.Size(139, 22)
        Me.TSM_CargasNudo.Text = "Cargas"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(136, 6)
        '
        'BorrarNudoMenuItem
        '
        Me.BorrarNudoMenuItem.Image = My.Resources.Resources.DeleteHS
        Me.BorrarNudoMenuItem.Name = "BorrarNudoMenuItem"
        Me.BorrarNudoMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.BorrarNudoMenuItem.Text = "Borrar"
        '
        'BarraContextMenu
        '
        Me.BarraContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropiedadesBarraMenuItem, Me.DividirBarraMenuItem, Me.ToolStripSeparator27, Me.TSM_CargasBarra, Me.ToolStripSeparator11, Me.BorrarBarraMenuItem})
        Me.BarraContextMenu.Name = "BarraContextMenu"
        Me.BarraContextMenu.Size = New System.Drawing.Size(140, 104)
        '
        'PropiedadesBarraMenuItem
        '
        Me.PropiedadesBarraMenuItem.Image = My.Resources.Resources.PropertiesHS
        Me.PropiedadesBarraMenuItem.Name = "PropiedadesBarraMenuItem"
        Me.PropiedadesBarraMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.PropiedadesBarraMenuItem.Text = "Propiedades"
        '
        'DividirBarraMenuItem
        '
        Me.DividirBarraMenuItem.Name = "DividirBarraMenuItem"
        Me.DividirBarraMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.DividirBarraMenuItem.Text = "Dividir"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(136, 6)
        '
        'TSM_CargasBarra
        '
        Me.TSM_CargasBarra.Name = "TSM_CargasBarra"
        Me.TSM_CargasBarra.Size = New System.Drawing.Size(139, 22)
        Me.TSM_CargasBarra.Text = "Cargas"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(136, 6)
        '
        'BorrarBarraMenuItem
        '
        Me.BorrarBarraMenuItem.Image = My.Resources.Resources.DeleteHS
        Me.BorrarBarraMenuItem.Name = "BorrarBarraMenuItem"
        Me.BorrarBarraMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.BorrarBarraMenuItem.Text = "Borrar"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel1.Controls.Add(Me.P_Visu_Ley)
        Me.Panel1.Controls.Add(Me.PanelScrollHorizontal)
        Me.Panel1.Controls.Add(Me.PanelScrollVertical)
        Me.Panel1.Controls.Add(Me.PanelReglaIzquierda)
        Me.Panel1.Controls.Add(Me.PanelReglaSuperior)
        Me.Panel1.Controls.Add(Me.PanelZoom)
        Me.Panel1.Controls.Add(Me.P1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(216, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 666)
        Me.Panel1.TabIndex = 150
        '
        'PanelScrollHorizontal
        '
        Me.PanelScrollHorizontal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelScrollHorizontal.Controls.Add(Me.HS1)
        Me.PanelScrollHorizontal.Location = New System.Drawing.Point(0, 648)
        Me.PanelScrollHorizontal.Name = "PanelScrollHorizontal"
        Me.PanelScrollHorizontal.Size = New System.Drawing.Size(783, 18)
        Me.PanelScrollHorizontal.TabIndex = 148
        '
        'HS1
        '
        Me.HS1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HS1.Location = New System.Drawing.Point(1, 1)
        Me.HS1.Maximum = 369
        Me.HS1.Name = "HS1"
        Me.HS1.Size = New System.Drawing.Size(782, 17)
        Me.HS1.TabIndex = 9
        Me.HS1.Value = 70
        '
        'PanelScrollVertical
        '
        Me.PanelScrollVertical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelScrollVertical.Controls.Add(Me.VS1)
        Me.PanelScrollVertical.Location = New System.Drawing.Point(782, 0)
        Me.PanelScrollVertical.Name = "PanelScrollVertical"
        Me.PanelScrollVertical.Size = New System.Drawing.Size(18, 649)
        Me.PanelScrollVertical.TabIndex = 147
        '
        'VS1
        '
        Me.VS1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VS1.LargeChange = 5
        Me.VS1.Location = New System.Drawing.Point(1, 1)
        Me.VS1.Maximum = 94
        Me.VS1.Minimum = -90
        Me.VS1.Name = "VS1"
        Me.VS1.Size = New System.Drawing.Size(17, 648)
        Me.VS1.TabIndex = 9
        Me.VS1.Value = 35
        '
        'PanelReglaIzquierda
        '
        Me.PanelReglaIzquierda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelReglaIzquierda.Controls.Add(Me.PictReglaV)
        Me.PanelReglaIzquierda.Location = New System.Drawing.Point(0, 29)
        Me.PanelReglaIzquierda.Name = "PanelReglaIzquierda"
        Me.PanelReglaIzquierda.Size = New System.Drawing.Size(30, 620)
        Me.PanelReglaIzquierda.TabIndex = 146
        '
        'PictReglaV
        '
        Me.PictReglaV.BackColor = System.Drawing.Color.White
        Me.PictReglaV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictReglaV.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictReglaV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictReglaV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PictReglaV.Location = New System.Drawing.Point(0, 0)
        Me.PictReglaV.Name = "PictReglaV"
        Me.PictReglaV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictReglaV.Size = New System.Drawing.Size(30, 620)
        Me.PictReglaV.TabIndex = 141
        Me.PictReglaV.TabStop = False
        '
        'PanelReglaSuperior
        '
        Me.PanelReglaSuperior.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelReglaSuperior.Controls.Add(Me.PictReglaH)
        Me.PanelReglaSuperior.Location = New System.Drawing.Point(29, 0)
        Me.PanelReglaSuperior.Name = "PanelReglaSuperior"
        Me.PanelReglaSuperior.Size = New System.Drawing.Size(756, 30)
        Me.PanelReglaSuperior.TabIndex = 145
        '
        'PictReglaH
        '
        Me.PictReglaH.BackColor = System.Drawing.Color.White
        Me.PictReglaH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictReglaH.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictReglaH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictReglaH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PictReglaH.Location = New System.Drawing.Point(0, 0)
        Me.PictReglaH.Name = "PictReglaH"
        Me.PictReglaH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictReglaH.Size = New System.Drawing.Size(756, 30)
        Me.PictReglaH.TabIndex = 140
        Me.PictReglaH.TabStop = False
        '
        'PanelZoom
        '
        Me.PanelZoom.Location = New System.Drawing.Point(0, 0)
        Me.PanelZoom.Name = "PanelZoom"
        Me.PanelZoom.Size = New System.Drawing.Size(30, 30)
        Me.PanelZoom.TabIndex = 144
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.SystemColors.Control
        Me.P1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.P1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P1.Location = New System.Drawing.Point(0, 0)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(800, 666)
        Me.P1.TabIndex = 143
        Me.P1.TabStop = False
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 762)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TS_Resultados)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.SplitPanelIzda)
        Me.Controls.Add(Me.TS2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FMain"
        Me.Text = "STR Cálculo de Estructuras"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.SplitPanelIzda.Panel1.ResumeLayout(False)
        Me.SplitPanelIzda.Panel1.PerformLayout()
        Me.SplitPanelIzda.Panel2.ResumeLayout(False)
        CType(Me.SplitPanelIzda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanelIzda.ResumeLayout(False)
        Me.TS_Barras.ResumeLayout(False)
        Me.TS_Barras.PerformLayout()
        Me.TS_Apoyos.ResumeLayout(False)
        Me.TS_Apoyos.PerformLayout()
        Me.TS_Nudos.ResumeLayout(False)
        Me.TS_Nudos.PerformLayout()
        Me.TS_CargasNudos.ResumeLayout(False)
        Me.TS_CargasNudos.PerformLayout()
        Me.TS_Cargas.ResumeLayout(False)
        Me.TS_Cargas.PerformLayout()
        Me.PanelIzdaSup.ResumeLayout(False)
        Me.PanelIzdaSup.PerformLayout()
        Me.P_Visu_Ley.ResumeLayout(False)
        Me.p_env.ResumeLayout(False)
        Me.p_env.PerformLayout()
        Me._f_fff_3.ResumeLayout(False)
        Me._f_fff_3.PerformLayout()
        Me.p_val_punt.ResumeLayout(False)
        Me.p_val_punt.PerformLayout()
        Me.L_VISUAL.ResumeLayout(False)
        Me.L_VISUAL.PerformLayout()
        Me.TS_Resultados.ResumeLayout(False)
        Me.TS_Resultados.PerformLayout()
        Me.NudoContextMenu.ResumeLayout(False)
        Me.BarraContextMenu.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PanelScrollHorizontal.ResumeLayout(False)
        Me.PanelScrollVertical.ResumeLayout(False)
        Me.PanelReglaIzquierda.ResumeLayout(False)
        CType(Me.PictReglaV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelReglaSuperior.ResumeLayout(False)
        CType(Me.PictReglaH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
