''' <summary>
''' Dialog that edits the settings held by the FSelraTra in StrEd. On load it copies each of StrEd's
''' values into a matching text box or check box. Accepting, by button or F3, writes every control
''' back to StrEd and closes the form. Cancelling closes it without writing anything. StrEd must be
''' set before the form loads, because both directions use it directly.
''' </summary>
Public Class FProp 
    ''' <summary>
    ''' If this is Nothing when the form loads, the Load handler's Try catches the resulting
    ''' exception and shows it in a message box.
    ''' </summary>
    Public StrEd As FSelraTra

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub FPropiedades_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F3 runs the same save-and-close path as the accept button. Any exception here is
            ' swallowed silently, although PulsarAceptar already reports its own.
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FPropiedades_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Each copy here has a mirror assignment in PulsarAceptar, so a field added to one
            ' method must also be added to the other.
            Me.TTitulo.Text = StrEd.tituloNombre
            Me.TDescripcion.Text = StrEd.tituloDescripcion
            Me.TFecha.Text = StrEd.tituloFecha
            Me.TCabeceraPagina.Text = StrEd.CabeceraPagina

            Me.ChColocarMarco.Checked = StrEd.colocarMarco

            Me.TPieDerecha.Text = StrEd.piePaginaDerecha
            Me.TPieIzquierda.Text = StrEd.PiePaginaIzquierda
            Me.TPieCentro.Text = StrEd.PiePaginaCentro

            Me.ChLogoStr.Checked = StrEd.MostrarLogo
            Me.TRutaLogo.Text = StrEd.RutaLogo
            Me.TCabeceraTexto1.Text = StrEd.CabeceraTexto1
            Me.TCabeceraTexto2.Text = StrEd.CabeceraTexto2
            Me.TCabeceraTexto3.Text = StrEd.CabeceraTexto3
            Me.TCabeceraTexto4.Text = StrEd.CabeceraTexto4

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            StrEd.tituloNombre = TTitulo.Text
            StrEd.tituloDescripcion = TDescripcion.Text
            StrEd.tituloFecha = TFecha.Text
            StrEd.CabeceraPagina = TCabeceraPagina.Text
            StrEd.colocarMarco = Me.ChColocarMarco.Checked

            StrEd.PiePaginaIzquierda = Me.TPieIzquierda.Text
            StrEd.piePaginaDerecha = Me.TPieDerecha.Text
            StrEd.PiePaginaCentro = Me.TPieCentro.Text

            StrEd.MostrarLogo = Me.ChLogoStr.Checked
            StrEd.RutaLogo = Me.TRutaLogo.Text
            StrEd.CabeceraTexto1 = Me.TCabeceraTexto1.Text
            StrEd.CabeceraTexto2 = Me.TCabeceraTexto2.Text
            StrEd.CabeceraTexto3 = Me.TCabeceraTexto3.Text
            StrEd.CabeceraTexto4 = Me.TCabeceraTexto4.Text

            ' Close runs only after every assignment above has succeeded. If one throws, the
            ' earlier fields are already changed and the form stays open.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub BRutaLogo_Click(sender As Object, e As EventArgs) Handles BRutaLogo.Click
        Try
            Dim Ruta As String = MITEVEX.Util.FormAbrirArchivo("Ruta del logo", "", "*.bmp, *.jpg|*.bmp;*.jpg", False)

            ' An empty return leaves the current logo path untouched.
            If Ruta <> "" Then
                Me.TRutaLogo.Text = Ruta
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TCabeceraTexto3_TextChanged(sender As Object, e As EventArgs) Handles TCabeceraTexto3.TextChanged

    End Sub
End Class
