' Declares some of the main form's controls, two group boxes, a text box and six radio buttons,
' with WithEvents so handlers can use Handles clauses.
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    Public WithEvents _f_fff_3 As GroupBox
    Public WithEvents T_UNA_B As TextBox
    ''' <summary>
    ''' Radio buttons exclude each other only within the container that holds them.
    ''' </summary>
    Public WithEvents _o_b_s_0 As RadioButton
    Public WithEvents _o_b_s_1 As RadioButton
    Public WithEvents _o_b_s_2 As RadioButton
    Public WithEvents p_env As GroupBox
    Public WithEvents _O_MAXMIN_0 As RadioButton
    Public WithEvents _O_MAXMIN_1 As RadioButton
    Public WithEvents _O_MAXMIN_2 As RadioButton
End Class
