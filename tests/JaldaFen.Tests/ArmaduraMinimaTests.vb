Imports System.Globalization
Imports System.Threading

' Ventana de armadura mínima EHE-08 (FArmaduraMinima): cuantía geométrica mínima según el tipo de
' elemento elegido y resistencia media a flexotracción fctm,fl del canto de la sección.
Public Class ArmaduraMinimaTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    <Fact>
    Public Sub VentanaArmaduraMinima_CuantiaPorTipoYFctmfl()
        Dim S As ClSeccion = ELUTests.Rectangulo4Barras()
        Using F As New FArmaduraMinima With {.z_Seccion = S, .EHE_Mat = S.Material, .z_TipoElemento = BelreMex.EHE08.TipoElemento.PILAR, .ShowInTaskbar = False}
            F.Show()
            ' B 500 S: pilar 2.8 ‰, losa 2 ‰, muro (armadura vertical) 0.9 ‰; las vigas no tienen fila
            Assert.Equal("2,8", F.TTantoTr.Text)
            For Each Caso In {("RaTipo_1", "2"), ("RaTipo_4", "0,9"), ("RaTipo_2", "0")}
                CType(F.Controls.Find(Caso.Item1, True)(0), RadioButton).Checked = True
                Assert.Equal(Caso.Item2, F.TTantoTr.Text)
            Next
            ' HA-25, h = 0.50 m: (1.6 − 0.5)·2.565
            Assert.Equal("2,82", F.Lfctmfl.Text)
            ' Cercos de al menos un cuarto de la barra comprimida: Ø30 pide 7,5 mm, luego Ø8
            F.CoDiametroC.Text = "30"
            Assert.Equal("8", F.P_Cerco.Text)
        End Using
    End Sub
End Class
