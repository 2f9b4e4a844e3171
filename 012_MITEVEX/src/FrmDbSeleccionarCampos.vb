' A dialog for picking one or more field names from a table in the `_db` database. On load it
' builds a semicolon-separated list of table names, fills the table combo from that list, and
' fills `LCampos` with the fields of the chosen table. `Aceptar` joins the selected fields into
' the public `Seleccion` and closes with OK. `Cancelar` empties `Seleccion` and closes with
' Cancel. The window position is restored on load and saved on closing.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports EVROLIN

Public Class FrmDbSeleccionarCampos
    Private _db As __DB
    Private _tablas As String
    Private _multiSeleccion As Boolean

    Public Sub New(ByVal db_ As __DB, Optional tablas_ As String = "{Todas}", Optional multiSeleccion_ As Boolean = False)
        InitializeComponent()

        _db = db_
        _tablas = tablas_
        _multiSeleccion = multiSeleccion_
    End Sub

    Private Sub FrmDbSeleccionarCampos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' An empty string or "{Todas}" means every table from `Info.Tablas(True)`; rows named
            ' A and B give "A;B". If no table data comes back, `_tablas` stays empty.
            If _tablas = "" Or _tablas = "{Todas}" Then
                _tablas = ""
                Dim tbTablas = _db.Info.Tablas(True)
                If Not (tbTablas Is Nothing) Then
                    Dim j As Integer = 0
                    For Each dtFila As DataRow In tbTablas.Rows
                        If j > 0 Then _tablas += ";"
                        _tablas += dtFila("TABLE_NAME").ToString
                        j += 1
                    Next
                End If
            End If
            ' Multi-selection is enabled only on request; otherwise the list keeps its designer
            ' selection mode.
            If _multiSeleccion Then LCampos.SelectionMode = SelectionMode.MultiExtended
            Form.Posicion.Recuperar(Me, "", True)

            ' Commas are accepted as separators too, so "A,B" becomes "A;B" before splitting.
            _tablas = _tablas.Replace(",", ";")

            Seleccion = ""

            Dim c As String = _tablas
            ' Nothing else in the loop changes `c`, so the loop ends only once `Datos.VCad` has
            ' emptied `c` by taking each piece.
            While c <> ""
                TTabla.Items.Add(Datos.VCad(c, ";"))
            End While
            TTabla.SelectedItem = TTabla.Items.Item(0)

            RellenaCampos()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the first column of each row that `DimeCampos` returns for the table name in the combo
    ''' text. It returns False only when an exception is caught.
    ''' </summary>
    Private Function RellenaCampos() As Boolean
        Try
            LCampos.Items.Clear()

            Dim tabla As String = TTabla.Text
            If tabla <> "" Then
                Dim campos = _db.Info.DimeCampos(tabla)
                If campos IsNot Nothing Then
                    For Each dtFila As DataRow In campos.Rows
                        LCampos.Items.Add(dtFila(0).ToString)
                    Next
                End If
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub CoTablas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TTabla.SelectedIndexChanged
        RellenaCampos()
    End Sub

    ''' <summary>
    ''' Refilling on Leave covers a table name typed into the combo, which fires no selection
    ''' change.
    ''' </summary>
    Private Sub CoTablas_Leave(sender As Object, e As EventArgs) Handles TTabla.Leave
        RellenaCampos()
    End Sub

    Private Sub CoTablas_KeyDown(sender As Object, e As KeyEventArgs) Handles TTabla.KeyDown
        Try
            ' Enter moves the user from the table box to the field list.
            If e.KeyCode = Keys.Enter Then
                LCampos.Focus()
            End If
        Catch ex As Exception
            'NO MOSTRAREMOS NI GESTIONAREMOS EL ERROR PORQUE ANTES DE CERRAR SIEMPRE SALTA POR AQUÍ UNA PRIMERA VEZ.
        End Try
    End Sub

    Private Function Aceptar() As Boolean
        Try
            Dim c As String = ""
            ' Selected fields "ID" and "NOMBRE" give "ID;NOMBRE"; with no selection, `Seleccion`
            ' is "".
            For Each s As String In LCampos.SelectedItems
                If c <> "" Then c += ";"
                c += s
            Next

            Seleccion = c
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function Cancelar() As Boolean
        Try
            ' Emptied so a caller reading `Seleccion` after a cancel sees no fields.
            Seleccion = ""
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

            Me.Close()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BTabla_Click(sender As Object, e As EventArgs) Handles BTabla.Click
        Try
            Dim tabla = _db.WPantalla_SeleccionarTabla(False)
            ' An empty result means no table was picked, so the combo and the field list stay as
            ' they are.
            If tabla <> "" Then
                TTabla.Text = tabla
                RellenaCampos()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The result read by the caller once the dialog has closed.
    ''' </summary>
    Public Seleccion As String
    Private Sub FSelCampo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Errors while saving the position are swallowed so they never stop the form from
            ' closing.
            Form.Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBI_Aceptar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
        Aceptar()
    End Sub

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        Cancelar()
    End Sub
End Class
