''' <summary>
''' Dialog that lets the user pick a file or a folder, optionally give it a name, and save it as a
''' new link through the Vinculos object in z_Vinculo. The caller must assign z_Vinculo before the
''' form loads, because Load shows its Documento and Numero and saving calls its
''' GuardarNuevoVinculo. Saving, from the toolbar button or F3, closes the form with OK only when
''' the save succeeds. Cancel or Escape closes it with Cancel.
''' </summary>
Public Class FVinculo

    Public z_Vinculo As Vinculos

    Private Sub BRuta_Click(sender As System.Object, e As System.EventArgs) Handles BRuta.Click
        Try
            ' The radio buttons decide whether a folder browser or a file picker fills TRuta.
            If RaCarpeta.Checked Then
                Dim browserDiag As New System.Windows.Forms.FolderBrowserDialog
                If browserDiag.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    TRuta.Text = browserDiag.SelectedPath
                End If
            Else
                Dim fichero As String
                fichero = FormAbrirArchivo("Archivo:", "*.*", "*.*|*.*", False)
                ' An empty result means the user chose nothing, so the current path is kept.
                If Not fichero = "" Then
                    TRuta.Text = fichero
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cancelar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub
    Private Function PulsarCancelar() As Boolean
        Try
            ' DialogResult is set before closing so the caller can tell a cancel from a save.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Function PulsarAceptar() As Boolean
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub FVinculo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Any exception from these keys is swallowed and never shown.
            Select Case e.KeyCode
                Case Keys.F3
                    ' F3 runs the same handler as the save button, with the same checks.
                    TSB_Grabar_Click(TSB_Grabar, EventArgs.Empty)
                Case Keys.Escape
                    PulsarCancelar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FVinculo_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            LDocumento.Text = z_Vinculo.Documento
            LNumero.Text = z_Vinculo.Numero
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Grabar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Grabar.Click
        Try
            ' Without a path there is nothing to link, so saving stops here and the form stays
            ' open.
            If TRuta.Text = "" Then
                MsgBox("RUTA INCORRECTA")
                Exit Sub
            End If
            Dim nombre As String
            Dim tipo As Vinculos.TiposVinculos
            nombre = TNombre.Text
            If nombre = "" Then
                ' A typed name is used as is; the file or folder name from the path is only the
                ' default.
                If RaArchivo.Checked Then
                    nombre = IO.Path.GetFileName(TRuta.Text)
                Else
                    ' Trailing separators are trimmed first, so "C:\Datos\" yields "Datos"; if
                    ' nothing is left, the whole path becomes the name.
                    nombre = IO.Path.GetFileName(TRuta.Text.TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar))
                    If nombre = "" Then nombre = TRuta.Text
                End If
                ' Only a derived name is cut, keeping its last 50 characters; a 60-character name
                ' loses its first 10.
                If nombre.Length > 50 Then nombre = nombre.Substring(nombre.Length - 50)
            End If
            If RaCarpeta.Checked Then
                tipo = Vinculos.TiposVinculos.Carpeta
            Else
                tipo = Vinculos.TiposVinculos.Archivo
            End If
            ' On a False result the form stays open, so the user can change the input and try
            ' again.
            If z_Vinculo.GuardarNuevoVinculo(nombre, TRuta.Text, tipo) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("Error grabando el registro")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Exit Sub
        End Try
    End Sub
End Class
