' Shows a DevExpress AlertControl pop-up over a given form. The constructor creates and sets up
' the control (click handler, screen corner, auto-close delay and pin state) and stores the form,
' title, text, hot text and image. Mostrar then calls the Show overload that matches which of the
' hot text and image were supplied. The shared __Mostrar builds an instance and shows it in a
' single call.
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Alerter
Public Class __Alerta
    Implements IDisposable

    ''' <summary>
    ''' Created in the constructor and exposed through ControlAlerta, so callers can change its
    ''' settings before calling Mostrar.
    ''' </summary>
    Private _controlAlerta As AlertControl
    Private _imagen As Image
    Private _formulario As System.Windows.Forms.Form
    Private _titulo As String
    Private _texto As String
    Private _hotText As String

    Public ReadOnly Property ControlAlerta As AlertControl
        Get
            Return _controlAlerta
        End Get
    End Property

    Public Function Mostrar() As Boolean
        ' Nothing also compares equal to "" in Visual Basic, so a missing hot text picks the plain
        ' overloads; for example, no hot text but an image gives Show(form, title, text, image).
        If _hotText = "" Then
            If _imagen Is Nothing Then
                _controlAlerta.Show(_formulario, _titulo, _texto)
            Else
                _controlAlerta.Show(_formulario, _titulo, _texto, _imagen)
            End If
        Else
            If _imagen Is Nothing Then
                _controlAlerta.Show(_formulario, _titulo, _texto, _hotText)
            Else
                _controlAlerta.Show(_formulario, _titulo, _texto, _hotText, _imagen)
            End If
        End If
        ' Returns True on every path; errors from Show surface only as exceptions.
        Return True
    End Function

    Public Shared Function __Mostrar(formulario As System.Windows.Forms.Form, titulo As String, texto As String, Optional hotText As String = "",
                                     Optional imagen As Image = Nothing, Optional sub_Click As AlertClickEventHandler = Nothing,
                                     Optional miliSegundos As Integer = 7000, Optional posicion As AlertFormLocation = AlertFormLocation.BottomRight,
                                     Optional pinned As Boolean = False) As Boolean
        ' The alert is shown before the Using block ends, so the instance is disposed right after
        ' the call.
        Using oVentanaAlerta As New __Alerta(formulario, titulo, texto, hotText, imagen, sub_Click, miliSegundos, posicion, pinned)
            Return oVentanaAlerta.Mostrar
        End Using
    End Function

    Public Sub New(formulario_ As System.Windows.Forms.Form, titulo_ As String, texto_ As String, Optional hotText_ As String = "",
                   Optional imagen_ As Image = Nothing, Optional sub_Click As AlertClickEventHandler = Nothing,
                   Optional miliSegundos As Integer = 7000, Optional posicion As AlertFormLocation = AlertFormLocation.BottomRight,
                   Optional pinned As Boolean = False)

        _controlAlerta = New AlertControl

        If Not sub_Click Is Nothing Then
            AddHandler _controlAlerta.AlertClick, sub_Click
        End If

        _controlAlerta.FormLocation = posicion
        ' The delay is in milliseconds; the default of 7000 closes the alert after seven seconds.
        _controlAlerta.AutoFormDelay = miliSegundos

        _formulario = formulario_
        _titulo = titulo_
        _texto = texto_
        _hotText = hotText_
        _imagen = imagen_

        If pinned Then
            ' Starts the alert with its pin button pressed.
            _controlAlerta.Buttons.PinButton.SetDown(True)
        End If

    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Para detectar llamadas redundantes

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag makes repeated Dispose calls harmless; no other state is released here.
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.disposedValue = True
        End If
    End Sub

    ' Visual Basic agrega este código para implementar de forma correcta el modelo desechable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Ponga el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
