' Sustituto (stand-in) del servicio web STR (WS_StrDatos): el servidor HTTP en 127.0.0.1 que lee el sobre
' SOAP 1.1 (document/literal, wrapped, espacio de nombres http://tempuri.org/) que envía el proxy WS_STR,
' llama al método de WS_StrDatos y escribe la respuesta <MetodoResponse><MetodoResult>... que él lee.

Public Class ServidorSoap

    Private Const NsSoap As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const NsServicio As String = "http://tempuri.org/"
    Private Const NsXsi As String = "http://www.w3.org/2001/XMLSchema-instance"
    Private Const NsXsd As String = "http://www.w3.org/2001/XMLSchema"

    Private ReadOnly _servicio As WS_StrDatos
    Private ReadOnly _escucha As New HttpListener

    ''' <summary>La dirección que debe tener el proxy (su Url).</summary>
    Public ReadOnly Property Direccion As String

    ''' <summary>Fallo de la petición del cliente (método desconocido, sobre mal formado): soap:Client.</summary>
    Private Class FalloCliente
        Inherits Exception
        Public Sub New(ByVal mensaje As String)
            MyBase.New(mensaje)
        End Sub
    End Class

    Public Sub New(ByVal servicio As WS_StrDatos, ByVal puerto As Integer)
        _servicio = servicio
        ' Sólo la dirección local: nada fuera de este equipo llega al sustituto
        _escucha.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        Direccion = "http://127.0.0.1:" & puerto & "/ws/ws_strDatos.asmx"
    End Sub

    Public Sub Iniciar()
        _escucha.Start()
    End Sub

    ''' <summary>Atiende las peticiones una tras otra hasta que se cierra el programa.</summary>
    Public Sub Atender()
        Do While _escucha.IsListening
            Dim ctx As HttpListenerContext = _escucha.GetContext()
            Try
                Responder(ctx)
            Catch ex As Exception
                Console.Error.WriteLine("Error respondiendo: " & ex.Message)
            Finally
                ctx.Response.Close()
            End Try
        Loop
    End Sub

    Private Sub Responder(ByVal ctx As HttpListenerContext)
        ' Any request other than POST gets a bare 405 with an empty body, including a GET for the
        ' WSDL. An ASMX service would answer a GET with its help page or its WSDL. The request
        ' path is never checked, so every URL under the listener prefix reaches the same methods.
        If ctx.Request.HttpMethod <> "POST" Then
            ctx.Response.StatusCode = 405
            Return
        End If

        Dim metodo As String = "?"
        Dim respuesta As Byte()
        Try
            Dim sobre As New XmlDocument With {.PreserveWhitespace = True, .XmlResolver = Nothing}
            sobre.Load(ctx.Request.InputStream)
            Dim peticion As XmlElement = DimePeticion(sobre)
            ' The method is chosen by the local name of the first body element in the tempuri
            ' namespace, and the SOAPAction header is never read. An ASMX service instead
            ' dispatches on SOAPAction by default.
            metodo = peticion.LocalName
            respuesta = Ejecutar(metodo, peticion)
            ctx.Response.StatusCode = 200
        Catch ex As Exception
            Console.Error.WriteLine(metodo & ": " & ex.Message)
            respuesta = Fallo(ex)
            ctx.Response.StatusCode = 500
        End Try
        Console.WriteLine(Now.ToString("HH:mm:ss") & " " & metodo & " -> " & ctx.Response.StatusCode)

        ctx.Response.ContentType = "text/xml; charset=utf-8"
        ctx.Response.ContentLength64 = respuesta.Length
        ctx.Response.OutputStream.Write(respuesta, 0, respuesta.Length)
    End Sub

#Region "Lectura de la petición"

    ''' <summary>El elemento del método: el primer elemento dentro de soap:Body.</summary>
    Private Shared Function DimePeticion(ByVal sobre As XmlDocument) As XmlElement
        Dim nsm As New XmlNamespaceManager(sobre.NameTable)
        nsm.AddNamespace("soap", NsSoap)
        Dim cuerpo As XmlNode = sobre.SelectSingleNode("/soap:Envelope/soap:Body", nsm)
        If cuerpo IsNot Nothing Then
            For Each n As XmlNode In cuerpo.ChildNodes
                If n.NodeType = XmlNodeType.Element AndAlso n.NamespaceURI = NsServicio Then Return DirectCast(n, XmlElement)
            Next
        End If
        Throw New FalloCliente("La petición no es un sobre SOAP 1.1 del servicio " & NsServicio)
    End Function

    Private Shared Function Parametro(ByVal peticion As XmlElement, ByVal nombre As String) As XmlElement
        For Each n As XmlNode In peticion.ChildNodes
            If n.NodeType = XmlNodeType.Element AndAlso n.LocalName = nombre Then Return DirectCast(n, XmlElement)
        Next
        Return Nothing
    End Function

    Private Shared Function EsNulo(ByVal e As XmlElement) As Boolean
        Return e Is Nothing OrElse e.GetAttribute("nil", NsXsi) = "true"
    End Function

    ''' <summary>Un parámetro de texto; un elemento ausente o nil es Nothing.</summary>
    Private Shared Function Texto(ByVal peticion As XmlElement, ByVal nombre As String) As String
        Dim e As XmlElement = Parametro(peticion, nombre)
        If EsNulo(e) Then Return Nothing
        Return e.InnerText
    End Function

    Private Shared Function Entero(ByVal peticion As XmlElement, ByVal nombre As String) As Integer
        Dim s As String = Texto(peticion, nombre)
        If s Is Nothing Then Return 0
        Return XmlConvert.ToInt32(s.Trim)
    End Function

    Private Shared Function Logico(ByVal peticion As XmlElement, ByVal nombre As String) As Boolean
        Dim s As String = Texto(peticion, nombre)
        If s Is Nothing Then Return False
        Return XmlConvert.ToBoolean(s.Trim)
    End Function

    ''' <summary>Una matriz de cadenas: &lt;nombre&gt;&lt;string&gt;...&lt;/string&gt;...&lt;/nombre&gt;.</summary>
    Private Shared Function ListaTextos(ByVal peticion As XmlElement, ByVal nombre As String) As String()
        Dim e As XmlElement = Parametro(peticion, nombre)
        If EsNulo(e) Then Return Nothing
        Dim lista As New List(Of String)
        For Each n As XmlNode In e.ChildNodes
            If n.NodeType = XmlNodeType.Element Then
                lista.Add(If(EsNulo(DirectCast(n, XmlElement)), Nothing, n.InnerText))
            End If
        Next
        Return lista.ToArray
    End Function

#End Region

#Region "Respuesta"

    Private Function Ejecutar(ByVal metodo As String, ByVal p As XmlElement) As Byte()
        Using ms As New MemoryStream
            Using w As XmlWriter = NuevoEscritor(ms)
                EmpezarSobre(w)
                w.WriteStartElement(metodo & "Response", NsServicio)
                Dim respError As String
                Select Case metodo
                    Case "STRDB_Conectar"
                        EscribirResultado(w, metodo, _servicio.STRDB_Conectar(Entero(p, "TipoBBDD"), Texto(p, "CadenaConexion")))
                    Case "STRDB_DimeDT"
                        EscribirResultado(w, metodo, _servicio.STRDB_DimeDT(Texto(p, "InstruccionSql"), Entero(p, "TipoBBDD"), Texto(p, "CadenaConexion")))
                    Case "STRDB_DimeSchema"
                        EscribirResultado(w, metodo, _servicio.STRDB_DimeSchema(Entero(p, "TipoBBDD"), Texto(p, "CadenaConexion"), Texto(p, "Coleccion"), ListaTextos(p, "Restricciones")))
                    Case "STRDB_DimeSchemaTable"
                        EscribirResultado(w, metodo, _servicio.STRDB_DimeSchemaTable(Entero(p, "TipoBBDD"), Texto(p, "CadenaConexion"), Texto(p, "InstruccionSql")))
                    Case "STRDB_EjecutarSql"
                        EscribirResultado(w, metodo, _servicio.STRDB_EjecutarSql(Texto(p, "InstruccionSql"), Entero(p, "TipoBBDD"), Texto(p, "CadenaConexion"),
                                                                                Texto(p, "SqlListaTablas"), Texto(p, "FormatoFechas"), Texto(p, "FormatoFechasConHoras"), Texto(p, "DelimitadorFechas")))
                    Case "STRDB_DimeRegistros"
                        EscribirResultado(w, metodo, _servicio.STRDB_DimeRegistros(Texto(p, "InstruccionSql"), Entero(p, "TipoBBDD"), Texto(p, "CadenaConexion")))
                    Case "STRDB_XML_DimeContenido"
                        EscribirResultado(w, metodo, _servicio.STRDB_XML_DimeContenido(Texto(p, "InstruccionSql"), Texto(p, "NombreTabla"), Logico(p, "SoloEstructura"),
                                                                                      Entero(p, "TipoBBDD"), Texto(p, "CadenaConexion")))
                    Case "STRDB_RegistrarUsoAplicacion"
                        respError = Texto(p, "RespError")
                        EscribirResultado(w, metodo, _servicio.STRDB_RegistrarUsoAplicacion(Texto(p, "Programa"), Texto(p, "Producto"), Entero(p, "Version"), Entero(p, "Revision"),
                                                                                           Texto(p, "CodigoMaquina"), Texto(p, "NombreEquipo"), Texto(p, "Dominio"), respError))
                        EscribirTexto(w, "RespError", respError)
                    Case "MAIL_Nuevo"
                        ' Codificacion (System.Text.Encoding) no viaja en el sobre
                        respError = Texto(p, "RespError")
                        EscribirResultado(w, metodo, _servicio.MAIL_Nuevo(Texto(p, "Clave"), Texto(p, "ServidorSmtp"), Texto(p, "De"), Texto(p, "Para"), Texto(p, "Asunto"), Texto(p, "Cuerpo"),
                                                                         Texto(p, "CC"), Texto(p, "CCO"), Texto(p, "Adjuntos"), Logico(p, "EsHtml"), Logico(p, "UnCorreoACadaDestinatario"), respError))
                        EscribirTexto(w, "RespError", respError)
                    Case Else
                        Throw New FalloCliente("El servidor no reconoce el método " & metodo)
                End Select
                w.WriteEndElement()
                TerminarSobre(w)
            End Using
            Return ms.ToArray
        End Using
    End Function

    ''' <summary>El fallo SOAP 1.1 que el proxy lanza como SoapException.</summary>
    Private Shared Function Fallo(ByVal ex As Exception) As Byte()
        Using ms As New MemoryStream
            Using w As XmlWriter = NuevoEscritor(ms)
                EmpezarSobre(w)
                w.WriteStartElement("soap", "Fault", NsSoap)
                w.WriteElementString("faultcode", If(TypeOf ex Is FalloCliente OrElse TypeOf ex Is XmlException, "soap:Client", "soap:Server"))
                w.WriteElementString("faultstring", ex.Message)
                w.WriteElementString("detail", "")
                w.WriteEndElement()
                TerminarSobre(w)
            End Using
            Return ms.ToArray
        End Using
    End Function

    Private Shared Function NuevoEscritor(ByVal destino As Stream) As XmlWriter
        ' Entitize: los CR-LF de los textos (filas de STRDB_DimeRegistros) llegan tal cual al cliente
        Dim ajustes As New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .NewLineHandling = NewLineHandling.Entitize}
        Return XmlWriter.Create(destino, ajustes)
    End Function

    Private Shared Sub EmpezarSobre(ByVal w As XmlWriter)
        w.WriteStartDocument()
        w.WriteStartElement("soap", "Envelope", NsSoap)
        w.WriteAttributeString("xmlns", "xsi", Nothing, NsXsi)
        w.WriteAttributeString("xmlns", "xsd", Nothing, NsXsd)
        w.WriteStartElement("soap", "Body", NsSoap)
    End Sub

    Private Shared Sub TerminarSobre(ByVal w As XmlWriter)
        w.WriteEndElement()
        w.WriteEndElement()
        w.WriteEndDocument()
    End Sub

    Private Shared Sub EscribirTexto(ByVal w As XmlWriter, ByVal nombre As String, ByVal valor As String)
        ' Una cadena Nothing no se escribe; una vacía es un elemento vacío (el proxy lee "")
        If valor Is Nothing Then Return
        w.WriteStartElement(nombre, NsServicio)
        w.WriteString(valor)
        w.WriteEndElement()
    End Sub

    Private Shared Sub EscribirResultado(ByVal w As XmlWriter, ByVal metodo As String, ByVal valor As String)
        EscribirTexto(w, metodo & "Result", valor)
    End Sub

    Private Shared Sub EscribirResultado(ByVal w As XmlWriter, ByVal metodo As String, ByVal valor As Boolean)
        w.WriteElementString(metodo & "Result", NsServicio, XmlConvert.ToString(valor))
    End Sub

    ''' <summary>Una DataTable como la serializa el servicio: su esquema seguido del diffgram.</summary>
    Private Shared Sub EscribirResultado(ByVal w As XmlWriter, ByVal metodo As String, ByVal valor As DataTable)
        If valor Is Nothing Then Return
        w.WriteStartElement(metodo & "Result", NsServicio)
        DirectCast(valor, IXmlSerializable).WriteXml(w)
        w.WriteEndElement()
    End Sub

#End Region

End Class
