Imports SL.Datos

''' <summary>
''' Dialog over the __LicenciasServidor passed in by the caller; every read and write of licence
''' records on this form goes through z_Licencias.
''' </summary>
Friend Class FrmLicenciasServidor
    Public z_Licencias As __LicenciasServidor

    Public Sub New(ByVal licencias As __LicenciasServidor)
        InitializeComponent()
        z_Licencias = licencias
    End Sub

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Shared by F3, the accept button and BActivar. After a failed save the licence data is
    ''' reloaded, which clears the password box and draws a new code, so a retry needs a password
    ''' that matches the new code.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            If Grabar() Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
                Return True
            Else
                RellenarLicencia()
                Return False
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' F3 accepts only while the accept button is enabled; F5 reloads the list of users. Exceptions
    ''' in this handler are swallowed.
    ''' </summary>
    Private Sub FLicenciasServidor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    If TSB_Aceptar.Enabled Then PulsarAceptar()
                Case Keys.F5
                    RellenaUsuarios()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FLicenciasServidor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            RellenarLicencia()
            RellenaUsuarios()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Program, version and SQL server fields are always refreshed. Id, dates, licence count and
    ''' hash are filled only when Id is positive; otherwise those boxes keep whatever text they had.
    ''' It ends by drawing a new code, so every reload changes TCodigo.
    ''' </summary>
    Private Function RellenarLicencia() As Boolean
        Dim B_AQUI_OK As Boolean
        Try
            LInfo.Text = ""
            TPrograma.Text = z_Licencias.Programa
            TVersion.Text = z_Licencias.Version.ToString
            TServidorSql.Text = z_Licencias.ServidorSql
            TVersionSql.Text = z_Licencias.VersionSql.ToString
            TPassword.Text = ""
            If z_Licencias.Id > 0 Then
                B_AQUI_OK = False
                TId.Text = z_Licencias.Id.ToString

                TFechaAlta.Text = z_Licencias.FechaAlta.ToString
                TFechaBaja.Text = z_Licencias.FechaBaja.ToString
                TNumeroLicencias.Text = z_Licencias.NumeroLicencias.ToString
                THash.Text = z_Licencias.Hash.ToString
            End If
            CalculaNuevoCodigo()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Random.Next excludes its upper bound, so codes run from 0 to 9998. Format pads them to four
    ''' digits, so 42 becomes "0042".
    ''' </summary>
    Private Function CalculaNuevoCodigo() As Boolean
        Try
            Dim r As New Random()
            Dim randomValue As Integer = r.Next(0, 9999)
            TCodigo.Text = Format(randomValue, "0000")
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The password is accepted in two ways: the fixed key followed by tomorrow's day of the month
    ''' in two digits, or the STR_Hash of the current TCodigo with that key. On the 14th the first
    ''' form ends in "15". On the 31st it ends in "32", because the day number is just incremented.
    ''' </summary>
    Private Function Grabar() As Boolean
        Try
            'VALIDAR CLAVE DEL DIA +1
            Dim b_WstpOk As Boolean
            If TPassword.Text = "CLAVE_PRIVADA" + Format(A_Integer(Format(Now, "dd")) + 1, "00") Then
                b_WstpOk = True
            Else
                Dim cHash As String
                Dim cCodigoHash As String
                cHash = Me.TCodigo.Text
                cCodigoHash = STR_Hash(cHash, "CLAVE_PRIVADA")
                If TPassword.Text = cCodigoHash Then
                    b_WstpOk = True
                End If
            End If

            ' An existing record is replaced: when TId holds a positive id that record is deleted
            ' first, and a failed delete returns before anything new is written.
            If b_WstpOk Then
                Dim i_Id As Integer = A_Integer(TId.Text)
                If i_Id > 0 Then
                    If Not z_Licencias.BorrarRegistro(i_Id) Then Return False
                End If
                ' The date boxes are passed as text and the licence count through A_Integer. The
                ' user is told whether the record was written.
                If z_Licencias.NuevoRegistro("CLAVE_PRIVADA", Me.TFechaAlta.Text, Me.TFechaBaja.Text, A_Integer(Me.TNumeroLicencias.Text)) Then
                    MsgBox("Registro de licencia grabado correctamente")
                    Return True
                End If
                MsgBox("Error grabando licencia")
                Return False
            Else
                LInfo.Text = "Password incorrecta: NORVEX+1"
                Return False
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_RellenaLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_RellenaLista.Click
        RellenaUsuarios()
    End Sub
    ''' <summary>
    ''' RellenaLicenciasEnUso fills the LV list view directly with the licences in use.
    ''' </summary>
    Private Function RellenaUsuarios() As Boolean
        Try
            z_Licencias.RellenaLicenciasEnUso(LV)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only a numeric id from the list selection goes on to the confirmation. After the user is
    ''' cancelled the list is reloaded.
    ''' </summary>
    Private Sub TSB_Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Borrar.Click
        Try
            Dim c_Id As String
            c_Id = MITEVEX.Form.Control.LV.SeleccionId(LV, True)
            If IsNumeric(c_Id) Then
                If MsgBox("¿Está seguro de que desea desconectar al usuario seleccionado?" & vbCrLf & c_Id, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim i_Id As Integer = CInt(c_Id)
                    z_Licencias.AnularUsuario(i_Id)
                    RellenaUsuarios()
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCodigo.Click
        CalculaNuevoCodigo()
    End Sub

    Private Sub TSB_BorrarTodas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_BorrarTodas.Click
        Try
            If MsgBox("¿Está seguro de que desea eliminar los registros de licencia de la aplicación " & Me.TPrograma.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim c_Password As String = "NORVEX"
                ' The typed key is read back from c_Password once StrInputBox returns; B_Ok False
                ' means the input was cancelled.
                Dim B_Ok As Boolean = StrInputBox("Clave NORVEX", c_Password, False, False, "", False, False, False, True)
                If B_Ok Then
                    Dim c_clave As String = c_Password
                    Dim b_Ok2a As Boolean
                    ' Either of two fixed keys is accepted, or the key followed by today's day in
                    ' two digits. Unlike Grabar this uses today, not tomorrow: on the 5th the
                    ' suffix is "05".
                    Select Case c_clave
                        Case "CLAVE_MAESTRA", "CLAVE_PRIVADA"
                            b_Ok2a = True
                        Case "CLAVE_PRIVADA" + Format(Now, "dd")
                            b_Ok2a = True
                        Case Else
                            b_Ok2a = False
                    End Select
                    If b_Ok2a Then
                        ' Records are deleted by the program name shown in TPrograma. The returned
                        ' count is reported, and the form is reloaded so the boxes reflect the
                        ' deletion.
                        Dim i_Borrados As Integer = z_Licencias.BorrarRegistros(TPrograma.Text)
                        MsgBox(i_Borrados.ToString & " registros borrados")
                        Me.RellenarLicencia()
                    Else
                        MsgBox("Clave incorrecta")
                    End If
                Else
                    MITEVEX.Util.DarMensaje("Cancelado")
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The activation prompt appears only when program and version are filled in and the password
    ''' box is empty; if a password is already typed the click does nothing.
    ''' </summary>
    Private Sub BActivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BActivar.Click
        If TPrograma.Text = "" Then
            MsgBox("Programa incorrecto")
        ElseIf TVersion.Text = "" Then
            MsgBox("Versión incorrecta")
        ElseIf TPassword.Text = "" Then

            Dim c_Info As String
            c_Info = "Para activar debe estar al teléfono con NORVEX (http://norvex.example)"
            c_Info += vbCrLf & "Comunique estos datos a NORVEX:"
            c_Info += vbCrLf & "·Programa:" & TPrograma.Text
            c_Info += vbCrLf & "·Versión:" & TVersion.Text
            c_Info += vbCrLf & "·Fecha de alta:" & TFechaAlta.Text
            c_Info += vbCrLf & "·Fecha de baja:" & TFechaBaja.Text
            c_Info += vbCrLf & "·Nº de licencias:" & TNumeroLicencias.Text
            c_Info += vbCrLf & "·Código:" & TCodigo.Text
            c_Info += vbCrLf & vbCrLf & "TECLEE LA CONTRASEÑA DE ACTIVACIÓN SUMINISTRADA POR NORVEX:"
            ' Shows the licence data and current code for the user to pass on, then reads the
            ' activation password typed in reply.
            Dim c_Cifrada As String = InputBox(c_Info)
            If c_Cifrada <> "" Then
                ' Input shorter than five characters is ignored. Longer input is cut to its first
                ' five characters before PulsarAceptar checks it, so "ABCDEFG" is tried as
                ' "ABCDE".
                If Not c_Cifrada.Length < 5 Then
                    Me.TPassword.Text = c_Cifrada.Substring(0, 5)
                    PulsarAceptar()
                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' With the day key already in the password box, TCodigo is unlocked and the password is shown
    ''' in clear. The key is then replaced by the hash of the current code, which is the value
    ''' Grabar accepts for that code. Any other text only shows a hint.
    ''' </summary>
    Private Sub Label8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.DoubleClick
        Try
            'VALIDAR CLAVE DEL DIA +1
            If TPassword.Text = "CLAVE_PRIVADA" + Format(CInt(Format(Now, "dd")) + 1, "00") Then
                TCodigo.Enabled = True
                ' A PasswordChar of ChrW(0) turns masking off so the generated value is readable.
                TPassword.PasswordChar = ChrW(0)
                Dim cHash As String
                Dim cCodigoHash As String
                cHash = Me.TCodigo.Text
                cCodigoHash = STR_Hash(cHash, "CLAVE_PRIVADA")
                TPassword.Text = cCodigoHash
            Else
                MsgBox("NORVEXdd+1_HoraZulu")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_TerminalServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_TerminalServer.Click
        Try
            MITEVEX.Sistema.__TerminalServer.__WinPantalla(Nothing)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' BActivar is enabled only while the password box is empty, in line with the check inside
    ''' BActivar_Click.
    ''' </summary>
    Private Sub TPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPassword.TextChanged
        If TPassword.Text <> "" Then BActivar.Enabled = False Else BActivar.Enabled = True
    End Sub
End Class
