Imports System.Runtime.InteropServices

Partial Public Class Sistema
    ''' <summary>
    ''' In the 64-bit layout the pointer fields are Long: 4 + 4 + 8 + 8 = 24 bytes, with the first
    ''' Long already aligned at offset 8.
    ''' </summary>
    Public Class __TerminalServer64
        Private Structure WTS_PROCESS_INFO
            Dim SessionID As Integer
            Dim ProcessID As Integer
            Dim pProcessName As Long
            Dim UserSid As Long
        End Structure
        'WTS_SESSION_INFO
        'SessionId As DWord(32Bit) ' 4 Bytes
        'WinStaName As LPTSTR (64bit) ' 8 Bytes
        'ConnectState As DWord(32Bit) ' 4 Bytes

        'WTS_PROCESS_INFO
        'SessionId As DWord(32Bit) ' 4 Bytes
        'ProcessId As DWord(32Bit) ' 4 Bytes
        'ProcessName As LPTSTR (64bit) ' 8 Bytes
        'SID as puntero (64Bit)

        Private Declare Auto Function WTSEnumerateProcesses Lib "wtsapi32.dll" (ByVal hServer As Integer,
                                                                        ByVal Reserved As Long,
                                                                        ByVal Version As Long,
                                                                        ByRef ppProcessInfo As IntPtr,
                                                                        ByRef pCount As Long) As Long

        Private Declare Auto Function WTSEnumerateSessions Lib "wtsapi32.dll" Alias "WTSEnumerateSessionsA" (
                                                                        ByVal hServer As Integer,
                                                                        ByVal reserved As Long,
                                                                        ByVal version As Long,
                                                                        ByRef ppSessionInfo As IntPtr,
                                                                        ByRef pCount As Long) As Long


        ''' <summary>
        ''' Counts running processes whose name matches proceso, case-insensitively. By default it
        ''' leaves out the caller's session and counts at most one process per session. For example,
        ''' matches in sessions 2, 2 and 3 give 2, or 3 when ContarSoloUnoPorSesion is False.
        ''' </summary>
        Public Shared Function __NumeroProcesos(ByVal proceso As String, Optional ByVal ExcluirSesionActual As Boolean = True, Optional ByVal ContarSoloUnoPorSesion As Boolean = True) As Integer
            ' -1 means no session is excluded, because ListaProcesos ignores negative session ids.
            Dim idSesionAux As Integer = -1
            If ExcluirSesionActual Then
                idSesionAux = Sistema.__TerminalServer.__IdSesion()
            End If
            ' The inclusion argument is skipped, so any session can match except the one being
            ' excluded.
            Dim listaProcesos As List(Of __TerminalServer.Procesos) = __TerminalServer64.ListaProcesos(proceso, , idSesionAux)
            ' Nothing covers three cases: an empty enumeration, no matching process and a caught
            ' error. All of them count as zero.
            If listaProcesos Is Nothing Then
                Return 0
            Else
                If ContarSoloUnoPorSesion Then
                    ' Each pass removes at most one later entry that shares a session with an
                    ' earlier one, then restarts the scan, because the removal shifts the indices.
                    ' Trace with sessions [2,2,3]: the first pass drops the second 2, the next
                    ' pass finds no pair, and the loop ends with a count of 2.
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
                            ' Leaves the outer loop too, so the next scan runs over the shortened
                            ' list.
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
        ''' Enumerates every process on the current server and copies the matching ones into a
        ''' managed list. A negative IdSesionIncluir or IdSesionExcluir disables that filter, and an
        ''' empty Proceso disables the name filter. Returns Nothing when no entry passes the
        ''' filters.
        ''' </summary>
        Public Shared Function ListaProcesos(Optional ByVal Proceso As String = "", Optional ByVal IdSesionIncluir As Long = -1, Optional ByVal IdSesionExcluir As Long = -1) As List(Of __TerminalServer.Procesos)
            Try

                Dim TempArrPtr As IntPtr = IntPtr.Zero
                Dim StepRef As Long = 0
                Dim WTSPinfo As New WTS_PROCESS_INFO
                Dim RetVal As Long = 0

                ' StepRef receives the number of entries here, not a byte offset.
                RetVal = WTSEnumerateProcesses(__TerminalServer.WTS_CURRENT_SERVER_HANDLE, CType(0, Long), CType(1, Long), TempArrPtr, StepRef)

                ' With a zero count the buffer is still handed to WTSFreeMemory before Nothing is
                ' returned.
                If StepRef > 0 Then
                    Dim lista As New List(Of __TerminalServer.Procesos)
                    ' A separate pointer walks the array so that TempArrPtr still holds the start
                    ' address that WTSFreeMemory needs.
                    Dim TempArrPtr2 As IntPtr = TempArrPtr

                    ' Starts at -1, so it reaches 0 or more only after a match; two matches leave
                    ' it at 1.
                    Dim numProcesosValidos As Long = -1
                    For i As Long = 0 To StepRef - 1
                        ' Copies the current native entry into WTSPinfo; the array itself stays in
                        ' unmanaged memory.
                        WTSPinfo = CType(Marshal.PtrToStructure(TempArrPtr2, WTSPinfo.GetType), WTS_PROCESS_INFO)

                        ' The name lives inside the buffer the service allocated, so it is copied
                        ' into a managed string now, before WTSFreeMemory releases it.
                        Dim nombreProceso As String = Marshal.PtrToStringAuto(New IntPtr(WTSPinfo.pProcessName))
                        Dim nombreUsuario As String = Marshal.PtrToStringAuto(New IntPtr(WTSPinfo.UserSid))

                        Dim insertar As Boolean = False
                        ' With IdSesionIncluir = 2, only entries from session 2 start out as
                        ' candidates.
                        If IdSesionIncluir >= 0 Then
                            If IdSesionIncluir = WTSPinfo.SessionID Then
                                insertar = True
                            End If
                        Else
                            insertar = True
                        End If

                        ' The exclusion runs after the inclusion, so it wins when both name the
                        ' same session.
                        If IdSesionExcluir >= 0 Then
                            If IdSesionExcluir = WTSPinfo.SessionID Then
                                insertar = False
                            End If
                        End If

                        If insertar Then
                            ' An empty Proceso keeps every name. Otherwise the names are compared
                            ' in upper case, so "notepad.exe" matches "NOTEPAD.EXE", and an entry
                            ' whose name comes back empty is dropped.
                            If Proceso <> "" Then
                                If nombreProceso = "" Then
                                    insertar = False
                                Else
                                    If Proceso.ToUpper = nombreProceso.ToUpper Then

                                    Else
                                        insertar = False
                                    End If
                                End If
                            End If
                        End If

                        If insertar Then
                            numProcesosValidos += 1
                            Dim datos As __TerminalServer.Procesos
                            datos.NombreProceso = nombreProceso
                            datos.IdProceso = WTSPinfo.ProcessID
                            datos.IdSesion = WTSPinfo.SessionID
                            ' This stores the SID in its string form, read before the array is freed.
                            datos.sIdUsuario = __TerminalServer.TextoSid(WTSPinfo.UserSid)
                            lista.Add(datos)
                        End If
                        ' Each entry is 24 bytes, so the third process starts 48 bytes after the
                        ' first.
                        TempArrPtr2 += Len(WTSPinfo)
                    Next

                    ' Runs only after every name and SID has been copied out, since the strings
                    ' point into this buffer.
                    __TerminalServer.WTSFreeMemory(TempArrPtr)
                    ' Nothing, not an empty list, signals that no process passed the filters.
                    If numProcesosValidos >= 0 Then
                        Return lista
                    Else
                        Return Nothing
                    End If
                Else
                    __TerminalServer.WTSFreeMemory(TempArrPtr)
                    Return Nothing
                End If
            Catch ex As Exception
                ' Unlike the 32-bit version, errors are shown in a modal message box before
                ' Nothing is returned.
                MsgBox(ex.ToString)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Enumerates the sessions on the current server. It copies each session's id, connection
        ''' state and station name into a list. Returns Nothing when the service reports no
        ''' sessions.
        ''' </summary>
        Public Shared Function ListaSesiones() As List(Of __TerminalServer.Sesiones)
            Dim TempArrPtr As IntPtr = IntPtr.Zero
            ' Receives the entry count from the call below; 0 means the list stays empty.
            Dim StepRef As Long
            Dim wts_csi As New __TerminalServer.WTS_SESSION_INFO
            Dim lista As New List(Of __TerminalServer.Sesiones)
            ' Becomes True on the first entry, so whenever StepRef is positive the filled list is
            ' returned.
            Dim retorno As Boolean = False
            ' As with processes, StepRef receives the number of sessions.
            Dim EnumReturn As Long = WTSEnumerateSessions(__TerminalServer.WTS_CURRENT_SERVER_HANDLE, CType(0, Long), CType(1, Long), TempArrPtr, StepRef)

            If StepRef > 0 Then
                Dim TempArrPtr2 As IntPtr
                TempArrPtr2 = TempArrPtr
                For i As Long = 0 To StepRef - 1
                    ' Copies one session entry out of the native buffer, and its fields are then
                    ' moved into a Sesiones value.
                    wts_csi = CType(Marshal.PtrToStructure(TempArrPtr2, wts_csi.GetType), __TerminalServer.WTS_SESSION_INFO)
                    Dim NombreEstacion As String = wts_csi.pWinStationName
                    Dim ses As New __TerminalServer.Sesiones
                    ses.IdSesion = wts_csi.SessionID
                    ses.Estado = wts_csi.state
                    ses.NombreEstacion = NombreEstacion
                    lista.Add(ses)
                    retorno = True
                    Dim nBytes As Integer = Len(wts_csi) * 2
                    TempArrPtr2 += nBytes
                Next

                ' The start address is freed, not the advanced copy.
                __TerminalServer.WTSFreeMemory(TempArrPtr)
                If retorno Then
                    Return lista
                Else
                    Return Nothing
                End If
            Else
                ' With no sessions the buffer is still freed, and the caller gets Nothing, not an
                ' empty list.
                __TerminalServer.WTSFreeMemory(TempArrPtr)
                Return Nothing
            End If
        End Function

    End Class

End Class
