''' <summary>
''' Acerca de: nombre, versión, descripción y copyright del ensamblado de secciones.
''' </summary>
Public Class FAcercaDe
    Inherits System.Windows.Forms.Form

    Private LTexto As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private WithEvents BAceptar As New Button With {.Text = "&Aceptar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.Text = "Acerca de"
        Me.ClientSize = New Size(360, 180)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.Controls.Add(LTexto)
        Me.Controls.Add(BAceptar)
        ' Because BAceptar already carries DialogResult.OK and is the AcceptButton, Enter or a
        ' click closes the dialog with OK, so the button needs no Click handler.
        Me.AcceptButton = BAceptar
    End Sub

    Private Sub FAcercaDe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With My.Application.Info
            LTexto.Text = .Title & vbCrLf & "Versión " & .Version.ToString & vbCrLf & vbCrLf & .Description & vbCrLf & .Copyright
        End With
    End Sub
End Class
