' A Windows Forms screen for viewing and editing three tables, ZA_TABLAS, ZA_VISTAS and
' ZA_COLUMNAS, each in its own grid on its own tab, plus menu actions that load, export, import,
' delete and check the database structure. Each grid is paired with a DataSet field and a save
' button: a finished cell edit enables the button, and a successful save through the shared Grabar
' disables it again. Every reload goes through RellenaLista, which first offers to save that
' grid's pending changes and then refills it through StrDB. StrDB must be assigned before the form
' is used; when it is Nothing, reloads return False and leave the grids untouched.
Imports MITEVEX
Imports EVROLIN
Imports System.Windows.Forms
Imports MITEVEX.Form.Control

Public Class FDatosEstructura
    ''' <summary>
    ''' Connection object assigned from outside the form; every query, save and structure action on
    ''' this screen goes through it.
    ''' </summary>
    Public StrDB As MITEVEX.__DB
    ''' <summary>
    ''' One DataSet per grid. They stay Nothing until the first load, and they are passed ByRef, so
    ''' whatever the fill call leaves in the argument is kept in the field; Grabar treats Nothing as
    ''' "no changes".
    ''' </summary>
    Dim DsTablas As DataSet, DsVistas As DataSet, DsCampos As DataSet

    Private Function RellenaListaTablas() As Boolean
        Try
            Dim SSQL As String = "SELECT * FROM ZA_TABLAS"
            Return RellenaLista(DataGrTablas, DsTablas, SSQL)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Returns True only when the fill ran. A Nothing StrDB gives False with no message, while
    ''' exceptions are shown and also give False.
    ''' </summary>
    Private Function RellenaLista(ByRef DataGr As DataGridView, ByRef DS As DataSet, SSQL As String) As Boolean
        Try
            If StrDB Is Nothing Then Return False
            ' The button is chosen by comparing grid references: DataGrVistas gives
            ' TSB_GrabarVistas, DataGrCampos gives TSB_GrabarCampos, and any other grid falls back
            ' to TSB_GrabarTablas.
            Dim Boton As ToolStripItem = If(DataGr Is DataGrVistas, TSB_GrabarVistas, If(DataGr Is DataGrCampos, TSB_GrabarCampos, TSB_GrabarTablas))
            ' The prompt appears only when the button is enabled and the DataSet holds changes. If
            ' the user answers No or the save fails, the refill below still runs, and the button
            ' stays enabled only in the failed-save case.
            If Boton.Enabled AndAlso Not DS Is Nothing AndAlso DS.HasChanges Then
                If MsgBox("¿Grabo los cambios?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If Grabar(DataGr, DS) Then Boton.Enabled = False
                End If
            End If
            StrDB.DataGr_RellenaLista(DataGr, DS, SSQL)
            LInfo.Text = ""
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    Private Sub TSB_GrabarTablas_Click(sender As Object, e As EventArgs) Handles TSB_GrabarTablas.Click
        GrabarTablas()
    End Sub
    ''' <summary>
    ''' Disables the tables save button only when Grabar reports success, so after a failed save the
    ''' user can retry.
    ''' </summary>
    Private Function GrabarTablas() As Boolean
        Try
            Dim Tmp As Boolean = Grabar(DataGrTablas, DsTablas)
            If Tmp Then TSB_GrabarTablas.Enabled = False
            Return Tmp
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' With no DataSet or no pending changes it sets "No hay cambios" and still returns True, so
    ''' callers disable the save button even though nothing was written. With changes it returns the
    ''' result of DataGr_GrabaCambios.
    ''' </summary>
    Private Function Grabar(ByRef DataGr As DataGridView, ByRef DS As DataSet) As Boolean
        Try
            If (Not DS Is Nothing) AndAlso DS.HasChanges Then
                If StrDB.DataGr_GrabaCambios(DataGr, DS, True) Then
                    LInfo.Text = ""
                    Return True
                End If
                Return False
            Else
                LInfo.Text = "No hay cambios"
                Return True
            End If
        Catch ex As Exception
            ' The full exception text goes to the status label as well as to the error dialog.
            LInfo.Text = ex.ToString
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function
    Private Sub TSB_RehacerListaTablas_Click(sender As Object, e As EventArgs) Handles TSB_RehacerListaTablas.Click
        RellenaListaTablas()
    End Sub


    Private Sub CargarEstructuraDeLaBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CargarEstructuraDeLaBaseDeDatosToolStripMenuItem.Click
        Try
            ' Tables ("T") and then views ("V") are loaded. The grids are not refreshed here, so
            ' the result shows only after F5, a tab change or a rebuild button.
            Datos.DB.DiccionarioOld.BD_CargarTablasAlDiccionario(StrDB, "T", Nothing)
            Datos.DB.DiccionarioOld.BD_CargarTablasAlDiccionario(StrDB, "V", Nothing)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DataGrTablas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrTablas.CellEndEdit
        Try
            ' Any finished edit enables saving, even one that changed no value; Grabar then just
            ' reports no changes.
            TSB_GrabarTablas.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F5 reloads the grid of the current tab: index 0 is tables, 1 is views and 2 is columns, and
    ''' any other index does nothing. Exceptions here are swallowed without a message.
    ''' </summary>
    Private Sub FDatosEstructura_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Select Case TabC.SelectedIndex
                        Case 0
                            RellenaListaTablas()
                        Case 1
                            RellenaListaVistas()
                        Case 2
                            RellenaListaCampos()

                    End Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FDatosEstructura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_RehacerListaVistas_Click(sender As Object, e As EventArgs) Handles TSB_RehacerListaVistas.Click
        RellenaListaVistas()
    End Sub

    Private Function RellenaListaVistas() As Boolean
        Try
            Dim SSQL As String = "SELECT * FROM ZA_VISTAS"
            Return RellenaLista(DataGrVistas, DsVistas, SSQL)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    Private Sub TSB_GrabarVistas_Click(sender As Object, e As EventArgs) Handles TSB_GrabarVistas.Click
        GrabarVistas()
    End Sub
    Private Function GrabarVistas() As Boolean
        Try
            Dim Tmp As Boolean = Grabar(DataGrVistas, DsVistas)
            If Tmp Then TSB_GrabarVistas.Enabled = False
            Return Tmp

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Changing tab reloads that tab's grid, so leaving and returning to a tab with unsaved edits
    ''' brings up RellenaLista's save prompt.
    ''' </summary>
    Private Sub TabC_TabIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            Select Case TabC.SelectedIndex
                Case 0
                    RellenaListaTablas()
                Case 1
                    RellenaListaVistas()
                Case 2
                    RellenaListaCampos()

            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_RehacerListaCampos_Click(sender As Object, e As EventArgs) Handles TSB_RehacerListaCampos.Click
        RellenaListaCampos()
    End Sub

    ''' <summary>
    ''' Example: with the combo text set to a table name, the query becomes SELECT * FROM
    ''' ZA_COLUMNAS WHERE TABLA=&lt;quoted name&gt; ORDER BY BASE,PROPIETARIO,TABLA,ORDEN,CAMPO. The
    ''' ORDER BY is appended after the optional WHERE, so it is valid in both cases.
    ''' </summary>
    Private Function RellenaListaCampos() As Boolean
        Try
            Dim SSQL As String = "SELECT * FROM ZA_COLUMNAS"

            ' An empty combo text applies no filter and loads every column. The name is quoted
            ' through PonComillas rather than concatenated raw.
            If CoTablas.Text <> "" Then SSQL &= " WHERE TABLA=" & StrDB.SQL.PonComillas(CoTablas.Text)
            SSQL &= " ORDER BY BASE,PROPIETARIO,TABLA,ORDEN,CAMPO"
            Return RellenaLista(DataGrCampos, DsCampos, SSQL)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Same pattern as GrabarTablas and GrabarVistas, applied to the columns grid and its button.
    ''' </summary>
    Private Function GrabarCampos() As Boolean
        Try
            Dim Tmp As Boolean = Grabar(DataGrCampos, DsCampos)
            If Tmp Then TSB_GrabarCampos.Enabled = False
            Return Tmp

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    Private Sub DataGrVistas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrVistas.CellEndEdit
        Try
            TSB_GrabarVistas.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGrCampos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrCampos.CellEndEdit
        Try
            TSB_GrabarCampos.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ExportarDatosActualesAArchivoXMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarDatosActualesAArchivoXMLToolStripMenuItem.Click
        Try

            ' An empty path means the dialog was cancelled, and nothing is exported.
            Dim Archivo As String = Util.FormGuardarArchivo("Archivo XML_SCH", "", "*.XML_SCH|*.XML_SCH")
            If Archivo <> "" Then
                If Datos.DB.DiccionarioOld.XML_ExportarDiccionario(StrDB, Archivo) Then
                    MsgBox("ARCHIVO " & Archivo & " GENERADO")
                Else
                    MsgBox("Error generando XML")
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BorrarDatosEstructuraMenu_Click(sender As Object, e As EventArgs) Handles BorrarDatosEstructuraMenu.Click
        ' Unlike the other menu actions, this call has no Try, and no grid is reloaded afterwards.
        Datos.DB.DiccionarioOld.BorrarDiccionario(StrDB, True)
    End Sub

    Private Sub ImportarArchivoXMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarArchivoXMLToolStripMenuItem.Click
        Try

            ' An empty path means the dialog was cancelled. The grids are not reloaded after the
            ' import.
            Dim Archivo As String = Util.FormAbrirArchivo("Archivo XML_SCH", "", "*.XML_SCH|*.XML_SCH", False)
            If Archivo <> "" Then
                Datos.DB.DiccionarioOld.XML_ImportarDiccionario(StrDB, Archivo, True, True)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_GrabarCampos_Click(sender As Object, e As EventArgs) Handles TSB_GrabarCampos.Click
        GrabarCampos()
    End Sub

    Private Sub CoTablas_DropDown(sender As Object, e As EventArgs) Handles CoTablas.DropDown
        Try
            ' The list is filled only on the first drop-down; later drop-downs reuse it, so the
            ' table list is not refreshed while the form stays open.
            If CoTablas.Items.Count > 0 Then Exit Sub
            Dim NumTablas As Integer = 0
            For Each Tmp As String In CType(StrDB.Info, EVROLIN.__DB.__Info).TablasArray(NumTablas, False, False, False)
                CoTablas.Items.Add(Tmp)
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on SelectedIndexChanged, so picking a table immediately
    ''' reloads the columns filtered by that name.
    ''' </summary>
    Private Sub CoTablas_Click(sender As Object, e As EventArgs) Handles CoTablas.SelectedIndexChanged
        RellenaListaCampos()
    End Sub

    Private Sub TSB_ComprobarEstructura_Click(sender As Object, e As EventArgs) Handles TSB_ComprobarEstructura.Click
        Try
            ' The wait cursor stays on through the check and the result dialog, and the Finally
            ' block restores it even if the check throws.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim SMen As String = ""
            ' SResultado starts as a one-element array. After the call, a closing line is appended
            ' to it, and on failure that line also carries the text ComprobarEstructura left in
            ' SMen.
            Dim SResultado() As String = {""}
            If Datos.DB.DiccionarioOld.ComprobarEstructura(StrDB, SMen, SResultado) Then
                EVROLIN.Datos.Array_Incrementar(SResultado, "Comprobación finalizada correctamente")
            Else
                EVROLIN.Datos.Array_Incrementar(SResultado, "Hubo errores comprobando la estructura" & vbNewLine & SMen)
            End If
            Dim n As New FListaMensajes
            List.AgregarLineas(n.Lista, SResultado)
            DirectCast(n, System.Windows.Forms.Form).ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Jumps from the selected table row to that table's columns. An empty table cell leaves the
    ''' combo, the tab and the label unchanged.
    ''' </summary>
    Private Sub TSB_Campos_Click(sender As Object, e As EventArgs) Handles TSB_Campos.Click
        Try
            If DataGrTablas.CurrentCell Is Nothing Then
                LInfo.Text = "Selecciona la tabla!!"
            Else
                LInfo.Text = ""
                Dim Fila As Integer = DataGrTablas.CurrentCell.RowIndex
                Dim ST As String = __DataGr.__DimeTexto(DataGrTablas, 2, Fila) 'TABLA
                If ST <> "" Then
                    CoTablas.Text = ST
                    ' When the switch comes from another tab, SelectedIndexChanged already reloads
                    ' the columns, so the explicit call below reloads them a second time with the
                    ' same filter.
                    TabC.SelectedIndex = 2
                    RellenaListaCampos()
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_SQL_Click(sender As Object, e As EventArgs) Handles TSB_SQL.Click
        Try
            If DataGrVistas.CurrentCell Is Nothing Then
                LInfo.Text = "Selecciona la vista!!"
            Else
                LInfo.Text = ""
                Dim Fila As Integer = DataGrVistas.CurrentCell.RowIndex
                ' The current text of cell 8 is pre-filled under the "Vista SQL:" prompt, and an
                ' empty cell opens the box empty.
                Dim ST As String = __DataGr.__DimeTexto(DataGrVistas, 8, Fila)
                ' The cell is overwritten only when the input box returns True. Setting Value from
                ' code does not raise CellEndEdit, so the save button is enabled here.
                If Util.StrInputBox("Vista SQL:", ST, False, False, "", False, True, False, False) Then
                    DataGrVistas(8, Fila).Value = ST
                    TSB_GrabarVistas.Enabled = True
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
