' Declares the controls of a Windows Forms form as public WithEvents fields, so that methods with
' Handles clauses on those fields receive their events. It also supplies the constructor, which
' calls InitializeComponent, and a Dispose override that frees the components container before the
' base form cleans up.
Imports System.Math

Partial Public Class FZapatas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs before anything else in the form, so its setup comes before any
    ''' other use of the control fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is false on the finalizer path, where managed objects must not be touched.
        If disposing Then
            ' The container may never have been created, so it is checked for Nothing.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, whatever the disposing flag is.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Assigning a new control to any WithEvents field moves its Handles-bound handlers to that
    ''' control.
    ''' </summary>
    Public WithEvents FrGeom As GroupBox
    Public WithEvents t_canto As TextBox
    Public WithEvents t_ancho As TextBox
    Public WithEvents t_largo As TextBox
    Public WithEvents t_a As TextBox
    Public WithEvents t_e As TextBox
    Public WithEvents t_a_pila As TextBox
    Public WithEvents l_m_1 As Label
    Public WithEvents l_m_0 As Label
    Public WithEvents l_alto As Label
    Public WithEvents l_ancho As Label
    Public WithEvents l_m_2 As Label
    Public WithEvents Label1 As Label
    Public WithEvents l_esp As Label
    Public WithEvents l_m_9 As Label
    Public WithEvents Label5 As Label
    Public WithEvents l_m_6 As Label
    Public WithEvents L_DEF As Label
    Public WithEvents l_q_1 As Label
    Public WithEvents l_q_0 As Label
    Public WithEvents FrTipo As GroupBox
    Public WithEvents O_Muro_0 As RadioButton
    Public WithEvents O_Muro_1 As RadioButton
    Public WithEvents t_sd As TextBox
    Public WithEvents t_si As TextBox
    Public WithEvents Label20 As Label
    Public WithEvents Label19 As Label
    Public WithEvents t_qad_1 As TextBox
    Public WithEvents t_qad_0 As TextBox
    Public WithEvents t_qai_1 As TextBox
    Public WithEvents t_qi_1 As TextBox
    Public WithEvents t_qd_1 As TextBox
    Public WithEvents t_qd_0 As TextBox
    Public WithEvents t_qi_0 As TextBox
    Public WithEvents t_qai_0 As TextBox
    Public WithEvents Label13 As Label
    Public WithEvents Label7 As Label
    Public WithEvents Label17 As Label
    Public WithEvents Label6 As Label
    Public WithEvents Label14 As Label
    Public WithEvents Image1 As PictureBox
    Public WithEvents t_q_1 As TextBox
    Public WithEvents t_n_1 As TextBox
    Public WithEvents t_m_1 As TextBox
    Public WithEvents t_m_0 As TextBox
End Class
