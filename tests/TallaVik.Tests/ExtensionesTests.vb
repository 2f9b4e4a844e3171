Imports System.Globalization
Imports System.Threading

' Pruebas de las conversiones de TallaVik.Extensiones, llamadas como extensiones igual que en el resto de partes
Public Class ExtensionesTests

    ''' <summary>
    ''' Runs f under the named thread culture and restores the previous culture in Finally, even if
    ''' f throws, so no test leaks its culture into the next; "" gives the invariant culture.
    ''' </summary>
    Private Shared Function EnCultura(Of T)(nombre As String, f As Func(Of T)) As T
        Dim anterior As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo(nombre)
        Try
            Return f()
        Finally
            Thread.CurrentThread.CurrentCulture = anterior
        End Try
    End Function

#Region "NUMEROS"
    <Fact>
    Public Sub A_Double_LeeElSeparadorDecimalDeLaCultura()
        ' "1,5" under es-ES and "1.5" under the invariant culture both give 1.5, so the decimal
        ' separator follows the current culture; empty or unparsable text gives 0.
        Assert.Equal(1.5, EnCultura("es-ES", Function() "1,5".A_Double))
        Assert.Equal(1.5, EnCultura("", Function() "1.5".A_Double))
        Assert.Equal(0.0, EnCultura("es-ES", Function() "".A_Double))
        Assert.Equal(0, EnCultura("", Function() "".A_Integer))
        Assert.Equal(0.0, EnCultura("", Function() "abc".A_Double))
    End Sub

    <Fact>
    Public Sub A_Double_EvaluaLasExpresiones()
        ' Parentheses and precedence hold: 2*(3+4) = 2*7 = 14, and ^ is a power, so 2^3 = 8.
        Assert.Equal(14.0, EnCultura("", Function() "2*(3+4)".A_Double))
        Assert.Equal(12, EnCultura("es-ES", Function() "3*4".A_Integer))
        Assert.Equal(8.0, EnCultura("", Function() "2^3".A_Double))
    End Sub

    <Fact>
    Public Sub STR_ToBinary_DaLasCifrasBinarias()
        ' 5 = 4+1 gives "101", and 1024 = 2^10 gives a 1 followed by ten zeros; zero gives "0",
        ' not an empty string.
        Assert.Equal("101", 5.STR_ToBinary)
        Assert.Equal("10000000000", 1024.STR_ToBinary)
        Assert.Equal("0", 0.STR_ToBinary)
    End Sub
#End Region

#Region "TEXTO"
    <Fact>
    Public Sub STR_PonEspacios_RellenaYRecorta()
        ' Padding goes on the right by default and on the left with True; longer text stays whole
        ' unless the third argument is True, which keeps only its last 3 characters.
        Assert.Equal("ab   ", "ab".STR_PonEspacios(5))
        Assert.Equal("   ab", "ab".STR_PonEspacios(5, True))
        Assert.Equal("abcdef", "abcdef".STR_PonEspacios(3))
        Assert.Equal("def", "abcdef".STR_PonEspacios(3, True, True))
    End Sub

    <Fact>
    Public Sub SQL_EntreComillas_DuplicaLasComillas()
        ' Empty text and the word "null" both become the unquoted SQL keyword NULL.
        Assert.Equal("'O''Neil'", "O'Neil".SQL_EntreComillas)
        Assert.Equal("NULL", "".SQL_EntreComillas)
        Assert.Equal("NULL", "null".SQL_EntreComillas)
    End Sub

    <Fact>
    Public Sub STR_IncrementaCodigo_ConservaLosCeros()
        ' The numeric tail 000009 becomes 000010 and keeps its six-digit width; text with no
        ' digits gives "".
        Assert.Equal("CLT-000010", "CLT-000009".STR_IncrementaCodigo)
        Assert.Equal("", "ABC".STR_IncrementaCodigo)
    End Sub
#End Region

End Class
