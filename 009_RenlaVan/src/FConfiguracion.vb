Option Strict Off
Option Explicit On

''' <summary>
''' Configuración del programa en el archivo de configuración (appSettings): los diámetros de
''' redondos disponibles (Redondo_0 a Redondo_20) y si se oculta la pestaña ACI (OcultarTab_ACI).
''' Al aceptar se graban y se vuelve a leer la lista de redondos.
''' </summary>
Public Class FConfiguracion

    Private Sub FConfiguracion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If RedondosDisponibles Is Nothing Then LeerConfiguracion()
            Dim Lista As New List(Of String)
            For Each D As Double In RedondosDisponibles
                If D > 0 Then Lista.Add(D.ToString)
            Next
            TRedondos.Text = String.Join(";", Lista)
            ChOcultarTab_ACI.Checked = A_Boolean(EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("OcultarTab_ACI"))
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Try
            Dim Diametros As New List(Of Double)
            For Each S As String In TRedondos.Text.Split(";"c)
                Dim D As Double = S.Trim.A_Double
                If D > 0 Then Diametros.Add(D)
            Next
            If Diametros.Count = 0 Or Diametros.Count > 21 Then
                MsgBox("Indique entre 1 y 21 diámetros")
                Exit Sub
            End If
            For i As Integer = 0 To 20
                Dim Valor As String = ""
                If i < Diametros.Count Then Valor = Diametros(i).ToString
                EVROLIN.Sistema.Archivo.Configuracion.GrabarParametro("Redondo_" & i, Valor)
            Next
            EVROLIN.Sistema.Archivo.Configuracion.GrabarParametro("OcultarTab_ACI", ChOcultarTab_ACI.Checked.ToString)
            LeerConfiguracion()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
