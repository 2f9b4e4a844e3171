''' <summary>
''' Shows a list of either the database's tables and views or one table's columns, and hands the
''' user's choice back through public fields. The constructor stores the database handle and the
''' mode, then fills L1. Load then sets single or extended multi-selection before the form is shown.
''' Accepting, by button or F3, copies the selected items into Seleccion, SeleccionPuntoYComa and
''' SeleccionArray and closes with OK. In table mode the two checkboxes refill the list, and BVer
''' opens a table's rows in FGrDatos.
''' </summary>
Friend Class FTablasYCampos
    Private _db As __DB
    Private _tipoSeleccion As tiposSeleccion
    Public Enum tiposSeleccion
        tablas
        campos
    End Enum
    Public Seleccion As String
    Public SeleccionPuntoYComa As String
    ''' <summary>
    ''' Grown one slot per selected item on accept, in list order; it is left as it was when nothing
    ''' is selected.
    ''' </summary>
    Public SeleccionArray() As String
    Private _multiSel As Boolean
    Public Sub New(ByVal db_ As __DB, ByVal tipoSeleccion_ As FTablasYCampos.tiposSeleccion, _
                   Optional ByVal multiSeleccion As Boolean = False, Optional ByVal tabla As String = "")
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        _db = db_
        _multiSel = multiSeleccion
        _tipoSeleccion = tipoSeleccion_
        If _tipoSeleccion = FTablasYCampos.tiposSeleccion.tablas Then
            BVer.Visible = True
            RellenaTablas()
        ElseIf _tipoSeleccion = FTablasYCampos.tiposSeleccion.campos Then
            BVer.Visible = False
            RellenaCampos(tabla)
            ChTablas.Visible = False
            ChVistas.Visible = False
        End If
    End Sub
    Private Function PulsarAceptar() As Boolean
        Dim SeleccionS As String
        Try
            SeleccionS = ""
            Dim i As Integer, j As Integer
            With L1
                For i = 0 To .Items.Count - 1
                    If .GetSelected(i) Then
                        If SeleccionS <> "" Then SeleccionS = SeleccionS & ";"
                        SeleccionS = SeleccionS & .Items(i).ToString
                        ReDim Preserve SeleccionArray(j)
                        SeleccionArray(j) = .Items(i).ToString
                        j += 1
                    End If
                Next i
                SeleccionPuntoYComa = SeleccionS
                ' Seleccion holds a single item, the one SelectedIndex reports, even when several
                ' are selected. For example, selecting A and C gives SeleccionPuntoYComa "A;C" and
                ' a two-element SeleccionArray.
                If SeleccionS <> "" Then Seleccion = .Items(.SelectedIndex).ToString
            End With
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Sub BAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub
    Private Sub BCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCancelar.Click
        ' Only Seleccion is cleared; the other result fields keep any earlier values, and
        ' DialogResult is not set to OK here.
        Seleccion = ""
        Me.Close()
    End Sub
    Private Sub BVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BVer.Click
        Try
            Dim Tabla As String
            ' With nothing selected, the typed name must match a listed item through
            ' FindStringExact. The listed spelling is then used, and a name not in the list
            ' cancels the view.
            If L1.SelectedIndex = -1 Then
                Tabla = InputBox("Tabla")
                Dim Pos As Integer = L1.FindStringExact(Tabla)
                If Pos = System.Windows.Forms.ListBox.NoMatches Then Tabla = "" Else Tabla = L1.Items(Pos).ToString
            Else
                Tabla = L1.Items(L1.SelectedIndex).ToString
            End If
            If Tabla <> "" Then
                With New FGrDatos
                    .MostrarLista(_db, "SELECT * FROM " & Tabla, Tabla, False, False, False, False, False, Nothing)
                    .Dispose()
                End With
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub FTablasYCampos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3 : PulsarAceptar()
            End Select
        Catch
        End Try
    End Sub
    Private Sub FTablasYCampos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            Seleccion = ""
            ' Runs after the constructor has already filled the list, so the mode applies to the
            ' loaded items.
            If _multiSel = True Then
                L1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
            Else
                L1.SelectionMode = System.Windows.Forms.SelectionMode.One
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Function RellenaTablas() As Boolean
        Try
            If _db Is Nothing Then Return False
            Me.Text = "Tablas de la base de datos"
            ' Tables checked loads tables and passes the views flag along. Views alone loads only
            ' views. With neither checked, the list is emptied by unbinding its DataSource.
            If ChTablas.Checked Then
                Return _db.Info.RellenaTablas(L1, ChVistas.Checked)
            ElseIf ChVistas.Checked Then
                Return _db.Info.RellenaVistas(L1)
            Else
                L1.DataSource = Nothing
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Function RellenaCampos(ByRef Tabla As String) As Boolean
        Try
            Me.Text = Tabla
            L1.Items.Clear()
            ' The first column of each row DimeCampos returns becomes one item; a Nothing result
            ' leaves the list empty but still counts as success.
            Dim Dr As DataTable = _db.Info.DimeCampos(Tabla)
            If Not Dr Is Nothing Then
                Dim Fila As DataRow
                For Each Fila In Dr.Rows
                    L1.Items.Add(Fila(0).ToString)
                Next
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Toggling either checkbox triggers a full refill with the current combination of both.
    ''' </summary>
    Private Sub ChTablas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChTablas.CheckedChanged, _
        ChVistas.CheckedChanged
        RellenaTablas()
    End Sub
End Class
