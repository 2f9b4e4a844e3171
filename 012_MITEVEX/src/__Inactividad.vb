Imports System.Runtime.InteropServices

Public Class __Inactividad

	<StructLayout(LayoutKind.Sequential)>
	Public Structure LASTINPUTINFO
		Dim cbSize As Integer
		Dim dwTime As Integer
	End Structure

	<DllImport("User32.dll")>
	Private Shared Function GetLastInputInfo(ByRef lii As LASTINPUTINFO) As Boolean
	End Function

	Private _input As New LASTINPUTINFO
	Private _timer1 As Timer
	Private _inactividadEvento_ms As Integer

	Public Event InactividadAlcanzada()


	Public Sub New(inactividadEvento_ms_ As Integer, Optional intervaloComprobacion_ms As Integer = 1000)
		_inactividadEvento_ms = inactividadEvento_ms_

		' GetLastInputInfo requires cbSize to hold the structure size before the call.
		_input.cbSize = Marshal.SizeOf(_input)

		_timer1 = New Timer

		AddHandler _timer1.Tick, AddressOf TimerOnTick
		_timer1.Interval = intervaloComprobacion_ms
		_timer1.Start()
	End Sub


	Private Sub TimerOnTick(sender As Object, e As EventArgs)
		Try
			GetLastInputInfo(_input)
		Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException
			' Without user32 (Mono) the last input is the last key or mouse message this program
			' received, recorded by a message filter.
			If _filtro Is Nothing Then
				_filtro = New FiltroEntrada
				Application.AddMessageFilter(_filtro)
			End If
			_input.dwTime = _filtro.UltimaEntrada
		End Try

		Dim ticks As Integer = Environment.TickCount
		' Both values are milliseconds since system start, e.g. 125000 - 120000 = 5000 ms idle.
		Dim inactividadMs As Integer = ticks - _input.dwTime

		If inactividadMs < _inactividadEvento_ms Then 'No se ha alcanzado el tiempo de inactividad
			Return
		End If

		If _lastConsumedTime = _input.dwTime Then 'Si ha alcanzado el tiempo de inactividad antes, se comprueba si la actividad (mouse, teclado, etc) ya se ha reanudado desde que la inactividad ya ha sido capturada
			Return
		End If

		' Saved before raising, so ticks inside the handler (a modal dialog keeps the timer
		' running) and further ticks in the same idle period return early until new input changes
		' dwTime.
		_lastConsumedTime = _input.dwTime
		RaiseEvent InactividadAlcanzada()

	End Sub

	Dim _lastConsumedTime As Integer

	Private _filtro As FiltroEntrada

	Private Class FiltroEntrada
		Implements IMessageFilter
		Public UltimaEntrada As Integer = Environment.TickCount
		Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
			Select Case m.Msg
				Case &H100 To &H109, &H200 To &H20E 'WM_KEY*, WM_MOUSE*
					UltimaEntrada = Environment.TickCount
			End Select
			Return False
		End Function
	End Class

End Class
