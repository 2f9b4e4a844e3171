Imports System.Globalization
Imports System.Threading

' Ventanas de cargas y contornos de una sección: incrementos de carga (FCargasIncrementos) y
' generación de contornos en rejilla (FGenerarContornos).
Public Class ArreglosFormulariosTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    Private Shared Function Control(F As Form, Nombre As String) As Control
        Return F.Controls.Find(Nombre, True)(0)
    End Function

    ' El usuario pone la carga [2] en la línea de incremento y la vuelve a quitar: regresa a su
    ' sitio entre [1] y [3], no al final de la lista.
    <Fact>
    Public Sub Incrementos_QuitarDevuelveLaCargaASuSitio()
        Dim Cargas As New ColCargas
        For Each Nombre In {"G", "Q", "W"}
            Cargas.Add(New ClCarga With {.Nombre = Nombre})
        Next
        Using F As New FCargasIncrementos With {.z_Cargas = Cargas, .ShowInTaskbar = False}
            F.Show()
            Dim Todas = CType(Control(F, "ListaTodas"), ListBox)
            Todas.SelectedIndex = 1
            CType(Control(F, "BPoner"), Button).PerformClick()
            CType(Control(F, "ListaSel"), ListBox).SelectedIndex = 0
            CType(Control(F, "BQuitar"), Button).PerformClick()
            Assert.Equal({"[1] G", "[2] Q", "[3] W"}, Todas.Items.Cast(Of String).ToArray)
        End Using
    End Sub

    ' La rejilla lista todos los contornos aunque uno no tenga material; y una fila copiada entera
    ' y pegada en la fila nueva añade un contorno en vez de cambiar el que se copió.
    <Fact>
    Public Sub GenerarContornos_SinMaterialYPegarFilaEntera()
        Dim S As New ClSeccion
        Dim H As New CMaterial(CMaterial.TipoMaterial.Hormigon, "kN", "m", CMaterial.Normativas.Ehe08)
        Dim Mats As New ColMateriales
        Mats.Add(H)
        S.ColContornos.Add("Hueco", False, ClContorno.TiposContorno.Rectangular, 0.2, 0.1, 0, 0, 0, 0, Nothing, S.UdLon, Nothing, "")
        S.ColContornos.Add("Alma", False, ClContorno.TiposContorno.Rectangular, 0.5, 0.3, 0, 0, 0, 0, H, S.UdLon, Nothing, "")
        Using F As New FGenerarContornos With {.z_Seccion = S, .z_Materiales = Mats, .ShowInTaskbar = False}
            F.Show()
            Dim G As DataGridView = CType(Control(F, "StrGr"), TelreVia.StrGrid).StrGr
            Assert.Equal(3, G.Rows.Count)
            Assert.Equal("Alma", G(2, 1).Value)
            Clipboard.SetText(String.Join(vbTab, {"Rectangular", "Hormigon", "Alma2", "1", "0,3", "0,5", "0", "2"}))
            G.CurrentCell = G(0, 2)
            CType(Control(F, "ToolStrip1"), ToolStrip).Items("TSB_Pegar").PerformClick()
            CType(Control(F, "ToolStrip1"), ToolStrip).Items("TSB_Aceptar").PerformClick()
            Assert.Equal(3, S.ColContornos.Count)
            Assert.Equal("Alma", S.ColContornos(2).Nombre)
            Assert.Equal("Alma2", S.ColContornos(3).Nombre)
        End Using
    End Sub
End Class
