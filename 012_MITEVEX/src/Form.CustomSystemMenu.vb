' Adds one entry to a window's system menu through user32, and subclasses that window to react
' when the entry is chosen. The constructor attaches to the handle with AssignHandle and gets the
' system menu. It then appends an optional separator and the text item under the given Id. If
' appending fails, it detaches and throws. WndProc lets every message through first; when a
' WM_SYSCOMMAND carries this Id, it runs the configured action (print, preview, copy the window
' image, open a utility) or raises Click. Dispose detaches from the window but leaves the menu
' entry in place. Each instance handles one entry.
Imports System
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

Partial Class Form
    Public Class __CustomSystemMenu
        Inherits NativeWindow
        Implements IDisposable

#Region "Private Variables"
        ''' <summary>
        ''' Message a window gets when a system menu entry is chosen; WParam carries the entry's
        ''' command id.
        ''' </summary>
        Private Const WM_SYSCOMMAND As Integer = &H112

        ''' <summary>
        ''' With bRevert 0, GetSystemMenu returns the handle of the window's own modifiable copy of
        ''' the system menu.
        ''' </summary>
        Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As Integer, ByVal bRevert As Integer) As Integer

        Private Declare Function InsertMenu Lib "user32" Alias "InsertMenuA" (ByVal hMenu As Integer, ByVal nPosition As Integer, ByVal wFlags As Integer, ByVal wIDNewItem As Integer,
                                                            ByVal lpNewItem As String) As Boolean

        Private Declare Function AppendMenu Lib "user32.dll" Alias "AppendMenuA" (ByVal hMenu As Integer, ByVal uFlags As Integer, ByVal uIDNewItem As Integer,
            ByVal lpNewItem As String) As Integer

        Private Const MF_BYPOSITION As Int32 = &H400
        ''' <summary>
        ''' MF_SEPARATOR appends a divider line; MF_STRING appends a plain text entry.
        ''' </summary>
        Private Const MF_SEPARATOR As Int32 = &H800
        Private Const MF_STRING As Int32 = &H0

#Disable Warning IDE0044
        ''' <summary>
        ''' Command id passed to AppendMenu and compared with WParam; an Id of 0 or less is never
        ''' matched in WndProc.
        ''' </summary>
        Private _Id As Integer
        Private _accion As acciones
        Private _insertarSeparador As Boolean
#Enable Warning IDE0044

        ''' <summary>
        ''' Handle from GetSystemMenu; WndProc acts only while it is nonzero.
        ''' </summary>
        Private _hSystemMenu As Integer

        ''' <summary>
        ''' The window handle kept as an Integer so that Form.GetForm can find the form for the
        ''' print and capture actions.
        ''' </summary>
        Private _hParentHandle As Integer

        Private _textoMenu As String = String.Empty

        Private disposedValue As Boolean
#End Region

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' ReleaseHandle stops this object from receiving the window's messages, so the menu
            ' entry stays but no longer does anything.
            If Not Me.disposedValue Then
                If disposing Then
                    If Not Me.Handle.Equals(IntPtr.Zero) Then
                        ReleaseHandle()
                    End If
                End If
            End If

            ' Set even when disposing is False; any later call does nothing.
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub


        Public Event Click()

        Public Enum acciones
            lanzarEvento
            imprimirVentana
            vistaPreviaVentana
            capturarVentana
            abrirCalculadora
            abrirExplorador
            abrirBlocDeNotas
            abrirNavegador
        End Enum

        Public Sub New(ByVal intWinHandle As Integer, ByVal textoMenu As String, ByVal Id As Integer, Optional ByVal accion As acciones = acciones.lanzarEvento, Optional insertarSeparador As Boolean = False)

            ' This class assigns to an existing window
            MyBase.New()

            ' From here the window's messages pass through this object's WndProc.
            AssignHandle(New IntPtr(intWinHandle))

            _hParentHandle = intWinHandle

            _textoMenu = textoMenu

            _Id = Id

            _accion = accion
            _insertarSeparador = insertarSeparador

            _hSystemMenu = GetSystemMenu(_hParentHandle, 0)

            If CheckNewItem() = False Then
                ' Detaching before the throw keeps the window's messages from routing through an
                ' object the caller never receives.
                ReleaseHandle()
                Throw New System.Exception("Error creating System Menu Item: " & textoMenu)
            End If


        End Sub

        ''' <summary>
        ''' The separator goes in first so it sits above the new entry, and its result is not
        ''' checked. Success of the entry itself is taken as a return value of exactly 1.
        ''' </summary>
        Private Function AppendToSystemMenu(ByVal intHandle As Integer, ByVal strText As String) As Boolean
            If _insertarSeparador Then
                AppendMenu(intHandle, MF_SEPARATOR, 0, String.Empty)
            End If

            Dim val = AppendMenu(intHandle, MF_STRING, _Id, strText)
            If val = 1 Then
                Return True
            Else
                Return False
            End If

        End Function

        ''' <summary>
        ''' Any exception from the native call counts as failure, so the constructor reports it with
        ''' its own message.
        ''' </summary>
        Private Function CheckNewItem() As Boolean
            Try
                Return AppendToSystemMenu(_hSystemMenu, _textoMenu)
            Catch
                Return False
            End Try
        End Function


        Protected Overrides Sub WndProc(ByRef m As Message)

            ' The base call comes first, so the window's default handling of the message runs
            ' before the custom action.
            MyBase.WndProc(m)

            Try

                If m.Msg = WM_SYSCOMMAND Then
                    If _Id > 0 AndAlso m.WParam.ToInt32() = _Id Then
                        ' An Integer used as a condition is True when nonzero, so a missing system
                        ' menu (handle 0) skips every action.
                        If _hSystemMenu Then
                            ' Need to find us the actual handle
                            Select Case _accion
                                Case acciones.imprimirVentana
                                    Form.GetForm(_hParentHandle).Refresh()
                                    Form.Imprimir(Form.GetForm(_hParentHandle), False, 0, 0, Nothing, Nothing)

                                Case acciones.vistaPreviaVentana

                                    Form.GetForm(_hParentHandle).Refresh()
                                    ' Preview and capture repaint and then pause through
                                    ' Sistema.Pausa before using the window's image; printing
                                    ' repaints without pausing.
                                    EVROLIN.Sistema.Pausa(500)
                                    Form.Imprimir(Form.GetForm(_hParentHandle), True, 0, 0, Nothing, Nothing)

                                Case acciones.capturarVentana

                                    Form.GetForm(_hParentHandle).Refresh()
                                    EVROLIN.Sistema.Pausa(500)
                                    Form.CopiarImagen(Form.GetForm(_hParentHandle), 0, 0, Nothing)
                                    Util.DarMensaje("Ventana copiada")

                                Case acciones.abrirCalculadora
                                    App.AbrirCalculadora(False, -1)
                                Case acciones.abrirExplorador
                                    App.AbrirExploradorWindows(False, -1)
                                Case acciones.abrirBlocDeNotas
                                    App.AbrirBlocNotas("", False, -1)
                                Case acciones.abrirNavegador
                                    App.AbrirNavegador("", True)

                                ' lanzarEvento, and any value not listed above, raises Click for
                                ' the owner to handle.
                                Case Else
                                    RaiseEvent Click()
                            End Select

                        End If
                    End If

                End If

            Catch ex As Exception
                ' The base handling has already run, so an error here is only reported.
                Util.MostrarError(ex, "")
            End Try

        End Sub

    End Class
End Class
