''' <summary>
''' Inicio de STR: presentación, ventana principal, contrato de licencia y "Acerca de". Lo que
''' My.Application hace al arrancar (presentación con la estructura, FMain con ella) se hace aquí paso
''' a paso; "No aceptar" termina el proceso (End) y no se prueba.
''' </summary>
Public Class InicioTests

    Public Sub New()
        ' Antes de tocar STR: los separadores decimales (gl_SepDec) se toman de la cultura la primera vez.
        Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo("es-ES")
    End Sub

    ''' <summary>Atiende la cola de mensajes hasta que se cumple la condición (o pasan unos segundos).</summary>
    Friend Shared Sub Esperar(Condicion As Func(Of Boolean), Optional Milisegundos As Integer = 10000)
        Dim Fin = Date.Now.AddMilliseconds(Milisegundos)
        Do Until Condicion() OrElse Date.Now > Fin
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Function PulsarAceptarLicencia(f As Form) As Boolean
        Dim L = TryCast(f, FLicencia)
        If L Is Nothing Then Return False
        L.b_ok.PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' Lo que hace My.Application: la ventana principal con la estructura de la presentación; al
    ''' mostrarse sale el contrato de licencia, y al aceptarlo sigue. "Acerca de" abre la presentación,
    ''' que dice la activación (sin licencia, DEMO).
    ''' </summary>
    <Fact>
    Public Sub Inicio_VentanaPrincipalLicenciaYAcercaDe()
        Dim Mostrar = Global.STR.My.Settings._NoMostrarLicenciaAlIniciar
        Global.STR.My.Settings._NoMostrarLicenciaAlIniciar = False
        Try
            Dim Activacion As String = Nothing
            Dim Esperas As Integer
            Using C As New CerradorDialogos
                C.AlAbrir = Function(f)
                                If PulsarAceptarLicencia(f) Then Return True
                                Dim P = TryCast(f, FPresentacion)
                                If P Is Nothing Then Return False
                                ' Sin gestor de ventanas el foco va donde está el puntero: se lleva encima para activarla.
                                If Esperas = 0 Then Cursor.Position = New Point(P.Left + P.Width \ 2, P.Top + P.Height \ 2)
                                Esperas += 1
                                If P.LActivacion.Text = "" AndAlso Esperas < 40 Then Return True
                                Activacion = P.LActivacion.Text
                                Return False
                            End Function
                Dim Estr As New ClEstructura
                Using F As New FMain With {.Estruct = Estr}
                    F.Show()
                    Esperar(Function() C.Dialogos.Count > 0)
                    Assert.StartsWith("FLicencia:", C.Todo)
                    Assert.True(F.Visible, "La ventana principal sigue tras aceptar la licencia")
                    Assert.Same(Estr, F.Estruct)
                    Assert.StartsWith("STR Cálculo de estructuras", F.Text)
                    Assert.Equal(5, F.CoHipotesisTipo.Items.Count)

                    F.AcercaDeSTRMenuItem.PerformClick()
                    Assert.StartsWith("FPresentacion:", C.Dialogos.Last)
                    Assert.Equal("No activado (DEMO)", Activacion)
                    F.Close()
                End Using
            End Using
        Finally
            Global.STR.My.Settings._NoMostrarLicenciaAlIniciar = Mostrar
        End Try
    End Sub

    ''' <summary>"No volver a mostrar" al aceptar: el contrato ya no sale al iniciar, pero sí cuando se pide.</summary>
    <Fact>
    Public Sub Licencia_NoVolverAMostrarSoloAlIniciar()
        Dim Mostrar = Global.STR.My.Settings._NoMostrarLicenciaAlIniciar
        Global.STR.My.Settings._NoMostrarLicenciaAlIniciar = False
        Try
            Using C As New CerradorDialogos
                C.AlAbrir = Function(f)
                                Dim L = TryCast(f, FLicencia)
                                If L Is Nothing Then Return False
                                L.ChRecordar.Checked = True
                                L.b_ok.PerformClick()
                                Return True
                            End Function
                Assert.True(ClEstructura.MostrarLicencia(False))
                Assert.True(Global.STR.My.Settings._NoMostrarLicenciaAlIniciar)
                Assert.Single(C.Dialogos)

                Assert.False(ClEstructura.MostrarLicencia(False))
                Assert.Single(C.Dialogos)

                Assert.True(ClEstructura.MostrarLicencia(True))
                Assert.Equal(2, C.Dialogos.Count)
            End Using
        Finally
            Global.STR.My.Settings._NoMostrarLicenciaAlIniciar = Mostrar
        End Try
    End Sub

End Class
