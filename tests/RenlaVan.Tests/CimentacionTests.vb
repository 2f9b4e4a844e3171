''' <summary>
''' Zapata aislada (FZapatas) y muro de contención (FMuro) con valores hechos a propósito: tensiones
''' del terreno, vuelco, empujes y momentos en t y m, como trabajan esas ventanas.
''' </summary>
Public Class CimentacionTests

    Public Sub New()
        FijarCultura()
        ModFunciones.LeerConfiguracion()
    End Sub

    ''' <summary>
    ''' Zapata de pilar 2 × 2 × 0,5 m, N 50 t, M 10 t·m, hormigón 2,5 t/m³: Nt 55 t, resultante a
    ''' 0,818 m del borde (dentro del núcleo central), σ = Nt/A·(1 ± 6e/L), vuelco 55/10.
    ''' </summary>
    <Fact>
    Public Sub ZapataAislada_TensionesYVuelco()
        Using C As New CerradorDialogos, F As New FZapatas
            F.Show()
            F.O_Muro_1.Checked = True
            F.t_a.Text = "0.3" : F.t_e.Text = "0"
            F.t_largo.Text = "2" : F.t_ancho.Text = "2" : F.t_canto.Text = "0.5"
            F.t_q_0.Text = "0" : F.t_m_0.Text = "10" : F.t_n_0.Text = "50"
            Assert.True(C.Todo = "", C.Todo)
            Dim Nt = 50 + 2 * 2 * 0.5 * 2.5
            Dim E = 2 / 2.0 - (Nt * 1 - 10) / Nt
            Assert.Equal(Nt, Num(F.p_sfv.Text), 2)
            Assert.StartsWith("Ley trapecial", F.P_Tipo.Text)
            Assert.Equal(Nt / 4 * (1 + 6 * E / 2) / 10, Num(F.P_Ta.Text), 3)
            Assert.Equal(Nt / 4 * (1 - 6 * E / 2) / 10, Num(F.P_Tb.Text), 3)
            Assert.Equal(Nt / 10, Num(F.p_cdsv.Text), 2)
            Assert.Equal("OK", F.m_vuelco.Text)
            Assert.NotEqual("", F.P_Mdi.Text)

            ' Con M 30 t·m la resultante sale del núcleo: ley triangular 2·Nt/3/e_borde/A
            F.t_m_0.Text = "30"
            Dim EBorde = (Nt * 1 - 30) / Nt
            Assert.StartsWith("Ley triangular", F.P_Tipo.Text)
            Assert.Equal(2 * Nt / 3 / EBorde / 10 / 2, Num(F.P_Ta.Text), 3)
            Assert.Equal("MAL", F.m_vuelco.Text)

            F.TSB_CopiarDibujo.PerformClick()
            Assert.True(Clipboard.ContainsImage(), "dibujo en el portapapeles")
            Assert.True(C.Todo = "", C.Todo)
        End Using
    End Sub

    ''' <summary>
    ''' Muro de 3 m de alzado recto (0,30 m), tierras de 1,8 t/m³ con Ka 1/3 hasta coronación:
    ''' E = ½·Ka·γ·h² = 2,7 t a h/3 (2,7 t·m), peso propio 2,5·3·0,3 = 2,25 t.
    ''' </summary>
    <Fact>
    Public Sub Muro_EmpujesYComprobaciones()
        Using C As New CerradorDialogos, F As New FMuro
            F.Show()
            F.t_hm.Text = "3" : F.t_em.Text = "0.3" : F.t_ei.Text = "0" : F.t_ed.Text = "0"
            F.ChTierras.Checked = True
            F.t_kah.Text = Format(1 / 3, "0.####") : F.t_dd.Text = "1.8" : F.t_ds.Text = "1" : F.t_ht.Text = "3" : F.t_hnf.Text = "0" : F.t_q.Text = "0"
            F.t_lz.Text = "2" : F.t_hz.Text = "0.5" : F.t_e.Text = "0"
            F.BCalcular.PerformClick()
            Assert.True(C.Todo = "", C.Todo)
            Dim Ka = Num(F.t_kah.Text)
            Assert.Equal(0.5 * Ka * 1.8 * 9, Num(F.LQ2.Text), 2)
            Assert.Equal(0.5 * Ka * 1.8 * 9, Num(F.LM2.Text), 2)
            Assert.Equal(2.25, Num(F.LN2.Text), 2)
            Assert.Equal(2.25, Num(F.LN1.Text), 2)
            Assert.Equal(0, Num(F.LQ1.Text), 2)
            Assert.NotEqual("", F.LTension2.Text)
            Assert.NotEqual("", F.LVuelco2.Text)

            ' Zapata de la sección 2 (BZapata2): FZapatas con N, Q y M de esa sección
            Dim Valores As String = Nothing
            C.AlAbrir = Function(D)
                            Dim Z = TryCast(D, FZapatas)
                            If Z IsNot Nothing Then Valores = Z.t_n_0.Text & ";" & Z.t_q_0.Text & ";" & Z.t_m_0.Text & ";" & Z.t_kah.Text
                            Return False
                        End Function
            F.BZapata2.PerformClick()
            Assert.Equal(F.LN2.Text & ";" & F.LQ2.Text & ";" & F.LM2.Text & ";" & F.t_kah.Text, Valores)
            Assert.True(C.Todo.StartsWith("FZapatas"), C.Todo)
            ' Sin líquido marcado, la zapata de la sección 1 no lleva líquido aunque sus casillas
            ' (ocultas) tengan valores, como los esfuerzos del muro
            F.t_hl.Text = "2" : F.t_dl.Text = "10"
            Dim Liquido As String = Nothing
            C.AlAbrir = Function(D)
                            Dim Z = TryCast(D, FZapatas)
                            If Z IsNot Nothing Then Liquido = Z.t_qad_0.Text
                            Return False
                        End Function
            F.BZapata1.PerformClick()
            Assert.Equal(0.0, Num(Liquido))
        End Using
    End Sub

    ''' <summary>
    ''' Dibujo del muro (BImprimirDibujo) a la impresora PDF, con el título que pide: la zapata de
    ''' 2 m con el alzado de 0,30 centrado deja 0,85 a cada lado, y las cotas llevan sus valores.
    ''' </summary>
    <Fact>
    Public Sub Muro_DibujoImpreso()
        Dim Marca = "Muro" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Inicio = Now.AddSeconds(-1)
        Using C As New CerradorDialogos, F As New FMuro
            C.AlAbrir = Function(D)
                            For Each T In D.Controls.OfType(Of TextBox)
                                T.Text = Marca
                            Next
                            Return False
                        End Function
            F.Show()
            F.t_hm.Text = "3" : F.t_em.Text = "0.3" : F.t_ei.Text = "0" : F.t_ed.Text = "0"
            F.t_lz.Text = "2" : F.t_hz.Text = "0.5" : F.t_e.Text = "0"
            F.BImprimirDibujo.PerformClick()
            Assert.DoesNotContain("Exception", C.Todo)
            Dim Paginas As Integer
            Dim Texto = TextoDelPdf(Marca, Inicio, Paginas)
            Assert.NotNull(Texto)
            Assert.Equal(1, Paginas)
            Assert.DoesNotContain("0.0##", Texto)
            Assert.Contains("0.850.30.85", Texto)
            Assert.Contains("3.0", Texto)
        End Using
    End Sub

    ''' <summary>
    ''' Diagrama de la zapata impreso: en DEMO la página sale en blanco ("Copia no registrada", tras
    ''' pedir el título); detrás de esa comprobación, la zapata de 2 m ocupa en la página su largo a la
    ''' escala del área de 150 × 200 mm, centrada en ella.
    ''' </summary>
    <Fact>
    Public Sub ZapataAislada_DiagramaImpreso()
        Using C As New CerradorDialogos, F As New FZapatas
            ' La vista previa sigue abierta hasta que ha dibujado la página
            C.AlAbrir = Function(D) TypeOf D Is PrintPreviewDialog AndAlso Not C.Todo.Contains("Copia no registrada")
            F.Show()
            F.O_Muro_1.Checked = True
            F.t_a.Text = "0.3" : F.t_e.Text = "0"
            F.t_largo.Text = "2" : F.t_ancho.Text = "2" : F.t_canto.Text = "0.5"
            F.t_q_0.Text = "0" : F.t_m_0.Text = "10" : F.t_n_0.Text = "50"
            F.TSB_DiagramaVistaPrevia.PerformClick()
            Assert.Contains("Título :" & vbLf & "MessageBoxForm: Copia no registrada", C.Todo)

            Dim Metodo = Function(N As String) GetType(FZapatas).GetMethod(N, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Using Pagina As New Bitmap(827, 1169)
                Pagina.SetResolution(100, 100)
                Using G = Graphics.FromImage(Pagina)
                    G.Clear(Color.White)
                    G.PageUnit = GraphicsUnit.Millimeter
                    Dim Centro As Object() = {150.0F, 200.0F, 0.0, 0.0, 0.0}
                    Metodo("CentrarDiagrama").Invoke(F, Centro)
                    Dim XO = CDbl(Centro(2)) + 30, ZO = CDbl(Centro(3)) + 45, Escala = CDbl(Centro(4))
                    Assert.True(2 * Escala <= 150)
                    Metodo("Dibuja_Zapata").Invoke(F, {G, 2, XO, ZO, Escala})
                    ' Los lados de la zapata, a media altura del canto
                    Dim Px = Function(X_mm As Double) CInt(X_mm * 100 / 25.4)
                    Dim Y = Px(ZO + 0.25 * Escala)
                    For Each X In {XO - Escala, XO + Escala}
                        Assert.True(Enumerable.Range(Px(X) - 2, 5).Any(Function(I) Pagina.GetPixel(I, Y).GetBrightness < 0.5), X.ToString)
                    Next
                    Assert.True(Pagina.GetPixel(Px(XO - Escala) - 8, Y).GetBrightness > 0.5)
                End Using
            End Using
        End Using
    End Sub
End Class
