Option Compare Text
Imports TallaVik

Partial Public Class Sistema
    ''' <summary>Funciones de escaner.<para />
    ''' Se graban valores en un archivo propio de la aplicación.</summary>
    Public Class Escaner
        ''' <summary>Devuelve el archivo de configuración del escáner.
        ''' </summary>
        ''' <returns></returns>
        Shared Function __ArchivoSetupEscaner() As String
            Return IO.Path.Combine(Carpeta.datosUsuarioRaiz, "StrScannerSetup.txt")
        End Function

        Shared Function __CambiarRutaCarpetaEscaner(mostrarEscaner As Boolean,
                                                    nuevaRuta As String,
                                                    incluirSubdirectorios As Boolean,
                                                    accionProcesados As String,
                                                    rutaProcesados As String,
                                                    desactivarTrasRecibir As Boolean) As Boolean
            Dim archivoSetup As String = __ArchivoSetupEscaner()
            If IO.File.Exists(archivoSetup) Then IO.File.Delete(archivoSetup)
            If accionProcesados = "Mover" Then accionProcesados = "MOVE"
            Dim texto As String = "SHOW_SCANNER=" & Math.Abs(CInt(mostrarEscaner)).ToString & vbCrLf &
                                  "SCANNER_PATH=" & nuevaRuta & vbCrLf &
                                  "SCANNER_INCLUDE_SUBDIRECTORIES=" & Math.Abs(CInt(incluirSubdirectorios)).ToString & vbCrLf &
                                  "SCANNER_ACTION=" & accionProcesados & vbCrLf &
                                  "SCANNER_END_PATH=" & rutaProcesados & vbCrLf &
                                  "SCANNER_AUTO_OFF=" & Math.Abs(CInt(desactivarTrasRecibir)).ToString & vbCrLf
            Return Archivo.GrabarTexto(archivoSetup, texto)
        End Function

        ''' <summary>Comprueba si está activo el escaner en la configuración
        ''' de la aplicación.
        ''' </summary>
        ''' <param name="rutaCarpetaEscaner"></param>
        ''' <param name="incluirSubdirectorios">Si el escaner cogerá los pdfs de las subcarpetas</param>
        ''' <param name="accionProcesados">Borrar o Mover los pdfs ya cogidos.</param>
        ''' <param name="rutaProcesados">Ruta donde se moverán los procesados.</param>
        ''' <param name="desactivarTrasRecibir">Si el escaner se desactivará tras procesar 
        ''' la carpeta que nos indica. (Útil para equipos temporales).</param>
        ''' <returns></returns>
        Shared Function __HayEscaner(Optional ByRef rutaCarpetaEscaner As String = "",
                                     Optional ByRef incluirSubdirectorios As Boolean = True,
                                     Optional ByRef accionProcesados As String = "",
                                     Optional ByRef rutaProcesados As String = "",
                                     Optional ByRef desactivarTrasRecibir As Boolean = False) As Boolean
            Dim archivoSetup As String = __ArchivoSetupEscaner()
            If IO.File.Exists(archivoSetup) Then
                Dim texto As String = Archivo.LeerTodo(archivoSetup)
                rutaCarpetaEscaner = STR_ValorParametroTag(texto, "SCANNER_PATH")
                Dim inclS As String = STR_ValorParametroTag(texto, "SCANNER_INCLUDE_SUBDIRECTORIES")
                If String.IsNullOrWhiteSpace(inclS) Then
                    incluirSubdirectorios = True
                Else
                    incluirSubdirectorios = A_Boolean(inclS)
                End If
                accionProcesados = STR_ValorParametroTag(texto, "SCANNER_ACTION")
                Select Case accionProcesados.ToUpper
                    Case "MOVER", "MOVE"
                        accionProcesados = "Mover"
                    Case Else
                        accionProcesados = "Borrar"
                End Select
                rutaProcesados = STR_ValorParametroTag(texto, "SCANNER_END_PATH")
                desactivarTrasRecibir = A_Boolean(STR_ValorParametroTag(texto, "SCANNER_AUTO_OFF"))
                Dim show As String = STR_ValorParametroTag(texto, "SHOW_SCANNER")
                If String.IsNullOrWhiteSpace(show) Then Return False
                Return A_Boolean(show)
            Else
                Return False
            End If
        End Function

    End Class
End Class
