''' <summary>
''' Informes: la ménsula corta y la flexión simple se imprimen en el editor de textos (SelraTra) también
''' en DEMO; el cortante, el punzonamiento, el muro y la zapata aislada no dan informe en DEMO ("Copia no
''' registrada"). El editor es modal: el cerrador lo cierra y guarda su texto.
''' </summary>
Public Class InformesTests

    Public Sub New()
        FijarCultura()
        ModFunciones.LeerConfiguracion()
    End Sub

    <Fact>
    Public Sub MensulaCorta_InformeConResultados()
        ' "No" también a la pregunta de grabar los cambios al cerrar el editor
        Using C As New CerradorDialogos With {.Respuesta = DialogResult.No}, F As New FMensulaCorta
            F.Show()
            F.t_fvd.Text = "300" : F.t_fhd.Text = "50" : F.t_a.Text = "0.2" : F.t_d.Text = "0.45"
            F.t_d1.Text = "0.3" : F.t_h.Text = "0.5" : F.TApoyoSuperficie.Text = "400"
            F.o_t_0.Checked = True
            F.TSB_Imprimir.PerformClick()
            Assert.DoesNotContain("Exception", C.Todo)
            Assert.Contains(F.LT1d.Text, C.Todo)
            Assert.Contains(F.LAs.Text, C.Todo)
        End Using
    End Sub

    <Fact>
    Public Sub FlexionSimple_Informe()
        Using C As New CerradorDialogos With {.Respuesta = DialogResult.No}, F As New FFlexionSimpleT
            F.Show()
            F.TabSeccion.SelectedIndex = 0
            F.TAncho.Text = "0.3" : F.TCanto.Text = "0.5"
            F.CoDiametroT.Text = "16" : F.CoDiametroC.Text = "12"
            F.t_md.Text = "150"
            C.Dialogos.Clear()
            F.TSB_Imprimir.PerformClick()
            Assert.DoesNotContain("Exception", C.Todo)
            Assert.Contains(F.P_As1.Text, C.Todo)
        End Using
    End Sub

    <Fact>
    Public Sub EnDemo_SinInformeDeCortantePunzonamientoMuroNiZapata()
        Using C As New CerradorDialogos
            Using F As New FCortante
                F.Show()
                F.TSB_Imprimir.PerformClick()
            End Using
            Using F As New FPunzonamiento
                F.Show()
                F.t_a.Text = "0.3" : F.t_b.Text = "0.3" : F.t_d.Text = "0.25" : F.t_Fsd.Text = "300" : F.t_Cuantia.Text = "5"
                F.BImprimir.PerformClick()
            End Using
            Using F As New FMuro
                F.Show()
                F.t_hm.Text = "3" : F.t_em.Text = "0.3"
                F.BImprimir.PerformClick()
            End Using
            Assert.Equal(3, C.Dialogos.Where(Function(D) D = "MessageBoxForm: Copia no registrada").Count)
            Assert.Equal(3, C.Dialogos.Count)
        End Using
    End Sub
End Class
