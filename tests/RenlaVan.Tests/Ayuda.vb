Imports System.Globalization
Imports System.Threading

''' <summary>
''' Lo que comparten las pruebas: la cultura fija (el código cambia "." y "," según la cultura),
''' el material por defecto de RenlaVan (HA-25 con B 500 S, kN y m) y la espera de la cola de mensajes.
''' </summary>
Friend Module Ayuda

    Friend Sub FijarCultura()
        Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo("en-US")
    End Sub

    Friend Function MaterialHA() As BelreMex.CMaterial
        Return New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
    End Function

    ''' <summary>Atiende la cola de mensajes hasta que se cumple la condición (o pasan unos segundos).</summary>
    Friend Sub Esperar(Condicion As Func(Of Boolean), Optional Milisegundos As Integer = 5000)
        Dim Fin = Date.Now.AddMilliseconds(Milisegundos)
        Do Until Condicion() OrElse Date.Now > Fin
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Número de una etiqueta de resultados (con la cultura fijada).</summary>
    Friend Function Num(Texto As String) As Double
        Return Double.Parse(Texto.Split(" "c)(0), CultureInfo.GetCultureInfo("en-US"))
    End Function
End Module
