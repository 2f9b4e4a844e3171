' Offers shared helpers over a section collection. One draws a chosen section by handing it to the
' section's own drawing method. The others warn when length units are not metres, but they still
' return True, so a caller cannot tell from the result that a warning was shown.
Imports EVROLIN
Imports MITEVEX
Friend Class ModSecciones


    Public Shared Function DibujarSeccion(ByVal SD As Graphics, ByRef ColSecciones As JaldaFen.ColSecciones,
                                   ByVal Elemento As Integer, ByRef Device As Integer, ByRef Vista As Dibujo.__Vista,
                                   ByVal TipoElemento As BelreMex.EHE08.TipoElemento,
                                   ByVal BorrarAntes As Boolean) As Boolean

        Dim Seccion As JaldaFen.ClSeccion

        Try
            ' Sections are numbered from 1, so Elemento must be in 1..Count. With 3 sections, 0 or
            ' 4 returns False and nothing is drawn.
            If Elemento <= ColSecciones.Count And Elemento > 0 Then
                Seccion = ColSecciones(Elemento)
                Return Seccion.DibujarSeccion(SD, Device, Vista, TipoElemento, BorrarAntes, 0)
            Else
                Return False
            End If
        Catch Excep As Exception
            Util.MostrarError(Excep, "")
        End Try

    End Function


    ''' <summary>
    ''' Avisa si las unidades de la sección no están en metros
    ''' </summary>
    Public Shared Function ComprobarUnidades(ByRef Seccion As JaldaFen.ClSeccion) As Boolean
        Try
            ' Case and surrounding spaces are ignored, so " m " passes, and an empty unit counts
            ' as metres.
            Select Case Trim(UCase(Seccion.UdLon))
                Case "M", ""
                Case Else
                    MsgBox("Pase las unidades de la sección a metros.")
            End Select
            Return True
        Catch Excep As Exception
            MsgBox(Excep.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Avisa si las unidades de alguna sección no están en metros
    ''' </summary>
    Public Shared Function ComprobarUnidades(ByRef ColSecc As JaldaFen.ColSecciones) As Boolean

        Try
            For i = 1 To ColSecc.Count
                Select Case Trim(UCase(ColSecc(i).UdLon))
                    Case "M", ""
                    Case Else
                        MsgBox("Pase las unidades de la sección a metros.")
                        ' Stops at the first section in other units, so the warning appears only
                        ' once.
                        Exit For
                End Select
            Next
            Return True
        Catch Excep As Exception
            MsgBox(Excep.ToString)
        End Try


    End Function

End Class
