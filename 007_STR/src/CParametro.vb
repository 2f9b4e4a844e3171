Imports EVROLIN
Imports TallaVik

''' <summary>
''' A named parameter whose value is the evaluated Expresion, possibly referring to other parameters
''' as [Name].
''' </summary>
Public Class CParametro
    Public Property Parametro As String
    Private _Expresion As String
    Public Property Expresion As String
        Get
            Return _Expresion
        End Get
        Set(value As String)
            ' Cambia el separador decimal dependiendo del usuario
            If Sistema.SeparadorDecimal <> "." Then value = value.Replace(Sistema.SeparadorDecimal, ".")

            _Expresion = value
        End Set
    End Property

    ''' <summary>
    ''' Devuelve el valor de la expresión reemplazando los parámetros por sus respectivos valores
    ''' </summary>
    ''' <param name="Expresion">Expresión</param>
    ''' <param name="ListaParametros">Lista de parámetros</param>
    Public Shared Function Evalua(ByVal Expresion As String, ByVal ListaParametros As List(Of CParametro), Optional ByVal Iteracion As Integer = 0) As Double

        ' A Nothing expression evaluates to 0.
        If Expresion Is Nothing Then Return 0

        Dim NuevaExpresion As String = CParametro.ReemplazarParametros(Expresion, ListaParametros, Iteracion)
        Return PA_Numero(NuevaExpresion)
    End Function

    ''' <summary>
    ''' Reemplaza los parámetros por sus respectivos valores
    ''' </summary>
    ''' <param name="Expresion">Expresión</param>
    ''' <param name="ListaParametros">Lista de parámetros</param>
    Public Shared Function ReemplazarParametros(ByVal Expresion As String, ByVal ListaParametros As List(Of CParametro), Optional ByRef Iteracion As Integer = 0) As String

        ' Without a list there is nothing to replace, so the expression is returned as it is.
        If ListaParametros Is Nothing Then Return Expresion
        ' Página con ejemplos de expresiones regulares
        ' http://www.regular-expressions.info/examples.html
        While True
            ' The count is passed down to nested evaluations and grows at each level. A circular
            ' definition, such as A using [B] while B uses [A], therefore throws once it passes
            ' 1000. A bracketed name not found in the list leaves the text unchanged, so the loop
            ' also runs to the limit and throws.
            Iteracion += 1
            If Iteracion > 1000 Then Throw New Exception($"Error reemplazando parámetros en la expresión: {Expresion}" &
                                                 vbCrLf &
                                                 "Se han alcanzado 1000 iteraciones" & vbCrLf &
                                                 "Defina correctamente los parámetros")

            Dim ContenidoEntreCorchetes As String

            'Busco una ocurrencia de "[" en el texto y salgo en cuanto no se encuentre
            Dim indice As Integer = InStr(Expresion, "[")
            If indice < 0 Then Exit While

            'Dimensiona el texto al encontrar "[" dejando el string desde el [ hacia la derecha
            ContenidoEntreCorchetes = Expresion.STR_TextoEntreTexto("[", "]")

            If ContenidoEntreCorchetes = "" Then Exit While

            'Busco el parámetro dentro de la lista
            Dim Param As String = ContenidoEntreCorchetes.ToUpper
            ' Names match case-insensitively, and for duplicate names the first one wins.
            For i = 0 To ListaParametros.Count - 1
                If Param = ListaParametros(i).Parametro.ToUpper Then
                    Dim ValorReemplazo = ListaParametros(i).Valor(ListaParametros, Iteracion)
                    ' Every occurrence of the same bracketed name is replaced in one pass.
                    Expresion = Expresion.Replace($"[{ContenidoEntreCorchetes}]", Convert.ToString(ValorReemplazo, System.Globalization.CultureInfo.InvariantCulture))
                    Exit For
                End If
            Next

        End While

        Return Expresion
    End Function

    ''' <summary>
    ''' Devuelve el valor de la expresión reemplazando los parámetros por sus respectivos valores
    ''' </summary>
    ''' <param name="ListaParametros">Lista de parámetros</param>
    ''' <param name="Iteracion">Control de iteraciones</param>
    Public ReadOnly Property Valor(ByVal ListaParametros As List(Of CParametro), Optional ByVal Iteracion As Integer = 0) As Double
        Get
            ' The value is recomputed on every read; nothing is cached.
            Return CParametro.Evalua(Expresion, ListaParametros, Iteracion)
        End Get
    End Property
End Class
