' Keeps a data dictionary of database tables with their fields, views and stored procedures, and
' moves it between three forms: an XML file handled through a DataSet, in-memory lists of nested
' DiccTabla, DiccVista and DiccProcedimiento objects, and a live database read through __DB. Leer
' fills the lists from a file, reading the header first, then tables and their fields, then views,
' then procedures. The Dt* methods flatten the lists back into DataTables with the names and
' columns the Leer* methods expect, so DS and Grabar produce files that Leer can read.
' CargarDiccionario fills or checks the lists from a database schema, ImportarComplemento merges a
' complement dictionary, and ComprobarEstructura passes the lists to __Estructura and returns its
' verdict. Option Compare Text makes every plain string comparison, InStr without an explicit mode
' and Select Case on strings in this file case-insensitive.
Option Compare Text

Imports System.IO
Imports TallaVik

<Serializable>
Public Class __Diccionario
    Public Property Codigo As String
    Public Property Programa As String
    Public Property Version As Version
    Public Property Empresa As String
    Public Property Observacion As String
    Public Property Archivo As String
    Public Property FechaModificacion As Date
    ''' <summary>
    ''' Defaults to Principal, so a dictionary whose header has no recognised Tipo reads as a main
    ''' dictionary. ImportarComplemento relies on this to reject any file that is not marked as a
    ''' complement.
    ''' </summary>
    Public Property Tipo As TiposDiccionario = TiposDiccionario.Principal
    ''' <summary>
    ''' Written to and read from the header's Tipo column by enum name ("Principal" or
    ''' "Complemento"), not by number.
    ''' </summary>
    Public Enum TiposDiccionario
        Principal = 0
        Complemento = 1
    End Enum


    ''' <summary>
    ''' Set once a complement has been merged and never cleared on this instance. While it is True,
    ''' Grabar refuses to write the dictionary file.
    ''' </summary>
    Private _ComplementosImportados As Boolean
    Public ReadOnly Property ComplementosImportados As Boolean
        Get
            Return _ComplementosImportados
        End Get
    End Property

    ''' <summary>
    ''' DataTables exactly as Leer last read them, and Nothing until Leer runs. When these are
    ''' present, the Dv* properties filter them instead of rebuilding from the lists, so later edits
    ''' to the lists show only when ForzarCargar is passed.
    ''' </summary>
    Private _DtCabeceraLeido As DataTable
    Private _DtTablasLeido As DataTable
    Private _DtCamposLeido As DataTable
    Private _DtVistasLeido As DataTable
    Private _DtProcedimientosLeido As DataTable

    ''' <summary>
    ''' Default indexed property, so dicc(owner, name) returns procedure rows. It uses the table
    ''' cached by Leer unless ForzarCargar is set or nothing was read; in that case a fresh table is
    ''' built from Procedimientos and is not cached. An empty argument drops its condition, so ("",
    ''' "") returns every row.
    ''' </summary>
    Default Public ReadOnly Property DvProcedimientos(Propietario As String, NombreProcedimiento As String, Optional ForzarCargar As Boolean = False) As DataView
        Get
            Dim dt As DataTable = _DtProcedimientosLeido
            If ForzarCargar Or dt Is Nothing Then
                dt = DtProcedimientos()
            End If
            ' A DataTable has a single DefaultView, so each call overwrites the filter and sort
            ' left by the previous call on the same cached table, including on views returned
            ' earlier.
            Dim dv As DataView = dt.DefaultView
            Dim F As String = ""
            ' The filter takes the form Propietario=<quoted owner> AND Procedimiento=<quoted
            ' name>, with each value wrapped by SQL_EntreComillas("'") for use as a string literal
            ' in the RowFilter expression.
            If Propietario <> "" Then F = "Propietario=" & Propietario.SQL_EntreComillas("'")
            If NombreProcedimiento <> "" Then
                If F <> "" Then F = F & " AND "
                F = F & "Procedimiento=" & NombreProcedimiento.SQL_EntreComillas("'")
            End If
            dv.RowFilter = F
            dv.Sort = "Propietario,Procedimiento"
            Return dv
        End Get
    End Property
    ''' <summary>
    ''' Same lookup as the default property, applied to views: the table cached by Leer or a freshly
    ''' built one, filtered by owner and view name and sorted by both.
    ''' </summary>
    Public ReadOnly Property DvVistas(Propietario As String, NombreVista As String, Optional ForzarCargar As Boolean = False) As DataView
        Get
            Dim dt As DataTable = _DtVistasLeido
            If ForzarCargar Or dt Is Nothing Then
                dt = DtVistas()
            End If
            Dim dv As DataView = dt.DefaultView
            Dim F As String = ""
            If Propietario <> "" Then F = "Propietario=" & Propietario.SQL_EntreComillas("'")
            If NombreVista <> "" Then
                If F <> "" Then F = F & " AND "
                F = F & "Vista=" & NombreVista.SQL_EntreComillas("'")
            End If
            dv.RowFilter = F
            dv.Sort = "Propietario,Vista"
            Return dv
        End Get
    End Property
    ''' <summary>
    ''' Same pattern for tables. With Propietario "dbo" and NombreTabla "", only the owner condition
    ''' applies, which gives every dbo table sorted by name.
    ''' </summary>
    Public ReadOnly Property DvTablas(Propietario As String, NombreTabla As String, Optional ForzarCargar As Boolean = False) As DataView
        Get
            Dim dt As DataTable = _DtTablasLeido
            If ForzarCargar Or dt Is Nothing Then
                dt = DtTablas()
            End If
            Dim dv As DataView = dt.DefaultView
            Dim F As String = ""
            If Propietario <> "" Then F = "Propietario=" & Propietario.SQL_EntreComillas("'")
            If NombreTabla <> "" Then
                If F <> "" Then F = F & " AND "
                F = F & "Tabla=" & NombreTabla.SQL_EntreComillas("'")
            End If
            dv.RowFilter = F
            dv.Sort = "Propietario,Tabla"
            Return dv
        End Get
    End Property
    ''' <summary>
    ''' Field lookup with a caller-chosen sort and an extra RowFilter fragment. The default sort
    ''' Propietario,Tabla,Orden,Campo orders Orden numerically only because LeerCampos and DtCampos
    ''' give that column an Integer type.
    ''' </summary>
    Public ReadOnly Property DvCampos(Propietario As String, Tabla As String, Optional Orden As String = "Propietario,Tabla,Orden,Campo", Optional ForzarCargar As Boolean = False, Optional FiltroAdicional As String = "") As DataView
        Get
            Dim dt As DataTable = _DtCamposLeido
            If ForzarCargar Or dt Is Nothing Then
                dt = DtCampos()
            End If
            Dim dv As DataView = dt.DefaultView
            Dim F As String = ""
            If Propietario <> "" Then F = "Propietario=" & Propietario.SQL_EntreComillas("'")
            If Tabla <> "" Then
                If F <> "" Then F = F & " AND "
                F = F & "Tabla=" & Tabla.SQL_EntreComillas("'")
            End If
            ' FiltroAdicional is wrapped in parentheses so an OR inside it stays within the owner
            ' and table conditions. For example, owner dbo plus "EsClave=True OR EsUnico=True"
            ' gives Propietario=<dbo> AND (EsClave=True OR EsUnico=True).
            If Not FiltroAdicional = "" Then
                If F <> "" Then F = F & " AND "
                F = F & "(" & FiltroAdicional & ")"
            End If
            ' Unlike the other Dv properties, the filter and sort are assigned only when
            ' non-empty, so a call with everything empty leaves whatever the DefaultView already
            ' held.
            If F <> "" Then dv.RowFilter = F
            If Orden <> "" Then dv.Sort = Orden
            Return dv
        End Get
    End Property

    ''' <summary>
    ''' Reads the header table and returns False, changing no property, when the file has no
    ''' UtDiccionario table. With several rows, each row overwrites the properties in turn, so the
    ''' last row wins.
    ''' </summary>
    Private Function LeerCabecera(ByVal DS1 As DataSet) As Boolean
        _DtCabeceraLeido = DS1.Tables("UtDiccionario")
        If _DtCabeceraLeido Is Nothing Then Return False

        For Each dr As DataRow In _DtCabeceraLeido.Rows
            Codigo = dr("Codigo").ToString
            Programa = dr("Programa").ToString
            Empresa = dr("Empresa").ToString
            ' Under Option Compare Text these matches ignore case; any other text leaves Tipo
            ' unchanged.
            Select Case dr("Tipo").ToString
                Case "Principal" : Tipo = TiposDiccionario.Principal
                Case "Complemento" : Tipo = TiposDiccionario.Complemento
            End Select
            Observacion = dr("Observacion").ToString
            ' FechaModificacion is assigned only when the text parses as a date, so an empty
            ' element keeps the current value.
            If IsDate(dr("FechaModificacion")) Then FechaModificacion = CDate(dr("FechaModificacion"))
            Version = Datos.Version(dr("Version").ToString)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds Tablas from UtDiccionarioTablas and then loads the fields. Fields must come after
    ''' tables because LeerCampos attaches each field to a table already in Tablas. Returns True
    ''' even when the file has no tables table.
    ''' </summary>
    Private Function LeerTablas(ByVal DS1 As DataSet) As Boolean
        ' Clearing first means rereading a file does not duplicate tables; the fields of the old
        ' tables are dropped with them.
        Tablas.Clear()

        _DtTablasLeido = DS1.Tables("UtDiccionarioTablas")
        If Not _DtTablasLeido Is Nothing Then
            For Each dr As DataRow In _DtTablasLeido.Rows
                Dim o As New DiccTabla
                o.Propietario = dr("Propietario").ToString
                o.Tabla = dr("Tabla").ToString
                o.AliasTabla = dr("AliasTabla").ToString
                ' Unrecognised Tipo text leaves the DiccTabla default, General.
                Select Case dr("Tipo").ToString
                    Case "General" : o.Tipo = DiccTabla.TiposTabla.General
                    Case "Maestro" : o.Tipo = DiccTabla.TiposTabla.Maestro
                    Case "Replica" : o.Tipo = DiccTabla.TiposTabla.Replica
                End Select
                o.Descripcion = dr("Descripcion").ToString
                o.Version = Datos.Version(dr("Version").ToString)
                o.TablaReplica = dr("TablaReplica").ToString
                o.Observacion = dr("Observacion").ToString
                ' An empty or unparseable date leaves Date.MinValue, the default of a Date
                ' property.
                If IsDate(dr("FechaCreacion")) Then o.FechaCreacion = CDate(dr("FechaCreacion"))
                If IsDate(dr("FechaObsoleta")) Then o.FechaObsoleta = CDate(dr("FechaObsoleta"))
                Tablas.Add(o)
            Next
        End If
        LeerCampos(DS1)
        Return True
    End Function

    ''' <summary>
    ''' Loads the fields and attaches each one to its DiccTabla in Tablas; rows for tables that are
    ''' not in Tablas are skipped.
    ''' </summary>
    Private Function LeerCampos(ByVal DS1 As DataSet) As Boolean
        _DtCamposLeido = DS1.Tables("UtDiccionarioCampos")
        ' ReadXml on a file without a schema infers String columns, and a textual sort on Orden
        ' would put 10 before 2. Orden is therefore copied into a clone typed Integer. The clone
        ' is still empty when its column type is changed, which DataTable allows, and ImportRow
        ' converts each value on the way in.
        If Not _DtCamposLeido Is Nothing AndAlso _DtCamposLeido.Columns.Contains("Orden") Then
            Dim dtTipado As DataTable = _DtCamposLeido.Clone()
            dtTipado.Columns("Orden").DataType = GetType(Integer)
            For Each drOrigen As DataRow In _DtCamposLeido.Rows
                dtTipado.ImportRow(drOrigen)
            Next
            _DtCamposLeido = dtTipado
        End If
        If Not _DtCamposLeido Is Nothing Then
            Dim TablaCarga As DiccTabla = Nothing
            Dim PropietarioAnterior As String = ""
            Dim TablaAnterior As String = ""
            ' DtCampos writes the rows grouped by table, so DimeTabla runs only when the owner or
            ' table changes from the previous row. For example, ten consecutive rows of
            ' dbo.Clientes cost one lookup.
            For Each dr As DataRow In _DtCamposLeido.Rows
                Dim tc As New DiccTabla.DiccCampo

                Dim Propietario = dr("Propietario").ToString
                Dim Tabla As String = dr("Tabla").ToString
                If Propietario <> PropietarioAnterior Or Tabla <> TablaAnterior Then
                    TablaCarga = DimeTabla(Propietario & "." & Tabla)
                    PropietarioAnterior = Propietario
                    TablaAnterior = Tabla
                End If

                If Not TablaCarga Is Nothing Then
                    tc.Campo = dr("Campo").ToString
                    tc.Orden = __DB.__A_Integer(dr("Orden"))
                    tc.Descripcion = dr("Descripcion").ToString
                    ' An empty description falls back to the field name.
                    If tc.Descripcion = "" Then tc.Descripcion = tc.Campo
                    tc.EsClave = __DB.__A_Boolean(dr("EsClave"))
                    tc.EsUnico = __DB.__A_Boolean(dr("EsUnico"))
                    tc.AdmiteNulos = __DB.__A_Boolean(dr("AdmiteNulos"))
                    tc.EsIdentidad = __DB.__A_Boolean(dr("EsIdentidad"))
                    tc.ValorDefecto = dr("ValorDefecto").ToString
                    tc.ValoresPosibles = dr("ValoresPosibles").ToString
                    tc.Tipo = dr("Tipo").ToString
                    tc.Longitud = __DB.__A_Integer(dr("Longitud"))
                    tc.Precision = __DB.__A_Integer(dr("Precision"))
                    tc.Escala = __DB.__A_Integer(dr("Escala"))
                    tc.MaestroTabla = dr("MaestroTabla").ToString
                    ' Reading a column the DataTable lacks throws, and ReadXml creates only
                    ' columns whose elements appear in the file. Each Try below supplies a
                    ' fallback for such a column. Here, a file without MaestroCampoCodigo takes
                    ' the value of a MaestroCampo column instead.
                    Try
                        tc.MaestroCampoCodigo = dr("MaestroCampoCodigo").ToString
                    Catch ex As Exception
                        tc.MaestroCampoCodigo = dr("MaestroCampo").ToString
                    End Try
                    ' Without a MaestroCampoId column, an INT field has its code moved into Id:
                    ' code "IdCliente" becomes Id "IdCliente" with code "". Fields of other types
                    ' leave MaestroCampoId unset.
                    Try
                        tc.MaestroCampoId = dr("MaestroCampoId").ToString
                    Catch ex As Exception
                        If tc.Tipo.ToUpper = "INT" Then ' Aquellos diccionarios sin el campo Id, se tratan como si el campo de ordenación era el Id
                            tc.MaestroCampoId = tc.MaestroCampoCodigo
                            tc.MaestroCampoCodigo = ""
                        End If
                    End Try
                    tc.MaestroCampoDescripcion = dr("MaestroCampoDescripcion").ToString
                    tc.MaestroFiltro = dr("MaestroFiltro").ToString
                    tc.Integridad = __DB.__A_Boolean(dr("Integridad"))
                    tc.TipoEditor = dr("TipoEditor").ToString
                    ' A missing SoloLectura column means the field is not read-only.
                    Try
                        tc.SoloLectura = __DB.__A_Boolean(dr("SoloLectura"))
                    Catch ex As Exception
                        tc.SoloLectura = False
                    End Try
                    tc.Version = Datos.Version(dr("Version").ToString)
                    If IsDate(dr("FechaCreacion")) Then tc.FechaCreacion = CDate(dr("FechaCreacion"))
                    ' _SinColumnaFechaObsoleto records the first failure, so later rows skip the
                    ' column read instead of throwing and catching on every row. The flag lives on
                    ' the instance and stays set for later reads.
                    Try
                        If Not _SinColumnaFechaObsoleto Then
                            If IsDate(dr("FechaObsoleta")) Then tc.FechaObsoleto = CDate(dr("FechaObsoleta"))
                        End If
                    Catch ex As Exception
                        _SinColumnaFechaObsoleto = True
                    End Try
                    tc.Observacion = dr("Observacion").ToString
                    ' Titulo, Tab and Grupo share one Try. If any of the three columns is missing,
                    ' all three fall back, and Titulo takes the description even when the Titulo
                    ' column itself was present.
                    Try
                        tc.Titulo = dr("Titulo").ToString
                        tc.Tab = dr("Tab").ToString
                        tc.Grupo = dr("Grupo").ToString
                    Catch ex As Exception
                        tc.Titulo = tc.Descripcion
                        tc.Tab = ""
                        tc.Grupo = ""
                    End Try
                    TablaCarga.Campos.Add(tc)
                End If
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' Set by LeerCampos once a file has shown no FechaObsoleta column; it is never reset.
    ''' </summary>
    Private _SinColumnaFechaObsoleto As Boolean
    ''' <summary>
    ''' Appends one DiccVista to Vistas for each row of UtDiccionarioVistas; a file without that
    ''' table adds nothing.
    ''' </summary>
    Private Function LeerVistas(ByVal DS1 As DataSet) As Boolean
        _DtVistasLeido = DS1.Tables("UtDiccionarioVistas")
        If Not _DtVistasLeido Is Nothing Then
            For Each dr As DataRow In _DtVistasLeido.Rows
                Dim o As New DiccVista
                o.Propietario = dr("Propietario").ToString
                o.Vista = dr("Vista").ToString
                o.AliasVista = dr("AliasVista").ToString
                Select Case dr("Tipo").ToString
                    Case "General" : o.Tipo = DiccVista.TiposVista.General
                    Case "Maestro" : o.Tipo = DiccVista.TiposVista.Maestro
                    Case "Replica" : o.Tipo = DiccVista.TiposVista.Replica
                End Select
                o.Descripcion = dr("Descripcion").ToString
                o.Version = Datos.Version(dr("Version").ToString)
                o.VistaReplica = dr("VistaReplica").ToString
                o.Observacion = dr("Observacion").ToString
                o.InstruccionSql = dr("InstruccionSql").ToString
                If IsDate(dr("FechaCreacion")) Then o.FechaCreacion = CDate(dr("FechaCreacion"))
                If IsDate(dr("FechaObsoleta")) Then o.FechaObsoleta = CDate(dr("FechaObsoleta"))
                Vistas.Add(o)
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' Works like LeerVistas but for procedures, and wraps any error in an exception that keeps the
    ''' original as its inner exception. The date column here is FechaObsoleto, the name
    ''' DtProcedimientos writes.
    ''' </summary>
    Private Function LeerProcedimientos(ByVal DS1 As DataSet) As Boolean
        Try
            _DtProcedimientosLeido = DS1.Tables("UtDiccionarioProcedimientos")
            If Not _DtProcedimientosLeido Is Nothing Then
                For Each dr As DataRow In _DtProcedimientosLeido.Rows
                    Dim o As New DiccProcedimiento
                    o.Propietario = dr("Propietario").ToString
                    o.Procedimiento = dr("Procedimiento").ToString
                    Select Case dr("Tipo").ToString
                        Case "General" : o.Tipo = DiccProcedimiento.TiposProcedimiento.General
                        Case "Maestro" : o.Tipo = DiccProcedimiento.TiposProcedimiento.Maestro
                        Case "Replica" : o.Tipo = DiccProcedimiento.TiposProcedimiento.Replica
                    End Select
                    o.Descripcion = dr("Descripcion").ToString
                    o.Version = Datos.Version(dr("Version").ToString)
                    o.Observacion = dr("Observacion").ToString
                    o.InstruccionSql = dr("InstruccionSql").ToString
                    If IsDate(dr("FechaCreacion")) Then o.FechaCreacion = CDate(dr("FechaCreacion"))
                    If IsDate(dr("FechaObsoleto")) Then o.FechaObsoleto = CDate(dr("FechaObsoleto"))
                    Procedimientos.Add(o)
                Next
            End If
            Return True
        Catch ex As Exception
            Throw New Exception("Error leyendo procedimientos", ex)
        End Try
    End Function

    ''' <summary>
    ''' The in-memory dictionary. Leer, CargarDiccionario and ImportarComplemento fill these lists,
    ''' and the Dt* methods, the lookups and ComprobarEstructura read them.
    ''' </summary>
    Public Tablas As New List(Of DiccTabla)
    Public Vistas As New List(Of DiccVista)
    Public Procedimientos As New List(Of DiccProcedimiento)

    ''' <summary>
    ''' Loads a dictionary file into this instance. An empty path falls back to Archivo; if both are
    ''' empty, or the file is missing, it throws. Archivo is updated only after every part has been
    ''' read without throwing, and the result is True whenever no exception escapes.
    ''' </summary>
    Public Function Leer(Optional RutaArchivo As String = "") As Boolean
        If RutaArchivo = "" Then RutaArchivo = Archivo
        If RutaArchivo = "" Then Throw New Exception("Debe indicar el archivo de diccionario")
        If Not File.Exists(RutaArchivo) Then Throw New Exception("Archivo no encontrado " & RutaArchivo)

        Dim tablaLeida As String = ""

        Dim DS1_Leido As New DataSet
        ' When the file carries no schema, ReadXml infers every column as String. That is why the
        ' Leer* methods convert values with IsDate, CDate and the __DB helpers.
        DS1_Leido.ReadXml(RutaArchivo)

        LeerCabecera(DS1_Leido)
        LeerTablas(DS1_Leido)
        LeerVistas(DS1_Leido)
        LeerProcedimientos(DS1_Leido)
        Archivo = RutaArchivo

        Return True
    End Function
#Region "Dimes"
    ''' <summary>
    ''' Builds a DataSet named Nombre, or "Diccionario" when empty, from the in-memory lists rather
    ''' than the tables cached by Leer, so unsaved edits are included. Its table names and columns
    ''' are the ones the Leer* methods look for, so the output of WriteXml can be read back by Leer.
    ''' </summary>
    Public Function DS(Optional Nombre As String = "") As DataSet
        If Nombre = "" Then Nombre = "Diccionario"
        Dim dsResultado As New DataSet(Nombre)
        Dim dt As DataTable

        dt = DtCabecera()
        If Not dt Is Nothing Then dsResultado.Tables.Add(dt)

        dt = DtVistas()
        If Not dt Is Nothing Then dsResultado.Tables.Add(dt)

        dt = DtTablas()
        If Not dt Is Nothing Then dsResultado.Tables.Add(dt)

        dt = DtCampos()
        If Not dt Is Nothing Then dsResultado.Tables.Add(dt)

        dt = DtProcedimientos()
        If Not dt Is Nothing Then dsResultado.Tables.Add(dt)

        Return dsResultado
    End Function
    ''' <summary>
    ''' Builds a one-row header table from the instance properties. Null strings become "" and a
    ''' null Version becomes 0.0 on the instance itself, so calling this also changes those
    ''' properties.
    ''' </summary>
    Public Function DtCabecera() As DataTable
        Dim dt As New DataTable("UtDiccionario")
        dt.Columns.Add("Codigo", Type.GetType("System.String"))
        dt.Columns.Add("Programa", Type.GetType("System.String"))
        dt.Columns.Add("Version", Type.GetType("System.String"))
        dt.Columns.Add("Empresa", Type.GetType("System.String"))
        dt.Columns.Add("Tipo", Type.GetType("System.String"))
        dt.Columns.Add("Observacion", Type.GetType("System.String"))
        dt.Columns.Add("FechaModificacion", Type.GetType("System.DateTime"))
        If Codigo Is Nothing Then Codigo = ""
        If Programa Is Nothing Then Programa = ""
        If Version Is Nothing Then Version = New System.Version
        If Empresa Is Nothing Then Empresa = ""
        If Observacion Is Nothing Then Observacion = ""
        ' Tipo is written by enum name, for example Complemento, which LeerCabecera's Select Case
        ' maps back.
        Dim ValoresFila() As Object = {Codigo, Programa, Version.ToString, Empresa, Tipo.ToString, Observacion, FechaModificacion}
        dt.Rows.Add(ValoresFila)
        Return dt
    End Function
    ''' <summary>
    ''' One row per view, each carrying the dictionary Codigo. Null strings are replaced by "" on
    ''' the DiccVista objects themselves before the row is built.
    ''' </summary>
    Public Function DtVistas() As DataTable
        Dim dt As New DataTable("UtDiccionarioVistas")
        dt.Columns.Add("Codigo", Type.GetType("System.String"))
        dt.Columns.Add("Propietario", Type.GetType("System.String"))
        dt.Columns.Add("Vista", Type.GetType("System.String"))
        dt.Columns.Add("AliasVista", Type.GetType("System.String"))
        dt.Columns.Add("Descripcion", Type.GetType("System.String"))
        dt.Columns.Add("Tipo", Type.GetType("System.String"))
        dt.Columns.Add("VistaReplica", Type.GetType("System.String"))
        dt.Columns.Add("Version", Type.GetType("System.String"))
        dt.Columns.Add("Observacion", Type.GetType("System.String"))
        dt.Columns.Add("FechaCreacion", Type.GetType("System.DateTime"))
        dt.Columns.Add("FechaObsoleta", Type.GetType("System.DateTime"))
        dt.Columns.Add("InstruccionSql", Type.GetType("System.String"))
        If Codigo Is Nothing Then Codigo = ""
        For Each dvi As DiccVista In Vistas
            If dvi.Propietario Is Nothing Then dvi.Propietario = ""
            If dvi.Vista Is Nothing Then dvi.Vista = ""
            If dvi.AliasVista Is Nothing Then dvi.AliasVista = ""
            If dvi.Descripcion Is Nothing Then dvi.Descripcion = ""
            If dvi.VistaReplica Is Nothing Then dvi.VistaReplica = ""
            If dvi.InstruccionSql Is Nothing Then dvi.InstruccionSql = ""
            If dvi.Observacion Is Nothing Then dvi.Observacion = ""
            ' Values are positional and must follow the column order above; dates that were never
            ' set are written as Date.MinValue.
            Dim ValoresFila() As Object = {Codigo, dvi.Propietario, dvi.Vista, dvi.AliasVista, dvi.Descripcion, dvi.Tipo.ToString, dvi.VistaReplica, dvi.Version.ToString, dvi.Observacion, dvi.FechaCreacion, dvi.FechaObsoleta, dvi.InstruccionSql}
            dt.Rows.Add(ValoresFila)
        Next
        Return dt
    End Function
    ''' <summary>
    ''' Procedure rows, built the same way as DtVistas. The date column is FechaObsoleto, the name
    ''' LeerProcedimientos reads back.
    ''' </summary>
    Public Function DtProcedimientos() As DataTable
        Dim dt As New DataTable("UtDiccionarioProcedimientos")
        dt.Columns.Add("Codigo", Type.GetType("System.String"))
        dt.Columns.Add("Propietario", Type.GetType("System.String"))
        dt.Columns.Add("Procedimiento", Type.GetType("System.String"))
        dt.Columns.Add("Descripcion", Type.GetType("System.String"))
        dt.Columns.Add("Tipo", Type.GetType("System.String"))
        dt.Columns.Add("Version", Type.GetType("System.String"))
        dt.Columns.Add("Observacion", Type.GetType("System.String"))
        dt.Columns.Add("FechaCreacion", Type.GetType("System.DateTime"))
        dt.Columns.Add("FechaObsoleto", Type.GetType("System.DateTime"))
        dt.Columns.Add("InstruccionSql", Type.GetType("System.String"))
        If Codigo Is Nothing Then Codigo = ""
        For Each dp As DiccProcedimiento In Procedimientos
            If dp.Propietario Is Nothing Then dp.Propietario = ""
            If dp.Procedimiento Is Nothing Then dp.Procedimiento = ""
            If dp.Descripcion Is Nothing Then dp.Descripcion = ""
            If dp.InstruccionSql Is Nothing Then dp.InstruccionSql = ""
            If dp.Observacion Is Nothing Then dp.Observacion = ""
            Dim ValoresFila() As Object = {Codigo, dp.Propietario, dp.Procedimiento, dp.Descripcion, dp.Tipo.ToString, dp.Version.ToString, dp.Observacion, dp.FechaCreacion, dp.FechaObsoleto, dp.InstruccionSql}
            dt.Rows.Add(ValoresFila)
        Next
        Return dt
    End Function
    ''' <summary>
    ''' Table rows without fields, which DtCampos writes separately. Owner and table name together
    ''' are the key LeerCampos uses to reattach the fields.
    ''' </summary>
    Public Function DtTablas() As DataTable
        Dim dt As New DataTable("UtDiccionarioTablas")
        dt.Columns.Add("Codigo", Type.GetType("System.String"))
        dt.Columns.Add("Propietario", Type.GetType("System.String"))
        dt.Columns.Add("Tabla", Type.GetType("System.String"))
        dt.Columns.Add("AliasTabla", Type.GetType("System.String"))
        dt.Columns.Add("Descripcion", Type.GetType("System.String"))
        dt.Columns.Add("Tipo", Type.GetType("System.String"))
        dt.Columns.Add("TablaReplica", Type.GetType("System.String"))
        dt.Columns.Add("Version", Type.GetType("System.String"))
        dt.Columns.Add("Observacion", Type.GetType("System.String"))
        dt.Columns.Add("FechaCreacion", Type.GetType("System.DateTime"))
        dt.Columns.Add("FechaObsoleta", Type.GetType("System.DateTime"))
        If Codigo Is Nothing Then Codigo = ""
        For Each dtc As DiccTabla In Tablas
            If dtc.Propietario Is Nothing Then dtc.Propietario = ""
            If dtc.Tabla Is Nothing Then dtc.Tabla = ""
            If dtc.AliasTabla Is Nothing Then dtc.AliasTabla = ""
            If dtc.Descripcion Is Nothing Then dtc.Descripcion = ""
            If dtc.TablaReplica Is Nothing Then dtc.TablaReplica = ""
            If dtc.Observacion Is Nothing Then dtc.Observacion = ""
            Dim ValoresFila() As Object = {Codigo, dtc.Propietario, dtc.Tabla, dtc.AliasTabla, dtc.Descripcion, dtc.Tipo.ToString, dtc.TablaReplica, dtc.Version.ToString, dtc.Observacion, dtc.FechaCreacion, dtc.FechaObsoleta}
            dt.Rows.Add(ValoresFila)
        Next
        Return dt
    End Function
    ''' <summary>
    ''' Flattens the Campos of every table into one table and copies the parent owner and table name
    ''' into each row, so LeerCampos can find the parent again. Orden is typed Int32 here, matching
    ''' the conversion LeerCampos applies on read.
    ''' </summary>
    Public Function DtCampos() As DataTable
        Dim dt As New DataTable("UtDiccionarioCampos")
        dt.Columns.Add("Codigo", Type.GetType("System.String"))
        dt.Columns.Add("Propietario", Type.GetType("System.String"))
        dt.Columns.Add("Tabla", Type.GetType("System.String"))
        dt.Columns.Add("Campo", Type.GetType("System.String"))
        dt.Columns.Add("Titulo", Type.GetType("System.String"))
        dt.Columns.Add("Descripcion", Type.GetType("System.String"))
        dt.Columns.Add("Orden", Type.GetType("System.Int32"))
        dt.Columns.Add("Tab", Type.GetType("System.String"))
        dt.Columns.Add("Grupo", Type.GetType("System.String"))
        dt.Columns.Add("EsClave", Type.GetType("System.Boolean"))
        dt.Columns.Add("EsUnico", Type.GetType("System.Boolean"))
        dt.Columns.Add("AdmiteNulos", Type.GetType("System.Boolean"))
        dt.Columns.Add("EsIdentidad", Type.GetType("System.Boolean"))
        dt.Columns.Add("ValorDefecto", Type.GetType("System.String"))
        dt.Columns.Add("ValoresPosibles", Type.GetType("System.String"))
        dt.Columns.Add("Tipo", Type.GetType("System.String"))
        dt.Columns.Add("Longitud", Type.GetType("System.Int32"))
        dt.Columns.Add("Precision", Type.GetType("System.Int32"))
        dt.Columns.Add("Escala", Type.GetType("System.Int32"))
        dt.Columns.Add("MaestroTabla", Type.GetType("System.String"))
        dt.Columns.Add("MaestroCampoId", Type.GetType("System.String"))
        dt.Columns.Add("MaestroCampoCodigo", Type.GetType("System.String"))
        dt.Columns.Add("MaestroCampoDescripcion", Type.GetType("System.String"))
        dt.Columns.Add("MaestroFiltro", Type.GetType("System.String"))
        dt.Columns.Add("Integridad", Type.GetType("System.Boolean"))
        dt.Columns.Add("TipoEditor", Type.GetType("System.String"))
        dt.Columns.Add("SoloLectura", Type.GetType("System.Boolean"))
        dt.Columns.Add("Version", Type.GetType("System.String"))
        dt.Columns.Add("Observacion", Type.GetType("System.String"))
        dt.Columns.Add("FechaCreacion", Type.GetType("System.DateTime"))
        dt.Columns.Add("FechaObsoleta", Type.GetType("System.DateTime"))
        If Codigo Is Nothing Then Codigo = ""
        For Each dtc As DiccTabla In Tablas
            If dtc.Propietario Is Nothing Then dtc.Propietario = ""
            If dtc.Tabla Is Nothing Then dtc.Tabla = ""
            ' Fields are written grouped by table, in list order, so a reader meets the rows of
            ' each table consecutively.
            For Each dcc As DiccTabla.DiccCampo In dtc.Campos
                If dcc.Campo Is Nothing Then dcc.Campo = ""
                If dcc.Titulo Is Nothing Then dcc.Titulo = ""
                If dcc.Descripcion Is Nothing Then dcc.Descripcion = ""
                If dcc.ValorDefecto Is Nothing Then dcc.ValorDefecto = ""
                If dcc.ValoresPosibles Is Nothing Then dcc.ValoresPosibles = ""
                If dcc.MaestroTabla Is Nothing Then dcc.MaestroTabla = ""
                If dcc.MaestroCampoId Is Nothing Then dcc.MaestroCampoId = ""
                If dcc.MaestroCampoCodigo Is Nothing Then dcc.MaestroCampoCodigo = ""
                If dcc.MaestroCampoDescripcion Is Nothing Then dcc.MaestroCampoDescripcion = ""
                If dcc.MaestroFiltro Is Nothing Then dcc.MaestroFiltro = ""
                If dcc.TipoEditor Is Nothing Then dcc.TipoEditor = ""
                If dcc.Observacion Is Nothing Then dcc.Observacion = ""
                ' Values are positional, one for each of the 31 columns declared above and in the
                ' same order. A new column needs its value at the matching position.
                Dim ValoresFila() As Object = {Codigo, dtc.Propietario, dtc.Tabla, dcc.Campo, dcc.Titulo, dcc.Descripcion, dcc.Orden, dcc.Tab, dcc.Grupo, dcc.EsClave, dcc.EsUnico, dcc.AdmiteNulos, dcc.EsIdentidad, dcc.ValorDefecto, dcc.ValoresPosibles, dcc.Tipo, dcc.Longitud, dcc.Precision, dcc.Escala, dcc.MaestroTabla, dcc.MaestroCampoId, dcc.MaestroCampoCodigo, dcc.MaestroCampoDescripcion, dcc.MaestroFiltro, dcc.Integridad, dcc.TipoEditor, dcc.SoloLectura, dcc.Version.ToString, dcc.Observacion, dcc.FechaCreacion, dcc.FechaObsoleto}
                dt.Rows.Add(ValoresFila)
            Next
        Next
        Return dt
    End Function

#End Region

    ''' <summary>
    ''' Shared writer for Grabar and ExportarDiccionario. FechaModificacion is stamped before DS
    ''' runs, so the header that is written carries the save time. WriteXml(path) writes the data
    ''' without a schema and replaces any existing file.
    ''' </summary>
    Private Function GrabarDiccionario(RutaArchivo As String) As Boolean
        If RutaArchivo = "" Then Throw New Exception("No se ha indicado el archivo")
        FechaModificacion = Now
        Me.DS.WriteXml(RutaArchivo)
        Return True
    End Function

    ''' <summary>
    ''' Saves to RutaArchivo, or to Archivo when that is empty, and stores the path on success. It
    ''' is refused after ImportarComplemento, so merged complements are never written through this
    ''' call. With ReemplazarSiExiste False, an existing file throws instead of being overwritten.
    ''' </summary>
    Public Function Grabar(Optional RutaArchivo As String = "", Optional ReemplazarSiExiste As Boolean = True) As Boolean
        If _ComplementosImportados Then Throw New Exception("No se puede grabar el diccionario, ya que se han importado complementos." & vbCrLf & "Utilice la función de 'Exportar diccionario' para grabar el conjunto con otro nombre.")
        If RutaArchivo = "" Then RutaArchivo = Archivo
        If IO.File.Exists(RutaArchivo) Then
            If Not ReemplazarSiExiste Then Throw New Exception("Ya existe el archivo " & RutaArchivo)
        End If
        If GrabarDiccionario(RutaArchivo) Then
            Archivo = RutaArchivo
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes to the given path without the complement check and without changing Archivo. A merged
    ''' dictionary can therefore be saved under another name while the instance still points at its
    ''' own file.
    ''' </summary>
    Public Function ExportarDiccionario(RutaArchivo As String, Optional ReemplazarSiExiste As Boolean = True) As Boolean
        If IO.File.Exists(RutaArchivo) Then
            If Not ReemplazarSiExiste Then Throw New Exception("Ya existe el archivo " & RutaArchivo)
        End If
        If GrabarDiccionario(RutaArchivo) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Merges a complement dictionary file into this one. The file is read into a separate instance
    ''' whose header Tipo must be Complemento; a file without a header keeps the default Principal
    ''' and is rejected. When log is passed, any error is appended to it and the result is False;
    ''' otherwise the error is rethrown.
    ''' </summary>
    Public Function ImportarComplemento(RutaArchivo As String, Optional ByRef log() As String = Nothing) As Boolean
        Try
            If RutaArchivo = "" Then Throw New Exception("No se ha indicado el archivo")
            If Not IO.File.Exists(RutaArchivo) Then Throw New Exception("Archivo '" & RutaArchivo & "' no encontrado")

            Dim Diccionario2 As New __Diccionario
            If Diccionario2.Leer(RutaArchivo) Then
                If Diccionario2.Tipo = TiposDiccionario.Principal Then
                    Throw New Exception("El diccionario '" & RutaArchivo & "' debería ser del tipo 'Complemento'")
                End If

                ' Set before merging, so a merge that fails part way still blocks Grabar.
                _ComplementosImportados = True

                ' A table absent here is added with all its fields. For a table already present,
                ' its own properties stay and fields merge by name, each complement field
                ' replacing the same-named one and moving to the end. For example, Id and Nombre
                ' here plus a complement with Nombre and Email end as Id, Nombre from the
                ' complement, then Email.
                For Each dt2 As DiccTabla In Diccionario2.Tablas
                    Dim dt1 As DiccTabla = Me.DimeTabla(dt2.Propietario & "." & dt2.Tabla)
                    If dt1 Is Nothing Then
                        Me.Tablas.Add(dt2)
                    Else
                        For Each dc2 As DiccTabla.DiccCampo In dt2.Campos
                            Dim dc1 As DiccTabla.DiccCampo = Me.DimeCampo(dt2.Propietario & "." & dt2.Tabla, dc2.Campo)
                            If Not dc1 Is Nothing Then dt1.Campos.Remove(dc1)
                            dt1.Campos.Add(dc2)
                        Next
                    End If
                Next

                ' Views and procedures are replaced whole when owner and name match, ignoring
                ' case; otherwise they are appended.
                For Each v2 As DiccVista In Diccionario2.Vistas
                    Dim v1 As DiccVista = Me.DimeVista(v2.Propietario & "." & v2.Vista)
                    If Not v1 Is Nothing Then Me.Vistas.Remove(v1)
                    Me.Vistas.Add(v2)
                Next

                For Each p2 As DiccProcedimiento In Diccionario2.Procedimientos
                    Dim p1 As DiccProcedimiento = Me.DimeProcedimiento(p2.Propietario & "." & p2.Procedimiento)
                    If Not p1 Is Nothing Then Me.Procedimientos.Remove(p1)
                    Me.Procedimientos.Add(p2)
                Next
                Return True
            Else
                Throw New Exception("Error leyendo el diccionario '" & RutaArchivo & "'")
            End If
        Catch ex As Exception
            If log Is Nothing Then
                Throw ex
            Else
                Datos.Array_Incrementar(log, ex.ToString)
                Return False
            End If
        End Try
    End Function

    ''' <summary>
    ''' Funcion que nos crea la estructura en comparación a los datos existentes en el diccionario.
    ''' </summary>
    ''' <param name="StrDb">Base de datos a la que nos tenemos que conectar.</param>
    ''' <param name="Log">Devuelve el log del proceso.</param>
    ''' <returns>Devolvemos verdadero/falso </returns>
    Public Function ComprobarEstructura(StrDb As __DB, Optional ByRef Log() As String = Nothing) As Boolean
        ' Builds an __Estructura from the dictionary: each table with its key list and description
        ' followed by its fields, then every view and every procedure. It returns the result of
        ' that object's ComprobarEstructura against StrDb. Log lines are added only when Log is
        ' passed; without a Log, failures are rethrown.
        Try
            If Not Log Is Nothing Then
                Datos.Array_Incrementar(Log, "·Proceso iniciado ".STR_PonEspacios(35, False, False) & Format(Now, "dd/MM/yyyy HH:mm:ss"))
                Datos.Array_Incrementar(Log, "")
            End If

            ' Stops early when the connection cannot be opened. The database name from StrDb.Info
            ' is passed along with every table, view and procedure.
            If Not StrDb.Conectar Then Throw New Exception("Error conectando al origen de datos")
            Dim StrEstructura As New __Estructura
            Dim baseDatos As String = StrDb.Info.Database
            If Not Log Is Nothing Then Datos.Array_Incrementar(Log, "· Conectado a " & baseDatos)

            For Each dt As DiccTabla In Tablas
                Dim diccTablaId As String = dt.Propietario
                Dim diccTabla As String = dt.Tabla
                Dim diccTablaReplica As String = dt.TablaReplica

                ' Key fields come as a comma-separated list from DimeCamposClave. A replica table
                ' takes the keys of the table named in TablaReplica under the same owner; if that
                ' table is not in the dictionary, the list stays empty.
                Dim diccCamposClaves As String = ""
                'Si tenemos una replica
                If diccTablaReplica <> "" Then
                    Dim diccT As DiccTabla = Me.DimeTabla(diccTablaId & "." & diccTablaReplica)

                    'Si la tabla de la replica existe
                    If Not diccT Is Nothing Then
                        diccCamposClaves = diccT.DimeCamposClave
                    End If
                Else
                    diccCamposClaves = dt.DimeCamposClave
                End If

                Dim EstR As __Estructura.EstructuraTabla
                EstR = StrEstructura.IncrementarTablas(baseDatos, diccTablaId, diccTabla, diccCamposClaves, dt.Descripcion, Log, diccTablaReplica)
                For Each dc As DiccTabla.DiccCampo In dt.Campos
                    Dim campo As String = dc.Campo
                    Dim tipo As String = dc.Tipo
                    Dim longitud As Integer = dc.Longitud
                    Dim precision As Integer = dc.Precision
                    Dim escala As Integer = dc.Escala

                    Dim EsClave As Boolean = dc.EsClave
                    Dim ValDef As String = dc.ValorDefecto

                    Dim EsNull As Boolean = dc.AdmiteNulos
                    Dim EsIdentidad As Boolean = dc.EsIdentidad
                    Dim EsUnico As Boolean = dc.EsUnico

                    Dim Integ As Boolean = dc.Integridad
                    ' A master table and field are passed only for fields with Integridad;
                    ' otherwise both go as empty strings. For example, Id "IdCliente" with code
                    ' "Codigo" passes IdCliente.
                    Dim MaestroT As String = ""
                    Dim MaestroC As String = ""
                    'Si es integridad
                    If Integ Then
                        MaestroT = dc.MaestroTabla
                        'Si me han indicado el id, utilizamos el id como el maestro de la clave
                        If dc.MaestroCampoId <> "" Then
                            MaestroC = dc.MaestroCampoId
                            'En el caso que no tengamos el id, buscamos el codigo 
                        Else
                            MaestroC = dc.MaestroCampoCodigo
                        End If
                    End If

                    'Incrementamos los campos de la estructura
                    EstR.IncrementarCampos(StrDb.TipoConexion, campo, tipo, longitud, precision, escala, EsClave, ValDef, EsNull, EsIdentidad, EsUnico, MaestroT, MaestroC, "")
                Next
                EstR = Nothing
            Next


            ' Views and procedures are passed with their stored SQL text and description only.
            For Each dvi As DiccVista In Vistas
                Dim vistaPropietario As String = dvi.Propietario
                Dim vista As String = dvi.Vista
                Dim vistaQuery As String = dvi.InstruccionSql
                Dim vistaDescripcion As String = dvi.Descripcion

                StrEstructura.IncrementarVistas(baseDatos, vistaPropietario, vista, vistaQuery, vistaDescripcion)
            Next

            For Each dp As DiccProcedimiento In Procedimientos
                Dim PropietarioId As String = dp.Propietario
                Dim ProcedimientoId As String = dp.Procedimiento
                Dim ProcedimientoQuery As String = dp.InstruccionSql
                Dim ProcedimientoDesc As String = dp.Descripcion

                StrEstructura.IncrementarProcedimientos(baseDatos, PropietarioId, ProcedimientoId, ProcedimientoQuery, ProcedimientoDesc)
            Next

            Dim Correcto As Boolean = StrEstructura.ComprobarEstructura(StrDb, Log)

            If Not Log Is Nothing Then
                Datos.Array_Incrementar(Log, "")
                Dim c As String
                If Correcto Then
                    c = "sin errores"
                Else
                    c = "con errores"
                End If
                ' The closing line reports "sin errores" or "con errores" from the structure
                ' check's result, padded and followed by a timestamp.
                Datos.Array_Incrementar(Log, "·Proceso finalizado " & c & " ".STR_PonEspacios(35, False, False) & Format(Now, "dd/MM/yyyy HH:mm:ss"))
            End If

            Return Correcto
        Catch ex As Exception
            If Log Is Nothing Then
                Throw ex
            Else
                Datos.Array_Incrementar(Log, ex.ToString)
                Return False
            End If
        End Try
    End Function

#Region "Cargar diccionario"

    ''' <summary>
    ''' Checks, ignoring case, whether a table contains a field. Only the first table matching owner
    ''' and name is searched, and a missing field there returns False without looking at later
    ''' tables of the same name. A null field name is treated as "".
    ''' </summary>
    Public Function Existe(dPropietario As String, tabla As String, campo As String) As Boolean
        If campo Is Nothing Then campo = ""
        For Each dt As DiccTabla In Tablas
            If dt.Propietario.ToUpper = dPropietario.ToUpper And dt.Tabla.ToUpper = tabla.ToUpper Then
                For Each dc As DiccTabla.DiccCampo In dt.Campos
                    If dc.Campo Is Nothing Then dc.Campo = ""
                    If dc.Campo.ToUpper = campo.ToUpper Then Return True
                Next
                Return False
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' True when any table, view or procedure has this owner and name, checked in that order. The
    ''' owner must match, ignoring case, and an empty owner matches only an empty owner.
    ''' </summary>
    Public Function Existe(dPropietario As String, TablaVistaProc As String) As Boolean
        For Each dt As DiccTabla In Tablas
            If dt.Propietario.ToUpper = dPropietario.ToUpper And dt.Tabla.ToUpper = TablaVistaProc.ToUpper Then
                Return True
            End If
        Next
        For Each v As DiccVista In Vistas
            If v.Propietario.ToUpper = dPropietario.ToUpper And v.Vista.ToUpper = TablaVistaProc.ToUpper Then
                Return True
            End If
        Next
        For Each p As DiccProcedimiento In Procedimientos
            If p.Propietario.ToUpper = dPropietario.ToUpper And p.Procedimiento.ToUpper = TablaVistaProc.ToUpper Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Searches the given table by field name, ignoring case, and returns Nothing for a null table
    ''' or no match. As a side effect, null field names in the list are replaced by "".
    ''' </summary>
    Public Function DimeCampo(dTabla As __Diccionario.DiccTabla, campo As String) As DiccTabla.DiccCampo
        If campo Is Nothing Then campo = ""
        If Not dTabla Is Nothing Then
            For Each dt As DiccTabla.DiccCampo In dTabla.Campos
                If dt.Campo Is Nothing Then dt.Campo = ""
                If dt.Campo.ToUpper = campo.ToUpper Then Return dt
            Next
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Resolves the table through DimeTabla, so PropietarioTabla accepts the same "owner.table" or
    ''' bare-name forms.
    ''' </summary>
    Public Function DimeCampo(PropietarioTabla As String, campo As String) As DiccTabla.DiccCampo
        If campo Is Nothing Then campo = ""
        Dim dTabla As __Diccionario.DiccTabla = DimeTabla(PropietarioTabla)
        Return DimeCampo(dTabla, campo)
    End Function
    ''' <summary>
    ''' The key is "owner.table" or a bare table name. With a dot, the owner comes from Datos.VCad.
    ''' Without one, the owner stays empty and the first table of that name under any owner is
    ''' returned, so "Clientes" finds dbo.Clientes. Comparisons ignore case.
    ''' </summary>
    Public Function DimeTabla(PropietarioTabla As String) As DiccTabla
        Dim Tabla As String = PropietarioTabla
        Dim Propietario As String = ""
        If InStr(Tabla, ".", vbTextCompare) > 0 Then
            Propietario = Datos.VCad(Tabla, ".")
        End If
        For Each dt As DiccTabla In Tablas
            If dt.Tabla.ToUpper = Tabla.ToUpper Then
                If Propietario = "" OrElse dt.Propietario.ToUpper = Propietario.ToUpper Then
                    Return dt
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Unlike DimeTabla, the owner must match even when empty. "V1" finds only a view whose owner
    ''' is "", which is how views loaded from MySQL are stored.
    ''' </summary>
    Public Function DimeVista(PropietarioVista As String) As DiccVista
        Dim Vista As String = PropietarioVista
        Dim Propietario As String = ""
        If InStr(Vista, ".", vbTextCompare) > 0 Then
            Propietario = Datos.VCad(Vista, ".")
        End If
        For Each dp As DiccVista In Vistas
            If dp.Propietario.ToUpper = Propietario.ToUpper And dp.Vista.ToUpper = Vista.ToUpper Then
                Return dp
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Same owner rule as DimeVista, applied to procedures.
    ''' </summary>
    Public Function DimeProcedimiento(PropietarioProcedimiento As String) As DiccProcedimiento
        Dim Procedimiento As String = PropietarioProcedimiento
        Dim Propietario As String = ""
        If InStr(Procedimiento, ".", vbTextCompare) > 0 Then
            Propietario = Datos.VCad(Procedimiento, ".")
        End If
        For Each dp As DiccProcedimiento In Procedimientos
            If dp.Propietario.ToUpper = Propietario.ToUpper And dp.Procedimiento.ToUpper = Procedimiento.ToUpper Then
                Return dp
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills the lists from the live database schema: tables with their fields, then views, then
    ''' procedures. With ComprobarDatosExistentes, known entries are kept and differences are
    ''' appended to msgInfo; without it, everything found is appended even if already present. An
    ''' empty database name is asked for through InputBox. The result is True when table loading and
    ''' view loading both returned True.
    ''' </summary>
    Public Function CargarDiccionario(db As __DB, Optional ComprobarDatosExistentes As Boolean = False, Optional ByRef msgInfo As String = "") As Boolean
        Dim baseDatos As String = db.Info.Database
        If baseDatos = "" Then baseDatos = InputBox("Base de datos")
        Dim a1 As Boolean = CargarTablas(db, baseDatos, ComprobarDatosExistentes, msgInfo)
        Dim a2 As Boolean = CargarVistas(db, baseDatos, ComprobarDatosExistentes, msgInfo)
        Dim a3 As Boolean = CargarProcedimientos(db, baseDatos, ComprobarDatosExistentes, msgInfo)
        FechaModificacion = Now
        If a1 And a2 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the table list for baseDatos and makes sure each table has a DiccTabla. New entries
    ''' are described by their own name, set at version 1.0 and dated now. Fields are then loaded
    ''' for every table, whether new or existing.
    ''' </summary>
    Private Function CargarTablas(db As __DB, baseDatos As String, Optional comprobarDatosExistentes As Boolean = False, Optional ByRef msgInfo As String = "") As Boolean
        Dim dt As DataTable = db.Info.DimeSchema_Table(baseDatos)
        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                Dim Propietario As String
                ' Each provider's schema names its owner column differently.
                If db.TipoConexion = __DB.TiposConexion.Oracle Then
                    Propietario = dr("OWNER").ToString
                ElseIf db.TipoConexion = __DB.TiposConexion.MySql Then
                    ' MySQL's TABLE_SCHEMA is the database itself, not an owner: the table goes
                    ' into the database that is checked.
                    Propietario = ""
                Else
                    Propietario = dr("TABLE_SCHEMA").ToString
                End If
                Dim Tabla As String = dr("TABLE_NAME").ToString
                Dim dternl As DiccTabla = Nothing
                If comprobarDatosExistentes Then dternl = Me.DimeTabla(Propietario & "." & Tabla)
                If dternl Is Nothing Then
                    dternl = New DiccTabla
                    dternl.Propietario = Propietario
                    dternl.Tabla = Tabla
                    dternl.AliasTabla = ""
                    dternl.Descripcion = dternl.Tabla
                    dternl.Version = New Version(1, 0)
                    dternl.FechaCreacion = Now
                    Tablas.Add(dternl)
                End If
                CargarCampos(db, dternl, comprobarDatosExistentes, msgInfo)
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Overload that finds the table by owner and name. When the table is not in the dictionary,
    ''' the next overload does nothing and returns True.
    ''' </summary>
    Private Function CargarCampos(db As __DB, Propietario As String, NombreTabla As String, Optional ComprobarDatosExistentes As Boolean = False, Optional ByRef msgInfo As String = "") As Boolean
        Dim TablaCarga As DiccTabla = Me.DimeTabla(Propietario & "." & NombreTabla)
        Return CargarCampos(db, TablaCarga, ComprobarDatosExistentes, msgInfo)
    End Function
    ''' <summary>
    ''' Discovers the fields by asking __DB for the schema of SELECT * on the table, which gives one
    ''' row per column. New fields are appended with defaults, while existing fields are only
    ''' compared, never changed. Any error is rethrown wrapped with the message "Cargando campos".
    ''' </summary>
    Private Function CargarCampos(db As __DB, dTabla As DiccTabla, Optional ComprobarDatosExistentes As Boolean = False, Optional ByRef msgInfo As String = "") As Boolean
        Try
            If Not dTabla Is Nothing Then
                Dim Propietario As String = dTabla.Propietario
                Dim Tabla As String = dTabla.Tabla
                Dim TablaCompletaSql As String = ""
                ' For SQL Server and Oracle the names are wrapped in double quotes: owner dbo and
                ' table Clientes give "dbo"."Clientes", and an empty owner leaves only the quoted
                ' table. Other providers use the bare table name.
                If db.TipoConexion = __DB.TiposConexion.SQL Or db.TipoConexion = __DB.TiposConexion.Oracle Then
                    If Propietario <> "" Then
                        TablaCompletaSql = Chr(34) & Propietario & Chr(34) & "."
                    End If
                    TablaCompletaSql = TablaCompletaSql & Chr(34) & Tabla & Chr(34)
                Else
                    TablaCompletaSql = Tabla
                End If
                Dim sqlCampos As String = "SELECT * FROM " & TablaCompletaSql ' lo hago contra la tabla directamente para ver los campos con integridad
                Dim dt As DataTable = db.DimeSchemaTable(sqlCampos)

                If Not dt Is Nothing Then
                    For Each r2 As DataRow In dt.Rows

                        Dim Campo As String = r2("BaseColumnName").ToString
                        Dim CampoTitulo As String = r2("ColumnName").ToString    ' Coge el alias que le hayan puesto en la instruccion sql para que sea el titulo
                        Dim Tipo As String
                        ' The source of the type name differs by provider; for MySQL, TipoMySql
                        ' turns the numeric ProviderType into an SQL name.
                        Select Case db.TipoConexion
                            Case __DB.TiposConexion.Oracle : Tipo = r2("DataType").ToString
                            Case __DB.TiposConexion.MySql : Tipo = TipoMySql(CType(r2("ProviderType"), MySql.Data.MySqlClient.MySqlDbType)) ' MySQL's schema has no DataTypeName
                            Case Else : Tipo = r2("DataTypeName").ToString
                        End Select
                        Dim longitud As Integer = __DB.__A_Integer(r2("ColumnSize"))
                        ' A column without alias text takes its base name as the title.
                        If CampoTitulo = "" Then CampoTitulo = Campo

                        Dim ObtenerCampo As Boolean = True

                        If ComprobarDatosExistentes Then
                            Dim dc As DiccTabla.DiccCampo = DimeCampo(dTabla, Campo)
                            If Not dc Is Nothing Then
                                Dim dif As Boolean = False
                                ' A type difference is ignored when the database type is the
                                ' dictionary type with an N prefix, so dictionary VARCHAR matches
                                ' database NVARCHAR. Length is compared only when the type names
                                ' are equal, and then reported only for VARCHAR and NVARCHAR.
                                ' VARCHAR(50) against NVARCHAR(100) is not reported, but
                                ' VARCHAR(50) against VARCHAR(100) is.
                                If Tipo.ToUpper <> dc.Tipo.ToUpper Then
                                    If "N" & dc.Tipo.ToUpper = Tipo.ToUpper Then
                                        dif = False
                                    Else
                                        dif = True
                                    End If
                                Else
                                    If longitud = dc.Longitud Then
                                    Else
                                        Select Case Tipo.ToUpper
                                            Case "VARCHAR", "NVARCHAR" : dif = True
                                        End Select
                                    End If
                                End If
                                If dif Then
                                    msgInfo = msgInfo & vbCrLf & " *** " & Tabla & "." & Campo & " *** Existente: " & Tipo & "(" & longitud.ToString & ")" & "   Debería ser según diccionario: " & dc.Tipo & "(" & dc.Longitud.ToString & ")"
                                End If
                                ' An existing field is never replaced, whether or not it differs.
                                ObtenerCampo = False
                            End If
                        End If

                        If ObtenerCampo Then
                            ' A new field takes its order, key, uniqueness, nullability and sizes
                            ' from the schema row. Every setting that exists only in the
                            ' dictionary starts empty or False, and Version starts at 0.0, whereas
                            ' new tables and views start at 1.0.
                            Dim dc As New DiccTabla.DiccCampo
                            dc.Campo = Campo
                            dc.Titulo = CampoTitulo
                            dc.Descripcion = CampoTitulo
                            dc.Orden = __DB.__A_Integer(r2("ColumnOrdinal"))
                            dc.EsClave = __DB.__A_Boolean(r2("IsKey"))
                            dc.EsUnico = __DB.__A_Boolean(r2("IsUnique"))

                            ' SQL Server reports identity through IsIdentity. Other providers are
                            ' read through IsAutoIncrement, and a schema without that column gives
                            ' False.
                            Select Case db.TipoConexion
                                Case __DB.TiposConexion.SQL : dc.EsIdentidad = __DB.__A_Boolean(r2("IsIdentity"))
                                Case Else
                                    Try
                                        dc.EsIdentidad = __DB.__A_Boolean(r2("IsAutoIncrement"))
                                    Catch ex As Exception
                                        dc.EsIdentidad = False
                                    End Try
                            End Select

                            dc.AdmiteNulos = __DB.__A_Boolean(r2("AllowDBNull"))
                            dc.Tipo = Tipo
                            dc.Longitud = longitud
                            dc.Precision = __DB.__A_Integer(r2("NumericPrecision"))
                            dc.Escala = __DB.__A_Integer(r2("NumericScale"))
                            dc.FechaCreacion = Now
                            dc.Integridad = False
                            dc.MaestroCampoId = ""
                            dc.MaestroCampoCodigo = ""
                            dc.MaestroTabla = ""
                            dc.MaestroCampoDescripcion = ""
                            dc.MaestroFiltro = ""
                            dc.Observacion = ""
                            dc.TipoEditor = ""
                            dc.SoloLectura = False
                            dc.ValorDefecto = ""
                            dc.ValoresPosibles = ""
                            dc.Version = New Version
                            dTabla.Campos.Add(dc)
                        End If
                    Next
                End If
            End If
            Return True
        Catch ex As Exception
            Throw New Exception("Cargando campos", ex)
        End Try
    End Function

    ''' <summary>
    ''' The SQL name of a MySQL provider type, as CREATE TABLE takes it. For example, Int32 gives
    ''' INT and VarString VARCHAR; names that are already SQL, such as Double or Date, are
    ''' upper-cased.
    ''' </summary>
    Private Shared Function TipoMySql(t As MySql.Data.MySqlClient.MySqlDbType) As String
        ' Signed and unsigned variants map to the same name, so UInt32 and Int32 both give INT and
        ' the type text does not carry the unsigned attribute.
        Select Case t
            Case MySql.Data.MySqlClient.MySqlDbType.Int32, MySql.Data.MySqlClient.MySqlDbType.UInt32 : Return "INT"
            Case MySql.Data.MySqlClient.MySqlDbType.Int64, MySql.Data.MySqlClient.MySqlDbType.UInt64 : Return "BIGINT"
            Case MySql.Data.MySqlClient.MySqlDbType.Int24, MySql.Data.MySqlClient.MySqlDbType.UInt24 : Return "MEDIUMINT"
            Case MySql.Data.MySqlClient.MySqlDbType.Int16, MySql.Data.MySqlClient.MySqlDbType.UInt16 : Return "SMALLINT"
            Case MySql.Data.MySqlClient.MySqlDbType.Byte, MySql.Data.MySqlClient.MySqlDbType.UByte : Return "TINYINT"
            Case MySql.Data.MySqlClient.MySqlDbType.NewDecimal : Return "DECIMAL"
            Case MySql.Data.MySqlClient.MySqlDbType.VarString, MySql.Data.MySqlClient.MySqlDbType.String : Return "VARCHAR" ' CHAR too, to keep its length
            Case Else : Return t.ToString.ToUpper
        End Select
    End Function

    ''' <summary>
    ''' Reads the view list with each view's definition. Under comprobarDatosExistentes, a known
    ''' view is compared after trimming and, if still different, again after cutting the database
    ''' text down to its SELECT. Only the difference is reported; the stored text is kept. Unknown
    ''' views are added with the same cut applied.
    ''' </summary>
    Private Function CargarVistas(db As __DB, baseDatos As String, comprobarDatosExistentes As Boolean, Optional ByRef msgInfo As String = "") As Boolean
        Dim dt As DataTable = db.Info.DimeSchema_Views(baseDatos)
        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                ' As for tables, MySQL's TABLE_SCHEMA is the database, not an owner.
                Dim vistaPropietario As String = If(db.TipoConexion = __DB.TiposConexion.MySql, "", dr.Item("TABLE_SCHEMA").ToString)
                Dim vista As String = dr.Item("TABLE_NAME").ToString
                Dim VistaQuery As String = dr.Item("VIEW_DEFINITION").ToString

                Dim don As DiccVista = Nothing
                If comprobarDatosExistentes Then
                    don = DimeVista(vistaPropietario & "." & vista)
                    If Not don Is Nothing Then
                        If don.InstruccionSql.Trim <> VistaQuery.Trim Then
                            Dim SqlDiccCompara As String = VistaQuery
                            Dim p As Integer = InStr(SqlDiccCompara, "SELECT ", CompareMethod.Text)
                            ' p2 is 12 plus the owner length, 1 for the dot, the view length and
                            ' 3. For owner dbo and view V1, p2 = 12+3+1+2+3 = 21, so the text is
                            ' cut only if SELECT starts at a position from 20 to 25. "CREATE VIEW
                            ' dbo.V1 AS SELECT ..." has it at 23, leaving "SELECT ...".
                            Dim p2 As Integer = 12 + don.Propietario.Length + 1 + don.Vista.Length + 3
                            If p >= p2 - 1 And p <= p2 + 4 Then ' Varia en función de si lleva o no la palabra "Create" y si la va con excesivos espacios entre medias
                                SqlDiccCompara = SqlDiccCompara.Substring(p - 1)
                            End If
                            If don.InstruccionSql.Trim <> SqlDiccCompara.Trim Then
                                msgInfo = msgInfo & vbCrLf & " *** Vista existente:" & vbCrLf & SqlDiccCompara & vbCrLf & vbCrLf & " *** Debería ser según diccionario:" & don.InstruccionSql & vbCrLf
                            End If
                        End If
                    End If
                End If
                If don Is Nothing Then
                    don = New DiccVista
                    don.Propietario = vistaPropietario
                    don.Vista = vista
                    don.AliasVista = ""
                    don.Descripcion = don.Vista
                    don.Version = New Version(1, 0)
                    don.FechaCreacion = Now
                    don.InstruccionSql = VistaQuery
                    ' The same cut applies to new views. When SELECT is absent, InStr gives 0,
                    ' which lies outside the window, so the text is kept whole.
                    Dim p As Integer = InStr(don.InstruccionSql, "SELECT ", CompareMethod.Text)
                    Dim p2 As Integer = 12 + don.Propietario.Length + 1 + don.Vista.Length + 3
                    If p >= p2 - 1 And p <= p2 + 4 Then ' Varia en función de si lleva o no la palabra "Create" y si la va con excesivos espacios entre medias
                        don.InstruccionSql = don.InstruccionSql.Substring(p - 1)
                    End If
                    Vistas.Add(don)
                End If
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Procedures take ROUTINE_SCHEMA as owner for every provider, MySQL included, unlike tables
    ''' and views. Known procedures are compared on trimmed text only, with no header cut, and
    ''' differences are reported in msgInfo. Unknown procedures are added at version 1.0.
    ''' </summary>
    Private Function CargarProcedimientos(db As __DB, BaseDatos As String, comprobarDatosExistentes As Boolean, Optional ByRef msgInfo As String = "") As Boolean
        Dim dt As DataTable = db.Info.DimeSchema_Procedures(BaseDatos)
        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                Dim dPropietario As String = dr.Item("ROUTINE_SCHEMA").ToString
                Dim dProcedimiento As String = dr.Item("ROUTINE_NAME").ToString
                Dim dProcedimientoQuery As String = dr.Item("ROUTINE_DEFINITION").ToString
                Dim don As DiccProcedimiento = Nothing
                If comprobarDatosExistentes Then
                    don = DimeProcedimiento(dPropietario & "." & dProcedimiento)
                    If Not don Is Nothing Then
                        If don.InstruccionSql.Trim <> dProcedimientoQuery.Trim Then
                            msgInfo = msgInfo & vbCrLf & " *** " & don.Procedimiento & " *** Procedimiento existente:" & vbCrLf & dProcedimientoQuery & vbCrLf & vbCrLf & " *** Debería ser según diccionario:" & don.InstruccionSql & vbCrLf
                        End If
                    End If
                End If
                If don Is Nothing Then
                    don = New DiccProcedimiento
                    don.Propietario = dPropietario
                    don.Procedimiento = dProcedimiento
                    don.Descripcion = don.Procedimiento
                    don.Version = New Version(1, 0)
                    don.FechaCreacion = Now
                    don.InstruccionSql = dProcedimientoQuery
                    Procedimientos.Add(don)
                End If
            Next
        End If
        Return True
    End Function
#End Region

    ''' <summary>
    ''' View entry. DtVistas writes its properties, and LeerVistas and CargarVistas fill them.
    ''' </summary>
    Public Class DiccVista
        Public Property Propietario As String
        Public Property Vista As String
        Public Property AliasVista As String
        Public Property Descripcion As String
        Public Property Tipo As TiposVista
        Public Enum TiposVista
            General = 0
            Maestro = 1
            Replica = 2
        End Enum
        Public Property VistaReplica As String
        ''' <summary>
        ''' Starts at 0.0 rather than Nothing, so a freshly created entry writes "0.0" through
        ''' Version.ToString.
        ''' </summary>
        Public Property Version As Version = New Version
        Public Property FechaCreacion As Date
        Public Property FechaObsoleta As Date
        Public Property Observacion As String
        Public Property InstruccionSql As String
    End Class
    ''' <summary>
    ''' Procedure entry. Its obsolescence date is named FechaObsoleto, matching the column of the
    ''' procedure table.
    ''' </summary>
    Public Class DiccProcedimiento
        Public Property Propietario As String
        Public Property Procedimiento As String
        Public Property Descripcion As String
        Public Property Tipo As TiposProcedimiento
        Public Enum TiposProcedimiento
            General = 0
            Maestro = 1
            Replica = 2
        End Enum
        Public Property Version As Version = New Version
        Public Property FechaCreacion As Date
        Public Property FechaObsoleto As Date
        Public Property Observacion As String
        Public Property InstruccionSql As String
    End Class
    ''' <summary>
    ''' Table entry that owns its fields in Campos. TablaReplica names another dictionary table
    ''' under the same owner, and ComprobarEstructura uses that table's key fields for this one.
    ''' </summary>
    Public Class DiccTabla
        Public Property Propietario As String
        Public Property Tabla As String
        Public Property AliasTabla As String
        Public Property Descripcion As String
        Public Property Tipo As TiposTabla
        Public Enum TiposTabla
            General = 0
            Maestro = 1
            Replica = 2
        End Enum
        Public Property TablaReplica As String
        Public Property Version As Version = New Version
        Public Property FechaCreacion As Date
        Public Property FechaObsoleta As Date
        Public Property Observacion As String

        ''' <summary>
        ''' Joins the names of the key fields with commas, in list order: key fields Id and Linea
        ''' give "Id,Linea", and no keys give "".
        ''' </summary>
        Public Function DimeCamposClave() As String
            Dim CC As String = ""
            For Each r2 As DiccCampo In Campos
                If r2.EsClave Then
                    If CC <> "" Then CC = CC & ","
                    CC = CC & r2.Campo
                End If
            Next
            Return CC
        End Function

        'Ponemos el campo de orden a los campos que ya tenga indicado
        Public Function RecalcularOrden() As Boolean
            ' Renumbers Orden to 0..n-1 while keeping the existing relative order. For each target
            ' from 0 up, the first field already at that value keeps it, and every later field at
            ' or below the target moves to target+1. If no field holds the target, the field with
            ' the smallest larger Orden, first in the list on ties, moves down to it. Negative
            ' values count as 0. Orders 5, 5, 2 become 1, 2, 0.
            Dim orden As Integer = -1
            Dim nC As Integer = Campos.Count
            Dim c As Integer
            For orden = 0 To nC - 1 Step 1
                Dim EC As Boolean = False
                Dim Ord2 As DiccCampo = Nothing
                Dim CN As Integer = 999999999
                For c = 0 To nC - 1
                    Dim dc2 As DiccCampo = Campos.Item(c)
                    If dc2.Orden < 0 Then dc2.Orden = 0
                    If EC = False Then
                        If dc2.Orden = orden Then
                            EC = True
                            ' Pushing later duplicates up lets the next pass place them: orders 0,
                            ' 0, 1 become 0, 1, 1 in this pass and 0, 1, 2 after the pass for 1.
                            For c2 As Integer = c + 1 To nC - 1
                                If Campos.Item(c2).Orden > orden Then
                                Else
                                    Campos.Item(c2).Orden = orden + 1
                                End If
                            Next
                        ElseIf dc2.Orden > orden And dc2.Orden < CN Then
                            CN = dc2.Orden
                            Ord2 = dc2
                        End If
                    End If
                Next
                If EC = False Then
                    If Not Ord2 Is Nothing Then Ord2.Orden = orden
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' Field list of the table. The list order is the write order in DtCampos, while Orden is a
        ''' separate number that DvCampos sorts on and RecalcularOrden renumbers.
        ''' </summary>
        Public Campos As New List(Of DiccCampo)

        ''' <summary>
        ''' One field definition. For fields with Integridad, ComprobarEstructura passes
        ''' MaestroTabla together with MaestroCampoId, or MaestroCampoCodigo when the Id is empty.
        ''' </summary>
        Public Class DiccCampo
            Public Property Campo As String
            Public Property Orden As Integer
            Public Property Titulo As String
            Public Property Descripcion As String
            Public Property Tab As String
            Public Property Grupo As String
            Public Property EsClave As Boolean
            Public Property EsUnico As Boolean
            ''' <summary>
            ''' Nullable by default, so a field created in code accepts nulls unless set otherwise;
            ''' reading from a file or a schema overwrites the value.
            ''' </summary>
            Public Property AdmiteNulos As Boolean = True
            Public Property EsIdentidad As Boolean
            Public Property ValorDefecto As String
            Public Property ValoresPosibles As String
            Public Property Tipo As String
            Public Property Longitud As Integer
            Public Property Precision As Integer
            Public Property Escala As Integer
            Public Property MaestroTabla As String
            Public Property MaestroCampoId As String
            Public Property MaestroCampoCodigo As String
            Public Property MaestroCampoDescripcion As String
            Public Property MaestroFiltro As String
            Public Property Integridad As Boolean
            Public Property TipoEditor As String
            Public Property SoloLectura As Boolean
            Public Property Version As New Version
            Public Property FechaCreacion As Date
            Public Property FechaObsoleto As Date
            Public Property Observacion As String
        End Class
    End Class

End Class
