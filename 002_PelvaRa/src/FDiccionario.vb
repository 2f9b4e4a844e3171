<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FDiccionario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents fields below are Nothing until InitializeComponent assigns them, so no
    ''' control may be used before this call returns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the component container throws,
        ' so the form's own handle and controls are still released.
        Try
            ' disposing is False when the call comes from the finalizer; other managed objects
            ' must not be touched then. components stays Nothing when the form holds no
            ' container-based components.
            If disposing AndAlso components IsNot Nothing Then
                ' This disposes only the components registered in the container, such as tooltips
                ' or timers. Child controls are disposed by the base Form through its Controls
                ' collection.
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ImportarSobreActual As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This is a Public field, so code outside the form can read it or replace it at any time.
    ''' </summary>
    Public z_Diccionario As Datos.DB.ClDiccionario
    ''' <summary>No se actualiza el diccionario mientras se esta rellenando</summary> 
    Dim _Rellenando As Boolean
    Public z_StrDb As Datos.DB

    ''' <summary>
    ''' These start as Nothing and stay that way until something is selected, so any code that reads
    ''' them must handle Nothing.
    ''' </summary>
    Dim _Vista As Datos.DB.ClDiccionario.DiccVista
    ''' <summary>
    ''' Like every Boolean field, this starts as False, which means the form is not filling controls
    ''' at that point.
    ''' </summary>
    Dim _RellenandoVista As Boolean
    Dim _Tabla As Datos.DB.ClDiccionario.DiccTabla
    Dim _RellenandoTabla As Boolean
    Dim _Campo As Datos.DB.ClDiccionario.DiccTabla.DiccCampo

End Class
