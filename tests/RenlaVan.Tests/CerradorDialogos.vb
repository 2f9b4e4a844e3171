''' <summary>
''' Cierra desde la prueba los diálogos modales (MsgBox, MostrarError, FLicencia, FListaMensajes...) que abre el
''' código probado, para que ninguna prueba se quede esperando, y guarda lo que mostraba cada uno. Un temporizador
''' de Windows Forms del hilo de la prueba revisa las ventanas abiertas mientras corre el bucle del diálogo.
''' Las ventanas que la prueba abre con Show no son modales y no se tocan.
''' </summary>
Friend NotInheritable Class CerradorDialogos
    Implements IDisposable

    Private ReadOnly _temporizador As New System.Windows.Forms.Timer With {.Interval = 50}

    ''' <summary>Lo que mostró cada diálogo cerrado: "Tipo: texto".</summary>
    Friend ReadOnly Property Dialogos As New List(Of String)

    ''' <summary>Respuesta con la que se cierra cada diálogo.</summary>
    Friend Property Respuesta As DialogResult = DialogResult.OK

    ''' <summary>
    ''' Si se da, recibe cada diálogo antes de cerrarlo; devuelve True si él mismo se ocupa del diálogo
    ''' (por ejemplo, pulsar Aceptar en FLicencia) y no hay que cerrarlo ahora.
    ''' </summary>
    Friend Property AlAbrir As Func(Of Form, Boolean)

    Private ReadOnly _vistos As New HashSet(Of Form)
    Private ReadOnly _cerrando As New HashSet(Of Form)

    Friend Sub New()
        AddHandler _temporizador.Tick, AddressOf Revisar
        _temporizador.Start()
    End Sub

    Friend ReadOnly Property Todo As String
        Get
            Return String.Join(vbLf, Dialogos)
        End Get
    End Property

    Private Sub Revisar(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Modal OrElse Not f.Visible Then Continue For
            If _vistos.Add(f) Then Dialogos.Add(f.GetType.Name & ": " & TextoDe(f))
            If AlAbrir IsNot Nothing AndAlso AlAbrir(f) Then Continue For
            ' Se cierra fuera del Tick: si al cerrarse abre otro diálogo (¿grabar los cambios?), el
            ' temporizador sigue vivo para cerrarlo también.
            If _cerrando.Add(f) Then
                Dim d = f
                d.BeginInvoke(Sub()
                                  _cerrando.Remove(d)
                                  If d.Visible Then d.DialogResult = Respuesta
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>El texto de un MessageBox de Mono, o el título, los textos y los elementos de lista de la ventana.</summary>
    Private Shared Function TextoDe(f As Form) As String
        Dim campo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If campo IsNot Nothing Then Return CStr(campo.GetValue(f))
        Dim textos As New List(Of String) From {f.Text}
        AgregarTextos(f, textos)
        Return String.Join(" | ", textos)
    End Function
    Private Shared Sub AgregarTextos(c As Control, textos As List(Of String))
        For Each h As Control In c.Controls
            If (TypeOf h Is Label OrElse TypeOf h Is TextBoxBase) AndAlso h.Text <> "" Then textos.Add(h.Text)
            If TypeOf h Is ListBox Then textos.AddRange(CType(h, ListBox).Items.Cast(Of Object).Select(Function(o) o.ToString))
            AgregarTextos(h, textos)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _temporizador.Stop()
        _temporizador.Dispose()
    End Sub
End Class
