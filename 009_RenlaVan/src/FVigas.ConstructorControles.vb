' Declares part of the FVigas form: its constructor, its cleanup and the fields for its group
' boxes, labels, radio buttons, text boxes and buttons. The constructor runs InitializeComponent
' before any further setup. Dispose frees the components container on managed disposal and then
' hands off to the base form. Both situation fields start at the same TiposSituacion value.
Imports BelreMex.EHE08
Imports MITEVEX

Partial Public Class FVigas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The upper bound is 4, so the array holds five values, at indices 0 through 4, and each
    ''' starts at zero.
    ''' </summary>
    Public Peso(4) As Double

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    ''' <summary>
    ''' A new instance is created for each form when it is constructed, before InitializeComponent
    ''' runs.
    ''' </summary>
    Private _Evento As New MITEVEX.Form.__Eventos


    Private _Situacion As TiposSituacion = TiposSituacion.Persistente
    ''' <summary>
    ''' This starts equal to _Situacion, so both hold Persistente until code changes one of them.
    ''' </summary>
    Private z_Situacion As TiposSituacion = TiposSituacion.Persistente

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only a managed Dispose call frees the designer components; the finalizer path skips them
        ' and goes straight to the base class.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events, and assigning a new control
    ''' to a field moves those handlers to it.
    ''' </summary>
    Public WithEvents FrMaterial As System.Windows.Forms.GroupBox
    Public WithEvents l_m_3 As System.Windows.Forms.Label
    Public WithEvents l_m_2 As System.Windows.Forms.Label
    Public WithEvents l_m_8 As System.Windows.Forms.Label
    Public WithEvents l_m_9 As System.Windows.Forms.Label
    Public WithEvents LFcd As System.Windows.Forms.Label
    Public WithEvents LFyd As System.Windows.Forms.Label
    Public WithEvents FrUds As System.Windows.Forms.GroupBox
    Public WithEvents OUds_0 As System.Windows.Forms.RadioButton
    Public WithEvents OUds_1 As System.Windows.Forms.RadioButton
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents L_IB As System.Windows.Forms.Label
    Public WithEvents LNBarras As System.Windows.Forms.Label
    Public WithEvents TBarra As System.Windows.Forms.TextBox
    Public WithEvents LNGrupos As System.Windows.Forms.Label
    Public WithEvents l_t_sel As System.Windows.Forms.Label
    Public WithEvents LNudoFin As System.Windows.Forms.Label
    Public WithEvents LNudoIni As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents l_m_25 As System.Windows.Forms.Label
    Public WithEvents P_L As System.Windows.Forms.Label
    Public WithEvents l_m_44 As System.Windows.Forms.Label
    Public WithEvents l_m_33 As System.Windows.Forms.Label
    Public WithEvents l_nudos As System.Windows.Forms.Label
    Public WithEvents BHormigon As System.Windows.Forms.Button
    Public WithEvents BAcero As System.Windows.Forms.Button
    Public WithEvents TXO As System.Windows.Forms.TextBox
    Public WithEvents TZO As System.Windows.Forms.TextBox
    Public WithEvents TEscalaX As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label

End Class
