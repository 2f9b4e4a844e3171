''' <summary>
''' El editor de informes SelraTra es modal: un temporizador del hilo de la prueba lee su texto, lo
''' cierra y contesta No a "¿Desea grabar los cambios?". Lo usan también las pruebas de JaldaFen.
''' </summary>
Friend Module Editor

    ''' <summary>Corre Abrir (que muestra el editor) y devuelve el texto que enseñaba el editor.</summary>
    Friend Function TextoDelEditor(Abrir As Action) As String
        Dim Texto As String = Nothing
        Using Reloj As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler Reloj.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                           If Not f.Visible Then Continue For
                                           If f.GetType.Name = "FSelraTra" AndAlso Texto Is Nothing Then
                                               Texto = f.Controls.Find("RTB", True)(0).Text
                                               f.BeginInvoke(New Action(AddressOf f.Close))
                                           ElseIf f.GetType.Name = "MessageBoxForm" Then
                                               f.DialogResult = DialogResult.No
                                           End If
                                       Next
                                   End Sub
            Reloj.Start()
            Abrir()
        End Using
        Return Texto
    End Function
End Module
