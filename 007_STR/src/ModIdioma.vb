''' <summary>
''' Swaps each direct child control's Text with its non-empty Tag, and the form's caption too when
''' TrFormulario is True, so a second call restores the earlier texts.
''' </summary>
Module ModIdioma

    Sub Traduce(ByRef Formulario As Form, Optional TrFormulario As Boolean = False)
        Try
            Dim strControl As String
            For Each c As Control In Formulario.Controls
                ' Convert.ToString turns a Nothing Tag into an empty string, so controls without a
                ' Tag are skipped.
                strControl = Convert.ToString(c.Tag)
                If strControl <> "" Then
                    c.Tag = c.Text
                    c.Text = strControl
                End If
            Next
            If TrFormulario Then
                strControl = Convert.ToString(Formulario.Tag)
                If strControl <> "" Then
                    Formulario.Tag = Formulario.Text
                    Formulario.Text = strControl
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Module
