Imports System.Drawing.Printing

' Reglas y caminos de error en los que se apoyan los trabajos del editor
Public Class ReglasTests

    <Fact>
    Public Sub Print_PaginaElTextoLargoCortaEnPAGEYTermina()
        ' 10 líneas, un salto <PAGE> y 150 líneas más: la primera página acaba en el salto y las demás
        ' se reparten hasta el final del texto, sin bucle sin fin
        Dim lineas As New List(Of String)
        For i = 1 To 10 : lineas.Add("Linea " & i) : Next
        lineas.Add("<PAGE>")
        For i = 11 To 160 : lineas.Add("Linea " & i) : Next
        ' The ClRtb control is exercised on its own, without the editor form, with a fixed-width
        ' font.
        Using rtb As New ClRtb With {.Font = New Font("Courier New", 8)}
            rtb.Text = String.Join(vbLf, lineas)
            rtb.TituloNombre = "STR"
            Dim cortes As New List(Of Integer)
            Dim pd As New PrintDocument With {.PrintController = New PreviewPrintController}
            ' Each page prints from the previous cut, and Print returns the index where the next
            ' page begins. Pages continue until the end of the text, capped at 50 so a cut that
            ' never advances cannot loop forever.
            AddHandler pd.PrintPage, Sub(s, e)
                                         Dim desde = If(cortes.Count = 0, 0, cortes.Last)
                                         cortes.Add(rtb.Print(desde, rtb.TextLength, e, True, cortes.Count + 1))
                                         e.HasMorePages = cortes.Last < rtb.TextLength And cortes.Count < 50
                                     End Sub
            pd.Print()
            ' The first cut lands on "Linea 11", which means the <PAGE> line itself does not start
            ' page 2.
            Assert.Equal(rtb.Text.IndexOf("Linea 11"), cortes(0))
            Assert.Equal(rtb.TextLength, cortes.Last)
            ' The 150 lines after the break must take between 2 and 9 more pages.
            Assert.InRange(cortes.Count, 3, 10)
            ' Cada página empieza al principio de una línea
            For Each c In cortes.Take(cortes.Count - 1)
                Assert.StartsWith("Linea ", rtb.Text.Substring(c))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Print_ConCabeceraSinTituloElTextoEmpiezaBajoElRecuadro()
        ' Cabecera de página sin logo ni título: el recuadro de la cabecera queda por encima del texto
        Using rtb As New ClRtb With {.Font = New Font("Courier New", 8)}
            ' Ten lines of 60 X characters each.
            rtb.Text = String.Join(vbLf, Enumerable.Repeat(New String("X"c, 60), 10))
            ' A page header with no TituloNombre set.
            rtb.CabeceraPagina = "C"
            Dim pd As New PrintDocument
            Dim pc As New PreviewPrintController
            pd.PrintController = pc
            Dim recuadro As Rectangle
            AddHandler pd.PrintPage, Sub(s, e)
                                         ' The test area is 300 × 19, placed 100 right of and 63
                                         ' below the margin corner. None of its pixels may be
                                         ' dark.
                                         recuadro = New Rectangle(e.MarginBounds.Left + 100, e.MarginBounds.Top + 63, 300, 19)
                                         rtb.Print(0, rtb.TextLength, e, True, 1)
                                     End Sub
            pd.Print()
            Dim pagina = CType(pc.GetPreviewPageInfo(0).Image, Bitmap)
            ' Dentro del recuadro (entre sus líneas) no hay texto; el texto sale debajo
            Assert.Equal(0, EditorTests.Oscuro(pagina, recuadro))
            ' The area 30 below the box is 300 × 60, or 18000 pixels. More than 100 dark ones
            ' means the text is printed there.
            Assert.True(EditorTests.Oscuro(pagina, New Rectangle(recuadro.Left, recuadro.Bottom + 30, 300, 60)) > 100)
        End Using
    End Sub

    <Fact>
    Public Sub Cerrar_ConCambiosPreguntaYCancelarLoDejaAbierto()
        Dim ed As New ClassSelraTra
        ed.IniciarEditor()
        ed.AgregarLinea("Cambio sin grabar")
        Dim textos As New List(Of String)
        Dim seguiaAbierto As Boolean
        ' AlAbrirse handles one window once, so each Close gets its own message answer, queued
        ' just before the Close that raises the prompt.
        Dim fallo = AlAbrirse(Of FSelraTra)(Sub(f)
                                                ResponderMensaje(DialogResult.Cancel, textos)
                                                f.Close()
                                                ' Visible is read right after Close, by which time
                                                ' the Cancel answer has kept the form open.
                                                seguiaAbierto = f.Visible
                                                ResponderMensaje(DialogResult.No, textos)
                                                f.Close()
                                            End Sub)
        ed.MostrarEditor("")
        CancelarEsperas()
        SinFallo(fallo)
        Assert.True(seguiaAbierto)
        ' The texts come from the message form's private msgbox_text field, one per prompt.
        Assert.Equal({"¿Desea grabar los cambios?", "¿Desea grabar los cambios?"}, textos)
    End Sub

    <Fact>
    Public Sub Reemplazar_RechazaElMismoTextoYNoCambiaNada()
        Dim ed As New ClassSelraTra
        ed.IniciarEditor()
        ed.AgregarLinea("Zapata Z1")
        Dim textos As New List(Of String)
        Dim texto As String = ""
        EditorTests.ConEditor(ed, Sub(f)
                                      Dim r = AlAbrirse(Of FReemplazar)(Sub(d)
                                                                            d.TTextoIni.Text = "Zapata"
                                                                            d.TTextoFin.Text = "Zapata"
                                                                            ' The warning appears during the BAceptar click, so
                                                                            ' its answer is queued first.
                                                                            ResponderMensaje(DialogResult.OK, textos)
                                                                            d.BAceptar.PerformClick()
                                                                            ' The dialog is still visible after the rejected OK,
                                                                            ' so BCancelar is what closes it.
                                                                            Assert.True(d.Visible)
                                                                            d.BCancelar.PerformClick()
                                                                        End Sub)
                                      f.ReemplazarMenuItem.PerformClick()
                                      SinFallo(r)
                                      texto = f.RTB.Text
                                  End Sub)
        Assert.Equal({"La cadena de caracteres origen y destino es la misma"}, textos)
        ' TrimEnd drops the line break AgregarLinea left after the text.
        Assert.Equal("Zapata Z1", texto.TrimEnd)
    End Sub

    <Fact>
    Public Sub AgregarLinea_SinIniciarEditorAvisaYDevuelveFalse()
        Dim ed As New ClassSelraTra
        Dim textos As New List(Of String)
        ' The wait is set before the call because AgregarLinea shows its message during the call
        ' itself.
        Dim fallo = ResponderMensaje(DialogResult.OK, textos)
        Assert.False(ed.AgregarLinea("Línea"))
        CancelarEsperas()
        SinFallo(fallo)
        Assert.Contains("NullReferenceException", textos.Single)
    End Sub

End Class
