Imports System.Globalization
Imports System.Threading

' Pruebas de la rejilla StrGrid puesta en un formulario, como la usan las partes que la alojan
Public Class StrGridTests

    Private Shared Function NuevaRejilla(frm As Form) As TelreVia.StrGrid
        Dim grid As New TelreVia.StrGrid With {.Dock = DockStyle.Fill}
        grid.MostrarPanelSuperior = False
        grid.MostrarPanelInferior = True
        frm.Controls.Add(grid)
        grid.StrGr.Columns.Add("Nombre", "Nombre")
        grid.StrGr.Columns.Add("Carga", "Carga")
        grid.StrGr.Rows.Add("A", "1.5")
        grid.StrGr.Rows.Add("B", "3")
        frm.Show()
        Return grid
    End Function

    <Fact>
    Public Sub StrGrid_LeeCeldasYSumaLaColumna()
        Dim anterior As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Using frm As New Form
            Dim grid As TelreVia.StrGrid = NuevaRejilla(frm)
            Assert.Equal("B", grid.Texto(0, 1))
            Assert.Equal(1.5, grid.ValorD(1, 0))
            ' El indexador (columna, fila) de la DataGridView queda a la vista
            Assert.Equal("3", grid.StrGr(1, 1).Value)
            Assert.True(grid.PieSumar(1, "0.00"))
            Assert.Equal("4.50", grid.StrGrPie.Columns(1).HeaderText)
            Assert.True(grid.PieContar(0))
            Assert.Equal("2", grid.StrGrPie.Columns(0).HeaderText)
        End Using
        Thread.CurrentThread.CurrentCulture = anterior
    End Sub

    ' Pegar una fila copiada de una hoja de cálculo (acaba en salto de línea) no toca la fila siguiente
    <Fact>
    Public Sub Pegar_FilaDeHojaDeCalculoNoBorraLaSiguiente()
        Using frm As New Form
            Dim grid As TelreVia.StrGrid = NuevaRejilla(frm)
            grid.StrGr.CurrentCell = grid.StrGr(0, 0)
            Clipboard.SetText("C" & vbTab & "7" & vbCrLf)
            grid.StrGr.Pegar()
            Assert.Equal("C", grid.Texto(0, 0))
            Assert.Equal("7", grid.Texto(1, 0))
            Assert.Equal("B", grid.Texto(0, 1))
            Assert.Equal("3", grid.Texto(1, 1))
        End Using
    End Sub

    ' F3 de FGrDatos con la celda aún en edición: la tecla llega al KeyPreview del formulario, que graba
    <Fact>
    Public Sub CeldaEnEdicion_LaTeclaLlegaAlFormulario()
        Using frm As New Form With {.KeyPreview = True}
            Dim teclas As New List(Of Keys)
            AddHandler frm.KeyDown, Sub(s, e) teclas.Add(e.KeyCode)
            Dim grid As TelreVia.StrGrid = NuevaRejilla(frm)
            grid.StrGr.CurrentCell = grid.StrGr(0, 1)
            grid.StrGr.BeginEdit(True)
            Dim ed As Control = grid.StrGr.EditingControl
            ed.WindowTarget.OnMessage(Message.Create(ed.Handle, &H100, New IntPtr(Keys.F3), IntPtr.Zero))
            Assert.Contains(Keys.F3, teclas)
        End Using
    End Sub

End Class
