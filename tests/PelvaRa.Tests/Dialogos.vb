Imports System.Windows.Forms

''' <summary>
''' Ventanas que se abren mientras corre una prueba: un temporizador del hilo de la prueba (el de los
''' diálogos modales) las entrega a tratar, que las rellena o las cierra; las que no trata se cierran.
''' Guarda el tipo y el texto de cada una, para comprobar por ejemplo que no salió FUtilError.
''' </summary>
Friend Class Dialogos
    Implements IDisposable

    Public ReadOnly Vistas As New List(Of String)
    Private ReadOnly _tratar As Func(Of Form, Boolean)
    Private ReadOnly _vistas As New HashSet(Of Form)
    Private ReadOnly _reloj As New Timer With {.Interval = 150}

    ''' <param name="tratar">devuelve True si ya se ha ocupado de la ventana (no se cierra)</param>
    Public Sub New(Optional tratar As Func(Of Form, Boolean) = Nothing)
        _tratar = tratar
        For Each f As Form In Application.OpenForms
            _vistas.Add(f)
        Next
        AddHandler _reloj.Tick, AddressOf Tick
        _reloj.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible OrElse _vistas.Contains(f) Then Continue For
            _vistas.Add(f)
            Dim texto As String = f.Text
            texto &= ": " & TextoDe(f)
            Vistas.Add(f.GetType.Name & " " & texto)
            ' Fuera del Tick: un diálogo que se abra al tratarla también recibe el temporizador
            f.BeginInvoke(New Action(Sub()
                                         Dim tratada As Boolean = False
                                         Try
                                             If _tratar IsNot Nothing Then tratada = _tratar(f)
                                         Catch ex As Exception
                                             ' Un error dentro de la ventana: se guarda como los de MostrarError
                                             Vistas.Add("FUtilError " & ex.ToString)
                                         End Try
                                         If Not tratada Then Cerrar(f)
                                     End Sub))
        Next
    End Sub

    ''' <summary>Texto de los controles de la ventana (el mensaje de un MsgBox o de FUtilError).</summary>
    Public Shared Function TextoDe(c As Control) As String
        Return String.Join(" ", c.Controls.Cast(Of Control).Select(Function(h) (h.Text & " " & TextoDe(h)).Trim).Where(Function(t) t <> ""))
    End Function

    ''' <summary>Control de la ventana por su nombre (los de MITEVEX son Friend).</summary>
    Public Shared Function Ctl(f As Control, nombre As String) As Control
        Return f.Controls.Find(nombre, True)(0)
    End Function

    ''' <summary>Pulsa el botón o el botón de barra de herramientas de ese nombre.</summary>
    Public Shared Sub Pulsar(f As Control, nombre As String)
        Dim c As Control() = f.Controls.Find(nombre, True)
        If c.Length > 0 Then
            DirectCast(c(0), Button).PerformClick()
        Else
            Boton(f, nombre).PerformClick()
        End If
    End Sub

    ''' <summary>Botón de barra de herramientas por su nombre.</summary>
    Public Shared Function Boton(f As Control, nombre As String) As ToolStripItem
        For Each b As ToolStrip In Todos(f).OfType(Of ToolStrip)
            Dim i As ToolStripItem() = b.Items.Find(nombre, True)
            If i.Length > 0 Then Return i(0)
        Next
        Throw New ArgumentException(nombre)
    End Function

    ''' <summary>Contesta a un MsgBox pulsando el botón de ese texto (Yes/No...).</summary>
    Public Shared Function Contestar(f As Form, boton As String) As Boolean
        If f.GetType.Name <> "MessageBoxForm" Then Return False
        Dim b = Todos(f).OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = boton)
        If b Is Nothing Then Return False
        b.PerformClick()
        Return True
    End Function

    Private Shared Function Todos(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function

    ''' <summary>Pulsa una tecla en la ventana: llama al manejador KeyDown de ese nombre, como lo haría el control.</summary>
    Public Shared Sub Tecla(f As Object, nombre As String, tecla As Keys)
        Manejador(f, nombre, New KeyEventArgs(tecla))
    End Sub

    ''' <summary>Llama al manejador de eventos de ese nombre (un clic en una etiqueta...).</summary>
    Public Shared Sub Manejador(f As Object, nombre As String, Optional e As EventArgs = Nothing)
        Dim m = f.GetType.GetMethod(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        m.Invoke(f, {f, If(e, EventArgs.Empty)})
    End Sub

    Public Shared Sub Cerrar(f As Form)
        f.DialogResult = DialogResult.Cancel
        f.Close()
    End Sub

    ''' <summary>Errores mostrados por MITEVEX.Util.MostrarError.</summary>
    Public ReadOnly Property Errores As String
        Get
            Return String.Join(vbLf, Vistas.Where(Function(v) v.StartsWith("FUtilError")))
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        _reloj.Stop()
        _reloj.Dispose()
    End Sub
End Class
