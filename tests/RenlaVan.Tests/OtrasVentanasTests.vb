''' <summary>
''' Ventanas que FMain abre y que se prueban solas: torsión (bloqueada en DEMO), proyecto y configuración.
''' </summary>
Public Class OtrasVentanasTests

    Public Sub New()
        FijarCultura()
        ModFunciones.LeerConfiguracion()
    End Sub

    ''' <summary>La torsión se abre, pero en DEMO no calcula: "Copia no registrada" y Tu1 queda en blanco.</summary>
    <Fact>
    Public Sub Torsion_EnDemoNoCalcula()
        Using C As New CerradorDialogos, T As New FTorsion
            T.Show()
            C.Dialogos.Clear()
            T.t_td.Text = "20" : T.t_vd.Text = "50"
            T.TSB_Calcular.PerformClick()
            Assert.Contains("MessageBoxForm: Copia no registrada", C.Todo)
            Assert.Equal("", T.LTu1.Text)
        End Using
    End Sub

    ''' <summary>Proyecto nuevo: lo escrito en FProyecto queda en z_Proyecto al aceptar; la
    ''' configuración muestra los diámetros disponibles.</summary>
    <Fact>
    Public Sub Proyecto_NuevoYConfiguracion()
        Using C As New CerradorDialogos
            Using P As New FProyecto
                P.Show()
                P.TNombreProyecto.Text = "Nave"
                P.TAutor.Text = "Prueba"
                P.BAceptar.PerformClick()
                Assert.Equal("Nave", P.z_Proyecto.NombreProyecto)
                Assert.Equal("Prueba", P.z_Proyecto.Autor)
                Assert.Equal(Format(Now, "dd/MM/yyyy"), P.z_Proyecto.Fecha)
            End Using
            Using K As New FConfiguracion
                K.Show()
                Assert.Equal("6;8;10;12;16;20;25;32", K.TRedondos.Text)
            End Using
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub
End Class
