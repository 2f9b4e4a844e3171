Imports System.IO

' Ayudas de los formularios (Intro como tabulador, menús emergentes) y el listado impreso de una tabla
Public Class FormularioTests

    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    ' Intro pasa al control siguiente del formulario, como el tabulador
    <Fact>
    Public Sub IntroComoTabulador_PasaAlControlSiguiente()
        Dim ventana As New Windows.Forms.Form
        Dim a As New TextBox, b As New TextBox With {.Top = 40}
        ventana.Controls.AddRange({a, b})
        ventana.Show()
        a.Focus()
        Dim tecla As New KeyEventArgs(Keys.Enter)
        Form.__Eventos.KeyDown_TabConEnter(tecla)
        Assert.True(tecla.Handled)
        Assert.True(b.Focused)
        ventana.Close()
    End Sub

    ' __PopUp presta los elementos del menú a un menú emergente y vuelve; cada elemento hace su trabajo y, al cerrarse, los
    ' elementos vuelven a su menú en su orden
    <Fact>
    Public Sub PopUp_MuestraElMenuYDevuelveSusElementos()
        Dim ventana As New Windows.Forms.Form
        Dim boton As New Button
        ventana.Controls.Add(boton)
        ventana.Show()
        Dim pulsado As String = ""
        Dim menu As New ToolStripMenuItem("Imprimir")
        menu.DropDownItems.Add("Datos", Nothing, Sub() pulsado = "Datos")
        Dim resultados = menu.DropDownItems.Add("Resultados", Nothing, Sub() pulsado = "Resultados")
        Assert.True(Form.Control.__Menu.__PopUp(boton, menu, 5, 5))
        Dim emergente = DirectCast(resultados.Owner, ContextMenuStrip)
        Assert.Equal(0, menu.DropDownItems.Count)
        Assert.Equal(2, emergente.Items.Count)
        resultados.PerformClick()
        Assert.Equal("Resultados", pulsado)
        emergente.Close()
        Assert.Equal(0, emergente.Items.Count)
        Assert.Equal("Datos,Resultados", String.Join(",", menu.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text)))
        ventana.Close()
    End Sub

    ' Listado de una tabla en la impresora PDF: bajo la cabecera, cada fila en su propia línea
    <Fact>
    Public Sub Listado_CadaFilaEnSuLineaDelPdf()
        Dim dt As New DataTable
        dt.Columns.Add("COD") : dt.Columns.Add("NOMBRE")
        For i = 1 To 4
            dt.Rows.Add("P" & i, "Pieza" & i)
        Next
        Dialogos.AlAbrir(Of FImprimirDT)(Sub(f) Dialogos.Pulsar(f, "TSB_Imprimir"))
        Dim nuevo = Dialogos.PdfImpreso("Listadodepiezas", Function() New Impresora.Lista().Imprimir_DT(dt, "Listado de piezas", "Almacén", "", New Printing.PrinterSettings With {.PrinterName = "PDF"}))
        Dim pdftotext = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & nuevo & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim lineas = pdftotext.StandardOutput.ReadToEnd.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim).ToList
        File.Delete(nuevo)
        Dim cabecera = lineas.FindIndex(Function(l) l.StartsWith("COD") AndAlso l.Contains("NOMBRE"))
        Assert.True(cabecera > lineas.FindIndex(Function(l) l.Contains("Almacén")), String.Join(vbLf, lineas))
        For i = 1 To 4
            Assert.Matches("^P" & i & "\s+Pieza" & i & "$", lineas(cabecera + i))
        Next
    End Sub

    ' Listado de una lista con una columna centrada: se imprime con su ancho, como las demás
    <Fact>
    Public Sub Listado_ListaConColumnaCentrada()
        Dim lv As New ListView With {.View = View.Details}
        lv.Columns.Add("COD", 60) : lv.Columns.Add("ZONA", 80, HorizontalAlignment.Center)
        For i = 1 To 3
            lv.Items.Add("P" & i).SubItems.Add("Zona" & i)
        Next
        Dialogos.AlAbrir(Of FImprimirDT)(Sub(f) Dialogos.Pulsar(f, "TSB_Imprimir"))
        Dim nuevo = Dialogos.PdfImpreso("Listadodezonas", Function() New Impresora.Lista().Imprimir_LV(lv, "Listado de zonas", "", "", New Printing.PrinterSettings With {.PrinterName = "PDF"}))
        Dim pdftotext = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & nuevo & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim texto = pdftotext.StandardOutput.ReadToEnd
        File.Delete(nuevo)
        For i = 1 To 3
            Assert.Matches("P" & i & "\s+Zona" & i, texto)
        Next
    End Sub

End Class
