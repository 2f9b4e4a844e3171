Imports System.Globalization
Imports System.Threading

' Pruebas de las funciones de texto, números y fechas de Datos (cultura es-ES fijada, como en Windows en español)
Public Class DatosTests

    ''' <summary>
    ''' Every test method runs on a new instance, so setting es-ES here makes "," the decimal
    ''' separator for each test. The expected "12,5" and "1234,50" depend on it.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
    End Sub

    <Fact>
    Public Sub Texto_VCadPATextoYExpresiones()
        ' VCad returns the text before the separator and leaves the remainder in the variable it
        ' was given, so s changes from "uno;dos;tres" to "dos;tres".
        Dim s As String = "uno;dos;tres"
        Assert.Equal("uno", Datos.VCad(s, ";"))
        Assert.Equal("dos;tres", s)
        ' With no separator given, both spaces between the words are consumed: p ends as "dos",
        ' not " dos".
        Dim p As String = "uno  dos"
        Assert.Equal("uno", Datos.VCad(p))
        Assert.Equal("dos", p)
        ' VCadR takes from the right end: the last segment "c" is returned and "a/b" stays in r.
        Dim r As String = "a/b/c"
        Assert.Equal("c", Datos.VCadR(r, "/"))
        Assert.Equal("a/b", r)

        ' Punto decimal sea cual sea la cultura
        Assert.Equal("1.5", Datos.PA_Texto(1.5))
        Assert.Equal(2.25, Datos.PA_Numero("2.25"))

        ' 1=1 is true and 4=4 makes the OR true, so the whole expression holds. "A=B" compares two
        ' different letters and fails.
        Assert.True(Datos.ValidarExpresion("1=1 AND (2=3 OR 4=4)"))
        Assert.False(Datos.ValidarExpresion("A=B"))
        ' Accepted even though the pattern starts with an upper-case A and the text after the tags
        ' starts with a lower-case a.
        Assert.True(Datos.ValidarExpresion("<REG_EX>^A\d+</REG_EX>a12"))
        Assert.True(Datos.ValidarExpresion(""))
        ' El operador escrito al revés se acepta igual
        Assert.True(Datos.ValidarExpresion("2=>1"))
        ' Read as 2 <= 1, which is false, so the reversed form gives the same result as the usual
        ' operator.
        Assert.False(Datos.ValidarExpresion("2=<1"))
    End Sub

    <Fact>
    Public Sub Texto_PlantillasOperacionesYParrafos()
        ' Typed columns matter: the "::" format in the template applies to the Date column, and
        ' the Double is printed with the culture's separator.
        Dim dt As New DataTable("T")
        dt.Columns.Add("NOMBRE", GetType(String))
        dt.Columns.Add("IMPORTE", GetType(Double))
        dt.Columns.Add("FECHA", GetType(Date))
        dt.Rows.Add("Ana", 12.5, New Date(2020, 12, 25))
        Dim t As String = "Hola ##NOMBRE##, debe ##IMPORTE## desde ##FECHA::dd/MM/yyyy## y @C{NOMBRE}"
        ' The template is passed by reference and rewritten in place. Here 12.5 prints as "12,5"
        ' under es-ES and the date uses the format written after "::".
        Assert.True(Datos.ReemplazarCamposEntreTexto(t, dt.Rows(0)))
        Assert.Equal("Hola Ana, debe 12,5 desde 25/12/2020 y Ana", t)

        ' Under es-ES, "1234,5" is read with a comma decimal and formatted "0.00" as "1234,50".
        Assert.Equal("[a:b] [1234,50]", Datos.ReemplazarOperaciones("[@[Trim:  a::b ]] [@[Eval:1234,5:0.00]]"))

        Dim lineas As Integer
        ' Width 10: "uno dos" is 7 characters, and adding " tres" would make 12, so "tres" starts
        ' a new line. "tres cuatro" (11) and "cuatro cinco" (12) also exceed 10, so there are 4
        ' lines.
        Dim parrafo As String = Datos.ConvertirTextoEnParrafo("uno dos tres cuatro cinco", 10, lineas)
        Assert.Equal(4, lineas)
        ' Lines are split on LF and trimmed, so padding or CR at line ends does not affect the
        ' comparison.
        Assert.Equal({"uno dos", "tres", "cuatro", "cinco"}, parrafo.Split(CChar(vbLf)).Select(Function(l) l.Trim).ToArray)
        ' Corte sin espacio y después un salto de línea: la letra pasada a la línea siguiente sale una vez
        parrafo = Datos.ConvertirTextoEnParrafo("abcdefgh" & vbLf & "xy", 5, lineas)
        ' "abcdefgh" has no space, so it is cut at width 5 into "abcde" and "fgh". The LF then
        ' puts "xy" on its own line.
        Assert.Equal({"abcde", "fgh", "xy"}, parrafo.Split(CChar(vbLf)).Select(Function(l) l.Trim).ToArray)
    End Sub

    <Fact>
    Public Sub Fecha_ValidaFormateaYCalcula()
        Assert.Equal("25/12/2020", Datos.Fecha.ValidarFecha("25-12-2020"))
        Assert.Equal("05/03/2020", Datos.Fecha.ValidarFecha("5 de marzo de 2020"))
        Dim f As New Date(2020, 12, 25)
        ' 2020 is a leap year: January to November add up to 335 days, and 335 + 25 = 360.
        Assert.Equal(360, Datos.Fecha.DiaJuliano(f))
        Assert.Equal(52, Datos.Fecha.Semana(f))
        ' December falls in quarter 4. Friday is letter "V" and number 5, which counts Monday as
        ' 1.
        Assert.Equal(4, Datos.Fecha.Trimestre(f))
        Assert.Equal("V", Datos.Fecha.DiaSemanaLetra(f))
        Assert.Equal(5, Datos.Fecha.DiaSemanaNumero(f))
        ' The "Culture=es-ES" part of the format picks the language used for the month name.
        Assert.Equal("25 diciembre", Datos.Fecha.sFecha(f, "dd MMMM Culture=es-ES"))
        ' "SQL" gives the date as yyyyMMdd between single quotes.
        Assert.Equal("'20201225'", Datos.Fecha.sFecha(f, "SQL"))
        ' 1 to 25 December is 24 days, and 24 × 24 = 576 hours.
        Assert.Equal(24, Datos.Fecha.Diferencia_Dias(New Date(2020, 12, 1), f))
        Assert.Equal(576, Datos.Fecha.Diferencia_Horas(New Date(2020, 12, 1), f))
    End Sub

    <Fact>
    Public Sub CantidadEnLetra_EnEspanolInglesYFrances()
        Dim n As New Datos.__Numero_A_Texto
        Assert.Equal("Mil doscientos treinta y cuatro coma cincuenta y seis", n.CantidadEnLetra(1234.56, Datos.__Numero_A_Texto.Idiomas.Espanol, 2))
        Assert.Equal("One thousand two hundred and thirty-four point fifty-six", n.CantidadEnLetra(1234.56, Datos.__Numero_A_Texto.Idiomas.Ingles, 2))
        Assert.Equal("Vingt et un", n.CantidadEnLetra(21, Datos.__Numero_A_Texto.Idiomas.Frances))
        Assert.Equal("Douze", n.CantidadEnLetra(12, Datos.__Numero_A_Texto.Idiomas.Frances))
        Assert.Equal("Un millón", n.CantidadEnLetra(1000000, Datos.__Numero_A_Texto.Idiomas.Espanol))
    End Sub

    <Fact>
    Public Sub CodigosBarras_DigitosDeControlEan()
        ' Digits are weighted 1,3,1,3... from the left: 4+0+3+1+3+9 = 20, plus 3×(0+6+8+3+3+3) =
        ' 69, total 89, so the check digit is 10 − 9 = 1.
        Assert.Equal("1", Datos.__CodigosBarras.__DigitoEan("400638133393"))
        ' Seven digits weighted 3,1,3...: 27+6+9+8+15+0+21 = 86, so the check digit is 10 − 6 = 4.
        Assert.Equal("4", Datos.__CodigosBarras.__DigitoEan("9638507", 7))
        Assert.Equal(":JGDI*fahe+", Datos.__CodigosBarras.__Ean8_T("9638507"))
        ' Five digits are too few for EAN-8, and the result is an empty string.
        Assert.Equal("", Datos.__CodigosBarras.__Ean8_T("12345"))
        Assert.EndsWith("b+", Datos.__CodigosBarras.__Ean13_T("400638133393"))
    End Sub

    <Fact>
    Public Sub TipoSql_DecimalConservaPrecisionYEscala()
        ' Precision 10 and scale 2 pass straight into the SQL type.
        Assert.Equal("decimal(10,2)", Datos.TipoSqlDadoDataType("System.Decimal", 0, 10, 2))
        ' Sin precisión conocida sigue siendo float, que no pierde los decimales
        Assert.Equal("float", Datos.TipoSqlDadoDataType("System.Decimal", 0, 0, 0))
    End Sub

    <Fact>
    Public Sub Tablas_ATextoADataTableYAArchivo()
        Dim dt As New DataTable("T")
        dt.Columns.Add("NOMBRE", GetType(String))
        dt.Columns.Add("IMPORTE", GetType(Double))
        dt.Rows.Add("Ana", 12.5)
        dt.Rows.Add("Luis", 3)
        Dim texto As String = Datos.A_Texto(dt, True)
        ' Tab between fields, CRLF between rows, header first. TrimEnd drops any final line break.
        Assert.Equal("NOMBRE" & vbTab & "IMPORTE" & vbCrLf & "Ana" & vbTab & "12,5" & vbCrLf & "Luis" & vbTab & "3", texto.TrimEnd)

        ' With True, the first line becomes the column names, so only the two data rows remain.
        Dim vuelta As DataTable = Datos.A_DataTable(texto, "X", True)
        Assert.Equal(2, vuelta.Rows.Count)
        Assert.Equal("NOMBRE", vuelta.Columns(0).ColumnName)
        Assert.Equal("Luis", vuelta.Rows(1)(0).ToString)

        ' The GUID in the name keeps runs from reusing another run's file.
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "evrolin_tabla_" & Guid.NewGuid.ToString("N") & ".txt")
        Assert.True(Datos.A_Archivo(dt, archivo, True))
        Assert.Equal(texto.TrimEnd, IO.File.ReadAllText(archivo).TrimEnd)
    End Sub

End Class
