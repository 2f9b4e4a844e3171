Option Strict Off
Option Explicit On

''' <summary>
''' Datos generales de un proyecto de RenlaVan (RenlaVanProyecto): nombre, localización, fecha,
''' empresa y autor. Aceptar los deja en z_Proyecto.
''' </summary>
Public Class FProyecto

    ''' <summary>
    ''' Proyecto que se edita. Si nadie lo asigna se crea uno nuevo al cargar.
    ''' </summary>
    Public z_Proyecto As RenlaVanProyecto

    Private Sub FProyecto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If z_Proyecto Is Nothing Then
                z_Proyecto = New RenlaVanProyecto
                z_Proyecto.Fecha = Format(Now, "dd/MM/yyyy")
            End If
            TNombreProyecto.Text = z_Proyecto.NombreProyecto
            TLocalizacion.Text = z_Proyecto.Localizacion
            TFecha.Text = z_Proyecto.Fecha
            TEmpresa.Text = z_Proyecto.Empresa
            TAutor.Text = z_Proyecto.Autor
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Try
            z_Proyecto.NombreProyecto = TNombreProyecto.Text
            z_Proyecto.Localizacion = TLocalizacion.Text
            z_Proyecto.Fecha = TFecha.Text
            z_Proyecto.Empresa = TEmpresa.Text
            z_Proyecto.Autor = TAutor.Text
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
