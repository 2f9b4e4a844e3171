' Shows a print-setup dialog for tabular data from a ListView, DataTable or DataGridView and turns
' the user's choices into arrays for the caller to print from. On load, RellenaLista measures each
' source column and adds one fixed-layout line per column to ChList: the name padded or cut to 30
' characters, the width in parentheses right-aligned in 6 characters, a space, and an alignment
' code Izq, Cen or Der. Selecting a line loads its width and alignment into the editors, and
' editing them rewrites the line through CambiaPropiedades, guarded by RellenandoPropiedades.
' Imprimir parses the checked lines into the result arrays and closes with OK.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports MITEVEX


''' <summary>
''' The caller sets _PSettings and one source before showing the form. RellenaLista checks _LV
''' first, then _DT, and otherwise uses _DataGr, so with no source set the column count read fails,
''' the error is shown and the list stays empty. The result fields are filled only when the form
''' closes with DialogResult.OK.
''' </summary>
Public Class FImprimirDT

    ''' <summary>
    ''' The orientation radio buttons write Landscape straight into this object's
    ''' DefaultPageSettings, so the changes reach the object the caller passed in even when the
    ''' dialog is cancelled.
    ''' </summary>
    Public _PSettings As Printing.PrinterSettings
    ''' <summary>
    ''' Set by the toolbar handlers just before Imprimir runs: True for preview, False for direct
    ''' printing.
    ''' </summary>
    Public _VistaPrevia As Boolean ' Vista Previa
    Public _SoloSeleccion As Boolean

    ''' <summary>
    ''' Imprimir fills these result arrays from index 1 up to _NCampos; index 0 stays unused because
    ''' each array is dimensioned with _NCampos as its upper bound.
    ''' </summary>
    Public _Campos() As String   ' La desarrolla el programa de llamada
    Public _Longitudes() As Integer ' La desarrolla el programa de llamada
    ''' <summary>
    ''' 1 for Der and 0 for anything else, including Cen.
    ''' </summary>
    Public _Alineaciones() As Integer ' La desarrolla el programa de llamada
    ''' <summary>
    ''' The index of the chosen line in ChList, which equals the source column index because
    ''' RellenaLista adds exactly one line per column in source order.
    ''' </summary>
    Public _Columnas() As Integer ' Para saber que columna está seleccionada
    ''' <summary>
    ''' In DataTable mode RellenaLista replaces this with one format string per column, and the
    ''' TFormato editor changes the selected entry; an empty string means plain ToString.
    ''' </summary>
    Public _Formatos() As String ' La desarrolla el programa de llamada
    Public _NCampos As Integer ' La desarrolla el programa de llamada
    Public _DT As DataTable ' origen
    Public _LV As ListView ' origen
    Public _DataGr As DataGridView ' origen

    ''' <summary>
    ''' These default to True; Load copies them into the check boxes and Imprimir reads them back.
    ''' </summary>
    Public _ImprimirMarco As Boolean = True
    Public _ImprimirFechaImpresion As Boolean = True
    Public _ImprimirNumeroPagina As Boolean = True
    Public _ImprimirNombreCampos As Boolean = True

    Public _Titulo1 As String
    Public _Titulo2 As String
    Public _Titulo3 As String

    ''' <summary>
    ''' Copies the caller's settings into the controls, then builds the column list. The format
    ''' editor is shown only for a DataTable source, because only that mode fills _Formatos with one
    ''' entry per column.
    ''' </summary>
    Private Sub FImprimirDT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            TTitulo1.Text = _Titulo1
            TTitulo2.Text = _Titulo2
            TTitulo3.Text = _Titulo3

            ChMarco.Checked = _ImprimirMarco
            ChFecha.Checked = _ImprimirFechaImpresion
            ChPagina.Checked = _ImprimirNumeroPagina
            ChCampos.Checked = _ImprimirNombreCampos
            ChSoloSeleccion.Checked = _SoloSeleccion

            ColocaPrinterSetting()
            LFuente.Text = LFuente.Font.Name & "-" & LFuente.Font.Size
            If Not _DT Is Nothing Then
                TFormato.Visible = True
                LFormato.Visible = True
                GrLineas.Visible = False
            End If

            RellenaLista()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pass one finds, for each column, the longest displayed text over all rows, capped at 30
    ''' characters. Pass two scales those widths and adds one line per column with its header text
    ''' and alignment. If anything throws, the error is shown and False is returned, leaving the
    ''' list partly filled.
    ''' </summary>
    Private Function RellenaLista() As Boolean

        Try

            ' Longitudes máximas

            Dim Longitudes() As Integer = Nothing
            Dim NColumnas As Integer

            If Not _LV Is Nothing Then

                NColumnas = _LV.Columns.Count

                ' ReDim starts every maximum at 0, so a column with no rows or only empty text
                ' keeps width 0.
                ReDim Longitudes(NColumnas - 1)

                For Each FilaI As ListViewItem In _LV.Items
                    For IColumna = 0 To NColumnas - 1
                        Dim Dato As String = FilaI.SubItems(IColumna).Text
                        ' Capping at 30 keeps one long cell from dominating the width estimate.
                        Dim L As Integer = Math.Min(Dato.Length, 30)
                        If L > Longitudes(IColumna) Then Longitudes(IColumna) = L
                    Next
                Next

            ElseIf Not _DT Is Nothing Then

                NColumnas = _DT.Columns.Count

                ReDim _Formatos(NColumnas - 1)
                For i = 0 To NColumnas - 1
                    ' A format string is chosen for each column data type, so the width is
                    ' measured on the text as it will print.
                    _Formatos(i) = EVROLIN.Datos.__Tipos.__DimeFormato(_DT.Columns(i).DataType)
                Next i

                ReDim Longitudes(NColumnas - 1)

                For Each Fila As DataRow In _DT.Rows
                    For IColumna = 0 To NColumnas - 1
                        Dim Dato As String

                        ' Null cells are skipped and do not count toward the width.
                        If Not IsDBNull(Fila(IColumna)) Then
                            If _Formatos(IColumna) = "" Then
                                Dato = Fila(IColumna).ToString
                            Else
                                ' VB Format applies the column's format string, so the measured
                                ' length matches the formatted output.
                                Dato = Format(Fila(IColumna), _Formatos(IColumna))
                            End If

                                Dim L As Integer = Math.Min(Dato.Length, 30)
                            If L > Longitudes(IColumna) Then Longitudes(IColumna) = L
                        End If
                    Next
                Next

            Else
                NColumnas = _DataGr.Columns.Count

                ReDim Longitudes(NColumnas - 1)

                For Each Fila As DataGridViewRow In _DataGr.Rows
                    For IColumna = 0 To NColumnas - 1
                        Dim Dato As String
                        ' The text is read through the grid helper by column and row index rather
                        ' than from the raw cell value.
                        Dato = Form.Control.__DataGr.__DimeTexto(_DataGr, IColumna, Fila.Index)
                        Dim L As Integer = Math.Min(Dato.Length, 30)
                        If L > Longitudes(IColumna) Then Longitudes(IColumna) = L
                    Next
                Next
            End If

            ' Each column counts its width plus one separator character.
            Dim TamañoTotal As Integer = 0

            For IColumna = 0 To NColumnas - 1
                TamañoTotal += Longitudes(IColumna) + 1
            Next

            ' Narrow tables are widened. When the total is under 50, the scale is 90 / total,
            ' capped at 2. Example: widths 5, 8 and 10 give a total of 26, and 90/26 ≈ 3.46 is
            ' capped to 2; a total of 48 gives 1.875; a total of 50 or more keeps 1.
            Dim Proporcion As Double = 1

            If TamañoTotal < 50 Then
                Proporcion = 90 / TamañoTotal
            End If

            If Proporcion > 2 Then Proporcion = 2

                If Not _LV Is Nothing Then

                    For IColumna = 0 To NColumnas - 1
                    Dim Titulo As String = _LV.Columns(IColumna).Text
                    ' Assigning the Double to an Integer rounds it. Width 10 at scale 1.875 gives
                    ' 1.875 × 11 = 20.625, stored as 21.
                    Dim Longitud As Integer = Proporcion * (Longitudes(IColumna) + 1)
                    ColocaNuevaColumna(Titulo, Longitud, _LV.Columns(IColumna).TextAlign)
                    Next

                ElseIf Not _DT Is Nothing Then

                    For IColumna = 0 To NColumnas - 1
                        Dim Titulo As String = _DT.Columns(IColumna).ColumnName
                    ' DataTable columns scale the width alone and add the separator afterwards,
                    ' only when it is nonzero, so an all-null column stays at 0. Example: 10 at
                    ' scale 1.875 gives CInt(18.75) = 19, then 20.
                    Dim Longitud As Integer = CInt(Proporcion * Longitudes(IColumna))
                    If Longitud > 0 Then Longitud += 1
                    Dim H_Alig As HorizontalAlignment = HorizontalAlignment.Left

                    ' The numeric types Int32, Single, Double, Decimal and Byte are right-aligned.
                    ' String and every other type, such as Int64 or Date, keep Left.
                    If _DT.Columns(IColumna).DataType Is Type.GetType("System.String") Then

                    ElseIf _DT.Columns(IColumna).DataType Is Type.GetType("System.Int32") Then
                        H_Alig = HorizontalAlignment.Right
                    ElseIf _DT.Columns(IColumna).DataType Is Type.GetType("System.Single") Then
                        H_Alig = HorizontalAlignment.Right
                    ElseIf _DT.Columns(IColumna).DataType Is Type.GetType("System.Double") Then
                        H_Alig = HorizontalAlignment.Right
                    ElseIf _DT.Columns(IColumna).DataType Is Type.GetType("System.Decimal") Then
                        H_Alig = HorizontalAlignment.Right
                    ElseIf _DT.Columns(IColumna).DataType Is Type.GetType("System.Byte") Then
                        H_Alig = HorizontalAlignment.Right
                    End If
                    ColocaNuevaColumna(Titulo, Longitud, H_Alig)
                Next

            Else
                For IColumna = 0 To NColumnas - 1
                    Dim Titulo As String = _DataGr.Columns(IColumna).HeaderText
                    Dim Longitud As Integer = Proporcion * (Longitudes(IColumna) + 1)
                    Dim H_Alig As HorizontalAlignment
                    ' Only the horizontal part of the cell alignment is used; NotSet and any value
                    ' not listed fall back to Left.
                    Dim A_DataGr As DataGridViewContentAlignment = _DataGr.Columns(IColumna).DefaultCellStyle.Alignment
                    If A_DataGr = DataGridViewContentAlignment.BottomCenter _
                        OrElse A_DataGr = DataGridViewContentAlignment.MiddleCenter _
                        OrElse A_DataGr = DataGridViewContentAlignment.TopCenter Then
                        H_Alig = HorizontalAlignment.Center
                    ElseIf A_DataGr = DataGridViewContentAlignment.BottomLeft _
                        OrElse A_DataGr = DataGridViewContentAlignment.MiddleLeft _
                        OrElse A_DataGr = DataGridViewContentAlignment.TopLeft Then
                        H_Alig = HorizontalAlignment.Left
                    ElseIf A_DataGr = DataGridViewContentAlignment.BottomRight _
                        OrElse A_DataGr = DataGridViewContentAlignment.MiddleRight _
                        OrElse A_DataGr = DataGridViewContentAlignment.TopRight Then
                        H_Alig = HorizontalAlignment.Right
                    Else
                        H_Alig = HorizontalAlignment.Left
                    End If
                    ColocaNuevaColumna(Titulo, Longitud, H_Alig)
                Next

            End If


            ' Pre-checks the first five columns, or all of them when there are fewer.
            For i = 0 To 4
                    If ChList.Items.Count - 1 >= i Then ChList.SetItemChecked(i, True)
                Next

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    
    ''' <summary>
    ''' Widens a column to fit its header when the header is less than 30% longer than the width. A
    ''' header of 11 characters with width 10 gives 11 &lt; 13, so the width becomes 12; a
    ''' 20-character header keeps width 10.
    ''' </summary>
    Private Function ColocaNuevaColumna(ByVal Cabecera As String, ByVal Longitud As Integer, _
                ByVal Alineacion As System.Windows.Forms.HorizontalAlignment) As Boolean
        Try
            If Cabecera.Length > Longitud Then
                If Cabecera.Length < 1.3 * Longitud Then
                    Longitud = Cabecera.Length + 1
                End If
            End If
            ' The width is passed as text, so DimeLineaLista can also take raw editor input from
            ' CambiaPropiedades.
            Dim LineaL As String = DimeLineaLista(Cabecera, Longitud.ToString, Alineacion)
            ChList.Items.Add(LineaL)

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BImpresora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BImpresora.Click
        Try
            ' After the printer dialog, the labels and radio buttons are refreshed from the
            ' settings, which may have changed.
            Impresora.Mostrar(_PSettings)
            ColocaPrinterSetting()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the printer name and orientation into the controls. Checking a radio button fires
    ''' its CheckedChanged handler, which writes Landscape back to _PSettings.
    ''' </summary>
    Private Function ColocaPrinterSetting() As Boolean
        Try
            LImpresora.Text = _PSettings.PrinterName
            If _PSettings.DefaultPageSettings.Landscape Then
                RBHorizontal.Checked = True
            Else
                RBVertical.Checked = True
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Collects the dialog state into the public fields and closes with OK. Each checked line is
    ''' parsed by fixed positions, so this relies on the layout built by DimeLineaLista. With
    ''' nothing checked it shows a message in English or Spanish and returns False, leaving the form
    ''' open.
    ''' </summary>
    Private Function Imprimir() As Boolean
        Try
            _SoloSeleccion = ChSoloSeleccion.Checked
            _NCampos = ChList.CheckedIndices.Count
            ' An upper bound of _NCampos gives _NCampos + 1 slots; entries are written from index
            ' 1, so slot 0 stays empty.
            ReDim _Campos(_NCampos)
            ReDim _Longitudes(_NCampos)
            ReDim _Alineaciones(_NCampos)
            ReDim _Columnas(_NCampos)

            _ImprimirMarco = ChMarco.Checked
            _ImprimirFechaImpresion = ChFecha.Checked
            _ImprimirNumeroPagina = ChPagina.Checked
            _ImprimirNombreCampos = ChCampos.Checked

            _Titulo1 = TTitulo1.Text
            _Titulo2 = TTitulo2.Text
            _Titulo3 = TTitulo3.Text

            If ChList.CheckedIndices.Count = 0 Then
                ' The message is in English when the application culture name contains "EN", as in
                ' en-US, and in Spanish otherwise.
                If InStr(My.Application.Culture.ToString.ToUpper, "EN") > 0 Then
                    MsgBox("Select the columns to print")
                Else
                    MsgBox("Debe indicar los campos a imprimir")
                End If
                Return False
            End If

            Dim I As Integer

            ' CheckedIndices come in list order, so the fields come out in source column order.
            For Each Columna As Integer In ChList.CheckedIndices()
                Dim Campo As String = ChList.Items(Columna).ToString

                I += 1

                Dim Nombre As String

                ' Preparamos los datos

                Nombre = Campo
                ' The first 30 characters are the padded name.
                Nombre = Trim(Nombre.Substring(0, 30))

                ' Longitud y Alineación

                Campo = Campo.Substring(30)

                Dim Alin As String

                ' Trace for "Cliente" with width 12 and right alignment: after the name is dropped
                ' the rest is "  (12) Der". The last three characters give "Der", trimming the
                ' remainder gives "(12)", and stripping its first and last characters leaves "12".
                Alin = Campo.Substring(Campo.Length - 3)

                Dim Alineacion As Integer

                ' Only Der maps to 1; Izq and Cen both map to 0.
                If Alin = "Der" Then
                    Alineacion = 1
                Else
                    Alineacion = 0
                End If
                Campo = Trim(Campo.Substring(0, Campo.Length - 3))
                Campo = Campo.Substring(1)
                Campo = Campo.Substring(0, Campo.Length - 1)

                Dim Longitud As Integer = CInt(Campo)

                ' Los guardamos

                _Campos(I) = Nombre
                _Longitudes(I) = Longitud
                _Alineaciones(I) = Alineacion
                _Columnas(I) = Columna

            Next

            ' When the form is shown with ShowDialog, setting DialogResult closes it, and the
            ' caller then reads the fields.
            DialogResult = DialogResult.OK

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' For direct printing, the preview flag is cleared before the options are collected.
    ''' </summary>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Imprimir.Click
        _VistaPrevia = False
        Imprimir()
    End Sub


    ''' <summary>
    ''' The chosen font is kept on LFuente itself, and its label shows the font name and size.
    ''' </summary>
    Private Sub BFuente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFuente.Click
        Try
            Dim F As New FontDialog

            If F.ShowDialog = DialogResult.OK Then
                LFuente.Font = F.Font
                LFuente.Text = F.Font.Name & "-" & F.Font.Size
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTodo.Click
        Try
            For i = 0 To ChList.Items.Count - 1
                ChList.SetItemChecked(i, True)
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BAnular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAnular.Click
        Try
            For i = 0 To ChList.Items.Count - 1
                ChList.SetItemChecked(i, False)
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' True while ChList_SelectedIndexChanged writes into the editors, so their change events do
    ''' not call CambiaPropiedades and rewrite the line with half-loaded values.
    ''' </summary>
    Private RellenandoPropiedades As Boolean

    ''' <summary>
    ''' Loads the selected line into the editors and stores its index as text in LCampo for the
    ''' later edit handlers.
    ''' </summary>
    Private Sub ChList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChList.SelectedIndexChanged
        Try

            If ChList.SelectedIndex < 0 Then Exit Sub
            ' Indicamos que estamos rellenando para que no cambie nada por el Textbox
            RellenandoPropiedades = True

            Dim NCampo As Integer = ChList.SelectedIndex
            LCampo.Text = NCampo
            ' Preparamos los datos
            Dim Campo As String
            Dim Longitud As String
            Dim Sizquierda As String
            Campo = ChList.SelectedItem.ToString
            ' Skips the 30-character name and one more character. Trace for width 12: the rest is
            ' " (12) Der".
            Campo = Campo.Substring(31)

            ' Holds the alignment code, the last three characters.
            Longitud = Campo.Substring(Campo.Length - 3, 3)
            ' Dropping ") Der", five characters, leaves " (12".
            Campo = Campo.Substring(0, Campo.Length - 5)

            ' Strips the leading spaces and the opening parenthesis, leaving "12".
            While True
                Dim S As String = Campo.Substring(0, 1)
                If S = " " OrElse S = "(" Then
                    Campo = Campo.Substring(1)
                Else
                    Exit While
                End If
            End While

            TLongitud.Text = Campo
            Sizquierda = Longitud
            ' Cen checks neither radio button, so they keep their previous state.
            If Sizquierda = "Der" Then
                RaDerecha.Checked = True
            ElseIf Sizquierda = "Izq" Then
                RaIzquierda.Checked = True
            End If
            ' The format editor is updated only in DataTable mode, where _Formatos has one entry
            ' per column.
            If Not _Formatos Is Nothing And TFormato.Visible Then TFormato.Text = _Formatos(NCampo)
            RellenandoPropiedades = False
        Catch ex As Exception
            Util.MostrarError(ex, "")
            RellenandoPropiedades = False
        End Try
    End Sub

    ''' <summary>
    ''' Typing a width rewrites the selected line at once, unless the line is being loaded.
    ''' </summary>
    Private Sub TLongitud_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TLongitud.TextChanged
        Try
            If Not RellenandoPropiedades Then CambiaPropiedades()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a 40-character list line when the width has up to four digits: the name padded or cut
    ''' to 30, the width as "(n)" right-aligned in 6, a space, then Izq, Cen or Der. Example:
    ''' "Cliente", "12" and Right give "Cliente" plus 23 spaces, then "  (12)", then " Der".
    ''' </summary>
    Private Function DimeLineaLista(ByVal Nombre As String, ByVal Longitud As String, _
        ByVal Alineacion As System.Windows.Forms.HorizontalAlignment) As String
        Try
            If Len(Nombre) > 30 Then Nombre = Nombre.Substring(0, 30) Else Nombre = Nombre.PadRight(30)
            Longitud = "(" + Longitud + ")"
            Longitud = Longitud.PadLeft(6)

            Dim A As String = ""
            Select Case Alineacion
                Case Is = HorizontalAlignment.Left
                    A = "Izq"
                Case Is = HorizontalAlignment.Center
                    A = "Cen"
                Case Is = HorizontalAlignment.Right
                    A = "Der"
            End Select

            Return Nombre + Longitud + " " + A
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the selected line from the editors. It returns False without changing the line when
    ''' no field is loaded or the width is not numeric. The alignment becomes only Der or Izq, so
    ''' editing a Cen line turns it into Izq.
    ''' </summary>
    Private Function CambiaPropiedades() As Boolean
        Try

            If RellenandoPropiedades Then Return True

            ' LCampo is empty before the first selection.
            If LCampo.Text = "" Or LCampo.Text = "-1" Then Return False

            Dim Linea As String
            Dim Longitud As String
            Dim Alineacion As HorizontalAlignment

            ' The name comes from ChList.SelectedItem, while NCampo from LCampo picks the line to
            ' replace; both refer to the same line because a selection sets LCampo.
            Dim NCampo As Integer = CInt(LCampo.Text)
            Dim Nombre As String = ChList.SelectedItem.ToString
            Nombre = Nombre.Substring(0, 30)

            Longitud = TLongitud.Text
            If IsNumeric(Longitud) Then
            Else
                Return False
            End If

            If RaDerecha.Checked Then

                Alineacion = HorizontalAlignment.Right
            Else
                Alineacion = HorizontalAlignment.Left
            End If
            Linea = DimeLineaLista(Nombre, Longitud, Alineacion)
            ChList.Items(NCampo) = Linea
            ' In DataTable mode this also saves the format text for the column.
            If TFormato.Visible Then _Formatos(NCampo) = TFormato.Text

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Selects the existing text so that typing replaces the whole width.
    ''' </summary>
    Private Sub TLongitud_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TLongitud.GotFocus
        Try
            TLongitud.SelectAll()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fires on both check and uncheck of this button. The rewrite reads only RaDerecha, so either
    ''' event produces the same line.
    ''' </summary>
    Private Sub RaDerecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaDerecha.CheckedChanged
        Try
            If Not RellenandoPropiedades Then CambiaPropiedades()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub RaIzquierda_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaIzquierda.CheckedChanged
        Try
            If Not RellenandoPropiedades Then CambiaPropiedades()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes portrait orientation into the shared settings whenever this button's checked state
    ''' changes.
    ''' </summary>
    Private Sub RBVertical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBVertical.CheckedChanged
        _PSettings.DefaultPageSettings.Landscape = False
    End Sub

    ''' <summary>
    ''' Writes landscape orientation into the shared settings whenever this button's checked state
    ''' changes.
    ''' </summary>
    Private Sub RBHorizontal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBHorizontal.CheckedChanged
        _PSettings.DefaultPageSettings.Landscape = True
    End Sub

    ''' <summary>
    ''' After page setup, the orientation and printer name are refreshed from the settings.
    ''' </summary>
    Private Sub BPropPagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPropPagina.Click
        Try
            Impresora.PrepararPagina(_PSettings)
            ColocaPrinterSetting()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Works the same as printing, except that _VistaPrevia is set to True.
    ''' </summary>
    Private Sub BVistaPrevia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_VistaPrevia.Click
        _VistaPrevia = True
        Imprimir()

    End Sub

    ''' <summary>
    ''' Stores the format for the field index held in LCampo. It does nothing while a line is
    ''' loading and before any selection.
    ''' </summary>
    Private Sub TFormato_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFormato.TextChanged
        Try
            If Not RellenandoPropiedades Then
                If IsNumeric(LCampo.Text) Then
                    Dim N As Integer = A_Integer(LCampo.Text)
                    _Formatos(N) = TFormato.Text
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Closes with Cancel; any changes already written to _PSettings stay in place.
    ''' </summary>
    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
