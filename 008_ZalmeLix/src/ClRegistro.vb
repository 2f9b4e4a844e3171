Imports SL.Sistema

Imports PelvaRa
Imports PelvaRa.WS_STR

Imports SW.Util
Imports SL.Datos


''' <summary>
''' Groups the licence workflow as shared functions: reading customer and licence rows from the GL_
''' tables through StrW, registering or releasing a machine there, writing and checking a hashed
''' local registration file, and mailing the data to the customer. Instances hold only the disposal
''' flag.
''' </summary>
Public Class ClRegistro
    Implements IDisposable

    'To detect redundant calls
    Private disposedValue As Boolean = False


    'Devuelve el nombre y el email correspondiente al CIF seleccionado
    Shared Function DimeDatos(Cif As String, _
       Optional ByRef RespClave As String = "", _
       Optional ByRef RespEmpresa As String = "", _
       Optional ByRef RespEmail As String = "", _
       Optional ByRef RespContacto As String = "") As Boolean

        Try
            Dim L As String
            Dim Sql As String


            'Leemos en la base de datos, por si hay actualizaciones
            Sql = "SELECT CLAVE,EMPRESA,EMAIL,CONTACTO FROM STR.dbo.GL_Usuario WHERE" _
                & " CIF=" & PonComillas_SH(Cif)
            ' Successive VCad calls on L hand back the selected columns in SELECT order: key,
            ' company, email, contact.
            L = StrW.STRDB_DimeRegistros(Sql, , _CadenaConexion)

            RespClave = VCad(L)
            RespEmpresa = VCad(L)
            RespEmail = VCad(L)
            RespContacto = VCad(L)

            ' True only when a key is present and the email is non-empty and contains "@". For
            ' example, an email without "@" returns False even with a key, and EnviarCorreoClave
            ' and EnviarCorreoLicencias then refuse to send.
            If RespClave <> "" And RespEmail <> "" And InStr(RespEmail, "@") > 0 Then

                Return True

            Else
                Return False

            End If


        Catch ex As Exception
            ' Errors are shown to the user and reported as False, so callers cannot tell a failed
            ' query from a customer without usable data.
            MostrarError(ex)
            Return False

        End Try

    End Function


    'Devuelve la versión y la fechalímite
    Shared Function DimeDatosLicencia(Cif As String, Programa As String, _
       Optional ByRef RespVersion As Integer = 0, _
       Optional ByRef RespFechaLimite As Date = Nothing, _
       Optional ByRef RespNLicencias As Integer = 0) As Boolean

        Try
            Dim L As String, S As String
            Dim Sql As String


            'Leemos en la base de datos, por si hay actualizaciones
            Sql = "SELECT VERSION,FECHA_LIMITE,N_LICENCIAS FROM STR.dbo.GL_LicenciasAsignadas WHERE" _
                & " CIF=" & PonComillas_SH(Cif) _
                & " AND PROGRAMA=" & PonComillas_SH(Programa)
            ' Reads the version, deadline and number of licences assigned to this CIF and program.
            ' The columns are consumed in that order below.
            L = StrW.STRDB_DimeRegistros(Sql, , _CadenaConexion)

            RespVersion = A_Integer(VCad(L))
            S = VCad(L)
            ' The deadline output is overwritten only when the column parses as a date. On an
            ' empty or NULL deadline the caller's value stays as passed in; EnviarCorreoLicencias
            ' passes Nothing.
            If IsDate(S) Then
                RespFechaLimite = S
            End If
            RespNLicencias = A_Integer(VCad(L))
            ' A licence record counts as valid only with at least one licence. For example,
            ' N_LICENCIAS 0 yields False even though version and deadline were filled in.
            If RespNLicencias > 0 Then
                Return True
            End If

            Return False

        Catch ex As Exception
            MostrarError(ex)
            Return False

        End Try

    End Function

    'Permite revisar los datos
    Shared Function MostrarPantallaAcceso() As Boolean
        Try
            Dim Frm As FAcceso

            Frm = New FAcceso
            ' True only when the access form closes with OK. On an exception the function ends
            ' without a Return and so yields False.
            Return Frm.ShowDialog() = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function


    'Permite librerar la licencia de una máquina y traspasarlo a otra
    Shared Function ActualizarLicenciaEquipo(Cif As String, CodigoEquipo As String, Programa As String) As Boolean
        ' Re-issues a machine's licence in four steps: find the machine row, read the currently
        ' assigned version and deadline, mark the old registration as discharged through
        ' LiberarRegistroEquipo, and register it again through RegistrarEquipo with the assigned
        ' version and the same licence count. Each outcome is added as a line to FListaMensajes,
        ' which is shown at the end in every non-exception path. EstaRegistradoEquipo calls it
        ' when a machine must be reactivated.
        Try
            Dim LM As FListaMensajes
            Dim L As String
            Dim NombreEquipo As String
            Dim Sql As String
            Dim NLicencias As String
            Dim VersionNueva As String
            Dim FLimiteNueva As String
            Dim NLicenciasNuevo As Integer
            Dim NVersionNueva As Integer
            Dim Correcto As Boolean

            LM = New FListaMensajes

            'Primero miramos si existe esa licencia asignada

            Sql = "SELECT CIF,NOMBRE_MAQUINA,N_LICENCIAS FROM STR.dbo.GL_LicenciasEquipo WHERE" _
                & " PROGRAMA=" & PonComillas_SH(Programa) _
                & " AND CODIGO_MAQUINA=" & PonComillas_SH(CodigoEquipo) _
                & " AND CIF=" & PonComillas_SH(Cif)
            ' StrW is created here when still Nothing; the other methods of the class use it as
            ' already set.
            If StrW Is Nothing Then StrW = New PelvaRa.WS_STR.WS_StrDatos

            L = StrW.STRDB_DimeRegistros(Sql, , _CadenaConexion)
            If L <> "" Then
                ' Keeps only the first row of the result, splitting rows on line feed, before
                ' reading its columns.
                L = VCad(L, vbLf)
                ' Cif is overwritten with the value stored on the machine row, and that value is
                ' used for all the later queries and calls.
                Cif = VCad(L)
                NombreEquipo = VCad(L)
                NLicencias = VCad(L)
                ' The licence count must be numeric because the next line converts it implicitly
                ' into NLicenciasNuevo.
                If Cif <> "" AndAlso IsNumeric(NLicencias) Then
                    NLicenciasNuevo = NLicencias
                    LM.NuevaLinea("CIF:" & Cif)
                    LM.NuevaLinea("Nº licencias:" & NLicencias)

                    Sql = "SELECT VERSION,FECHA_LIMITE FROM STR.dbo.GL_LicenciasAsignadas WHERE CIF=" _
                        & PonComillas_SH(Cif) _
                        & " AND PROGRAMA=" & PonComillas_SH(Programa)
                    L = StrW.STRDB_DimeRegistros(Sql, , _CadenaConexion)

                    If L <> "" Then
                        VersionNueva = VCad(L)
                        ' The deadline is the last column, so it is read up to the end of the row
                        ' and trimmed. It is only shown in messages, not passed on.
                        FLimiteNueva = VCad(L, vbCrLf).Trim()
                        If IsNumeric(VersionNueva) Then
                            NVersionNueva = VersionNueva

                            ' Order matters here. The release sets FECHA_BAJA and removes the
                            ' local file first. RegistrarEquipo then still finds the machine row,
                            ' takes its UPDATE branch, clears FECHA_BAJA again and writes a new
                            ' local file.
                            If LiberarRegistroEquipo(Cif, Programa, CodigoEquipo) Then
                                LM.NuevaLinea("Licencia de equipo liberada correctamente")
                                ' The assigned version is passed as the program version, so the
                                ' version check in RegistrarEquipo compares it against the same
                                ' assigned value read again.
                                If RegistrarEquipo(CodigoEquipo, NombreEquipo, Cif, Programa, _
                                                   NVersionNueva, NLicenciasNuevo) Then
                                    LM.NuevaLinea("Licencia generada correctamente: Version=" & VersionNueva _
                                                  & "   Fecha límite=" & FLimiteNueva)
                                    Correcto = True
                                Else
                                    LM.NuevaLinea("ERROR Generando licencia: Version=" & VersionNueva _
                                                  & "   Fecha límite=" & FLimiteNueva)
                                End If
                            Else
                                LM.NuevaLinea("Error liberando la licencia actual")
                            End If

                        End If
                    End If
                Else
                    LM.NuevaLinea("CIF y nº de licencias incorrecto: " & Cif)
                End If
            Else
                LM.NuevaLinea("No se ha encontrado la máquina:" & CodigoEquipo & " programa:" & Programa)
            End If
            ' The dialog is modal, so the caller continues only after the user closes the message
            ' list.
            LM.ShowDialog()

            ' True only when both release and registration succeeded. On an exception the function
            ' ends without a Return and yields False.
            Return Correcto


        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function


    'Devuelve los datos de la licencia y el número de licencias usadas
    Shared Function DimeDatosLicenciasDisponibles(Cif As String, Programa As String,
       Optional ByRef RespVersion As Integer = 0,
       Optional ByRef RespFechaLimite As Date = Nothing,
       Optional ByRef RespNLicencias As Integer = 0,
       Optional ByRef RespNLicenciasUsadas As Integer = 0) As Boolean

        Try
            'Leemos las licencias que hay asignadas
            If DimeDatosLicencia(Cif, Programa, RespVersion, RespFechaLimite, RespNLicencias) Then

                'Leemos las licencias registradas
                Dim SqlLic As String() = { _
                    "SELECT SUM(N_LICENCIAS) FROM STR.dbo.GL_LicenciasEquipo" _
                    , " WHERE CIF=" & PonComillas_SH(Cif) _
                    , " AND PROGRAMA=" & PonComillas_SH(Programa) _
                    , " AND FECHA_BAJA IS NULL"}
                Dim Lic As String
                ' Adds up the licences of every machine of this CIF and program that has no
                ' discharge date. SUM gives NULL when no such row exists, which comes back empty
                ' and is mapped to 0. For example, active machines with 2 and 1 licences plus a
                ' discharged one with 3 give 3 used.
                Lic = StrW.STRDB_DimeRegistros(String.Concat(SqlLic), , _CadenaConexion)
                If Lic = "" Then RespNLicenciasUsadas = 0 Else RespNLicenciasUsadas = A_Integer(Lic)

                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try

    End Function


    'Permite registrar el equipo en la tabla GL_LicenciasEquipo
    Shared Function RegistrarEquipo(CodigoEquipo As String, NombreEquipo As String, Cif As String, Programa As String,
                                    VersionPrograma As Integer, NLicencias As Integer) As Boolean
        ' Registers a machine against the customer's licence pool in this order: validate the
        ' arguments, check the assigned version and deadline, check that enough licences remain,
        ' write the local registration file, then run an UPDATE or INSERT on GL_LicenciasEquipo.
        ' Every refusal is shown in a message box and yields False.
        Try
            Dim Sql As String
            Dim Error2 As String
            Dim RespFechaLimite As Date, RespNLicencias As Integer, RespNLicenciasUsadas As Integer, RespVersion As Integer
            Dim LicActivas As Integer

            ' Checks run in this order and stop at the first failure. An empty Cif is not checked
            ' here and simply yields no licence data below.
            If CodigoEquipo = "" Or NombreEquipo = "" Then
                MsgBox("Equipo incorrecto")
                Return False

            ElseIf Programa = "" Then
                MsgBox("Programa incorrecto")
                Return False

            ElseIf VersionPrograma <= 0 Then
                MsgBox("Versión incorrecta")
                Return False


            ElseIf DimeDatosLicenciasDisponibles(Cif, Programa, RespVersion, RespFechaLimite, RespNLicencias, RespNLicenciasUsadas) Then

                ' The program version must not exceed the assigned one: assigned 3 with requested
                ' 4 is refused, while 3 or lower passes. The row is then written with the assigned
                ' version, not the requested one.
                If RespVersion < VersionPrograma Then
                    MsgBox("No puede registrar versiones posteriores a la versión: " & RespVersion _
                        & vbCrLf & "Pongase en contacto con su distribuidor")
                    Return False
                End If

                If IsDate(RespFechaLimite) Then
                    ' A deadline applies only when its year is past the threshold in the code, so
                    ' Nothing (year 1) skips the expiry check. A deadline already earlier than Now
                    ' refuses the registration.
                    If RespFechaLimite.Year > 2000 Then
                        If RespFechaLimite < Now Then
                            MsgBox("La fecha límite de licencia es " & Format(RespFechaLimite, "dd/MM/yyyy") _
                                & vbCrLf & "Pongase en contacto con su distribuidor")
                            Return False
                        End If
                    End If
                End If

                ' DimeDatosEquipo reports whether a row for this machine exists at all, discharged
                ' or not, and returns its stored licence count in LicActivas. That result decides
                ' between UPDATE and INSERT.
                Sql = ""

                'La licencia es válida, ahora miramos si está registrado el equipo anteriormente
                If DimeDatosEquipo(Cif, Programa, CodigoEquipo,
                       "", LicActivas) Then

                    'Está registrado la clave de equipo, ver si hay licencias disponibles
                    If RespNLicencias - RespNLicenciasUsadas + LicActivas - NLicencias < 0 Then
                        ' Reached when assigned minus used, plus this machine's current licences
                        ' (which are being replaced), minus requested is negative. For example,
                        ' with 5 assigned, 4 used (2 of them on this machine) and 3 requested:
                        ' 5-4+2-3=0, allowed; requesting 4 gives -1 and lands here. Exit Function
                        ' yields False.
                        MsgBox("No hay licencias disponibles para la operación")
                        Exit Function
                    End If

                    'Puede actualizar
                    Sql = "UPDATE STR.dbo.GL_LicenciasEquipo SET"
                    ' The update also clears FECHA_BAJA, so a discharged machine becomes active
                    ' again. The stored version is reset to the assigned one.
                    Sql &= " NOMBRE_MAQUINA=" & PonComillas_SH(NombreEquipo)
                    Sql &= ",N_LICENCIAS=" & Format(NLicencias, "")
                    Sql &= ",FECHA_ACTUALIZACION=" & FechaLiteralSql_SH(Now, True)
                    Sql &= ",FECHA_BAJA=NULL"
                    Sql &= ",VERSION=" & Format(RespVersion, "")

                    Sql &= " WHERE CIF=" & PonComillas_SH(Cif)
                    Sql &= " AND PROGRAMA=" & PonComillas_SH(Programa)
                    Sql &= " AND CODIGO_MAQUINA=" & PonComillas_SH(CodigoEquipo)

                Else

                    If RespNLicencias - RespNLicenciasUsadas - NLicencias < 0 Then
                        ' With no existing row nothing is given back to the pool. For example, 5
                        ' assigned and 4 used with 1 requested gives 0 and is allowed; requesting
                        ' 2 gives -1 and lands here.
                        MsgBox("No hay licencias disponibles para la operación")
                        Exit Function
                    End If

                    'Puede insertar
                    Sql = "INSERT INTO STR.dbo.GL_LicenciasEquipo"
                    Sql &= " () VALUES ()"
                    ' ColocarCampoINSERT_SH fills the column and value lists of the empty
                    ' template. The last argument is True for text columns and False for values
                    ' already formatted as numbers or SQL date literals.
                    Sql = ColocarCampoINSERT_SH(Sql, "CIF", Cif, True)
                    Sql = ColocarCampoINSERT_SH(Sql, "PROGRAMA", Programa, True)
                    Sql = ColocarCampoINSERT_SH(Sql, "CODIGO_MAQUINA", CodigoEquipo, True)
                    Sql = ColocarCampoINSERT_SH(Sql, "NOMBRE_MAQUINA", NombreEquipo, True)
                    Sql = ColocarCampoINSERT_SH(Sql, "N_LICENCIAS", Format(NLicencias, ""), False)
                    Sql = ColocarCampoINSERT_SH(Sql, "VERSION", Format(RespVersion, ""), False)
                    Sql = ColocarCampoINSERT_SH(Sql, "FECHA_ALTA", FechaLiteralSql_SH(Now, True), False)
                    Sql = ColocarCampoINSERT_SH(Sql, "FECHA_ACTUALIZACION", FechaLiteralSql_SH(Now, True), False)

                End If

                'Actualizamos el archivo de registro del usuario
                If GenerarArchivoRegistro(Cif, CodigoEquipo, Programa, RespVersion, RespFechaLimite, NLicencias) Then

                    'Si ha llegado aquí es que hay licencias disponibles y además
                    Error2 = StrW.STRDB_EjecutarSql(Sql, , _CadenaConexion)

                    ' The local file is written before the SQL runs, and the SQL runs only if the
                    ' file was written. A numeric result above zero counts as success; any other
                    ' result is shown as the error text.
                    If IsNumeric(Error2) AndAlso CInt(Error2) > 0 Then
                        MsgBox("Registro de equipo correcto")
                        Return True

                    Else
                        MsgBox("Error grabando registro de equipo:" & Error2)
                    End If
                Else
                    MsgBox("Hubo errores activando el equipo")
                End If
            Else
                MsgBox("Error registrando. Operación cancelada.")

            End If


        Catch ex As Exception
            ' Exceptions are shown, and the function falls through to its end, yielding False.
            MostrarError(ex)
        End Try

    End Function

    'Permite liberar el equipo marcando la baja en la tabla y borrando el archivo de registro local
    Shared Function LiberarRegistroEquipo(Cif As String, Programa As String, CodigoMaquina As String) As Boolean
        ' Marks the machine as discharged by stamping FECHA_BAJA with Now, then removes the local
        ' registration file. When no machine row exists, nothing is shown and False is returned.
        ' An already discharged row is stamped again with the new date.
        Try
            Dim Error1 As String
            Dim Sql As String

            If DimeDatosEquipo(Cif, Programa, CodigoMaquina) Then

                'Si está registrado, marcamos la fecha de baja
                Sql = "UPDATE STR.dbo.GL_LicenciasEquipo SET"
                Sql &= " FECHA_BAJA=" & FechaLiteralSql_SH(Now, True)
                Sql &= " WHERE CIF=" & PonComillas_SH(Cif)
                Sql &= " AND PROGRAMA=" & PonComillas_SH(Programa)
                Sql &= " AND CODIGO_MAQUINA=" & PonComillas_SH(CodigoMaquina)

                Error1 = StrW.STRDB_EjecutarSql(Sql, , _CadenaConexion)

                ' Uses the same success rule as RegistrarEquipo: a numeric result above zero. The
                ' local file is removed only after the database update succeeded.
                If IsNumeric(Error1) AndAlso CInt(Error1) > 0 Then

                    If BorrarArchivoRegistro(Programa) Then
                        MsgBox("Registro de equipo anulado correctamente")
                        Return True
                    Else
                        MsgBox("Error eliminando registro local")
                    End If

                Else
                    MsgBox("Error actualizando registro de equipo:" & Error1)

                End If

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Private Shared Function BorrarArchivoRegistro(Programa As String) As Boolean
        ' Writes the fixed header text over the registration file and then deletes it. Any I/O
        ' error is shown and yields False.
        Try
            Dim Archivo As String
            Dim Datos As String

            Archivo = DimeArchivoRegistro(Programa)
            Datos = " Ejemplo Soluciones" _
                & " No modifique manualmente este archivo"
            EVROLIN.Sistema.Archivo.GrabarTexto(Archivo, Datos)

            IO.File.Delete(Archivo)

            Return True


        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Private Shared Function GenerarArchivoRegistro(Cif As String, CodigoMaquina As String, Programa As String,
                                                   Version As Integer, FechaLimite As Date, NumeroLicencias As Integer) As Boolean
        ' Builds the registration file as labelled lines, one field each after the header. The
        ' hash covers everything up to the deadline line and is keyed with the machine code. The
        ' HASH line and then the FECHA timestamp follow, so the timestamp lies outside the hashed
        ' text. EstaRegistradoEquipo splits the file on these same labels, so their text and order
        ' must stay in step with it.
        Try
            Dim Archivo As String
            Dim Datos As String
            Dim Hash As String
            Dim SFechaLimite As String

            Archivo = DimeArchivoRegistro(Programa)
            Datos = " Ejemplo Soluciones"
            Datos &= vbCrLf & " No modifique manualmente este archivo o su aplicación dejará de funcionar adecuadamente"
            Datos &= vbCrLf
            Datos &= vbCrLf & "·CIF=" & Cif
            Datos &= vbCrLf & "·EQUIPO=" & CodigoMaquina
            Datos &= vbCrLf & "·PROGRAMA=" & Programa
            Datos &= vbCrLf & "·VERSION=" & Version.ToString()
            Datos &= vbCrLf & "·NºLICENCIAS=" & NumeroLicencias.ToString()

            ' Deadlines whose year is not past the threshold, including Nothing, are written as
            ' the literal NULL. The reader does not parse NULL as a date and treats it as no
            ' deadline.
            If IsDate(FechaLimite) AndAlso FechaLimite.Year > 2000 Then SFechaLimite = Format(FechaLimite, "dd/MM/yyyy") Else SFechaLimite = "NULL"
            Datos &= vbCrLf & "·FECHA_LIMITE=" & SFechaLimite
            Hash = Cifrado.StrHash(Datos, CodigoMaquina)
            Datos &= vbCrLf & "·HASH=" & Hash

            ' Written last and with seconds, because the reader compares this stamp against the
            ' file's last write time.
            Datos &= vbCrLf & "·FECHA=" & Format(Now, "dd/MM/yyyy HH:mm:ss")

            'Borro el antiguo
            If IO.File.Exists(Archivo) Then
                IO.File.Delete(Archivo)
            End If

            'Genero el nuevo
            If EVROLIN.Sistema.Archivo.GrabarTexto(Archivo, Datos) Then

                ' True only when GrabarTexto reports success. Otherwise the function ends without
                ' a Return and yields False.
                Return True

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function


    Private Shared Function DimeArchivoRegistro(Programa As String, Optional ByRef RespCarpetaRegistro As String = "") As String
        ' Builds the registration file path inside a fixed subfolder of the machine-wide
        ' application data folder, named after the program, and also returns the subfolder through
        ' RespCarpetaRegistro. The folder is created when missing. If it still does not exist, or
        ' an exception occurs, an empty string is returned instead of the path.
        Try
            Dim RespCarpeta As String

            RespCarpeta = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            RespCarpetaRegistro = RespCarpeta _
                    & "\CryptoKey"
            ' Assigning to the function name sets the return value, which the later Return ""
            ' paths replace.
            DimeArchivoRegistro = RespCarpetaRegistro _
                    & "\" & Programa & ".CryptoKey"

            If Not IO.Directory.Exists(RespCarpetaRegistro) Then
                IO.Directory.CreateDirectory(RespCarpetaRegistro)
                If Not IO.Directory.Exists(RespCarpetaRegistro) Then
                    MsgBox("Error creando la carpeta: " & RespCarpetaRegistro)
                    Return ""
                End If
            End If

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try

    End Function


    'Permite enviar el código del registro por correo electrónico
    Shared Function EnviarCorreoClave(Cif As String) As Boolean
        ' Mails the customer's stored data, including the registration key, to the email read by
        ' DimeDatos. Nothing is sent when DimeDatos returns False. E is passed to MAIL_Nuevo, and
        ' its text is shown when sending fails.
        Try
            Dim Clave As String = ""
            Dim Empresa As String = ""
            Dim Contacto As String = ""
            Dim EMail As String = ""
            Dim Cuerpo As String, E As String = ""

            If DimeDatos(Cif, Clave, Empresa, EMail, Contacto) Then

                Cuerpo = vbCrLf & "REGISTRO DE USUARIO DE EJEMPLO:"
                Cuerpo &= vbCrLf & "---------------------------"
                Cuerpo &= vbCrLf & "USUARIO / CIF = " & Cif
                Cuerpo &= vbCrLf & "EMPRESA       = " & Empresa
                Cuerpo &= vbCrLf & "CONTACTO      = " & Contacto
                Cuerpo &= vbCrLf & "EMAIL         = " & EMail
                Cuerpo &= vbCrLf & "CLAVE         = " & Clave
                Cuerpo &= vbCrLf & ""
                Cuerpo &= vbCrLf & "Gracias por registrar productos de Ejemplo Soluciones."
                Cuerpo &= vbCrLf & ""
                Cuerpo &= vbCrLf & "Puede activar sus estaciones de trabajo desde la aplicación que acaba de adquirir."
                Cuerpo &= vbCrLf & ""
                Cuerpo &= vbCrLf & "Atentamente"
                Cuerpo &= vbCrLf & ""
                Cuerpo &= vbCrLf & "Dpto. registro de aplicaciones"
                Cuerpo &= vbCrLf & ""
                Cuerpo &= vbCrLf & ""
                Cuerpo &= vbCrLf & ""
                Cuerpo &= vbCrLf & "Ejemplo Soluciones"

                If StrW.MAIL_Nuevo("StrMail",
                         "mail.ejemplo.example",
                         "registro@ejemplo.example",
                         EMail,
                         "REGISTRO USUARIO EJEMPLO",
                         Cuerpo,
                         "registro@ejemplo.example", "",
                         "",
                         False,
                         Nothing, False,
                         E) Then

                    MsgBox("Se ha enviado correctamente el correo a su cuenta:" _
                       & vbCrLf & EMail)

                Else
                    MsgBox("Error enviando el correo" & vbCrLf & E)

                End If
            Else
                MsgBox("No se pudo enviar el correo electrónico. Datos incorrectos.")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    'Permite enviar las licencias por correo electrónico
    Shared Function EnviarCorreoLicencias(Cif As String, Programa As String) As Boolean
        ' Sends the same kind of mail as EnviarCorreoClave but with the program's licence data
        ' instead of the key. Both DimeDatos and DimeDatosLicencia must succeed, so a program with
        ' no assigned licences gets the licence-data error message.
        Try
            Dim Clave As String = ""
            Dim Empresa As String = ""
            Dim Contacto As String = ""
            Dim EMail As String = ""
            Dim Cuerpo As String, E As String
            Dim Version As Integer
            Dim FechaLimite As Date
            Dim NumeroLicencias As Integer

            If DimeDatos(Cif, Clave, Empresa, EMail, Contacto) Then

                ' DimeDatosLicencia leaves the deadline untouched when the column is not a date,
                ' so starting from Nothing lets the check below read that case as no deadline.
                FechaLimite = Nothing
                If DimeDatosLicencia(Cif, Programa, Version, FechaLimite, NumeroLicencias) Then

                    Cuerpo = vbCrLf & "REGISTRO DE LICENCIAS DE EJEMPLO:"
                    Cuerpo &= vbCrLf & "-----------------------------"
                    Cuerpo &= vbCrLf & "USUARIO / CIF = " & Cif
                    Cuerpo &= vbCrLf & "EMPRESA       = " & Empresa
                    Cuerpo &= vbCrLf & "CONTACTO      = " & Contacto
                    Cuerpo &= vbCrLf & "EMAIL         = " & EMail
                    Cuerpo &= vbCrLf & "PROGRAMA      = " & Programa
                    Cuerpo &= vbCrLf & "VERSION       = " & Version
                    ' The deadline line is added only when a deadline is set and its year is past
                    ' the threshold.
                    If FechaLimite <> Nothing AndAlso FechaLimite.Year > 2006 Then Cuerpo &= vbCrLf & "FECHA LIMITE  = " & FechaLimite
                    Cuerpo &= vbCrLf & "Nº LICENCIAS  = " & NumeroLicencias
                    Cuerpo &= vbCrLf & ""
                    Cuerpo &= vbCrLf & "Gracias por registrar productos de Ejemplo Soluciones."
                    Cuerpo &= vbCrLf & ""
                    Cuerpo &= vbCrLf & "Puede activar sus estaciones de trabajo desde la aplicación que acaba de adquirir."
                    Cuerpo &= vbCrLf & ""
                    Cuerpo &= vbCrLf & "Atentamente"
                    Cuerpo &= vbCrLf & ""
                    Cuerpo &= vbCrLf & "Dpto. registro de aplicaciones"
                    Cuerpo &= vbCrLf & ""
                    Cuerpo &= vbCrLf & ""
                    Cuerpo &= vbCrLf & ""
                    Cuerpo &= vbCrLf & "Ejemplo Soluciones"

                    E = ""
                    If StrW.MAIL_Nuevo("StrMail", _
                         "mail.ejemplo.example", _
                         "registro@ejemplo.example", _
                         EMail, _
                         "REGISTRO USUARIO EJEMPLO", _
                         Cuerpo, _
                         "registro@ejemplo.example", "", _
                         "", _
                         False, _
                         Nothing, False, _
                         E) Then

                        ' On success the whole mail body is also shown to the user.
                        MsgBox("Se ha enviado el correo a su cuenta:" _
                           & vbCrLf & EMail _
                           & vbCrLf & vbCrLf & Cuerpo)

                    Else
                        MsgBox("Error enviando el correo" & vbCrLf & E)

                    End If
                Else
                    MsgBox("No se pudo enviar el correo electrónico. Datos de licencia incorrectos.")


                End If
            Else
                MsgBox("No se pudo enviar el correo electrónico. Datos incorrectos.")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Reads one machine row by CIF, program and machine code, discharged or not, and returns False
    ''' when no row exists. Dates that do not parse, such as a NULL FECHA_BAJA, come back as
    ''' Nothing. RegistrarEquipo uses it to choose UPDATE or INSERT and to read the machine's
    ''' licences; LiberarRegistroEquipo uses it only as an existence check.
    ''' </summary>
    Shared Function DimeDatosEquipo(Cif As String, Programa As String, CodigoMaquina As String, _
         Optional ByRef RespNombreMaquina As String = "",
         Optional ByRef RespNLicencias As Integer = 0, _
         Optional ByRef RespFechaAlta As Date = Nothing, _
         Optional ByRef RespFechaActualizacion As Date = Nothing, _
         Optional ByRef RespFechaBaja As Date = Nothing) As Boolean

        Try
            Dim L As String, SFechaAlta As String, SFechaBaja As String
            Dim SFechaActualizacion As String

            'Leemos el registro de la máquina
            Dim Sql As String
            Sql = "SELECT NOMBRE_MAQUINA,N_LICENCIAS,FECHA_ALTA,FECHA_ACTUALIZACION,FECHA_BAJA FROM STR.dbo.GL_LicenciasEquipo WHERE" _
                & " CIF=" & PonComillas_SH(Cif) _
                & " AND PROGRAMA=" & PonComillas_SH(Programa) _
                & " AND CODIGO_MAQUINA=" & PonComillas_SH(CodigoMaquina)
            ' The VCad calls below consume the columns in SELECT order.
            L = StrW.STRDB_DimeRegistros(Sql, , _CadenaConexion)
            If L = "" Then
                Return False
            End If
            RespNombreMaquina = VCad(L)
            RespNLicencias = A_Integer(VCad(L))
            SFechaAlta = VCad(L)
            SFechaActualizacion = VCad(L)
            SFechaBaja = VCad(L)
            If IsDate(SFechaAlta) Then
                RespFechaAlta = SFechaAlta
            Else : RespFechaAlta = Nothing
            End If
            If IsDate(SFechaActualizacion) Then
                RespFechaActualizacion = SFechaActualizacion
            Else : RespFechaActualizacion = Nothing
            End If
            If IsDate(SFechaBaja) Then
                RespFechaBaja = SFechaBaja
            Else : RespFechaBaja = Nothing
            End If

            Return True


        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try

    End Function

    'Devuelve TRUE si está registrado en la máquina, también devuelve la fecha máxima posible
    Shared Function EstaRegistradoEquipo(Programa As String, Version As Integer, _
        Optional ByRef RespFechaLimiteRegistrada As Date = Nothing, _
        Optional ByRef RespNLicenciasRegistradas As Integer = 0, _
        Optional ByRef RespVersionRegistrada As Integer = 0, _
        Optional CodigoMaquinaForzado As String = "") As Boolean

        ' Checks the local registration file for a program. The file must exist, its FECHA stamp
        ' must match the file's last write time, and a hash over its fields, keyed with this
        ' machine's code, must match the stored one. It then reads the deadline, licence count,
        ' version, program, machine and CIF. When the running version is newer or the deadline has
        ' passed, it offers reactivation through ActualizarLicenciaEquipo and calls itself again
        ' to check the rewritten file.
        Try
            Dim L As String
            Dim Archivo As String
            Dim CodigoMaquina As String
            Dim Hash As String, HashArchivo As String
            Dim Datos As String, FechaHoraUltimaModificacion As Date, FechaHoraRegistro As Date
            Dim CadLicencias As String, CadVersion As String
            Dim Cif As String, Equipo As String, LimiteStr As String
            Dim FechaLimiteValida As Boolean
            Dim ActualizarArchivoRegistro As Boolean
            Dim Programa2 As String
            Dim Cabecera As String
            Dim ArchivoValido As Boolean
            Dim NuevoLimit As DateTime
            Dim Limit As String

            ActualizarArchivoRegistro = False
            FechaLimiteValida = False
            L = "Archivo de registro de " & Programa & vbCrLf

            Archivo = DimeArchivoRegistro(Programa)
            ' For a missing file .NET returns a fixed default time instead of throwing, and the
            ' existence test below then yields False.
            FechaHoraUltimaModificacion = IO.File.GetLastWriteTime(Archivo)

            'Comprobamos si existe el archivo
            If IO.File.Exists(Archivo) Then

                Datos = IO.File.ReadAllText(Archivo)

                'Leemos fecha del archivo
                Limit = Datos
                ' The split keeps the text before the FECHA label in Datos and leaves the
                ' timestamp in Limit. Every later split works the same way, peeling the last field
                ' off the end.
                Datos = VCad(Limit, vbCrLf & "·FECHA=")
                If IsDate(Limit) Then
                    FechaHoraRegistro = CDate(Limit)

                    ' The stamp and the file's write time may differ by at most 10 seconds. For
                    ' example, a stamp of 12:00:00 with a write time of 12:00:04 passes, while
                    ' 12:00:15 gives 15 and is rejected as an edited file.
                    If Math.Abs(DateDiff(DateInterval.Second, FechaHoraRegistro, FechaHoraUltimaModificacion)) > 10 Then
                        MsgBox(L & "El archivo de registro fue editado o modificado" & vbCrLf & "Registro:" & Format(FechaHoraRegistro, "yyyyMMdd HHmmss") & "-Archivo:" & Format(FechaHoraUltimaModificacion, "d HHmmss"))
                        Return False
                    End If

                    'Extraigo el Hash
                    HashArchivo = Datos
                    ' Datos now holds exactly the text that GenerarArchivoRegistro hashed, and
                    ' HashArchivo holds the stored hash.
                    Datos = VCad(HashArchivo, vbCrLf & "·HASH=")

                    'Extraigo la clave de equipo
                    CodigoMaquina = EVROLIN.Sistema.claveEquipo
                    ' A non-empty CodigoMaquinaForzado replaces this machine's key in the hash.
                    ' The recursive calls below pass none, so they use this machine's key.
                    If CodigoMaquinaForzado <> "" Then CodigoMaquina = CodigoMaquinaForzado

                    'Preparo la comparación
                    HashArchivo = HashArchivo.Trim
                    Hash = Cifrado.StrHash(Datos, CodigoMaquina)

                    'Comparo
                    If Hash = HashArchivo Then

                        'Pudemos leer datos
                        'Comprobamos la fecha limite
                        LimiteStr = Datos
                        ' Each split returns the earlier text and leaves the field value in the
                        ' variable it was applied to. So LimiteStr ends with the deadline,
                        ' CadLicencias the count, CadVersion the version, Programa2 the program,
                        ' Equipo the machine and Cif the CIF. Trim removes the line break left
                        ' before the next label.
                        CadLicencias = VCad(LimiteStr, "·FECHA_LIMITE=")

                        LimiteStr = LimiteStr.Trim
                        ' A deadline written as NULL does not parse, so FechaLimiteValida stays
                        ' False and a fixed far-future default is returned; such a file is never
                        ' treated as expired below.
                        If IsDate(LimiteStr) Then
                            RespFechaLimiteRegistrada = LimiteStr
                            FechaLimiteValida = True

                        Else
                            'Está sin definir la fecha límite, se asume fecha límite del 01/01/2099
                            RespFechaLimiteRegistrada = "01/01/2099"
                        End If

                        'Extraemos las licencias
                        CadVersion = VCad(CadLicencias, "·NºLICENCIAS=")

                        CadLicencias = CadLicencias.Trim
                        ' A non-numeric count leaves the caller's value unchanged; a numeric one
                        ' is converted implicitly.
                        If IsNumeric(CadLicencias) Then RespNLicenciasRegistradas = CadLicencias

                        'Extraemos la versión, el programa, el equipo y el CIF
                        Programa2 = VCad(CadVersion, "·VERSION=")

                        CadVersion = CadVersion.Trim
                        If IsNumeric(CadVersion) Then RespVersionRegistrada = CadVersion

                        Equipo = VCad(Programa2, "·PROGRAMA=")
                        Programa2 = Programa2.Trim
                        Cif = VCad(Equipo, "·EQUIPO=")
                        Equipo = Equipo.Trim
                        Cabecera = VCad(Cif, "·CIF=")
                        Cif = Cif.Trim
                        ArchivoValido = True


                        'No hay necesidad de regenerar la Key si ya es antigua y comerciales ya no la soportan
                        If ActualizarArchivoRegistro Then
                            Datos = Datos & vbCrLf & "·HASH=" & HashArchivo
                            NuevoLimit = Now
                            Datos = Datos & vbCrLf & "·FECHA=" & Format(NuevoLimit, "dd/MM/yyyy HH:mm:ss")

                            'Borro el antiguo
                            If IO.File.Exists(Archivo) Then
                                IO.File.Delete(Archivo)
                            End If

                            'Genero el nuevo
                            If EVROLIN.Sistema.Archivo.GrabarTexto(Archivo, Datos) Then
                                ArchivoValido = True

                            End If
                        End If

                        If ArchivoValido Then

                            ' Compares the running version with the one in the file. File version
                            ' 3 with Version 4 asks to reactivate, while 3 or lower goes on to the
                            ' deadline check. Declining, or a failed reactivation, yields False.
                            If Version > RespVersionRegistrada Then
                                If MsgBox("La versión registrada es inferior a la actual. ¿Desea reactivar el puesto?", vbYesNo) = vbYes Then
                                    ' Reactivation uses the CIF read from the file and the machine
                                    ' code used for the hash. The recursive call then re-reads the
                                    ' rewritten file and may ask again if the assigned version is
                                    ' still older.
                                    If ActualizarLicenciaEquipo(Cif, CodigoMaquina, Programa) Then
                                        Return EstaRegistradoEquipo(Programa, Version, RespFechaLimiteRegistrada, RespNLicenciasRegistradas, RespVersionRegistrada)
                                    Else
                                        Return False
                                    End If
                                Else
                                    Return False
                                End If
                            ElseIf FechaLimiteValida Then
                                'Una vez vista las diferentes posibilidades, definimos la fecha limite
                                If RespFechaLimiteRegistrada < Now Then
                                    ' A parsed deadline earlier than Now offers the same
                                    ' reactivation; a deadline still in the future yields True.
                                    If MsgBox("La versión registrada ha caducado. ¿Desea reactivar el puesto?", vbYesNo) = vbYes Then
                                        If ActualizarLicenciaEquipo(Cif, CodigoMaquina, Programa) Then
                                            Return EstaRegistradoEquipo(Programa, Version, RespFechaLimiteRegistrada, RespNLicenciasRegistradas, RespVersionRegistrada)
                                        Else
                                            Return False
                                        End If
                                    Else
                                        Return False
                                    End If
                                Else
                                    Return True
                                End If
                            Else
                                'Está registrado pero no está definida la fecha límite
                                Return True
                            End If
                        End If
                    Else
                        ' A mismatch means the fields or the machine code differ from those used
                        ' when the file was written.
                        MsgBox(L & "HASH INCORRECTO")
                        Return False
                    End If

                    Return True
                Else
                    ' A missing or unparsable FECHA stamp is reported, and control falls through
                    ' to the final Return False.
                    MsgBox(L & "Fecha incorrecta")
                End If
            Else
                ' No file means the machine is not registered for this program, and nothing is
                ' shown.
                Return False
            End If


        Catch ex As Exception
            MostrarError(ex)
        End Try

        ' Reached after an exception or a bad FECHA stamp.
        Return False
    End Function


#Region " IDisposable Support "

    ''' <summary>
    ''' Nothing is released here; the method only records that disposal happened.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic agrega este código para implementar ahora el modelo 
    ' correcto de IDisposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' NO PONGA AQUÍ ningún código de limpieza, póngalo en Dispose(disposing As Boolean)
        Dispose(True)
        ' Tells the runtime not to finalize this object, since Dispose already ran.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
