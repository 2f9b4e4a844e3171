' Shows one database row as a two-column list of field names and values, lets the user edit each
' value in a TextBox laid over the selected row (or a CheckBox for booleans), and writes the edits
' back with a single INSERT or UPDATE. A caller may first register defaults with
' AsignaValorPorDefecto, then calls NuevoRegistro or EditarRegistro. These read the column schema,
' build parallel per-field arrays with RellenaCampos, load the current row with RellenaDatos (edit
' only) and show the form modally. Typing marks a row in HayCambiosLinea; ActualizaValor, run when
' the selection moves or focus leaves, copies the text into the list and flags the row in
' HayQueGrabarLinea. DimeSqlActualizacion turns the flagged rows into SQL, and GrabarCambios runs
' it and accepts the save only when exactly one record is affected. The ActualizandoValor and
' AsignandoVS flags keep changes that code makes to the editor and the scrollbar from being
' treated as user actions.
Imports Datos
'Permite la entrada o modificación de datos de un registro de datos.
Public Class FEdRegistro : Inherits System.Windows.Forms.Form
Dim NombreTabla As String 'Nombre de la tabla
Dim InstSql As String 'Sql para seleccionar los datos. Se modifica si tiene varios registros (se mete en el DT)

Dim CamposClave() As String 'Nombre de los campos que son claves primarias
Dim DT As System.Data.DataTable 'DataTable con los datos
Dim DR As System.Data.DataRow
Dim HayCambios As Boolean
''' <summary>
''' True while code, not the user, loads the editor; TValor_TextChanged and
''' ChConfirmar_CheckedChanged then skip marking the row as changed.
''' </summary>
Dim ActualizandoValor As Boolean
''' <summary>
''' Index of the selected list row, or -1 when none is selected; handlers check that it is at least
''' 0 before indexing the per-field arrays.
''' </summary>
Dim IndiceActual As Integer
''' <summary>
''' LongCampo through HayQueGrabarLinea are parallel arrays with one slot per schema column, sized
''' in RellenaCampos; the slot number equals both the list item's Index and its Tag.
''' </summary>
Dim LongCampo() As Integer
Dim TipoCampo() As String
''' <summary>
''' Base column name from the schema, used to build the saved SQL and to match dictionary entries;
''' NombreCampo2 holds the column name as it appears in the query result, which is used to read
''' values from DR.
''' </summary>
Dim NombreCampo() As String
Dim NombreCampo2() As String 'Si hay un "* " adelante, no se le quita
Dim DescrCCampo() As String
Dim DescrLCampo() As String
Dim EsClave() As Boolean
''' <summary>
''' Set when text was typed for a row but not yet copied into the list; ActualizaValor clears it
''' once it copies the value.
''' </summary>
Dim HayCambiosLinea() As Boolean
Dim HayQueGrabarLinea() As Boolean 'Indica que para esta línea hay que hacer un UPDATE

Dim ListaCampos() As String
''' <summary>
''' Per-field lookup query (key column, description column) built from the dictionary; an empty
''' entry means the field has no lookup, and BValor then only appears for dates.
''' </summary>
Dim SQLAsociada() As String
Dim CampoClaveSqlAsociada() As String
Dim CampoDescrSqlAsociada() As String
''' <summary>
''' True only after the fields (and, when editing, the single row) loaded without error; saving and
''' the close prompt are refused while it is False.
''' </summary>
Dim RellenadoOK As Boolean

Dim Condicion As String 'Condición para realizar los updates y si se quiere utilizar un WHERE para inserts
Dim DT_Schema As System.Data.DataTable 'Descripción de la tabla
Dim EsNuevoRegistro As Boolean 'TRUE: es un nuevo registro FALSE: estamos editando uno ya guardado (no tiene WHERE y se le asigna la clave primaria)

Dim StrBaseDatos As __DB
''' <summary>
''' Defaults are stored from index 1 upwards; slot 0 is never filled, and NValorDefecto is the last
''' used index.
''' </summary>
Dim ValorDefecto() As String 'Valor por defecto
Dim ValorDefectoCampo() As String 'Nombre de campo

Dim NValorDefecto As Integer 'Número de valores por defecto
''' <summary>
''' Set to True after a save changes exactly one record, so the caller can tell whether anything was
''' written once the dialog closes.
''' </summary>
Public RegistroModificado As Boolean = False
'Devuelve true si se ha asignado
Function AsignaValorPorDefecto(Campo As String, Valor As String) As Boolean
  Try
' Each call grows both arrays by one slot. It must come before NuevoRegistro or EditarRegistro,
' because RellenaCampos reads the defaults while building the list. When the same field is given
' twice, RellenaCampos uses the earlier value.
NValorDefecto += 1
ReDim Preserve ValorDefecto(NValorDefecto)
ReDim Preserve ValorDefectoCampo(NValorDefecto)
ValorDefectoCampo(NValorDefecto) = Campo
ValorDefecto(NValorDefecto) = Valor

AsignaValorPorDefecto = True

  Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
AsignaValorPorDefecto = False
End Try
End Function
'Edita el registro de una BD de Sql Server.
'Devuelve true si OK:
Public Function NuevoRegistro(ByRef StrDB As __DB, _
InstruccionSql As String, _
Optional Titulo As String = "", _
Optional DataTableSchema As System.Data.DataTable = Nothing) As Boolean

Try
' The result is True whenever the dialog was shown and closed without an exception, whether or not
' a record was inserted; RegistroModificado tells the two apart. No row is read here, so the list
' starts with only the default values.
StrBaseDatos = StrDB
EsNuevoRegistro = True
InstSql = InstruccionSql
If IsNothing(DataTableSchema) Then
DT_Schema = StrBaseDatos.DimeSchemaTable(InstSql)
Else
DT_Schema = DataTableSchema 'Para acelerar las cosas, ya l leemos por la select de las columnas
End If
CamposClave = StrBaseDatos.Info.DimeClaves(DT_Schema, 0)
Me.Text = Titulo
RellenadoOK = RellenaCampos()
Me.ShowDialog()
NuevoRegistro = True
Catch ex As Exception
MsgBox("Nuevo registro:" & vbCrLf & InstruccionSql & vbCrLf & ex.ToString)
NuevoRegistro = False
End Try
End Function

'Edita el registro de una BD de Sql Server.
'Devuelve true si OK:
Public Function EditarRegistro(ByRef StrDB As __DB, _
InstruccionSql As String, _
Optional Titulo As String = "", _
Optional DataTableSchema As System.Data.DataTable = Nothing) As Boolean

Try
StrBaseDatos = StrDB
EsNuevoRegistro = False
InstSql = InstruccionSql
If IsNothing(DataTableSchema) Then
DT_Schema = StrBaseDatos.DimeSchemaTable(InstSql)
Else
DT_Schema = DataTableSchema 'Para acelerar las cosas, ya l leemos por la select de las columnas
End If
CamposClave = StrBaseDatos.Info.DimeClaves(DT_Schema, 0)
Me.Text = Titulo
' RellenaDatos runs only when the field list was built, so RellenadoOK ends False if either step
' fails; the dialog still opens but will not save.
If RellenaCampos() Then
RellenadoOK = RellenaDatos()
End If

Me.ShowDialog()
EditarRegistro = True
Catch ex As Exception
MsgBox("Editar registro:" & vbCrLf & InstruccionSql & vbCrLf & ex.ToString)
EditarRegistro = False
End Try
End Function
'Rellena los nombres de campos y sus tipos
Private Function RellenaCampos() As Boolean
Try
Dim ff As String
Dim Valor As String = ""
Dim l As Integer
Dim i As Integer
Dim NombreColumna As String
Dim NombreMayusc As String
Dim NombreMayusc2 As String
Dim NumCampos As Integer
Dim Item As System.Windows.Forms.ListViewItem
Dim l2 As String
' The counter l is the schema row position; it becomes both the array slot and the list item's
' Tag, so later code uses Tag and Index interchangeably.
l = 0
NumCampos = Me.DT_Schema.Rows.Count
Me.LV.Items.Clear()
' All per-field arrays are recreated here, which also discards change flags and lookups when
' BSql_Click reloads with a new query.
ReDim Me.EsClave(NumCampos - 1)
ReDim Me.TipoCampo(NumCampos - 1)
ReDim Me.NombreCampo(NumCampos - 1)
ReDim Me.NombreCampo2(NumCampos - 1)
ReDim Me.DescrCCampo(NumCampos - 1)
ReDim Me.DescrLCampo(NumCampos - 1)
ReDim Me.LongCampo(NumCampos - 1)

ReDim Me.HayCambiosLinea(NumCampos - 1)
ReDim Me.HayQueGrabarLinea(NumCampos - 1)

ReDim Me.SQLAsociada(NumCampos - 1)
ReDim Me.CampoClaveSqlAsociada(NumCampos - 1)
ReDim Me.CampoDescrSqlAsociada(NumCampos - 1)

'Nombre de columna, Tipo
Dim DR As System.Data.DataRow
For Each DR In Me.DT_Schema.Rows
Me.EsClave(l) = DR.Item("IsKey")
Me.TipoCampo(l) = DR.Item("DataType").ToString
Me.LongCampo(l) = DR.Item("ColumnSize")
' The table name is built as catalog..table from the schema row; when several columns carry a
' table name, the last non-empty one wins.
If DR.Item("BaseTableName").ToString <> "" Then
l2 = DR.Item("BaseCatalogName").ToString()
If l2 <> "" Then l2 = l2 & ".."
Me.NombreTabla = l2 & DR.Item("BaseTableName").ToString()
End If
NombreColumna = DR.Item("ColumnName").ToString()


  ' Key columns are captioned with a '* ' prefix in the list.
  If Me.EsClave(l) Then
ff = "* "
Else
ff = ""
End If
Item = New System.Windows.Forms.ListViewItem(ff & NombreColumna)
Me.NombreCampo(l) = DR.Item("BaseColumnName").ToString()
Me.NombreCampo2(l) = NombreColumna

Valor = ""
'Revisamos si tiene asignado un valor por defecto
  For i = 1 To Me.NValorDefecto
NombreMayusc = UCase(Me.ValorDefectoCampo(i))
NombreMayusc2 = UCase(NombreColumna)
  If NombreMayusc = UCase(Me.NombreCampo(l)) Or NombreMayusc2 = UCase(Me.ValorDefectoCampo(i)) Then
Valor = Me.ValorDefecto(i) 'Valor por defecto
If Valor <> "" Then
Me.HayQueGrabarLinea(l) = True
End If
Exit For
End If
  Next


Item.Tag = l
  Item.SubItems.Add(Valor)
Item.SubItems.Add("")
Me.LV.Items.Add(Item)


l = l + 1
Next
' With no dictionary the list keeps the raw column names and no field gets a lookup.
If Me.StrBaseDatos.Diccionario Is Nothing Then
Me.BRelaciones.Visible = False 'Si no hay diccionario, desactivamos la opción
Else
Me.BRelaciones.Visible = True
Dim R1 As DataRow
Dim TablaDiccionario As EVROLIN.__Diccionario.DiccTabla = Me.StrBaseDatos.Diccionario.DimeTabla(NombreTabla)
Dim DTCampos As DataTable = Me.StrBaseDatos.Diccionario.DvCampos("", NombreTabla, "Propietario,Tabla,Orden,Campo", False, "").ToTable
  For Each R1 In DTCampos.Rows
NombreColumna = R1.Item("Campo").ToString
Dim CampoAsociadoTabla As String = R1.Item("MaestroTabla").ToString
Dim CampoAsociadoCampo As String = R1.Item("MaestroCampo").ToString
Dim CampoAsociadoCampoDescr As String = R1.Item("MaestroCampoDescripcion").ToString
Dim CampoMaestroFiltro As String = R1.Item("MaestroFiltro").ToString
Dim Tipo As String = R1.Item("Tipo").ToString
Dim Descripcion As String = R1.Item("Descripcion").ToString
Dim DescripcionLarga As String = R1.Item("Observacion").ToString
Dim Associated As Boolean = False
  ' A lookup needs all three of master table, key field and description field. With table T, key
  ' Cod, description Nom and filter Activo=1, the stored query is SELECT Cod,Nom FROM T WHERE
  ' Activo=1.
  If CampoAsociadoTabla <> "" And CampoAsociadoCampo <> "" And CampoAsociadoCampoDescr <> "" Then
Associated = True
End If


If NombreColumna <> "" And (Associated Or Descripcion <> "" Or DescripcionLarga <> "") Then
  ' Each dictionary entry is matched against every list row by base column name, ignoring case; a
  ' short description replaces the row caption, dropping the '* ' key marker.
  For IndiceLinea As Integer = 0 To NumCampos - 1
If Me.NombreCampo(IndiceLinea).ToUpper() = NombreColumna.ToUpper Then
  If Associated Then
ff = "SELECT " & CampoAsociadoCampo & "," & CampoAsociadoCampoDescr & " FROM " & CampoAsociadoTabla
If CampoMaestroFiltro <> "" Then ff += " WHERE " & CampoMaestroFiltro
Me.SQLAsociada(IndiceLinea) = ff
Me.CampoClaveSqlAsociada(IndiceLinea) = CampoAsociadoCampo
Me.CampoDescrSqlAsociada(IndiceLinea) = CampoAsociadoCampoDescr
End If
  If Descripcion <> "" Then
Me.DescrCCampo(IndiceLinea) = Descripcion
Me.LV.Items(IndiceLinea).Text = Descripcion
End If
  If DescripcionLarga <> "" Then
Me.DescrLCampo(IndiceLinea) = DescripcionLarga
End If
End If
  Next
End If
  Next
End If
' A scrollbar's value can only reach Maximum - LargeChange + 1, so adding LargeChange lets VS1
' reach one past the last item. With 10 items and LargeChange 10 the top value is 11, and
' VS1_ValueChanged clamps it to 9.
Me.VS1.Maximum = Me.LV.Items.Count + VS1.LargeChange
RellenaCampos = True
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
RellenaCampos = False
End Try
End Function
''' <summary>
''' Loads the record selected by InstSql into column 1 of the list; it succeeds only when the query
''' returns exactly one row from a single table.
''' </summary>
Private Function RellenaDatos() As Boolean
Try
  Dim l As String = ""

  Dim IndiceRows As Integer
  Dim Valor As String
  Dim IndiceCampo As String
  Dim Item As System.Windows.Forms.ListViewItem
  Me.DT = StrBaseDatos.DataTable(InstSql, Nothing, "Table")

  If IsNothing(Me.DT) Then
    MsgBox("Error recogiendo datos:" & vbCrLf & InstSql)
    Return (False)
  End If
  ' After this call l holds the query's field list and Condicion its WHERE text, which
  ' DimeSqlActualizacion later appends to the UPDATE so that it targets the same record.
  NombreTabla = __DB.__SQL.__Select_DimeTablas(InstSql, l, Condicion)

  If Text = "" Then Text = NombreTabla

  ListaCampos = l.Split(",".ToCharArray)


  If InStr(NombreTabla, ",") > 0 Then 'Devuelve la primera posición donde está el carácter: cero si no existe
    ' A comma in the table part means several tables, which cannot be written back as one record.
    MsgBox("No se puede editar el registro, ya que hace referencia a varias tablas.")
    Me.Close()
    Return (False)
  End If
  ToolTip1.SetToolTip(LCampo, "CAMPOS:" & l & vbCrLf & "TABLA:" & NombreTabla & vbCrLf & "CONDICION:" & Condicion)


  ' Zero rows or several rows fall through to the message below and return False, leaving
  ' RellenadoOK False so nothing can be saved.
  If Me.DT.Rows.Count = 1 Then
    DR = Me.DT.Rows(0)
    For Each Item In Me.LV.Items
      IndiceRows = Item.Index
      ' Values are read by the result column name, since that is the column's name in DT, whereas
      ' saving uses the base column name.
      l = NombreCampo2(Item.Tag)
      If l.StartsWith("* ") Then l = l.Substring(2)

      IndiceCampo = TipoCampo(IndiceRows)
      ' Booleans are shown as Si or No, the same words ChConfirmar writes, so the editor and the
      ' stored text agree.
      If IndiceCampo = "System.Boolean" Then
        Valor = ""
        Select Case StrBaseDatos.A_Boolean(DR.Item(l))
          Case False
            Valor = "No"
          Case True
            Valor = "Si"
        End Select

Item.SubItems(1).Text = Valor

      ElseIf IndiceCampo = "System.DateTime" Then
        Dim v1 As String
        v1 = DR.Item(l).ToString
        ' A date whose value equals its own date part (no time of day) is shown as dd/MM/yyyy; a
        ' value with a time keeps its full ToString text.
        If IsDate(DR.Item(l)) Then
          If DateValue(DR.Item(l).ToString) = CDate(DR.Item(l)) Then
            v1 = Format(DR.Item(l), "dd/MM/yyyy")
          End If
        End If
        Item.SubItems(1).Text = v1
      Else 'Los demás tipos : integer string...
        Item.SubItems(1).Text = DR.Item(l).ToString
      End If
      ' Fills column 2 with the lookup description for the loaded value.
      ColocaValorAsociado(IndiceRows)
    Next
    Return (True)
  End If
  'Más de una solución
  MsgBox("LA INSTRUCCION SQL DEVUELVE " & Me.DT.Rows.Count)
  Return (False)

Catch ex As Exception
MsgBox("RellenaDatos:" & vbCrLf & ex.ToString)
Return (False)
End Try
End Function

Private Sub BSql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSql.Click
Try
' Pending edits are saved first. Only when that succeeds, or there was nothing to save, may the
' user replace the query, after which the fields and data are rebuilt from it.
If GrabarCambios() Then
Me.InstSql = InputBox("Instrucción SQL", , Me.InstSql)
RellenaCampos()
RellenaDatos()

End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub


Private Sub LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
Try
Dim IndiceLista As Integer
' ActualizaValor runs while IndiceActual still points at the row being left, committing its
' pending edit before the editor is reloaded for the new row. ActualizandoValor stays True until
' the end, so loading TValor and ChConfirmar does not mark the new row as changed.
Me.ActualizandoValor = True
ActualizaValor()

If Me.LV.SelectedItems.Count = 0 Then
'No hay ninguna columna seleccionada
Me.TValor.Visible = False
Me.TValor.Text = ""
Me.IndiceActual = -1
Me.LClave.Visible = False
Me.LCampo.Text = ""
Me.LDescripcion.Text = ""
Else
Me.IndiceActual = Me.LV.SelectedItems(0).Index
Me.AsignandoVS = True
Me.VS1.Value = Me.IndiceActual
Me.AsignandoVS = False
Me.TValor.Text = Me.LV.SelectedItems(0).SubItems(1).Text
Select Case Me.TipoCampo(Me.IndiceActual)
Case "System.Boolean"
Me.TValor.Visible = False
Me.ChConfirmar.Visible = True
' Text of TRUE, 1, -1 or SI (in any case) checks the box; anything else, including an empty value,
' leaves it clear.
Select Case UCase(Me.TValor.Text)
Case "TRUE", "1", "-1", "SI"
Me.ChConfirmar.Checked = True
Case Else
Me.ChConfirmar.Checked = False
End Select
Case Else
Me.TValor.Visible = True
Me.ChConfirmar.Visible = False
End Select

IndiceLista = Me.LV.SelectedItems(0).Tag
Me.LCampo.Text = Me.NombreCampo(IndiceLista)
Me.LDescripcion.Text = Me.DescrLCampo(IndiceLista)

' Key fields are shown greyed. On an existing record they are disabled and focus stays on the
' list; on a new record they can be typed like other fields.
If Me.EsClave(Me.IndiceActual) Then
Me.LClave.Visible = True
Me.TValor.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.InactiveCaptionText)
If Not Me.EsNuevoRegistro Then
Me.TValor.Enabled = False
Me.LV.Select()
Else
If Me.TValor.Visible Then
Me.TValor.Focus()
Me.TValor.SelectAll()
ElseIf Me.ChConfirmar.Visible Then
Me.LV.Focus()
Me.LV.Select()

End If
End If
Else
Me.LClave.Visible = False
Me.TValor.Enabled = True
Me.TValor.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Window)

If Me.TValor.Visible Then
Me.TValor.Focus()
Me.TValor.SelectAll()
ElseIf Me.ChConfirmar.Visible Then
Me.LV.Focus()
Me.LV.Select()
End If
End If

' Positions the editor over the newly selected row.
ColocaControles()
End If

Me.ActualizandoValor = False
If Me.IndiceActual >= 0 Then Me.LV.EnsureVisible(Me.IndiceActual)
Catch ex As Exception
Me.ActualizandoValor = False
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub
'Coloca los valores asociados al campo, en caso de que tenga.
Private Function ColocaValorAsociado(ByVal Indice As Integer) As Boolean
' Fills column 2 of row Indice with the description that the row's lookup query returns for the
' value in column 1.
Try
Dim Campo As String
Dim IndiceColumn As Integer
Dim SQLAsociadoAux As String = ""

Dim CampoAsociado As String = ""
Dim InsertSql As String = ""
Dim Datos1() As Object
If Me.SQLAsociada(Indice) <> "" Then
Campo = Me.CampoClaveSqlAsociada(Indice)
' When no key column is known, the first column of the lookup query's field list is used. For 'Cod
' AS C, Nom', the text before the comma is 'Cod AS C' and cutting at ' AS ' leaves 'Cod'; InStr is
' 1-based, so Substring(0, pos - 1) keeps exactly the text before the match. A '*' is replaced by
' the first column name from the query's schema, and the result is cached in
' CampoClaveSqlAsociada.
If Campo = "" Then
SQLAsociadoAux = __DB.__SQL.__Select_DimeTablas(SQLAsociada(Indice), Campo, "")
If Campo <> "" Then
IndiceColumn = InStr(Campo, ",")
If IndiceColumn > 0 Then Campo = Campo.Substring(0, IndiceColumn - 1).Trim
IndiceColumn = InStr(Campo.ToUpper, " AS ")
If IndiceColumn > 0 Then Campo = Campo.Substring(0, IndiceColumn - 1).Trim
If Campo = "*" Then
Campo = StrBaseDatos.DimeSchemaTable(SQLAsociada(Indice)).Rows(0).Item("ColumnName").ToString
End If

Me.CampoClaveSqlAsociada(Indice) = Campo
End If
End If
If Campo <> "" Then
' Column 2 is first set to the query text, and the comparison below replaces it with the result
' whenever the two differ; if the lookup call throws, the query text stays visible.
Me.LV.Items(Indice).SubItems(2).Text = Me.SQLAsociada(Indice)
' The key condition quotes the value and doubles any single quote, so a value a'b becomes 'a''b'.
InsertSql = __DB.__SQL.__Select_ColocaCondicion(SQLAsociada(Indice), Campo & "='" & Me.LV.Items(Indice).SubItems(1).Text.Replace("'", "''") & "'", "")
Datos1 = Me.StrBaseDatos.DimeValorCampos(InsertSql)
If Not IsNothing(Datos1) Then
' The lookup query selects key then description, so the description is element 1; a result with
' fewer than two elements leaves it empty.
If Datos1.GetUpperBound(0) >= 1 Then
CampoAsociado = Datos1(1).ToString
End If
End If


End If

Else
CampoAsociado = ""
End If
If Me.LV.Items(Indice).SubItems(2).Text <> CampoAsociado Then

' An empty description for a field that has a lookup, while the editor text is non-empty, means
' the value was not found, so the marker with the query used is shown instead.
If CampoAsociado = "" And Me.SQLAsociada(Indice) <> "" And Me.TValor.Text <> "" Then
'El valor seleccionado es incorrecto
CampoAsociado = "--Valor incorrecto--      (" & InsertSql & ")"
End If
  Me.LV.Items(Indice).SubItems(2).Text = CampoAsociado
End If

ColocaValorAsociado = True
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
ColocaValorAsociado = False
End Try
End Function


Private Function ColocaControles() As Boolean
Try
  Dim Rect As Rectangle
  Dim Valor As String

  If Me.LV.SelectedItems.Count = 0 Then
    Return (False)
  End If
  ' GetItemRect is relative to the list's client area, so LV.Top is added to place the editor over
  ' column 1 of the selected row.
  Rect = Me.LV.GetItemRect(Me.LV.SelectedItems(0).Index)

  Me.TValor.Top = Rect.Top + Me.LV.Top - 1
  Me.TValor.Left = Me.LV.Columns(0).Width + Me.LV.Left + 5
  Me.TValor.Width = Me.LV.Columns(1).Width - 5
  Me.TValor.Height = Rect.Height

  Me.ChConfirmar.Top = Me.TValor.Top
  Me.ChConfirmar.Left = Me.TValor.Left
  Me.ChConfirmar.Height = Me.TValor.Height

  Me.LClave.Top = Me.TValor.Top
  Me.LClave.Left = Me.TValor.Left + Me.TValor.Width - Me.LClave.Width
  Me.LClave.Height = Me.TValor.Height
  ' BValor is centred vertically on the editor: with a 24-pixel button and an 18-pixel editor it
  ' sits 3 pixels higher.
  Me.BValor.Top = Me.TValor.Top - CInt((Me.BValor.Height - Me.TValor.Height) / 2)
  Me.BValor.Left = Me.TValor.Left + Me.TValor.Width - Me.LClave.Width
  ' The button appears for lookup fields, except key fields of an existing record, and for date
  ' fields, where it opens the calendar; when it is shown, the editor is narrowed by the button's
  ' width.
  If Me.SQLAsociada(Me.IndiceActual) <> "" Then

    Me.BValor.Visible = True
    If (Me.EsNuevoRegistro = False And Me.LClave.Visible = True) Then
      Me.BValor.Visible = False
    End If
  Else
    Valor = Me.TipoCampo(Me.IndiceActual)
    If Valor = "System.DateTime" Then
      Me.BValor.Visible = True
    Else
      Me.BValor.Visible = False
    End If
  End If
  If Me.IndiceActual >= 0 Then
    Me.ColocaValorAsociado(Me.IndiceActual)
  End If

  If Me.BValor.Visible Then Me.TValor.Width = Me.TValor.Width - Me.BValor.Width

  ' When the selected row has scrolled outside the list's bounds, all overlay controls are hidden
  ' instead of being drawn outside the list.
  If Me.TValor.Top < Me.LV.Top Or Me.TValor.Top > (Me.LV.Top + Me.LV.Height) Then
    Me.TValor.Visible = False
    Me.BValor.Visible = False
    Me.LClave.Visible = False
    Me.ChConfirmar.Visible = False

  End If


  Return (True)
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
Return (False)
End Try

End Function


Private Sub TValor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TValor.GotFocus
TValor.SelectAll()

End Sub

Private Sub TValor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TValor.KeyUp
Try
' After navigation keys the editor text is reselected, so typing replaces the value of the row
' just reached.
If Me.IndiceActual >= 0 Then
Select Case e.KeyCode
Case Windows.Forms.Keys.Down, Windows.Forms.Keys.Up, Windows.Forms.Keys.Enter
Me.TValor.SelectAll()
End Select
End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub


Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
Try
' Once something changes, BCerrar.DialogResult is None (set in TValor_TextChanged), so the outcome
' is decided here. The result is OK after a successful save or when nothing changed, and Cancel
' when the user declines to save; a failed save leaves the form open.
If Me.HayCambios And Me.RellenadoOK Then
If MsgBox("¿Grabo los cambios?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
If GrabarCambios() Then Me.DialogResult = Windows.Forms.DialogResult.OK

Else
Me.DialogResult = Windows.Forms.DialogResult.Cancel
End If
Else
Me.DialogResult = Windows.Forms.DialogResult.OK

End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub
Private Function DimeSqlActualizacion() As String
Dim l As String = ""
Try
Dim IndiceRows As Integer
Dim Campo As String
Dim ValorFormateado As String
Dim a0 As String = ""
Dim NumCambios As Integer
Dim HayCambiosaGrabar As Boolean
' Returns an empty string when the record was not loaded, nothing changed or no row is flagged,
' and the text ERROR when building fails; GrabarCambios treats these two results differently.
If Not Me.RellenadoOK Then
MsgBox("La instrucción SQL no era correcta")
Return ("")
End If
If Not Me.HayCambios Then Return ("")

If Me.EsNuevoRegistro Then
' The INSERT starts as a template with empty column and value lists, and each flagged field is
' passed with it to ColocarCampoINSERT.
l = "INSERT INTO " & Me.NombreTabla & " () VALUES ()"
Else 'Actualización
l = "UPDATE " & Me.NombreTabla & " SET "
End If

For IndiceRows = 0 To Me.LV.Items.Count - 1
' Only rows flagged in HayQueGrabarLinea are written, including those flagged by a default value.
' Each value is passed through FormateaValor with the column's type before it is placed in the
' statement.
If Me.HayQueGrabarLinea(IndiceRows) Then
HayCambiosaGrabar = True
NumCambios = NumCambios + 1
Campo = Me.NombreCampo(Me.LV.Items(IndiceRows).Tag)
ValorFormateado = Me.LV.Items(IndiceRows).SubItems(1).Text
ValorFormateado = StrBaseDatos.Info.FormateaValor(TipoCampo(IndiceRows), ValorFormateado)
If a0 <> "" Then MsgBox(a0)
If EsNuevoRegistro Then
l = StrBaseDatos.SQL.ColocarCampoINSERT(l, Campo, ValorFormateado, False)
ElseIf NumCambios > 1 Then
l = l & "," & Campo & " = " & ValorFormateado
Else
l = l & Campo & " = " & ValorFormateado
End If
End If
Next
If Me.Condicion <> "" Then l = l & " WHERE " & Me.Condicion
If HayCambiosaGrabar Then
Return (l)
Else
Return ("")
End If

Catch ex As Exception
MsgBox(ex.ToString & vbCrLf & l)
Return ("ERROR")
End Try
End Function

Private Function GrabarCambios() As Boolean
Dim l As String = ""
Dim a0 As Integer
Try
' Nothing pending counts as success, so callers such as BSql_Click can continue.
If Not Me.HayCambios Then Return (True)
l = Me.DimeSqlActualizacion
If l <> "" AndAlso l <> "ERROR" Then
' Success requires EjecutarSql to report exactly one affected record. Zero or several show the
' count and the statement and return False, leaving the changes pending.
a0 = Me.StrBaseDatos.EjecutarSql(l, False)
'Si solo se ha modificado 1 registro GrabarCambios = TRUE
If a0 = 1 Then
Me.RegistroModificado = True
Me.HayCambios = False
' Hiding the save button and restoring BCerrar.DialogResult to Cancel returns the form to its
' unchanged state, so the close button closes directly again.
Me.BGrabarCerrar.Visible = False
Me.BCerrar.DialogResult = Windows.Forms.DialogResult.Cancel
Return (True)
Else
'Se ha producido un error
MsgBox("Se han modificado " & a0 & " REGISTROS " & vbCrLf & l)
Return (False)
End If


ElseIf l = "ERROR" Then
Return (False)
Else
' An empty statement (no flagged row) is treated as success.
Return (True)
End If

Catch ex As Exception
MsgBox(ex.ToString & vbCrLf & l)
Return (False)
End Try
End Function

Private Function MoverArriba() As Boolean
Try

' The current row's edit is committed before the selection moves. Selecting the neighbour raises
' LV_SelectedIndexChanged, which moves IndiceActual and reloads the editor.
Call ActualizaValor()
If Me.IndiceActual > 0 Then

Me.LV.Items(Me.IndiceActual - 1).Focused = True
Me.LV.Items(Me.IndiceActual - 1).Selected = True

Me.LV.EnsureVisible(Me.IndiceActual)

Call ColocaControles()
End If

Return (True)
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
Return (False)
End Try
End Function

Private Function MoverAbajo() As Boolean
Try

Call ActualizaValor()
' Nothing happens on the last row; otherwise this works like MoverArriba, one row further down.
If (Me.LV.Items.Count - 1) > Me.IndiceActual Then

Me.LV.Items(Me.IndiceActual + 1).Focused = True
Me.LV.Items(Me.IndiceActual + 1).Selected = True

Me.LV.EnsureVisible(Me.IndiceActual)

Call ColocaControles()
End If

Return (True)
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
Return (False)
End Try
End Function

Private Sub TValor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TValor.KeyDown
Try
If Me.IndiceActual >= 0 Then
Select Case e.KeyCode
' Enter on an empty field with a visible BValor moves focus to the button, so the user can pick
' from the lookup or the calendar; otherwise Enter, like Down, moves to the next row.
Case Windows.Forms.Keys.Enter
If Me.TValor.Text = "" Then
If Me.BValor.Visible Then
Me.BValor.Focus()
Else
Me.MoverAbajo()
End If
Else
Me.MoverAbajo()
End If
Case Windows.Forms.Keys.Down
Me.MoverAbajo()
Case Windows.Forms.Keys.Up
Me.MoverArriba()
End Select
End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub TValor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TValor.TextChanged
Try
Dim Valor As String
' Changes made by code while loading a row are ignored.
If Me.ActualizandoValor Then
Exit Sub
End If
If Me.IndiceActual >= 0 Then
Me.HayCambiosLinea(Me.IndiceActual) = True
Me.HayCambios = True
Me.BGrabarCerrar.Visible = True
' Clearing BCerrar.DialogResult stops the close button from closing the dialog by itself, so
' BCerrar_Click can ask whether to save.
Me.BCerrar.DialogResult = Windows.Forms.DialogResult.None
Me.LAyuda.Text = ""
Valor = Me.TipoCampo(Me.IndiceActual)

' These checks only recolour the text and show a hint; they do not block ActualizaValor or saving.
' For a String field of length 10, typing an 11th character turns the text red.
If Valor = "System.String" Then
If Me.TValor.Text.Length > Me.LongCampo(Me.IndiceActual) Then
TValor.ForeColor = Color.Red
Me.LAyuda.Text = "Demasiados caracteres"
Else
TValor.ForeColor = Color.DarkBlue
End If
ElseIf Valor = "System.DateTime" Then
  If IsDate(Me.TValor.Text) Then
TValor.ForeColor = Color.DarkBlue
Else
TValor.ForeColor = Color.Red
Me.LAyuda.Text = "Fecha incorrecta"

End If
ElseIf Valor = "System.Int32" Then
  If IsNumeric(Me.TValor.Text) Then
TValor.ForeColor = Color.DarkBlue
Else
TValor.ForeColor = Color.Red
Me.LAyuda.Text = "Número incorrecto"

End If
ElseIf Valor = "System.Boolean" Then 'ChConfirmar_LostFocus
End If

End If


Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub
'Pasa a la columna de datos el valor del TValor. El valor de TValor puede haber sido modificado. Devuelve True en caso de que haya cambiado el valor
Private Function ActualizaValor() As Boolean
Try

' Only a row that was marked by typing and whose text differs from column 1 is copied; the copy
' refreshes the lookup description and flags the row for the next save. If the text equals column
' 1, the row stays marked and nothing is flagged.
If Me.IndiceActual >= 0 Then
If Me.HayCambiosLinea(Me.IndiceActual) Then
If LV.Items(Me.IndiceActual).SubItems(1).Text <> Me.TValor.Text Then 'El valor ha cambiado
Me.LV.Items(Me.IndiceActual).SubItems(1).Text = Me.TValor.Text
Me.ColocaValorAsociado(Me.IndiceActual)
Me.HayQueGrabarLinea(Me.IndiceActual) = True
Me.HayCambiosLinea(Me.IndiceActual) = False

End If


End If
End If

Return (True)
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
Return (False)
End Try
End Function

Private Sub LV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.Click
Try

' Clicking a row sends focus to the editor; for booleans focus stays on the list, whose LV_KeyDown
' handles Space, S and N.
If Me.TValor.Enabled And Me.TValor.Visible Then
Me.TValor.Focus()
ElseIf Me.ChConfirmar.Visible Then
Me.LV.Focus()
End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub LCampo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LCampo.Click
Try

MsgBox("Nombre de campo:" & Me.LCampo.Text)

Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub FEdRegistro_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
Try
If Me.TValor.Visible And Me.TValor.Enabled Then Me.TValor.Focus()
Catch ex As Exception

End Try
End Sub

Private Sub FEdRegistro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
Try

' F3 runs the same save-and-close path as BGrabarCerrar.
Select Case e.KeyCode
Case Windows.Forms.Keys.F3 'GRABAR Y CERRAR
Me.PulsarAceptar()
End Select
Catch ex As Exception

End Try
End Sub

Private Sub FEdRegistro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
Try

MITEVEX.Form.__Eventos.ColocarEventosSeleccionarF12(TValor)
If Me.LV.SelectedItems.Count = 0 Then
If Me.LV.Items.Count > 0 Then
' Selecting the first row raises LV_SelectedIndexChanged, which loads the editor and places the
' overlay.
TValor.Text = Me.LV.Items(0).SubItems(1).Text
Me.LV.Items(0).Selected = True
Me.LV.Select()

End If
End If


' Assigning TValor.Text above can raise TextChanged and flag a change, because IndiceActual starts
' at 0; resetting HayCambios here makes the dialog open with no pending save.
Me.HayCambios = False

Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub BGrabarCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BGrabarCerrar.Click
Me.PulsarAceptar()
End Sub
Private Function PulsarAceptar() As Boolean
Try

' The editor text is committed first, so an edit still in TValor is part of the saved statement;
' the dialog closes with OK only when GrabarCambios succeeds.
ActualizaValor()
If GrabarCambios() Then
Me.DialogResult = Windows.Forms.DialogResult.OK
Return (True)
End If

Return (False)

Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
Return (False)
End Try
End Function

Private Sub BSqlActualizacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSqlActualizacion.Click
Try
' Shows the statement a save would run in an input box so it can be read or copied; the answer is
' ignored.
Dim SqlAct As String = Me.DimeSqlActualizacion
If SqlAct = "" Then
MsgBox("No hay una instrucción SQL")

Else
  InputBox("Instrucción SQL para los cambios actuales:", , SqlAct)
End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub LAyuda_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LAyuda.DoubleClick
Try
If Me.IndiceActual >= 0 Then
' Lets the user replace the current row's lookup query by hand and re-runs the lookup at once;
' Cancel in the input box stores an empty query, which removes the lookup.
Me.SQLAsociada(Me.IndiceActual) = InputBox("Sql asociada:", , Me.SQLAsociada(Me.IndiceActual))
ColocaValorAsociado(IndiceActual)
End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub TValor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TValor.LostFocus
ActualizaValor()

End Sub

Private Sub BRelaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRelaciones.Click
Try
If Not Me.StrBaseDatos.Diccionario Is Nothing Then
' The dictionary window opens only when the input box returns exactly that text; any other answer
' does nothing.
If InputBox("ADMIN-SYSTEM") = "MANAGER" Then
Me.StrBaseDatos.Diccionario.w_Mostrar(Nothing, Me.StrBaseDatos)
End If
End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub BValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BValor.Click
Try
' The pending edit is committed first, so the filter below uses the current text.
Call Me.ActualizaValor()

Dim a0 As FGrDatos = New FGrDatos
Dim ff As String = Me.SQLAsociada(Me.IndiceActual)
Dim ValorFiltro As String
Dim Condicion1 As String
Dim NvoCampo() As String
Dim Documento As String
If ff <> "" Then
ValorFiltro = Me.LV.SelectedItems(0).SubItems(1).Text
' A non-empty value narrows the list to rows whose key or description contains it. For ab, with
' key Cod and description Nom, the condition is (Cod LIKE '%ab%' OR Nom LIKE '%ab%').
If ValorFiltro <> "" Then
ValorFiltro = "'%" & ValorFiltro.Replace("'", "''") & "%'"
Condicion1 = "(" & CampoClaveSqlAsociada(Me.IndiceActual) & " LIKE " & ValorFiltro _
& " OR " & CampoDescrSqlAsociada(Me.IndiceActual) & " LIKE " & ValorFiltro & ")"

' The condition is joined with AND when the query text contains WHERE; otherwise it starts the
' WHERE clause.
If InStr(ff, "WHERE") > 0 Then
ff = ff & " AND " & Condicion1
Else
ff = ff & " WHERE " & Condicion1
End If
End If


a0.MostrarLista(Me.StrBaseDatos, ff, "Seleccione el valor que corresponda:", False, False, True, True, False, Nothing)
' The first column of the chosen row, the key, becomes the editor text and the selection moves on;
' closing without a choice returns focus to the editor.
NvoCampo = a0.FilaSeleccionada
If Not IsNothing(NvoCampo) Then
Me.TValor.Text = NvoCampo(0)
Me.MoverAbajo()
Else
TValor.Focus()
End If
a0.Dispose()
Else
' Without a lookup, the button only serves date fields, which open the calendar on the editor.
Documento = Me.TipoCampo(Me.IndiceActual)
If Documento = "System.DateTime" Then
MITEVEX.Util.MostrarCalendario(Me.TValor, "")

End If
End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub LL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LL.DoubleClick
' Double-clicking the label reveals the buttons that show and replace the SQL.
Me.BSql.Visible = True
Me.BSqlActualizacion.Visible = True
End Sub

Private Sub ChConfirmar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChConfirmar.CheckedChanged
' The check box writes Si or No into TValor, so booleans go through the same text path as other
' fields. When the user rather than code changes it, the row is marked and committed at once
' through ActualizaValor.
Select Case Me.ChConfirmar.Checked
Case True
Me.TValor.Text = "Si"
Me.ChConfirmar.Text = "Si"
Case False
Me.TValor.Text = "No"
Me.ChConfirmar.Text = "No"
End Select
If Me.ActualizandoValor = False Then
If Me.IndiceActual >= 0 Then
Me.HayCambiosLinea(Me.IndiceActual) = True
Me.HayCambios = True
Me.BGrabarCerrar.Visible = True
Me.BCerrar.DialogResult = Windows.Forms.DialogResult.None

Call Me.ActualizaValor()

End If

End If
End Sub

Private Sub ChConfirmar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChConfirmar.KeyDown
Try

If Me.IndiceActual >= 0 Then
Select Case e.KeyCode
Case Windows.Forms.Keys.Enter
If Me.TValor.Text = "" Then
Me.MoverAbajo()
End If
Case Windows.Forms.Keys.Down
Me.MoverAbajo()
Case Windows.Forms.Keys.Up
Me.MoverArriba()
End Select
End If
Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub LV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LV.KeyDown
Try
' While a boolean row is selected, the list takes keys for it: Space toggles, S sets Si and N sets
' No.
If Me.ChConfirmar.Visible Then
If e.KeyCode = Windows.Forms.Keys.Space Then
Me.ChConfirmar.Checked = Not ChConfirmar.Checked
ElseIf e.KeyCode = Windows.Forms.Keys.S Then
Me.ChConfirmar.Checked = True
ElseIf e.KeyCode = Windows.Forms.Keys.N Then
Me.ChConfirmar.Checked = False
End If
End If

Catch ex As Exception

End Try

End Sub

Private Sub ChConfirmar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChConfirmar.LostFocus
Me.ActualizaValor()
End Sub

Private Sub VS1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VS1.ValueChanged
Try

Dim a1 As Integer
a1 = Me.VS1.Value
' Values past the last item, reachable because Maximum includes LargeChange, are clamped to the
' last index.
If a1 > (Me.LV.Items.Count - 1) Then
a1 = Me.LV.Items.Count - 1
End If
Me.LL.Text = "Campo " & a1.ToString
' When LV_SelectedIndexChanged set the value, AsignandoVS is True and the list is not scrolled
' again.
If Me.AsignandoVS = False Then
Me.LV.EnsureVisible(a1)
Me.ColocaControles()
End If

Catch ex As Exception
MITEVEX.Util.MostrarError(ex, "")
End Try
End Sub

Private Sub TValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TValor.KeyPress
Try
' A period typed into a Double, Decimal or Single field is passed to KeyPress_CorrigeComa; other
' types and other keys are left alone.
If e.KeyChar = "." Then
Select Case Me.TipoCampo(Me.IndiceActual)
Case "System.Double", "System.Decimal", "System.Single"
Call MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
End Select
End If

Catch ex As Exception

End Try
End Sub
''' <summary>
''' True while LV_SelectedIndexChanged sets VS1.Value, so VS1_ValueChanged knows the change came
''' from the list.
''' </summary>
Private AsignandoVS As Boolean
Private Sub VS1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VS1.Scroll
End Sub


End Class
