Imports System.IO
Imports System.Reflection

' Arreglos de las ayudas de formularios: listas, rejillas, menús emergentes, casillas y posición de la ventana
Public Class ArreglosFormTests

    Public Sub New()
        Dialogos.Cultura()
        Dialogos.Limpiar()
    End Sub

    ' Una columna numérica con negativos se ordena por su valor
    <Fact>
    Public Sub Lista_OrdenaLosNegativosPorSuValor()
        Dim ventana As New Windows.Forms.Form
        Dim lv As New ListView With {.View = View.Details}
        lv.Columns.Add("COD") : lv.Columns.Add("SALDO", 80, HorizontalAlignment.Right)
        For Each s In {"3", "-2", "-10", "0"}
            lv.Items.Add("C" & s).SubItems.Add(s)
        Next
        ventana.Controls.Add(lv)
        ventana.Show()
        Assert.True(Form.Control.LV.Ordenar(lv, 1, False, "A"))
        Assert.Equal("-10,-2,0,3", String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text)))
        ventana.Close()
    End Sub

    ' La copia desvinculada de una rejilla tiene sus filas, sin hacer fila de la fila nueva
    <Fact>
    Public Sub Rejilla_DesvincularCopiaSoloLasFilas()
        Dim ventana As New Windows.Forms.Form
        Dim dg As New DataGridView
        dg.Columns.Add("COD", "COD") : dg.Columns.Add("NOMBRE", "NOMBRE")
        dg.Rows.Add("A1", "Tornillo") : dg.Rows.Add("B2", "Tuerca")
        ventana.Controls.Add(dg)
        ventana.Show()
        Dim original = dg
        Assert.True(Form.Control.__DataGr.__Desvincular(dg))
        Assert.NotSame(original, dg)
        Assert.Equal(3, dg.Rows.Count)
        Assert.True(dg.Rows(2).IsNewRow)
        Assert.Equal("Tuerca", dg(1, 1).Value)
        ventana.Close()
    End Sub

    ' El menú emergente sale en la esquina del control, y buscar el formulario de un elemento suyo no se queda colgado
    <Fact>
    Public Sub MenuEmergente_SaleEnElControlYNoCuelga()
        Dim ventana As New Windows.Forms.Form With {.Size = New Size(400, 300)}
        Dim boton As New Button With {.Location = New Point(150, 100)}
        ventana.Controls.Add(boton)
        ventana.Show()
        Dim menu As New ContextMenuStrip
        Dim grupo As New ToolStripMenuItem("Puntos")
        Dim punto = DirectCast(grupo.DropDownItems.Add("Tracción simple"), ToolStripMenuItem)
        menu.Items.Add(grupo)
        Assert.True(Form.Control.__Menu.__PopUp(boton, menu, -1, -1))
        Assert.Equal(boton.PointToScreen(Point.Empty), menu.Bounds.Location)
        menu.Close()
        Dim buscar = Task.Run(Function() Form.Control.__Menu.__dimeFormulario(punto))
        Assert.True(buscar.Wait(5000))
        Assert.Null(buscar.Result)
        ventana.Close()
    End Sub

    ' Casillas: con el filtro de alineadas a la derecha un combo no deja sin corrector de coma a las demás, y F12 pulsa
    ' el botón dado aunque no se llame como la casilla
    <Fact>
    Public Sub Casillas_ComaConComboYF12ConSuBoton()
        Dim ventana As New Windows.Forms.Form
        Dim combo As New ComboBox
        Dim importe As New TextBox With {.Name = "TImporte", .TextAlign = HorizontalAlignment.Right, .Top = 40}
        Dim valor As New TextBox With {.Name = "TValor", .Top = 80}
        Dim elegir As New Button With {.Name = "BuscarValor", .Top = 120}
        Dim pulsado = False
        AddHandler elegir.Click, Sub() pulsado = True
        ventana.Controls.AddRange({combo, importe, valor, elegir})
        ventana.Show()
        Assert.True(Form.__Eventos.__KeyPress_CorrigeComa(ventana, True))
        Dim punto As New KeyPressEventArgs("."c)
        Pulsar(importe, "OnKeyPress", punto)
        Assert.True(punto.Handled)
        Assert.True(Form.__Eventos.ColocarEventosSeleccionarF12(valor, elegir))
        Pulsar(valor, "OnKeyDown", New KeyEventArgs(Keys.F12))
        Assert.True(pulsado)
        ventana.Close()
    End Sub

    ' Un valor extra sin dato no impide guardar la posición de la ventana
    <Fact>
    Public Sub Posicion_ValorExtraSinDatoNoImpideGuardar()
        Dim f As New Windows.Forms.Form With {.Name = "FPruebaValorVacio", .StartPosition = FormStartPosition.Manual, .Location = New Point(120, 90), .Size = New Size(420, 310)}
        Dim caja As New TextBox With {.Name = "TNota"}
        f.Controls.Add(caja)
        f.Show()
        Assert.True(Form.Posicion.Guardar(f, "_T", True, {caja}, {"Tag"}, {Nothing}))
        f.Close()
        Dim dt = EVROLIN.Datos.XML.A_DataTable(File.ReadAllText(Path.Combine(EVROLIN.Sistema.Carpeta.datosUsuario, "FormPosition_FPruebaValorVacio_T.xml")))
        Assert.Equal("120|90|420|310", String.Join("|", {"X", "Y", "Ancho", "Alto"}.Select(Function(c) dt.Rows(0)(c).ToString)))
    End Sub

    ' La tecla sobre la casilla, como la pulsaría el usuario
    Private Shared Sub Pulsar(c As Control, evento As String, e As EventArgs)
        GetType(Control).GetMethod(evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

End Class
