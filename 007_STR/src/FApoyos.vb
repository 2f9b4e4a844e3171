' Edits node supports. For each of up to six degrees of freedom, a node can be fixed, elastically
' supported with a stiffness, given a prescribed displacement, or left free. Load sets the caption
' and unit labels and disables rows whose direction the structure does not use (OrdG is zero).
' Activated fills the rows once from the node being edited. Accepting with OK or F3 writes the
' rows back, either to NumeroNudo or, when it is -1, to every selected node. The caller must set
' Estr and NumeroNudo before showing the form, and closing clears both.
Imports SW.Util
Imports SW.Form.__Eventos
Imports TallaVik

Public Class FApoyos
    '─────────────────────────────────────────────────────────────────────────────
    '   APOYOS NODALES
    '   Grados de libertad a nudos
    '   Versión: 27-08-09
    '─────────────────────────────────────────────────────────────────────────────
    Public Estr As ClEstructura
    ''' <summary>
    ''' The value -1 means the rows apply to every selected node; any other value is the 1-based
    ''' index into Estr.ColNudos.
    ''' </summary>
    Public NumeroNudo As Integer ' Para saber si se asigna al seleccionado o al un nudo concreto
    Private Cargado As Boolean ' Valores del nudo ya cargados en los controles
    '─────────────────────────────────────────────────────────────────────────────
    Private Sub FApoyos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' F3 does the same as the OK button; any exception raised here is discarded
                ' without a message.
                Case Keys.F3
                    Call PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FApoyos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Select Case NumeroNudo
                Case -1
                    Me.Text = "Selección"
                Case Else
                    Me.Text = "Nudo: " & NumeroNudo
            End Select
            ' The stiffness label combines the structure's force and length units, and the
            ' displacement label uses only the length unit.
            Me.l_k.Text = "K( " & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & " ):"
            Me.l_d.Text = "D( " & Estr.Ud_Longitud & " ):"

            If Estr.Sesion.Idioma = Idioma.Ingles Then
                Call Traduce(Me, 1)
            End If

            Dim I As Integer
            For I = 1 To 6
                Dim C_S As CheckBox = Nothing
                Dim C_E As CheckBox = Nothing
                Dim C_F As CheckBox = Nothing
                Dim T_E As TextBox = Nothing
                Dim T_F As TextBox = Nothing
                Call DimeControles(I, C_S, C_E, C_F, T_E, T_F)
                ' A direction with OrdG zero does not exist in this structure, so its row is
                ' locked; Asignar_Apoyo also skips it, leaving the node's stored values for that
                ' direction untouched.
                If Estr.OrdG(I) = 0 Then
                    C_S.Enabled = False
                    C_E.Enabled = False
                    T_E.Enabled = False
                    C_F.Enabled = False
                    T_F.Enabled = False
                End If
            Next
        Catch ERR As Exception
            Call MostrarError(ERR, "")
        End Try
    End Sub
    ''' <summary>
    ''' Writes the six rows into node Nudo with the priority fixed, then elastic, then prescribed
    ''' displacement, then free; conflicting checks only raise a warning and never stop the
    ''' assignment.
    ''' </summary>
    Private Sub Asignar_Apoyo(ByVal Nudo As Integer)
        Try
            Dim J As Integer
            For J = 1 To 6
                Dim G As Integer
                If Estr.OrdG(J) <> 0 Then
                    ' G is the global degree-of-freedom number shown in warnings: for node 3, GDL
                    ' 3 and OrdG(J) 2, G = 2*3+2 = 8.
                    G = (Nudo - 1) * Estr.GDL + Estr.OrdG(J)
                    Dim C_S As CheckBox = Nothing
                    Dim C_E As CheckBox = Nothing
                    Dim C_F As CheckBox = Nothing
                    Dim T_E As TextBox = Nothing
                    Dim T_F As TextBox = Nothing
                    Call DimeControles(J, C_S, C_E, C_F, T_E, T_F)
                    ' Fixed wins over everything else and clears any stiffness or displacement the
                    ' node had for this direction.
                    If C_S.Checked = True Then
                        Estr.ColNudos(Nudo).F(J) = True
                        Estr.ColNudos(Nudo).sK(J) = "0"
                        Estr.ColNudos(Nudo).D(J) = 0
                        If C_E.Checked = True Then
                            MsgBox("No puede estar fijo y apoyado elásticamente. El g.d.l. " & G & " queda fijo.")
                        End If
                        If C_F.Checked = True Then
                            MsgBox("No puede estar fijo y tener desplazamiento fijo. El g.d.l. " & G & " queda fijo.")
                        End If
                    Else
                        ' When not fixed, elastic support wins over a prescribed displacement, and
                        ' the displacement is reset to zero.
                        If C_E.Checked = True Then
                            Estr.ColNudos(Nudo).F(J) = False
                            ' The stiffness is kept as the text typed, whereas the prescribed
                            ' displacement below is converted to a number.
                            Estr.ColNudos(Nudo).sK(J) = T_E.Text
                            Estr.ColNudos(Nudo).D(J) = 0
                            If C_F.Checked = True Then
                                MsgBox("No puede estar apoyado elásticamente y con desplazamiento fijo al mismo tiempo. El grado de libertad " & G & " queda apoyado elásticamente.")
                            End If
                        Else
                            If C_F.Checked = True Then
                                Estr.ColNudos(Nudo).F(J) = False
                                Estr.ColNudos(Nudo).sK(J) = "0"
                                Estr.ColNudos(Nudo).D(J) = T_F.Text.A_Double(False)
                            Else
                                ' No box checked leaves the direction free, with stiffness "0" and
                                ' displacement zero.
                                Estr.ColNudos(Nudo).F(J) = False
                                Estr.ColNudos(Nudo).sK(J) = "0"
                                Estr.ColNudos(Nudo).D(J) = 0
                            End If
                        End If
                    End If
                End If
            Next
            ' Called once per node, after all of its directions have been rewritten.
            Call Estr.ColNudos(Nudo).EvaluarCoordenadas(Estr.Parametros, Estr.VA)
        Catch ERR As Exception
            Call MostrarError(ERR, "")
        End Try
    End Sub
    ''' <summary>
    ''' Maps row index 1 to 6 to that row's five controls through the ByRef arguments; any other
    ''' index leaves the arguments as passed.
    ''' </summary>
    Private Function DimeControles(ByVal I As Integer, ByRef C_S As CheckBox, ByRef C_E As CheckBox, ByRef C_F As CheckBox, _
           ByRef T_E As TextBox, ByRef T_F As TextBox) As Boolean
        Try
            Select Case I
                Case 1
                    C_S = Me._c_s_1
                    C_E = Me._c_e_1
                    C_F = Me._c_f_1
                    T_E = Me._t_e_1
                    T_F = Me._t_f_1
                Case 2
                    C_S = Me._c_s_2
                    C_E = Me._c_e_2
                    C_F = Me._c_f_2
                    T_E = Me._t_e_2
                    T_F = Me._t_f_2
                Case 3
                    C_S = Me._c_s_3
                    C_E = Me._c_e_3
                    C_F = Me._c_f_3
                    T_E = Me._t_e_3
                    T_F = Me._t_f_3
                Case 4
                    C_S = Me._c_s_4
                    C_E = Me._c_e_4
                    C_F = Me._c_f_4
                    T_E = Me._t_e_4
                    T_F = Me._t_f_4
                Case 5
                    C_S = Me._c_s_5
                    C_E = Me._c_e_5
                    C_F = Me._c_f_5
                    T_E = Me._t_e_5
                    T_F = Me._t_f_5
                Case 6
                    C_S = Me._c_s_6
                    C_E = Me._c_e_6
                    C_F = Me._c_f_6
                    T_E = Me._t_e_6
                    T_F = Me._t_f_6
            End Select
        Catch ERR As Exception
            Call MostrarError(ERR, "")
        End Try
    End Function
    Private Sub FApoyo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Try
            If Cargado Then Exit Sub
            Dim I As Integer
            Select Case NumeroNudo
                ' In selection mode nothing is read from the nodes, and the designer defaults (all
                ' fixed) stay in place. Activated can fire more than once, but the node's current
                ' values are loaded into the controls only the first time.
                Case Is <> -1
                    For I = 1 To 6
                        Dim C_S As CheckBox = Nothing
                        Dim C_E As CheckBox = Nothing
                        Dim C_F As CheckBox = Nothing
                        Dim T_E As TextBox = Nothing
                        Dim T_F As TextBox = Nothing
                        Call DimeControles(I, C_S, C_E, C_F, T_E, T_F)
                        If Estr.OrdG(I) <> 0 Then
                            ' A fixed direction keeps the designer default row, so only non-fixed
                            ' directions change the controls.
                            If Estr.ColNudos(NumeroNudo).F(I) = False Then
                                ' The numeric K decides the row state, but the text shown is the
                                ' stored sK string; with K and D both zero, only the fixed box is
                                ' cleared, so the row reads as free.
                                If Estr.ColNudos(NumeroNudo).K(I) <> 0 Then
                                    C_E.Checked = True
                                    T_E.Text = Estr.ColNudos(NumeroNudo).sK(I)
                                Else
                                    If Estr.ColNudos(NumeroNudo).D(I) <> 0 Then
                                        C_F.Checked = True
                                        T_F.Text = Format(Estr.ColNudos(NumeroNudo).D(I))
                                    Else
                                    End If
                                End If
                                C_S.Checked = False
                            End If
                        End If
                    Next
            End Select
            ' Also set in selection mode, so later activations never overwrite what the user has
            ' typed.
            Cargado = True
        Catch ERR As Exception
            Call MostrarError(ERR, "")
        End Try
    End Sub
    Private Sub FApoyo_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing Cargado makes a reused instance reload node values on its next activation, and
        ' Estr and NumeroNudo must be assigned again before it is shown.
        NumeroNudo = 0
        Estr = Nothing
        Cargado = False
    End Sub
    ''' <summary>
    ''' Every displacement and stiffness box passes its keystrokes through KeyPress_CorrigeComa
    ''' before Asignar_Apoyo reads the text.
    ''' </summary>
    Private Sub _t_f_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _t_f_6.KeyPress, _t_f_5.KeyPress, _t_f_4.KeyPress, _t_f_3.KeyPress, _t_f_2.KeyPress, _t_f_1.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub _t_e_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _t_e_1.KeyPress, _t_e_2.KeyPress, _t_e_3.KeyPress, _t_e_4.KeyPress, _t_e_5.KeyPress, _t_e_6.KeyPress
        Call KeyPress_CorrigeComa(e)
    End Sub
    Private Sub b_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_ok.Click
        Call PulsarAceptar()
    End Sub
    Private Function PulsarAceptar() As Boolean
        Try
            ' The structure is marked as changed before any node is written.
            Estr.HayCambios = True
            Select Case NumeroNudo
                Case -1
                    Dim N As Integer
                    ' Nodes are visited from 1 to Count, and only those flagged Selected receive
                    ' the rows.
                    For N = 1 To Estr.ColNudos.Count
                        If Estr.ColNudos(N).Selected Then
                            Call Asignar_Apoyo(N)
                        End If
                    Next N
                Case Else
                    Call Asignar_Apoyo(NumeroNudo)
            End Select
            Estr.HayCambios = True
            ' Asignar_Apoyo reports its own errors, so the form still closes after a node fails.
            Me.Close()
        Catch ERR As Exception
            Call MostrarError(ERR, "")
        End Try
    End Function
    Private Sub b_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cancel.Click
        ' No node is changed; on a form shown with ShowDialog, setting DialogResult also closes
        ' it.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
