' Edits one ClIncrementoCarga (a name plus ordered load numbers, their coefficients and which ones
' are omitted) by moving entries from ListaTodas, which z_Cargas fills with the loads available,
' into ListaSel. Each ListaSel row starts with a three-character marker, "-> " for included or
' three spaces for omitted, and may carry a "coefficient*" prefix when the coefficient isn't 1. On
' load, Rellenar and PasarFila turn the object's arrays into rows. PulsarAceptar parses the rows
' back, so the row order becomes the order of Cargas. The caller sets z_Cargas and optionally
' z_IncrementoCarga before showing the form, and reads z_IncrementoCarga back when DialogResult is
' OK.
Imports EVROLIN
Imports TallaVik

Public Class FCargasIncrementos
    ''' <summary>
    ''' Input and output: PulsarAceptar creates it if it is Nothing and overwrites its Nombre,
    ''' Cargas, Coeficientes and Omitir.
    ''' </summary>
    Public z_IncrementoCarga As ClIncrementoCarga
    ''' <summary>
    ''' Must be set before the form loads. If it is Nothing or empty, the form shows a message and
    ''' closes.
    ''' </summary>
    Public z_Cargas As ColCargas


#Region "Formulario"


    ''' <summary>
    ''' F3 accepts and Escape cancels. Any exception here is swallowed without a message.
    ''' </summary>
    Private Sub FCargasIncrementos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode

                Case Keys.F3
                    PulsarAceptar()

                Case Keys.Escape
                    PulsarCancelar()

            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FCargasIncrementos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If z_Cargas Is Nothing OrElse
                    z_Cargas.Count = 0 Then
                MsgBox("No se han definido cargas")
                Me.Close()
                Exit Sub
            End If

            ' ListaTodas must be filled first, because Rellenar moves matching rows out of it into
            ' ListaSel.
            z_Cargas.RellenaLista(ListaTodas)

            Rellenar()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' With no object to edit, only focuses the name box. The arrays are read from index 1 to their
    ''' upper bound, so slot 0 is never used, matching what PulsarAceptar writes.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            If z_IncrementoCarga Is Nothing Then
                TNombre.Focus()
                Exit Function
            End If

            With z_IncrementoCarga

                TNombre.Text = .Nombre

                Dim ci As Integer = .Cargas.GetUpperBound(0)
                For i As Integer = 1 To ci

                    PasarFila(.Cargas(i), .Coeficientes(i))

                Next

            End With

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Finds the first ListaTodas row whose bracketed number equals Orden and moves it to ListaSel
    ''' with its marker and coefficient prefix. If no row matches, nothing is moved and the function
    ''' returns False.
    ''' </summary>
    Private Function PasarFila(Orden As Integer, Coeficiente As Double) As Boolean
        Try

            Dim ca As Integer = Me.ListaTodas.Items.Count - 1
            For i As Integer = 0 To ca

                Dim s As String = Me.ListaTodas.Items(i).ToString.Trim

                Dim n As String = s
                n = EVROLIN.Datos.VCad(n, "")
                n = n.Replace("[", "")
                n = n.Replace("]", "")

                ' A row whose text doesn't parse as an integer throws here, so the error is shown
                ' and the rest of the rows are not searched.
                If CInt(n) = Orden Then

                    If Coeficiente = 1 Then

                    Else
                        s = Coeficiente.ToString + "*" + s
                    End If

                    If z_IncrementoCarga.HayQueOmitir(Orden) Then
                        Me.ListaSel.Items.Add("   " + s)
                    Else
                        Me.ListaSel.Items.Add("-> " + s)
                    End If

                    ' Removing inside the loop is harmless only because the function returns right
                    ' after.
                    Me.ListaTodas.Items.RemoveAt(i)
                    Return True

                End If

            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarAceptar() As Boolean
        Try

            ' Spaces in the name become underscores, and an empty name is stored as "-".
            TNombre.Text = TNombre.Text.Replace(" ", "_")
            If TNombre.Text = "" Then TNombre.Text = "-"

            Dim cs As Integer = Me.ListaSel.Items.Count

            ' These arrays have cs+1 slots and are filled from index 1, so slot 0 stays 0. For
            ' example, three rows give indices 0..3, with the rows at 1, 2 and 3.
            Dim c(cs) As Integer
            Dim f(cs) As Double

            ' o starts with one unused slot 0 and grows by one for each omitted row, so o(1..co)
            ' holds the omitted load numbers in row order.
            Dim o(0) As Integer
            Dim co As Integer

            For i As Integer = 0 To cs - 1

                Dim s As String = Me.ListaSel.Items(i).ToString

                Dim ese As Boolean = False
                ' Three leading spaces mark an omitted row; any other marker counts as included.
                If s.Substring(0, 3) = "   " Then
                    ese = True
                End If

                s = s.Substring(3)

                s = s.Trim


                Dim coe As Double = 1
                ' Rows without "*" keep the coefficient 1, matching how PasarFila and BPoner leave
                ' out the prefix for 1.
                If InStr(s, "*") Then
                    coe = EVROLIN.Datos.VCad(s, "*").A_Double(False)
                End If

                s = EVROLIN.Datos.VCad(s, "")

                s = s.Replace("[", "")
                s = s.Replace("]", "")

                Dim n As Integer = CInt(s)

                If ese Then
                    co += 1
                    ReDim Preserve o(co)
                    o(co) = n
                End If


                c(i + 1) = n
                f(i + 1) = coe

            Next

            If z_IncrementoCarga Is Nothing Then
                z_IncrementoCarga = New ClIncrementoCarga
            End If

            With z_IncrementoCarga

                .Nombre = TNombre.Text
                .Cargas = c
                .Coeficientes = f
                .Omitir = o

            End With


            ' The caller should read z_IncrementoCarga only when the result is OK. An exception
            ' before this line leaves the form open.
            Me.DialogResult = DialogResult.OK
            Me.Close()


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarCancelar() As Boolean
        Try

            Me.DialogResult = DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

#End Region


    Private Sub BPoner_Click(sender As Object, e As EventArgs) Handles BPoner.Click
        Try

            ' A zero coefficient only triggers a warning: the rows are still added with "0*".
            Dim coe As Double = Me.TCoef.Text.A_Double(False)

            If coe = 0 Then
                MsgBox("El coeficiente de la carga es cero")
            End If

            Dim s As String = ""

            If coe = 1 Then

            Else
                s = CStr(coe) + "*"
            End If

            Dim sxd7 As Integer = Me.ListaTodas.SelectedIndices.Count
            If sxd7 > 0 Then

                ' New rows are always added as included ("-> "), in their ListaTodas order.
                For Each st As String In Me.ListaTodas.SelectedItems
                    Me.ListaSel.Items.Add("-> " + s + st)
                Next

                ' The selected indices are copied first and removed from highest to lowest, so
                ' each removal leaves the remaining lower indices valid.
                Dim i() As Integer = New Integer(sxd7 - 1) {}
                For n As Integer = 0 To sxd7 - 1
                    i(n) = Me.ListaTodas.SelectedIndices(n)
                Next

                For n As Integer = sxd7 - 1 To 0 Step -1
                    Me.ListaTodas.Items.RemoveAt(i(n))
                Next

            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BQuitar_Click(sender As Object, e As EventArgs) Handles BQuitar.Click
        Try

            Dim sxd7 As Integer = Me.ListaSel.SelectedIndices.Count

            If sxd7 > 0 Then

                For Each s As String In Me.ListaSel.SelectedItems

                    s = s.Replace("-> ", "")
                    If InStr(s, "*") > 0 Then
                        EVROLIN.Datos.VCad(s, "*")
                    End If

                    Dim n As String = s.Trim
                    n = EVROLIN.Datos.VCad(n, "")

                    Dim x As Boolean = False
                    Try
                        ' npos is one less than the row's load number, so the row is inserted
                        ' before the first ListaTodas row whose number is greater than or equal to
                        ' its own. This keeps ListaTodas ordered by number.
                        Dim npos As Integer = CInt(n.Replace("[", "").Replace("]", "")) - 1

                        For m As Integer = 0 To Me.ListaTodas.Items.Count - 1

                            Dim t As String = Me.ListaTodas.Items(m).ToString
                            t = t.Trim

                            Dim j As Integer = CInt(EVROLIN.Datos.VCad(t, "").Replace("[", "").Replace("]", ""))

                            If j > npos Then
                                Me.ListaTodas.Items.Insert(m, s)
                                x = True
                                Exit For
                            End If

                        Next

                    Catch ex As Exception

                    End Try

                    ' When no larger number exists, or parsing failed in the inner Try, the row is
                    ' appended at the end.
                    If Not x Then Me.ListaTodas.Items.Add(s)

                Next

                Dim i() As Integer = New Integer(sxd7 - 1) {}
                For n As Integer = 0 To sxd7 - 1
                    i(n) = Me.ListaSel.SelectedIndices(n)
                Next

                For n As Integer = sxd7 - 1 To 0 Step -1
                    Me.ListaSel.Items.RemoveAt(i(n))
                Next

            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only the first selected row moves up one place, and it is then reselected by its text.
    ''' </summary>
    Private Sub BSubir_Click(sender As Object, e As EventArgs) Handles BSubir.Click
        Try
            If Me.ListaSel.SelectedItems.Count > 0 Then

                Dim x As Integer = Me.ListaSel.SelectedIndices(0)

                If x > 0 Then

                    Dim s As String = Me.ListaSel.Items(x).ToString

                    Me.ListaSel.Items.RemoveAt(x)
                    Me.ListaSel.Items.Insert(x - 1, s)

                    Me.ListaSel.SelectedItems.Clear()
                    Me.ListaSel.SelectedItems.Add(s)
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors BSubir, moving the first selected row down one place unless it is already last.
    ''' </summary>
    Private Sub BBajar_Click(sender As Object, e As EventArgs) Handles BBajar.Click
        Try
            If Me.ListaSel.SelectedItems.Count > 0 Then

                Dim x As Integer = Me.ListaSel.SelectedIndices(0)

                If x < Me.ListaSel.Items.Count - 1 Then

                    Dim s As String = Me.ListaSel.Items(x).ToString

                    Me.ListaSel.Items.RemoveAt(x)
                    Me.ListaSel.Items.Insert(x + 1, s)

                    Me.ListaSel.SelectedItems.Clear()
                    Me.ListaSel.SelectedItems.Add(s)

                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ListaSel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListaSel.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Toggles the omit marker on the selected rows. The first selected row decides the direction:
    ''' if it is included, every selected row becomes omitted; otherwise every selected row becomes
    ''' included. For example, selecting "-&gt; [3]" and "   [5]" turns the first into "   [3]" and
    ''' leaves the second as it is.
    ''' </summary>
    Private Function Agrupar() As Boolean
        Try

            Dim nn As Integer = Me.ListaSel.SelectedItems.Count

            If nn > 0 Then

                ' ia is filled from index 1 and captures the selection before any row is
                ' rewritten.
                Dim ia(nn) As Integer

                For i As Integer = 1 To nn
                    ia(i) = Me.ListaSel.SelectedIndices(i - 1)
                Next

                Dim sesv As Boolean

                For n As Integer = 1 To nn

                    Dim ese As Boolean = False
                    Dim s As String = Me.ListaSel.Items(ia(n)).ToString
                    If s.Substring(0, 3) = "   " Then
                        ese = True
                    End If
                    If n = 1 Then
                        sesv = Not ese
                    End If

                    Dim ip As Integer = -1
                    Dim p As String = ""
                    If sesv Then
                        If ese Then

                        Else
                            ' FindStringExact returns the first row with the same text, so the row
                            ' is located again by its text rather than by ia(n).
                            ip = Me.ListaSel.FindStringExact(s)
                            p = "   " & s.Substring(3)

                        End If
                    Else
                        If ese Then
                            ip = Me.ListaSel.FindStringExact(s)
                            p = "-> " & s.Substring(3)
                        End If
                    End If

                    If ip >= 0 And p <> "" Then
                        Me.ListaSel.Items(ip) = p
                        ' Replacing an item's text can drop its selection, so it is reselected so
                        ' that the later lookups and the user's selection still hold.
                        Me.ListaSel.SetSelected(ip, True)
                    End If

                Next

            End If

            Return True


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Exit Function
        End Try
    End Function

    Private Sub BAgrupar_Click(sender As Object, e As EventArgs) Handles BAgrupar.Click
        Agrupar()
    End Sub
End Class
