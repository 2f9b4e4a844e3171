' Client proxy that sends SOAP requests over HTTP to a remote web service. Its operations return
' strings, Booleans, Integers or DataTables, and their parameters include SQL text with a database
' type code and connection string, or SMTP server settings. Each operation has three parts: a
' blocking method that calls Invoke and casts the first result, a pair of Async overloads that
' start InvokeAsync with a cached callback, and a private handler that wraps the outcome in event
' arguments and raises the matching Completed event. The service address comes from application
' settings. The shadowed Url and UseDefaultCredentials properties share one flag, which decides
' whether default credentials are dropped when the address moves away from a local port.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Text

Namespace WS_STR

''' <summary>
''' The binding attribute ties every SOAP method below to the binding named WS_StrDatosSoap.
''' DebuggerStepThrough makes the debugger step over these members instead of into them, and the
''' designer category keeps the class opening as code. SoapHttpClientProtocol supplies the Invoke,
''' InvokeAsync, CancelAsync, base Url and credential handling that every member here relies on.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="WS_StrDatosSoap", [Namespace]:="http://tempuri.org/")>  _
Public Class WS_StrDatos
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' One completion callback per operation. Each stays Nothing until that operation's first Async
    ''' call points it at the matching private On...OperationCompleted handler, and later calls
    ''' reuse the same delegate instead of allocating another. InvokeAsync posts the callback
    ''' through the caller's synchronization context when there is one, so handlers attached to the
    ''' Completed events can touch UI objects created on that thread.
    ''' </summary>
    Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Callbacks for the parameterless or single-argument string operations, created lazily under
    ''' the same rule as HelloWorldOperationCompleted.
    ''' </summary>
    Private ENV_DimeFechaOperationCompleted As System.Threading.SendOrPostCallback

    Private ENV_DimeFechaHoraOperationCompleted As System.Threading.SendOrPostCallback

    Private ENV_DimeNombreServidorOperationCompleted As System.Threading.SendOrPostCallback

    Private ENV_DimeVersionSistemaOperativoOperationCompleted As System.Threading.SendOrPostCallback

    Private ENV_DimeDominioOperationCompleted As System.Threading.SendOrPostCallback

    Private ENV_DimeUsuarioOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Callbacks for the operations whose requests carry a database type code and connection
    ''' string. They follow the same lazy rule as the fields above.
    ''' </summary>
    Private STRDB_XML_ImportarDatosOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_XML_DimeContenidoOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_DimeRegistrosOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_ConectarOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_DimeDTOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_DimeSchemaOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_DimeSchemaTableOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_NuevoOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_NuevoRegistroOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_EjecutarOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_EjecutarSqlOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_InsertOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_EjecutarInsertsOperationCompleted As System.Threading.SendOrPostCallback

    Private STRDB_RegistrarUsoAplicacionOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Callbacks for the two operations that carry SMTP settings. MAIL_Nuevo's callback also
    ''' carries the service's RespError reply inside the results array.
    ''' </summary>
    Private MAIL_EnviarOperationCompleted As System.Threading.SendOrPostCallback

    Private MAIL_NuevoOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' False only while default credentials were switched on automatically because the configured
    ''' address looked local. Once any caller assigns UseDefaultCredentials it becomes True, and the
    ''' Url setter stops resetting credentials. It starts as False by the language default until the
    ''' constructor sets it.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean

    ''' <summary>
    ''' Reads the service address from application settings and derives the initial credential state
    ''' from it. A non-empty address must parse as an absolute URI, because the local check builds a
    ''' System.Uri from it and that constructor throws otherwise.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' This assignment goes through the shadowed Url setter, not straight to the base, so the
        ' credential-reset rule there also runs for this first assignment.
        Me.Url = My.MySettings.Default.StrLib_WS_STR_WS_StrDatos
        ' A local address means host localhost on port 1024 or above. For such an address, default
        ' credentials are switched on through the shadowed property, whose setter marks the flag
        ' True as a side effect.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' This must come after the line above. The property setter has just set the flag to
            ' True, and resetting it here records that credentials were chosen automatically, so a
            ' later move to a remote Url turns them off again.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote address the base credentials keep their default. Marking the flag True
            ' means the Url setter will never reset them for this instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub

    ''' <summary>
    ''' Hides the base Url so that changing the address can undo default credentials that the
    ''' constructor enabled automatically. Reading simply returns the base value.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current base address is local, no caller has set
            ' credentials, and the new value is not local. Example: after construction with
            ' localhost on port 8080 the flag is False, so assigning an address on another host
            ' turns default credentials off. Assigning localhost on port 9000 instead leaves them
            ' on. If a caller set UseDefaultCredentials at any time, nothing is reset.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' This writes the base property directly so the flag stays False. Going through
                ' the shadowed setter would mark it True and block any later automatic reset.
                MyBase.UseDefaultCredentials = false
            End If
            ' The new address is stored only after the check, because the check has to read the
            ' old value from MyBase.Url. Swapping the order would compare the new address with
            ' itself.
            MyBase.Url = value
        End Set
    End Property

    ''' <summary>
    ''' Hides the base property so that any assignment, True or False, is remembered as an explicit
    ''' choice that the Url setter must respect from then on.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' The flag is set on every assignment, even when value equals the current setting, so
            ' merely writing the property locks credentials against automatic reset.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property

    ''' <summary>
    ''' For each event, the language creates a hidden backing field named after it with an Event
    ''' suffix, such as HelloWorldCompletedEvent. The private handlers test that field so event
    ''' arguments are built only when at least one handler is attached.
    ''' </summary>
    Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler

    Public Event ENV_DimeFechaCompleted As ENV_DimeFechaCompletedEventHandler

    Public Event ENV_DimeFechaHoraCompleted As ENV_DimeFechaHoraCompletedEventHandler

    Public Event ENV_DimeNombreServidorCompleted As ENV_DimeNombreServidorCompletedEventHandler

    Public Event ENV_DimeVersionSistemaOperativoCompleted As ENV_DimeVersionSistemaOperativoCompletedEventHandler

    Public Event ENV_DimeDominioCompleted As ENV_DimeDominioCompletedEventHandler

    Public Event ENV_DimeUsuarioCompleted As ENV_DimeUsuarioCompletedEventHandler

    ''' <summary>
    ''' The database-operation events are raised from the matching private handlers with the Results
    ''' array, Error, Cancelled flag and user state of the finished call.
    ''' </summary>
    Public Event STRDB_XML_ImportarDatosCompleted As STRDB_XML_ImportarDatosCompletedEventHandler

    Public Event STRDB_XML_DimeContenidoCompleted As STRDB_XML_DimeContenidoCompletedEventHandler

    Public Event STRDB_DimeRegistrosCompleted As STRDB_DimeRegistrosCompletedEventHandler

    Public Event STRDB_ConectarCompleted As STRDB_ConectarCompletedEventHandler

    Public Event STRDB_DimeDTCompleted As STRDB_DimeDTCompletedEventHandler

    Public Event STRDB_DimeSchemaCompleted As STRDB_DimeSchemaCompletedEventHandler

    Public Event STRDB_DimeSchemaTableCompleted As STRDB_DimeSchemaTableCompletedEventHandler

    Public Event STRDB_NuevoCompleted As STRDB_NuevoCompletedEventHandler

    Public Event STRDB_NuevoRegistroCompleted As STRDB_NuevoRegistroCompletedEventHandler

    Public Event STRDB_EjecutarCompleted As STRDB_EjecutarCompletedEventHandler

    Public Event STRDB_EjecutarSqlCompleted As STRDB_EjecutarSqlCompletedEventHandler

    Public Event STRDB_InsertCompleted As STRDB_InsertCompletedEventHandler

    Public Event STRDB_EjecutarInsertsCompleted As STRDB_EjecutarInsertsCompletedEventHandler

    Public Event STRDB_RegistrarUsoAplicacionCompleted As STRDB_RegistrarUsoAplicacionCompletedEventHandler

    ''' <summary>
    ''' The mail events follow the same pattern. For MAIL_NuevoCompleted, the returned RespError is
    ''' available only inside the results array, never through a caller's variable.
    ''' </summary>
    Public Event MAIL_EnviarCompleted As MAIL_EnviarCompletedEventHandler

    Public Event MAIL_NuevoCompleted As MAIL_NuevoCompletedEventHandler

    ''' <summary>
    ''' The attribute supplies the SOAP action and the request and response namespaces, and selects
    ''' the document/literal wrapped style, so arguments travel as child elements of an element
    ''' named after the operation. Invoke finds this attribute by the method-name string it
    ''' receives, so that string and the VB method name must stay identical.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function HelloWorld() As String
        ' New Object(-1) {} is an empty array, because an upper bound of -1 gives zero elements,
        ' and that matches an operation with no parameters. Invoke blocks until the response
        ' arrives, and a SOAP fault or transport failure surfaces here as an exception rather than
        ' as a return value.
        Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
        ' The return value is always element 0 of the results array. A null reply element casts to
        ' Nothing.
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' Convenience overload that passes Nothing as the user state. Completion is still reported
    ''' through HelloWorldCompleted.
    ''' </summary>
    Public Overloads Sub HelloWorldAsync()
        Me.HelloWorldAsync(Nothing)
    End Sub

    ''' <summary>
    ''' Starts the request and returns at once. userState comes back unchanged in the event
    ''' arguments and is the key CancelAsync matches on. A non-Nothing state still attached to a
    ''' pending call on this instance makes InvokeAsync throw, so concurrent calls need distinct
    ''' states.
    ''' </summary>
    Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
        ' Lazy creation keeps a single delegate per operation for the lifetime of this proxy.
        If (Me.HelloWorldOperationCompleted Is Nothing) Then
            Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
        End If
        ' The async request uses the same operation name and argument layout as the blocking
        ' HelloWorld. Only the completion path differs.
        Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Runs through the cached callback when the async request ends, whether it succeeded, failed
    ''' or was cancelled.
    ''' </summary>
    Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
        ' With no subscriber attached, the outcome, including any error, is discarded here.
        If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
            ' SendOrPostCallback types the argument as Object. InvokeAsync passes an
            ' InvokeCompletedEventArgs, so the cast holds for every callback it raises.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState pass unchanged to the operation-specific
            ' event arguments. A handler therefore checks Error and Cancelled before reading any
            ' result.
            RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends the single string Formato and returns the string reply unchanged. This class does no
    ''' validation or formatting of Formato.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ENV_DimeFecha", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ENV_DimeFecha(ByVal Formato As String) As String
        ' Formato is the only element of the argument array, matching the method's single
        ' parameter.
        Dim results() As Object = Me.Invoke("ENV_DimeFecha", New Object() {Formato})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub ENV_DimeFechaAsync(ByVal Formato As String)
        Me.ENV_DimeFechaAsync(Formato, Nothing)
    End Sub

    Public Overloads Sub ENV_DimeFechaAsync(ByVal Formato As String, ByVal userState As Object)
        If (Me.ENV_DimeFechaOperationCompleted Is Nothing) Then
            Me.ENV_DimeFechaOperationCompleted = AddressOf Me.OnENV_DimeFechaOperationCompleted
        End If
        ' The async form sends the same one-element array. Its result reaches
        ' ENV_DimeFechaCompleted instead of a return value.
        Me.InvokeAsync("ENV_DimeFecha", New Object() {Formato}, Me.ENV_DimeFechaOperationCompleted, userState)
    End Sub

    Private Sub OnENV_DimeFechaOperationCompleted(ByVal arg As Object)
        If (Not (Me.ENV_DimeFechaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The string reply is inside invokeArgs.Results. This handler does not cast it; it
            ' only forwards the array.
            RaiseEvent ENV_DimeFechaCompleted(Me, New ENV_DimeFechaCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same shape as ENV_DimeFecha, but under its own SOAP action. Both send a lone Formato string
    ''' and return a string, and only the operation name decides which service operation answers.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ENV_DimeFechaHora", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ENV_DimeFechaHora(ByVal Formato As String) As String
        Dim results() As Object = Me.Invoke("ENV_DimeFechaHora", New Object() {Formato})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub ENV_DimeFechaHoraAsync(ByVal Formato As String)
        Me.ENV_DimeFechaHoraAsync(Formato, Nothing)
    End Sub

    Public Overloads Sub ENV_DimeFechaHoraAsync(ByVal Formato As String, ByVal userState As Object)
        If (Me.ENV_DimeFechaHoraOperationCompleted Is Nothing) Then
            Me.ENV_DimeFechaHoraOperationCompleted = AddressOf Me.OnENV_DimeFechaHoraOperationCompleted
        End If
        ' The operation name string here must match the method name ENV_DimeFechaHora, or
        ' InvokeAsync cannot find the method's SOAP metadata.
        Me.InvokeAsync("ENV_DimeFechaHora", New Object() {Formato}, Me.ENV_DimeFechaHoraOperationCompleted, userState)
    End Sub

    Private Sub OnENV_DimeFechaHoraOperationCompleted(ByVal arg As Object)
        If (Not (Me.ENV_DimeFechaHoraCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ENV_DimeFechaHoraCompleted(Me, New ENV_DimeFechaHoraCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Parameterless string operation. The empty argument array is used in both the blocking and
    ''' async forms.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ENV_DimeNombreServidor", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ENV_DimeNombreServidor() As String
        Dim results() As Object = Me.Invoke("ENV_DimeNombreServidor", New Object(-1) {})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub ENV_DimeNombreServidorAsync()
        Me.ENV_DimeNombreServidorAsync(Nothing)
    End Sub

    Public Overloads Sub ENV_DimeNombreServidorAsync(ByVal userState As Object)
        If (Me.ENV_DimeNombreServidorOperationCompleted Is Nothing) Then
            Me.ENV_DimeNombreServidorOperationCompleted = AddressOf Me.OnENV_DimeNombreServidorOperationCompleted
        End If
        ' The async call carries no arguments, only the callback and user state.
        Me.InvokeAsync("ENV_DimeNombreServidor", New Object(-1) {}, Me.ENV_DimeNombreServidorOperationCompleted, userState)
    End Sub

    Private Sub OnENV_DimeNombreServidorOperationCompleted(ByVal arg As Object)
        If (Not (Me.ENV_DimeNombreServidorCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ENV_DimeNombreServidorCompleted(Me, New ENV_DimeNombreServidorCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Another parameterless string operation. Its async form raises
    ''' ENV_DimeVersionSistemaOperativoCompleted from the handler below.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ENV_DimeVersionSistemaOperativo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ENV_DimeVersionSistemaOperativo() As String
        Dim results() As Object = Me.Invoke("ENV_DimeVersionSistemaOperativo", New Object(-1) {})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub ENV_DimeVersionSistemaOperativoAsync()
        Me.ENV_DimeVersionSistemaOperativoAsync(Nothing)
    End Sub

    Public Overloads Sub ENV_DimeVersionSistemaOperativoAsync(ByVal userState As Object)
        If (Me.ENV_DimeVersionSistemaOperativoOperationCompleted Is Nothing) Then
            Me.ENV_DimeVersionSistemaOperativoOperationCompleted = AddressOf Me.OnENV_DimeVersionSistemaOperativoOperationCompleted
        End If
        ' The same empty argument array and lazy callback as the other parameterless operations.
        Me.InvokeAsync("ENV_DimeVersionSistemaOperativo", New Object(-1) {}, Me.ENV_DimeVersionSistemaOperativoOperationCompleted, userState)
    End Sub

    Private Sub OnENV_DimeVersionSistemaOperativoOperationCompleted(ByVal arg As Object)
        If (Not (Me.ENV_DimeVersionSistemaOperativoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ENV_DimeVersionSistemaOperativoCompleted(Me, New ENV_DimeVersionSistemaOperativoCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Parameterless operation returning a string. A null reply element comes back as Nothing, not
    ''' as an empty string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ENV_DimeDominio", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ENV_DimeDominio() As String
        Dim results() As Object = Me.Invoke("ENV_DimeDominio", New Object(-1) {})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub ENV_DimeDominioAsync()
        Me.ENV_DimeDominioAsync(Nothing)
    End Sub

    Public Overloads Sub ENV_DimeDominioAsync(ByVal userState As Object)
        If (Me.ENV_DimeDominioOperationCompleted Is Nothing) Then
            Me.ENV_DimeDominioOperationCompleted = AddressOf Me.OnENV_DimeDominioOperationCompleted
        End If
        ' Starts the request without blocking. Cancelling it needs the same userState value given
        ' here.
        Me.InvokeAsync("ENV_DimeDominio", New Object(-1) {}, Me.ENV_DimeDominioOperationCompleted, userState)
    End Sub

    Private Sub OnENV_DimeDominioOperationCompleted(ByVal arg As Object)
        If (Not (Me.ENV_DimeDominioCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ENV_DimeDominioCompleted(Me, New ENV_DimeDominioCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Parameterless operation returning the service's string reply.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ENV_DimeUsuario", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ENV_DimeUsuario() As String
        Dim results() As Object = Me.Invoke("ENV_DimeUsuario", New Object(-1) {})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub ENV_DimeUsuarioAsync()
        Me.ENV_DimeUsuarioAsync(Nothing)
    End Sub

    Public Overloads Sub ENV_DimeUsuarioAsync(ByVal userState As Object)
        If (Me.ENV_DimeUsuarioOperationCompleted Is Nothing) Then
            Me.ENV_DimeUsuarioOperationCompleted = AddressOf Me.OnENV_DimeUsuarioOperationCompleted
        End If
        ' The result arrives in ENV_DimeUsuarioCompleted through the handler below.
        Me.InvokeAsync("ENV_DimeUsuario", New Object(-1) {}, Me.ENV_DimeUsuarioOperationCompleted, userState)
    End Sub

    Private Sub OnENV_DimeUsuarioOperationCompleted(ByVal arg As Object)
        If (Not (Me.ENV_DimeUsuarioCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ENV_DimeUsuarioCompleted(Me, New ENV_DimeUsuarioCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends SecuenciaXML, TipoBBDD and CadenaConexion in that order and returns a string. TipoBBDD
    ''' is an Integer code that this class passes through unchecked.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_XML_ImportarDatos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_XML_ImportarDatos(ByVal SecuenciaXML As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As String
        ' The array maps to the method's parameters by position, so all three entries must keep
        ' the declared order.
        Dim results() As Object = Me.Invoke("STRDB_XML_ImportarDatos", New Object() {SecuenciaXML, TipoBBDD, CadenaConexion})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub STRDB_XML_ImportarDatosAsync(ByVal SecuenciaXML As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String)
        Me.STRDB_XML_ImportarDatosAsync(SecuenciaXML, TipoBBDD, CadenaConexion, Nothing)
    End Sub

    Public Overloads Sub STRDB_XML_ImportarDatosAsync(ByVal SecuenciaXML As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal userState As Object)
        If (Me.STRDB_XML_ImportarDatosOperationCompleted Is Nothing) Then
            Me.STRDB_XML_ImportarDatosOperationCompleted = AddressOf Me.OnSTRDB_XML_ImportarDatosOperationCompleted
        End If
        ' The async form sends the same three values in the same order as the blocking call.
        Me.InvokeAsync("STRDB_XML_ImportarDatos", New Object() {SecuenciaXML, TipoBBDD, CadenaConexion}, Me.STRDB_XML_ImportarDatosOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_XML_ImportarDatosOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_XML_ImportarDatosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_XML_ImportarDatosCompleted(Me, New STRDB_XML_ImportarDatosCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends five arguments: the SQL text, a table name, the SoloEstructura flag, the database type
    ''' code and the connection string. The string reply is returned unchanged.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_XML_DimeContenido", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_XML_DimeContenido(ByVal InstruccionSql As String, ByVal NombreTabla As String, ByVal SoloEstructura As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As String
        ' The argument arrays in the blocking and async methods map to parameters by position, so
        ' both must keep this exact order.
        Dim results() As Object = Me.Invoke("STRDB_XML_DimeContenido", New Object() {InstruccionSql, NombreTabla, SoloEstructura, TipoBBDD, CadenaConexion})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub STRDB_XML_DimeContenidoAsync(ByVal InstruccionSql As String, ByVal NombreTabla As String, ByVal SoloEstructura As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String)
        Me.STRDB_XML_DimeContenidoAsync(InstruccionSql, NombreTabla, SoloEstructura, TipoBBDD, CadenaConexion, Nothing)
    End Sub

    Public Overloads Sub STRDB_XML_DimeContenidoAsync(ByVal InstruccionSql As String, ByVal NombreTabla As String, ByVal SoloEstructura As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal userState As Object)
        If (Me.STRDB_XML_DimeContenidoOperationCompleted Is Nothing) Then
            Me.STRDB_XML_DimeContenidoOperationCompleted = AddressOf Me.OnSTRDB_XML_DimeContenidoOperationCompleted
        End If
        ' The same five values in the same order as the blocking call, plus the lazily created
        ' callback.
        Me.InvokeAsync("STRDB_XML_DimeContenido", New Object() {InstruccionSql, NombreTabla, SoloEstructura, TipoBBDD, CadenaConexion}, Me.STRDB_XML_DimeContenidoOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_XML_DimeContenidoOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_XML_DimeContenidoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_XML_DimeContenidoCompleted(Me, New STRDB_XML_DimeContenidoCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes the same three arguments as STRDB_DimeDT, in the same order, but returns a string
    ''' instead of a DataTable.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_DimeRegistros", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_DimeRegistros(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As String
        Dim results() As Object = Me.Invoke("STRDB_DimeRegistros", New Object() {InstruccionSql, TipoBBDD, CadenaConexion})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub STRDB_DimeRegistrosAsync(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String)
        Me.STRDB_DimeRegistrosAsync(InstruccionSql, TipoBBDD, CadenaConexion, Nothing)
    End Sub

    Public Overloads Sub STRDB_DimeRegistrosAsync(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal userState As Object)
        If (Me.STRDB_DimeRegistrosOperationCompleted Is Nothing) Then
            Me.STRDB_DimeRegistrosOperationCompleted = AddressOf Me.OnSTRDB_DimeRegistrosOperationCompleted
        End If
        ' The async form of the string-returning query. Its reply arrives in
        ' STRDB_DimeRegistrosCompleted.
        Me.InvokeAsync("STRDB_DimeRegistros", New Object() {InstruccionSql, TipoBBDD, CadenaConexion}, Me.STRDB_DimeRegistrosOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_DimeRegistrosOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_DimeRegistrosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_DimeRegistrosCompleted(Me, New STRDB_DimeRegistrosCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends only the type code and connection string, with no SQL text, and returns a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_Conectar", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_Conectar(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As Boolean
        Dim results() As Object = Me.Invoke("STRDB_Conectar", New Object() {TipoBBDD, CadenaConexion})
        ' CType converts the boxed reply to Boolean. A null element would convert to False, so it
        ' could not be told apart from a negative reply.
        Return CType(results(0),Boolean)
    End Function

    Public Overloads Sub STRDB_ConectarAsync(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String)
        Me.STRDB_ConectarAsync(TipoBBDD, CadenaConexion, Nothing)
    End Sub

    Public Overloads Sub STRDB_ConectarAsync(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal userState As Object)
        If (Me.STRDB_ConectarOperationCompleted Is Nothing) Then
            Me.STRDB_ConectarOperationCompleted = AddressOf Me.OnSTRDB_ConectarOperationCompleted
        End If
        ' The async form sends the same two values. Its Boolean arrives in
        ' STRDB_ConectarCompleted.
        Me.InvokeAsync("STRDB_Conectar", New Object() {TipoBBDD, CadenaConexion}, Me.STRDB_ConectarOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_ConectarOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_ConectarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_ConectarCompleted(Me, New STRDB_ConectarCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends SQL text, type code and connection string, and returns a System.Data.DataTable read
    ''' from the response.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_DimeDT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_DimeDT(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As System.Data.DataTable
        Dim results() As Object = Me.Invoke("STRDB_DimeDT", New Object() {InstruccionSql, TipoBBDD, CadenaConexion})
        ' A null reply element gives Nothing rather than an empty table, so callers need to test
        ' for Nothing before reading rows.
        Return CType(results(0),System.Data.DataTable)
    End Function

    Public Overloads Sub STRDB_DimeDTAsync(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String)
        Me.STRDB_DimeDTAsync(InstruccionSql, TipoBBDD, CadenaConexion, Nothing)
    End Sub

    Public Overloads Sub STRDB_DimeDTAsync(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal userState As Object)
        If (Me.STRDB_DimeDTOperationCompleted Is Nothing) Then
            Me.STRDB_DimeDTOperationCompleted = AddressOf Me.OnSTRDB_DimeDTOperationCompleted
        End If
        ' The table reaches the async caller inside the Results array of STRDB_DimeDTCompleted.
        Me.InvokeAsync("STRDB_DimeDT", New Object() {InstruccionSql, TipoBBDD, CadenaConexion}, Me.STRDB_DimeDTOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_DimeDTOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_DimeDTCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_DimeDTCompleted(Me, New STRDB_DimeDTCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Restricciones is a string array sent as a single argument after Coleccion. The signature
    ''' also accepts Nothing or an empty array. It returns a DataTable in the same way as
    ''' STRDB_DimeDT.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_DimeSchema", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_DimeSchema(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal Coleccion As String, ByVal Restricciones() As String) As System.Data.DataTable
        ' The array is passed as one element of the argument list, not spread into separate
        ' arguments.
        Dim results() As Object = Me.Invoke("STRDB_DimeSchema", New Object() {TipoBBDD, CadenaConexion, Coleccion, Restricciones})
        Return CType(results(0),System.Data.DataTable)
    End Function

    Public Overloads Sub STRDB_DimeSchemaAsync(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal Coleccion As String, ByVal Restricciones() As String)
        Me.STRDB_DimeSchemaAsync(TipoBBDD, CadenaConexion, Coleccion, Restricciones, Nothing)
    End Sub

    Public Overloads Sub STRDB_DimeSchemaAsync(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal Coleccion As String, ByVal Restricciones() As String, ByVal userState As Object)
        If (Me.STRDB_DimeSchemaOperationCompleted Is Nothing) Then
            Me.STRDB_DimeSchemaOperationCompleted = AddressOf Me.OnSTRDB_DimeSchemaOperationCompleted
        End If
        Me.InvokeAsync("STRDB_DimeSchema", New Object() {TipoBBDD, CadenaConexion, Coleccion, Restricciones}, Me.STRDB_DimeSchemaOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_DimeSchemaOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_DimeSchemaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_DimeSchemaCompleted(Me, New STRDB_DimeSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Arguments come in this order: type code, connection string, then SQL text. This differs from
    ''' STRDB_DimeDT, where the SQL text comes first, so calls ported between the two must reorder
    ''' their arguments.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_DimeSchemaTable", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_DimeSchemaTable(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal InstruccionSql As String) As System.Data.DataTable
        Dim results() As Object = Me.Invoke("STRDB_DimeSchemaTable", New Object() {TipoBBDD, CadenaConexion, InstruccionSql})
        Return CType(results(0),System.Data.DataTable)
    End Function

    Public Overloads Sub STRDB_DimeSchemaTableAsync(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal InstruccionSql As String)
        Me.STRDB_DimeSchemaTableAsync(TipoBBDD, CadenaConexion, InstruccionSql, Nothing)
    End Sub

    Public Overloads Sub STRDB_DimeSchemaTableAsync(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal InstruccionSql As String, ByVal userState As Object)
        If (Me.STRDB_DimeSchemaTableOperationCompleted Is Nothing) Then
            Me.STRDB_DimeSchemaTableOperationCompleted = AddressOf Me.OnSTRDB_DimeSchemaTableOperationCompleted
        End If
        ' The order matches the blocking method's parameters, with TipoBBDD first.
        Me.InvokeAsync("STRDB_DimeSchemaTable", New Object() {TipoBBDD, CadenaConexion, InstruccionSql}, Me.STRDB_DimeSchemaTableOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_DimeSchemaTableOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_DimeSchemaTableCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_DimeSchemaTableCompleted(Me, New STRDB_DimeSchemaTableCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends five arguments: a table name, a single string whose parameter name is
    ''' Campo1_Tab_Valor1_Tab_Campo2_, the PonerComillas flag, the type code and the connection
    ''' string. Returns a Boolean. The combined string is forwarded as one value, and this class
    ''' does no splitting or quoting of it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_Nuevo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_Nuevo(ByVal Tabla As String, ByVal Campo1_Tab_Valor1_Tab_Campo2_ As String, ByVal PonerComillas As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As Boolean
        Dim results() As Object = Me.Invoke("STRDB_Nuevo", New Object() {Tabla, Campo1_Tab_Valor1_Tab_Campo2_, PonerComillas, TipoBBDD, CadenaConexion})
        Return CType(results(0),Boolean)
    End Function

    Public Overloads Sub STRDB_NuevoAsync(ByVal Tabla As String, ByVal Campo1_Tab_Valor1_Tab_Campo2_ As String, ByVal PonerComillas As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String)
        Me.STRDB_NuevoAsync(Tabla, Campo1_Tab_Valor1_Tab_Campo2_, PonerComillas, TipoBBDD, CadenaConexion, Nothing)
    End Sub

    Public Overloads Sub STRDB_NuevoAsync(ByVal Tabla As String, ByVal Campo1_Tab_Valor1_Tab_Campo2_ As String, ByVal PonerComillas As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal userState As Object)
        If (Me.STRDB_NuevoOperationCompleted Is Nothing) Then
            Me.STRDB_NuevoOperationCompleted = AddressOf Me.OnSTRDB_NuevoOperationCompleted
        End If
        ' The async form sends the same five values. Its Boolean arrives in STRDB_NuevoCompleted.
        Me.InvokeAsync("STRDB_Nuevo", New Object() {Tabla, Campo1_Tab_Valor1_Tab_Campo2_, PonerComillas, TipoBBDD, CadenaConexion}, Me.STRDB_NuevoOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_NuevoOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_NuevoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_NuevoCompleted(Me, New STRDB_NuevoCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Extends STRDB_Nuevo's five arguments with SqlListaTablas and three date-format strings, in
    ''' that order, and returns a string instead of a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_NuevoRegistro", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_NuevoRegistro(ByVal Tabla As String, ByVal Campo1_Tab_Valor1_Tab_Campo2_ As String, ByVal PonerComillas As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String) As String
        ' Nine values, all positional. FormatoFechas, FormatoFechasConHoras and DelimitadorFechas
        ' are easy to transpose, because they share the String type and the compiler cannot catch
        ' a swap.
        Dim results() As Object = Me.Invoke("STRDB_NuevoRegistro", New Object() {Tabla, Campo1_Tab_Valor1_Tab_Campo2_, PonerComillas, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub STRDB_NuevoRegistroAsync(ByVal Tabla As String, ByVal Campo1_Tab_Valor1_Tab_Campo2_ As String, ByVal PonerComillas As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String)
        Me.STRDB_NuevoRegistroAsync(Tabla, Campo1_Tab_Valor1_Tab_Campo2_, PonerComillas, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas, Nothing)
    End Sub

    Public Overloads Sub STRDB_NuevoRegistroAsync(ByVal Tabla As String, ByVal Campo1_Tab_Valor1_Tab_Campo2_ As String, ByVal PonerComillas As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String, ByVal userState As Object)
        If (Me.STRDB_NuevoRegistroOperationCompleted Is Nothing) Then
            Me.STRDB_NuevoRegistroOperationCompleted = AddressOf Me.OnSTRDB_NuevoRegistroOperationCompleted
        End If
        ' The same nine values as the blocking call, in the same order.
        Me.InvokeAsync("STRDB_NuevoRegistro", New Object() {Tabla, Campo1_Tab_Valor1_Tab_Campo2_, PonerComillas, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas}, Me.STRDB_NuevoRegistroOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_NuevoRegistroOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_NuevoRegistroCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_NuevoRegistroCompleted(Me, New STRDB_NuevoRegistroCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends SQL text, type code and connection string, and returns an Integer.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_Ejecutar", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_Ejecutar(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As Integer
        Dim results() As Object = Me.Invoke("STRDB_Ejecutar", New Object() {InstruccionSql, TipoBBDD, CadenaConexion})
        ' The boxed reply is converted to Integer. A null element would become 0.
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub STRDB_EjecutarAsync(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String)
        Me.STRDB_EjecutarAsync(InstruccionSql, TipoBBDD, CadenaConexion, Nothing)
    End Sub

    Public Overloads Sub STRDB_EjecutarAsync(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal userState As Object)
        If (Me.STRDB_EjecutarOperationCompleted Is Nothing) Then
            Me.STRDB_EjecutarOperationCompleted = AddressOf Me.OnSTRDB_EjecutarOperationCompleted
        End If
        ' The async form sends the same three values. Its Integer arrives in
        ' STRDB_EjecutarCompleted.
        Me.InvokeAsync("STRDB_Ejecutar", New Object() {InstruccionSql, TipoBBDD, CadenaConexion}, Me.STRDB_EjecutarOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_EjecutarOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_EjecutarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_EjecutarCompleted(Me, New STRDB_EjecutarCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes the SQL text, type code and connection string, followed by the same four trailing
    ''' strings as STRDB_NuevoRegistro, and returns a string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_EjecutarSql", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_EjecutarSql(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String) As String
        Dim results() As Object = Me.Invoke("STRDB_EjecutarSql", New Object() {InstruccionSql, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub STRDB_EjecutarSqlAsync(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String)
        Me.STRDB_EjecutarSqlAsync(InstruccionSql, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas, Nothing)
    End Sub

    Public Overloads Sub STRDB_EjecutarSqlAsync(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String, ByVal userState As Object)
        If (Me.STRDB_EjecutarSqlOperationCompleted Is Nothing) Then
            Me.STRDB_EjecutarSqlOperationCompleted = AddressOf Me.OnSTRDB_EjecutarSqlOperationCompleted
        End If
        ' The seven values go in declaration order. The three trailing format strings share a
        ' type, so their order is not checked by the compiler.
        Me.InvokeAsync("STRDB_EjecutarSql", New Object() {InstruccionSql, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas}, Me.STRDB_EjecutarSqlOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_EjecutarSqlOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_EjecutarSqlCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_EjecutarSqlCompleted(Me, New STRDB_EjecutarSqlCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends Sql1_Tab_Sql2 as one string with the type code and connection string, and returns a
    ''' Boolean. The string is not split or inspected here.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_Insert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_Insert(ByVal Sql1_Tab_Sql2 As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As Boolean
        Dim results() As Object = Me.Invoke("STRDB_Insert", New Object() {Sql1_Tab_Sql2, TipoBBDD, CadenaConexion})
        Return CType(results(0),Boolean)
    End Function

    Public Overloads Sub STRDB_InsertAsync(ByVal Sql1_Tab_Sql2 As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String)
        Me.STRDB_InsertAsync(Sql1_Tab_Sql2, TipoBBDD, CadenaConexion, Nothing)
    End Sub

    Public Overloads Sub STRDB_InsertAsync(ByVal Sql1_Tab_Sql2 As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal userState As Object)
        If (Me.STRDB_InsertOperationCompleted Is Nothing) Then
            Me.STRDB_InsertOperationCompleted = AddressOf Me.OnSTRDB_InsertOperationCompleted
        End If
        ' The async form sends the same three values. Its Boolean arrives in
        ' STRDB_InsertCompleted.
        Me.InvokeAsync("STRDB_Insert", New Object() {Sql1_Tab_Sql2, TipoBBDD, CadenaConexion}, Me.STRDB_InsertOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_InsertOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_InsertCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_InsertCompleted(Me, New STRDB_InsertCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Uses the same trailing SqlListaTablas and date-format parameters as STRDB_EjecutarSql, with
    ''' Sql1_Tab_Sql2 in place of the SQL text, and returns a string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_EjecutarInserts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_EjecutarInserts(ByVal Sql1_Tab_Sql2 As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String) As String
        Dim results() As Object = Me.Invoke("STRDB_EjecutarInserts", New Object() {Sql1_Tab_Sql2, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub STRDB_EjecutarInsertsAsync(ByVal Sql1_Tab_Sql2 As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String)
        Me.STRDB_EjecutarInsertsAsync(Sql1_Tab_Sql2, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas, Nothing)
    End Sub

    Public Overloads Sub STRDB_EjecutarInsertsAsync(ByVal Sql1_Tab_Sql2 As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String, ByVal userState As Object)
        If (Me.STRDB_EjecutarInsertsOperationCompleted Is Nothing) Then
            Me.STRDB_EjecutarInsertsOperationCompleted = AddressOf Me.OnSTRDB_EjecutarInsertsOperationCompleted
        End If
        ' The same seven values as the blocking call, in the same order.
        Me.InvokeAsync("STRDB_EjecutarInserts", New Object() {Sql1_Tab_Sql2, TipoBBDD, CadenaConexion, SqlListaTablas, FormatoFechas, FormatoFechasConHoras, DelimitadorFechas}, Me.STRDB_EjecutarInsertsOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_EjecutarInsertsOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_EjecutarInsertsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_EjecutarInsertsCompleted(Me, New STRDB_EjecutarInsertsCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' RespError is ByRef: its current value is sent as the last argument, and the service's value
    ''' replaces it on return. Invoke places out values after the return value, so element 0 is the
    ''' Boolean result and element 1 is RespError. Example: a reply of False with RespError text
    ''' returns False and leaves that text in the caller's variable.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/STRDB_RegistrarUsoAplicacion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function STRDB_RegistrarUsoAplicacion(ByVal Programa As String, ByVal Producto As String, ByVal Version As Integer, ByVal Revision As Integer, ByVal CodigoMaquina As String, ByVal NombreEquipo As String, ByVal Dominio As String, ByRef RespError As String) As Boolean
        Dim results() As Object = Me.Invoke("STRDB_RegistrarUsoAplicacion", New Object() {Programa, Producto, Version, Revision, CodigoMaquina, NombreEquipo, Dominio, RespError})
        ' Assigned before returning, so the caller sees the service's RespError even when the
        ' result is False.
        RespError = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function

    ''' <summary>
    ''' The async overloads take RespError by value. It is sent, but the reply value reaches only
    ''' the Results array of the completion event, never the caller's variable.
    ''' </summary>
    Public Overloads Sub STRDB_RegistrarUsoAplicacionAsync(ByVal Programa As String, ByVal Producto As String, ByVal Version As Integer, ByVal Revision As Integer, ByVal CodigoMaquina As String, ByVal NombreEquipo As String, ByVal Dominio As String, ByVal RespError As String)
        Me.STRDB_RegistrarUsoAplicacionAsync(Programa, Producto, Version, Revision, CodigoMaquina, NombreEquipo, Dominio, RespError, Nothing)
    End Sub

    Public Overloads Sub STRDB_RegistrarUsoAplicacionAsync(ByVal Programa As String, ByVal Producto As String, ByVal Version As Integer, ByVal Revision As Integer, ByVal CodigoMaquina As String, ByVal NombreEquipo As String, ByVal Dominio As String, ByVal RespError As String, ByVal userState As Object)
        If (Me.STRDB_RegistrarUsoAplicacionOperationCompleted Is Nothing) Then
            Me.STRDB_RegistrarUsoAplicacionOperationCompleted = AddressOf Me.OnSTRDB_RegistrarUsoAplicacionOperationCompleted
        End If
        ' Eight values are sent, RespError last, matching the blocking method's parameter order.
        Me.InvokeAsync("STRDB_RegistrarUsoAplicacion", New Object() {Programa, Producto, Version, Revision, CodigoMaquina, NombreEquipo, Dominio, RespError}, Me.STRDB_RegistrarUsoAplicacionOperationCompleted, userState)
    End Sub

    Private Sub OnSTRDB_RegistrarUsoAplicacionOperationCompleted(ByVal arg As Object)
        If (Not (Me.STRDB_RegistrarUsoAplicacionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent STRDB_RegistrarUsoAplicacionCompleted(Me, New STRDB_RegistrarUsoAplicacionCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends seventeen arguments in declaration order, including an Encoding object, the SMTP
    ''' server, port and login values, and the SSL flag. Returns a Boolean. This class passes every
    ''' value through without checking it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MAIL_Enviar", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function MAIL_Enviar(ByVal Clave As String, ByVal ServidorSmtp As String, ByVal De As String, ByVal Para As String, ByVal Asunto As String, ByVal Cuerpo As String, ByVal CC As String, ByVal CCO As String, ByVal Adjuntos As String, ByVal EsHtml As Boolean, ByVal Codificacion As System.Text.Encoding, ByVal UnCorreoACadaDestinatario As Boolean, ByVal SmtpPuerto As Integer, ByVal SmtpAnonimo As Boolean, ByVal SmtpUsuario As String, ByVal SmtpPassword As String, ByVal SmtpUsarSSL As Boolean) As Boolean
        ' The object array must list the seventeen values in the same order as the method's
        ' parameters. Many are Strings or Booleans, so a transposition compiles silently.
        Dim results() As Object = Me.Invoke("MAIL_Enviar", New Object() {Clave, ServidorSmtp, De, Para, Asunto, Cuerpo, CC, CCO, Adjuntos, EsHtml, Codificacion, UnCorreoACadaDestinatario, SmtpPuerto, SmtpAnonimo, SmtpUsuario, SmtpPassword, SmtpUsarSSL})
        Return CType(results(0),Boolean)
    End Function

    Public Overloads Sub MAIL_EnviarAsync(ByVal Clave As String, ByVal ServidorSmtp As String, ByVal De As String, ByVal Para As String, ByVal Asunto As String, ByVal Cuerpo As String, ByVal CC As String, ByVal CCO As String, ByVal Adjuntos As String, ByVal EsHtml As Boolean, ByVal Codificacion As System.Text.Encoding, ByVal UnCorreoACadaDestinatario As Boolean, ByVal SmtpPuerto As Integer, ByVal SmtpAnonimo As Boolean, ByVal SmtpUsuario As String, ByVal SmtpPassword As String, ByVal SmtpUsarSSL As Boolean)
        Me.MAIL_EnviarAsync(Clave, ServidorSmtp, De, Para, Asunto, Cuerpo, CC, CCO, Adjuntos, EsHtml, Codificacion, UnCorreoACadaDestinatario, SmtpPuerto, SmtpAnonimo, SmtpUsuario, SmtpPassword, SmtpUsarSSL, Nothing)
    End Sub

    Public Overloads Sub MAIL_EnviarAsync(ByVal Clave As String, ByVal ServidorSmtp As String, ByVal De As String, ByVal Para As String, ByVal Asunto As String, ByVal Cuerpo As String, ByVal CC As String, ByVal CCO As String, ByVal Adjuntos As String, ByVal EsHtml As Boolean, ByVal Codificacion As System.Text.Encoding, ByVal UnCorreoACadaDestinatario As Boolean, ByVal SmtpPuerto As Integer, ByVal SmtpAnonimo As Boolean, ByVal SmtpUsuario As String, ByVal SmtpPassword As String, ByVal SmtpUsarSSL As Boolean, ByVal userState As Object)
        If (Me.MAIL_EnviarOperationCompleted Is Nothing) Then
            Me.MAIL_EnviarOperationCompleted = AddressOf Me.OnMAIL_EnviarOperationCompleted
        End If
        ' The async form sends the same seventeen values. Its Boolean arrives in
        ' MAIL_EnviarCompleted.
        Me.InvokeAsync("MAIL_Enviar", New Object() {Clave, ServidorSmtp, De, Para, Asunto, Cuerpo, CC, CCO, Adjuntos, EsHtml, Codificacion, UnCorreoACadaDestinatario, SmtpPuerto, SmtpAnonimo, SmtpUsuario, SmtpPassword, SmtpUsarSSL}, Me.MAIL_EnviarOperationCompleted, userState)
    End Sub

    Private Sub OnMAIL_EnviarOperationCompleted(ByVal arg As Object)
        If (Not (Me.MAIL_EnviarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent MAIL_EnviarCompleted(Me, New MAIL_EnviarCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes the first twelve parameters of MAIL_Enviar, without the port, login or SSL values,
    ''' plus a ByRef RespError. As with STRDB_RegistrarUsoAplicacion, element 0 is the Boolean
    ''' result and element 1 is the returned RespError.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MAIL_Nuevo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function MAIL_Nuevo(ByVal Clave As String, ByVal ServidorSmtp As String, ByVal De As String, ByVal Para As String, ByVal Asunto As String, ByVal Cuerpo As String, ByVal CC As String, ByVal CCO As String, ByVal Adjuntos As String, ByVal EsHtml As Boolean, ByVal Codificacion As System.Text.Encoding, ByVal UnCorreoACadaDestinatario As Boolean, ByRef RespError As String) As Boolean
        Dim results() As Object = Me.Invoke("MAIL_Nuevo", New Object() {Clave, ServidorSmtp, De, Para, Asunto, Cuerpo, CC, CCO, Adjuntos, EsHtml, Codificacion, UnCorreoACadaDestinatario, RespError})
        ' The caller's RespError is overwritten with the service's reply before the result is
        ' returned.
        RespError = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function

    ''' <summary>
    ''' As with the usage-registration call, RespError is taken by value here, and any reply value
    ''' appears only in the event's Results.
    ''' </summary>
    Public Overloads Sub MAIL_NuevoAsync(ByVal Clave As String, ByVal ServidorSmtp As String, ByVal De As String, ByVal Para As String, ByVal Asunto As String, ByVal Cuerpo As String, ByVal CC As String, ByVal CCO As String, ByVal Adjuntos As String, ByVal EsHtml As Boolean, ByVal Codificacion As System.Text.Encoding, ByVal UnCorreoACadaDestinatario As Boolean, ByVal RespError As String)
        Me.MAIL_NuevoAsync(Clave, ServidorSmtp, De, Para, Asunto, Cuerpo, CC, CCO, Adjuntos, EsHtml, Codificacion, UnCorreoACadaDestinatario, RespError, Nothing)
    End Sub

    Public Overloads Sub MAIL_NuevoAsync(ByVal Clave As String, ByVal ServidorSmtp As String, ByVal De As String, ByVal Para As String, ByVal Asunto As String, ByVal Cuerpo As String, ByVal CC As String, ByVal CCO As String, ByVal Adjuntos As String, ByVal EsHtml As Boolean, ByVal Codificacion As System.Text.Encoding, ByVal UnCorreoACadaDestinatario As Boolean, ByVal RespError As String, ByVal userState As Object)
        If (Me.MAIL_NuevoOperationCompleted Is Nothing) Then
            Me.MAIL_NuevoOperationCompleted = AddressOf Me.OnMAIL_NuevoOperationCompleted
        End If
        Me.InvokeAsync("MAIL_Nuevo", New Object() {Clave, ServidorSmtp, De, Para, Asunto, Cuerpo, CC, CCO, Adjuntos, EsHtml, Codificacion, UnCorreoACadaDestinatario, RespError}, Me.MAIL_NuevoOperationCompleted, userState)
    End Sub

    Private Sub OnMAIL_NuevoOperationCompleted(ByVal arg As Object)
        If (Not (Me.MAIL_NuevoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent MAIL_NuevoCompleted(Me, New MAIL_NuevoCompletedEventArgs(invokeArgs.Results, invokeArgs.[Error], invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Shadows the base method so it is exposed on this type. It cancels the pending async call
    ''' whose user state matches, and that call then completes with Cancelled set.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub

    ''' <summary>
    ''' Decides whether an address counts as local: the host must equal localhost, ignoring case,
    ''' and the port must be 1024 or higher. The constructor and the Url setter both depend on this
    ''' result.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal urlServicio As String) As Boolean
        ' A missing address returns False before any parsing, so no Uri is built for it.
        If ((urlServicio Is Nothing)  _
                    OrElse (urlServicio Is String.Empty)) Then
            Return false
        End If
        ' Throws UriFormatException for a relative or malformed address, and the exception
        ' propagates to the constructor or the Url setter.
        Dim wsUri As System.Uri = New System.Uri(urlServicio)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

End Namespace
