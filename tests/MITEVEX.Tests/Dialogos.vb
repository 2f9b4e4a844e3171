Imports System.Globalization
Imports System.Threading

' Las pruebas no se quedan nunca esperando a un diálogo: un temporizador de Windows Forms, que sigue latiendo dentro
' del bucle de ShowDialog del código probado, busca el formulario abierto y hace con él lo que haría el usuario.
Friend Class Dialogos

    Private Shared ReadOnly _pendientes As New List(Of KeyValuePair(Of Func(Of Windows.Forms.Form, Boolean), Action(Of Windows.Forms.Form)))
    Private Shared _temporizador As Windows.Forms.Timer
    ' Lo que se hizo con cada diálogo, en orden (tipo y texto visible), para comprobarlo después
    Public Shared ReadOnly Vistos As New List(Of String)

    Public Shared Sub Cultura()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        Util.lanzarExcepcion = False
    End Sub

    ' Cuando se abra un formulario de tipo T, hace con él la acción
    Public Shared Sub AlAbrir(Of T As Windows.Forms.Form)(accion As Action(Of T))
        Encolar(Function(f) TypeOf f Is T, Sub(f) accion(DirectCast(f, T)))
    End Sub

    ' Cuando se abra un formulario cuyo tipo se llama así (los Friend de MITEVEX), hace con él la acción
    Public Shared Sub AlAbrir(nombreTipo As String, accion As Action(Of Windows.Forms.Form))
        Encolar(Function(f) f.GetType.Name = nombreTipo, accion)
    End Sub

    ' Escribe en el control de ese nombre, como el usuario
    Public Shared Sub Poner(f As Windows.Forms.Form, nombre As String, texto As String)
        Dim c = Control(Of Object)(f, nombre)
        If TypeOf c Is ToolStripItem Then DirectCast(c, ToolStripItem).Text = texto Else DirectCast(c, Windows.Forms.Control).Text = texto
    End Sub

    ' El control (o el elemento de barra) de ese nombre: primero el campo del diseñador (los controles de los formularios
    ' son Friend y no todos tienen Name), si no, por su Name
    Public Shared Function Control(Of T As Class)(f As Windows.Forms.Control, nombre As String) As T
        Dim p = f.GetType.GetProperty(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
        If p IsNot Nothing Then Return DirectCast(p.GetValue(f), T)
        Return DirectCast(CObj(f.Controls.Find(nombre, True)(0)), T)
    End Function

    ' Pulsa el botón (o el botón de barra) de ese nombre
    Public Shared Sub Pulsar(f As Windows.Forms.Form, nombre As String)
        Dim b = Control(Of Object)(f, nombre)
        If TypeOf b Is ToolStripItem Then DirectCast(b, ToolStripItem).PerformClick() Else DirectCast(b, Button).PerformClick()
    End Sub

    Public Shared Iterator Function Todos(c As Control) As IEnumerable(Of Control)
        For Each h As Control In c.Controls
            Yield h
            For Each n In Todos(h)
                Yield n
            Next
        Next
    End Function

    ' Cuando se abra un cuadro de mensaje (MsgBox), lo cierra con la respuesta dada
    Public Shared Sub AlAbrirMensaje(Optional respuesta As DialogResult = DialogResult.OK)
        Encolar(Function(f) f.GetType.Name = "MessageBoxForm",
                Sub(f)
                    f.DialogResult = respuesta
                    f.Close()
                End Sub)
    End Sub

    Private Shared Sub Encolar(condicion As Func(Of Windows.Forms.Form, Boolean), accion As Action(Of Windows.Forms.Form))
        _pendientes.Add(New KeyValuePair(Of Func(Of Windows.Forms.Form, Boolean), Action(Of Windows.Forms.Form))(condicion, accion))
        If _temporizador Is Nothing Then
            _temporizador = New Windows.Forms.Timer With {.Interval = 150}
            AddHandler _temporizador.Tick, AddressOf Latido
        End If
        _temporizador.Start()
    End Sub

    Public Shared Sub Limpiar()
        _pendientes.Clear()
        Vistos.Clear()
        _esperando = 0
        ' Uno nuevo en cada prueba: el temporizador late en el hilo que lo crea
        If _temporizador IsNot Nothing Then _temporizador.Dispose()
        _temporizador = New Windows.Forms.Timer With {.Interval = 150}
        AddHandler _temporizador.Tick, AddressOf Latido
        _temporizador.Start()
    End Sub

    ' Imprime en la impresora PDF (cups-pdf) y devuelve el PDF nuevo que el trabajo deja en ~/PDF, el que lleva la marca
    Public Shared Function PdfImpreso(marca As String, imprimir As Func(Of Boolean)) As String
        Dim inicio = Now.AddSeconds(-1)
        Assert.True(imprimir())
        Dim nuevo = PdfConMarca(marca, inicio)
        Assert.NotNull(nuevo)
        Return nuevo
    End Function

    Public Shared ReadOnly Property QuedanPendientes As Integer
        Get
            Return _pendientes.Count
        End Get
    End Property

    Private Shared _esperando As Integer

    Private Shared Sub Latido(sender As Object, e As EventArgs)
        Dim abiertos = Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(f) f.Visible AndAlso f.Modal).ToArray
        If _pendientes.Count = 0 AndAlso abiertos.Length = 0 Then _temporizador.Stop() : Return
        If _pendientes.Count > 0 Then
            Dim primero = _pendientes(0)
            For Each f As Windows.Forms.Form In Application.OpenForms.Cast(Of Windows.Forms.Form).ToArray
                If f.Visible AndAlso primero.Key(f) Then
                    _pendientes.RemoveAt(0)
                    Vistos.Add(f.GetType.Name & ": " & TextoDe(f))
                    _esperando = 0
                    ' Fuera del latido: en Mono el temporizador no late mientras corre su propio manejador, y la acción
                    ' puede abrir otro diálogo
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        Try
                                                            primero.Value.Invoke(f)
                                                        Catch ex As Exception
                                                            Vistos.Add("ERROR EN LA PRUEBA " & ex.ToString)
                                                        End Try
                                                    End Sub))
                    Return
                End If
            Next
        End If
        ' Un diálogo que la prueba no esperaba se cierra a los pocos segundos (y queda anotado), para no quedarse colgada
        _esperando += 1
        If _esperando > 20 AndAlso abiertos.Length > 0 Then
            Dim f = abiertos.Last
            Vistos.Add("NO ESPERADO " & f.GetType.Name & ": " & TextoDe(f))
            _esperando = 0
            f.DialogResult = DialogResult.Cancel
            f.Close()
        End If
    End Sub

    ' El texto que ve el usuario: el del formulario y el de sus etiquetas y cuadros de texto
    Public Shared Function TextoDe(c As Control) As String
        Dim s As String = c.Text
        For Each h As Control In c.Controls
            Dim t = TextoDe(h)
            If t <> "" Then s &= " | " & t
        Next
        Return s
    End Function

End Class
