''' <summary>
''' Elementos a flexión: escribe el archivo .FLX de las barras seleccionadas con los esfuerzos de la
''' hipótesis actual (ClEstructura.GrabarArchivoArmadoFlexion) y, si se pide, lo abre en RenlaVan
''' (ModSubs.EjecutarRenlaVan).
''' </summary>
Public Class FArmadoFlexion

    ''' <summary>
    ''' The caller must set this before the form loads, because Load reads its file name.
    ''' </summary>
    Public Estr As ClEstructura

    Private Sub FArmadoFlexion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The default output is the structure file with a .FLX extension, for example
            ' Portico.str becomes Portico.FLX. An empty name leaves the box unchanged.
            If Estr.NombreArchivo <> "" Then TArchivo.Text = IO.Path.ChangeExtension(Estr.NombreArchivo, ".FLX")
            TRutaRenlaVan.Text = My.Settings._RutaRenlaVan
            ' With no stored path, RenlaVan.exe in the application folder is assumed.
            If TRutaRenlaVan.Text = "" Then TRutaRenlaVan.Text = IO.Path.Combine(My.Application.Info.DirectoryPath, "RenlaVan.exe")
            ChEjecutar.Checked = True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TArchivo_DoubleClick(sender As Object, e As EventArgs) Handles TArchivo.DoubleClick
        ' An empty result, as on cancel, keeps the current path.
        Dim s As String = MITEVEX.Util.FormGuardarArchivo("Archivo de armado", TArchivo.Text, "*.FLX|*.FLX")
        If s <> "" Then TArchivo.Text = s
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            ' Each failed check shows a message and leaves the dialog open.
            If Not Estr.EstaCalculada Then MsgBox("Calcule antes la estructura") : Exit Sub
            If Not Estr.ColBarras.Hay_seleccion Then MsgBox("Seleccione las barras a flexión") : Exit Sub
            If Estr.HipotesisActualNumero <= 0 Then MsgBox("Seleccione la hipótesis en la ventana principal") : Exit Sub
            ' On a failed write the dialog stays open, and neither the setting nor RenlaVan is
            ' touched.
            If Not Estr.GrabarArchivoArmadoFlexion(TArchivo.Text) Then Exit Sub
            ' The path is stored even when RenlaVan is not run.
            My.Settings._RutaRenlaVan = TRutaRenlaVan.Text
            If ChEjecutar.Checked Then EjecutarRenlaVan(TRutaRenlaVan.Text, TArchivo.Text)
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Close()
    End Sub

End Class
