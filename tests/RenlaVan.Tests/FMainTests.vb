Imports System.Reflection
Imports BelreMex.EHE08

''' <summary>
''' Ventana principal: tabla de redondos (área, peso y capacidad con el fyd del acero y la situación),
''' conversor de unidades, y las ventanas que abre (materiales, acerca de, pandeo, N-M, armadura mínima,
''' fluencia, proyecto, configuración). En el proceso de pruebas la comprobación de licencia de ZalmeLix
''' que hace la carga de FMain rechaza el nombre del ejecutable (no es RENLAVAN.EXE) y termina el proceso,
''' así que las pruebas empiezan detrás de ella y llaman a cada manejador como lo haría su botón o su menú.
''' Los diálogos modales se cierran desde la prueba y se comprueba cuál se abrió.
''' </summary>
Public Class FMainTests

    Public Sub New()
        FijarCultura()
        ModFunciones.LeerConfiguracion()
    End Sub

    ''' <summary>FMain con lo que pone su carga tras la comprobación: el acero, las situaciones y el nº de redondos.</summary>
    Private Shared Function Cargar() As FMain
        Dim F As New FMain
        GetType(FMain).GetField("Material", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(F,
            New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08))
        RellenaComboTiposSituacion(F.CoSituacion)
        F.CoNRedondos.Items.Add("1")
        F.CoNRedondos.SelectedIndex = 0
        F.CoSituacion.SelectedIndex = 0
        Return F
    End Function

    Private Shared Sub Manejador(F As FMain, Nombre As String)
        GetType(FMain).GetMethod(Nombre, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub FMain_TablaDeRedondosYConversor()
        Using C As New CerradorDialogos, F = Cargar()
            Dim Fyd = 420 / 1.15                 ' B 420 del hormigón armado por defecto, persistente
            Assert.Equal(Fyd, Num(F.P_Fyd.Text), 2)
            Assert.Equal(8, F.LV.Items.Count)
            Dim Fila = F.LV.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "16")
            Dim Area = Math.PI / 4 * 1.6 ^ 2      ' 1 barra
            Assert.Equal(Area, Num(Fila.SubItems(1).Text), 2)
            Assert.Equal(Area * 7850 / 10000, Num(Fila.SubItems(2).Text), 2)
            Assert.Equal(Area * 100 * Fyd / 1000, Num(Fila.SubItems(3).Text), 1)

            ' Situación extraordinaria: γs = 1
            F.CoSituacion.SelectedIndex = 2
            Assert.Equal(420, Num(F.P_Fyd.Text), 2)

            F.RaFuerza.Checked = True
            F.T1.Text = "10"
            Assert.Equal(10 / 9.80665, Num(F.T2.Text), 3)
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub

    ''' <summary>Cada botón o menú abre su ventana (el cerrador la cierra y anota su tipo).</summary>
    <Theory>
    <InlineData("b_pandeo_Click", "FPandeo")>
    <InlineData("ArmaduraMínimaToolStripMenuItem_Click", "FArmaduraMinima")>
    <InlineData("BFluencia_Click", "FFluencia")>
    <InlineData("BCortante_Click", "FCortante")>
    <InlineData("BCortanteACI_Click", "FCortanteAci")>
    <InlineData("BApoyos_Click", "FApoyos")>
    <InlineData("BFisura_Click", "FFisuracion")>
    <InlineData("BPunzonamiento_Click", "FPunzonamiento")>
    <InlineData("BFlexionT_Click", "FFlexionSimpleT")>
    <InlineData("BPilares_Click", "FPilares")>
    <InlineData("BTorsion_Click", "FTorsion")>
    <InlineData("BMensulas_Click", "FMensulaCorta")>
    <InlineData("b_anclaje_Click", "FSolapesAnclajes")>
    <InlineData("BMuros_Click", "FMuro")>
    <InlineData("BZapatas_Click", "FZapatas")>
    <InlineData("BZapata_Click", "FZapatasLista")>
    <InlineData("BVigasFlexion_Click", "FVigas")>
    <InlineData("MaterialesToolStripMenuItem_Click", "FHormigon")>
    <InlineData("AcercaDeStrHormigónToolStripMenuItem_Click", "FAcercaDe")>
    <InlineData("TSB_ProyectoNuevo_Click", "FProyecto")>
    <InlineData("PropiedadesProyecto_Click", "FProyecto")>
    <InlineData("ConfiguraciónToolStripMenuItem_Click", "FConfiguracion")>
    Public Sub FMain_AbreSuVentana(Manejador_ As String, Ventana As String)
        Using C As New CerradorDialogos, F = Cargar()
            Manejador(F, Manejador_)
            Assert.True(C.Todo.StartsWith(Ventana & ":"), C.Todo)
            Assert.DoesNotContain("Exception", C.Todo)
        End Using
    End Sub
End Class
