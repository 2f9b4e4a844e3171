''' <summary>
''' Lists the link records of the z_LK object's links detail table in a ListView and lets the user
''' add, edit, delete, copy and open them. RellenaLv builds the SELECT with the sort held in _Orden
''' and fills the list; it runs on load, after the group screen, after the edit dialog closes and
''' after a delete that reports success. Column clicks only change _Orden, so the new order shows
''' when the list is next refilled, for example by the list button. z_LK must be assigned before the
''' form loads, since every query and database call goes through it.
''' </summary>
Friend Class FLinksLista
    ''' <summary>
    ''' Supplies the table name, the database object and the group screen; it must be set by the
    ''' caller before the form is shown.
    ''' </summary>
    Public z_LK As __Links
    ''' <summary>
    ''' Empty until the first fill, which sets the default "Orden,Grupo,Nombre"; later fills keep
    ''' whatever a column click stored.
    ''' </summary>
    Private _Orden As String = ""

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_Grupos_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_Grupos.Click
        ' Groups may change in that screen, so the list is refilled afterwards.
        z_LK.PantallaGrupos()
        RellenaLv()
    End Sub

    Private Sub FConfiguracionGeneralLinks_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Load
        Try
            RellenaLv()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Lista_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_Lista.Click
        RellenaLv()
    End Sub

    Private Function RellenaLv() As Boolean
        Try
            Dim Sql As String
            ' Five entries, indices 0 to 4, one per selected field in the order Id, Grupo, Nombre,
            ' Link, Orden.
            Dim Columnas(4) As Form.Control.LV.PropiedadesColumnas

            Sql = "SELECT Id,Grupo,Nombre,Link,Orden"
            Sql = Sql & " FROM " & z_LK.TablaLinksDetalleIncluyendoBBDD

            If _Orden = "" Then _Orden = "Orden,Grupo,Nombre"

            Sql = Sql & " ORDER BY " & _Orden

            Columnas(0).Columna = 0
            Columnas(0).Ancho = 60

            Columnas(1).Columna = 1
            Columnas(1).Ancho = 120

            Columnas(2).Columna = 2
            Columnas(2).Ancho = 120

            Columnas(3).Columna = 3
            Columnas(3).Ancho = 400

            Columnas(4).Columna = 4
            Columnas(4).Ancho = 50

            z_LK.Db.LV_Rellenar(LV, Sql, Nothing, Columnas, False, 0, True, False)
            ' True only when the query and fill raise no exception; errors are shown and False is
            ' returned.
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Last clicked column and whether its order is reversed; both start at 0 and False.
    ''' </summary>
    Private _columnaAnterior As Integer
    Private _ordenInvertirColumna As Boolean
    ''' <summary>
    ''' Example: clicking Nombre gives "Nombre,Orden", clicking it again gives "Nombre DESC,Orden
    ''' DESC", and then clicking Grupo resets to ascending "Grupo,Orden,Nombre".
    ''' </summary>
    Private Sub LV_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV.ColumnClick
        Try
            ' Because _columnaAnterior starts at 0, the very first click on the Id column counts
            ' as a repeat and yields "Id DESC".
            If _columnaAnterior = e.Column Then
                _ordenInvertirColumna = Not _ordenInvertirColumna
            Else
                _ordenInvertirColumna = False
            End If
            _columnaAnterior = e.Column

            If Me.LV.Columns.Count > 0 Then
                Select Case e.Column
                    Case 0 'Id
                        If _ordenInvertirColumna Then
                            _Orden = "Id DESC"
                        Else
                            _Orden = "Id"
                        End If
                    Case 1 'Grupo
                        If _ordenInvertirColumna Then
                            _Orden = "Grupo DESC,Orden DESC, Nombre DESC"
                        Else
                            _Orden = "Grupo,Orden,Nombre"
                        End If
                    Case 2 'Nombre
                        If _ordenInvertirColumna Then
                            _Orden = "Nombre DESC,Orden DESC"
                        Else
                            _Orden = "Nombre,Orden"
                        End If
                    Case 3 'Enlace
                        If _ordenInvertirColumna Then
                            _Orden = "Link DESC,Orden DESC"
                        Else
                            _Orden = "Link,Orden"
                        End If
                    Case 4 'Orden
                        If _ordenInvertirColumna Then
                            _Orden = "Orden DESC, Grupo DESC, Nombre DESC"
                        Else
                            _Orden = "Orden,Grupo,Nombre"
                        End If
                End Select
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_Copiar.Click
        MITEVEX.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    Private Sub TSB_AbrirPagina_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_AbrirPagina.Click
        Try
            If LV.SelectedItems.Count <> 0 Then
                Dim Link As String

                ' Uses only the first selected row; subitem 3 is the Link field, since columns
                ' follow the SELECT order.
                Link = LV.SelectedItems(0).SubItems(3).Text
                If Link <> "" Then
                    MITEVEX.Sistema.EjecutarArchivo(Link, "", "", ProcessWindowStyle.Normal, "open", 0)
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Nuevo_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_Nuevo.Click
        Try
            Dim F As New FLinksEditar
            ' Id 0 is passed for a new entry, whereas editing passes the selected row's Id.
            F.z_Id = 0
            F.z_Link = z_LK
            F.ShowDialog()

            RellenaLv()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Editar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_Editar.Click
        Try
            Dim Id As String

            ' An empty result means no usable selection, and nothing is opened.
            Id = Form.Control.LV.SeleccionId(LV, True)

            If Id <> "" Then
                Dim F As New FLinksEditar
                F.z_Id = CInt(Id)
                F.z_Link = z_LK
                F.ShowDialog()

                RellenaLv()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Borrar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSB_Borrar.Click
        Try
            Dim SQL, Id As String

            Id = Form.Control.LV.SeleccionId(LV, True)

            If Id <> "" Then
                SQL = "DELETE FROM " & z_LK.TablaLinksDetalleIncluyendoBBDD
                ' The Id is converted to an integer before being joined into the statement; a
                ' non-numeric value throws and is reported by the catch.
                SQL = SQL & " WHERE Id=" & CInt(Id).ToString

                ' A nonzero result is taken as a deleted row; zero shows a message and leaves the
                ' list as it was.
                If z_LK.Db.EjecutarSql(SQL, False) <> 0 Then
                    RellenaLv()
                Else
                    MsgBox("Error borrando registro")
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
