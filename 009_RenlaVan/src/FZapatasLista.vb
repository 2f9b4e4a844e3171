' Runs the main window of a footing design tool as an MDI parent. It lists the footings and
' footing types held in one Zapatas model, opens editor windows for them, and handles files,
' calculation, printing and schedule generation. Child windows are found again by their Tag: "Z"
' or "T" followed by the 1-based position in the collection, or "PG" for the parameters window. An
' open window is therefore brought forward instead of being opened twice. Both lists show entries
' made of a number, a dash and a name, and every handler that acts on a selection reads the number
' back from that text. Exceptions are caught inside each handler, or inside the routine it calls,
' and reported through Util.MostrarError.
Option Explicit On
Option Strict On

Imports MITEVEX
Imports EVROLIN
Imports RenlaVan.EHE08
Imports TallaVik.Extensiones

Public Class FZapatasLista

    ''' <summary>
    ''' Shared model that every child window receives. A caller may set it before the form loads;
    ''' otherwise the Load handler creates an empty one.
    ''' </summary>
    Public z_Zap As Zapatas

    Private Sub CerrarMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CerrarMenuItem.Click
        Try
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub NuevaZapataMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NuevaZapataMenuItem.Click, TSB_NuevaZapata.Click
        Try
            ' The new footing takes the next position. For example, with 3 footings it becomes
            ' number 4, with key and window tag "Z4".
            Dim Numero As Integer = z_Zap.Zapatas.Count + 1
            Dim ID As String = "Z" & Numero.ToString
            With z_Zap.Zapatas.Add(ID, "")
                ' The footing starts at the minimum plan length, width and depth configured on the
                ' model. D(1) and D(2) of the first contour receive the length and the width.
                .GeometriaPlanta.ColContornos(1).D(1) = z_Zap.LargoMin_m
                .GeometriaPlanta.ColContornos(1).D(2) = z_Zap.AnchoMin_m
                .Canto = z_Zap.CantoMin_m
            End With
            ' The list is rebuilt before the editor opens, so the new entry is already visible.
            RellenaListaZapatas()
            Dim F As New FZapata
            ' The Tag matches the key so that PantallaZapata and the delete handler can find this
            ' window later.
            F.Tag = ID
            F.z_Zapatas = z_Zap
            F.z_NumeroZapata = Numero
            F.MdiParent = Me
            F.Show()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ParametrosGeneralesMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ParametrosGeneralesMenuItem.Click
        Try
            ' An open window tagged "PG" is reused. Only when there is none is the model asked to
            ' show its parameters screen, with this form passed in.
            For Each Ventana As System.Windows.Forms.Form In Me.MdiChildren
                If Ventana.Tag IsNot Nothing Then
                    If Ventana.Tag.ToString = "PG" Then
                        Ventana.Show()
                        Exit Sub
                    End If
                End If
            Next

            z_Zap.PantallaParametros(Me)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FZapatasLista_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            For Each Ventana As System.Windows.Forms.Form In Me.MdiChildren
                Ventana.Close()
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FZapatasLista_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            ' The order of these entries matters: the print and schedule handlers treat index 0 as
            ' footings and index 1 as types.
            Me.CoResultados.Items.Add("Zapatas")
            Me.CoResultados.Items.Add("Tipos")
            Me.CoResultados.SelectedIndex = 0
            ' Without a model from the caller, a fresh one is created and both lists stay empty.
            ' With one, both lists are filled from it.
            If z_Zap Is Nothing Then
                z_Zap = New Zapatas
            Else
                RellenaListaZapatas()
                RellenaTiposZapatas()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the types list with one entry per type in 1-based order: the number padded by
    ''' STR_PonEspacios, a dash and the name. A missing types collection leaves the list empty.
    ''' Returns True, or False after an error has been shown.
    ''' </summary>
    Private Function RellenaTiposZapatas() As Boolean
        Try
            ListaTipos.Items.Clear()
            If z_Zap.TiposZapatas Is Nothing Then Return True
            Dim N_Zapatas As Integer = z_Zap.TiposZapatas.Count
            For N As Integer = 1 To N_Zapatas
                ListaTipos.Items.Add(Format(N, "").STR_PonEspacios(3, True, False) & "-" & z_Zap.TiposZapatas(N).Nombre)
            Next
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Uses the same format for footings but expects Zapatas to be set. The leading number is later
    ''' used as a position in the collection, so list order must follow collection order.
    ''' </summary>
    Private Function RellenaListaZapatas() As Boolean
        Try
            ListaZapatas.Items.Clear()
            Dim N_Zapatas As Integer = z_Zap.Zapatas.Count
            For N As Integer = 1 To N_Zapatas
                ListaZapatas.Items.Add(Format(N, "").STR_PonEspacios(3, True, False) & "-" & z_Zap.Zapatas(N).Nombre)
            Next
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Opens or reuses the editor for footing or type Numero. The ID joins "T" or "Z" with the
    ''' number, so type 2 and footing 2 get separate windows, "T2" and "Z2".
    ''' </summary>
    Private Function PantallaZapata(ByVal Tipos As Boolean, ByVal Numero As Integer) As Boolean
        Try
            Dim Clave As String
            If Tipos Then Clave = "T" Else Clave = "Z"
            Dim ID As String = Clave & Numero.ToString

            For Each Ventana As System.Windows.Forms.Form In Me.MdiChildren
                If Ventana.Tag IsNot Nothing Then
                    If Ventana.Tag.ToString = ID Then
                        Ventana.Show()
                        Ventana.Activate()
                        Return True
                    End If
                End If
            Next

            ' No window matched, so a new editor is given the same model, the kind flag and the
            ' position.
            Dim F As New FZapata
            F.Tag = ID
            F.MdiParent = Me
            F.z_Tipos = Tipos
            F.z_Zapatas = z_Zap
            F.z_NumeroZapata = Numero
            F.Show()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub ListaZapatas_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListaZapatas.DoubleClick, EditarZapaMenuItem.Click, TSB_EditarZapata.Click
        Try
            ' Zero means nothing usable was selected, so the editor opens only for a positive
            ' number.
            Dim Numero As Integer = DimeIndiceZapata(False)
            If Numero > 0 Then
                PantallaZapata(False, Numero)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ToolStripLabel1_Click(sender As System.Object, e As System.EventArgs) Handles TSL_Lista.Click
        RellenaListaZapatas()
    End Sub

    ''' <summary>
    ''' Reads the position from the selected entry of the types or footings list. VCad cuts the text
    ''' at the dash, and the result is converted only if it is numeric. Returns 0 for no selection,
    ''' empty text, non-numeric text or an error, because those paths leave the function's default
    ''' value.
    ''' </summary>
    Private Function DimeIndiceZapata(ByVal Tipos As Boolean) As Integer
        Try
            Dim Lista As ListBox
            If Tipos Then Lista = ListaTipos Else Lista = ListaZapatas
            If Lista.SelectedItem Is Nothing Then Return 0
            Dim Texto As String = Lista.SelectedItem.ToString
            If Texto = "" Then Exit Function
            Texto = VCad(Texto, "-")
            If IsNumeric(Texto) Then
                Return CInt(Texto)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_BorrarZapata_Click(sender As System.Object, e As System.EventArgs) Handles BorrarZapaMenuItem.Click, TSB_BorrarZapata.Click
        Try
            Dim Numero As Integer = DimeIndiceZapata(False)
            If Numero > 0 Then
                If MsgBox("¿Está seguro de que desea borrar la zapata " & Numero.ToString & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The windows of this footing and of those after it hold positions that the
                    ' deletion shifts, so they are closed.
                    For Each Ventana As System.Windows.Forms.Form In Me.MdiChildren
                        ' Tags starting with "Z" are parsed after the letter. "T" and "PG" windows
                        ' are left open.
                        If Ventana.Tag IsNot Nothing AndAlso Ventana.Tag.ToString.StartsWith("Z") AndAlso CInt(Ventana.Tag.ToString.Substring(1)) >= Numero Then Ventana.Close()
                    Next
                    ' Removal is by position, so every later footing moves down one place.
                    z_Zap.Zapatas.Remove(Numero)
                End If
            End If
            ' The list is also rebuilt when the user answers No or nothing is selected.
            RellenaListaZapatas()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Path of the current file. New and Close clear it, it is set only after a successful read,
    ''' and every save hands it to ArchivoGrabar.
    ''' </summary>
    Private _Archivo As String

    Private Sub ArchivoGrabarMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivoGrabarMenuItem.Click
        Try
            z_Zap.ArchivoGrabar(_Archivo, False)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ArchivoGrabarComoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivoGrabarComoMenuItem.Click
        Try
            ' Differs from a plain save only in the second argument, which is True here.
            z_Zap.ArchivoGrabar(_Archivo, True)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Nuevo y Cerrar archivo dejan el proyecto sin zapatas ni tipos y sin archivo; los parámetros
    ''' generales se mantienen.
    ''' </summary>
    Private Sub ArchivoNuevoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivoNuevoMenuItem.Click, ArchivoCerrarMenuItem.Click
        Try
            ' Windows are closed first because each was opened on a position in the collections
            ' that are replaced just below.
            For Each Ventana As System.Windows.Forms.Form In Me.MdiChildren
                Ventana.Close()
            Next
            ' Both collections are replaced with empty ones of the same type. Other settings of
            ' the model are kept.
            z_Zap.Zapatas = New ColZapatas
            z_Zap.TiposZapatas = New ColZapatas
            _Archivo = ""
            RellenaListaZapatas()
            RellenaTiposZapatas()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ArchivoAbrirMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivoAbrirMenuItem.Click
        Try
            ' Starts empty. The path kept afterwards is whatever this variable holds once
            ' ArchivoLeer returns.
            Dim Archivo As String = ""
            ' The path is kept only when reading succeeds. Open windows show the data from before
            ' the file was read, so they are closed and the lists rebuilt.
            If z_Zap.ArchivoLeer(Archivo) Then
                _Archivo = Archivo
                For Each Ventana As System.Windows.Forms.Form In Me.MdiChildren
                    Ventana.Close()
                Next
                RellenaListaZapatas()
                RellenaTiposZapatas()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Calcular_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Calcular.Click
        Try
            ' All editors are closed before the model is dimensioned, so none stays open over the
            ' data the calculation works on.
            For Each Ventana As System.Windows.Forms.Form In Me.MdiChildren
                Ventana.Close()
            Next
            ' The first argument comes from the checkbox for reducing footings before
            ' dimensioning.
            z_Zap.Dimensionar_(ChReducirLasZapatasAntesDeDimensionar.Checked, False)
            ' Only the types list is rebuilt afterwards; the footings list is left as it was.
            RellenaTiposZapatas()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSBLista_Click(sender As System.Object, e As System.EventArgs) Handles TSBLista.Click
        Try
            ' No Tag is set and no existing window is looked for, so each click opens another
            ' table window on the same model.
            Dim F As New FZapatasTabla
            F.MdiParent = Me
            F.z_Zap = z_Zap
            F.Show()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ListaTipos_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListaTipos.DoubleClick, TSB_EditarTipo.Click
        Try
            Dim Numero As Integer = DimeIndiceZapata(True)
            If Numero > 0 Then
                PantallaZapata(True, Numero)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSL_CalcularTipos_Click(sender As System.Object, e As System.EventArgs) Handles TSL_CalcularTipos.Click
        ' Only rebuilds the types list from the model; it starts no calculation itself.
        RellenaTiposZapatas()
    End Sub


    Private Sub ImprimirMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirMenuItem.Click
        Try
            If z_Zap Is Nothing Then Exit Sub
            Dim Lista As ListBox = Nothing
            Dim Tipos As Boolean = False
            ' The combo filled at load picks the source: index 0 for footings, 1 for types.
            Select Case Me.CoResultados.SelectedIndex
                Case 0
                    Lista = Me.ListaZapatas
                    Tipos = False
                Case 1
                    Lista = Me.ListaTipos
                    Tipos = True
            End Select

            ' Each selected position is appended with a dash before it. Selecting entries 1, 3 and
            ' 5 gives "-1-3-5", and no selection gives an empty string.
            Dim Numero As String = ""
            For Each Entrada As String In Lista.SelectedItems
                Entrada = VCad(Entrada, "-").Trim

                If IsNumeric(Entrada) Then
                    Numero = Numero & "-" & Entrada
                End If
            Next
            ' The flag tells Imprimir which collection the numbers refer to.
            Me.z_Zap.Imprimir(Tipos, Numero)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_GenerarPlanillas_Click(sender As System.Object, e As System.EventArgs) Handles TSB_GenerarPlanillas.Click
        Try
            ' One message window is passed to every GeneraPlanilla call and shown modally only
            ' after all selected entries have been processed.
            Dim F As New MITEVEX.FListaMensajes
            Dim Zapatas As ColZapatas = Nothing
            Dim Lista As ListBox = Nothing
            Select Case Me.CoResultados.SelectedIndex
                Case 0
                    Zapatas = Me.z_Zap.Zapatas
                    Lista = Me.ListaZapatas
                Case 1
                    Zapatas = Me.z_Zap.TiposZapatas
                    Lista = Me.ListaTipos
            End Select

            For Each Entrada As String In Lista.SelectedItems
                Entrada = VCad(Entrada, "-").Trim
                If IsNumeric(Entrada) Then
                    ' The number read from the entry is used as a position in the chosen
                    ' collection.
                    Zapatas.Item(CInt(Entrada)).GeneraPlanilla(Me.z_Zap, F)
                End If
            Next
            F.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
