' Appends an EAN check digit from Utils.CodigosBarras.DigitoEan to numeric codes, both live for
' the code typed in TCodigo and on demand for each grid row's first column, which can be filled
' from pasted clipboard lines. Any exception is shown through Util.MostrarError.
Imports MITEVEX
Public Class FCodigosEan

    Private Sub TCodigo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCodigo.TextChanged
        Try
            ' Cleared first so that non-numeric input leaves all three labels blank.
            LDC.Text = ""
            LCodigo.Text = ""
            LLongitud.Text = ""
            If IsNumeric(TCodigo.Text) = True Then
                LDC.Text = Utils.CodigosBarras.DigitoEan(TCodigo.Text, 0)
                LCodigo.Text = TCodigo.Text & LDC.Text
                ' The length includes the check digit, so 12 typed digits show 13.
                LLongitud.Text = Format(LCodigo.Text.Length)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BActualizar.Click
        Try
            Dim i As Integer
            For i = 0 To DataGr.Rows.Count - 1
                Dim s0 As String = ""
                Dim s1 As String = ""
                ' An empty or null first cell gives an empty second cell, overwriting any earlier
                ' result.
                If DataGr.Item(0, i).Value Is Nothing = False Then
                    s0 = DataGr.Item(0, i).Value.ToString
                    If s0 <> "" Then
                        s1 = s0 & Utils.CodigosBarras.DigitoEan(s0, 0)
                    End If
                End If
                DataGr.Item(1, i).Value = s1
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BPegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPegar.Click
        Try
            Dim t As String = Sistema.PegarTexto()
            ' Turning CRLF into LF before splitting keeps carriage returns out of the pasted
            ' codes.
            t = t.Replace(vbCrLf, vbLf)
            Dim v() As String = t.Split(CType(vbLf, Char))
            For Each s As String In v
                ' Each line fills the current row and the selection then moves one row down, with
                ' three extra rows added once the next row would reach past the end.
                Dim i As Integer = DataGr.CurrentRow.Index
                DataGr.Rows.Add()
                DataGr.Item(0, i).Value = s
                If i + 1 > DataGr.Rows.Count - 1 Then
                    DataGr.Rows.Add()
                    DataGr.Rows.Add()
                    DataGr.Rows.Add()
                End If
                DataGr.CurrentCell = DataGr.Item(0, i + 1)
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
