' Holds a list of named database connections (__DB) and moves it between the application
' configuration parameters, an INI-style text file and a ComboBox. Every loader adds entries
' through Add, which keeps names unique without regard to case by adding a _001 to _999 suffix.
' __CargarConexiones_Ini parses the file first and then appends the configuration entries, so file
' entries keep their names and a configuration entry with a clashing name gets renamed.
' GrabarLista_Ini writes the same section layout that the file parser reads, so a saved list can
' be loaded again.
Imports TallaVik
Public Class __Datos
    '--------------------------------------------------
    'Colección de cnx
    Public Class __ColDB
        Implements ICollection(Of __DB)
        ''' <summary>
        ''' Backing list; CargarConexiones_Ini replaces it as a whole, and Col returns this same
        ''' instance, so items added through Col skip the renaming done by Add.
        ''' </summary>
        Private _Col As New List(Of __DB)
#Region "Lista de conexiones"
        ''' <summary>
        ''' Linear search comparing both names after ToUpper, so "cnx" finds "CNX"; returns the
        ''' first match or Nothing. NombreConexion must not be Nothing.
        ''' </summary>
        Public Function DB(NombreConexion As String) As __DB
            For Each Cnx As __DB In _Col
                If NombreConexion.ToUpper = Cnx.CnxNombre.ToUpper Then Return Cnx
            Next
            Return Nothing
        End Function
        Public Function Existe(NombreConexion As String) As Boolean
            Dim DB As __DB = Me.DB(NombreConexion)
            If DB Is Nothing Then Return False Else Return True
        End Function

        Public Sub Add(item As __DB) Implements ICollection(Of __DB).Add
            ' An unnamed connection is called "CNX" before the uniqueness check.
            If item.CnxNombre = "" Then item.CnxNombre = "CNX"

            Dim ModificarNombre As String = item.CnxNombre
            Dim c As Integer
            ' Renames the caller's own object. Example: adding "Ventas" when "Ventas" and
            ' "Ventas_001" exist tries c=1 (taken), then c=2, and stores it as "Ventas_002"; after
            ' 999 taken suffixes it throws.
            If Existe(ModificarNombre) Then
                Do
                    c += 1
                    If c > 999 Then Throw New System.Exception("Nombre de conexión incorrecto")
                    Dim Nombre_c As String = ModificarNombre & "_" & Format(c, "000")
                    If Not Existe(Nombre_c) Then
                        item.CnxNombre = Nombre_c
                        Exit Do
                    End If

                Loop

            End If

            _Col.Add(item)
        End Sub

        Public Sub Clear() Implements ICollection(Of __DB).Clear
            _Col.Clear()
        End Sub

        ''' <summary>
        ''' Compares references, not names, so a different object with the same name returns False.
        ''' </summary>
        Public Function Contains(item As __DB) As Boolean Implements ICollection(Of __DB).Contains
            For Each oDB As __DB In _Col
                If oDB Is item Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' Does no bounds checks; the array needs Count free slots from arrayIndex, or the
        ''' assignment throws IndexOutOfRangeException.
        ''' </summary>
        Public Sub CopyTo(array() As __DB, arrayIndex As Integer) Implements ICollection(Of __DB).CopyTo
            For Each DB As __DB In _Col
                array(arrayIndex) = DB
                arrayIndex += 1
            Next
        End Sub

        Public ReadOnly Property Count As Integer Implements ICollection(Of __DB).Count
            Get
                Return _Col.Count
            End Get
        End Property

        Public Function Remove(item As __DB) As Boolean Implements ICollection(Of __DB).Remove
            Return _Col.Remove(item)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of __DB) Implements IEnumerable(Of __DB).GetEnumerator
            Return _Col.GetEnumerator
        End Function

        Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _Col.GetEnumerator
        End Function

        Public ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of __DB).IsReadOnly
            Get
                Return False
            End Get
        End Property


#End Region

#Region "Cargar Conexiones Config"
        ''' <summary>
        ''' Reads ten slots: keys without a suffix (c=0), then the suffixes 1 to 9. A slot with an
        ''' empty CadenaConexion is skipped, so gaps are allowed. Returns Nothing, not an empty
        ''' collection, when no slot has a string. Entries get a timeout of 45 and an empty user and
        ''' company.
        ''' </summary>
        Public Shared Function __CargarConexiones_Config() As __ColDB
            Dim ColCnx As __ColDB = Nothing
            Dim c As Integer = 0
            Dim Cargada As Boolean
            Do
                Dim Indice As String = ""
                If c > 0 Then Indice = c.ToString

                Dim Nombre As String = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("NombreConexion" & Indice)
                Dim Tipo As String = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("TipoConexion" & Indice)
                Dim Cadena As String = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("CadenaConexion" & Indice)

                If Cadena <> "" Then
                    If Not Cargada Then
                        ColCnx = New __ColDB
                        Cargada = True
                    End If
                    Dim TipoC As EVROLIN.__DB.TiposConexion = EVROLIN.__DB.__DimeTipoConexion(Tipo)
                    Dim NuevaConexion As New __DB(TipoC, Cadena, Nombre, Nothing, "", "", 45, "")
                    ColCnx.Add(NuevaConexion)
                End If
                c += 1
            Loop While c <= 9

            Return ColCnx

        End Function
#End Region
        '---------------------------------------------------
#Region "Cargar Conexiones Ini"
        ''' <summary>
        ''' Cnx is ByRef so the collection is created only when the first non-empty string arrives;
        ''' an empty Cadena adds nothing and returns False.
        ''' </summary>
        Private Shared Function Add(ByRef Cnx As __ColDB, ByRef Nombre As String, ByRef Cadena As String, ByRef Tipo As String, ByRef TimeOut As Integer, Usuario As String, Empresa As String) As Boolean
            If Cadena = "" Then Return False
            If Cnx Is Nothing Then Cnx = New __ColDB
            Dim TipoC As EVROLIN.__DB.TiposConexion = EVROLIN.__DB.__DimeTipoConexion(Tipo)
            Dim NuevaConexion As New __DB(TipoC, Cadena, Nombre, Nothing, Usuario, "", TimeOut, Empresa)
            Cnx.Add(NuevaConexion)
            Return True
        End Function
        ''' <summary>
        ''' Replaces the current list completely; returns True, and failures arrive as exceptions
        ''' from __CargarConexiones_Ini.
        ''' </summary>
        Public Function CargarConexiones_Ini(rutaArchivo As String) As Boolean
            _Col = __CargarConexiones_Ini(rutaArchivo)
            Return True
        End Function
        Public ReadOnly Property Col As List(Of __DB)
            Get
                Return _Col
            End Get
        End Property

        Public Shared Function __CargarConexiones_Ini(rutaArchivo As String) As List(Of __DB)

            Try
                Dim ColCnx As __ColDB = Nothing
                Dim Cargada As Boolean

                If IO.File.Exists(rutaArchivo) Then

                    Dim texto As String = IO.File.ReadAllText(rutaArchivo)
                    ' Turns CRLF into LF so splitting on LF handles files with either line ending.
                    texto = texto.Replace(vbCrLf, vbLf)
                    Dim filas As String() = texto.Split(vbLf)

                    'llevar a cabo la carga de conexiones
                    Dim NumCnx As Integer = 0
                    Dim Nombre As String = ""
                    Dim Cadena As String = ""
                    Dim Tipo As String = ""
                    ' 45 is the default timeout here, after each reset, and in GrabarLista_Ini,
                    ' which leaves out TimeOut=45.
                    Dim TimeOut As Integer = 45
                    Dim Empresa As String = ""
                    Dim Usuario As String = ""
                    For Each fila_Cnx As String In filas
                        ' Any line containing "[" ends the pending connection, saving it through
                        ' Add and resetting the fields; only headers containing "[DbConnection_"
                        ' start collecting a new one.
                        If InStr(fila_Cnx, "[") > 0 Then
                            If Cargada Then
                                Cargada = False
                                Add(ColCnx, Nombre, Cadena, Tipo, TimeOut, Usuario, Empresa)
                                Nombre = ""
                                Cadena = ""
                                Tipo = ""
                                TimeOut = 45
                                Empresa = ""
                                Usuario = ""
                            End If

                            If InStr(fila_Cnx, "[DbConnection_") > 0 Then
                                Cargada = True
                            End If
                        Else
                            Dim pos As Integer = InStr(fila_Cnx, "=")
                            If pos > 0 Then
                                Dim Op As String = EVROLIN.Datos.VCad(fila_Cnx, "=")
                                ' Keys are compared after ToUpper, so their letter case does not
                                ' matter; unknown keys are ignored.
                                Select Case Op.ToUpper
                                    Case "NAME"
                                        Nombre = fila_Cnx.Trim
                                    Case "STRING"
                                        Cadena = fila_Cnx.Trim
                                    Case "TYPE"
                                        Tipo = fila_Cnx.Trim
                                    Case "TIMEOUT"
                                        ' A_Integer turns the TimeOut value into an integer.
                                        TimeOut = fila_Cnx.A_Integer(False)
                                    Case "USER"
                                        Usuario = fila_Cnx.Trim
                                    Case "COMPANY"
                                        Empresa = fila_Cnx.Trim
                                End Select
                            End If
                        End If
                    Next

                    'grabar la última conexión
                    If Cargada Then
                        Cargada = False
                        ' The last section has no header after it, so it is saved here.
                        Add(ColCnx, Nombre, Cadena, Tipo, TimeOut, Usuario, Empresa)
                    End If

                Else
                    ' Raised inside the Try, so the caller gets it wrapped with the path by the
                    ' Catch below.
                    Throw New Exception("No existe el archivo:" & vbCrLf & rutaArchivo)
                End If

                ' Appends the ten configuration slots in the same way as
                ' __CargarConexiones_Config, after the file entries.
                Dim c As Integer = 0
                Dim Carg As Boolean
                Do
                    Dim Indice As String = ""
                    If c > 0 Then Indice = c.ToString

                    Dim NombreC As String = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("NombreConexion" & Indice)
                    Dim TipoC As String = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("TipoConexion" & Indice)
                    Dim Cadena As String = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("CadenaConexion" & Indice)

                    If Cadena <> "" Then
                        If Not Carg Then
                            Carg = True
                            If ColCnx Is Nothing Then ColCnx = New __ColDB
                        End If
                        Dim Tipo As EVROLIN.__DB.TiposConexion = EVROLIN.__DB.__DimeTipoConexion(TipoC)
                        Dim NuevaConexion As New __DB(Tipo, Cadena, NombreC, Nothing, "", "", 45, "")
                        ColCnx.Add(NuevaConexion)
                    End If
                    c += 1
                Loop While c <= 9

                ' Returns an empty list when nothing was found, unlike __CargarConexiones_Config,
                ' which returns Nothing.
                If ColCnx Is Nothing Then Return New List(Of __DB)
                Return ColCnx.Col
            Catch ex As Exception
                ' Any failure, including a missing file, is rethrown with the path, and the
                ' original is kept as InnerException.
                Throw New Exception("Error leyendo conexiones en " & rutaArchivo, ex)
            End Try
        End Function

#End Region

#Region "Guardar Ini"

        Public Function GrabarLista_Ini(rutaArchivo As String, Optional ReemplazarSiExiste As Boolean = False) As Boolean
            'Se guarda la lista de conexiones en el archivo especificado
            If rutaArchivo = "" Then Throw New Exception("GrabarLista_Ini: No se ha especificado el archivo")
            If IO.File.Exists(rutaArchivo) Then
                ' With ReemplazarSiExiste set, execution continues and WriteAllText overwrites the
                ' existing file.
                If ReemplazarSiExiste Then

                Else
                    Throw New Exception("Ya existe el archivo" & vbCrLf & rutaArchivo)
                End If
            End If

            Dim Numero As Integer = 0
            Dim Texto As String = ""
            For Each Cnx As __DB In _Col
                Numero += 1
                ' Sections are numbered in list order (the third connection gives
                ' [DbConnection_003]); the reader only looks for "[DbConnection_", so the number
                ' just keeps headers distinct.
                Texto &= "[DbConnection_" & Format(Numero, "000") & "]" & vbCrLf
                Texto &= "Name=" & Cnx.CnxNombre & vbCrLf
                Texto &= "String=" & Cnx.CnxCadena & vbCrLf
                Texto &= "Type=" & Cnx.TipoConexion.ToString & vbCrLf
                ' Leaves out values equal to the reader's defaults (timeout 45, empty user and
                ' company), so reloading restores them.
                If Cnx.CnxTimeOut_s <> 45 Then
                    Texto &= "TimeOut=" & Cnx.CnxTimeOut_s.ToString & vbCrLf
                End If
                If Cnx.CnxUsuario <> "" Then Texto &= "User=" & Cnx.CnxUsuario & vbCrLf
                If Cnx.CnxEmpresa <> "" Then Texto &= "Company=" & Cnx.CnxEmpresa & vbCrLf

                ' A blank line separates sections; the reader skips lines with neither "=" nor
                ' "[".
                Texto &= vbCrLf
            Next
            IO.File.WriteAllText(rutaArchivo, Texto)

            Return True
        End Function
#End Region

#Region "Rellena Combo"
        ''' <summary>
        ''' Clears the combo and lists the connection names in list order, then passes the default
        ''' name to Form.Control.Combo.Situar when one is given.
        ''' </summary>
        Public Function w_RellenaCombo(Combo As ComboBox, Optional NombreConexionDefecto As String = "") As Boolean
            Combo.Items.Clear()
            For Each Cnx As __DB In _Col
                Dim Nombre As String = Cnx.CnxNombre
                Combo.Items.Add(Nombre)
            Next

            If NombreConexionDefecto <> "" Then Form.Control.Combo.Situar(Combo, NombreConexionDefecto)

            Return True
        End Function
#End Region

        Public Sub New()

        End Sub
    End Class


    Public Sub New()

    End Sub


End Class
