Imports System.Globalization
Imports System.Threading

' El usuario aplica a una sección un tipo de armado de pilares definido en FTiposArmadoDef (como hace
' STR al dimensionar soportes), y los parámetros de FPilaresArmadoParametros se graban en su .ini y se
' vuelven a leer. El .ini está donde lo pone el programa (My.Application.Info.DirectoryPath, que bajo
' el anfitrión de pruebas es su carpeta): la prueba deja el que hubiera como estaba.
Public Class ArmadoPilaresTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    <Fact>
    Public Sub TipoDeArmadoYParametrosDelIni()
        Dim Tipos As New ColPilarTipoArmado
        Using F As New FTiposArmadoDef With {.ColTipos = Tipos, .ShowInTaskbar = False}
            F.Show()
            For Each Dato In {"TNombre=4D20", "TDiametro=20", "TNY=2", "TNZ=3", "TRecMeca=5"}
                F.Controls.Find(Dato.Split("="c)(0), True)(0).Text = Dato.Split("="c)(1)
            Next
            F.Controls.OfType(Of ToolStrip).First.Items("TSB_Aceptar").PerformClick()
        End Using
        Assert.Equal(1, Tipos.Count)
        Dim S As ClSeccion = New ColSecciones(False).NuevaSeccionRectangular(0.5, 0.3)
        S.CalcularPropiedades()
        Assert.True(S.RellenaDatosArmadura(Tipos(1)))
        S.CalculaDistanciasArmaduras_m(0)
        ' (3 + 2 − 2)·2 = 6 barras Ø20
        Assert.Equal(6 * Math.PI, S.Armadura_As_cm2, 6)
        Assert.Equal(Tipos(1).DimeAsTotal_cm2, S.Armadura_As_cm2, 6)

        Dim Ini As String = My.Application.Info.DirectoryPath & "\ParametrosArmadoPilares.ini"
        Dim Antes As Byte() = If(IO.File.Exists(Ini), IO.File.ReadAllBytes(Ini), Nothing)
        Try
            Using P As New FPilaresArmadoParametros With {.ShowInTaskbar = False}
                P.Show()
                P.Controls.Find("TAsMinimo", True)(0).Text = "6,5"
                P.Controls.Find("TSepMaxima", True)(0).Text = "30"
                DirectCast(P.Controls.Find("BCerrar", True)(0), Button).PerformClick()
            End Using
            Assert.Contains("AS_MIN=6.5", IO.File.ReadAllText(Ini))
            Dim L As New FPilaresArmadoParametros
            Assert.True(L.LeerParametrosArmado())
            Assert.Equal(6.5, L.AsMinimo, 6)
            Assert.Equal(30.0, L.z_SepMaxima, 6)
        Finally
            If Antes Is Nothing Then IO.File.Delete(Ini) Else IO.File.WriteAllBytes(Ini, Antes)
        End Try
    End Sub
End Class
