' Lists the sections of a library collection and copies the chosen ones into a target collection,
' optionally bringing the library's materials and units too. The caller sets Libreria, ColOrig and
' Accion before showing the form. On load the list is filled from Libreria, and Accion 1 switches
' it to single choice. Selecting a row repaints a thumbnail of that section, and the import
' buttons add clones of the selected sections to ColOrig. Importar can instead return the chosen
' section's number through Accion.
Imports SL.Dibujo
Imports TallaVik
Imports MITEVEX
Imports TelreVia

Public Class FImportar
    ''' -----------------------------------------------------------------------------------------------------------
#Region "Declaraciones"
    ''' <summary>
    ''' Source collection whose sections fill the list; each row's text is parsed as the number
    ''' passed to Item.
    ''' </summary>
    Public Libreria As ColSecciones
    ''' <summary>
    ''' Target collection that receives the cloned sections and, when the menu option is checked,
    ''' the library materials.
    ''' </summary>
    Public ColOrig As ColSecciones
    ''' <summary>
    ''' Mode set by the caller: 0 imports, 1 picks one section; Importar overwrites it with the
    ''' picked section's number.
    ''' </summary>
    Public Accion As Integer
    Public Archivo As String
#End Region
    ''' -----------------------------------------------------------------------------------------------------------
#Region "Key"
    ''' <summary>
    ''' Escape acts like the cancel button; other keys are ignored and any error is swallowed.
    ''' </summary>
    Private Sub FImportar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    PulsarCancelar()
                Case Else
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closes with DialogResult.Cancel, including when reached from the button relabelled OK in
    ''' single-choice mode.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
#End Region
    ''' -----------------------------------------------------------------------------------------------------------
#Region "Form"
    Private Sub FImportar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Libreria.EncabezamientosLV(Me.LVSecc)
            Me.Libreria.LV_RellenaLista(Me.LVSecc)

            ' Mode 0 keeps the designer's multi-select list and captions.
            Select Case Me.Accion
                Case 0
                Case 1 ' Seleccionar una
                    Me.TSB_Cancelar.Text = "OK"
                    Me.Text = "Seleccionar sección"
                    Me.LVSecc.MultiSelect = False
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Function Importar(ByVal SoloSeleccion As Boolean) As Boolean
        Try
            If SoloSeleccion Then
                Me.Accion = 0
            Else '------------------------------------------------------- ' Importar todas
                Select Case Me.Accion
                    Case 0
                        ImportarSeleccion()
                    Case 1
                        ' The first selected row's text, for example "5", becomes 5 and is handed
                        ' back in Accion; with nothing selected the index throws and the catch
                        ' shows it.
                        Dim N As Integer = LVSecc.SelectedItems(0).Text ' Seleccionar una
                        Me.Accion = N
                End Select
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    Private Sub ImportarSeleccion()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Taken before any material is added, so it fixes the key offset used in the loop
            ' below.
            Dim N As Integer = ColOrig.Materiales.Count

            If Me.ImportarMaterialesMenuItem.Checked Then
                ' Force and length units come from the library only when the target has no
                ' materials yet, so existing target materials keep their units.
                If ColOrig.Materiales Is Nothing OrElse ColOrig.Materiales.Count = 0 Then
                    If Libreria.Materiales IsNot Nothing Then
                        ColOrig.Materiales.UdFuerza = Libreria.Materiales.UdFuerza
                        ColOrig.Materiales.UdLongitud = Libreria.Materiales.UdLongitud
                    End If
                End If

                Dim Ni As Integer = Libreria.Materiales.Count
                For i As Integer = 1 To Ni
                    ' Library materials are read from index 1 and added with keys that continue
                    ' from the target's earlier count, "K" & (N + 1) and so on.
                    ColOrig.Materiales.Add(Libreria.Materiales(i), "K" & (N + i).ToString)
                Next
            Else
            End If

            Dim BB As Boolean
            ' The diagram force unit and the length unit are copied when the target lacks one or
            ' has no sections, and only if the library has a value to give.
            If (ColOrig.UdFzaDiagrama = "" Or ColOrig.Count = 0) And Libreria.UdFzaDiagrama <> "" Then
                ColOrig.UdFzaDiagrama = Libreria.UdFzaDiagrama
            End If

            If (ColOrig.UdLon = "" Or ColOrig.Count = 0) And Libreria.UdLon <> "" Then
                ColOrig.UdLon = Libreria.UdLon
            End If

            ' The row text is parsed to the library index, and the library section's OrdenInicial
            ' is reset before cloning, so the clone carries 0.
            For Each FILA As ListViewItem In LVSecc.SelectedItems
                Dim N3 As Integer = FILA.Text.A_Integer()
                Dim Sec As ClSeccion = Libreria.Item(N3)
                Sec.OrdenInicial = 0
                Dim NSec As ClSeccion = Sec.Clonar

                ' Adding a clone keeps library sections unshared; each further click adds more
                ' clones of the same sections.
                ColOrig.Add(Sec.Clonar)
                BB = True
            Next

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            ' The message appears only if at least one section was added.
            If BB Then
                Util.DarMensaje("Secciones importadas")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region
    ''' -----------------------------------------------------------------------------------------------------------
#Region "Dibuja miniatura"
    Private Sub LVSecc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LVSecc.SelectedIndexChanged
        ' Makes P1 repaint the thumbnail for the new selection.
        Me.P1.Invalidate()
    End Sub
    Private Sub P1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles P1.Paint
        Try
            If Me.LVSecc.SelectedItems.Count > 0 Then
                Dim N As Integer = Me.LVSecc.SelectedItems(0).Text.A_Integer
                ' N is tested as a Boolean, so a row numbered 0 draws nothing.
                If N Then
                    Dim Sec As ClSeccion = Me.Libreria.Item(N)
                    Sec.Dibuja(e.Graphics, True)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region
    ''' -----------------------------------------------------------------------------------------------------------
#Region "Botones"
    Private Sub TSB_Cancelar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub
    Private Sub TSB_ImportarTodas_Click(sender As Object, e As EventArgs) Handles TSB_ImportarTodas.Click
        Try
            'Seleccionamos todas
            For Each FILA As ListViewItem In LVSecc.Items
                ' Selecting every row lets ImportarSeleccion, which reads SelectedItems, import
                ' them all; each change also repaints the thumbnail.
                FILA.Selected = True
            Next

            ImportarSeleccion()

            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_ImportarSeleccion_Click(sender As System.Object, e As System.EventArgs) Handles TSB_ImportarSeleccion.Click
        ' Unlike import-all, this leaves the dialog open for further choices.
        ImportarSeleccion()
    End Sub
#End Region
End Class
