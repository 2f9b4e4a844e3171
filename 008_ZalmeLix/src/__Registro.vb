Imports SL.ClActualizarProgramas
Imports SL.Datos
Imports SL.Fechas
Imports SL.Sistema
Imports SW.Util
Imports TallaVik.Extensiones
''' <summary>
''' Handles licence registration for a CIF and a program against the remote STR database through a
''' web service client: it reads customer and contracted-licence data, registers and frees
''' individual machines, and keeps a local registration file per program. The file's content and
''' write time are checked at start-up. Every database access goes through StrWS, so the object
''' should be disposed to release that client.
''' </summary>
Public Class __Registro
    Implements IDisposable

    ''' <summary>
    ''' Used only as the server argument to MAIL_Nuevo by the three mail methods; the same holds for
    ''' the sender and copy fields below.
    ''' </summary>
    Dim _servidorSmtp As String
    Dim _emailDe As String
    Dim _emailCC As String
    ''' <summary>
    ''' Created on first use by StrWS and released by Dispose; after Dispose, a later StrWS call
    ''' builds a new client.
    ''' </summary>
    Dim _strWS As EVROLIN.WS_STR.WS_StrDatos
    ''' <summary>
    ''' Any argument left out falls back to its default value; nothing is sent or checked until a
    ''' mail method runs.
    ''' </summary>
    Public Sub New(Optional servidorSmtp_ As String = "mail.comunet.es",
                   Optional emailDe_ As String = "no-responder@nexosistemas.example",
                   Optional emailCC_ As String = "info@nexosistemas.example")

        _servidorSmtp = servidorSmtp_
        _emailDe = emailDe_
        _emailCC = emailCC_
    End Sub
    ''' <summary>
    ''' Lazy accessor; every query, update and mail in the class goes through this single instance.
    ''' </summary>
    Private ReadOnly Property StrWS As EVROLIN.WS_STR.WS_StrDatos
        Get
            If _strWS Is Nothing Then _strWS = New EVROLIN.WS_STR.WS_StrDatos

            Return _strWS
        End Get

    End Property
    ''' <summary>
    ''' The ByRef outputs are filled in the order the SELECT lists its columns, with each VCad call
    ''' taking the next tab-separated field from s. When no row comes back, all four outputs end up
    ''' empty and the method returns False.
    ''' </summary>
    Public Function DimeDatos(cif As String,
                       Optional ByRef respClave As String = "",
                       Optional ByRef RespEmpresa As String = "",
                       Optional ByRef respEmail As String = "",
                       Optional ByRef respContacto As String = "") As Boolean
        Try

            ' The CIF is passed through SQL_EntreComillas with a single quote, the same way every
            ' query in the class builds its WHERE values.
            Dim sql As String = "SELECT CLAVE,EMPRESA,EMAIL,CONTACTO FROM STR.dbo.GL_Usuario WHERE CIF=" & cif.SQL_EntreComillas("'")
            Dim s As String = StrWS.STRDB_DimeRegistros(sql, 2, _CadenaConexion)
            respClave = VCad(s, vbTab)
            RespEmpresa = VCad(s, vbTab)
            respEmail = VCad(s, vbTab)
            respContacto = VCad(s, vbTab)

            ' Counts as a valid user only with a non-empty password and an email containing "@".
            ' For example, CLAVE "abc" with EMAIL "x@y" gives True, while the same password with
            ' an EMAIL without "@" gives False.
            If respClave <> "" And respEmail <> "" And InStr(respEmail, "@") > 0 Then Return True


            Return False
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the FAcceso dialog, which shares this object's web service client,
    ''' closes with OK. If an exception is shown instead, the function ends without a value and
    ''' yields False.
    ''' </summary>
    Public Function MostrarPantallaAcceso() As Boolean
        Try
            Dim frm As New FAcceso(StrWS)
            Return frm.ShowDialog() = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Looks up the contracted licences for one CIF and program. On success it fills version, limit
    ''' date and count; on a missing row it resets them and returns False.
    ''' </summary>
    Function DimeLicenciasContratadas(cif As String, programa As String, ByRef numeroLicencias As Integer, ByRef version As Integer, ByRef fechaLimite As Date) As Boolean
        ' The WHERE clause matches one CIF and one program, so at most the first returned row is
        ' read below.
        Dim where As String = "CIF=" & cif.SQL_EntreComillas("'") & " AND PROGRAMA=" & programa.SQL_EntreComillas("'")
        Dim sql As String = "SELECT VERSION,FECHA_LIMITE,N_LICENCIAS FROM STR.dbo.GL_LicenciasAsignadas WHERE " & where
        Dim r As String = StrWS.STRDB_DimeRegistros(sql, 2, _CadenaConexion)
        ' Fields come in SELECT order: VERSION, FECHA_LIMITE, N_LICENCIAS.
        If r <> "" Then
            version = VCad(r, vbTab).Trim.A_Integer(False)
            Dim s As String = VCad(r, vbTab).Trim
            ' A limit that is empty or not a date becomes Nothing (01/01/0001), which callers read
            ' as "no limit".
            If IsDate(s) Then
                fechaLimite = CDate(s)
            Else
                fechaLimite = Nothing
            End If
            numeroLicencias = VCad(r, vbTab).Trim.A_Integer(False)
            Return True
        Else
            numeroLicencias = 0
            ' When no row is found, the limit is set to 02/01/0001, one day after Nothing. It
            ' still has a year below 2000, so RegistrarEquipo and GenerarArchivoRegistro treat it
            ' like an absent limit.
            fechaLimite = Date.MinValue.AddDays(1)
            version = 0
            Return False
        End If
    End Function


    ''' <summary>
    ''' Lets the user change the contracted licence count. The steps run in this order: read the
    ''' current values, ask for the new number, confirm by a mailed code, update the database, then
    ''' mail the resulting figures.
    ''' </summary>
    Public Function ActualizarLicenciasContratadas(cif As String, programa As String) As Boolean
        Dim ln As Integer, v As Integer, f As Date
        If DimeLicenciasContratadas(cif, programa, ln, v, f) Then
            ' The prompt shows the CIF, program and version; the current count is pre-filled as
            ' the default answer.
            Dim s As String = "¿Nº licencias?" & vbCrLf &
              cif & " - " & programa & vbCrLf &
              "Versión:" & v
            ' Shows the limit date only when it is later than Nothing. A found row with a blank
            ' limit therefore shows no date line.
            If f > Nothing Then s &= vbCrLf & "Fecha límite:" & Format(f, "dd/MM/yyyy")
            Dim respuesta As String = ln.ToString
            If StrInputBox(s, respuesta, True, False, "", False, False, False, False) Then
                Dim nuevoln As Integer = respuesta.A_Integer(False)
                ' Entering the same number is treated as a cancellation, so no mail or update
                ' happens for an unchanged count.
                If nuevoln = ln Then
                    DarMensaje("Cancelado")
                    Return False
                End If
                ' The UPDATE only runs after the user has typed the code mailed by
                ' EnviarCorreoConfirmarLicencias. A failed or wrong confirmation falls through to
                ' the final Return False.
                If EnviarCorreoConfirmarLicencias(cif, programa, nuevoln) Then
                    Dim sql As String = "UPDATE STR.dbo.GL_LicenciasAsignadas SET N_LICENCIAS=" & nuevoln.ToString _
                     & " WHERE CIF=" & cif.SQL_EntreComillas("'") _
                     & " AND PROGRAMA=" & programa.SQL_EntreComillas("'")
                    ' The service reply is shown as it comes back, whether it is a row count or an
                    ' error text.
                    Dim m As String = StrWS.STRDB_EjecutarSql(sql, 2, _CadenaConexion, "", "", "", "")
                    DarMensaje(m)
                    ' The summary mail re-reads the licence row, so it reports the count just
                    ' written.
                    If EnviarCorreoLicencias(cif, programa) Then
                        MsgBox("Se ha enviado un correo con sus nuevas licencias")
                        Return True
                    Else
                        MsgBox("Error enviando email a NEXO con el nº de licencias. Por favor, póngase en contacto con NEXO")
                        Return False
                    End If
                End If
            End If
        Else
            MsgBox("Registro de licencia no encontrado" & vbCrLf &
                   "CIF:" & cif & vbCrLf &
                   "Programa:" & programa)
        End If

        Return False
    End Function
    ''' <summary>
    ''' Re-issues the registration for one machine. It reads the machine's row, works out the
    ''' licences to assign, frees the current registration and registers it again; all outcomes are
    ''' collected in a message list shown at the end.
    ''' </summary>
    Public Function ActualizarLicenciaEquipo(cif As String,
                                             codigoMaquinaForzado As String,
                                             programa As String) As Boolean
        Try
            Dim listamensajes As New MITEVEX.FListaMensajes
            ' Defaults to this computer's ClaveEquipo; a non-empty forced code replaces it so that
            ' another machine's row can be handled.
            Dim codigoMaquina As String = ClaveEquipo
            Dim ok As Boolean, okReactivarMaquina As Boolean

            If codigoMaquinaForzado <> "" Then codigoMaquina = codigoMaquinaForzado
            Dim sql As String = "SELECT CIF,NOMBRE_MAQUINA,N_LICENCIAS FROM STR.dbo.GL_LicenciasEquipo WHERE" _
                     & " PROGRAMA=" & programa.SQL_EntreComillas("'") _
                     & " AND CODIGO_MAQUINA=" & codigoMaquina.SQL_EntreComillas("'") _
                     & " AND CIF=" & cif.SQL_EntreComillas("'")

            ' Rows come back separated by line feeds and fields by tabs; only the first row is
            ' used.
            Dim s As String = StrWS.STRDB_DimeRegistros(sql, 2, _CadenaConexion)

            If s <> "" Then
                s = VCad(s, vbLf)
                ' The CIF stored in the row overwrites the parameter and is used for every later
                ' step.
                cif = VCad(s, vbTab)
                Dim nombreMaquina As String = VCad(s, vbTab)
                Dim ln As String = VCad(s, vbTab)

                ' The licence field must be numeric. For example, "3" is accepted, while an empty
                ' field skips everything and reports a wrong CIF or count.
                If cif <> "" AndAlso IsNumeric(ln) Then
                    Dim nn As Integer = CInt(ln)
                    listamensajes.NuevaLinea("CIF:" & cif.ToString, False)
                    listamensajes.NuevaLinea("Nº licencias anteriores:" & ln, False)
                    Dim n As Integer, v As Integer, f As Date
                    If DimeLicenciasContratadas(cif, programa, n, v, f) Then
                        ' For programs whose name ends in "_ALQ", the machine gets the full
                        ' contracted count instead of its previous one. For example, 2 previous
                        ' and 5 contracted assigns 5.
                        If programa Like "*_ALQ" Then nn = n
                        listamensajes.NuevaLinea("Nº licencias contratadas:" & n.ToString, False)
                        listamensajes.NuevaLinea("Nº licencias a asignar al equipo:" & nn.ToString, False)
                        ' A contracted version of 0 stops the re-registration, since
                        ' RegistrarEquipo rejects versions that are 0 or lower.
                        If v > 0 Then
                            Dim sf As String
                            ' A limit equal to Nothing adds no date text to the messages.
                            If f = Nothing Then
                                sf = ""
                            Else
                                sf = "   Fecha límite=" & Format(f, "dd/MM/yyyy")
                            End If
                            ' Freeing comes first: it marks the row as dropped and deletes the
                            ' local file. RegistrarEquipo then rewrites both.
                            If LiberarRegistroEquipo(cif, programa, codigoMaquina) Then
                                listamensajes.NuevaLinea("Licencia de equipo liberada correctamente", False)
                                ' The machine name read from the database is reused, so the new
                                ' row keeps the same name.
                                okReactivarMaquina = RegistrarEquipo(codigoMaquina, nombreMaquina, cif, programa, v, nn)
                                If okReactivarMaquina Then
                                    listamensajes.NuevaLinea("Licencia generada correctamente: Version=" & v.ToString & sf, False)
                                    ok = True
                                Else
                                    listamensajes.NuevaLinea("ERROR Generando licencia: Version=" & v.ToString & sf, False)
                                End If
                            Else
                                listamensajes.NuevaLinea("Error liberando la licencia actual", False)
                            End If
                        Else
                            listamensajes.NuevaLinea("Versión límite=0", False)
                        End If
                    End If
                Else
                    listamensajes.NuevaLinea("CIF y nº de licencias incorrecto: " & cif, False)
                End If
            Else
                listamensajes.NuevaLinea("No se ha encontrado la máquina:" & codigoMaquina & " programa:" & programa, False)
            End If

            ' The dialog is shown on every path that does not throw, including the not-found one,
            ' and ok is True only when registration succeeded.
            listamensajes.ShowDialog()

            Return ok

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Returns False, with the outputs reset by DimeLicenciasContratadas, when no contract row
    ''' exists. The end of the If has no Return, so the default False applies.
    ''' </summary>
    Public Function DimeDatosLicenciasDisponibles(Cif As String,
                                                  Programa As String,
                                                  Optional ByRef RespVersion As Integer = 0,
                                                  Optional ByRef RespFechaLimite As Date = Nothing,
                                                  Optional ByRef RespNLicencias As Integer = 0,
                                                  Optional ByRef RespNLicenciasUsadas As Integer = 0) As Boolean
        '«
        'Funcion que devuelve informacion de las licencias para un CIF dado
        'RespVersion         - Version de dicho programa para el cliente
        'RespFechaLimite     - Si < 01/01/2005 indica que dicho cliente no dispone de licencia
        'RespNLicencias      - Numero de licencias total adquiridas
        'RespNLicenciasUsadas- Numero de licencias ya asignadas a equipos
        '»
        Try
            If DimeLicenciasContratadas(Cif, Programa, RespNLicencias, RespVersion, RespFechaLimite) Then
                ' Machines whose FECHA_BAJA is set are left out of the sum, so a freed machine no
                ' longer uses up licences.
                Dim sql As String = "SELECT SUM(N_LICENCIAS) FROM STR.dbo.GL_LicenciasEquipo" _
                 & " WHERE CIF=" & Cif.SQL_EntreComillas("'") _
                 & " AND PROGRAMA=" & Programa.SQL_EntreComillas("'") _
                 & " AND FECHA_BAJA IS NULL" ' Sólo las que no estén dadas de baja
                Dim s As String = StrWS.STRDB_DimeRegistros(sql, 2, _CadenaConexion)
                ' An empty reply, as when no active machine rows match, counts as 0 licences used.
                If s = "" Then
                    RespNLicenciasUsadas = 0
                Else
                    RespNLicenciasUsadas = s.A_Integer(False)

                End If
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    '---------------------------------------------------------------------
    '---------------REGISTRO DE MAQUINAS EN LA WEB------------------------
    '---------------------------------------------------------------------
    Public Function RegistrarEquipo(CodigoEquipo As String, _
                              NombreEquipo As String, _
                              Cif As String, _
                              Programa As String, _
                              VersionPrograma As Integer, _
                              NLicencias As Integer) As Boolean
        Try

            ' Input checks come before any database access; each failure is reported by a message
            ' box and returns False.
            If CodigoEquipo = "" Or NombreEquipo = "" Then
                MsgBox("Equipo incorrecto")
                Return False
            End If
            If Programa = "" Then
                MsgBox("Programa incorrecto")
                Return False
            End If
            If VersionPrograma <= 0 Then
                MsgBox("Versión incorrecta")
                Return False
            End If
            Dim versionLicencias As Integer, fechaLimite As Date, licenciasContratadas As Integer, licenciasUsadas As Integer

            ' Loads the contracted version, limit, total and used counts in one call. A missing
            ' contract row goes to the "Error registrando" branch.
            If DimeDatosLicenciasDisponibles(Cif, Programa, versionLicencias, fechaLimite, licenciasContratadas, licenciasUsadas) Then
                ' The requested version may not exceed the contracted one. For example, contracted
                ' 4 and requested 5 is rejected, while requested 3 passes. The stored version is
                ' the contracted one, not the requested one.
                If versionLicencias < VersionPrograma Then
                    MsgBox("No puede registrar versiones posteriores a la versión: " & versionLicencias & vbCrLf &
                    "Pongase en contacto con su distribuidor")
                    Return False
                End If
                ' Only limits after the year 2000 are checked, so both Nothing and the 02/01/0001
                ' marker mean "no limit".
                If IsDate(fechaLimite) Then
                    If fechaLimite.Year > 2000 Then
                        ' A real limit already in the past blocks registration.
                        If fechaLimite < Now And fechaLimite > Nothing Then
                            MsgBox("La fecha límite de licencia es " & Format(fechaLimite, "dd/MM/yyyy") & vbCrLf &
                            "Pongase en contacto con su distribuidor")
                            Return False
                        End If
                    End If
                End If

                ' The text of the SQL statement is chosen below, but it is only executed after the
                ' local file has been written.
                Dim sql As String = ""
                Dim oldLicecias As Integer
                ' A machine row that already exists, even a freed one, is updated instead of
                ' inserted, and its previous count is given back in the availability sum.
                If DimeDatosEquipo(Cif, Programa, CodigoEquipo, , oldLicecias) Then
                    ' Free licences are contracted minus used, plus this machine's old count,
                    ' minus the request. For example, 10 - 7 + 2 - 4 = 1 passes, while asking for
                    ' 6 gives -1 and is rejected. Exit Function returns False.
                    If licenciasContratadas - licenciasUsadas + oldLicecias - NLicencias < 0 Then
                        MsgBox("No hay licencias disponibles para la operación")
                        Exit Function
                    End If
                    ' Setting FECHA_BAJA to NULL turns a freed row back into an active one.
                    sql = "UPDATE STR.dbo.GL_LicenciasEquipo SET" _
                     & " NOMBRE_MAQUINA=" & NombreEquipo.SQL_EntreComillas("'") _
                     & ",N_LICENCIAS=" & Format(NLicencias, "") _
                     & ",FECHA_ACTUALIZACION=" & ClSql.FechaLiteralSql_SH(Now, True, "") _
                     & ",FECHA_BAJA=NULL" _
                     & ",VERSION=" & Format(versionLicencias, "") _
                     & " WHERE CIF=" & Cif.SQL_EntreComillas("'") _
                     & " AND PROGRAMA=" & Programa.SQL_EntreComillas("'") _
                     & " AND CODIGO_MAQUINA=" & CodigoEquipo.SQL_EntreComillas("'")
                Else
                    ' A new machine has no old count to give back. For example, 10 - 7 - 4 = -1 is
                    ' rejected.
                    If licenciasContratadas - licenciasUsadas - NLicencias < 0 Then
                        MsgBox("No hay licencias disponibles para la operación")
                        Exit Function
                    End If
                    ' The empty column and value lists are filled one field at a time by
                    ' ColocarCampoINSERT_SH.
                    sql = "INSERT INTO STR.dbo.GL_LicenciasEquipo () VALUES ()"

                    ' The boolean argument is True for the text columns and False for the numbers
                    ' and date literals.
                    sql = ClSql.ColocarCampoINSERT_SH(sql, "CIF", Cif, True, "")
                    sql = ClSql.ColocarCampoINSERT_SH(sql, "PROGRAMA", Programa, True, "")
                    sql = ClSql.ColocarCampoINSERT_SH(sql, "CODIGO_MAQUINA", CodigoEquipo, True, "")
                    sql = ClSql.ColocarCampoINSERT_SH(sql, "NOMBRE_MAQUINA", NombreEquipo, True, "")
                    sql = ClSql.ColocarCampoINSERT_SH(sql, "N_LICENCIAS", Format(NLicencias, ""), False, "")
                    sql = ClSql.ColocarCampoINSERT_SH(sql, "VERSION", Format(versionLicencias, ""), False, "")
                    sql = ClSql.ColocarCampoINSERT_SH(sql, "FECHA_ALTA", ClSql.FechaLiteralSql_SH(Now, True, ""), False, "")
                    sql = ClSql.ColocarCampoINSERT_SH(sql, "FECHA_ACTUALIZACION", ClSql.FechaLiteralSql_SH(Now, True, ""), False, "")
                End If
                ' The local registration file is written first; the database row is only written
                ' when the file write succeeds.
                If GenerarArchivoRegistro(Cif, CodigoEquipo, Programa, versionLicencias, fechaLimite, NLicencias) Then
                    Dim s As String = StrWS.STRDB_EjecutarSql(sql, 2, _CadenaConexion, "", "", "", "")
                    ' Success means a numeric reply greater than zero, read as rows affected; any
                    ' other reply is shown as the error.
                    If IsNumeric(s) AndAlso CInt(s) > 0 Then
                        MsgBox("Registro de equipo correcto")
                        Return True
                    Else
                        MsgBox("Error grabando registro de equipo:" & s)
                    End If
                Else
                    MsgBox("Hubo errores activando el equipo")
                End If

            Else
                MsgBox("Error registrando. Operación cancelada.")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try


    End Function

    '---------------------------------------------------------------------
    '---------------LIBERACION DE EQUIPO DEL CLIENTE EN LA BBDD-----------
    '---------------------------------------------------------------------
    Public Function LiberarRegistroEquipo(cif As String, programa As String, CodigoMaquina As String) As Boolean
        ' Frees a machine by setting its drop date rather than deleting the row. A machine with no
        ' row returns False without any message.
        Try
            'Comprobamos que exista
            If DimeDatosEquipo(cif, programa, CodigoMaquina) Then
                ' The drop timestamp is what removes the machine from the used-licence sum in
                ' DimeDatosLicenciasDisponibles.
                Dim sql As String = "UPDATE STR.dbo.GL_LicenciasEquipo SET" _
                 & " FECHA_BAJA=" & ClSql.FechaLiteralSql_SH(Now, True, "") _
                 & " WHERE CIF=" & cif.SQL_EntreComillas("'") _
                 & " AND PROGRAMA=" & programa.SQL_EntreComillas("'") _
                 & " AND CODIGO_MAQUINA=" & CodigoMaquina.SQL_EntreComillas("'")
                Dim s As String = StrWS.STRDB_EjecutarSql(sql, 2, _CadenaConexion, "", "", "", "")
                ' The local file is removed only after the database update has reported a positive
                ' number of rows.
                If IsNumeric(s) AndAlso CInt(s) > 0 Then
                    ' The file removed is the one for this program on this computer, whatever
                    ' machine code was given.
                    If BorrarArchivoRegistro(programa) Then
                        MsgBox("Registro de equipo anulado correctamente")
                        Return True
                    Else
                        MsgBox("Error eliminando registro local")
                    End If
                Else
                    MsgBox("Error actualizando registro de equipo:" & s)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    '---------------------------------------------------------------------
    '---------------BORRADO DEL ARCHIVO .CRYPTOKEY------------------------
    '---------------------------------------------------------------------
    Private Function BorrarArchivoRegistro(programa As String) As Boolean
        ' Returns True once the file is gone. Any exception is shown and leads to the default
        ' False.
        Try
            Dim rutaArchivo As String, sTexto As String
            rutaArchivo = DimeArchivoRegistro(programa)
            sTexto = " Nexo Sistemas"
            sTexto &= " No modifique manualmente este archivo"

            ' The file is first overwritten with a short notice and then deleted. If the delete
            ' throws, the notice replaces the licence data and the hash check later fails.
            Archivo.GrabarTexto(rutaArchivo, sTexto, False, Nothing)
            System.IO.File.Delete(rutaArchivo)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    '---------------------------------------------------------------------
    '---------------CREACION DEL ARCHIVO .CRYPTOKEY----------------------
    '---------------------------------------------------------------------
    Private Function GenerarArchivoRegistro(cif As String, codigoMaquina As String, programa As String,
                                            version As Integer, fechaLimite As Date, numeroLicencias As Integer) As Boolean
        ' Writes the registration file that EstaRegistradoEquipo later reads back. The field order
        ' and the "·NAME=" markers here must match the order in which that method takes the fields
        ' apart from the end.
        Try
            Dim rutaArchivo As String, sTexto As String, sfl As String
            rutaArchivo = DimeArchivoRegistro(programa)
            sTexto = " Nexo Sistemas"
            sTexto &= vbCrLf & " No modifique manualmente este archivo o su aplicación dejará de funcionar adecuadamente"
            sTexto &= vbCrLf
            sTexto &= vbCrLf & "·CIF=" & cif
            sTexto &= vbCrLf & "·EQUIPO=" & codigoMaquina
            sTexto &= vbCrLf & "·PROGRAMA=" & programa
            sTexto &= vbCrLf & "·VERSION=" & version.ToString
            sTexto &= vbCrLf & "·NºLICENCIAS=" & numeroLicencias.ToString
            ' A limit with a year of 2000 or earlier is written as "NULL", which LeerFechaRegistro
            ' cannot parse, so the reader treats it as "no limit".
            If IsDate(fechaLimite) AndAlso fechaLimite.Year > 2000 Then
                ' The invariant culture keeps the dd/MM/yyyy text readable by TryParseExact on any
                ' system culture.
                sfl = fechaLimite.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            Else
                sfl = "NULL"
            End If
            sTexto &= vbCrLf & "·FECHA_LIMITE=" & sfl
            ' The hash is computed over all the text above, keyed with the machine code. The
            ' reader recomputes it from the same text and its own machine code, so the check
            ' passes only when both match what was written.
            sTexto &= vbCrLf & "·HASH=" & sTexto.STR_Hash(codigoMaquina, 20)
            ' The write time comes after the hash and is not covered by it. It is instead compared
            ' with the file's last write time when the file is read.
            sTexto &= vbCrLf & "·FECHA=" & Now.ToString("dd/MM/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            ' Any earlier file is deleted first, so the new file's write time matches the FECHA
            ' line just produced.
            If IO.File.Exists(rutaArchivo) Then IO.File.Delete(rutaArchivo)
            ' Returns True only when GrabarTexto reports success; otherwise the function ends with
            ' the default False.
            If Archivo.GrabarTexto(rutaArchivo, sTexto, False, Nothing) Then Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Builds the per-program file path, for example program "ABC" becomes the CryptoKey folder
    ''' under the common application data folder, with the file name ABC.CryptoKey. The folder is
    ''' created if missing, and "" is returned on failure.
    ''' </summary>
    Private Function DimeArchivoRegistro(Programa As String, _
                                         Optional ByRef RespCarpetaRegistro As String = "") As String
        Try
            'Devuelve la ruta del archivo .CryptoKey en la carpeta comun de datos de aplicaciones
            Dim archivo As String

            ' The folder path is also handed back through the ByRef parameter.
            RespCarpetaRegistro = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CryptoKey")
            archivo = IO.Path.Combine(RespCarpetaRegistro, Programa & ".CryptoKey")
            If Not IO.Directory.Exists(RespCarpetaRegistro) Then
                IO.Directory.CreateDirectory(RespCarpetaRegistro)
                ' A folder that still does not exist after CreateDirectory is reported and yields
                ' "".
                If Not IO.Directory.Exists(RespCarpetaRegistro) Then
                    MsgBox("Error creando la carpeta: " & RespCarpetaRegistro)
                    Return ""
                End If
            End If

            Return archivo
        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Lee una fecha del archivo de registro, que se escribe siempre como dd/MM/yyyy [HH:mm:ss].
    ''' </summary>
    Private Shared Function LeerFechaRegistro(texto As String, ByRef fecha As Date) As Boolean
        ' Only the two exact invariant formats are accepted. For example, "05/03/2024 10:00:00"
        ' and "05/03/2024" parse, while "NULL" or "2024-03-05" return False.
        Return Date.TryParseExact(texto.Trim, {"dd/MM/yyyy HH:mm:ss", "dd/MM/yyyy"}, Globalization.CultureInfo.InvariantCulture,
                                  Globalization.DateTimeStyles.None, fecha)
    End Function

    ''' <summary>
    ''' Mails the stored user data, including the password, to the address held for the CIF. Success
    ''' or failure is shown only through message boxes.
    ''' </summary>
    Public Function EnviarCorreoClave(Cif As String) As Boolean
        '«
        'Esta funcion envia por correo la contraseña del usuario a su correo
        '»
        Try

            Dim clave As String = ""
            Dim empresa As String = ""
            Dim Email As String = ""
            Dim Contacto As String = ""

            ' DimeDatos must report a password and a valid address; otherwise no mail is
            ' attempted.
            If DimeDatos(Cif, clave, empresa, Email, Contacto) Then
                Dim sTextoMensaje As String
                sTextoMensaje = vbCrLf & "REGISTRO DE USUARIO DE NEXO:"
                sTextoMensaje &= vbCrLf & "---------------------------"
                sTextoMensaje &= vbCrLf & "USUARIO / CIF = " & Cif
                sTextoMensaje &= vbCrLf & "EMPRESA       = " & empresa
                sTextoMensaje &= vbCrLf & "CONTACTO      = " & Contacto
                sTextoMensaje &= vbCrLf & "EMAIL         = " & Email
                sTextoMensaje &= vbCrLf & "CLAVE         = " & clave
                sTextoMensaje &= vbCrLf & vbCrLf & "Gracias por registrar productos de Nexo Sistemas."
                sTextoMensaje &= vbCrLf & vbCrLf & "Puede activar sus estaciones de trabajo desde la aplicación que acaba de adquirir."
                sTextoMensaje &= vbCrLf & vbCrLf & "Atentamente"
                sTextoMensaje &= vbCrLf & vbCrLf & "Dpto. registro de aplicaciones"
                sTextoMensaje &= vbCrLf & vbCrLf
                sTextoMensaje &= vbCrLf & vbCrLf & "Nexo Sistemas"
                Dim s As String = ""
                ' MAIL_Nuevo fills s with its error text, which is shown when the send fails.
                If StrWS.MAIL_Nuevo("StrMail", _servidorSmtp, _emailDe, Email, "REGISTRO USUARIO NEXO", sTextoMensaje, _emailCC, "", "", False, Nothing, False, s) Then
                    MsgBox("Se ha enviado correctamente el correo a su cuenta:" & vbCrLf & Email)

                Else
                    MsgBox("Error enviando el correo" & vbCrLf & s)

                End If
            Else
                MsgBox("No se pudo enviar el correo electrónico. Datos incorrectos.")

            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Sends a one-time code to the customer's address and returns True only if the user types that
    ''' same code back. ActualizarLicenciasContratadas relies on this before it changes the count.
    ''' </summary>
    Function EnviarCorreoConfirmarLicencias(cif As String, programa As String, nuevoNumLicencias As Integer) As Boolean
        Try
            Dim pc As String = vbCrLf & "Póngase en contacto con su distribuidor para activar las licencias"
            Dim clave As String = ""
            Dim empresa As String = ""
            Dim Email As String = ""
            Dim Contacto As String = ""

            If DimeDatos(cif, clave, empresa, Email, Contacto) Then
                ' The limit starts as Nothing and is overwritten by DimeLicenciasContratadas.
                Dim Fr As Date = Nothing
                ' Four random bytes are enough for the single UInt32 read below.
                Dim bytesCodigo(3) As Byte
                Using generador As New Security.Cryptography.RNGCryptoServiceProvider
                    generador.GetBytes(bytesCodigo)
                End Using
                ' The code is always six characters: a 5, four digits and a 7. For example, a
                ' random value of 123456789 gives 6789, which makes "567897", and 42 gives "0042",
                ' which makes "500427".
                Dim codigoProvisional As String = "5" & (BitConverter.ToUInt32(bytesCodigo, 0) Mod 10000UI).ToString("0000") & "7"
                Dim V As Integer, n As Integer
                ' The code is generated before this check, but it is only used when a contract row
                ' exists.
                If DimeLicenciasContratadas(cif, programa, n, V, Fr) Then
                    Dim sTextoMensaje As String
                    sTextoMensaje = vbCrLf & "CAMBIO DE LICENCIAS DE NEXO:"
                    sTextoMensaje &= vbCrLf & "-----------------------------"
                    sTextoMensaje &= vbCrLf & "* USUARIO / CIF = " & cif
                    sTextoMensaje &= vbCrLf & "* EMPRESA       = " & empresa
                    sTextoMensaje &= vbCrLf & "* CONTACTO      = " & Contacto
                    sTextoMensaje &= vbCrLf & "* EMAIL         = " & Email
                    sTextoMensaje &= vbCrLf & "* PROGRAMA      = " & programa
                    sTextoMensaje &= vbCrLf & "* VERSION       = " & V
                    ' Limits that are Nothing or from 2006 or earlier are left out of the mail.
                    If Fr <> Nothing AndAlso Fr.Year > 2006 Then
                        sTextoMensaje &= vbCrLf & "* FECHA LIMITE  = " & Fr
                        sTextoMensaje &= vbCrLf & "* (En los productos en suscripción la fecha límite se renueva automáticamente mientras su suscripción siga activa)"
                    End If
                    sTextoMensaje &= vbCrLf & "* Nº LICENCIAS  = " & n
                    sTextoMensaje &= vbCrLf & "* NUEVO Nº LICENCIAS  = " & nuevoNumLicencias
                    sTextoMensaje &= vbCrLf & "* CODIGO PROVISIONAL PARA ACTUALIZAR = " & codigoProvisional
                    sTextoMensaje &= vbCrLf & vbCrLf & "Debe introducir en el programa el código provisional para confirmar el cambio del nº de licencias."
                    sTextoMensaje &= vbCrLf & "El cambio afectará a la facturación de sus productos."
                    sTextoMensaje &= vbCrLf & "Si tiene alguna duda, ignore este mensaje, no introduzca el código en el programa, y póngase en contacto con su distribuidor."
                    sTextoMensaje &= vbCrLf & vbCrLf & "Atentamente"
                    sTextoMensaje &= vbCrLf & "Dpto. registro de aplicaciones"
                    sTextoMensaje &= vbCrLf & vbCrLf
                    sTextoMensaje &= vbCrLf & vbCrLf & "Nexo Sistemas"
                    Dim s As String = ""
                    ' The mail goes to the customer's stored address, with the configured copy
                    ' address.
                    If StrWS.MAIL_Nuevo("StrMail", _servidorSmtp, _emailDe, Email, "REGISTRO USUARIO NEXO", sTextoMensaje, _emailCC, "", "", False, Nothing, False, s) Then
                        MsgBox("Se ha enviado un email a su cuenta:" & vbCrLf &
                               Email & vbCrLf & vbCrLf &
                               "El correo contiene el CODIGO PROVISIONAL PARA ACTUALIZAR" & vbCrLf &
                               "Pulse ACEPTAR una vez disponga del código")
                        ' The input box starts with this placeholder, which can never match a
                        ' generated code.
                        Dim clave_ As String = "****"

                        If StrInputBox("CODIGO PROVISIONAL enviado a su email: " & Email, clave_, True, False, "", False, False, False, False) Then
                            ' The comparison is exact, so surrounding spaces make it fail. A wrong
                            ' code shows nothing and the function ends with False.
                            If clave_ = codigoProvisional Then
                                DarMensaje("CODIGO CORRECTO")
                                Return True
                            End If
                        Else
                            MsgBox("Proceso cancelado" & pc)
                            Return False
                        End If
                    Else
                        MsgBox("Error enviando el correo" & vbCrLf & s & pc)
                        Return False
                    End If

                Else
                    MsgBox("No se pudo enviar el correo electrónico. Datos de licencia incorrectos." & pc)
                    Return False
                End If
            Else
                MsgBox("No se pudo enviar el correo electrónico. Datos incorrectos." & pc)
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Mails the current licence figures for a CIF and program and shows the same text on screen.
    ''' It returns True only when the send succeeds.
    ''' </summary>
    Public Function EnviarCorreoLicencias(cif As String, programa As String) As Boolean
        Try
            Dim clave As String = ""
            Dim empresa As String = ""
            Dim Email As String = ""
            Dim Contacto As String = ""

            If DimeDatos(cif, clave, empresa, Email, Contacto) Then
                Dim Fr As Date = Nothing

                Dim V As Integer, n As Integer
                ' Both the user row and the contract row must exist; each missing one has its own
                ' message.
                If DimeLicenciasContratadas(cif, programa, n, V, Fr) Then
                    Dim sTextoMensaje As String
                    sTextoMensaje = vbCrLf & "REGISTRO DE LICENCIAS DE NEXO:"
                    sTextoMensaje &= vbCrLf & "-----------------------------"
                    sTextoMensaje &= vbCrLf & "USUARIO / CIF = " & cif
                    sTextoMensaje &= vbCrLf & "EMPRESA       = " & empresa
                    sTextoMensaje &= vbCrLf & "CONTACTO      = " & Contacto
                    sTextoMensaje &= vbCrLf & "EMAIL         = " & Email
                    sTextoMensaje &= vbCrLf & "PROGRAMA      = " & programa
                    sTextoMensaje &= vbCrLf & "VERSION       = " & V
                    ' Like the confirmation mail, only limits after 2006 are listed.
                    If Fr <> Nothing AndAlso Fr.Year > 2006 Then sTextoMensaje &= vbCrLf & "FECHA LIMITE  = " & Fr
                    sTextoMensaje &= vbCrLf & "Nº LICENCIAS  = " & n
                    sTextoMensaje &= vbCrLf & vbCrLf & "Gracias por registrar productos de Nexo Sistemas."
                    sTextoMensaje &= vbCrLf & vbCrLf & "Puede activar sus estaciones de trabajo desde la aplicación que acaba de adquirir."
                    sTextoMensaje &= vbCrLf & vbCrLf & "Atentamente"
                    sTextoMensaje &= vbCrLf & vbCrLf & "Dpto. registro de aplicaciones"
                    sTextoMensaje &= vbCrLf & vbCrLf
                    sTextoMensaje &= vbCrLf & vbCrLf & "Nexo Sistemas"
                    Dim s As String = ""
                    ' The message box repeats the full mail body after the address.
                    If StrWS.MAIL_Nuevo("StrMail", _servidorSmtp, _emailDe, Email, "REGISTRO USUARIO NEXO", sTextoMensaje, _emailCC, "", "", False, Nothing, False, s) Then
                        MsgBox("Se ha enviado el correo a su cuenta:" & vbCrLf & Email & vbCrLf & vbCrLf & sTextoMensaje)
                        Return True
                    Else
                        MsgBox("Error enviando el correo" & vbCrLf & s)
                    End If
                Else
                    MsgBox("No se pudo enviar el correo electrónico. Datos de licencia incorrectos.")
                End If
            Else
                MsgBox("No se pudo enviar el correo electrónico. Datos incorrectos.")
            End If
            Return False
        Catch ex As Exception

            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads one machine row by CIF, program and machine code. It returns True whenever a row
    ''' exists, including one with FECHA_BAJA set, which is why RegistrarEquipo can reactivate freed
    ''' machines.
    ''' </summary>
    Public Function DimeDatosEquipo(Cif As String,
                                     Programa As String,
                                     CodigoMaquina As String,
                               Optional ByRef RespNombreMaquina As String = "",
                               Optional ByRef RespNLicencias As Integer = 0,
                               Optional ByRef RespFechaAlta As Date = Nothing,
                               Optional ByRef RespFechaActualizacion As Date = Nothing,
                               Optional ByRef RespFechaBaja As Date = Nothing) As Boolean
        Try
            Dim sql As String = "SELECT NOMBRE_MAQUINA,N_LICENCIAS,FECHA_ALTA,FECHA_ACTUALIZACION,FECHA_BAJA" _
                  & " FROM STR.dbo.GL_LicenciasEquipo WHERE" _
                  & " CIF=" & Cif.SQL_EntreComillas("'") _
                  & " AND PROGRAMA=" & Programa.SQL_EntreComillas("'") _
                  & " AND CODIGO_MAQUINA=" & CodigoMaquina.SQL_EntreComillas("'")
            ' An empty reply means no row and leaves the ByRef outputs unchanged.
            Dim s As String = StrWS.STRDB_DimeRegistros(sql, 2, _CadenaConexion)
            If s = "" Then Return False
            ' Fields are taken in SELECT order, one tab-separated value per VCad call.
            RespNombreMaquina = VCad(s, vbTab)
            RespNLicencias = VCad(s, vbTab).A_Integer(False)
            ' Each date field that is empty or not a date becomes Nothing. For an active machine
            ' FECHA_BAJA is NULL, so RespFechaBaja is Nothing.
            Dim f As String = VCad(s, vbTab)
            If IsDate(f) Then
                RespFechaAlta = CDate(f)
            Else
                RespFechaAlta = Nothing
            End If
            f = VCad(s, vbTab)
            If IsDate(f) Then
                RespFechaActualizacion = CDate(f)
            Else
                RespFechaActualizacion = Nothing
            End If
            f = VCad(s, vbTab)
            If IsDate(f) Then
                RespFechaBaja = CDate(f)
            Else
                RespFechaBaja = Nothing
            End If

            Return True
        Catch ex As Exception

            MostrarError(ex, "")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Checks the local registration file for a program. The file must exist, its FECHA line must
    ''' match the file's write time, and its hash must match this machine. It then offers
    ''' re-registration when the running version is newer or the limit has passed.
    ''' </summary>
    Public Function EstaRegistradoEquipo( _
                                   ByVal programa As String,
                                   ByVal version As Integer,
                           Optional ByRef respFechaLimiteRegistrada As Date = Nothing,
                           Optional ByRef respNLicenciasRegistradas As Integer = 0,
                           Optional ByRef respVersionRegistrada As Integer = 0,
                           Optional ByVal codigoMaquinaForzado As String = "",
                           Optional ByRef cif As String = ""
                           ) As Boolean
        '«
        'Devuelve si tiene permiso para ejecutar un programa
        'Programa             - Nombre clave de dicho programa
        'Version              - Version actual del programa que se esta ejecutando
        'RespFechaLimite      - Fecha limite de puesta en marcha
        'RespVersion          - Version autorizada a la que estamos suscritos
        '»
        Try
            ' s and s2 alternate as "text before the marker" and "text after the marker" while the
            ' file is taken apart from its last line backwards.
            Dim mensaje As String, s As String, s2 As String
            Dim removerLicencias As Boolean
            Dim tieneFechaLimite As Boolean = False
            mensaje = "Archivo de registro de " & programa & vbCrLf

            Dim archivoRegistro As String, fechaArchivo As Date

            ' The same path builder is used as when the file was written, so reader and writer
            ' agree on the location.
            archivoRegistro = DimeArchivoRegistro(programa)
            ' The write time is read before the existence check but is only used when the file
            ' exists.
            fechaArchivo = IO.File.GetLastWriteTime(archivoRegistro)
            ' A missing file returns False without any message.
            If IO.File.Exists(archivoRegistro) Then
                s = IO.File.ReadAllText(archivoRegistro)
                'Comprobamos fecha de modif
                s2 = s
                ' Splits off the final FECHA line: s keeps everything before it and s2 the
                ' timestamp text.
                s = VCad(s2, vbCrLf & "·FECHA=")
                Dim fechaRegistro As Date
                ' The FECHA text must be in one of the two invariant formats; otherwise "Fecha
                ' incorrecta" is shown.
                If LeerFechaRegistro(s2, fechaRegistro) Then
                    ' Allows up to 10 seconds between the recorded time and the file's last write
                    ' time. For example, 10:00:00 against 10:00:03 passes, while a file saved
                    ' again at 10:05:00 differs by 300 seconds and is rejected as edited.
                    If Math.Abs(DateDiff(DateInterval.Second, fechaRegistro, fechaArchivo)) > 10 Then
                        MsgBox(mensaje & "El archivo de registro fue editado o modificado" & vbCrLf & _
                                "Registro:" & Format(fechaRegistro, "yyyyMMdd HHmmss") & "-Archivo:" & Format(fechaArchivo, "d HHmmss"))
                        Return False
                    End If
                    s2 = s
                    ' s now holds exactly the text that GenerarArchivoRegistro hashed, and s2
                    ' holds the stored hash.
                    s = VCad(s2, vbCrLf & "·HASH=")
                    ' The machine code must match the one used when writing; a forced code
                    ' replaces this computer's key.
                    Dim codigoMaquina As String = ClaveEquipo
                    If codigoMaquinaForzado <> "" Then codigoMaquina = codigoMaquinaForzado
                    s2 = s2.Trim
                    ' A mismatch means the text was changed or the file came from another machine
                    ' code.
                    If s.STR_Hash(codigoMaquina, 20) = s2 Then
                        Dim nv As String = s
                        ' The remaining fields are peeled from the end, in reverse of the written
                        ' order: FECHA_LIMITE, NºLICENCIAS, VERSION, PROGRAMA, EQUIPO and finally
                        ' CIF.
                        Dim nl As String = VCad(nv, "·FECHA_LIMITE=")
                        nv = nv.Trim

                        ' A stored "NULL" fails to parse, so the limit becomes 01/01/2099 and
                        ' tieneFechaLimite stays False, which skips the expiry check.
                        If LeerFechaRegistro(nv, respFechaLimiteRegistrada) Then
                            tieneFechaLimite = True
                        Else
                            respFechaLimiteRegistrada = CDate("01/01/2099")
                        End If

                        ' vs receives everything before the licence marker, and nl keeps the count
                        ' text. A non-numeric count leaves the output unchanged.
                        Dim vs As String = VCad(nl, "·NºLICENCIAS=")
                        nl = nl.Trim
                        If IsNumeric(nl) Then respNLicenciasRegistradas = CInt(nl)

                        ' Same split for the version; pr keeps the text before the marker for the
                        ' next step.
                        Dim pr As String = VCad(vs, "·VERSION=")
                        vs = vs.Trim
                        If IsNumeric(vs) Then
                            respVersionRegistrada = CInt(vs)
                        End If

                        ' The program name is split off but not compared with the program
                        ' argument.
                        Dim eq As String = VCad(pr, "·PROGRAMA=")
                        pr = pr.Trim
                        ' The CIF read from the file is returned through the ByRef parameter and
                        ' is used by any re-registration below.
                        cif = VCad(eq, "·EQUIPO=")
                        eq = eq.Trim
                        ' What remains before "·CIF=" is the header text, which is not checked.
                        Dim cabecera As String = VCad(cif, "·CIF=")
                        cif = cif.Trim

                        ' With updateFecha True, the version and limit checks below always run.
                        Dim updateFecha As Boolean = True
                        If removerLicencias Then
                            'Actualizamos el checksum del archivo
                            s &= vbCrLf & "·HASH=" & s2
                            Dim Fa As Date = Now
                            s &= vbCrLf & "·FECHA=" & Fa.ToString("dd/MM/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                            If IO.File.Exists(archivoRegistro) Then IO.File.Delete(archivoRegistro)
                            If Archivo.GrabarTexto(archivoRegistro, s, False, Nothing) Then updateFecha = True
                        End If
                        If updateFecha Then
                            ' A running version newer than the registered one needs
                            ' re-registration. For example, running 5 with 4 registered asks the
                            ' user; declining returns False.
                            If version > respVersionRegistrada Then
                                If MsgBox("La versión registrada es inferior a la actual. ¿Desea reactivar el puesto?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    ' Re-registration rewrites the file with the contracted
                                    ' version, and the recursive call then checks the new file
                                    ' from the start.
                                    If ActualizarLicenciaEquipo(cif, codigoMaquina, programa) Then
                                        Return EstaRegistradoEquipo(programa, version, respFechaLimiteRegistrada, respNLicenciasRegistradas, respVersionRegistrada)
                                    Else
                                        Return False
                                    End If
                                Else
                                    Return False
                                End If
                            End If

                            ' Only a limit actually read from the file is compared with the
                            ' current time; the 2099 default is never checked.
                            If tieneFechaLimite Then
                                ' A limit already in the past offers the same re-registration path
                                ' as an outdated version.
                                If respFechaLimiteRegistrada < Now Then 'Ha caducado
                                    If MsgBox("La versión registrada ha caducado. ¿Desea reactivar el puesto?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        If ActualizarLicenciaEquipo(cif, codigoMaquina, programa) Then
                                            Return EstaRegistradoEquipo(programa, version, respFechaLimiteRegistrada, respNLicenciasRegistradas, respVersionRegistrada)
                                        Else
                                            Return False
                                        End If
                                    Else
                                        Return False
                                    End If
                                End If
                            End If
                            ' Reached when the version is not newer than the registered one and
                            ' there is no expired limit.
                            Return True
                        End If
                    Else
                        ' Hash mismatches return False after the message, without offering
                        ' re-registration.
                        MsgBox(mensaje & "HASH INCORRECTO")
                        Return False
                    End If
                    Return True
                Else
                    MsgBox(mensaje & "Fecha incorrecta")
                    Return False
                End If
            Else
                ' An exception is shown and leads to the default False.
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function
#Region "IDisposable Support"
    ''' <summary>
    ''' Set after the first Dispose so that later calls do nothing.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The web service client is released only on an explicit Dispose, not from a finalizer.
        If Not Me.disposedValue Then
            If disposing Then
                ' The field is cleared so that StrWS would create a new client if used after
                ' disposal.
                If _strWS IsNot Nothing Then _strWS.Dispose()
                _strWS = Nothing
            End If
        End If
        ' Marked as disposed on both paths, so repeated calls are ignored.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer; this call keeps the standard pattern in case a derived
        ' class adds one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
