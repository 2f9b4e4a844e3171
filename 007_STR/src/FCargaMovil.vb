Imports TallaVik
Imports SW.Util

''' <summary>
''' Genera cargas móviles
''' </summary>
Public Class FCargaMovil
    Private Cont As Integer
    Public Estr As ClEstructura

    Private Sub FCargaMovil_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            p_ud.Text = Estr.Ud_Fza
            LUdL.Text = Estr.Ud_Longitud
            t_est_ini.Text = Format(Estr.ColEstados.Count + 1, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub B_Cancelar_Click(sender As System.Object, e As System.EventArgs) Handles B_Cancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Generar cargas móviles
    ''' </summary>
    Private Sub B_Ok_Click(sender As System.Object, e As System.EventArgs) Handles B_Ok.Click
        Try
            Cont = 0 'Inicializa el número de cargas generadas
            Dim Ok As Boolean
            Dim X0, NED As Integer
            Dim Y0, NETF As Double

            Dim Salto As Double = t_y.Text.A_Double(False)
            Dim Carga As Double = t_peso.Text.A_Double(False)
            Dim NCargas As Integer = TNCargas.Text.A_Integer(False)
            Dim Separ As Double = TEjesSep.Text.A_Double(False)

            ' Negative loads are accepted; only zero is rejected.
            If Carga = 0 Then
                MsgBox("La carga no puede ser nula")
                Exit Sub
            ElseIf Salto <= 0 Then
                MsgBox("Debe definir un salto positivo de la carga")
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            Dim Estado_Ini As Integer 'Estado inicial de la posición de la carga
            ' A start of 0 or less, or one beyond the next free number, falls back to appending. With 5
            ' states, 9 becomes 6. A value such as 3 reuses states 3, 4 and so on, and adds loads
            ' to them.
            If t_est_ini.Text.A_Integer(False) <= 0 Or t_est_ini.Text.A_Integer(False) > Estr.ColEstados.Count + 1 Then
                Estado_Ini = Estr.ColEstados.Count + 1
            Else
                Estado_Ini = t_est_ini.Text.A_Integer(False)
            End If

            Dim S As Integer
            Do While Estr.Dime_Barra_X_DadoSalto(X0, Y0, Salto, NED, NETF, True, "") 'Buscar la barra siguiente para situar la carga
                S = Estado_Ini + Cont   'Calcula el número del estado
                ' S grows by one per position from at most Count + 1, so at most one state is
                ' appended each time and Item(S) always exists afterwards.
                If S > Estr.ColEstados.Count Then   'Si es el estado nuevo, crear estado
                    Estr.ColEstados.Add(Estr, Format(t_nom_est.Text, ""), "")
                End If
                ' These are taken before the axle loop moves NED and NETF, so the next position
                ' advances one step from the first axle, not the last.
                X0 = NED    'Siguiente punto inicial
                Y0 = NETF   'Siguiente punto inicial

                'Crear la posición de estado, para cada uno de los ejes que forman la carga
                For i = 1 To NCargas
                    ' Each further axle is placed Separ beyond the previous one. If it runs off
                    ' the bars, the remaining axles are dropped, but the state keeps the axles
                    ' already placed.
                    If i > 1 Then
                        '  Buscar hacia la derecha
                        Ok = Estr.Dime_Barra_X_DadoSalto(NED, NETF, Separ, NED, NETF, True, "")
                    Else
                        Ok = True
                    End If
                    If Ok = True Then
                        'Crear posición de estado
                        Estr.ColEstados.Item(S).ColCargasBarra.Add(Estr, NED, EDT.BARRA, CCargaBarra.TiposCarga.Puntual, Carga.ToString, "", NETF.ToString, "", 0, "")
                    Else
                        'Sale del bucle de ejes que forman la carga
                        Exit For
                    End If
                Next i
                Cont += 1   'Estado siguiente
            Loop
            '* El último estado es
            Dim Sfin As Integer
            ' Sfin is one past the last generated state. With Estado_Ini 6 and Cont 3, states 6, 7
            ' and 8 are used and Sfin is 9.
            Sfin = Estado_Ini + Cont

            '* Incluir en la envolvente
            Dim Env As Integer = t_env.Text.A_Integer(False)
            ' Zero, negative or unknown envelope numbers create a new envelope at the end. With no
            ' positions found it is still created and named, but left empty.
            If Env <= 0 Or Env > Estr.ColEnvol.Count Then
                Estr.ColEnvol.Add("", False, False, "")
                Env = Estr.ColEnvol.Count
            End If
            For i = Estado_Ini To Sfin - 1
                Dim mEnvolElem As New CEnvolElem
                mEnvolElem.Estado = i
                Estr.ColEnvol.Item(Env).ColEnvolElem.Add(mEnvolElem)
            Next
            Estr.ColEnvol.Item(Env).Nombre = t_nom_envol.Text

            Cursor.Current = Cursors.Default
            MsgBox(Cont & " estados generados")
            Me.Close()  'Si todo ha ido bien, cierra el formulario

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TNCargas_Enter(sender As System.Object, e As System.EventArgs) Handles TNCargas.Enter
        TNCargas.SelectAll()
    End Sub
    Private Sub TNCargas_Leave(sender As System.Object, e As System.EventArgs) Handles TNCargas.Leave
        Try
            '* Si el texto no es un número mayor que 0, pone 1
            Dim NCargas As Integer = TNCargas.Text.A_Integer(False)
            ' Unreadable or non-positive counts become 1. The separation field is shown only for
            ' two or more axles.
            If NCargas <= 0 Then
                TNCargas.Text = "1"
                NCargas = 1
            End If
            If NCargas = 1 Then
                TEjesSep.Visible = False
                LEjesSep.Visible = False
            Else
                TEjesSep.Visible = True
                LEjesSep.Visible = True
                TEjesSep.Focus()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub t_y_Enter(sender As Object, e As System.EventArgs) Handles t_y.Enter
        t_y.SelectAll()
    End Sub
    Private Sub t_peso_Enter(sender As Object, e As System.EventArgs) Handles t_peso.Enter
        t_peso.SelectAll()
    End Sub
    Private Sub TEjesSep_Enter(sender As Object, e As System.EventArgs) Handles TEjesSep.Enter
        TEjesSep.SelectAll()
    End Sub
    Private Sub t_est_ini_Enter(sender As Object, e As System.EventArgs) Handles t_est_ini.Enter
        t_est_ini.SelectAll()
    End Sub
    Private Sub t_env_Enter(sender As Object, e As System.EventArgs) Handles t_env.Enter
        t_env.SelectAll()
    End Sub
    Private Sub t_nom_est_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_nom_est.Enter
        t_nom_est.SelectAll()
    End Sub
    Private Sub t_nom_envol_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_nom_envol.Enter
        t_nom_envol.SelectAll()
    End Sub

    ''' <summary>
    ''' Shared by the load, step and separation fields.
    ''' </summary>
    Private Sub t_peso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_peso.KeyPress, t_y.KeyPress, TEjesSep.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
End Class
