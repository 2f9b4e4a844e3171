Imports System.Reflection

''' <summary>
''' Atiende desde la prueba las ventanas modales que abre el código: espera a que se abra una ventana
''' del tipo pedido, le aplica la acción y guarda el error para que la prueba lo vea al volver.
''' </summary>
Public Module Dialogos

    Private ReadOnly Esperas As New List(Of Windows.Forms.Timer)

    ''' <summary>
    ''' Arranca un temporizador que, cuando aparece una ventana abierta que cumple Cual, le aplica Accion
    ''' una sola vez. Devuelve la función que da el error ocurrido (o Nothing).
    ''' </summary>
    Public Function AlAbrirse(Cual As Func(Of Form, Boolean), Accion As Action(Of Form)) As Func(Of Exception)
        Dim fallo As Exception = Nothing
        Dim t As New Windows.Forms.Timer With {.Interval = 150}
        Dim limite As Date = Now.AddSeconds(30)
        Esperas.Add(t)
        AddHandler t.Tick, Sub()
                               Dim frm As Form = Nothing
                               For Each f As Form In Application.OpenForms
                                   If f.Visible AndAlso Cual(f) Then frm = f
                               Next
                               If frm Is Nothing Then
                                   If Now < limite Then Return
                               End If
                               t.Stop()
                               Esperas.Remove(t)
                               Try
                                   If frm Is Nothing Then Throw New TimeoutException("No se abrió la ventana esperada")
                                   Accion(frm)
                               Catch ex As Exception
                                   fallo = ex
                               End Try
                           End Sub
        t.Start()
        Return Function() fallo
    End Function

    Public Function AlAbrirse(Of T As Form)(Accion As Action(Of T)) As Func(Of Exception)
        Return AlAbrirse(Function(f) TypeOf f Is T, Sub(f) Accion(DirectCast(f, T)))
    End Function

    ''' <summary>
    ''' Responde a un MsgBox (la ventana de mensaje de Mono) con la respuesta dada.
    ''' </summary>
    Public Function ResponderMensaje(Respuesta As DialogResult, Optional Textos As List(Of String) = Nothing) As Func(Of Exception)
        Return AlAbrirse(Function(f) f.GetType.Name = "MessageBoxForm",
                         Sub(f)
                             If Textos IsNot Nothing Then Textos.Add(TextoDe(f))
                             f.DialogResult = Respuesta
                         End Sub)
    End Function

    Private Function TextoDe(f As Form) As String
        Dim campo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If campo Is Nothing Then Return f.Text
        Return CStr(campo.GetValue(f))
    End Function

    ''' <summary>
    ''' Quita las esperas que no llegaron a su ventana, para que no contesten a la de otra prueba.
    ''' </summary>
    Public Sub CancelarEsperas()
        For Each t In Esperas.ToArray
            t.Stop()
        Next
        Esperas.Clear()
    End Sub

    Public Sub SinFallo(fallo As Func(Of Exception))
        Dim ex = fallo()
        If ex IsNot Nothing Then Throw New Exception("Fallo en la ventana", ex)
    End Sub

    ''' <summary>
    ''' Contesta al diálogo de guardar archivo de Mono escribiendo la ruta en su nombre de archivo y pulsando Guardar.
    ''' </summary>
    Public Function ResponderGuardar(Ruta As String) As Func(Of Exception)
        Return AlAbrirse(Function(f) f.GetType.Name = "DialogForm",
                         Sub(f)
                             Dim controles As New List(Of Control)
                             Dim pila As New Stack(Of Control)({f})
                             While pila.Count > 0
                                 Dim c = pila.Pop()
                                 controles.Add(c)
                                 For Each h As Control In c.Controls : pila.Push(h) : Next
                             End While
                             controles.First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.Text = "").Text = Ruta
                             DirectCast(controles.First(Function(c) TypeOf c Is Button AndAlso c.Text = "Save"), Button).PerformClick()
                         End Sub)
    End Function

End Module
