Imports System.Windows.Forms

Public Class FListaLv

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        Call MITEVEX.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    ''' <summary>
    ''' Elimina todos los elementos de la lista
    ''' Devuelve un valor true o false indicando si la operación tuvo éxito o no
    ''' </summary>
    Public Function VaciarLista(Optional QuitarEncabezamientos As Boolean = False) As Boolean

        Try
            LV.Items.Clear()
            ' Headers are kept unless asked for, so the list can be refilled under the same
            ' columns.
            If QuitarEncabezamientos Then LV.Columns.Clear()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Hacer visible el formulario con titulo Titulo
    ''' Devuelve un valor true o false indicando si la operación tuvo éxito
    ''' </summary>
    Public Function Mostrar(Titulo As String) As Boolean
        Try
            Me.Text = Titulo
            ' Blocks until the window closes; True is returned whatever the dialog result.
            MyClass.ShowDialog()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Añade una línea nueva en la lista. La columna 0 lleva Linea, las restantes columnas llevan el subitem correspondiente si existe
    ''' Las diferentes columnas de Linea se separan por un tabulador (Chr(vbKeyTab))
    ''' El tag de la línea se coloca en el primer item
    ''' Devuelve un valor true o false indicando si la operación tuvo éxito
    ''' </summary>
    Public Function NuevaLinea(Linea As String, Optional Tag As String = "") As Boolean
        Try
            Dim I As ListViewItem
            I = MyClass.LV.Items.Add(EVROLIN.Datos.VCad(Linea, vbTab))
            ' An empty Tag leaves the item's Tag as Nothing rather than an empty string.
            If Tag <> "" Then
                I.Tag = Tag
            End If

            ' Column 0 holds the item text, so subitems start at index 1; a new item's SubItems
            ' already contains that item text at index 0, so it reaches the insert branch.
            For Col As Integer = 1 To MyClass.LV.Columns.Count - 1
                If I.SubItems.Count > Col Then
                    I.SubItems.Item(Col).Text = EVROLIN.Datos.VCad(Linea, vbTab)
                Else
                    I.SubItems.Insert(Col, New ListViewItem.ListViewSubItem(Nothing, EVROLIN.Datos.VCad(Linea, vbTab)))
                End If
                ' Once Linea is empty the loop stops, leaving the remaining columns without a
                ' subitem.
                If Linea = "" Then Exit For
            Next

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Crea un encabezamiento con los aceptados en la definición de columnas del control ListView
    ''' Devuelve un valor true o false indicando si la operación tuvo éxito
    ''' </summary>
    Public Function NuevoEncabezamiento(Nombre As String, Ancho As Integer, Alineacion As HorizontalAlignment, CaracteresImpresion As Integer) As Boolean
        Try
            Me.LV.Columns.Add(Nombre, Ancho, Alineacion)
            ' The print width is kept as text in the Tag of the column just added, which is always
            ' the last one.
            Me.LV.Columns(Me.LV.Columns.Count - 1).Tag = CStr(CaracteresImpresion)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
        End Function

    Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        Try
            ' The window title is used as the print heading.
            Call MITEVEX.Form.Control.LV.Imprimir(LV, Text, "", "", Nothing)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub FListaLv_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            MITEVEX.Form.Posicion.Guardar(Me, My.Application.Info.ProductName, True, Nothing, Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FListaLv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The form stays hidden while its saved position is applied.
            Visible = False
            MITEVEX.Form.Posicion.Recuperar(Me, My.Application.Info.ProductName, True)
            Visible = True
        Catch ex As Exception
        End Try
    End Sub

End Class
