Imports SW.Form
Imports SW.Intellisense

Imports TelreVia

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FHormigon
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RaDiagramaAceroElastoplastico As System.Windows.Forms.RadioButton
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on the declarations use the bare names Label and TextBox. They resolve to the
    ''' Windows Forms types only through the imports in scope. A type with the same name in an
    ''' imported namespace would make these declarations ambiguous or bind them to that other type.
    ''' </summary>
    Friend WithEvents Label58 As Label
    Friend WithEvents l_m_13 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents LGUds As Label
    Friend WithEvents Label60 As Label

    ''' <summary>
    ''' This field is declared without WithEvents, so no Handles clause can attach to it. Any
    ''' handlers for events of this object must be wired with AddHandler and removed with
    ''' RemoveHandler.
    ''' </summary>
    Private _Eventos As MITEVEX.Form.__Eventos
    'NO me vale con guardar el puntero al hormigon, porque en determinadas situaciones tengo que cambiar el objeto, así que tengo que acceder en todos lados a través de 2 niveles
    Public z_Hormigon As CMaterial

    ''' <summary>
    ''' Assigning this field or z_Hormigon leaves the other unchanged, so the two can refer to
    ''' different CMaterial objects at the same time. Code that reads one should not assume it
    ''' matches the other.
    ''' </summary>
    Private _Hormigon As CMaterial

    Private _Cargando As Boolean

End Class
