Option Compare Text
Imports System.Globalization

Partial Public Class Sistema
    Public Class Idioma

        ''' <summary>Devuelve el idioma en formato xx-YY  (S_ES, CA_ES, CA_FR, EN-US, EN_GB)</summary>
        Public Shared ReadOnly Property CurrentUICulture As String
            Get
                Return System.Globalization.CultureInfo.CurrentUICulture.ToString
            End Get
        End Property

        Public Shared ReadOnly Property EsIngles As Boolean
            Get
                If hv = "en" Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public Shared ReadOnly Property EsEspanol As Boolean
            Get
                If hv = "es" Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>Dado un nombre de idioma de Windows comprueba si el idioma actual
        ''' empieza por él. Devuelve True si coincide o False si no coincide.</summary>
        ''' <param name="idioma_">Nombre del idioma a:es, en, en-US, ... y por el principio 
        ''' Obtener lista completa en formato xx-YY  (S_ES, CA_ES, CA_FR, EN-US, EN_GB)</param>
        Public Shared Function EsIdioma(idioma_ As String) As Boolean
            If System.Globalization.CultureInfo.CurrentUICulture.ToString Like idioma_ & "*" Then Return True
            Return False
        End Function

        ''' <summary>Devuelve las dos primeras letras del idioma actual en minúsculas</summary>
        Public Shared ReadOnly Property hv As String
            Get
                Dim idiomaActual As String = CurrentUICulture
                Return Datos.VCad(idiomaActual, "-").ToLower
            End Get
        End Property


    End Class
End Class
