''' <summary>
''' Lets the user pick a database connection from the configured list, or opens one by name in code.
''' The connection array is read into _Cnx once, and the list box is filled in the same order, so a
''' list index is also an index into _Cnx. The Info, Edit and Connect actions all read the selected
''' index back into that array. ConectarCon builds and opens a __DB for a named entry, asking for
''' the connection string when the entry holds a placeholder. A successful pick is left in
''' ConexionSeleccionada with DialogResult OK.
''' </summary>
Public Class FDbSeleccionarConexion
    Private _DatosCargados As Boolean
    Private _Cnx() As __DB.__Conexiones.DefConexion
    Public ConexionSeleccionada As __DB.__Conexiones.DefConexion

    Public Function LeerConfiguracionCnx() As Boolean
        ' ----------------------------------------------------------------------
        '  Leer lista configuración de conexión
        ' ----------------------------------------------------------------------
        Dim Cnx() As __DB.__Conexiones.DefConexion
        Cnx = __DB.__Conexiones.__LeerConfiguracionCnx
        ' The loaded flag lets ConectarCon skip this read when the form has already loaded the
        ' list.
        _Cnx = Cnx
        _DatosCargados = True
        Return True
    End Function

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        ' ----------------------------------------------------------------------
        '  Cancelar
        ' ----------------------------------------------------------------------
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BConectar_Click(sender As Object, e As EventArgs) Handles BConectar.Click
        ' ----------------------------------------------------------------------
        '  Conectar
        ' ----------------------------------------------------------------------
        Try
            Dim Mensaje As String = ""
            Dim p As Integer

            p = ListCnx.SelectedIndex

            ' Blank names are listed as "-" at load time, so this test rejects both blank entries
            ' and entries whose name is literally "-".
            If p >= 0 AndAlso _Cnx(p).Nombre <> "" AndAlso _Cnx(p).Nombre <> "-" Then
                ' Callers read the chosen entry from this field after the dialog returns OK.
                ConexionSeleccionada = _Cnx(p)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                DarMensaje("Seleccione conexión")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BInfo_Click(sender As Object, e As EventArgs) Handles BInfo.Click
        ' ----------------------------------------------------------------------
        '  Info
        ' ----------------------------------------------------------------------
        Try
            Dim Mensaje As String
            Dim p As Integer

            If ListCnx.SelectedItems.Count = 0 Then
                MsgBox("Seleccione conexión")
            Else
                p = ListCnx.SelectedIndices.Item(0)
                ' The index is checked against the array bound before use.
                If p <= _Cnx.GetUpperBound(0) Then
                    Mensaje = "Nombre:  " & _Cnx(p).Nombre
                    Mensaje &= vbCrLf & vbCrLf & "Cadena de conexión:  " & _Cnx(p).CadenaConexion
                    Mensaje &= vbCrLf & vbCrLf & "Tipo de conexión:  " & _Cnx(p).TipoConexion.ToString
                    MsgBox(Mensaje)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Public Function ConectarCon(ByRef Db As __DB,
                                NombreConexion As String) As Boolean
        ' ----------------------------------------------------------------------
        '  Intentar conectar con un nombre
        ' ----------------------------------------------------------------------
        Dim Grabar As Boolean
        Try
            ' ConectarCon can run without the form ever being shown, so the list is read here if
            ' Load has not done it.
            If Not _DatosCargados Then LeerConfiguracionCnx()
            For p = 0 To _Cnx.GetUpperBound(0)
                ' Names are compared after trimming both sides. Only the first matching entry is
                ' attempted, because a failed connection exits the loop.
                If _Cnx(p).Nombre.Trim = NombreConexion.Trim Then
                    With _Cnx(p)
                        ' The "{PREGUNTAR}" marker means the string must be asked for. An empty
                        ' answer from FDbServidorSql aborts with False.
                        If .CadenaConexion = "{PREGUNTAR}" Then
                            Using frm As New FDbServidorSql
                            frm.ShowDialog()
                            If frm._CadenaConexion <> "" Then
                                .CadenaConexion = frm._CadenaConexion
                                ' Only an answer given for the first entry is marked to be saved
                                ' to the program configuration.
                                If p = 0 Then Grabar = True
                            Else
                                MostrarError(New Exception("Datos de conexión sin definir"),
                                             "Cadena de conexión sin definir")
                                Return False
                            End If
                            End Using

                        End If
                        ' Folder placeholders are expanded in a local copy, so .CadenaConexion and
                        ' any saved value keep the placeholder text. For example, with the program
                        ' in C:\App, "Data Source={CARPETA_PROGRAMA\}db.sdf" becomes "Data
                        ' Source=C:\App\db.sdf".
                        Dim Cadena As String = .CadenaConexion
                        Cadena = Cadena.Replace("{CARPETA_PROGRAMA\}", My.Application.Info.DirectoryPath & "\")
                        Cadena = Cadena.Replace("{CARPETA_PROGRAMA}", My.Application.Info.DirectoryPath)
                        ' Db is replaced before the connect attempt, so the caller's variable
                        ' holds the new object even when False is returned.
                        Db = New __DB(.TipoConexion, Cadena, "", Nothing, "", "", 45, "")
                        If Db.Conectar Then
                            If Grabar Then
                                ' La ultima conexión utilizada se guarda en la configuracion del programa
                                Try
                                    EVROLIN.Sistema.Archivo.Configuracion.GrabarParametro("CadenaConexion",
                                                                                     .CadenaConexion, "", "")
                                Catch ex As Exception
                                    MostrarError(ex, "")
                                End Try
                            End If
                            Return True
                        Else
                            MostrarError(New Exception("(Si desea modificar la cadena de conexión edite el archivo .Config en la carpeta de la aplicación)"),
                                         $"Error conectando con {NombreConexion}")
                            ' Later entries with the same name are not tried.
                            Exit For
                        End If
                    End With
                End If
            Next
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try

    End Function

    Private Sub LEditar_DoubleClick(sender As Object, e As EventArgs) Handles LEditar.DoubleClick
        ' The edit button stays hidden until the label is double-clicked.
        BEditar.Visible = True
    End Sub

    Private Sub BEditar_Click(sender As Object, e As EventArgs) Handles BEditar.Click
        ' ----------------------------------------------------------------------
        '  Editar
        ' ----------------------------------------------------------------------
        Try
            Dim Mensaje As String
            Dim p As Integer

            If ListCnx.SelectedItems.Count = 0 Then
                MsgBox("Seleccione conexión")
            Else
                p = ListCnx.SelectedIndices.Item(0)
                If p <= _Cnx.GetUpperBound(0) Then
                    Mensaje = "Nombre:  " & _Cnx(p).Nombre
                    Mensaje &= vbCrLf & vbCrLf & "Cadena de conexión:  " & _Cnx(p).CadenaConexion
                    Mensaje &= vbCrLf & vbCrLf & "Tipo de conexión:  " & _Cnx(p).TipoConexion.ToString
                    ' The text box is prefilled with the entry's current details. An empty reply,
                    ' including a cancelled box, leaves the entry unchanged.
                    Dim NEC As String = InputBox(Mensaje & vbCrLf & "Nueva cadena de conexión:")
                    If NEC <> "" Then
                        ' Only the in-memory array changes here, so the new string is used by
                        ' later Info, Connect or ConectarCon calls made on this form instance.
                        _Cnx(p).CadenaConexion = NEC
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FDbSeleccionarConexion_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    ' F3 runs the same checks as the Connect button, with no sender or event
                    ' arguments.
                    BConectar_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FDbSeleccionarConexion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LeerConfiguracionCnx()
            ' A missing configuration leaves _Cnx as Nothing, and the list stays empty.
            If _Cnx Is Nothing Then
                MsgBox("No se ha definido ninguna conexión")
            Else
                Dim Nombre As String
                For p = 0 To _Cnx.GetUpperBound(0)
                    Nombre = _Cnx(p).Nombre
                    ' Blank names get a "-" placeholder so the list stays aligned one-to-one with
                    ' _Cnx.
                    If Nombre = "" Then Nombre = "-"
                    ListCnx.Items.Add(Nombre)
                Next
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class
