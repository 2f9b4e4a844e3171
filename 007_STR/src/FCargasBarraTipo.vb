''' <summary>
''' Lets the user pick a load type from buttons B0 to B6; the click stores the button's digit in
''' TipoCargaEnBarra and closes the form, so the value is readable afterwards.
''' </summary>
Public Class FCargasBarraTipo
    ''' <summary>
    ''' Stays 0 if the form closes without a button click, the same value B0 sets.
    ''' </summary>
    Public TipoCargaEnBarra As Integer

    Private Sub FCargasBarraTipo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub B0_Click(sender As Object, e As EventArgs) Handles _
        B0.Click,
        B1.Click,
        B2.Click,
        B3.Click,
        B4.Click,
        B5.Click,
        B6.Click

        Try
            Dim b = CType(sender, Button)
            ' Drops the leading letter and parses the rest, so "B3" gives 3; a non-numeric
            ' remainder throws and is shown through MostrarError.
            Dim t = CInt(b.Name.Substring(1))
            TipoCargaEnBarra = t
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
