' Client-side types for a set of SOAP web service operations, built on System.Web.Services and
' System.ComponentModel. For each operation, a delegate type is paired with an
' AsyncCompletedEventArgs subclass, and the handler receives that subclass as e. Each subclass
' keeps the raw object array of returned values. Its Result property first lets the base class
' rethrow any recorded failure or cancellation, and only then converts element 0 to the
' operation's declared type. Two operations also expose element 1 through RespError. The Encoding
' class holds two fallback references, typed by empty abstract classes, for XML serialization in
' the namespace named by their attribute.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace WS_STR
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public MustInherit Class [Encoding]
        Inherits Object
        
        ''' <summary>
        ''' Backing store for EncoderFallback. Nothing else in this class assigns it, so it stays
        ''' Nothing until the setter runs.
        ''' </summary>
        Private encoderFallbackField As EncoderFallback
        
        ''' <summary>
        ''' Backing store for DecoderFallback. It is independent of encoderFallbackField, so setting
        ''' one never changes the other.
        ''' </summary>
        Private decoderFallbackField As DecoderFallback
        
        '''<remarks/>
        Public Property EncoderFallback() As EncoderFallback
            Get
                ' Returns the stored reference unchanged, with no default substituted, so callers
                ' must expect Nothing if the property was never set.
                Return Me.encoderFallbackField
            End Get
            Set
                ' Accepts any value, Nothing included, with no checks, and the last assignment
                ' wins.
                Me.encoderFallbackField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DecoderFallback() As DecoderFallback
            Get
                ' Hands back whichever DecoderFallback object the setter last stored, or Nothing.
                Return Me.decoderFallbackField
            End Get
            Set
                ' Stores the reference itself, so the caller and this object share the same
                ' DecoderFallback instance afterwards.
                Me.decoderFallbackField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public MustInherit Class EncoderFallback
        Inherits Object
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public MustInherit Class DecoderFallback
        Inherits Object
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds every value the call returned, in order. Result reads only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can create these args. The exception,
        ''' cancelled and userState arguments go to the base class, which later decides whether
        ''' Result may be read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor call must come first in a VB constructor. It records the Error,
            ' Cancelled and UserState values that RaiseExceptionIfNecessary inspects.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference rather than a copy, so changes to that array
            ' after construction change what Result returns.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Before any element is touched, this throws TargetInvocationException wrapping
                ' Error if the call failed, or InvalidOperationException if it was cancelled. A
                ' failed call therefore never yields a value.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String converts rather than only casting: a boxed 5 comes
                ' back as "5", and Nothing stays Nothing. A results array that is Nothing or empty
                ' throws here instead.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeFechaCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeFechaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeFechaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other completion args: one slot per returned value, of which only
        ''' index 0 is used here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The parameters mirror the AsyncCompletedEventArgs constructor, with the results array
        ''' placed first.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' If the call failed, results may be Nothing without harm, because Result throws
            ' before it indexes the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This guard comes first so that a cancelled call raises InvalidOperationException
                ' instead of returning missing data.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element as a String. A successful call with results =
                ' {Nothing} yields Nothing, not an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeFechaHoraCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeFechaHoraCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeFechaHoraCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw returned objects. Index 0 is the only slot this class reads.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the error, cancellation flag and user state up unchanged, so e.Error,
            ' e.Cancelled and e.UserState report exactly what was given here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result on a failed call rethrows. A handler that checks e.Error or
                ' e.Cancelled first can avoid the exception.
                Me.RaiseExceptionIfNecessary
                ' Converts index 0 to String. An empty array raises IndexOutOfRangeException here,
                ' after the guard has passed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeNombreServidorCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeNombreServidorCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeNombreServidorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array whose first element becomes Result. No other element is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Handlers of the matching delegate receive an instance as e. They cannot construct one
        ''' themselves, because this constructor is Friend.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the recorded failure wrapped in TargetInvocationException, so the
                ' original exception is available as InnerException.
                Me.RaiseExceptionIfNecessary
                ' The element is converted with VB rules, so a non-string value is turned into its
                ' string form instead of failing the cast.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeVersionSistemaOperativoCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeVersionSistemaOperativoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeVersionSistemaOperativoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the returned values in the order they arrive. Result uses slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not validated for length or null at construction, so any problem only
            ' shows when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' With Cancelled set and no Error, this raises InvalidOperationException instead
                ' of returning.
                Me.RaiseExceptionIfNecessary
                ' Gives the first returned value as a String, or Nothing if that slot was empty.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeDominioCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeDominioCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeDominioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One entry per returned value. Only the first matters to this class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState are fixed here and cannot change later, because the
            ' base class exposes them read-only.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Every read of Result repeats this check, so reading it twice on a failed call
                ' throws twice.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is returned as a String. For example, results = {"abc"} gives "abc".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeUsuarioCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeUsuarioCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeUsuarioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned values kept as Object, so no type is checked until Result converts them.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reference exactly as passed. Nothing here prevents the array from being
            ' shared with its creator.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure and cancellation are checked before the array, so an error always wins
                ' over a missing result.
                Me.RaiseExceptionIfNecessary
                ' A String conversion of element 0. An element that cannot convert, such as an
                ' arbitrary object, raises InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_XML_ImportarDatosCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_XML_ImportarDatosCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_XML_ImportarDatosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array of returned objects. Result depends only on its first position.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy is taken. The args and whoever built them see the same array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Raises the stored error, if any, so the handler learns of the failure through
                ' the exception rather than through a value.
                Me.RaiseExceptionIfNecessary
                ' Element 0 as a String. Nothing in this class interprets the text further.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_XML_DimeContenidoCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_XML_DimeContenidoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_XML_DimeContenidoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array. This class reads one slot, index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Assigned after the base call, so the base state is already set when results is
            ' stored.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The same guard used by every Result getter in this file, placed before indexing.
                Me.RaiseExceptionIfNecessary
                ' Returns the first result converted to String, or Nothing if that slot held
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_DimeRegistrosCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeRegistrosCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_DimeRegistrosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The returned values for this call. Result uses the first.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference. A later change to element 0 by the array's owner would alter
            ' Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Ensures that neither a failed nor a cancelled call returns a value through
                ' Result.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to String. A boxed number, for example 12, would arrive as "12".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_ConectarCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_ConectarCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_ConectarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned objects, whose first slot carries a Boolean for this call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored for the Boolean conversion done in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Any error is rethrown before conversion, so False here never stands for a failed
                ' call that carried an exception.
                Me.RaiseExceptionIfNecessary
                ' CType to Boolean unboxes a boxed Boolean. A Nothing element becomes False, and a
                ' string such as "True" is converted to True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_DimeDTCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeDTCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_DimeDTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned objects. Slot 0 is expected to hold a DataTable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor shape as every args class here. Only the result type read later
        ''' differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The DataTable reference inside the array is not cloned, so the handler receives the
            ' same table object.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Checked first so that the cast below runs only for a successful, uncancelled
                ' call.
                Me.RaiseExceptionIfNecessary
                ' This is a reference cast with no conversion: an element of another type throws
                ' InvalidCastException, while Nothing comes back as Nothing.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_DimeSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_DimeSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's returned objects. The first one is read as a DataTable.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as is. Reading Result never copies the table.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Rethrows the failure wrapped in TargetInvocationException. Callers that catch it
                ' can read InnerException for the original error.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to DataTable. Each read returns the same table instance, so changes
                ' made by one reader are seen by the next.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_DimeSchemaTableCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeSchemaTableCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_DimeSchemaTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned values for this call. A DataTable is expected at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept for the cast in Result. No validation happens here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                ' Prevents access to a result when the call ended with an error or a cancellation.
                Me.RaiseExceptionIfNecessary
                ' Cast rather than conversion: only a DataTable or Nothing succeeds at index 0.
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_NuevoCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_NuevoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_NuevoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned objects. Index 0 holds the Boolean outcome.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without checking length, so an empty array surfaces only when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The guard runs before the Boolean conversion, so cancellation is never reported
                ' as False.
                Me.RaiseExceptionIfNecessary
                ' A boxed True returns True. An element of Nothing converts to False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_NuevoRegistroCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_NuevoRegistroCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_NuevoRegistroCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned values. The first is read as a String.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Shares the caller's array rather than copying it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws instead of returning when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' The String form of slot 0. Nothing passes through as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_EjecutarCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_EjecutarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned objects. The first is expected to be numeric.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept so that Result can convert slot 0 to Integer.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Failure is checked before conversion, so an error never appears as 0.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Integer. Nothing becomes 0 and a boxed 7 returns 7. A boxed
                ' Double 2.5 rounds to even, giving 2, and a value outside the Integer range
                ' throws OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_EjecutarSqlCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarSqlCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_EjecutarSqlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw returned values. Result reads index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference stored directly, as in every other args class here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows any stored error before the array is accessed.
                Me.RaiseExceptionIfNecessary
                ' Element 0 as a String, converted with VB rules when it is not already a string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_InsertCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_InsertCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_InsertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned objects. Slot 0 carries the Boolean outcome.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept for the Boolean conversion done in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A cancelled call raises InvalidOperationException here rather than reading slot
                ' 0.
                Me.RaiseExceptionIfNecessary
                ' Converts index 0 to Boolean. If that slot is Nothing, Result is False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_EjecutarInsertsCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarInsertsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_EjecutarInsertsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The call's returned values. The first is read as text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without copying or checking its length.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Failure and cancellation surface as exceptions, never as a String value.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 converted to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_RegistrarUsoAplicacionCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_RegistrarUsoAplicacionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_RegistrarUsoAplicacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots are read here: index 0 by Result and index 1 by RespError. An array of length
        ''' 1 lets Result work but makes RespError throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Both properties read from this one array, so they always reflect the same call.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Shared guard, so neither Result nor RespError returns data from a failed or
                ' cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Index 0 converted to Boolean. Nothing becomes False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RespError() As String
            Get
                ' Applies the same check again, so RespError cannot be read on a failed call
                ' either. That failure is visible only through e.Error.
                Me.RaiseExceptionIfNecessary
                ' Second element as a String. For example, results = {False, "x"} gives Result
                ' False and RespError "x".
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MAIL_EnviarCompletedEventHandler(ByVal sender As Object, ByVal e As MAIL_EnviarCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MAIL_EnviarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returned objects. Only index 0, a Boolean, is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Rethrows the stored error before the Boolean is read.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Boolean. A missing value, that is Nothing, yields False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MAIL_NuevoCompletedEventHandler(ByVal sender As Object, ByVal e As MAIL_NuevoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MAIL_NuevoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two returned slots are read: index 0 as Boolean for Result and index 1 as String for
        ''' RespError.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' One shared array backs both properties.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' The guard runs on every read, so each property throws independently on a failed
                ' call.
                Me.RaiseExceptionIfNecessary
                ' First element as Boolean. Nothing converts to False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RespError() As String
            Get
                ' Same guard as Result, so RespError is only readable after a successful call.
                Me.RaiseExceptionIfNecessary
                ' Reads index 1 as a String. For example, results = {True, Nothing} gives Result
                ' True and RespError Nothing.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
End Namespace
