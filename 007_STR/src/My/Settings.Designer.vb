Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Funcionalidad para autoguardar My.Settings"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.32")>  _
        Public Property _RadioSeleccion_mm() As Single
            Get
                Return CType(Me("_RadioSeleccion_mm"),Single)
            End Get
            Set
                Me("_RadioSeleccion_mm") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _DibujarNudos() As Boolean
            Get
                Return CType(Me("_DibujarNudos"),Boolean)
            End Get
            Set
                Me("_DibujarNudos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _DibujarApoyos() As Boolean
            Get
                Return CType(Me("_DibujarApoyos"),Boolean)
            End Get
            Set
                Me("_DibujarApoyos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarNumeracionNudos() As Boolean
            Get
                Return CType(Me("_DibujarNumeracionNudos"),Boolean)
            End Get
            Set
                Me("_DibujarNumeracionNudos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property _ColorFondo() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorFondo"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorFondo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property _ColorNudos() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorNudos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorNudos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property _ColorBarras() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorBarras"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorBarras") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property _ColorApoyos() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorApoyos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorApoyos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property _ColorMalla() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorMalla"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorMalla") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property _ColorEjes() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorEjes"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorEjes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property _ColorSeleccion() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorSeleccion"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorSeleccion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _DibujarCargas() As Boolean
            Get
                Return CType(Me("_DibujarCargas"),Boolean)
            End Get
            Set
                Me("_DibujarCargas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarNumeracionBarras() As Boolean
            Get
                Return CType(Me("_DibujarNumeracionBarras"),Boolean)
            End Get
            Set
                Me("_DibujarNumeracionBarras") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property _DibujarCargasEscalaP1() As Double
            Get
                Return CType(Me("_DibujarCargasEscalaP1"),Double)
            End Get
            Set
                Me("_DibujarCargasEscalaP1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _DibujarBarras() As Boolean
            Get
                Return CType(Me("_DibujarBarras"),Boolean)
            End Get
            Set
                Me("_DibujarBarras") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarEjesLocales() As Boolean
            Get
                Return CType(Me("_DibujarEjesLocales"),Boolean)
            End Get
            Set
                Me("_DibujarEjesLocales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarEjesGlobales() As Boolean
            Get
                Return CType(Me("_DibujarEjesGlobales"),Boolean)
            End Get
            Set
                Me("_DibujarEjesGlobales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarSecciones() As Boolean
            Get
                Return CType(Me("_DibujarSecciones"),Boolean)
            End Get
            Set
                Me("_DibujarSecciones") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarMateriales() As Boolean
            Get
                Return CType(Me("_DibujarMateriales"),Boolean)
            End Get
            Set
                Me("_DibujarMateriales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarSimboloDiagrama() As Boolean
            Get
                Return CType(Me("_DibujarSimboloDiagrama"),Boolean)
            End Get
            Set
                Me("_DibujarSimboloDiagrama") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarAnchoTributario() As Boolean
            Get
                Return CType(Me("_DibujarAnchoTributario"),Boolean)
            End Get
            Set
                Me("_DibujarAnchoTributario") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property _ColorEjesGlobales() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorEjesGlobales"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorEjesGlobales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property _ColorEjesLocales() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorEjesLocales"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorEjesLocales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property _ColorLey_N() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorLey_N"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorLey_N") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 192, 0")>  _
        Public Property _ColorLey_Q() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorLey_Q"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorLey_Q") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 0, 0")>  _
        Public Property _ColorLey_M() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorLey_M"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorLey_M") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 0, 192")>  _
        Public Property _ColorLey_T() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorLey_T"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorLey_T") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property _ColorLeyDeformada() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorLeyDeformada"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorLeyDeformada") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property _ColorLey_LI() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorLey_LI"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorLey_LI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property _ColorCargasPuntuales() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorCargasPuntuales"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorCargasPuntuales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 192, 0")>  _
        Public Property _ColorCargasRepartidas() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorCargasRepartidas"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorCargasRepartidas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 64, 0")>  _
        Public Property _ColorSimboloDiagrama() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorSimboloDiagrama"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorSimboloDiagrama") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property _ColorNumeracionNudos() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorNumeracionNudos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorNumeracionNudos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 64, 0")>  _
        Public Property _ColorNumeracionBarras() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorNumeracionBarras"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorNumeracionBarras") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 64, 0")>  _
        Public Property _ColorCargasSuperficiales() As Global.System.Drawing.Color
            Get
                Return CType(Me("_ColorCargasSuperficiales"),Global.System.Drawing.Color)
            End Get
            Set
                Me("_ColorCargasSuperficiales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property _NPuntosInterpolacion() As Integer
            Get
                Return CType(Me("_NPuntosInterpolacion"),Integer)
            End Get
            Set
                Me("_NPuntosInterpolacion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarNombreBarras() As Boolean
            Get
                Return CType(Me("_DibujarNombreBarras"),Boolean)
            End Get
            Set
                Me("_DibujarNombreBarras") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarRotulas() As Boolean
            Get
                Return CType(Me("_DibujarRotulas"),Boolean)
            End Get
            Set
                Me("_DibujarRotulas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _DibujarRotulasExcentricidad() As Boolean
            Get
                Return CType(Me("_DibujarRotulasExcentricidad"),Boolean)
            End Get
            Set
                Me("_DibujarRotulasExcentricidad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _UdFza() As String
            Get
                Return CType(Me("_UdFza"),String)
            End Get
            Set
                Me("_UdFza") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _UdLongitud() As String
            Get
                Return CType(Me("_UdLongitud"),String)
            End Get
            Set
                Me("_UdLongitud") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _FmtEsfuerzos() As String
            Get
                Return CType(Me("_FmtEsfuerzos"),String)
            End Get
            Set
                Me("_FmtEsfuerzos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _FmtDesplazamientos() As String
            Get
                Return CType(Me("_FmtDesplazamientos"),String)
            End Get
            Set
                Me("_FmtDesplazamientos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _FmtDistancias() As String
            Get
                Return CType(Me("_FmtDistancias"),String)
            End Get
            Set
                Me("_FmtDistancias") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _RutaRenlaVan() As String
            Get
                Return CType(Me("_RutaRenlaVan"),String)
            End Get
            Set
                Me("_RutaRenlaVan") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _LicenciaEmpresa() As String
            Get
                Return CType(Me("_LicenciaEmpresa"),String)
            End Get
            Set
                Me("_LicenciaEmpresa") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _LicenciaUsuario() As String
            Get
                Return CType(Me("_LicenciaUsuario"),String)
            End Get
            Set
                Me("_LicenciaUsuario") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _UltimoArchivo1() As String
            Get
                Return CType(Me("_UltimoArchivo1"),String)
            End Get
            Set
                Me("_UltimoArchivo1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _UltimoArchivo2() As String
            Get
                Return CType(Me("_UltimoArchivo2"),String)
            End Get
            Set
                Me("_UltimoArchivo2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _UltimoArchivo3() As String
            Get
                Return CType(Me("_UltimoArchivo3"),String)
            End Get
            Set
                Me("_UltimoArchivo3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _UltimoArchivo4() As String
            Get
                Return CType(Me("_UltimoArchivo4"),String)
            End Get
            Set
                Me("_UltimoArchivo4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property _UltimoArchivo5() As String
            Get
                Return CType(Me("_UltimoArchivo5"),String)
            End Get
            Set
                Me("_UltimoArchivo5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _NoMostrarLicenciaAlIniciar() As Boolean
            Get
                Return CType(Me("_NoMostrarLicenciaAlIniciar"),Boolean)
            End Get
            Set
                Me("_NoMostrarLicenciaAlIniciar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property _EscalaDefectoDeformada() As Double
            Get
                Return CType(Me("_EscalaDefectoDeformada"),Double)
            End Get
            Set
                Me("_EscalaDefectoDeformada") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property _EscalaDefectoAxil() As Double
            Get
                Return CType(Me("_EscalaDefectoAxil"),Double)
            End Get
            Set
                Me("_EscalaDefectoAxil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property _EscalaDefectoCortante() As Double
            Get
                Return CType(Me("_EscalaDefectoCortante"),Double)
            End Get
            Set
                Me("_EscalaDefectoCortante") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property _EscalaDefectoFlector() As Double
            Get
                Return CType(Me("_EscalaDefectoFlector"),Double)
            End Get
            Set
                Me("_EscalaDefectoFlector") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property _EscalaDefectoTorsor() As Double
            Get
                Return CType(Me("_EscalaDefectoTorsor"),Double)
            End Get
            Set
                Me("_EscalaDefectoTorsor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property _EscalaDefectoTension() As Double
            Get
                Return CType(Me("_EscalaDefectoTension"),Double)
            End Get
            Set
                Me("_EscalaDefectoTension") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property _DibujarCargasEscalaP2() As Double
            Get
                Return CType(Me("_DibujarCargasEscalaP2"),Double)
            End Get
            Set
                Me("_DibujarCargasEscalaP2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property _DibujarCargasEscalaR1() As Double
            Get
                Return CType(Me("_DibujarCargasEscalaR1"),Double)
            End Get
            Set
                Me("_DibujarCargasEscalaR1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property _DibujarCargasEscalaR2() As Double
            Get
                Return CType(Me("_DibujarCargasEscalaR2"),Double)
            End Get
            Set
                Me("_DibujarCargasEscalaR2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property _DibujarCargasEscalaS1() As Double
            Get
                Return CType(Me("_DibujarCargasEscalaS1"),Double)
            End Get
            Set
                Me("_DibujarCargasEscalaS1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property _DibujarCargasEscalaS2() As Double
            Get
                Return CType(Me("_DibujarCargasEscalaS2"),Double)
            End Get
            Set
                Me("_DibujarCargasEscalaS2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _CoordenadasNudosEditar() As Boolean
            Get
                Return CType(Me("_CoordenadasNudosEditar"),Boolean)
            End Get
            Set
                Me("_CoordenadasNudosEditar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _DibujarZapatas() As Boolean
            Get
                Return CType(Me("_DibujarZapatas"),Boolean)
            End Get
            Set
                Me("_DibujarZapatas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Version() As String
            Get
                Return CType(Me("Version"),String)
            End Get
            Set
                Me("Version") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _RotulasTamañoFijo() As Boolean
            Get
                Return CType(Me("_RotulasTamañoFijo"),Boolean)
            End Get
            Set
                Me("_RotulasTamañoFijo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.4")>  _
        Public Property _RotulasRadio() As Double
            Get
                Return CType(Me("_RotulasRadio"),Double)
            End Get
            Set
                Me("_RotulasRadio") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.07")>  _
        Public Property _RotulasCoeficiente() As Double
            Get
                Return CType(Me("_RotulasCoeficiente"),Double)
            End Get
            Set
                Me("_RotulasCoeficiente") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property _GrosorBarras() As Single
            Get
                Return CType(Me("_GrosorBarras"),Single)
            End Get
            Set
                Me("_GrosorBarras") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property _GrosorBarrasSeleccion() As Single
            Get
                Return CType(Me("_GrosorBarrasSeleccion"),Single)
            End Get
            Set
                Me("_GrosorBarrasSeleccion") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.STR.My.MySettings
            Get
                Return Global.STR.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
