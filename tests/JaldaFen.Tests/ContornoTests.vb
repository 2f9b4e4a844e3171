Imports System.Globalization
Imports System.Threading

' Ventana de un contorno (FContorno, la abre FSeccion con Nuevo contorno y Editar): vértices por
' coordenadas editados y añadidos en la rejilla, y dimensiones de la T nombradas como se dibujan.
Public Class ContornoTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    Private Shared Function Control(F As Form, Nombre As String) As Control
        Return F.Controls.Find(Nombre, True)(0)
    End Function

    ''' <summary>Escribe Texto en la celda como el usuario: entra, edita y sale de ella.</summary>
    Private Shared Sub Escribir(G As DataGridView, Columna As Integer, Fila As Integer, Texto As String)
        G.CurrentCell = G(Columna, Fila)
        G.BeginEdit(True)
        G.EditingControl.Text = Texto
        G.EndEdit()
        If Columna < 3 Then G.CurrentCell = G(Columna + 1, Fila)
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub PorCoordenadas_EditarYAnadirVertices()
        Using F As New FContorno With {.z_Contorno = New ClContorno("m"), .ShowInTaskbar = False}
            F.Show()
            CType(Control(F, "BT_14"), RadioButton).Checked = True
            F.TD0.Text = "0,5"
            F.TD1.Text = "0,3"
            CType(Control(F, "BT_16"), RadioButton).Checked = True
            Dim G As DataGridView = CType(Control(F, "DataGr"), TelreVia.StrGrid).StrGr
            ' El vértice 2 (0.15, 0.5) baja a v = 0.6: A = 0.3 · 0.5 + 0.3 · 0.1 / 2
            Escribir(G, 2, 1, "0,6")
            Assert.Equal(0.6, F.z_Contorno.ColVertices.Item(2).vc, 9)
            Assert.Equal("0,1650", Control(F, "LContornoAx").Text)
            ' Un vértice nuevo en la fila "*"
            Escribir(G, 1, 4, "0,1")
            Escribir(G, 2, 4, "0,05")
            Assert.Equal(5, F.z_Contorno.ColVertices.Count)
            Assert.Equal(0.1, F.z_Contorno.ColVertices.Item(5).uc, 9)
            Assert.Equal(0.05, F.z_Contorno.ColVertices.Item(5).vc, 9)
        End Using
    End Sub

    ' La v crece hacia abajo en el dibujo: la T lleva el ala arriba y vg se mide desde arriba.
    <Fact>
    Public Sub ContornoT_DimensionesComoSeDibujan()
        Using F As New FContorno With {.z_Contorno = New ClContorno("m"), .ShowInTaskbar = False}
            F.Show()
            CType(Control(F, "BT_2"), RadioButton).Checked = True
            Dim Valores As New Dictionary(Of String, String) From {{"Canto H", "0,5"}, {"Ancho superior", "0,6"}, {"Canto superior", "0,1"}, {"Ancho inferior", "0,2"}}
            Dim L As Label() = {F.LD0, F.LD1, F.LD2, F.LD3}
            Dim T As TextBox() = {F.TD0, F.TD1, F.TD2, F.TD3}
            For I As Integer = 0 To 3
                T(I).Text = Valores(L(I).Text)
            Next
            ' Ala 0.6 x 0.1 arriba y alma 0.2 x 0.4: vg = (0.06 · 0.05 + 0.08 · 0.3) / 0.14
            Assert.Equal("0,1929", Control(F, "LContornoYg").Text)
            ' y la de ala abajo se llama T invertida (como la ve FSeccion)
            Assert.Equal("T invertida", ClContorno.DimeNombreTipoContorno(ClContorno.TiposContorno.T_invertida))
        End Using
    End Sub

    ' Un círculo (un hueco, por ejemplo) llevado a su sitio con Δu se sigue viendo: el dibujo se
    ' vuelve a encajar, como al escribir el diámetro.
    <Fact>
    Public Sub Circular_MovidoConIncrementoSeDibuja()
        Using F As New FContorno With {.z_Contorno = New ClContorno("m"), .ShowInTaskbar = False}
            F.Show()
            CType(Control(F, "BT_15"), RadioButton).Checked = True
            F.TD0.Text = "0,1"
            Dim P As Control = Control(F, "PContorno")
            Using Bmp As New Bitmap(P.Width, P.Height)
                P.DrawToBitmap(Bmp, New Rectangle(Point.Empty, Bmp.Size))
                F.TIncremento_u.Text = "0,5"
                P.DrawToBitmap(Bmp, New Rectangle(Point.Empty, Bmp.Size))
                ' El borde negro del círculo (las flechas de los ejes son azules)
                Assert.True(Enumerable.Range(0, Bmp.Width * Bmp.Height).Count(Function(K) Bmp.GetPixel(K Mod Bmp.Width, K \ Bmp.Width).GetBrightness < 0.2) > 100)
            End Using
        End Using
    End Sub
End Class
