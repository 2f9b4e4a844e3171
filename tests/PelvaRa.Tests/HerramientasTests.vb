
' Herramientas pequeñas: conversor ASCII/decimal/hexadecimal, lista de mensajes, listado genérico,
' vínculos de documentos y las funciones de ocultación de texto
Public Class HerramientasTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test starts from the
    ''' culture FijarCultura sets.
    ''' </summary>
    Public Sub New()
        FijarCultura()
    End Sub

    <Fact>
    Public Sub ConversionValoresAsciiDecimalHexadecimal()
        Using f As New FConversionValores
            ' The form is shown modelessly, so this thread keeps running and drives the handlers
            ' directly, without going through the Dialogos timer.
            f.Show()
            Dialogos.Ctl(f, "TAscii").Text = "Hi"
            ' Tecla calls the form's private KeyDown handler by reflection with a KeyEventArgs for
            ' Enter: "H" is 72 (0x48) and "i" is 105 (0x69).
            Dialogos.Tecla(f, "TAscii_KeyDown", Keys.Enter)
            Assert.Equal("72 105", Dialogos.Ctl(f, "TValor").Text)
            Assert.Equal("0x48 0x69", Dialogos.Ctl(f, "THexadecimal").Text)

            Dialogos.Ctl(f, "TValor").Text = "79 75"
            ' Going the other way, 79 and 75 are "O" and "K", and their hex forms are 0x4F and
            ' 0x4B.
            Dialogos.Tecla(f, "TValor_KeyDown", Keys.Enter)
            Assert.Equal("OK", Dialogos.Ctl(f, "TAscii").Text)
            Assert.Equal("0x4F 0x4B", Dialogos.Ctl(f, "THexadecimal").Text)

            ' Con o sin 0x, y los espacios repetidos se saltan
            Dialogos.Ctl(f, "THexadecimal").Text = "0x41  42"
            ' The double space is skipped, and "42" without a prefix is still read as hex, so 0x41
            ' and 0x42 give 65 and 66.
            Dialogos.Tecla(f, "THexadecimal_KeyDown", Keys.Enter)
            Assert.Equal("65 66", Dialogos.Ctl(f, "TValor").Text)

            ' Otra tecla no convierte
            Dialogos.Ctl(f, "TAscii").Text = "Z"
            ' Only Enter converts, so TValor keeps the "65 66" from the previous step.
            Dialogos.Tecla(f, "TAscii_KeyDown", Keys.A)
            Assert.Equal("65 66", Dialogos.Ctl(f, "TValor").Text)

            ' Un hexadecimal que no lo es deja las casillas como estaban
            Dialogos.Ctl(f, "THexadecimal").Text = "0xZZ"
            ' "ZZ" is not hex, so TValor again keeps "65 66".
            Dialogos.Tecla(f, "THexadecimal_KeyDown", Keys.Enter)
            Assert.Equal("65 66", Dialogos.Ctl(f, "TValor").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ListaLvColumnasLineasCopiarImprimir()
        Using f As New FListaLv
            ' The fourth argument ends up as a string in the column Tag, which is why column 2
            ' holds "12".
            f.NuevoEncabezamiento("Barra", 80, HorizontalAlignment.Left, 10)
            f.NuevoEncabezamiento("Axil", 80, HorizontalAlignment.Right, 12)
            f.NuevoEncabezamiento("Flector", 80, HorizontalAlignment.Right, 12)
            Assert.Equal("12", f.LV.Columns(2).Tag)
            ' Tab-separated text is split into subitems, and the second argument becomes the item
            ' Tag; the line after it has only two fields and no tag.
            f.NuevaLinea("B1" & vbTab & "10,5" & vbTab & "3,2", "b1")
            f.NuevaLinea("B2" & vbTab & "7")
            Assert.Equal(2, f.LV.Items.Count)
            Assert.Equal("b1", f.LV.Items(0).Tag)
            Assert.Equal("3,2", f.LV.Items(0).SubItems(2).Text)
            Assert.Equal("7", f.LV.Items(1).SubItems(1).Text)

            ' Mostrar shows the list modally, so Copiar, Imprimir and Cerrar are pressed from the
            ' callback. Returning True keeps Dialogos from cancelling the list, and any window
            ' that printing opens is closed by Dialogos.
            Using d As New Dialogos(Function(v)
                                        If TypeOf v IsNot FListaLv Then Return False
                                        Dim l = DirectCast(v, FListaLv)
                                        l.BCopiar.PerformClick()
                                        l.BImprimir.PerformClick()
                                        l.BCerrar.PerformClick()
                                        Return True
                                    End Function)
                Assert.True(f.Mostrar("Esfuerzos"))
                ' The failure message is Errores itself, so a failing run shows what FUtilError
                ' reported.
                Assert.True(d.Errores = "", d.Errores)
            End Using
            Assert.Equal("Esfuerzos", f.Text)
            ' The clipboard is read after Mostrar returns; it still holds what BCopiar put there.
            Assert.Contains("B1", Clipboard.GetText)
            Assert.Contains("10,5", Clipboard.GetText)

            ' Without an argument VaciarLista clears only the items and keeps the three columns;
            ' with True it clears the columns as well.
            f.VaciarLista()
            Assert.Equal(0, f.LV.Items.Count)
            Assert.Equal(3, f.LV.Columns.Count)
            f.VaciarLista(True)
            Assert.Equal(0, f.LV.Columns.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ListaMensajes()
        Using f As New MITEVEX.FListaMensajes
            f.Show()
            Assert.True(f.NuevaLinea("uno"))
            Assert.True(f.NuevaLinea("dos", True))
            Assert.Equal({"uno", "dos"}, f.Lista.Items.Cast(Of String).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' SQLite and MariaDB share this test. Dropping G_VINCULOS first leaves only the two rows
    ''' inserted here, read back in CODIGO order.
    ''' </summary>
    Private Shared Sub VincularArchivoYCarpeta(db As MITEVEX.__DB)
        db.EjecutarSql("DROP TABLE IF EXISTS G_VINCULOS")
        ' Both forms share one Vinculos, so both rows carry document PEDIDO and number P-0007.
        Dim v As New Vinculos(db, "PEDIDO", "P-0007")
        Using f As New FVinculo With {.z_Vinculo = v}
            f.Show()
            Assert.Equal("P-0007", Dialogos.Ctl(f, "LNumero").Text)
            ' Sin ruta no se graba, ni con el botón ni con F3
            Using d As New Dialogos
                Dialogos.Pulsar(f, "TSB_Grabar")
                Dialogos.Tecla(f, "FVinculo_KeyDown", Keys.F3)
                Assert.Equal(2, d.Vistas.Where(Function(x) x.StartsWith("MessageBoxForm")).Count)
            End Using
            ' Archivo sin nombre: toma el nombre del archivo
            DirectCast(Dialogos.Ctl(f, "RaArchivo"), RadioButton).Checked = True
            ' TNombre is left empty, so NOMBRE is taken from the last path segment, "alzado.dxf".
            Dialogos.Ctl(f, "TRuta").Text = "/datos/planos/alzado.dxf"
            Dialogos.Pulsar(f, "TSB_Grabar")
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Using f As New FVinculo With {.z_Vinculo = v}
            f.Show()
            DirectCast(Dialogos.Ctl(f, "RaCarpeta"), RadioButton).Checked = True
            Dialogos.Ctl(f, "TNombre").Text = "Fotos"
            Dialogos.Ctl(f, "TRuta").Text = "/datos/fotos"
            ' F3 saves the same way as TSB_Grabar, which adds the second row, the folder.
            Dialogos.Tecla(f, "FVinculo_KeyDown", Keys.F3)
        End Using
        Dim dt As DataTable = db.DataTable("SELECT DOCUMENTO,NUMERO,NOMBRE,RUTA,TIPO FROM G_VINCULOS ORDER BY CODIGO")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("alzado.dxf", dt.Rows(0)("NOMBRE").ToString)
        Assert.Equal(CInt(Vinculos.TiposVinculos.Archivo), CInt(dt.Rows(0)("TIPO")))
        Assert.Equal("Fotos", dt.Rows(1)("NOMBRE").ToString)
        Assert.Equal("/datos/fotos", dt.Rows(1)("RUTA").ToString)
        Assert.Equal(CInt(Vinculos.TiposVinculos.Carpeta), CInt(dt.Rows(1)("TIPO")))
        Assert.Equal("P-0007", dt.Rows(1)("NUMERO").ToString)
    End Sub

    <Fact>
    Public Sub SQLite_VinculaArchivoYCarpeta()
        VincularArchivoYCarpeta(SQLite("vinculos"))
    End Sub

    <Fact>
    Public Sub MariaDB_VinculaArchivoYCarpeta()
        VincularArchivoYCarpeta(MariaDB())
    End Sub

    ' Ocultación de texto: CifrarTexto/DescifrarTexto con la misma clave; Encriptar deja su marca y
    ' DesEncriptar con otra clave devuelve el texto tal cual
    <Fact>
    Public Sub OcultacionDeTexto()
        Dim c As String = Cifrado.CifrarTexto("clave smtp", 7)
        Assert.StartsWith("s", c)
        Assert.EndsWith("Tr", c)
        Assert.DoesNotContain("clave", c)
        Assert.Equal("clave smtp", Cifrado.DescifrarTexto(c, 7))
        Assert.NotEqual("clave smtp", Cifrado.DescifrarTexto(c, 8))
        ' A text made only of the leading "s" and the trailing "Tr" decodes to an empty string.
        Assert.Equal("", Cifrado.DescifrarTexto("sTr", 7))

        Dim e As String = Cifrado.Encriptar("secreto", 25)
        ' The expected mark is built from Now after the call, formatted as yyyyMMdd.
        Assert.StartsWith("###STR.CRYP." & Format(Now, "yyyyMMdd"), e)
        Assert.EndsWith("###", e)
        Assert.DoesNotContain("secreto", e)
        Assert.Equal(e, Cifrado.DesEncriptar(e, "otra"))
    End Sub

End Class
