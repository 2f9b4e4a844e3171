' Builds a two-level Windows Forms menu of named links, grouped by category, from two database
' tables, and opens a link's target when its item is clicked. The menu filler reads the group
' table through DtGrupos and then, for each group, the detail table through DtLinks; each link's
' URL is kept in its menu item's Tag for the shared click handler. ComprobarEstructura should run
' once a connection is set: it creates or checks both tables, writes the resolved database name
' and owner back into this object, and then adds the foreign key from detail to groups.
Imports Datos.DB

<Serializable()> _
Public Class Links
    ''' <summary>
    ''' Connection used by every query and structure check; only DtGrupos verifies it is set before
    ''' use.
    ''' </summary>
    Public z_StrDb As Datos.DB
    Property BBDD_Nombre As String
    Property BBDD_Propietario As String
    Private mvarTablaLinksDetalle As String = ""
    ''' <summary>
    ''' An empty name, whether never set or set to "", falls back to "G_LinksGrupos" on the next
    ''' read, and that default is then stored.
    ''' </summary>
    Property TablaLinksGrupos() As String
        Get
            If mvarTablaLinksGrupos = "" Then mvarTablaLinksGrupos = "G_LinksGrupos"
            Return mvarTablaLinksGrupos
        End Get
        Set(ByVal Value As String)
            mvarTablaLinksGrupos = Value
        End Set
    End Property
    ''' <summary>
    ''' For example, database "Gestion" with owner "dbo" gives "Gestion.dbo.G_LinksGrupos"; a
    ''' database name left as Nothing compares equal to "" in VB, so the bare table name is
    ''' returned.
    ''' </summary>
    ReadOnly Property TablaLinksGruposIncluyendoBBDD() As String
        Get
            If BBDD_Nombre = "" Then
                Return TablaLinksGrupos
            Else
                Return BBDD_Nombre & "." & BBDD_Propietario & "." & TablaLinksGrupos
            End If
        End Get
    End Property
    Private mvarTablaLinksGrupos As String = ""
    ''' <summary>
    ''' Same lazy default as the groups table, here "G_LinksDetalle".
    ''' </summary>
    Property TablaLinksDetalle() As String
        Get
            If mvarTablaLinksDetalle = "" Then mvarTablaLinksDetalle = "G_LinksDetalle"
            Return mvarTablaLinksDetalle
        End Get
        Set(ByVal Value As String)
            mvarTablaLinksDetalle = Value
        End Set
    End Property
    ReadOnly Property TablaLinksDetalleIncluyendoBBDD() As String
        Get
            If BBDD_Nombre = "" Then
                Return TablaLinksDetalle
            Else
                Return BBDD_Nombre & "." & BBDD_Propietario & "." & TablaLinksDetalle
            End If
        End Get
    End Property
    Function DtGrupos() As DataTable
        ' Uses the unqualified table name and sorts by Orden first, then alphabetically within
        ' equal Orden.
        Dim Sql As String = "SELECT Grupo FROM " & TablaLinksGrupos & " ORDER BY Orden,Grupo"
        If z_StrDb Is Nothing Then Throw New Exception("No se ha definido la conexión a la base de datos de los Links")
        Return z_StrDb.DataTable(Sql)
    End Function
    Function DtLinks(Grupo As String) As DataTable
        ' The group is quoted by the connection's own helper rather than concatenated raw.
        Dim Sql As String = "SELECT Nombre,Link FROM " & TablaLinksDetalle & " WHERE Grupo=" & z_StrDb.iSql.PonComillas(Grupo) & " ORDER BY Orden,Nombre"
        Return z_StrDb.DataTable(Sql)
    End Function
    Function RellenaMenuGrupos(LinkMenuItem As ToolStripMenuItem, Optional VaciarAntes As Boolean = False) As Boolean
        Try
            ' Without clearing first, a menu that already has items is returned unchanged, so the
            ' database is read only on the first fill.
            If VaciarAntes Then LinkMenuItem.DropDownItems.Clear()
            If LinkMenuItem.DropDownItems.Count > 0 Then Return True
            Dim Tb As DataTable = DtGrupos()
            If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then Return True
            For Each Rw As DataRow In Tb.Rows
                Dim Grupo As String = Rw.Item(0).ToString
                ' A group item is added even when it ends up with no links under it.
                Dim mnGrupo As ToolStripMenuItem = LinkMenuItem.DropDownItems.Add(Grupo)
                Dim TbLinks As DataTable = DtLinks(Grupo)
                If TbLinks Is Nothing OrElse TbLinks.Rows.Count = 0 Then Continue For
                For Each RwLink As DataRow In TbLinks.Rows
                    Dim Nombre As String = RwLink.Item(0).ToString
                    Dim Url As String = RwLink.Item(1).ToString
                    ' Rows lacking either a name or a URL get no menu item.
                    If Nombre <> "" And Url <> "" Then
                        Dim MnLink As ToolStripMenuItem = mnGrupo.DropDownItems.Add(Nombre)
                        ' The URL travels in Tag so the single MenuItem_Click handler can serve
                        ' every link.
                        MnLink.Tag = Url
                        AddHandler MnLink.Click, AddressOf MenuItem_Click
                    End If
                Next
            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    Function Ejecutar(Url As String) As Boolean
        Try
            ' An empty URL is refused without calling the system launcher.
            If Url <> "" Then
                MITEVEX.Sistema.EjecutarArchivo(Url)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    Private Sub MenuItem_Click(sender As Object, e As System.EventArgs)
        Try
            Dim MenuItem As ToolStripMenuItem = sender
            ' Items with no Tag, such as the group headers, do nothing when clicked.
            If MenuItem.Tag IsNot Nothing Then
                Dim Url As String = MenuItem.Tag.ToString
                Ejecutar(Url)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub
    Function ComprobarEstructura() As Boolean
        ' With no connection the method still reports True, so callers cannot tell that nothing
        ' was checked.
        If z_StrDb.Conectar Then
            Dim Estr As New Datos.DB.Estructura
            Estr.NumeroTablas = 0
            Estr.NumeroVistas = 0
            Dim Propietario As String = BBDD_Propietario
            ' On SQL connections the owner defaults to "dbo", and it is written back so the
            ' qualified table names used for the constraint include it.
            If Propietario = "" AndAlso z_StrDb.TipoConexion = TiposConexion.SQL Then
                Propietario = "dbo"
                BBDD_Propietario = Propietario
            End If
            Dim BBDD As String = BBDD_Nombre
            If BBDD = "" AndAlso z_StrDb.TipoConexion = TiposConexion.SQL Then
                BBDD = z_StrDb.Info.Database
                BBDD_Nombre = BBDD
            End If
            ' Whatever the connection type, an empty database name is taken from the open
            ' connection and stored, which makes the IncluyendoBBDD properties qualified from then
            ' on.
            If BBDD = "" Then
                BBDD = z_StrDb.Info.Database
                BBDD_Nombre = BBDD
            End If
            If Propietario Is Nothing Then Propietario = ""
            Dim TipoConx As TiposConexion = z_StrDb.TipoConexion
            With Estr.IncrementarTablas(BBDD, Propietario, TablaLinksGrupos, "Grupo")
                ' Grupo is the key of the groups table; its length of 30 matches the detail
                ' table's Grupo column that the foreign key points from.
                .IncrementarCampos(TipoConx, "Grupo", "VARCHAR", 30, , , True)
                .IncrementarCampos(TipoConx, "Orden", "INT")
            End With
            With Estr.IncrementarTablas(BBDD, Propietario, TablaLinksDetalle, "Id")
                ' Id is the key of the detail table; the extra flags are passed through to the
                ' structure helper.
                .IncrementarCampos(TipoConx, "Id", "INT", , , , True, , True, True)
                .IncrementarCampos(TipoConx, "Grupo", "VARCHAR", 30)
                .IncrementarCampos(TipoConx, "Nombre", "VARCHAR", 50)
                .IncrementarCampos(TipoConx, "Orden", "INT")
                .IncrementarCampos(TipoConx, "Link", "VARCHAR", 200)
                .IncrementarCampos(TipoConx, "Observacion", "TEXT")
            End With
            Dim Resp As Boolean = Estr.ComprobarEstructura(z_StrDb)
            ' The foreign key is attempted only after the structure check succeeds; its own result
            ' is not used.
            If Resp Then
                ComprobarRestricciones()
            End If
            Return True
        Else
            Return True
        End If
    End Function
    Private Function ComprobarRestricciones() As Boolean
        Try
            ' Any exception from this ALTER is caught and turned into False, which the caller
            ' ignores, so running ComprobarEstructura again while the constraint already exists
            ' raises nothing.
            Dim Sql As String = "ALTER TABLE " & TablaLinksDetalleIncluyendoBBDD & " ADD CONSTRAINT FK_Links_Detalle_Grupo FOREIGN KEY (Grupo) REFERENCES " & TablaLinksGruposIncluyendoBBDD & "(Grupo)"
            z_StrDb.EjecutarSql(Sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function PantallaLista(Optional ByRef FormPadre As Form = Nothing) As Boolean
        Try
            Dim F As New FLinksLista
            F.z_LK = Me
            ' Without a parent the list opens as a modal dialog; with one it opens as a non-modal
            ' MDI child and this call returns at once.
            If FormPadre Is Nothing Then
                F.ShowDialog()
            Else
                F.MdiParent = FormPadre
                F.Show()
            End If
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    Function PantallaGrupos() As Boolean
        Try
            ' The groups editor always opens modally and receives this same instance.
            Dim F As New FLinksGrupos
            F.z_Links = Me
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
End Class
