' A modal picker lists either the tables of a database or the fields of one table in L1, and hands
' the user's choice back through public fields. Callers enter through MostrarTablas or
' MostrarCampos. These store the DB and the multi-select flag, fill the list, then call
' ShowDialog. The Load handler applies that flag to the list's selection mode, so the flag must be
' set before showing. Accepting, by button or F3, writes the selection three ways; cancelling
' clears only Seleccion. In table mode, BVer opens a table's rows in a grid form.
Option Strict Off
Option Explicit On

Imports SL.Datos
Imports sw = SW.windows
Imports MITEVEX
Imports SL.DatosLayer
Imports System.Windows.Forms
Friend Class FTablasYCampos
	Inherits System.Windows.Forms.Form
	
	
    Public Seleccion As String
    Public SeleccionPuntoYComa As String
    ''' <summary>
    ''' Rebuilt in list order on accept. It keeps its previous contents when nothing is selected.
    ''' </summary>
    Public SeleccionArray() As String
    Private StrBaseDatos As Datos.DB
    Dim MultiSel As Boolean

    Private Sub BAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BAceptar.Click

        PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Dim r As Integer
        Dim seleccion_ As String
        Dim a As Integer
        Try
            seleccion_ = ""
            a = 0
            For r = 0 To L1.Items.Count - 1
                If L1.GetSelected(r) = True Then
                    ' The separator goes only before the second and later items. For example,
                    ' selecting A and B gives "A;B", not ";A;B".
                    If seleccion_ <> "" Then
                        seleccion_ = seleccion_ + ";"
                    End If
                    seleccion_ = seleccion_ + L1.Items(r).ToString

                    ' ReDim Preserve grows the array to a+1 slots and keeps earlier entries.
                    ' Selecting items 1 and 3 of ("a","b","c","d") gives ("b","d").
                    ReDim Preserve SeleccionArray(a)
                    SeleccionArray(a) = L1.Items(r).ToString
                    a = a + 1
                End If

            Next
            SeleccionPuntoYComa = seleccion_


            ' SelectedIndex is -1 with nothing selected, so this guard keeps the indexing from
            ' failing. In multi-select it yields the lowest selected index.
            If seleccion_ <> "" Then
                Seleccion = L1.Items(L1.SelectedIndex).ToString
            End If

            ' Setting OK before Close makes the pending ShowDialog return OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCancelar.Click
        ' No DialogResult is set, so a modal close returns Cancel. SeleccionPuntoYComa and
        ' SeleccionArray keep their old values.
        Seleccion = ""
        Me.Close()
    End Sub

    Private Sub BVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BVer.Click
        Dim tabla As String
        Dim frm As FGrDatos
        Try
            ' With no selection, the typed name counts only if it matches a list item exactly,
            ' ignoring case. The list's own spelling is then used in the query.
            If L1.SelectedIndex = -1 Then
                tabla = InputBox("Tabla", "")
                Dim Pos As Integer = L1.FindStringExact(tabla)
                If Pos = ListBox.NoMatches Then tabla = "" Else tabla = L1.Items(Pos).ToString
            Else
                tabla = L1.Items(L1.SelectedIndex).ToString
            End If
            If tabla <> "" Then
                frm = New FGrDatos()
                frm.MostrarLista(StrBaseDatos, "SELECT * FROM " & tabla, tabla, False, False, False, False, False, Nothing)
                frm.Dispose()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FTablasYCampos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F3 runs the same accept path as BAceptar. Any error here is swallowed.
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FTablasYCampos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            Seleccion = ""
            ' MultiExtended allows Shift and Ctrl range selection; One allows a single item.
            If MultiSel Then
                L1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
            Else
                L1.SelectionMode = System.Windows.Forms.SelectionMode.One
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function RellenaTablas() As Boolean
        Try
            Me.Text = "Tablas de la base de datos"
            ' A False result stops MostrarTablas from showing the dialog.
            Return StrBaseDatos.Info.RellenaTablas(Me.L1, False)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function RellenaCampos(ByRef Tabla As String) As Boolean
        Dim tabla_campos As DataTable
        Dim fila As DataRow
        Try

            Me.Text = Tabla
            ' Clearing first makes the fields replace any earlier list content.
            L1.Items.Clear()

            tabla_campos = StrBaseDatos.Info.DimeCampos(Tabla)

            ' When no field table comes back, the list stays empty but the call still returns
            ' True, so the dialog opens empty.
            If Not tabla_campos Is Nothing Then
                For Each fila In tabla_campos.Rows
                    L1.Items.Add(fila.Item(0).ToString)
                Next
            End If

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Public Function MostrarCampos(ByVal DB As Datos.DB, ByVal Tabla As String, Optional ByVal MultiSeleccion As Boolean = False) As System.Windows.Forms.DialogResult
        Try
            MultiSel = MultiSeleccion
            StrBaseDatos = DB
            ' If filling fails, Cancel is returned without showing the form. BVer is hidden
            ' because field names are not tables.
            If RellenaCampos(Tabla) Then
                Me.BVer.Visible = False
                Return Me.ShowDialog()
            End If
            Return System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return System.Windows.Forms.DialogResult.Cancel
        End Try
    End Function

    Public Function MostrarTablas(ByVal DB As Datos.DB, Optional ByVal MultiSeleccion As Boolean = False) As System.Windows.Forms.DialogResult
        Try
            StrBaseDatos = DB
            MultiSel = MultiSeleccion

            Me.BVer.Visible = True

            If RellenaTablas() = True Then
                Return Me.ShowDialog()
            End If
            Return System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return System.Windows.Forms.DialogResult.Cancel
        End Try
    End Function
End Class
