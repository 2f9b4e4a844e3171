''' <summary>
''' Muestra una entrada del log. FLog la abre con z_Codigo (CODIGO de la fila) y z_Log.
''' </summary>
Friend Class FLogRegistro

    Public z_Codigo As String
    Public z_Log As Logs

    Private Sub FLogRegistro_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            Dim Sql As String = "SELECT FECHA,ELEMENTO,ID,ACCION,USUARIO,MAQUINA,OBSERVACION FROM " & z_Log.TablaLog
            Dim Tb As DataTable
            ' Con parámetro donde la orden lo toma (MySQL, SQLite), como en RecortarLog; en las demás
            ' (servicio web incluido) el código va como el entero que es
            If z_Log.StrDB.TipoConexion = __DB.TiposConexion.MySql OrElse z_Log.StrDB.TipoConexion = __DB.TiposConexion.SQLite Then
                Tb = z_Log.TablaConParametro(Sql & " WHERE CODIGO=@CODIGO", "@CODIGO", A_Integer(z_Codigo))
            Else
                Tb = z_Log.StrDB.DataTable(Sql & " WHERE CODIGO=" & A_Integer(z_Codigo).ToString)
            End If
            If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then
                LInfo.Text = "Registro " & z_Codigo & " no encontrado"
                Exit Sub
            End If
            Dim Rw As DataRow = Tb.Rows(0)
            Me.Text = "Log " & z_Codigo
            TFecha.Text = Rw.Item("FECHA").ToString
            TElemento.Text = Rw.Item("ELEMENTO").ToString
            TId.Text = Rw.Item("ID").ToString
            TAccion.Text = Rw.Item("ACCION").ToString
            TUsuario.Text = Rw.Item("USUARIO").ToString
            TMaquina.Text = Rw.Item("MAQUINA").ToString
            TObservacion.Text = Rw.Item("OBSERVACION").ToString
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FLogRegistro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub TSB_Cerrar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

End Class
