Imports System.Globalization
Imports System.Threading

' Editores de hormigón EHE-08 y ACI 318-08: un material guardado con un Id que no es un número se
' vuelve a abrir con sus datos, y la deformación de fluencia εy va en ‰ junto a una etiqueta ‰.
Public Class EditoresTests

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        MITEVEX.Util.lanzarExcepcion = True
    End Sub

    Private Shared Function Texto(F As Form, Nombre As String) As String
        Return F.Controls.Find(Nombre, True)(0).Text
    End Function

    <Fact>
    Public Sub EditoresHormigon_IdNoNumericoYDeformacionDeFluencia()
        Dim H As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Ehe08) With {.Id = "H1"}
        H.Hormigon.fck_Nmm2 = 30
        H.AceroPasivo.fyk_Nmm2 = 420
        Using F As New FHormigon With {.z_Hormigon = H, .ShowInTaskbar = False}
            F.Show()
            Assert.Equal("30", Texto(F, "t_fck"))
            ' B 420 S: εy = 420 / 1.15 / 200000 = 1.826 ‰
            Assert.Equal("1,826", Texto(F, "l_ey"))
            Assert.Equal("‰", Texto(F, "Label58"))
        End Using
        Dim A As New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m", CMaterial.Normativas.Aci08) With {.Id = "H1"}
        A.HormigonAci.fc_Nmm2 = 30
        Using F As New FHormigonAci With {.z_Hormigon = A, .ShowInTaskbar = False}
            F.Show()
            Assert.Equal("30", Texto(F, "CoFc"))
            Assert.Equal("‰", Texto(F, "Label58"))
        End Using
    End Sub

    ' Material genérico con tracción igual a compresión: al cambiar la compresión se guarda la misma tracción
    <Fact>
    Public Sub MaterialGenerico_TraccionIgualACompresionAlGuardar()
        Dim M As New CMaterial(CMaterial.TipoMaterial.Otro, "kN", "m", CMaterial.Normativas.SinDefinir) With {.Id = "M1", .Traccion = True, .Compresion = True, .TIgualC = True, .FC_Nmm2 = 20, .FT_Nmm2 = 20}
        Using F As New FMaterialDef With {._Material = M, .ShowInTaskbar = False}
            F.Show()
            F.Controls.Find("TFC_Nmm2", True)(0).Text = "30"
            CType(F.Controls.Find("BAceptar", True)(0), Button).PerformClick()
        End Using
        Assert.Equal(30.0, M.FC_Nmm2, 6)
        Assert.Equal(30.0, M.FT_Nmm2, 6)
    End Sub
End Class
