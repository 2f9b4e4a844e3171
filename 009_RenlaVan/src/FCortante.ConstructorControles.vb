' Declares the controls of a Windows Forms window: labels, text boxes, combo boxes, radio-button
' pairs, group boxes and a picture box, all exposed as public WithEvents fields. The constructor
' builds them through InitializeComponent, and Dispose releases the form's component container
' before the base form's cleanup.
Imports ZalmeLix
Imports RenlaVan.EHE08
Imports StrLib.Tipos

Imports BelreMex

Partial Public Class FCortante
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public WithEvents lets code inside or outside the form attach handlers declared with Handles
    ''' clauses; each field is Nothing until InitializeComponent assigns it.
    ''' </summary>
    Public WithEvents LF1cd As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LAAlfaFinal As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents RaFisuradas As System.Windows.Forms.RadioButton
    Public WithEvents RaNoFisuradas As System.Windows.Forms.RadioButton
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents LAAlfaMin As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents CoFiMax As System.Windows.Forms.ComboBox
    Public WithEvents LFiMax As System.Windows.Forms.Label
    Public WithEvents LLFiMax As System.Windows.Forms.Label
    Public WithEvents CoFiMin As System.Windows.Forms.ComboBox
    Public WithEvents LFiMin As System.Windows.Forms.Label
    Public WithEvents LLFiMin As System.Windows.Forms.Label

    ''' <summary>
    ''' InitializeComponent must run before any field is read, otherwise access to a control field
    ''' raises a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' A disposing value of True means Dispose was called explicitly, so managed components are
    ''' released; a value of False skips them and does only the base cleanup.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container stays Nothing when no component was ever added to it, so the check
            ' avoids a null call.
            If components IsNot Nothing Then components.Dispose()
        End If
        ' The base form disposes its child controls and window handle.
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents f_seccion As GroupBox
    Public WithEvents RaSinArmadura As RadioButton
    Public WithEvents RaConArmadura As RadioButton
    Public WithEvents t_ancho As TextBox
    Public WithEvents t_canto As TextBox
    Public WithEvents l_ancho As Label
    Public WithEvents l_alto As Label
    Public WithEvents l_m_0 As Label
    Public WithEvents l_m_1 As Label
    Public WithEvents FrMaterial As GroupBox
    Public WithEvents LFyd As Label
    Public WithEvents LFcd As Label
    Public WithEvents l_m_3 As Label
    Public WithEvents l_m_2 As Label
    Public WithEvents l_m_8 As Label
    Public WithEvents l_m_9 As Label
    Public WithEvents PIcture1 As PictureBox
    Public WithEvents LSepFinal As Label

    Public WithEvents f_esf As System.Windows.Forms.GroupBox
    Public WithEvents TNd As System.Windows.Forms.TextBox
    Public WithEvents CoUds As System.Windows.Forms.ComboBox
    Public WithEvents t_vd As System.Windows.Forms.TextBox
    Public WithEvents l_dl_5 As System.Windows.Forms.Label
    Public WithEvents LU As System.Windows.Forms.Label
    Public WithEvents l_m_6 As System.Windows.Forms.Label
    Public WithEvents l_m_12 As System.Windows.Forms.Label
    Public WithEvents GrArmaduraDef As System.Windows.Forms.GroupBox
End Class
