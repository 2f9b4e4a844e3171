Imports EVROLIN.WS_STR

''' <summary>
''' Pantalla de acceso al gestor de licencias: pide el CIF y la contraseña del usuario, los comprueba
''' con el servicio web STR (GL_Usuario) y, si son correctos, abre FLicencias con sus datos.
''' </summary>
Public Class FAcceso
    '
    Private _strWS As WS_StrDatos
    ''' <summary>
    ''' Created on first access and then kept for the life of the form, so the login check and the
    ''' password-mail button both use the same instance.
    ''' </summary>
    Private _registro As __Registro
    Public ReadOnly Property Registro As __Registro
        Get
            If _registro Is Nothing Then
                _registro = New __Registro("mail.example", "no-responder@licencias.example", "info@licencias.example")
            End If
            Return _registro
        End Get
    End Property
    '
    Public Sub New()
        ' The parameterless form makes its own WS_StrDatos; the other constructor takes one from
        ' the caller and later hands it to FLicencias.
        Me.New(New WS_StrDatos)
    End Sub
    Public Sub New(strWS_ As WS_StrDatos)
        InitializeComponent()
        _strWS = strWS_
    End Sub
#Region "Form"
    Private Sub FAcceso_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                PulsarAceptar()
        End Select
    End Sub
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub
    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
#End Region
#Region "Acceso"
    ''' <summary>
    ''' Returns True only after FLicencias has been shown and closed; every failure path leaves this
    ''' form open.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            Dim cif As String = TCif.Text.Trim
            ' The CIF is trimmed but the password is not, so spaces typed around the password are
            ' part of what gets compared.
            If cif = "" Or TClave.Text = "" Then
                MsgBox("Introduzca el CIF y la contraseña")
                Return False
            End If
            '
            ' Datos del usuario en el servidor
            Dim clave As String = "", empresa As String = "", email As String = "", contacto As String = ""
            ' An unknown CIF and a wrong password give the same message. The comparison with the
            ' server password is exact and case-sensitive.
            If Not Registro.DimeDatos(cif, clave, empresa, email, contacto) OrElse clave <> TClave.Text Then
                MsgBox("CIF o contraseña incorrectos")
                Return False
            End If
            '
            ' Gestor de licencias del usuario
            Dim frm As New FLicencias(_strWS)
            frm._Cif = cif
            frm._Empresa = empresa
            frm._Email = email
            frm._Contacto = contacto
            ' This form stays hidden while FLicencias runs modally, then closes with OK however
            ' FLicencias was closed.
            Me.Hide()
            frm.ShowDialog()
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Sub BEnviarClave_Click(sender As Object, e As EventArgs) Handles BEnviarClave.Click
        Try
            If TCif.Text.Trim = "" Then
                MsgBox("Introduzca el CIF")
                Exit Sub
            End If
            ' Only an empty CIF is rejected here; the trimmed value goes to Registro as typed.
            Registro.EnviarCorreoClave(TCif.Text.Trim)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
#End Region
End Class
