Imports System.Drawing.Printing

Public Class FListaLv
    'Genérico para listados listview
    'IMPORTANTE: en la propiedad Tag de cada columna del listview se introduce el número de caracteres que admite al ser impreso 

    Public z_FArmadoSoportes As FArmadoSoportes

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BCopiar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCopiar.Click
        MITEVEX.Form.Control.LV.Copiar(Me.LV, True, False)
    End Sub

    ''' <summary> Vacia todas las líneas de la ListView</summary>
    ''' <param name="QuitarEncabezamientos">Indica si, además de todas las líneas, quita todos los encabezamientos de columna</param>
    Function VaciarLista(Optional ByVal QuitarEncabezamientos As Boolean = False) As Boolean
        Try
            LV.Items.Clear()
            If QuitarEncabezamientos Then LV.Columns.Clear()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub FListaLv_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' ShowDialog hides the form on close rather than disposing it. Clearing rows and headers
        ' lets the same instance be refilled with new columns.
        Call VaciarLista(True)
    End Sub

    ''' <summary>
    ''' Muestra la lista
    ''' </summary>
    ''' <param name="Titulo">Título del formulario lista</param>
    ''' <returns>Boolean</returns>
    Function Mostrar(ByVal Titulo As String) As Boolean
        Try
            Me.Text = Titulo
            ' Blocks until the dialog closes and returns True however it was closed.
            Me.ShowDialog()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Añade una línea separando los uniendo las posiciones de una variable separadura por \t y pasándoselas a cada columna
    ''' </summary>
    ''' <param name="Linea">Uniendo las posiciones de una variable separadura por \t. Y del tamaño de las variables a pasar a las columnas de la ListView (Linea = "Col1\tCol2..."</param>
    ''' <returns>Boolean</returns>
    Public Function NuevaLinea(ByVal Linea As String, Optional Tag As String = "") As Boolean
        Try
            ' The same VCad call repeats once per column, so each call must stay in column order;
            ' column 0 takes the first result.
            Dim I As ListViewItem = LV.Items.Add(EVROLIN.Datos.VCad(Linea, vbTab))
            If Tag <> "" Then I.Tag = Tag
            For a = 1 To LV.Columns.Count - 1
                ' A new item holds only its own text, so missing subitems are inserted. Printing
                ' reads SubItems(j) for every column.
                If I.SubItems.Count > a Then
                    I.SubItems.Item(a).Text = EVROLIN.Datos.VCad(Linea, vbTab)
                Else
                    'Puede que la línea tenga menos columnas que el listview
                    I.SubItems.Insert(a, New ListViewItem.ListViewSubItem(Nothing, EVROLIN.Datos.VCad(Linea, vbTab)))
                End If
                ' Once Linea is empty, the remaining columns get empty subitems.
                If Linea = "" Then
                    For b = a + 1 To LV.Columns.Count - 1
                        I.SubItems.Add("")
                    Next b
                    Exit For
                End If
            Next a
            ' On an exception every Function here skips its Return and gives back False, the
            ' Boolean default.
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Crea una nueva columna encabezamiento de la ListView
    ''' </summary>
    ''' <param name="Nombre">Nomnbre del encabezamiento. El texto a mostrar. Se hace así para evitar confusiones</param>
    ''' <param name="Ancho">Ancho de la columna</param>
    ''' <param name="Alineacion">Alineación del campo de la columna. Justificada, centrada, derecha...</param>
    ''' <param name="CaracteresImpresion">Número de caracteres máximo que puede tener cada columna a imprimirlo</param>
    ''' <returns>Boolean</returns>
    Public Function NuevoEncabezamiento(ByVal Nombre As String, ByVal Ancho As Integer, ByVal Alineacion As HorizontalAlignment, ByVal CaracteresImpresion As Integer) As Boolean
        Try
            LV.Columns.Add(Nombre, Ancho, Alineacion)
            ' Printing reads this Tag as the column's print width. Every column must be created
            ' here, or Tag is Nothing and printing fails.
            LV.Columns(LV.Columns.Count - 1).Tag = CStr(CaracteresImpresion)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BImprimir.Click
        Try
            'Hay que sacar la impresora donde tengo que imprimir
            Dim PS As New PrinterSettings
            MITEVEX.Impresora.Mostrar(PS)
            'Empiezo a imprimir
            Cursor.Current = Cursors.WaitCursor
            Dim Documento As SelraTra.ClassSelraTra = New SelraTra.ClassSelraTra
            Documento.IniciarEditor()
            Documento.AgregarLinea("", Nothing)
            Documento.AgregarLinea("        " & Me.Text, Nothing)
            Documento.AgregarLinea("", Nothing)
            'Pintamos las cabeceras
            Dim Linea$ = ""
            Dim X%, j%, Max%
            Dim H As HorizontalAlignment
            For X = 0 To LV.Columns.Count - 1
                Max = TallaVik.Extensiones.A_Integer(LV.Columns(X).Tag.ToString(), False)
                H = LV.Columns(X).TextAlign
                ' Left-aligned columns pass False to STR_PonEspacios; centre and right both pass
                ' True.
                If H = HorizontalAlignment.Left Then
                    Linea = Linea & TallaVik.Extensiones.STR_PonEspacios(LV.Columns(X).Text, Max, False, False)
                Else
                    Linea = Linea & TallaVik.Extensiones.STR_PonEspacios(LV.Columns(X).Text, Max, True, False)
                End If
                ' Right-aligned columns get one extra space so the next column does not touch
                ' them. Rows add the same space, so both stay aligned.
                If H = HorizontalAlignment.Right Then Linea = Linea & " "
            Next X
            ' The rule takes its length from the finished header, so it always spans the header
            ' exactly.
            Documento.AgregarLinea(Space(8) & New String("—"c, Len(Linea)), Nothing)
            ' The 8-space indent must match the data rows so columns line up under the header.
            Documento.AgregarLinea(Space(8) & Linea, Nothing)
            Documento.AgregarLinea(Space(8) & New String("—"c, Len(Linea)), Nothing)
            Documento.AgregarLinea("", Nothing)
            'Pintamos las líneas de la lista
            Dim Valor$
            For X = 0 To LV.Items.Count - 1
                Linea = ""
                For j = 0 To LV.Columns.Count - 1
                    Max = TallaVik.Extensiones.A_Integer(LV.Columns(j).Tag.ToString(), False)
                    H = LV.Columns(j).TextAlign
                    If j > 0 Then
                        Valor = LV.Items(X).SubItems(j).Text
                    Else
                        Valor = LV.Items(X).Text
                    End If
                    If H = HorizontalAlignment.Left Then
                        Linea = Linea & TallaVik.Extensiones.STR_PonEspacios(Valor, Max, False, False)
                    Else
                        Linea = Linea & TallaVik.Extensiones.STR_PonEspacios(Valor, Max, True, False)
                    End If
                    If H = HorizontalAlignment.Right Then Linea = Linea & " "
                Next j
                Documento.AgregarLinea(Space(8) & Linea, Nothing)
            Next X
            'Decimos al editor que ha acabado de agregar las líneas
            Cursor.Current = Cursors.Default
            Documento.MostrarEditor("")
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FListaLv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' z_FArmadoSoportes must be set before Mostrar, because visibility is decided only on
            ' Load.
            If z_FArmadoSoportes Is Nothing Then
                BDiagramaNM.Visible = False
            Else
                BDiagramaNM.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BDiagramaNM_Click(sender As Object, e As EventArgs) Handles BDiagramaNM.Click
        Try
            ' With HoverSelection on, the selected row can be the one under the pointer.
            If LV.SelectedItems.Count > 0 Then
                Dim T$ = LV.SelectedItems(0).Text
                If T <> "" Then
                    ' The first column's text is split on "-". Only a numeric result is taken as
                    ' the support number; anything else does nothing.
                    T = EVROLIN.Datos.VCad(T, "-").Trim
                    If IsNumeric(T) Then
                        Dim N As Integer = CInt(T)
                        z_FArmadoSoportes.DiagramaNM(N)
                    End If
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
