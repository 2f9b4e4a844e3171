' Declares, for each operation of the WS_STR web service client, a completed-event delegate and an
' AsyncCompletedEventArgs subclass that carries that operation's outcome to its handlers. Code
' inside the assembly builds each args object from an Object array of returned values, plus the
' error, the cancellation flag and the caller state of the finished call. Handlers then read the
' typed Result property. Every Result getter first lets the base class throw for a failed or
' cancelled call, and only after that casts element 0 of the stored array. The classes differ only
' in the type that element is cast to.
Option Strict On
Option Explicit On


Namespace WS_STR
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeDominioCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeDominioCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeDominioCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw values returned by the ENV_DimeDominio call. Only index 0 is ever read, by
        ''' Result. A successful call therefore needs an array with at least one element, or reading
        ''' Result throws an IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can create these args. The exception and
        ''' cancelled arguments decide whether Result ever reaches the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Visual Basic requires the base constructor call to come first. The base class stores
            ' Error, Cancelled and UserState, and RaiseExceptionIfNecessary consults those values
            ' later.
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the caller's array, not a copy. If something later changes
            ' results(0), Result returns the changed value.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.String
            Get
                ' Throws before the cast in two cases. If Error is set, it throws a
                ' TargetInvocationException wrapping that error. If Cancelled is True, it throws
                ' an InvalidOperationException. A handler that wants to avoid a try block must
                ' test e.Error and e.Cancelled before touching Result.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On forces an explicit CType from Object. A String element comes
                ' back unchanged, and a Nothing element stays Nothing.
                Return CType(Me.results(0),Global.System.String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeFechaCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeFechaCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeFechaCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 carries the DateTime result of ENV_DimeFecha, boxed as an Object.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored even when an exception is passed in. In that case it is never
            ' read, because Result throws first.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.DateTime
            Get
                ' Example: if Error holds a timeout exception, reading Result throws at this point
                ' and results(0) is never converted.
                Me.RaiseExceptionIfNecessary
                ' The conversion from Object to DateTime is checked at run time. An element that
                ' cannot become a DateTime throws an InvalidCastException here, not when the call
                ' completed.
                Return CType(Me.results(0),Global.System.DateTime)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeFechaHoraCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeFechaHoraCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeFechaHoraCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Uses the same one-slot layout as ENV_DimeFechaCompletedEventArgs. Here slot 0 holds the
        ''' ENV_DimeFechaHora value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing cancelled as True makes every later read of Result fail, whatever the array
            ' holds.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.DateTime
            Get
                ' The check runs on every read of Result; nothing is cached. Error and Cancelled
                ' are read-only after construction, so repeated reads always give the same
                ' outcome.
                Me.RaiseExceptionIfNecessary
                ' DateTime is a value type, so this Result cannot return Nothing. A Nothing
                ' element converts to DateTime's default value instead of raising an error.
                Return CType(Me.results(0),Global.System.DateTime)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeNombreServidorCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeNombreServidorCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeNombreServidorCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values from ENV_DimeNombreServidor. Only element 0 matters to callers.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception as the Error property, so handlers can inspect the
            ' failure without reading Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.String
            Get
                ' Reading Result on a failed call never returns a partial value. The exception is
                ' the only outcome.
                Me.RaiseExceptionIfNecessary
                ' Returns the String in slot 0 as it was stored. An empty string and Nothing both
                ' pass through unchanged.
                Return CType(Me.results(0),Global.System.String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeUsuarioCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeUsuarioCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeUsuarioCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array of ENV_DimeUsuario. Other elements, if any, are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState goes to the base class and is exposed as UserState. That property is the
        ''' standard way for one handler to tell several concurrent ENV_DimeUsuario calls apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.String
            Get
                ' A handler wired to the ENV_DimeUsuarioCompletedEventHandler delegate sees this
                ' exception inside its own code, on whatever thread raised the event.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is expected to hold a String. An object of another type is converted by
                ' Visual Basic's String conversion rules rather than rejected.
                Return CType(Me.results(0),Global.System.String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ENV_DimeVersionSistemaOperativoCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeVersionSistemaOperativoCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ENV_DimeVersionSistemaOperativoCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of ENV_DimeVersionSistemaOperativo, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The constructor does no validation. A Nothing or empty array is accepted here, and
            ' the problem shows only when Result is read on a successful call.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.String
            Get
                ' Cancellation is checked through the base class here, so a handler of a cancelled
                ' call gets an InvalidOperationException instead of a stale value.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored String without trimming or other processing.
                Return CType(Me.results(0),Global.System.String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class HelloWorldCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the String reply of HelloWorld.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Has the same signature as the other args constructors in this namespace: results first,
        ''' then the three values owned by the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.String
            Get
                ' Keeps the rule shared by every Result getter here: error and cancellation are
                ' tested before the array is indexed.
                Me.RaiseExceptionIfNecessary
                ' Example: with results = {"x"}, no error and cancelled False, Result returns "x".
                Return CType(Me.results(0),Global.System.String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MAIL_EnviarCompletedEventHandler(ByVal sender As Object, ByVal e As MAIL_EnviarCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MAIL_EnviarCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of MAIL_Enviar. Its single meaningful element is an Int32 boxed as an
        ''' Object.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The boxed integer stays boxed until Result unboxes it, and that happens again on
            ' each read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Int32
            Get
                ' A failed MAIL_Enviar call throws here, so the integer below is never a
                ' placeholder for an error.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Int32. A boxed 5 gives 5, but a Nothing element gives 0, so 0
                ' alone cannot separate an empty reply from a real zero.
                Return CType(Me.results(0),Global.System.Int32)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MAIL_NuevoCompletedEventHandler(ByVal sender As Object, ByVal e As MAIL_NuevoCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MAIL_NuevoCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the DataTable returned by MAIL_Nuevo.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The DataTable instance stays the one inside this array, and Result hands that same
            ' object to every reader.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Data.DataTable
            Get
                ' Raises the stored failure before any DataTable is exposed, so handlers never see
                ' a table from a failed call.
                Me.RaiseExceptionIfNecessary
                ' This is a reference cast, so the table is returned itself. Rows a handler adds
                ' or removes also change what later reads of Result return. A Nothing element
                ' returns Nothing.
                Return CType(Me.results(0),Global.System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_ConectarCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_ConectarCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_ConectarCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of STRDB_Conectar. Element 0 is a STRConexion.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The STRConexion object is stored by reference together with the rest of the array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EVROLIN.WS_STR.STRConexion
            Get
                ' Cancellation or error stops the read here, before any STRConexion reference
                ' leaves this object.
                Me.RaiseExceptionIfNecessary
                ' A slot holding something other than a STRConexion throws an InvalidCastException
                ' on this line. A Nothing slot returns Nothing.
                Return CType(Me.results(0),EVROLIN.WS_STR.STRConexion)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_DimeDTCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeDTCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_DimeDTCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the DataTable reply of STRDB_DimeDT.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Assignment only. No columns or rows are inspected at construction.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Data.DataTable
            Get
                ' Any exception captured during STRDB_DimeDT surfaces here, wrapped, the first
                ' time a handler asks for Result.
                Me.RaiseExceptionIfNecessary
                ' Returns the same DataTable every time Result is read, so handlers share one
                ' mutable table.
                Return CType(Me.results(0),Global.System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_DimeRegistrosCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeRegistrosCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_DimeRegistrosCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of STRDB_DimeRegistros, holding a boxed Int32 in slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference that the completion code supplied.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Int32
            Get
                ' Result can only be trusted after this line passes. Before that, e.Error
                ' describes the failure.
                Me.RaiseExceptionIfNecessary
                ' Unboxes to Int32. Example: a stored 12 yields 12, and a Nothing element yields
                ' 0.
                Return CType(Me.results(0),Global.System.Int32)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_DimeSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeSchemaCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_DimeSchemaCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the DataTable reply of STRDB_DimeSchema.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Data.DataTable
            Get
                ' Error and cancellation win over whatever table may be in the array.
                Me.RaiseExceptionIfNecessary
                ' The table is returned by reference, without copying or cloning.
                Return CType(Me.results(0),Global.System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_DimeSchemaTableCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeSchemaTableCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_DimeSchemaTableCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of STRDB_DimeSchemaTable, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Uses the same storage rule as the sibling classes, so changes to the array after
            ' construction show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Data.DataTable
            Get
                ' Throws for a failed or cancelled STRDB_DimeSchemaTable call before the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to DataTable. An object of another type throws an
                ' InvalidCastException.
                Return CType(Me.results(0),Global.System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_EjecutarCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_EjecutarCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the boxed Int32 reply of STRDB_Ejecutar.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy is made, so the args object and the completion code share this one array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Int32
            Get
                ' A handler that catches this exception can use its inner exception to reach the
                ' original failure.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Int32. A Nothing element becomes 0.
                Return CType(Me.results(0),Global.System.Int32)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_EjecutarInsertsCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarInsertsCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_EjecutarInsertsCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of STRDB_EjecutarInserts. Unlike the other classes, its element 0 is itself
        ''' an array of Int32.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the outer array reference is kept. The inner Int32() is kept exactly as the
            ' completion code supplied it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Int32()
            Get
                ' Throws before the inner array is exposed when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts to Int32() and returns the same array object. For instance, a stored {1,
                ' 0, 3} comes back with Length 3, and any handler that writes into it changes what
                ' later reads see.
                Return CType(Me.results(0),Global.System.Int32())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_EjecutarSqlCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarSqlCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_EjecutarSqlCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the DataTable reply of STRDB_EjecutarSql.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference. The results and the base-class state together fully determine
            ' what Result does.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Data.DataTable
            Get
                ' A failed STRDB_EjecutarSql call raises its error here instead of yielding an
                ' empty or partial table.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataTable from slot 0, or Nothing if that slot holds Nothing.
                Return CType(Me.results(0),Global.System.Data.DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_InsertCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_InsertCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_InsertCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of STRDB_Insert, holding a boxed Int32 in slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array without checking its length.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Int32
            Get
                ' The usual guard: the error or the cancellation takes precedence over the value.
                Me.RaiseExceptionIfNecessary
                ' Unboxes the integer. An empty array on a successful call throws an
                ' IndexOutOfRangeException here.
                Return CType(Me.results(0),Global.System.Int32)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_NuevoCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_NuevoCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_NuevoCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a STRConexion, the same result type that STRDB_ConectarCompletedEventArgs
        ''' exposes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the supplied array as is.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EVROLIN.WS_STR.STRConexion
            Get
                ' Throws for a failed or cancelled STRDB_Nuevo call before any STRConexion is
                ' handed out.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored STRConexion instance itself. An object of another type throws
                ' an InvalidCastException.
                Return CType(Me.results(0),EVROLIN.WS_STR.STRConexion)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_NuevoRegistroCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_NuevoRegistroCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_NuevoRegistroCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of STRDB_NuevoRegistro, holding an Int32 in slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Shares the caller's array rather than copying it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Int32
            Get
                ' Result of a cancelled STRDB_NuevoRegistro call is never the default 0. The read
                ' throws instead.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Int32. A Nothing element still yields 0 on a successful call.
                Return CType(Me.results(0),Global.System.Int32)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_RegistrarUsoAplicacionCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_RegistrarUsoAplicacionCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_RegistrarUsoAplicacionCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of STRDB_RegistrarUsoAplicacion, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array. Only the completion code, not the handler, supplies it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Int32
            Get
                ' The error or the cancellation is raised before slot 0 is touched.
                Me.RaiseExceptionIfNecessary
                ' Unboxes slot 0 to Int32, following the same conversion rules as the other
                ' integer results here.
                Return CType(Me.results(0),Global.System.Int32)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_XML_DimeContenidoCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_XML_DimeContenidoCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_XML_DimeContenidoCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a Byte array, the reply of STRDB_XML_DimeContenido.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The byte array is kept by reference along with the outer array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Throws for a failed or cancelled call, so no bytes are exposed after an error.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored Byte() itself, not a copy. A Nothing element returns Nothing,
                ' so a handler should test it before reading Length.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub STRDB_XML_ImportarDatosCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_XML_ImportarDatosCompletedEventArgs)
    
    '''<remarks/>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class STRDB_XML_ImportarDatosCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of STRDB_XML_ImportarDatos, holding a boxed Int32 in slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference. Nothing is read from it until Result is requested.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Global.System.Int32
            Get
                ' The guard shared by every Result in this namespace: error first, cancellation
                ' second, value last.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Int32. Example: a stored 250 returns 250, and a Nothing
                ' element returns 0.
                Return CType(Me.results(0),Global.System.Int32)
            End Get
        End Property
    End Class
    
End Namespace
