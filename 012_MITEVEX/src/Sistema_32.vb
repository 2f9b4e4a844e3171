Imports System.Runtime.InteropServices

Partial Public Class Sistema
    ''' <summary>
    ''' This class uses the 32-bit layouts, where pointers are held as Integer.
    ''' </summary>
    Public Class __TerminalServer32
        Private Structure WTS_PROCESS_INFO
            Dim SessionID As Integer
            Dim ProcessID As Integer
            Dim pProcessName As Integer
            Dim UserSid As Integer
        End Structure
        Dim arrWTSSessions() As __TerminalServer.WTS_SESSION_INFO

        Private Declare Auto Function WTSEnumerateProcesses Lib "wtsapi32.dll" (ByVal hServer As Integer, ByVal Reserved As Integer, ByVal Version As Integer, ByRef ppProcessInfo As IntPtr, ByRef pCount As Integer) As Int32

        Private Declare Function WTSEnumerateSessions Lib "wtsapi32.dll" Alias "WTSEnumerateSessionsA" (ByVal hServer As Int32, ByVal Reserved As Int32, ByVal Version As Int32, ByRef ppSessionInfo As Int32, ByRef pCount As Int32) As Int32


        Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByVal Destination As Object, ByVal Source As Object, ByVal length As Long)

        ''' <summary>
        ''' Devuelve el numero a partir de un proceso dado sin tener en cuenta diferentes sesiones o sesion actual
        ''' </summary>
        ''' <param name="proceso">solo el nombre del proceso. Ejm GoogleDesktop.exe. No incluir ninguna ruta</param>
        ''' <returns></returns>
        Public Shared Function __NumeroProcesos(ByVal proceso As String, Optional ByVal excluirSesionActual As Boolean = True, Optional ByVal ContarSoloUnoPorSesion As Boolean = True) As Integer
            ' Passing -1 as the excluded session turns the exclusion off. Counting one per session
            ' turns sessions 4, 4 and 7 into 2.
            Dim idSesionAux As Integer = -1
            If excluirSesionActual Then
                idSesionAux = Sistema.__TerminalServer.__IdSesion()
            End If
            Dim listaProcesos As List(Of __TerminalServer.Procesos) = __TerminalServer32.ListaProcesos(proceso, , idSesionAux)
            If listaProcesos Is Nothing Then
                Return 0
            Else
                If ContarSoloUnoPorSesion Then
                    Do
                        Dim sinCambios As Boolean = True
                        For n As Integer = 0 To listaProcesos.Count - 2
                            For m As Integer = n + 1 To listaProcesos.Count - 1
                                If listaProcesos(n).IdSesion = listaProcesos(m).IdSesion Then
                                    sinCambios = False
                                    listaProcesos.Remove(listaProcesos(m))
                                    Exit For
                                End If
                            Next
                            If sinCambios = False Then
                                Exit For
                            End If
                        Next
                        If sinCambios Then
                            Exit Do
                        End If
                    Loop
                    Return listaProcesos.Count
                Else
                    Return listaProcesos.Count
                End If
            End If
        End Function

        ''' <summary>
        ''' Devuelve la listas de procesos actualmente en ejecución, se puede filtrar por IDSesion
        ''' </summary>
        ''' <param name="proceso"></param>
        ''' <param name="IdSesionIncluir"></param>
        ''' <param name="IdSesionExcluir"></param>
        ''' <returns></returns>
        Public Shared Function ListaProcesos(Optional ByVal proceso As String = "", Optional ByVal IdSesionIncluir As Integer = -1, Optional ByVal IdSesionExcluir As Integer = -1) As List(Of __TerminalServer.Procesos)
            ' The include filter runs first and the exclude filter wins over it. Process names are
            ' compared in full, ignoring case, without paths, so "notepad.exe" matches
            ' "NOTEPAD.EXE".
            Try
                Dim TempArrPtr As IntPtr
                Dim Count As Integer
                Dim StepRef As Long
                Dim WTSPinfo As New WTS_PROCESS_INFO
                Dim retorno As Integer
                'enumerating processes
                retorno = WTSEnumerateProcesses(__TerminalServer.WTS_CURRENT_SERVER_HANDLE, Reserved:=CInt(0), Version:=CInt(1), ppProcessInfo:=TempArrPtr, pCount:=Count)
                'check the result, should be nonzero
                'sometimes the call is successfull, but the count is 0 (don't know why)

                If Count > 0 Then

                    Dim lista As New List(Of __TerminalServer.Procesos)

                    'put the pointer to a starting var
                    StepRef = TempArrPtr.ToInt32
                    ' The counter starts at -1, so 0 or more means at least one process matched.
                    ' With no match, Nothing is returned, which __NumeroProcesos counts as 0.
                    Dim numProcesosValidos As Integer = -1
                    'loop through the instance
                    For i As Integer = 0 To Count - 1
                        'the difference between an WTS_PROCESS_INFO and a pointer to one is the SizeOf
                        'so we can use this to create an array of the structure
                        WTSPinfo = CType(Marshal.PtrToStructure(New IntPtr(StepRef), WTSPinfo.GetType), WTS_PROCESS_INFO)
                        'reading the name
                        Dim sProcesso As String = Marshal.PtrToStringAuto(New IntPtr(WTSPinfo.pProcessName))
                        Dim insertar As Boolean = False
                        If IdSesionIncluir >= 0 Then
                            If IdSesionIncluir = WTSPinfo.SessionID Then
                                insertar = True
                            End If
                        Else
                            insertar = True
                        End If

                        If IdSesionExcluir >= 0 Then
                            If IdSesionExcluir = WTSPinfo.SessionID Then
                                insertar = False
                            End If
                        End If

                        If insertar Then
                            If proceso <> "" Then
                                If sProcesso = "" Then
                                    insertar = False
                                Else
                                    If proceso.ToUpper = sProcesso.ToUpper Then

                                    Else
                                        insertar = False
                                    End If
                                End If
                            End If
                        End If

                        If insertar Then
                            numProcesosValidos += 1
                            Dim datos As __TerminalServer.Procesos
                            datos.NombreProceso = sProcesso
                            datos.IdProceso = WTSPinfo.ProcessID
                            datos.IdSesion = WTSPinfo.SessionID
                            ' This stores the SID in its string form, read before the array is freed.
                            datos.sIdUsuario = __TerminalServer.TextoSid(WTSPinfo.UserSid)
                            lista.Add(datos)
                        End If
                        'increasing the step var with the size of a single struct, to enable the loop step by step
                        StepRef = StepRef + Len(WTSPinfo)
                    Next
                    'freeing the memory.. yeah really important ;-)
                    __TerminalServer.WTSFreeMemory(TempArrPtr)
                    If numProcesosValidos >= 0 Then
                        Return lista
                    Else
                        Return Nothing
                    End If
                Else
                    ' The buffer is freed even when the count is 0.
                    __TerminalServer.WTSFreeMemory(TempArrPtr)
                    Return Nothing
                End If
            Catch ex As Exception
                Throw
            End Try

        End Function

        ''' <summary>
        ''' The result is Nothing when no session is reported. Each entry is read at the current
        ''' pointer, and the pointer is then advanced by Len(wts_csi).
        ''' </summary>
        Public Shared Function ListaSesiones() As List(Of __TerminalServer.Sesiones)
            Dim TempArrPtr As Int32
            Dim EnumReturn As Int32
            Dim Count As Int32
            Dim StepRef As Int32
            Dim wts_csi As New __TerminalServer.WTS_SESSION_INFO
            Dim lista As New List(Of __TerminalServer.Sesiones)
            Dim retorno As Boolean = False
            'enumerating sessions
            EnumReturn = WTSEnumerateSessions(__TerminalServer.WTS_CURRENT_SERVER_HANDLE, Reserved:=0, Version:=1, ppSessionInfo:=TempArrPtr, pCount:=Count)
            If Count > 0 Then
                'put the pointer to a starting var
                StepRef = TempArrPtr
                'loop through the instance
                For i As Integer = 0 To Count - 1
                    'the difference between an WTS_SESSION_INFO and a pointer to one is the SizeOf
                    'so we can use this to create an array of the structure
                    wts_csi = CType(Marshal.PtrToStructure(New IntPtr(StepRef), wts_csi.GetType), __TerminalServer.WTS_SESSION_INFO)
                    'reading the name
                    Dim NombreEstacion As String = wts_csi.pWinStationName
                    Dim ses As New __TerminalServer.Sesiones
                    ses.IdSesion = wts_csi.SessionID
                    ses.Estado = wts_csi.state
                    ses.NombreEstacion = NombreEstacion
                    lista.Add(ses)
                    retorno = True
                    'increasing the step var with the size of a single struct, to enable the loop step by step
                    StepRef = StepRef + Len(wts_csi)
                Next
                'freeing the memory.. yeah really important ;-)
                __TerminalServer.WTSFreeMemory(TempArrPtr)
                If retorno Then
                    Return lista
                Else
                    Return Nothing
                End If
            Else
                __TerminalServer.WTSFreeMemory(TempArrPtr)
                Return Nothing
            End If

        End Function
    End Class
End Class
