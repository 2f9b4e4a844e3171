''' <summary>
''' Form for creating or editing one link record: the caller sets z_Link and z_Id before showing it.
''' On load it fills the group combo from the groups table and, when z_Id is not zero, reads that
''' row into the text boxes. Save, or F3, validates the fields and builds an INSERT for a new record
''' or an UPDATE by Id, then closes with DialogResult OK once the statement reports a nonzero
''' result. Cancel, or Escape, closes with DialogResult Cancel, and the link label opens whatever
''' the Link box holds.
''' </summary>
Friend Class FLinksEditar

    '*** ZONA PUBLICA
    Public z_Link As __Links
    ''' <summary>
    ''' Zero means a new record; any other value is the Id that is read on load and targeted by the
    ''' UPDATE.
    ''' </summary>
    Public z_Id As Int32

#Region "Botones de pie"
    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        '----
        Call PulsarCancelar()
        '----
    End Sub
#End Region

#Region "Teclado"
    Private Sub FLinksEditar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '----
        Try
            ' F3 takes the same path as the save button and Escape the same path as cancel; any
            ' exception here is caught without a message.
            Select Case e.KeyCode
                Case Keys.F3 : Call PulsarAceptar()
                Case Keys.Escape : Call PulsarCancelar()
            End Select
        Catch mEx As Exception

        End Try
        '----
    End Sub
#End Region

#Region "Pulsar cancelar"
    ''' <summary>
    ''' DialogResult is set before Close so a caller using ShowDialog receives Cancel; returns False
    ''' only if closing throws.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        '-------------
        Try
            '-- Botón cancelar
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            '-- Salimos
            Me.Close()
            '--
            PulsarCancelar = True
            '-------------
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
            PulsarCancelar = False
        End Try
        '-------------
    End Function
#End Region

#Region "Cargar"
    Private Sub FLinksEditar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----
        Try
            '-------------------------------- RELLENAMOS LOS GRUPOS
            Call Me.RellenaGrupos()
            '-------------------------------- DATOS
            If Me.z_Id = 0 Then
                ' The groups are filled before this branch so that Situar can find the stored
                ' group among the combo items.
                Me.LId.Text = "Nuevo registro"

            Else
                Me.LId.Text = "Id: " & Me.z_Id & " "

                Dim mSql As String
                mSql = "SELECT Nombre,Grupo,Orden,Link,Observacion"
                mSql += " FROM " + Me.z_Link.TablaLinksDetalleIncluyendoBBDD
                mSql += " WHERE Id=" + Me.z_Id.ToString

                ' When the result is Nothing the fields keep their initial contents; otherwise
                ' indexes 0 to 4 follow the column order of the SELECT.
                Dim mDatos() As Object = Me.z_Link.Db.DimeValorCampos(mSql)
                '----- 
                If mDatos Is Nothing Then
                Else
                    Me.TNombre.Text = mDatos(0).ToString
                    '-- 
                    Dim mGrupo As String
                    mGrupo = mDatos(1).ToString
                    Call MITEVEX.Form.Control.Combo.Situar(Me.CoGrupo, mGrupo)

                    '-- Es posible que el nombre del grupo sea más grande de lo que permite el control
                    If Me.CoGrupo.Text = "" And mGrupo <> "" Then
                        '--
                        Dim mI As Int32
                        Dim mNombre As String

                        ' Fallback match on trimmed text, so a stored "Docs  " still selects an
                        ' item "Docs"; if several items match, the last one stays selected.
                        For mI = 0 To Me.CoGrupo.Items.Count - 1
                            mNombre = Me.CoGrupo.Items.Item(mI).ToString
                            '--
                            If mNombre.Trim = mGrupo.Trim Then
                                Me.CoGrupo.SelectedIndex = mI
                            End If
                            '--
                        Next
                        '--
                    End If
                    '--
                    Me.TOrden.Text = mDatos(2).ToString
                    Me.TLink.Text = mDatos(3).ToString
                    Me.TObservacion.Text = mDatos(4).ToString

                End If
                '-----
            End If

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
        '-----
    End Sub
#End Region

#Region "Rellenar los grupos"
    Private Function RellenaGrupos() As Boolean
        '------
        Try
            '-- BUSCAMOS
            Dim mSql As String
            ' Items appear in the groups table's Orden order.
            mSql = "SELECT GRUPO FROM " + Me.z_Link.TablaLinksGruposIncluyendoBBDD
            mSql += " ORDER BY Orden"
            RellenaGrupos = Me.z_Link.Db.Combo_Rellenar(mSql, Me.CoGrupo, 30, False)
            '------
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
            RellenaGrupos = False
        End Try
        '------
    End Function
#End Region

#Region "Pulsar Aceptar"                                  'True ==> Todo correcto
    Private Sub TSB_Grabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Grabar.Click
        '-------
        Call PulsarAceptar()
        '-------
    End Sub

    Private Function PulsarAceptar() As Boolean
        '-------
        Try
            '-- ------------------------------COMPROBACIONES
            If Me.TNombre.Text = "" Then
                ' Checks run in order and only the first failure is reported; nothing is saved
                ' unless all of them pass.
                MsgBox("Nombre incorrecto")
            ElseIf Me.CoGrupo.Text = "" Then
                MsgBox("Grupo incorrecto")
            ElseIf Me.TLink.Text = "" Then
                MsgBox("Link incorrecto")
            ElseIf Me.TOrden.Text <> "" AndAlso IsNumeric(Me.TOrden.Text) = False Then
                MsgBox("El orden debe ser numerico")
            Else
                '-- Montar la sentencia SQL
                Dim mSql As String = ""
                ' The function returns True even when validation or saving fails; it returns False
                ' only when an exception is raised.
                Dim mTabla As String = Me.z_Link.TablaLinksDetalleIncluyendoBBDD

                '-- Es INSERT
                If Me.z_Id = 0 Then
                    '-- INSERT
                    mSql = "INSERT INTO " + mTabla + " () VALUES ()"
                    ' The empty column and value lists are filled one field per call; the last
                    ' argument is True for the text columns and False for the numeric Orden.
                    mSql = Me.z_Link.Db.SQL.ColocarCampoINSERT(mSql, "Nombre", Me.TNombre.Text, True)
                    ' Group is saved trimmed, matching the trimmed comparison used when loading.
                    mSql = Me.z_Link.Db.SQL.ColocarCampoINSERT(mSql, "Grupo", Me.CoGrupo.Text.Trim, True)
                    mSql = Me.z_Link.Db.SQL.ColocarCampoINSERT(mSql, "Orden", A_Integer(Me.TOrden.Text).ToString, False)
                    mSql = Me.z_Link.Db.SQL.ColocarCampoINSERT(mSql, "Link", Me.TLink.Text, True)
                    mSql = Me.z_Link.Db.SQL.ColocarCampoINSERT(mSql, "Observacion", Me.TObservacion.Text, True)
                Else
                    '-- UPDATE
                    mSql = "UPDATE " + mTabla + " SET"
                    mSql += " Nombre=" + Me.z_Link.Db.SQL.PonComillas(Me.TNombre.Text)
                    mSql += ",Grupo=" + Me.z_Link.Db.SQL.PonComillas(Me.CoGrupo.Text.Trim)
                    ' Orden goes in without quotes, as the converted integer text.
                    mSql += ",Orden=" + A_Integer(Me.TOrden.Text).ToString
                    mSql += ",Link=" + Me.z_Link.Db.SQL.PonComillas(Me.TLink.Text)
                    mSql += ",Observacion=" + Me.z_Link.Db.SQL.PonComillas(Me.TObservacion.Text)
                    mSql &= " WHERE Id=" & Me.z_Id
                End If
                '-- Ejecutar la sentencia
                If Me.z_Link.Db.EjecutarSql(mSql, False) <> 0 Then
                    '-- Todo correcto
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    MsgBox("Error grabando")
                End If
            End If
            '--
            PulsarAceptar = True
            '-------
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
            PulsarAceptar = False
        End Try
        '-------
    End Function
#End Region

#Region "Click en LINK"
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        '-----
        Try
            Dim mFichero As String = Me.TLink.Text
            ' An empty Link box does nothing; otherwise the text is passed to EjecutarArchivo with
            ' the "open" verb and a normal window.
            If mFichero <> "" Then
                Call MITEVEX.Sistema.EjecutarArchivo(mFichero, "", "", System.Diagnostics.ProcessWindowStyle.Normal, "open", 0)
            End If
            '-------
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
        '-----
    End Sub
#End Region

End Class
