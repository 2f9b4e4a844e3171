Partial Friend Class FPilares
    Inherits System.Windows.Forms.Form

    Private Axiles(8) As Double
    Private Momentos(8) As Double
    Private Md(8) As Double
    Private _Situacion As BelreMex.EHE08.TiposSituacion = BelreMex.EHE08.TiposSituacion.Persistente

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GrSeccion As GroupBox
    Public WithEvents Label6 As Label
    Public WithEvents l_m_0 As Label
    Public WithEvents P1 As PictureBox
    Public WithEvents t_canto As TextBox
    Public WithEvents l_alto As Label
    Public WithEvents t_ancho As TextBox
    Public WithEvents l_ancho As Label
    Public WithEvents FrMaterial As GroupBox
    Public WithEvents l_m_3 As Label
    Public WithEvents l_m_2 As Label
    Public WithEvents l_m_8 As Label
    Public WithEvents l_m_9 As Label
    Public WithEvents LFcd As Label
    Public WithEvents LFyd As Label
    Public WithEvents FrUds As GroupBox
    Public WithEvents OUds_0 As RadioButton
    Public WithEvents OUds_1 As RadioButton
    Public WithEvents Frame1 As GroupBox
    Public WithEvents t_recub As TextBox
    Public WithEvents t_nrd_1 As TextBox
    Public WithEvents t_nrd_0 As TextBox
    Public WithEvents Label31 As Label
    Public WithEvents Label30 As Label
    Public WithEvents l_as_2 As Label
    Public WithEvents Label28 As Label
    Public WithEvents Label27 As Label
    Public WithEvents l_as_1 As Label
    Public WithEvents Label25 As Label
    Public WithEvents Label24 As Label
    Public WithEvents l_sep As Label
    Public WithEvents l_as_0 As Label
    Public WithEvents Label22 As Label
    Public WithEvents Label21 As Label
    Public WithEvents Label8 As Label
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
    Public WithEvents F_ESF As GroupBox
    Public WithEvents t_mom_8 As TextBox
    Public WithEvents t_axil_8 As TextBox
    Public WithEvents t_mom_7 As TextBox
    Public WithEvents t_axil_7 As TextBox
    Public WithEvents t_mom_6 As TextBox
    Public WithEvents t_axil_6 As TextBox
    Public WithEvents t_mom_5 As TextBox
    Public WithEvents t_axil_5 As TextBox
    Public WithEvents t_mom_4 As TextBox
    Public WithEvents t_axil_4 As TextBox
    Public WithEvents t_mom_3 As TextBox
    Public WithEvents t_axil_3 As TextBox
    Public WithEvents t_mom_2 As TextBox
    Public WithEvents t_axil_2 As TextBox
    Public WithEvents t_mom_1 As TextBox
    Public WithEvents t_axil_1 As TextBox
End Class
