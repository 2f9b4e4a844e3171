' Stores and presents a two-level catalogue of links: groups, and the named links inside each
' group, kept in two tables reached through one __DB connection. Table names default to
' G_LinksGrupos and G_LinksDetalle and are qualified with the database name and owner. When those
' are empty, ComprobarEstructura fills them in from the connection, which changes the names every
' later query uses. Group rows carry an Orden column: RellenaLista renumbers it 1..N and the
' up/down methods swap neighbours. Renames and deletes first detach a group's link rows so the
' foreign key from ComprobarRestricciones does not block them; menu entries carry their target,
' and click handlers pass it to Ejecutar.
Imports DevExpress.XtraBars
Imports TallaVik

<Serializable()> Public Class __Links

    ''' <summary>
    ''' Database prefix for both tables; when empty the table names are used unqualified.
    ''' </summary>
    Public Property BBDD_Nombre As String
    ''' <summary>
    ''' Owner (schema) part of the qualified name; ComprobarEstructura sets it to "dbo" on SQL
    ''' Server when empty.
    ''' </summary>
    Public Property BBDD_Propietario As String
    ''' <summary>
    ''' Set only by the constructor; every query goes through it, so a Nothing connection fails at
    ''' the first database call.
    ''' </summary>
    Private _Db As __DB

    Private _TablaLinksDetalle As String = ""
    Public Property TablaLinksDetalle As String
        Get
            ' In VB a Nothing value also compares equal to "", so assigning Nothing or "" brings
            ' back the default name on the next read.
            If _TablaLinksDetalle = "" Then
                _TablaLinksDetalle = "G_LinksDetalle"
            End If

            Return _TablaLinksDetalle
        End Get
        Set(ByVal value As String)
            _TablaLinksDetalle = value
        End Set
    End Property

    Private _TablaLinksGrupos As String = ""
    Public Property TablaLinksGrupos As String
        Get
            ' Same lazy default as TablaLinksDetalle: an empty or Nothing value reads back as
            ' G_LinksGrupos.
            If _TablaLinksGrupos = "" Then
                _TablaLinksGrupos = "G_LinksGrupos"
            End If

            Return _TablaLinksGrupos
        End Get
        Set(ByVal value As String)
            _TablaLinksGrupos = value
        End Set
    End Property


    Public ReadOnly Property TablaLinksGruposIncluyendoBBDD As String
        Get
            ' Reads _Db.TipoConexion when a database name is set and the owner is empty, so _Db
            ' must exist by then. Example: "X" with owner "dbo" gives "X.dbo.G_LinksGrupos".
            If BBDD_Nombre = "" Then
                Return TablaLinksGrupos
            Else
                ' Sin propietario, X..Tabla sólo vale en SQL Server; los demás motores quieren X.Tabla
                Return BBDD_Nombre & "." & If(BBDD_Propietario = "" AndAlso _Db.TipoConexion <> __DB.TiposConexion.SQL, "", BBDD_Propietario & ".") & TablaLinksGrupos
            End If
        End Get
    End Property


    Public ReadOnly Property TablaLinksDetalleIncluyendoBBDD As String
        Get
            ' Mirrors TablaLinksGruposIncluyendoBBDD for the detail table, with the same need for
            ' _Db.
            If BBDD_Nombre = "" Then
                Return TablaLinksDetalle
            Else
                ' Sin propietario, X..Tabla sólo vale en SQL Server; los demás motores quieren X.Tabla
                Return BBDD_Nombre & "." & If(BBDD_Propietario = "" AndAlso _Db.TipoConexion <> __DB.TiposConexion.SQL, "", BBDD_Propietario & ".") & TablaLinksDetalle
            End If
        End Get
    End Property

    Public ReadOnly Property Db As __DB
        Get
            Return _Db
        End Get
    End Property

    Public Sub New(ByVal db_ As __DB)
        _Db = db_
    End Sub

    ''' <summary>
    ''' Only this query checks for a missing connection; the other methods use _Db directly.
    ''' </summary>
    Public Function DtGrupos() As DataTable
        If _Db Is Nothing Then Throw New Exception("No se ha definido la conexión a la base de datos de los Links")
        Dim SqlGrupos As String = "SELECT Grupo FROM " & TablaLinksGruposIncluyendoBBDD & " ORDER BY Orden,Grupo"
        Return _Db.DataTable(SqlGrupos)
    End Function

    ''' <summary>
    ''' Lists one group's links as (Nombre, Link) in column order, which the menu builders read by
    ''' index 0 and 1.
    ''' </summary>
    Public Function DtLinks(ByVal Grupo As String) As DataTable
        Dim SqlGrupos As String = _
            "SELECT Nombre,Link FROM " & TablaLinksDetalleIncluyendoBBDD & " WHERE Grupo=" & _Db.SQL.PonComillas(Grupo) & " ORDER BY Orden,Nombre"
        Return _Db.DataTable(SqlGrupos)
    End Function

    ''' <summary>
    ''' Moves the group at position indice one place up by swapping Orden values, with -99 as a
    ''' temporary slot. Example indice=3: row 3 becomes -99, row 2 becomes 3, then -99 becomes 2.
    ''' Depends on Orden being unique and consecutive, as RellenaLista leaves it.
    ''' </summary>
    Public Function GrupoSubirOrden(ByVal indice As Integer) As Boolean
        Try
            Dim sql As String = "UPDATE " & TablaLinksGruposIncluyendoBBDD & " SET Orden=-99 WHERE ORDEN=" & indice.ToString
            Dim rdo As Integer = _Db.EjecutarSql(sql)
            sql = "UPDATE " & TablaLinksGruposIncluyendoBBDD & " SET Orden=" & indice.ToString & " WHERE ORDEN=" & (indice - 1).ToString
            rdo = _Db.EjecutarSql(sql)
            sql = "UPDATE " & TablaLinksGruposIncluyendoBBDD & " SET Orden=" & (indice - 1).ToString & " WHERE ORDEN=-99"
            rdo = _Db.EjecutarSql(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With no name given, asks the user; cancelling or entering only spaces returns False. New
    ''' groups get Orden 999, so they sort last until RellenaLista renumbers them.
    ''' </summary>
    Public Function GrupoNuevo(Optional ByVal nombre As String = "") As Boolean
        If nombre = "" Then
            If Not Util.StrInputBox("Nombre del grupo", nombre) Then Return False
            nombre = nombre.Trim
            If nombre = "" Then
                MsgBox("Grupo incorrecto")
                Return False
            End If
        End If

        Dim sql As String = "INSERT INTO " & TablaLinksGruposIncluyendoBBDD & " (Grupo,Orden) VALUES (" & nombre.SQL_EntreComillas & ",999)"
        If _Db.EjecutarSql(sql) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' An empty nombreInicial or a cancelled prompt returns False without touching the database.
    ''' </summary>
    Public Function GrupoEditar(ByVal nombreInicial As String) As Boolean
        If nombreInicial <> "" Then
            Dim Nombre As String = nombreInicial
            If Not Util.StrInputBox("Nuevo nombre del grupo " & nombreInicial, Nombre) Then Return False
            ' The group's links are detached while the group row is renamed, then attached to
            ' the resulting name. The names reach the data layer as values (Actualizar).
            Dim dtIds As DataTable = _Db.DataTable("SELECT Id,Grupo FROM " & TablaLinksDetalleIncluyendoBBDD)
            ' Collects matching Ids in memory into a list such as "4,7"; the filter is an exact,
            ' case-sensitive string comparison.
            Dim ids As String = ""
            If dtIds IsNot Nothing Then
                For Each rwId As DataRow In dtIds.Rows
                    If rwId("Grupo").ToString = nombreInicial Then ids &= If(ids = "", "", ",") & rwId("Id").ToString
                Next
            End If
            ' Clearing Grupo on those rows first lets the group row be renamed without the foreign
            ' key rejecting it.
            If ids <> "" Then _Db.Actualizar(TablaLinksDetalleIncluyendoBBDD, "Id IN (" & ids & ")", {"Grupo"}, {DBNull.Value})
            Dim sql As String = "UPDATE " & TablaLinksGruposIncluyendoBBDD & " SET Grupo=" & Nombre.SQL_EntreComillas & " WHERE Grupo=" & nombreInicial.SQL_EntreComillas
            Dim ok As Boolean = False
            Try
                ok = _Db.EjecutarSql(sql)
            Finally
                ' Runs even if the rename throws: on success the links follow the new name,
                ' otherwise they return to the original one, so no row is left without its group.
                If ids <> "" Then _Db.Actualizar(TablaLinksDetalleIncluyendoBBDD, "Id IN (" & ids & ")", {"Grupo"}, {If(ok, Nombre, nombreInicial)})
            End Try
            If ok Then Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Cancelling the confirmation returns False. Links in the group are kept but left with a NULL
    ''' Grupo rather than deleted.
    ''' </summary>
    Public Function BorrarGrupo(ByVal nombre As String) As Boolean
        Try
            Dim cad As String = "¿Está seguro de que desea borrar el grupo " & nombre & "?"
            If MsgBox(cad, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return False

            ' Detaching first keeps the foreign key from blocking the DELETE below; the result of
            ' this UPDATE is not checked.
            Dim sql = "UPDATE " & TablaLinksDetalleIncluyendoBBDD & " SET Grupo=NULL WHERE Grupo=" & nombre.SQL_EntreComillas
            _Db.EjecutarSql(sql)
            sql = "DELETE FROM " & TablaLinksGruposIncluyendoBBDD & " WHERE Grupo=" & nombre.SQL_EntreComillas
            If _Db.EjecutarSql(sql) Then Return True
            Return False
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GrupoSubirOrden. Example indice=2: row 2 becomes -99, row 3 becomes 2, then -99
    ''' becomes 3.
    ''' </summary>
    Public Function GrupoBajarOrden(ByVal indice As Integer) As Boolean
        Try
            Dim sql = "UPDATE " & TablaLinksGruposIncluyendoBBDD & " SET Orden=-99 WHERE ORDEN=" & indice.ToString
            _Db.EjecutarSql(sql)
            sql = "UPDATE " & TablaLinksGruposIncluyendoBBDD & " SET Orden=" & indice.ToString & " WHERE ORDEN=" & (indice + 1).ToString
            _Db.EjecutarSql(sql)
            sql = "UPDATE " & TablaLinksGruposIncluyendoBBDD & " SET Orden=" & (indice + 1).ToString & " WHERE ORDEN=-99"
            _Db.EjecutarSql(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True on every path that reaches a return, including when the connection fails, so
    ''' callers cannot use the result to tell whether the tables were checked.
    ''' </summary>
    Public Function ComprobarEstructura() As Boolean
        If Not _Db.Conectar Then
            Return True
        End If

        Dim Estructura As New EVROLIN.__Estructura
        Estructura.NumeroTablas = 0
        Estructura.NumeroVistas = 0

        Dim Propietario As String = BBDD_Propietario
        ' The defaults are written back to the public properties, so the qualified names used by
        ' all later queries change after this call.
        If Propietario = "" AndAlso _Db.TipoConexion = __DB.TiposConexion.SQL Then
            Propietario = "dbo"
            BBDD_Propietario = Propietario
        End If
        Dim NombreBBDD As String = BBDD_Nombre
        If NombreBBDD = "" AndAlso _Db.TipoConexion = __DB.TiposConexion.SQL Then
            NombreBBDD = _Db.Info.Database
            BBDD_Nombre = NombreBBDD
        End If

        ' Other connection types also take the connected database name, but the owner may stay
        ' empty. Example: "X" and "" give "X.G_LinksGrupos" ("X..G_LinksGrupos" only on SQL Server).
        If NombreBBDD = "" Then
            NombreBBDD = _Db.Info.Database
            BBDD_Nombre = NombreBBDD
        End If
        If Propietario Is Nothing Then Propietario = ""
        Dim tipoConexion = _Db.TipoConexion

        With Estructura
            'G_LINKS_GRUPOS
            With .IncrementarTablas(NombreBBDD, Propietario, TablaLinksGrupos, "Grupo", "", Nothing, "")
                ' Grupo is VARCHAR 30 in both tables, so the detail column can reference the group
                ' key.
                .IncrementarCampos(tipoConexion, "Grupo", "VARCHAR", 30, 0, 0, True, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            End With

            'G_LINKS_DETALLE
            With .IncrementarTablas(NombreBBDD, Propietario, TablaLinksDetalle, "Id", "", Nothing, "")
                .IncrementarCampos(tipoConexion, "Id", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Grupo", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Nombre", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Link", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Observacion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
            End With
        End With
        ' The foreign key is only attempted when the structure check reports success.
        If Estructura.ComprobarEstructura(Db, Nothing) Then
            ComprobarRestricciones()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Any failure, such as the ALTER TABLE being rejected, is swallowed and returns False; the
    ''' caller ignores the result.
    ''' </summary>
    Private Function ComprobarRestricciones() As Boolean
        Try
            Dim sql = "ALTER TABLE " & TablaLinksDetalleIncluyendoBBDD & " ADD CONSTRAINT FK_Links_Detalle_Grupo FOREIGN KEY (Grupo)" &
                " REFERENCES " & TablaLinksGruposIncluyendoBBDD & "(Grupo)"
            _Db.EjecutarSql(sql)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' An empty URL returns False without opening anything; errors are shown to the user and also
    ''' return False.
    ''' </summary>
    Public Function Ejecutar(ByVal Url As String) As Boolean
        Try
            If Url <> "" Then
                Sistema.EjecutarArchivo(Url)
                Return True
            End If
            Return False
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Acts as a cache: if the menu already has items and VaciarAntes is False, it returns True
    ''' without reading the database.
    ''' </summary>
    Public Function RellenaMenuGrupos(ByVal LinkMenuItem As ToolStripMenuItem, Optional ByVal VaciarAntes As Boolean = False) As Boolean
        Try
            If VaciarAntes Then
                LinkMenuItem.DropDownItems.Clear()
            End If

            If LinkMenuItem.DropDownItems.Count > 0 Then
                Return True
            End If

            Dim dt As DataTable = DtGrupos()
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True

            For Each rw As DataRow In dt.Rows
                Dim grupo = rw(0).ToString
                Dim Mnu As ToolStripMenuItem = LinkMenuItem.DropDownItems.Add(grupo)

                Dim dtLinks As DataTable = Me.DtLinks(grupo)
                ' Groups without links still stay in the menu as empty submenus, unlike the
                ' BarSubItem overload, which drops them.
                If dtLinks Is Nothing OrElse dtLinks.Rows.Count = 0 Then
                    Continue For
                End If

                For Each rw2 As DataRow In dtLinks.Rows
                    Dim nombre = rw2(0).ToString
                    Dim url = rw2(1).ToString
                    ' Both name and target must be non-empty; the URL stored in Tag is what
                    ' MenuItem_Click later opens.
                    If nombre <> "" And url <> "" Then
                        Dim MnuChild As ToolStripMenuItem = Mnu.DropDownItems.Add(nombre)
                        MnuChild.Tag = url
                        AddHandler MnuChild.Click, AddressOf MenuItem_Click
                    End If
                Next
            Next

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The sender is assumed to be a ToolStripMenuItem; any failure, including a cast error, is
    ''' caught and shown.
    ''' </summary>
    Private Sub MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim MenuItem As ToolStripMenuItem = sender
            If MenuItem.Tag IsNot Nothing Then
                Dim url As String = MenuItem.Tag.ToString
                Ejecutar(url)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same caching rule as the ToolStrip overload: existing links mean nothing is reloaded unless
    ''' vaciarAntes is True.
    ''' </summary>
    Public Function RellenaMenuGrupos(ByVal bsi As BarSubItem, Optional vaciarAntes As Boolean = False) As Boolean
        Try
            If vaciarAntes Then
                bsi.ItemLinks.Clear()
            End If

            If bsi.ItemLinks.Count > 0 Then
                Return True
            End If

            Dim dt As DataTable = DtGrupos()
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True

            For Each rw As DataRow In dt.Rows
                Dim grupo = rw(0).ToString
                Dim bsiGrupo As New BarSubItem(bsi.Manager, grupo)
                ' Only groups with at least one usable link are added to the menu.
                If RellenaLinksGrupo(bsiGrupo, grupo) > 0 Then
                    bsi.ItemLinks.Add(bsiGrupo)
                Else
                    bsiGrupo = Nothing
                End If
            Next

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns how many buttons were added, counting only rows with a non-empty name and URL.
    ''' </summary>
    Private Function RellenaLinksGrupo(ByVal bsiGrupo As BarSubItem, ByVal grupo As String) As Integer
        Dim dt As DataTable = DtLinks(grupo)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0

        Dim N As Integer = 0

        For Each rw As DataRow In dt.Rows
            Dim nombre = rw(0).ToString
            Dim url = rw(1).ToString
            If nombre <> "" And url <> "" Then
                N += 1
                Dim button As New BarButtonItem(bsiGrupo.Manager, nombre)
                ' The "Open:" prefix marks the tag as an action; BarItem_ItemClick strips it
                ' before calling Ejecutar.
                button.Tag = "Open:" & url
                AddHandler button.ItemClick, AddressOf BarItem_ItemClick
                bsiGrupo.ItemLinks.Add(button)
            End If
        Next

        Return N
    End Function

    Private Sub BarItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            If e.Item.Tag Is Nothing Then Return
            Dim txt As String = e.Item.Tag.ToString
            ' Requiring more than 5 characters means a bare "Open:" with no target is ignored.
            ' Example: "Open:C:\a.pdf" opens "C:\a.pdf".
            If txt.Length > 5 AndAlso txt.Substring(0, 5) = "Open:" Then
                txt = txt.Substring(5)
                Ejecutar(txt)
            End If
        Catch ex As Exception
            DarAlerta(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Renumbers group Orden to 1..N in current sort order before filling the list, so list
    ''' positions match the indices used by GrupoSubirOrden and GrupoBajarOrden. Example: Orden 2,
    ''' 5, 999 become 1, 2, 3.
    ''' </summary>
    Public Function RellenaLista(ByVal LV As ListView) As Boolean
        Try
            'Primero reordenar
            Dim sql As String = "SELECT Grupo,Orden FROM " & TablaLinksGruposIncluyendoBBDD & " ORDER BY Orden,Grupo"
            Dim dtGrupos As DataTable = _Db.DataTable(sql)
            Dim N As Integer = 0

            For Each rw As DataRow In dtGrupos.Rows
                N += 1
                Dim grupo As String = rw(0).ToString
                Dim Orden = EVROLIN.__DB.__A_Integer(rw(1))
                ' Only rows whose Orden differs from their position are updated; ties on Orden are
                ' broken by group name.
                If Orden <> N Then
                    sql = "UPDATE " & TablaLinksGruposIncluyendoBBDD & " SET Orden=" & N.ToString & " WHERE Grupo=" & grupo.SQL_EntreComillas
                    _Db.EjecutarSql(sql)
                End If
            Next

            sql = "SELECT Grupo FROM " & TablaLinksGruposIncluyendoBBDD & " ORDER BY Orden,Grupo"
            _Db.LV_Rellenar(LV, sql)
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With no parent the form is shown modally; otherwise it opens as an MDI child and the method
    ''' returns as soon as it is shown.
    ''' </summary>
    Public Function PantallaLista(Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
        Try
            Dim f As New FLinksLista
            f.z_LK = Me
            If FormPadre Is Nothing Then
                f.ShowDialog()
            Else
                f.MdiParent = FormPadre
                f.Show()
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Public Function PantallaGrupos() As Boolean
        Try
            Dim f As New FLinksGrupos
            f.z_Links = Me
            f.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Task.FromResult wraps a value that has already been computed, so the menu is filled
    ''' synchronously on the calling thread before the task is returned.
    ''' </summary>
    Public Async Function RellenaMenuGrupos_Async(ByVal bsi As BarSubItem, Optional vaciarAntes As Boolean = False) As Task(Of Boolean)
        Return Await Task.FromResult(RellenaMenuGrupos(bsi, vaciarAntes))
    End Function

End Class
