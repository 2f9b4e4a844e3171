Imports MITEVEX
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Windows.Forms

Public Class Cifrado

    Public Shared Function CifrarTexto(ByVal Texto As String, ByVal ClaveN As Integer) As String
        CifrarTexto = "s"
        Dim x As String
        Dim l As Integer = -2
        For i As Integer = 0 To Texto.Length - 1 Step 1
            l = l * -1
            ClaveN = ClaveN + l
            x = ChrW(Asc(Texto.Chars(i)) + ClaveN)
            CifrarTexto = CifrarTexto + x
        Next i
        CifrarTexto += "Tr"
    End Function

    Public Shared Function DescifrarTexto(ByVal Texto As String, ByVal ClaveN As Integer) As String

        If Not Texto = "" Then
            If Texto.Length > 3 Then
                Texto = Texto.Substring(1)
                Texto = Texto.Substring(0, Texto.Length - 2)
                Dim x As String
                DescifrarTexto = ""
                Dim l As Integer = -2
                For i As Integer = 0 To Texto.Length - 1 Step 1
                    l = l * -1
                    ClaveN = ClaveN + l
                    x = ChrW(Asc(Texto.Chars(i)) - ClaveN)
                    DescifrarTexto = DescifrarTexto + x
                Next i
            Else
                DescifrarTexto = ""
            End If
        Else
            DescifrarTexto = ""
        End If
    End Function

    ''' <summary>
    ''' ' Funcion para encriptar
    ''' </summary>
    ''' <param name="Mensaje">parametro Mensaje</param>
    ''' <param name="ClaveEncriptacion">parametro ClaveEncriptacion</param>
    Public Shared Function Encriptar(ByVal Mensaje As String, Optional ByVal ClaveEncriptacion As Integer = 0) As String
        'nos da igual a clave, pois esta embedida no mensage a codificar; se non se indica, tomase dos segundos do now()
        If ClaveEncriptacion = 0 Then ClaveEncriptacion = CInt(Format(Now, "ss"))
        Dim keys() As Byte
        'convirtimos o texto o convertimolo a binario
        Dim encode As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
        keys = encode.GetBytes(Mensaje)

        'ata que ClaveEncriptacion tenga un solo numero
        Dim random As Integer = ClaveEncriptacion
        Dim cadena, num As String
        While ClaveEncriptacion > 9
            random = 0
            cadena = ClaveEncriptacion.ToString
            While cadena <> ""
                num = CStr(cadena.Substring(0, 1))
                cadena = cadena.Substring(1)
                random += CInt(num)
            End While
            ClaveEncriptacion = random
        End While
        If (random < 2 Or random > 9) Then random = 2
        'realizamos un ASCII de cada attributo dentro do texto e engadimoslle o valor de random (rango 2 ata 9)
        For i As Integer = 0 To keys.GetUpperBound(0) Step 1
            keys(i) = CByte((keys(i) + random) Mod 256)
        Next
        'convertimos o array de bytes a un string o cal devolveremolo usando un prefjo indicador para saber que é unha frase Encriptada  
        Return "###STR.CRYP." & Format(Now, "yyyyMMdd") & encode.GetString(keys) & random.ToString & Format(Now, "HHmmss") & "###"


    End Function

    ''' <summary>
    ''' ' Funcion para DES-encriptar
    ''' </summary>
    ''' <param name="FraseEncriptada">FraseEncriptada</param>
    Public Shared Function DesEncriptar(ByVal FraseEncriptada As String, ByVal ClaveEncriptacionM1 As String) As String
        If Not ClaveEncriptacionM1 = "ADMIN_PASSWORD_PLACEHOLDER" Then Return FraseEncriptada 'SOLO ADMINISTRDOR PUEDE USAR ESTE CODIGO

        Dim NCifrado As Integer
        Dim SCifrado As String
        'temos que desproteguer e extrauer a clave de cifrados do texto, esta aloxada no penultimo carctere do contido entre os prefixos 'STR.CRYP'

        If FraseEncriptada <> "" Then
            If FraseEncriptada.Length > 29 Then ' prefixo 12 + fecha 8 + numero cifrado 1 + hora 6 + ### 3
                If FraseEncriptada.Substring(0, 12) = "###STR.CRYP." Then
                    FraseEncriptada = FraseEncriptada.Substring(0, FraseEncriptada.Length - 9)
                    SCifrado = FraseEncriptada.Substring(FraseEncriptada.Length - 1)
                    If IsNumeric(SCifrado) Then
                        NCifrado = CInt(SCifrado)
                        Dim cadenaDataCifrado As String = FraseEncriptada.Substring(20)
                        cadenaDataCifrado = cadenaDataCifrado.Substring(0, cadenaDataCifrado.Length - 1) ' quito clave de desifrado
                        Dim encode As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
                        Dim keys() As Byte
                        'convertimos o texto USANDO ENCODE o convertimolo a binario
                        keys = encode.GetBytes(cadenaDataCifrado)
                        'recorremos todos os bytes do texto restandolle o numero obtido na clave (numero entre 2 e 9)
                        'realizamos un ASCII de cada attributo dentro do texto e quitamolle o valor de random (rango 2 ata 9)

                        For i As Integer = 0 To keys.GetUpperBound(0) Step 1
                            keys(i) = CByte((keys(i) - NCifrado + 256) Mod 256)
                        Next
                        'retornamolo a un string
                        Return encode.GetString(keys)
                    Else
                        'retornamos a cadeade si ter modificala xa que non foi correctamente encriptada
                        Return FraseEncriptada
                    End If
                Else
                    'retornamos a cadeade si ter modificala xa que non foi correctamente encriptada
                    Return FraseEncriptada
                End If
            Else
                'retornamos a cadeade si ter modificala xa que non foi correctamente encriptada
                Return FraseEncriptada
            End If
        Else
            'retornamos a cadeade si ter modificala xa que non foi correctamente encriptada
            Return FraseEncriptada
        End If

    End Function

    Private Shared Sub EncriptarOriginal(ByVal inName As String, ByVal outName As String, ByVal desKey() As Byte, ByVal desIV() As Byte)
        Dim fin As New FileStream(inName, FileMode.Open, FileAccess.Read)
        Dim fout As FileStream = Nothing
        Try
        fout = New FileStream(outName, FileMode.OpenOrCreate, FileAccess.Write)
        fout.SetLength(0)

        'documento ORIGINAL LIDO EN BLOQUES DE 4K   ( 8 x 512 )
        Dim bin(4096) As Byte
        Dim rdlen As Long = 0
        Dim totlen As Long = fin.Length
        Dim len As Integer

        Dim des As New DESCryptoServiceProvider()
        'cifrar : crear obxeto CRYPTOSTREAM 
        Dim encStream As New CryptoStream(fout, des.CreateEncryptor(desKey, desIV), CryptoStreamMode.Write)

        'REAALIZDA LECTURA DO FICHERO DE BLOQUES DE 4k grabando en EncStream que é o documento CRIPTOGRAFADO
        'ESCRITURA DO FICJHERO CIFRADO
        Console.WriteLine("Encrypting...")
        While rdlen < totlen
            len = fin.Read(bin, 0, 4096)
            encStream.Write(bin, 0, len)
            rdlen = Convert.ToInt32(rdlen + (len / des.BlockSize * des.BlockSize))
            Console.WriteLine("Processed {0} bytes, {1} bytes total", len, rdlen)
        End While
        encStream.Close()
        Finally
            If fout IsNot Nothing Then fout.Close()
            fin.Close()
        End Try

    End Sub

End Class

Public Class Impresora

#Region "ImpresionListas"

    Public Class Lista
        Private PrintFila As Int32
        Private PrintFont As Font
        Private PrintString As String
        Private PrintMarco As Boolean
        Private PrintFecha As Boolean
        Private PrintPagina As Boolean
        Private PrintCampos As Boolean
        Private PrintCabecera As String
        Private PrintTitulo1 As String
        Private PrintTitulo2 As String
        Private PrintTitulo3 As String
        Private PrintTitulo4 As String
        Private PrintPaginaActual As Int32

        Public Function Imprimir_DT(ByVal DT As DataTable, ByVal Titulo1 As String, Optional ByVal Titulo2 As String = "", Optional ByVal Titulo3 As String = "", Optional ByRef PSettings As Drawing.Printing.PrinterSettings = Nothing) As Boolean

            Return ImprimirListado("DataTable", DT, Nothing, Nothing, Titulo1, Titulo2, Titulo3, PSettings)

        End Function
        Public Function Imprimir_LV(ByVal LV As ListView, ByVal Titulo1 As String, Optional ByVal Titulo2 As String = "", Optional ByVal Titulo3 As String = "", Optional ByRef PSettings As Drawing.Printing.PrinterSettings = Nothing) As Boolean
            Try
                Return ImprimirListado("LV", Nothing, Nothing, LV, Titulo1, Titulo2, Titulo3, PSettings)
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function
        Public Function Imprimir_DataGrid(ByVal DataGr As DataGridView, ByVal Titulo1 As String, Optional ByVal Titulo2 As String = "", Optional ByVal Titulo3 As String = "", Optional ByRef PSettings As Drawing.Printing.PrinterSettings = Nothing) As Boolean
            Return ImprimirListado("DataGr", Nothing, DataGr, Nothing, Titulo1, Titulo2, Titulo3, PSettings)
        End Function

        Private Function ImprimirListado(ByVal Tipo As String, ByVal DT As DataTable, ByVal DataGr As DataGridView, ByVal LV As ListView, ByVal Titulo1 As String, ByVal Titulo2 As String, ByVal Titulo3 As String, Optional ByVal PSettings As Drawing.Printing.PrinterSettings = Nothing) As Boolean
            Try
                Dim Separador As String, Seleccionada, LineaInsertada As Boolean
                Dim NumColumnas As Integer, NumFilas As Integer
                Dim TextoCampo As String, Ancho As Int32, Texto As New System.Text.StringBuilder, TextoCabecera As String, PrimerCampo As String
                Dim Pd As Printing.PrintDocument, VistaPrevia As Boolean, SoloSeleccion As Boolean


                PrintPaginaActual = 0

                Select Case Tipo
                    Case "DataTable"
                        NumColumnas = DT.Columns.Count
                        NumFilas = 0
                    Case "LV"
                        NumColumnas = LV.Columns.Count
                        NumFilas = 0
                    Case "DataGr"
                        NumColumnas = DataGr.ColumnCount
                        NumFilas = 0
                    Case Else
                        MsgBox("TIPO INCORRECTO: ImprimirListado Tipo " & Tipo, MsgBoxStyle.OkOnly)
                        Return False
                End Select

                If PSettings Is Nothing Then PSettings = New Drawing.Printing.PrinterSettings()
                '--------------------------------------------------------------------------------------------
                ' Presenta formulario seleccion de Impresora, margenes , papel y disposicion
                '--------------------------------------------------------------------------------------------
                Dim FConfig As New FImprimirDT

                FConfig._PSettings = PSettings
                FConfig._Titulo1 = Titulo1
                FConfig._Titulo2 = Titulo2
                FConfig._Titulo3 = Titulo3
                FConfig._LV = LV
                FConfig._DataGr = DataGr
                FConfig._DT = DT

                If FConfig.ShowDialog() = System.Windows.Forms.DialogResult.OK Then   ' Si presiono OK o Continuar
                    PrintFila = 0
                    PSettings = FConfig._PSettings
                    VistaPrevia = FConfig._VistaPrevia
                    SoloSeleccion = FConfig._SoloSeleccion

                    Pd = New Drawing.Printing.PrintDocument

                    AddHandler Pd.PrintPage, AddressOf Pd_PrintPage

                    Pd.PrinterSettings = PSettings
                    PrintFila = 0
                    PrintMarco = FConfig._ImprimirMarco
                    PrintFecha = FConfig._ImprimirFechaImpresion
                    PrintCampos = FConfig._ImprimirNombreCampos
                    PrintPagina = FConfig._ImprimirNumeroPagina

                    PrintTitulo1 = FConfig._Titulo1
                    PrintTitulo2 = FConfig._Titulo2
                    PrintTitulo3 = FConfig._Titulo3
                    PrintFont = New Font("Courier New", 8)

                    If PrintCampos Then
                        PrintCabecera = ""
                        For n As Integer = 1 To FConfig._NCampos
                            TextoCampo = FConfig._Campos(n)
                            Ancho = FConfig._Longitudes(n)
                            If Ancho > 0 Then
                                Select Case FConfig._Alineaciones(n)
                                    Case 0 'Izq
                                        If TextoCampo.Length > Ancho Then
                                            TextoCampo = TextoCampo.Substring(0, Ancho - 1) & " "
                                        Else
                                            TextoCampo = TextoCampo.PadRight(Ancho)
                                        End If
                                    Case 1 'Dch
                                        If Ancho > 0 Then
                                            If TextoCampo.Length > FConfig._Longitudes(n) Then
                                                TextoCampo = TextoCampo.Substring(0, Ancho - 1) & " "
                                            Else
                                                TextoCampo = TextoCampo.PadLeft(Ancho - 1) & " "
                                            End If
                                        End If
                                End Select
                                PrintCabecera = PrintCabecera & TextoCampo
                            End If
                        Next
                    End If


                    While True

                        Try
                            Select Case Tipo
                                Case "DataTable"
                                    PrimerCampo = DT.Rows.Item(PrintFila)(0).ToString
                                Case "LV"
                                    Seleccionada = LV.Items.Item(PrintFila).Selected
                                Case Else
                                    Seleccionada = DataGr.Rows.Item(PrintFila).Selected
                            End Select
                        Catch exFin As Exception
                            Exit While 'Fin de listado
                        End Try

                        If SoloSeleccion And Not Seleccionada Then
                        Else
                            If LineaInsertada Then Texto.Append(vbNewLine)
                            Separador = ""

                            For n As Integer = 1 To FConfig._NCampos

                                Select Case Tipo
                                    Case "DataTable"
                                        If IsDBNull(DT.Rows(PrintFila)(FConfig._Columnas(n))) Then
                                            TextoCampo = ""
                                        Else
                                            TextoCabecera = FConfig._Formatos(FConfig._Columnas(n))
                                            If TextoCabecera = "" Then
                                                TextoCampo = DT.Rows(PrintFila)(FConfig._Columnas(n)).ToString
                                            Else
                                                TextoCampo = Format(DT.Rows(PrintFila)(FConfig._Columnas(n)), TextoCabecera)
                                            End If
                                        End If
                                    Case "LV"
                                        TextoCampo = LV.Items.Item(PrintFila).SubItems(FConfig._Columnas(n)).Text
                                    Case Else
                                        If IsNothing(DataGr.Item(FConfig._Columnas(n), PrintFila).Value) Then
                                            TextoCampo = ""
                                        Else
                                            TextoCampo = DataGr.Item(FConfig._Columnas(n), PrintFila).Value.ToString
                                        End If
                                End Select
                                Dim Ancho1 As Int32 = FConfig._Longitudes(n)
                                If Ancho1 <= 0 Then
                                    TextoCampo = ""
                                Else
                                    Select Case FConfig._Alineaciones(n)
                                        Case 0 'Izq
                                            If TextoCampo.Length > Ancho1 Then
                                                TextoCampo = TextoCampo.Substring(0, Ancho1)
                                            Else
                                                TextoCampo = TextoCampo.PadRight(Ancho1)
                                            End If
                                        Case 1 'Dch
                                            Ancho1 = Ancho1 - 1
                                            If TextoCampo.Length > Ancho1 Then
                                                Select Case Ancho1
                                                    Case 1 : TextoCampo = "#"
                                                    Case 2 : TextoCampo = "##"
                                                    Case Else : TextoCampo = TextoCampo.Substring(0, Ancho1 - 2) & "##"
                                                End Select
                                            Else
                                                TextoCampo = TextoCampo.PadLeft(Ancho1)
                                            End If
                                            TextoCampo += " "
                                    End Select
                                End If
                                Separador += TextoCampo
                            Next
                            Texto.Append(Separador)

                            LineaInsertada = True
                        End If

                        PrintFila = PrintFila + 1

                    End While

                    PrintString = Texto.ToString
                    Pd.PrinterSettings = FConfig._PSettings
                    If VistaPrevia Then
                        Dim ppd As New PrintPreviewDialog
                        ppd.Document = Pd
                        ppd.WindowState = FormWindowState.Maximized
                        ppd.ShowDialog()
                        ppd.Dispose()
                    Else
                        Pd.Print()
                    End If
                End If
                FConfig.Dispose()
                Return True

            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try

        End Function

        Private Sub Pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
            Try
                Static Restante As String 'Guarda las lineas que faltan por imprimir
                e.Graphics.PageUnit = GraphicsUnit.Millimeter
                Dim MaxLineas As Single = 0, PosicionY As Single = 0  'Líneas que caben en la página y posición actual en la que se va a escribir
                Dim NumLeido As Int32 = 0  'Guarda las líneas leidas

                Dim MargenInferior As Single     'Alto de la página
                Dim MargenIzq As Single = 24      'Margen desde el borde izquierdo de la hoja
                Dim MargenSup As Single = 39      'Margen desde el borde superior de la hoja
                Dim ContenidoTemporal As String = Nothing 'Guarda el contenido de la línea a imprimir

                Dim Documento As Printing.PageSettings
                Dim Linea As Int32                          'Posición del salto de línea
                Dim AltoLetraEnPuntos As Single

                If PrintPaginaActual = 0 Then Restante = PrintString
                PrintPaginaActual = PrintPaginaActual + 1
                If PrintFont Is Nothing Then PrintFont = New Font("Courier New", 8)
                AltoLetraEnPuntos = PrintFont.GetHeight(e.Graphics)

                Dim PSettings As System.Drawing.Printing.PrinterSettings

                Documento = e.PageSettings
                PSettings = Documento.PrinterSettings
                MargenInferior = MITEVEX.Impresora.AltoPagina_mm(PSettings)
                Documento.PrinterSettings = PSettings

                'Las líneas que pueden llegar a imprimirse serán las que quepan en el área de impresión.
                MaxLineas = (CInt(MargenInferior) - MargenSup - 10 - 3) / AltoLetraEnPuntos - 1 ' 3 lineas del marco, una linea menos para que no corte por debajo

                ImprimirMarco(e, PrintPaginaActual)

                While NumLeido < MaxLineas
                    'Se van obteniendo las líneas hasta llegar a las líneas queden en el área de impresión o hasta que no queden líneas a imprimir
                    Linea = InStr(Restante, vbCrLf)
                    If Linea = 0 Then                       'Si no encuentra un salto de línea
                        ContenidoTemporal = Restante    'ContenidoTemporal coge todo el documento
                        Restante = ""                       'Se queda vacía la variable que guarda el contenido restante del documento
                    Else                             'Si encuentra un salto de línea
                        ContenidoTemporal = Restante.Substring(0, Linea - 1)            'La línea que se va a imprimir será el contenido hasta el salto de línea
                        Restante = Restante.Substring(Linea + 1)     'El resto del documento será lo que queda desde el salto de línea
                    End If

                    If ContenidoTemporal Is Nothing Then Exit While 'Fin de datos

                    PosicionY = MargenSup + NumLeido * AltoLetraEnPuntos    'Se calcula la posición Y en la que se va ha imprimir
                    e.Graphics.DrawString(ContenidoTemporal, PrintFont, Brushes.Black, MargenIzq, PosicionY, New StringFormat) 'Escritura de la línea
                    NumLeido = NumLeido + 1  'Se incrementa el número de líneas escritas

                    ' Salto de página por Codigo ASCII Decimal 12 (vbFormFeed)
                    If InStr(ContenidoTemporal, vbFormFeed) > 0 Then
                        e.HasMorePages = True
                        Exit Sub
                    End If

                    If Restante = "" Then Exit While 'Se sale ya que no quedan más líneas por imprimir
                End While
                If Not Restante = "" Then  'Si todavía quedan líneas por imprimir
                    e.HasMorePages = True 'Variable que indica si todavía quedan líneas por imprimir
                Else
                    e.HasMorePages = False
                    PrintPaginaActual = 0         'Restablece la Pagina actual para permitir reimprimir
                End If

            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Function ImprimirMarco(ByVal ev As System.Drawing.Printing.PrintPageEventArgs, ByVal NumeroPagina As Int32) As Boolean
            Try
                Dim PosX As Int32, PosY As Int32, AncPag As Int32, AltPag As Int32
                Dim Rect As Rectangle, sf As StringFormat, Fuente1 As Font, Fuente2 As Font, Fuente3 As Font
                Dim Lapiz As Pen, d As String

                PosX = 24
                PosY = 10

                Lapiz = New Pen(Color.Black, 0)

                AncPag = MITEVEX.Impresora.AnchoPagina_mm(ev.PageSettings.PrinterSettings)

                'Las resta los márges izquierda y derecha
                AncPag = AncPag - PosX - 10

                'Misma operación con el alto
                AltPag = MITEVEX.Impresora.AltoPagina_mm(ev.PageSettings.PrinterSettings)
                AltPag = AltPag - PosY - 10

                Rect = New Rectangle(PosX, PosY, AncPag, AltPag)    ' Marco

                If PrintMarco Then ev.Graphics.DrawRectangle(Lapiz, Rect)  'Dibuja el marco

                sf = New StringFormat
                sf.Alignment = StringAlignment.Center

                Fuente2 = New Font("Verdana", 14, FontStyle.Bold)  'Fuente con el que se dibujaran los títulos

                If Not PrintTitulo1 = "" Then
                    Rect = New Rectangle(PosX, PosY, AncPag, 20) 'Marco del primer título
                    ev.Graphics.DrawRectangle(Lapiz, Rect)  'Dibujar el marco del primer título
                    ev.Graphics.DrawString(PrintTitulo1, Fuente2, Brushes.Black, CSng(PosX + AncPag / 2), PosY + 5, sf)
                End If

                Fuente1 = New Font("Verdana", 10, FontStyle.Regular)

                If Not PrintTitulo2 = "" Then ev.Graphics.DrawString(PrintTitulo2, Fuente1, Brushes.Black, CSng(PosX + AncPag / 2), PosY + 5 + Fuente2.GetHeight(ev.Graphics), sf)
                If Not PrintTitulo3 = "" Then ev.Graphics.DrawString(PrintTitulo3, Fuente1, Brushes.Black, CSng(PosX + AncPag / 2), PosY + 5 + Fuente2.GetHeight(ev.Graphics) + Fuente1.GetHeight(ev.Graphics), sf)

                If PrintCampos Then
                    Rect = New Rectangle(PosX, PosY + 20, AncPag, 6) 'Marco del encabezado
                    ev.Graphics.DrawRectangle(Lapiz, Rect)
                    Fuente3 = New Font(PrintFont.Name, PrintFont.Size, FontStyle.Bold)
                    ev.Graphics.DrawString(PrintCabecera, PrintFont, Brushes.Black, PosX, PosY + 21)
                    Fuente3.Dispose()
                End If

                'Impresión fecha y hora
                Fuente2.Dispose()
                Fuente2 = New Font("Verdana", 7, FontStyle.Regular)
                If PrintFecha Then
                    d = Format(Now, "dd/MM/yyyy HH:mm")
                    sf.Dispose()
                    sf = New StringFormat
                    sf.Alignment = StringAlignment.Far
                    ev.Graphics.DrawString(d, Fuente2, Brushes.Black, CSng(PosX + AncPag), CSng(PosY + AltPag), sf)
                End If

                'Impresión número de página actual
                If PrintPagina Then
                    d = "Página " & Format(NumeroPagina)
                    ev.Graphics.DrawString(d, Fuente2, Brushes.Black, CSng(PosX), CSng(PosY + AltPag))
                End If
                Fuente1.Dispose()
                Fuente2.Dispose()
                sf.Dispose()
                Lapiz.Dispose()
                Return True

            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function
    End Class

#End Region

End Class
