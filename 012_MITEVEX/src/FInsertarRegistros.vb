''' <summary>
''' Inserts rows, typed or pasted as tab-separated text, into a database table through the __DB held
''' in StrBase. The user names the table and a comma-separated field list by hand, through the
''' FTablasYCampos pickers, or by choosing a saved definition from TB_IMPORTACION_EXCEL, which is
''' offered only when that table exists. BProcesar pairs each value on a line with the field in the
''' same position, formats it, and passes the row to NuevoRegistro. It logs successes and failures
''' separately and copies the failed lines to the clipboard.
''' </summary>
Friend Class FInsertarRegistros
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Connection given to the constructor and used for every query, schema lookup and insert on
    ''' this form.
    ''' </summary>
    Public StrBase As __DB

    Public Sub New(ByVal db As __DB)
        InitializeComponent()
        StrBase = db
    End Sub


    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSeleccionar.Click
        Try
            Dim F As New FGrDatos
            Dim Sql$ = "SELECT * FROM TB_IMPORTACION_EXCEL ORDER BY CODIGO"
            F.MostrarLista(Me.StrBase, Sql, "Seleccione importación", False, False, True, True, False, Nothing)


            Dim Seleccion$ = F.Seleccion
            If Seleccion <> "" Then
                ' Single quotes in the chosen code are doubled so that they stay inside the SQL
                ' string literal.
                Sql = "SELECT TABLA,CAMPOS FROM TB_IMPORTACION_EXCEL WHERE CODIGO='" & Seleccion.Replace("'", "''") & "'"
                Dim Campos = Me.StrBase.DimeValorCampos(Sql)
                If Not Campos Is Nothing Then
                    ' Index 0 is TABLA and index 1 is CAMPOS, following the column order of the
                    ' SELECT above.
                    Me.TTabla.Text = Campos(0).ToString
                    Me.TCampos.Text = Campos(1).ToString
                Else
                    MsgBox("ERROR " & vbCrLf & Sql)
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub FInsertarRegistros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Colocamos eventos en los text box de definición, para facilitar la 
            'selección
            MITEVEX.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TTabla)
            MITEVEX.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TCampos)


            Dim Bd$
            Dim Propietario$ = ""
            Bd = Me.StrBase.Info.IS_BaseDatosActual(Propietario)
            ' BSeleccionar stays in its designer state unless the definitions table is found in
            ' the current database and owner.
            If Me.StrBase.Info.ExisteTabla(Bd, Propietario, "TB_IMPORTACION_EXCEL") = True Then Me.BSeleccionar.Enabled = True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub BProcesar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BProcesar.Click
        Try
            Dim ListaCampos() As String = Nothing
            Dim FallosT$ = ""
            Dim Fallos$ = ""
            Dim Linea$
            Dim Tabla$ = Trim(Me.TTabla.Text)
            If Tabla = "" Then
                MsgBox("Tabla incorrecta")
                Exit Sub
            End If
            Dim CampoS$ = Trim(Me.TCampos.Text)
            If CampoS = "" Then
                MsgBox("Campos incorrectos")
                Exit Sub
            End If
            Dim Registros$ = Me.TRegistros.Text
            If Registros = "" Then
                MsgBox("Registros incorrectos")
                Exit Sub
            End If
            Dim NumCampos%
            ' Builds a 1-based field list, leaving index 0 unused, so the loop below can run from
            ' 1 to NumCampos; it ends only once VCad has shortened CampoS to empty.
            While Len(CampoS) > 0
                Linea = Trim(EVROLIN.Datos.VCad(CampoS, ","))
                NumCampos = NumCampos + 1
                ReDim Preserve ListaCampos(NumCampos)
                ListaCampos(NumCampos) = Linea
            End While


            Dim NumOk% = 0
            Dim NumFallos% = 0
            Dim Reg$
            Dim Lexcel$
            While Len(Registros) > 0
                ' Lexcel keeps the line as read, so a failed row can be reported in its original
                ' form after Reg has been consumed value by value.
                Reg = EVROLIN.Datos.VCad(Registros, vbCrLf)
                Lexcel = Reg
                If Len(Reg) > 0 Then
                    ' Drops a stray line feed at the start of a line, so it does not end up in the
                    ' first value.
                    If Reg.Substring(0, 1) = vbLf Then Reg = Reg.Substring(1)
                    If Len(Reg) > 0 Then
                        Linea = ""
                        For I = 1 To NumCampos
                            CampoS = ListaCampos(I)
                            Dim Valor$ = ""
                            ' Values are taken by position, so a line with fewer values than
                            ' fields gives empty strings for the fields at the end.
                            Valor = EVROLIN.Datos.VCad(Reg, vbTab)

                            Valor = Me.StrBase.Info.FormateaValor(Tabla, CampoS, Valor, Me.ChAjustarTexto.Checked, True, Nothing)

                            ' Tabs inside a value are replaced, because Linea uses tabs to
                            ' separate the field names and values passed to NuevoRegistro.
                            If InStr(Valor, vbTab) > 0 Then Valor = Valor.Replace(vbTab, "##{TAB}##")
                            Linea = Linea & CampoS & vbTab & Valor & vbTab
                        Next
                        ' Fallos receives the message from NuevoRegistro, and it goes to the OK
                        ' log or the KO log depending on the result.
                        If Me.StrBase.NuevoRegistro(Tabla, Linea, False, Fallos) = True Then
                            NumOk = NumOk + 1
                            Me.TLogOk.Text = Me.TLogOk.Text & vbCrLf & Fallos
                        Else
                            NumFallos = NumFallos + 1
                            FallosT = FallosT & Lexcel
                            Me.TLogKo.Text = Me.TLogKo.Text & vbCrLf & Fallos
                        End If
                        Me.LInfo.Text = "OK:" & NumOk & " / KO:" & NumFallos
                        ' Repaints during the loop so the OK/KO counter updates while many rows
                        ' are inserted.
                        Me.Refresh()
                    End If
                End If

            End While

            Dim Msg$
            If NumFallos > 0 Then
                ' The clipboard is filled only when at least one row failed.
                MITEVEX.Sistema.CopiarTexto(FallosT)
                Msg = vbCrLf & "Fallos en el portapapeles" & vbCrLf
            Else
                Msg = ""
            End If
            MsgBox("Registros insertados:" & NumOk & Msg & vbCrLf & "Registros que fallaron:" & NumFallos & vbCrLf & FallosT)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCampos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCampos.Click
        Try
            Dim Tabla$ = Me.TTabla.Text
            If Tabla <> "" Then
                Dim F As New FTablasYCampos(StrBase, FTablasYCampos.tiposSeleccion.campos, True, Tabla)
                If F.ShowDialog() = DialogResult.OK Then
                    Dim Camposs$ = F.SeleccionPuntoYComa
                    ' BProcesar splits the field list on commas, so the picker's semicolons are
                    ' converted first.
                    Camposs = Camposs.Replace(";", ",")
                    Me.TCampos.Text = Camposs
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTabla.Click
        Try
            Dim F As New FTablasYCampos(Me.StrBase, FTablasYCampos.tiposSeleccion.tablas, False)
            If F.ShowDialog() = DialogResult.OK Then
                Dim Tabla$ = F.Seleccion
                Me.TTabla.Text = Tabla
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
