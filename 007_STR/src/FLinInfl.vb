''' <summary>
''' Datos de la línea de influencia: la sección (barra y distancia a su nudo inicial) cuyo esfuerzo
''' se estudia y la dirección de la carga unidad que recorre las barras seleccionadas (1 X, 2 Y,
''' 3 Z; en ejes locales o globales). FMain los pasa a ClEstructura.CalcularLI.
''' </summary>
Public Class FLinInfl

    Public Estr As ClEstructura
    Public z_Barra As Integer
    Public z_Distancia As Double
    Public z_Locales As Boolean
    Public z_DireccionCarga As Integer

    Private Sub FLinInfl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CoDireccion.Items.AddRange(New Object() {"X", "Y", "Z"})
        CoDireccion.SelectedIndex = 2
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            Dim Ib As Integer = TBarra.Text.A_Integer(False)
            If Ib < 1 Or Ib > Estr.ColBarras.Count Then MsgBox("Nº de barra incorrecto") : Exit Sub
            Dim X As Double = TDistancia.Text.A_Double(False)
            If X < 0 Or X > Estr.ColBarras(Ib).L Then MsgBox("La distancia debe estar entre 0 y " & Estr.ColBarras(Ib).L) : Exit Sub
            z_Barra = Ib
            z_Distancia = X
            z_Locales = ChLocales.Checked
            z_DireccionCarga = CoDireccion.SelectedIndex + 1
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
