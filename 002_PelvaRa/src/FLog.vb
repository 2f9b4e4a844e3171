''' <summary>
''' Lists rows of the log table named by z_Log.TablaLog in a grid, newest first, filtered by a date
''' range and by user, machine, element, id and action. The list loads only on demand, from the
''' Lista button or F5, through RellenaLista, which builds its SELECT from DimeFiltro. The saved
''' grid layout is applied on the first fill and saved again when the form closes. Other toolbar
''' actions copy, print, open configuration, open the selected row in FLogRegistro or trim the log,
''' all through z_Log, which the caller must assign before any of these run.
''' </summary>
Friend Class FLog

    ''' <summary>
    ''' Supplies the table name, database access, configuration screen and trimming, and is handed
    ''' on to FLogRegistro when a row is opened.
    ''' </summary>
    Public z_Log As Logs

    Private Sub FLog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            ' The empty Catch means a failure to save the layout never stops the form from
            ' closing.
            Me.StrGr.StrGr.GuardarLayout("")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub FLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            Select Case e.KeyCode

                Case Keys.F5
                    ' F5 runs the same query as the Lista button, so the filter fields are re-read
                    ' on each press.
                    RellenaLista()

            End Select

        Catch ex As Exception

        End Try

    End Sub

    Private Sub FLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Load

        Try

            MITEVEX.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFechaDesde)

            MITEVEX.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFechaHasta)


        Catch ex As Exception

            MITEVEX.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TSB_Cerrar.Click

        Try

            Me.Close()

        Catch ex As Exception

            MITEVEX.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TSB_Copiar.Click

        Me.StrGr.StrGr.CopiarListado(False, False)

    End Sub

    Private Sub TSB_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TSB_Imprimir.Click

        MITEVEX.Form.Control.__DataGr.__Imprimir(Me.StrGr.StrGr.DataGr, "Log", "", "", Nothing)

    End Sub

    Private Sub TSB_Configuracion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TSB_Configuracion.Click

        Me.z_Log.PantallaConfiguracion()

    End Sub

    Private Sub TSB_Lista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TSB_Lista.Click

        Me.RellenaLista()

    End Sub

    Private Function RellenaLista() As Boolean

        Try

            ' Fijar is True only when the grid has no columns yet, meaning this is the first fill.
            ' Only then is the saved layout applied, so later refreshes keep whatever column
            ' arrangement the user has on screen.
            Dim Fijar As Boolean = False

            If Me.StrGr.StrGr.ColumnCount = 0 Then

                Fijar = True

            End If

            Dim StSql As String

            StSql = "SELECT CODIGO,FECHA,ELEMENTO,ID,ACCION,USUARIO,MAQUINA,OBSERVACION"

            ' The alias L is needed because DimeFiltro qualifies every column with it, as in
            ' L.FECHA.
            StSql &= " FROM " & Me.z_Log.TablaLog & " L"

            Dim St_Where As String = DimeFiltro()

            If St_Where <> "" Then

                StSql &= " WHERE " & St_Where

            End If

            StSql &= " ORDER BY FECHA DESC"

            ' The read-only and column settings are applied only after a successful fill. On False
            ' the method returns False and leaves the grid settings as they were.
            If Me.z_Log.StrDB.DataGr_RellenaLista(Me.StrGr.StrGr, Nothing, StSql) = True Then


                Me.StrGr.StrGr.AllowUserToAddRows = False

                Me.StrGr.StrGr.ReadOnly = True

                Me.StrGr.StrGr.AllowUserToDeleteRows = False

                Me.StrGr.StrGr.AllowUserToOrderColumns = True

                Me.StrGr.StrGr.AllowUserToResizeColumns = True

                If Fijar = True Then

                    ' When no saved layout can be read, the columns are sized to fit their
                    ' contents instead.
                    If Me.StrGr.StrGr.LeerLayout("") = False Then

                        Me.StrGr.StrGr.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

                    End If

                End If


                Return True

            Else

                Return False

            End If


        Catch ex As Exception

            MITEVEX.Util.MostrarError(ex, "")

            Return False

        End Try

    End Function

    Private Function DimeFiltro() As String

        Try

            Dim St_Where As String

            St_Where = Me.z_Log.StrDB.SQL.CondicionFechas("L.FECHA", Me.TFechaDesde.Text, Me.TFechaHasta.Text, False, False)

            St_Where &= Me.z_Log.StrDB.SQL.DimeFiltroSucesivo("L", "USUARIO", Me.TUsuario.Text, False, False, ";")

            St_Where &= Me.z_Log.StrDB.SQL.DimeFiltroSucesivo("L", "MAQUINA", Me.TMaquina.Text, False, False, ";")

            St_Where &= Me.z_Log.StrDB.SQL.DimeFiltroSucesivo("L", "ELEMENTO", Me.CoElemento.Text, False, False, ";")

            St_Where &= Me.z_Log.StrDB.SQL.DimeFiltroSucesivo("L", "ID", Me.TId.Text, False, False, ";")

            St_Where &= Me.z_Log.StrDB.SQL.DimeFiltroSucesivo("L", "ACCION", Me.CoAccion.Text, False, False, ";")

            ' The fragments are concatenated as returned. If the text starts with "AND ", for
            ' example "AND L.USUARIO ..." when no date condition was produced, that leading AND is
            ' removed so the text can follow WHERE directly. The length check keeps Substring(0,
            ' 4) in range.
            St_Where = St_Where.Trim

            If St_Where <> "" Then

                If St_Where.Length > 4 Then

                    If St_Where.Substring(0, 4).ToUpper = "AND " Then

                        St_Where = St_Where.Substring(4)

                    End If

                End If

            End If

            Return St_Where

        Catch ex As Exception

            MITEVEX.Util.MostrarError(ex, "")

            ' Returning an empty string makes RellenaLista add no WHERE clause, so after an error
            ' the unfiltered log is listed.
            Return ""

        End Try

    End Function

    Private Sub BFechaDesde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BFechaDesde.Click

        MITEVEX.Util.MostrarCalendario(Me.TFechaDesde, "")

    End Sub

    Private Sub BFechaHasta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BFechaHasta.Click

        MITEVEX.Util.MostrarCalendario(Me.TFechaHasta, "")

    End Sub

    Private Sub TSB_Editar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Editar.Click

        Try

            If Not Me.StrGr.StrGr.CurrentRow Is Nothing Then

                Dim Fila As Integer = Me.StrGr.StrGr.CurrentRow.Index

                ' Column index 0 is CODIGO because the SELECT lists it first. Item uses the column
                ' Index, which does not change when the user drags columns to a new display
                ' position.
                Dim St_Codigo As String = Me.StrGr.StrGr.Item(0, Fila).Value.ToString

                If St_Codigo <> "" Then

                    ' Using disposes the modal dialog once ShowDialog returns.
                    Using F As New FLogRegistro

                        F.z_Codigo = St_Codigo

                        F.z_Log = Me.z_Log

                        F.ShowDialog()

                    End Using

                End If

            End If

        Catch ex As Exception

            MITEVEX.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub TSB_Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Borrar.Click

        Try

            Dim N_BorrardoLog As Int32

            ' The count shown is whatever N_BorrardoLog holds after the call, and the message
            ' appears only when RecortarLog returns True.
            If Me.z_Log.RecortarLog(N_BorrardoLog) = True Then

                MsgBox(N_BorrardoLog.ToString & " registros eliminados")

            End If

        Catch ex As Exception

            MITEVEX.Util.MostrarError(ex, "")

        End Try

    End Sub

End Class
