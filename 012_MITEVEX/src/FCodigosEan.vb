''' <summary>
''' Form that appends the EAN check digit returned by EVROLIN.Datos.__CodigosBarras.__DigitoEan to
''' numeric codes. While the user types in TCodigo, numeric input shows the digit, the full code and
''' its length, and any other input leaves those labels blank. Pasted clipboard text has CRLF
''' changed to LF, is split into lines, and each line is written to column 0 of DataGr starting at
''' the current row, with extra rows added near the end so the cursor can keep moving down.
''' BActualizar then sets column 1 of every row to the code plus its digit, or to empty when column
''' 0 is empty.
''' </summary>
Public Class FCodigosEan

    Private Sub TCodigo_TextChanged(sender As Object, e As EventArgs) Handles TCodigo.TextChanged
        Try
            LDC.Text = ""
            LCodigo.Text = ""
            LLongitud.Text = ""

            If IsNumeric(TCodigo.Text) Then
                LDC.Text = EVROLIN.Datos.__CodigosBarras.__DigitoEan(TCodigo.Text, 0)
                LCodigo.Text = TCodigo.Text & LDC.Text
                LLongitud.Text = Format(LCodigo.Text.Length, "")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BActualizar_Click(sender As Object, e As EventArgs) Handles BActualizar.Click
        Try
            For i = 0 To DataGr.Rows.Count - 1
                Dim valor = ""
                Dim r = ""
                If DataGr(0, i).Value IsNot Nothing Then
                    valor = DataGr(0, i).Value.ToString
                    If valor <> "" Then
                        r = valor & EVROLIN.Datos.__CodigosBarras.__DigitoEan(valor, 0)
                    End If
                End If

                DataGr(1, i).Value = r
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BPegar_Click(sender As Object, e As EventArgs) Handles BPegar.Click
        Try
            Dim t = Sistema.PegarTexto()
            t = t.Replace(vbCrLf, vbLf)

            Dim l() = t.Split(vbLf)
            For Each i In l
                Dim fila = DataGr.CurrentRow.Index
                DataGr.Rows.Add()
                DataGr(0, fila).Value = i
                If fila + 1 > DataGr.Rows.Count - 1 Then
                    DataGr.Rows.Add()
                    DataGr.Rows.Add()
                    DataGr.Rows.Add()
                End If
                DataGr.CurrentCell = DataGr(0, fila + 1)
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FCodigosEan_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
