' Converts between characters, decimal codes and hexadecimal codes across the TAscii, TValor and
' THexadecimal text boxes. When Enter is pressed in one box, its contents are parsed and the other
' boxes are rewritten from the result. All three handlers share the _Cambiando flag, which blocks
' a new conversion from starting while one is already in progress. Conversion errors are shown
' through MITEVEX.Util.MostrarError, and the outer Try in each handler discards anything else.
Imports TallaVik

Public Class FConversionValores
    ''' <summary>
    ''' True while a handler is filling the other boxes, and checked by every handler. It is reset
    ''' in each Finally, so an error does not leave the form locked.
    ''' </summary>
    Dim _Cambiando As Boolean

    Private Sub TAscii_KeyDown(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.KeyEventArgs) Handles TAscii.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then
                Try
                    ' This is set before the recursion check, so Enter is consumed by the text box
                    ' even when the conversion is skipped.
                    e.SuppressKeyPress = True
                    ' Evitar la recursión
                    If (Me._Cambiando) Then Exit Sub
                    Me._Cambiando = True

                    ' Each character becomes its Asc code; for example, "AB" gives "65 66" in
                    ' TValor and "0x41 0x42" in THexadecimal.
                    Dim cadena As Char() = TAscii.Text.ToCharArray
                    Dim Valores As String = ""
                    Dim Hex As String = ""
                    For Each c As Char In cadena
                        Dim v As Integer = Asc(c)
                        Valores &= " " & v.ToString
                        Hex &= " 0x" & Conversion.Hex(v)
                    Next
                    TValor.Text = Valores.Trim
                    THexadecimal.Text = Hex.Trim
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                Finally
                    Me._Cambiando = False
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TValor_KeyDown(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyEventArgs) Handles TValor.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then
                Try
                    e.SuppressKeyPress = True
                    ' Evitar la recursión
                    If (Me._Cambiando) Then Exit Sub
                    Me._Cambiando = True

                    ' Split with no arguments breaks the text on whitespace. Each piece is read by
                    ' A_Integer and turned back into a character with Chr, with its hex form built
                    ' alongside.
                    Dim cadena As String() = TValor.Text.Split
                    Dim Valores As String = ""
                    Dim Hex As String = ""
                    Dim Bin As String = ""
                    For Each c As String In cadena
                        Dim v As Integer = c.A_Integer(False)
                        Valores &= Chr(v)
                        Hex &= " 0x" & Conversion.Hex(v)
                    Next
                    TAscii.Text = Valores
                    THexadecimal.Text = Hex.Trim
                    TBinario.Text = Bin.Trim
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                Finally
                    Me._Cambiando = False
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub THexadecimal_KeyDown(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.KeyEventArgs) Handles THexadecimal.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then
                Try
                    e.SuppressKeyPress = True
                    ' Evitar la recursión
                    If (Me._Cambiando) Then Exit Sub
                    Me._Cambiando = True

                    Dim Cadena As String() = THexadecimal.Text.Split
                    Dim Valores, ASCII As String
                    Valores = ""
                    ASCII = ""
                    For Each h As String In Cadena
                        ' This strips an optional "0x" or "0X" prefix, compared case-insensitively
                        ' through ToUpper.
                        If h.Length >= 2 Then
                            If h.Substring(0, 2).ToUpper = "0X" Then h = h.Substring(2)
                        End If
                        ' Skips the empty pieces that come from repeated spaces or a bare "0x".
                        If h = "" Then Continue For
                        ' For example, "0x41 4a" gives 65 and 74, so TValor shows "65 74" and
                        ' TAscii shows "AJ". Any non-hex text throws and is reported by the Catch
                        ' below.
                        Dim v As Integer = Convert.ToInt32(h, 16)
                        Valores &= " " & v.ToString
                        ASCII &= Chr(v)
                    Next
                    TAscii.Text = ASCII
                    TValor.Text = Valores.Trim
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                Finally
                    Me._Cambiando = False
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FConversionValores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
