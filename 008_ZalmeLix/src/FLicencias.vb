Imports TallaVik
Imports MITEVEX
Imports EVROLIN
Imports SL.Datos
Imports EVROLIN.WS_STR


Public Class FLicencias
    '
    '   Formularios para el control general de licencias
    '
    Dim _EsAdministrador As Boolean
    '
    Public _Cif As String
    Public _Empresa As String
    Public _Email As String
    Public _Contacto As String
    '
    Private _registro As __Registro
    ''' <summary>
    ''' Created on first access and kept in _registro, so every later call in the form (mail
    ''' sending, licence queries, machine registration) goes through the same __Registro instance.
    ''' </summary>
    Public ReadOnly Property Registro As __Registro
        Get
            If _registro Is Nothing Then
                _registro = New __Registro("mail.example", "no-responder@licencias.example", "info@licencias.example")
            End If
            Return _registro
        End Get
    End Property
    '
    Private _strWS As WS_StrDatos
    ''' <summary>
    ''' The web-service wrapper passed in is the only channel this form uses for SQL; every query
    ''' below calls it with the same second argument 2 and _CadenaConexion.
    ''' </summary>
    Public Sub New(strWS_ As WS_StrDatos)
        InitializeComponent()
        _strWS = strWS_
    End Sub
#Region "Form"
    Private Sub FLicencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '
            ' Aplicación
            CoPrograma.Items.Add("TREE")
            ' CoPrograma, used when assigning licences, gets this fixed list of four programs,
            ' unlike CoAplicacion, which is filled from the licences assigned to the current CIF.
            CoPrograma.Items.Add("STR_CALCULO")
            CoPrograma.Items.Add("STR_EDUCA")
            CoPrograma.Items.Add("StrTrazabilidad")
            '
            LCif.Text = _Cif
            ' Setting LCif.Text just above raises LCif_TextChanged when the text actually changes,
            ' which fills CoAplicacion and the contracted list for _Cif; RellenaLvAsignadas is
            ' still called at the end, so the list is loaded even when the label text does not
            ' change.
            LEmpresa.Text = _Empresa
            LContacto.Text = _Contacto
            LEmail.Text = _Email
            '
            If _Cif = "B82363417" Then
                ' Administrator mode depends only on _Cif matching the fixed literal above; it
                ' reveals the two direct-edit buttons, while any other CIF loses the
                ' licence-assignment tab entirely.
                _EsAdministrador = True
                BCambiarContratadas.Visible = True
                BCambiarAsignadas.Visible = True
            Else
                _EsAdministrador = False
                TabC.TabPages.Remove(TabAsignarLicencias)
            End If
            ' The button that releases another machine is hidden for non-administrators, and its
            ' click handler checks _EsAdministrador again as well.
            BAnularRegistroOtroEquipo.Visible = _EsAdministrador
            '
            ' Datos de este puesto
            LCodigoEquipo.Text = EVROLIN.Sistema.ClaveEquipo
            ' LCodigoEquipo holds this machine's key from EVROLIN.Sistema.ClaveEquipo;
            ' registering, releasing, checking and updating this station all read it back from
            ' that label, and BCopiar copies it.
            LNombreEquipo.Text = My.Computer.Name
            '
            ' Licencias Asignadas
            RellenaLvAsignadas()
            '
        Catch ex As Exception
            ' Any failure while loading is reported through MostrarError, and the form stays open
            ' with whatever was filled up to that point.
            MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "Rellenas combo"
    ' Muestra las aplicaciones para las que le autorizan el uso
    Private Function RellenaComboAplicacion(Cif As String, Combo As ComboBox) As Boolean
        '
        ' Ajustes
        Try
            ' The combo always starts with an empty entry at index 0, so index 1 is the first
            ' program returned by the query, which is filtered by the form field _Cif. Example:
            ' one program returned gives the items "" and that program, index 1 is selected and
            ' the combo is disabled so that program cannot be changed; two or more programs leave
            ' it enabled.
            Combo.Items.Clear()
            Combo.Items.Add("")
            ' Consulta
            Dim SQL As String
            '
            SQL = "SELECT DISTINCT PROGRAMA FROM STR.dbo.GL_LicenciasAsignadas "
            SQL += " WHERE CIF=" & _Cif.SQL_EntreComillas("'")
            SQL = SQL + " ORDER BY PROGRAMA"
            '
            ' Instrucción SQL
            Dim Resultado As String
            ' The web service returns the rows as one text block; CRLF is normalised to LF before
            ' splitting, so each element of Lineas is one row.
            Resultado = _strWS.STRDB_DimeRegistros(SQL, 2, _CadenaConexion)
            '
            Resultado = Resultado.Replace(vbCrLf, vbLf)
            Dim Lineas() As String
            Lineas = Resultado.Split(vbLf)
            '
            Dim NumObras As Integer
            '
            NumObras = 0
            For Each L As String In Lineas
                Combo.Items.Add(L)
                NumObras += 1
            Next
            If NumObras > 0 Then Combo.SelectedIndex = 1
            If NumObras = 1 Then
                Combo.Enabled = False
            Else
                Combo.Enabled = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
        '
    End Function
#End Region
#Region "Crear nuevo usuario"
    ''' <summary>
    ''' Creates a user row in GL_Usuario from the five text boxes; all five are required, and the
    ''' password mail is sent only after the insert reports success.
    ''' </summary>
    Private Sub BGrabarNuevoUsuario_Click(sender As Object, e As EventArgs) Handles BGrabarNuevoUsuario.Click
        Try
            '
            ' Compribaciones
            If TNuevoCif.Text = "" Or TNuevoEmpresa.Text = "" Or TNuevoContacto.Text = "" Or TNuevoEmail.Text = "" Or TNuevoClave.Text = "" Then
                MsgBox("Datos incompletos")
                Exit Sub
            End If
            Dim SQL As String
            ' The INSERT starts with empty column and value lists, and each ColocarCampoINSERT_SH
            ' call adds one column with its value; True is passed for all of these text columns.
            SQL = "INSERT INTO STR.dbo.GL_Usuario () VALUES ()"
            SQL = ClSql.ColocarCampoINSERT_SH(SQL, "CIF", TNuevoCif.Text, True, "")
            SQL = ClSql.ColocarCampoINSERT_SH(SQL, "EMPRESA", TNuevoEmpresa.Text, True, "")
            SQL = ClSql.ColocarCampoINSERT_SH(SQL, "CONTACTO", TNuevoContacto.Text, True, "")
            SQL = ClSql.ColocarCampoINSERT_SH(SQL, "CLAVE", TNuevoClave.Text, True, "")
            SQL = ClSql.ColocarCampoINSERT_SH(SQL, "EMAIL", TNuevoEmail.Text, True, "")
            '
            SQL = _strWS.STRDB_EjecutarSql(SQL, 2, _CadenaConexion, "", "", "", "")
            ' STRDB_EjecutarSql's result counts as success only when it is numeric and greater
            ' than zero; any other text is shown after "Error grabando:" and no mail is sent.
            If IsNumeric(SQL) AndAlso CInt(SQL) > 0 Then
                MsgBox("Registro grabado")
                '
                ' Mandar correo de nueva clave
                Registro.EnviarCorreoClave(TNuevoCif.Text)
                '
            Else
                MsgBox("Error grabando:" & SQL)
                Exit Sub
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "Cambiar clave"
    ''' <summary>
    ''' Changes the password of the current _Cif; the new password must be typed twice identically
    ''' and the old one must not be empty.
    ''' </summary>
    Private Sub BPasswordCambiar_Click(sender As Object, e As EventArgs) Handles BPasswordCambiar.Click
        Try
            '
            ' Compribaciones
            If TPasswordAnterior.Text = "" Or TPasswordNueva.Text = "" Or TPasswordNueva.Text <> TPasswordRepetir.Text Then
                MsgBox("Datos incorrectos o incompletos")
                Exit Sub
            End If
            '
            ' Confirmar
            If MsgBox("¿Está seguro de que desea cambiar la contraseña?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            '
            Dim SQL As String
            SQL = "UPDATE STR.dbo.GL_Usuario SET CLAVE=" & TPasswordNueva.Text.SQL_EntreComillas("'")
            ' The WHERE matches both the CIF and the old password, so a wrong old password updates
            ' zero rows and ends in the error message instead of replacing the password.
            SQL += " WHERE CIF=" & _Cif.SQL_EntreComillas("'") & " AND CLAVE=" & TPasswordAnterior.Text.SQL_EntreComillas("'")
            '
            SQL = _strWS.STRDB_EjecutarSql(SQL, 2, _CadenaConexion, "", "", "", "")
            If IsNumeric(SQL) AndAlso CInt(SQL) > 0 Then
                MsgBox("Contraseña cambiada")
                ' The three boxes are emptied only on success, so after an error the user can
                ' correct the entry without retyping everything.
                TPasswordAnterior.Text = ""
                TPasswordNueva.Text = ""
                TPasswordRepetir.Text = ""
            Else
                MsgBox("*** Error cambiando la contraseña ***")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "Asignar licencias"
    ''' <summary>
    ''' Lists users in CoCliente, optionally filtered by the text typed in the prompt, which may
    ''' appear anywhere inside either the CIF or the company name; an empty answer lists all users
    ''' ordered by company.
    ''' </summary>
    Private Sub BCargarClientes_Click(sender As Object, e As EventArgs) Handles BCargarClientes.Click
        Try
            '
            ' Solicitar Empresa
            Dim SQL As String
            SQL = "SELECT CIF,EMPRESA FROM STR.dbo.GL_Usuario"
            Dim Empresa As String
            Empresa = InputBox("Empresa:")
            ' Single quotes are doubled so that a name containing an apostrophe stays inside the
            ' LIKE literal.
            If Empresa <> "" Then SQL += " WHERE (CIF LIKE '%" & Empresa.Replace("'", "''") & "%' OR EMPRESA LIKE '%" & Empresa.Replace("'", "''") & "%')"
            SQL += " ORDER BY EMPRESA"
            '
            ' Instrucción SQL
            Dim Resultado As String
            Resultado = _strWS.STRDB_DimeRegistros(SQL, 2, _CadenaConexion)
            '
            ' Ajustes
            Resultado = Resultado.Replace(vbCrLf, vbLf)
            Dim Lineas() As String
            Lineas = Resultado.Split(vbLf)
            '
            If True Then
                CoCliente.Items.Clear()
                Dim cod As String
                For Each L As String In Lineas
                    ' cod is the first tab-separated field, the CIF, and is placed padded in front
                    ' of L; the 16 passed to STR_PonEspacios matches the Substring(0, 16) that
                    ' CoCliente_SelectedIndexChanged uses to read the CIF back.
                    cod = VCad(L, vbTab)
                    L = cod.STR_PonEspacios(16, False, False) + L
                    CoCliente.Items.Add(L)
                Next
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' When a client is picked, the CIF is recovered from the start of the entry, and that client's
    ''' data is loaded into the public fields and labels.
    ''' </summary>
    Private Sub CoCliente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoCliente.SelectedIndexChanged
        Try
            Dim Cliente As String
            Cliente = CoCliente.SelectedItem.ToString
            ' Entries of 16 characters or fewer are not used to change the CIF, but the assignment
            ' fields are still refreshed below.
            If Cliente <> "" And Cliente.Length > 16 Then
                Cliente = Cliente.Substring(0, 16).Trim
                ' _Cif must be set before LCif.Text changes, because LCif_TextChanged reloads
                ' CoAplicacion and the contracted list using _Cif.
                _Cif = Cliente
                ' Registro.DimeDatos is given the new CIF and reloads _Empresa, _Email and
                ' _Contacto, which the labels then show.
                Registro.DimeDatos(_Cif, "", _Empresa, _Email, _Contacto)
                LCif.Text = _Cif
                LEmpresa.Text = _Empresa
                LContacto.Text = _Contacto
                LEmail.Text = _Email
            End If
            ' Refreshes the assignment boxes so they show what the current client has for the
            ' program chosen in CoPrograma.
            PonDatosActuales()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the assignment of CoPrograma to the current _Cif. LYaExiste, set by PonDatosActuales,
    ''' decides between updating the existing row and inserting a new one, so the choice follows the
    ''' last refresh for this client and program.
    ''' </summary>
    Private Sub BAsignarLicencias_Click(sender As Object, e As EventArgs) Handles BAsignarLicencias.Click
        Try
            '
            ' Compribaciones
            If CoCliente.Text = "" Or CoPrograma.Text = "" Or TVersion.Text = "" Or TFechaLimite.Text = "" Or TNLicencias.Text = "" Then
                MsgBox("Datos incompletos")
                Exit Sub
            End If
            Dim SQL As String
            If LYaExiste.Visible Then
                SQL = "UPDATE STR.dbo.GL_LicenciasAsignadas SET"
                SQL += " VERSION=" & TVersion.Text.A_Integer(False).ToString
                '
                If TFechaLimite.Text.ToUpper = "NULL" Then
                    ' Typing NULL, in any letter case, clears the limit date; any other text must
                    ' parse as a date, or the handler stops before anything is sent.
                    SQL += ",FECHA_LIMITE=NULL"
                Else
                    If Not IsDate(TFechaLimite.Text) Then
                        MsgBox("FECHA LIMITE INCORRECTA")
                        Exit Sub
                    Else
                        SQL += ",FECHA_LIMITE=" & ClSql.FechaLiteralSql_SH(CDate(TFechaLimite.Text), False, "")
                    End If
                End If
                '
                SQL += ",N_LICENCIAS=" & TNLicencias.Text.A_Integer(False).ToString
                ' The update is keyed by CIF and program, so each client has one assigned row per
                ' program.
                SQL += " WHERE CIF=" & _Cif.SQL_EntreComillas("'")
                SQL += " AND PROGRAMA=" & CoPrograma.Text.SQL_EntreComillas("'")
            Else
                ' Mirrors the UPDATE branch as an INSERT; the text columns are passed with True,
                ' and the numeric, date and NULL values with False.
                SQL = "INSERT INTO STR.dbo.GL_LicenciasAsignadas () VALUES ()"
                SQL = ClSql.ColocarCampoINSERT_SH(SQL, "CIF", _Cif, True, "")
                SQL = ClSql.ColocarCampoINSERT_SH(SQL, "PROGRAMA", CoPrograma.Text, True, "")
                SQL = ClSql.ColocarCampoINSERT_SH(SQL, "VERSION", TVersion.Text.A_Integer(False).ToString, False, "")
                If TFechaLimite.Text.ToUpper = "NULL" Then
                    SQL = ClSql.ColocarCampoINSERT_SH(SQL, "FECHA_LIMITE", "NULL", False, "")
                Else
                    If Not IsDate(TFechaLimite.Text) Then
                        MsgBox("FECHA LIMITE INCORRECTA")
                        Exit Sub
                    Else
                        SQL = ClSql.ColocarCampoINSERT_SH(SQL, "FECHA_LIMITE", ClSql.FechaLiteralSql_SH(CDate(TFechaLimite.Text), False, ""), False, "")
                    End If
                End If

                SQL = ClSql.ColocarCampoINSERT_SH(SQL, "N_LICENCIAS", TNLicencias.Text.A_Integer(False).ToString, False, "")
            End If
            '
            SQL = _strWS.STRDB_EjecutarSql(SQL, 2, _CadenaConexion, "", "", "", "")
            ' Success is judged as for the new user; afterwards the licence mail for this CIF and
            ' program is sent and the contracted list is reloaded.
            If IsNumeric(SQL) AndAlso CInt(SQL) > 0 Then
                MsgBox("Registro grabado")
                '
                ' Mandar correo de nueva clave
                Registro.EnviarCorreoLicencias(_Cif, CoPrograma.Text)
                '
                ' Rehacer lista
                RellenaLvAsignadas()
                '
            Else
                MsgBox("Error grabando:" & SQL)
                Exit Sub
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Changing the program refreshes the assignment boxes for that program.
    ''' </summary>
    Private Sub CoPrograma_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoPrograma.SelectedIndexChanged
        PonDatosActuales()
    End Sub
    ' Pone los datos actuales para la aplicación seleccionada
    Private Function PonDatosActuales() As Boolean
        Try
            Dim Version As Integer
            Dim Fecha As Date
            Dim NLicencias As Integer
            ' DimeLicenciasContratadas fills NLicencias, Version and Fecha for the CIF and
            ' program; a True result means a row exists, which makes LYaExiste visible and turns
            ' the next save into an UPDATE.
            If Registro.DimeLicenciasContratadas(_Cif, CoPrograma.Text, NLicencias, Version, Fecha) Then
                LYaExiste.Visible = True
                TVersion.Text = Version.ToString
                ' A default Date, or one in 2006 or earlier, is not shown; in that case the date
                ' box keeps its current text.
                If Fecha <> Nothing AndAlso Fecha.Year > 2006 Then
                    TFechaLimite.Text = Format(Fecha, "dd/MM/yyyy")
                End If
                TNLicencias.Text = NLicencias.ToString
            Else
                ' With no row, the boxes are emptied and LYaExiste is hidden, so the next save
                ' inserts.
                LYaExiste.Visible = False
                TNLicencias.Text = ""
                TFechaLimite.Text = ""
                TVersion.Text = ""
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region
#Region "Licencias disponibles y en uso"
    ' Copia lista licencias contratadas
    Private Sub BCopiarListaAsignadas_Click(sender As Object, e As EventArgs) Handles BCopiarListaAsignadas.Click
        MITEVEX.Form.Control.LV.Copiar(LVContratadas, True, False)
    End Sub
    ' Copia lista licencias en uso
    Private Sub BCopiarListaEnUso_Click(sender As Object, e As EventArgs) Handles BCopiarListaEnUso.Click
        MITEVEX.Form.Control.LV.Copiar(LvEnUso, True, False)
    End Sub
    ' Rehace la lista de licencias contratadas
    Private Sub BRehacerListaAsignadas_Click(sender As Object, e As EventArgs) Handles BRehacerListaAsignadas.Click
        RellenaLvAsignadas()
    End Sub
    ''' <summary>
    ''' Reloads LVContratadas with the program, version, limit date and licence count of each row
    ''' for _Cif.
    ''' </summary>
    Private Function RellenaLvAsignadas() As Boolean
        '
        Try
            ' The wait cursor is restored in the Finally block, so an error does not leave it
            ' showing.
            Cursor.Current = Cursors.WaitCursor
            ' Consulta
            Dim SQL As String
            '
            SQL = "SELECT PROGRAMA,VERSION,FECHA_LIMITE,N_LICENCIAS"
            SQL += " FROM STR.dbo.GL_LicenciasAsignadas "
            SQL += " WHERE CIF=" & _Cif.SQL_EntreComillas("'")
            SQL += " ORDER BY PROGRAMA"
            '
            ' Preparación
            LVContratadas.Items.Clear()
            ' LvEnUso is cleared too, because it shows machines for a program from the old list;
            ' selecting the first item at the end raises LVContratadas.SelectedIndexChanged, which
            ' BRehacerListaEnUso_Click handles by loading the machines for that program.
            LvEnUso.Items.Clear()
            ' Instrucción SQL
            Dim Resultado As String
            Resultado = _strWS.STRDB_DimeRegistros(SQL, 2, _CadenaConexion)
            '
            ' Ajustes
            Resultado = Resultado.Replace(vbCrLf, vbLf)
            Dim Lineas() As String
            Lineas = Resultado.Split(vbLf)
            '
            Dim Linea As String
            ' Each row gives one item whose text is PROGRAMA, followed by subitems for VERSION,
            ' FECHA_LIMITE and N_LICENCIAS in the SELECT order; BCambiarNumLic_Click reads them
            ' back as SubItems 0 to 3.
            For Each L In Lineas
                Linea = L
                Dim col1 As String
                col1 = VCad(Linea, vbTab)
                '
                ' Creamos el item que vamos a insertar
                Dim ListItem As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(col1)
                '
                ' Subelementos del item
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                '
                ' Agregamos el item al ListView
                LVContratadas.Items.Add(ListItem)
            Next
            '
            ' Seleciona el primero
            If LVContratadas.Items.Count > 0 Then LVContratadas.Items(0).Selected = True
            '
        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Lists the machines of _Cif that use Programa, ordered by FECHA_BAJA and then machine name.
    ''' The item text is CODIGO_MAQUINA and the six subitems follow the SELECT order, so SubItems(2)
    ''' is N_LICENCIAS and SubItems(6) is VERSION, the indexes BCambiarAsignadas_Click relies on.
    ''' </summary>
    Private Function RellenaLvEquipos(Programa As String) As Boolean
        '
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Consulta
            Dim SQL As String
            '
            SQL = "SELECT CODIGO_MAQUINA,NOMBRE_MAQUINA,N_LICENCIAS,FECHA_ALTA,FECHA_ACTUALIZACION,FECHA_BAJA,VERSION "
            SQL += " FROM STR.dbo.GL_LicenciasEquipo "
            SQL += " WHERE CIF=" & _Cif.SQL_EntreComillas("'")
            SQL += " AND PROGRAMA=" & Programa.SQL_EntreComillas("'")
            SQL += " ORDER BY FECHA_BAJA,NOMBRE_MAQUINA"
            '
            LPrograma.Text = "Programa: " & Programa
            ' Preparación
            LvEnUso.Items.Clear()
            ' Instrucción SQL
            Dim Resultado As String
            Resultado = _strWS.STRDB_DimeRegistros(SQL, 2, _CadenaConexion)
            '
            ' Ajustes
            Resultado = Resultado.Replace(vbCrLf, vbLf)
            Dim Lineas() As String
            Lineas = Resultado.Split(vbLf)
            '
            Dim Linea As String
            For Each L In Lineas
                Linea = L
                Dim col1 As String
                col1 = VCad(Linea, vbTab)
                '
                ' Creamos el item que vamos a insertar
                Dim ListItem As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(col1)
                '
                ' Subelementos del item
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                ListItem.SubItems.Add(VCad(Linea, vbTab))
                '
                ' Agregamos el item al ListView
                LvEnUso.Items.Add(ListItem)
            Next
            '
            '
        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function
#End Region
#Region "Registrar estación"
    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        MITEVEX.Sistema.CopiarTexto(LCodigoEquipo.Text)
    End Sub

    ''' <summary>
    ''' Releases the licences this machine holds for the program in CoAplicacion, after the shared
    ''' checks and a confirmation. The shared check also demands a positive number in
    ''' TNLicenciasEquipo, although releasing does not use it.
    ''' </summary>
    Private Sub BAnularRegistroEquipo_Click(sender As Object, e As EventArgs) Handles BAnularRegistroEquipo.Click
        Try
            If Not ComprobarDatosRegistroEquipo() Then Exit Sub
            If MsgBox("¿Esta seguro de que desea liberar las licencias asignadas a este equipo de la aplicación " & CoAplicacion.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            '
            ' Registro
            If True Then
                Dim Aplicacion As String
                Dim CodigoMaquina As String
                Aplicacion = CoAplicacion.Text
                CodigoMaquina = LCodigoEquipo.Text
                '
                If CodigoMaquina <> "" Then
                    ' The contracted list is reloaded only when Registro reports that the release
                    ' succeeded.
                    If Registro.LiberarRegistroEquipo(_Cif, Aplicacion, CodigoMaquina) Then
                        ' Rehace LV
                        RellenaLvAsignadas()
                        ' 
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    '
    Private Function ComprobarDatosRegistroEquipo() As Boolean
        ' Validates the common inputs for registering or releasing a station, in this order: CIF,
        ' application, machine code and name, then a licence count above zero. Each failure shows
        ' its own message and returns False; an exception also ends with False, the Boolean
        ' default.
        Try
            If _Cif = "" Then
                MsgBox("Código de usuario (CIF) incorrecto")
                Return False
            End If
            If CoAplicacion.Text = "" Then
                MsgBox("Seleccione aplicación")
                Return False
            End If
            If LCodigoEquipo.Text = "" Or LNombreEquipo.Text = "" Then
                MsgBox("Datos de equipo incorrectos")
                Return False
            End If
            '
            Dim NLicencias As Integer
            NLicencias = TNLicenciasEquipo.Text.A_Integer(False)
            If NLicencias <= 0 Then
                MsgBox("Nº de licencias incorrecto")
                Return False
            End If
            '
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Registers this machine for the program in CoAplicacion with the typed version and licence
    ''' count, then reloads the contracted list when Registro reports success.
    ''' </summary>
    Private Sub BRegistrarEquipo_Click(sender As Object, e As EventArgs) Handles BRegistrarEquipo.Click
        Try
            If Not ComprobarDatosRegistroEquipo() Then Exit Sub
            '
            ' Registro
            If True Then
                Dim Aplicacion As String
                Dim Version As Integer
                Aplicacion = CoAplicacion.Text
                If TVersionEquipo.Text = "" Then
                    MsgBox("Indique el número de versión")
                    TVersionEquipo.Focus()
                    Exit Sub
                End If
                '
                If InStr(TVersionEquipo.Text, ".") > 0 Then
                    ' Only the part before the first dot is kept and written back to the box; for
                    ' example "5.3" becomes "5", so the version sent is 5.
                    TVersionEquipo.Text = VCad(TVersionEquipo.Text, ".")
                End If
                Version = TVersionEquipo.Text.A_Integer(False)
                '
                If Registro.RegistrarEquipo(LCodigoEquipo.Text, LNombreEquipo.Text, _Cif, Aplicacion, Version, TNLicenciasEquipo.Text.A_Integer(False)) Then
                    ' Rehace LV
                    RellenaLvAsignadas()
                    ' 
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text, that is the program, of the first selected item in LVContratadas, or an
    ''' empty string when nothing is selected.
    ''' </summary>
    Private Function DimeProgramaSeleccionado() As String
        If LVContratadas.SelectedItems.Count > 0 Then
            DimeProgramaSeleccionado = LVContratadas.SelectedItems.Item(0).Text
        Else
            DimeProgramaSeleccionado = ""
        End If
    End Function
    ''' <summary>
    ''' Handles both the refresh button and selection changes in LVContratadas; LPrograma is cleared
    ''' first and is set again by RellenaLvEquipos only when a program is selected.
    ''' </summary>
    Private Sub BRehacerListaEnUso_Click(sender As Object, e As EventArgs) Handles BRehacerListaEnUso.Click, LVContratadas.SelectedIndexChanged
        Try
            '
            LPrograma.Text = ""
            Dim f As String
            f = DimeProgramaSeleccionado()
            '
            If f = "" Then
                LvEnUso.Items.Clear()
            Else
                RellenaLvEquipos(f)
            End If
            '
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Every CIF change shown in LCif, whether from loading or from picking a client, reloads both
    ''' the application combo and the contracted list for the current _Cif.
    ''' </summary>
    Private Sub LCif_TextChanged(sender As Object, e As EventArgs) Handles LCif.TextChanged
        RellenaComboAplicacion(_Cif, CoAplicacion)
        RellenaLvAsignadas()
    End Sub

    ''' <summary>
    ''' Checks whether this machine is activated for the typed application and version; the version
    ''' is cut at the first dot exactly as when registering, so both use the same number.
    ''' </summary>
    Private Sub BComprobar_Click(sender As Object, e As EventArgs) Handles BComprobar.Click
        Try
            Dim Aplicacion As String
            Dim Version As Integer
            Dim datosPrograma As String
            '
            Aplicacion = CoAplicacion.Text
            If TVersionEquipo.Text = "" Then
                MsgBox("Indique el número de versión")
                TVersionEquipo.Focus()
                Exit Sub
            End If
            '
            If InStr(TVersionEquipo.Text, ".") > 0 Then
                TVersionEquipo.Text = VCad(TVersionEquipo.Text, ".")
            End If
            Version = TVersionEquipo.Text.A_Integer(False)
            datosPrograma = vbCrLf & "· PROGRAMA:" & Aplicacion & vbCrLf & "· VERSION:" & Version.ToString
            '
            If Registro.EstaRegistradoEquipo(Aplicacion, Version, Nothing, 0, 0, "", "") Then
                MsgBox("El equipo está correctamente activado para:" & datosPrograma)
            Else
                MsgBox("**** El equipo NO está activado para:" & datosPrograma)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BActualizar_Click(sender As Object, e As EventArgs) Handles BActualizar.Click
        ' LCif.Text and _Cif are kept equal by the handlers above, so this updates this machine's
        ' licence for the current client and application.
        Registro.ActualizarLicenciaEquipo(LCif.Text, LCodigoEquipo.Text, CoAplicacion.Text)
    End Sub
#End Region
#Region "Panel de control"
    ''' <summary>
    ''' Updates the company, contact and email of the current _Cif; all three must be filled, and
    ''' the email must be at most 30 characters with "@" after its first character.
    ''' </summary>
    Private Sub BCambiarEmail_Click(sender As Object, e As EventArgs) Handles BCambiarEmail.Click
        Try
            '
            ' Compribaciones
            If TEmpresa.Text = "" Then
                MsgBox("Empresa incorrecta")
                Exit Sub
            End If

            If TContacto.Text = "" Then
                MsgBox("Contacto incorrecta")
                Exit Sub
            End If

            If TEMail.Text = "" Then
                MsgBox("Introduzca el nuevo email")
                Exit Sub
            End If
            If TEMail.Text.Length > 30 Then
                MsgBox("Demasiado largo... Introduzca una dirección de correo de hasta 30 caracteres")
                Exit Sub
            End If
            ' InStr is 1-based and returns 0 when "@" is missing, so "a@b" gives 2 and passes,
            ' while "@b" gives 1 and is rejected.
            If InStr(TEMail.Text, "@") < 2 Then
                MsgBox("Datos incorrectos o incompletos")
                Exit Sub
            End If
            '
            ' Confirmar
            If MsgBox("¿Está seguro de que desea cambiar el email de contacto?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            '
            Dim SQL As String
            SQL = "UPDATE STR.dbo.GL_Usuario SET"
            SQL += " EMPRESA=" & TEmpresa.Text.SQL_EntreComillas("'")
            SQL += ",CONTACTO=" & TContacto.Text.SQL_EntreComillas("'")
            SQL += ",EMAIL=" & TEMail.Text.SQL_EntreComillas("'")
            SQL += " WHERE CIF=" & _Cif.SQL_EntreComillas("'")
            '
            SQL = _strWS.STRDB_EjecutarSql(SQL, 2, _CadenaConexion, "", "", "", "")
            If IsNumeric(SQL) AndAlso CInt(SQL) > 0 Then
                MsgBox("Datos actualizados")
                ' On success the labels take the new values and the input boxes are emptied.
                LEmpresa.Text = TEmpresa.Text
                LContacto.Text = TContacto.Text
                LEmail.Text = TEMail.Text
                TEmpresa.Text = ""
                TContacto.Text = ""
                TEMail.Text = ""
            Else
                MsgBox("*** Error actualizando datos ***")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "Asignar licencia"
    ''' <summary>
    ''' Administrator-only release of any machine's licences for the program in CoAplicacion, with
    ''' the machine identified by the code typed in the prompt; an empty answer stops without
    ''' changes.
    ''' </summary>
    Private Sub BAnularRegistroOtroEquipo_Click(sender As Object, e As EventArgs) Handles BAnularRegistroOtroEquipo.Click
        Try
            If Not _EsAdministrador Then
                MsgBox("Opción no disponible")
                Exit Sub
            End If
            If Not ComprobarDatosRegistroEquipo() Then Exit Sub
            Dim codigoMaquina As String
            codigoMaquina = InputBox("Código de la máquina a liberar:")
            If codigoMaquina = "" Then Exit Sub
            '
            ' Registro
            If True Then
                Dim Aplicacion As String
                Aplicacion = CoAplicacion.Text
                '
                If Registro.LiberarRegistroEquipo(_Cif, Aplicacion, codigoMaquina) Then
                    ' Rehace LV
                    RellenaLvAsignadas()
                    ' 
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
#Region "Modificar datos directamente"
    ''' <summary>
    ''' Edits version, limit date and licence count of the selected contracted row in three
    ''' successive prompts, each starting from the value shown in the list. When any prompt returns
    ''' False, control falls through to "Cancelado" and nothing is written.
    ''' </summary>
    Private Sub BCambiarNumLic_Click(sender As Object, e As EventArgs) Handles BCambiarContratadas.Click
        Try
            If LVContratadas.SelectedItems.Count = 0 Then
                MsgBox("No hay selección")
            Else
                Dim itm As ListViewItem
                itm = LVContratadas.SelectedItems.Item(0)
                Dim av_programa As String
                av_programa = itm.SubItems(0).Text
                '
                Dim nvVersion As String
                nvVersion = itm.SubItems(1).Text
                If StrInputBox("Versión", nvVersion, True, False, "", False, False, False, False) Then
                    Dim nvFecha As String
                    nvFecha = itm.SubItems(2).Text
                    If StrInputBox("Fecha límite", nvFecha, False, True, "", False, False, False, False) Then
                        ' A value that is not a date, or the default date, is stored as NULL; for
                        ' example, an emptied box clears the limit.
                        If IsDate(nvFecha) Then
                            If CDate(nvFecha) = Nothing Then
                                nvFecha = "NULL"
                            Else
                                nvFecha = ClSql.FechaLiteralSql_SH(CDate(nvFecha), False, "")
                            End If
                        Else
                            nvFecha = "NULL"
                        End If
                        '
                        Dim nvNLic As String
                        nvNLic = itm.SubItems(3).Text
                        If StrInputBox("Nº lic.", nvNLic, True, False, "", False, False, False, False) Then
                            Dim SQL As String
                            SQL = "UPDATE STR.dbo.GL_LicenciasAsignadas SET"
                            SQL += " VERSION=" & nvVersion.A_Integer(False).ToString
                            SQL += ",FECHA_LIMITE=" & nvFecha
                            SQL += ",N_LICENCIAS=" & nvNLic.A_Integer(False).ToString
                            SQL += " WHERE CIF=" & _Cif.SQL_EntreComillas("'")
                            SQL += " AND PROGRAMA=" & av_programa.SQL_EntreComillas("'")
                            ' DarMensaje shows the raw result text from the web service, and Exit
                            ' Sub skips the "Cancelado" message below.
                            DarMensaje(_strWS.STRDB_EjecutarSql(SQL, 2, _CadenaConexion, "", "", "", ""))
                            RellenaLvAsignadas()
                            Exit Sub
                        End If
                    End If
                End If
                DarMensaje("Cancelado")
                itm = Nothing
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Edits version and licence count of the machine selected in LvEnUso, which also requires a
    ''' program selected in LVContratadas. The row is matched by CIF, program and machine code, and
    ''' only LvEnUso is reloaded afterwards.
    ''' </summary>
    Private Sub BCambiarAsignadas_Click(sender As Object, e As EventArgs) Handles BCambiarAsignadas.Click
        Try
            Dim av_programa As String
            av_programa = DimeProgramaSeleccionado()
            If av_programa = "" OrElse LvEnUso.SelectedItems.Count = 0 Then
                MsgBox("No hay selección")
            Else
                Dim itm As ListViewItem
                itm = LvEnUso.SelectedItems.Item(0)
                Dim av_equipo As String
                av_equipo = itm.SubItems(0).Text
                '
                Dim nvVersion As String
                ' SubItems(6) is VERSION and SubItems(2) is N_LICENCIAS, following the column
                ' order of RellenaLvEquipos.
                nvVersion = itm.SubItems(6).Text
                If StrInputBox("Versión", nvVersion, True, False, "", False, False, False, False) Then
                    Dim nvNLicAsignadas As String
                    nvNLicAsignadas = itm.SubItems(2).Text
                    If StrInputBox("Nº lic. asignadas", nvNLicAsignadas, True, False, "", False, False, False, False) Then
                        Dim SQL As String
                        SQL = "UPDATE STR.dbo.GL_LicenciasEquipo SET"
                        SQL += " VERSION=" & nvVersion.A_Integer(False).ToString
                        SQL += ",N_LICENCIAS=" & nvNLicAsignadas.A_Integer(False).ToString
                        SQL += " WHERE CIF=" & _Cif.SQL_EntreComillas("'")
                        SQL += " AND PROGRAMA=" & av_programa.SQL_EntreComillas("'")
                        SQL += " AND CODIGO_MAQUINA=" & av_equipo.SQL_EntreComillas("'")
                        DarMensaje(_strWS.STRDB_EjecutarSql(SQL, 2, _CadenaConexion, "", "", "", ""))
                        RellenaLvEquipos(av_programa)
                        Exit Sub
                    End If
                End If
                DarMensaje("Cancelado")
                itm = Nothing
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
#End Region

#End Region
End Class
