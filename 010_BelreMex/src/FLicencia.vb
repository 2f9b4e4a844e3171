''' <summary>
''' Texto de la licencia del programa de materiales (menú Ayuda). Muestra el archivo Licencia.txt
''' de la carpeta del programa; no comprueba ni cambia ninguna licencia.
''' </summary>
Public Class FLicencia
    Inherits System.Windows.Forms.Form

    Private WithEvents TLicencia As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
    Private WithEvents b_ok As New Button With {.Text = "&Aceptar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.Text = "Licencia"
        Me.ClientSize = New Size(560, 420)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.Controls.Add(TLicencia)
        Me.Controls.Add(b_ok)
        Me.AcceptButton = b_ok
    End Sub

    Private Sub FLicencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Archivo As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Licencia.txt")
            Dim Texto As String = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
            If IO.File.Exists(Archivo) Then
                ' Line endings are normalised by turning every CRLF into LF and then every LF into
                ' CRLF, so a file saved with bare LF still breaks lines in the multiline TextBox.
                Texto &= vbCrLf & vbCrLf & IO.File.ReadAllText(Archivo).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            Else
                ' If the file is missing, the box still shows the title and version, followed by
                ' the not-found message and the full path searched.
                Texto &= vbCrLf & vbCrLf & My.Resources.UserMsg.ArchivoNoEncontrado & " " & Archivo
            End If
            TLicencia.Text = Texto
            ' Puts the caret at the start with nothing selected, so the text opens at the top.
            TLicencia.Select(0, 0)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
