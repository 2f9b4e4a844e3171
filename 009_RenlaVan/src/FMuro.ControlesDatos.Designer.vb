Partial Class FMuro
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents t_ei As System.Windows.Forms.TextBox
    Public WithEvents t_ed As System.Windows.Forms.TextBox
    Public WithEvents t_hm As System.Windows.Forms.TextBox
    Public WithEvents t_em As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents l_m_3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents l_m_2 As System.Windows.Forms.Label
    Public WithEvents l_ancho As System.Windows.Forms.Label
    Public WithEvents l_alto As System.Windows.Forms.Label
    Public WithEvents l_m_0 As System.Windows.Forms.Label
    Public WithEvents l_m_1 As System.Windows.Forms.Label
    Public WithEvents t_hz As System.Windows.Forms.TextBox
    Public WithEvents t_lz As System.Windows.Forms.TextBox
    Public WithEvents t_e As System.Windows.Forms.TextBox
    Public WithEvents l_m_18 As System.Windows.Forms.Label
    Public WithEvents l_m_17 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents l_m_16 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents L_DEF As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents P1 As System.Windows.Forms.PictureBox
    Public WithEvents PIcture1 As System.Windows.Forms.PictureBox
    Public WithEvents b_salir As System.Windows.Forms.Button
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents t_kah As System.Windows.Forms.TextBox
    Public WithEvents t_hnf As System.Windows.Forms.TextBox
    Public WithEvents t_q As System.Windows.Forms.TextBox
    Public WithEvents t_ht As System.Windows.Forms.TextBox
    Public WithEvents t_ds As System.Windows.Forms.TextBox
    Public WithEvents t_dd As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents l_m_8 As System.Windows.Forms.Label
    Public WithEvents l_m_6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents l_m_4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents l_m_5 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents l_m_7 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents t_dl As System.Windows.Forms.TextBox
    Public WithEvents t_hl As System.Windows.Forms.TextBox
    Public WithEvents l_m_10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents l_m_9 As System.Windows.Forms.Label
End Class
