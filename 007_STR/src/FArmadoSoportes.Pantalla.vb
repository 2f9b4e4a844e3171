''' <summary>
''' Datos de las filas de la lista de pilares y asignación del armado a cada fila.
''' </summary>
Partial Public Class FArmadoSoportes
    Inherits System.Windows.Forms.Form

#Region "Datos de las filas"

    Private Function StrToDouble(ByVal Texto As String) As Double
        Return Texto.A_Double(False)
    End Function

    ''' <summary>Número de la barra de la fila (la celda es "Nº" o "Nº-Nombre").</summary>
    Private Function DimeNumeroBarra(ByVal Fila As Integer) As Integer
        Return DimeNumeroBarra(LV.Items(Fila).SubItems(_ColBarra).Text)
    End Function
    Private Function DimeNumeroBarra(ByVal TextoCelda As String) As Integer
        Dim s As String = TextoCelda
        Return VCad(s, "-").A_Integer(False)
    End Function

    ''' <summary>Número de la combinación de la fila (la celda es "Comb.Nº-..." o "PDel.Nº-...").</summary>
    Private Function DimeCombinacion(ByVal Fila As Integer) As Integer
        Dim s As String = LV.Items(Fila).SubItems(_ColCombi).Text
        If s.Length > 5 Then s = s.Substring(5)
        Return VCad(s, "-").A_Integer(False)
    End Function

    ''' <summary>
    ''' Longitud del pilar al que pertenece la barra Ib: la suma de las barras alineadas con ella
    ''' que se encadenan por nudos a los que no llega ninguna otra barra. Eje ("y" o "z"), Combi,
    ''' Ley y TipoConco no cambian la longitud geométrica.
    ''' </summary>
    Private Function DimeLongitudPilar(ByVal Ib As Integer, ByVal Eje As String, ByVal Combi As Integer, ByVal L As Double,
                                       ByVal Ley As Integer, ByVal TipoConco As Integer) As Double
        Try
            Dim Total As Double = Estr.ColBarras(Ib).L
            For Each Extremo As Integer In New Integer() {Estr.ColBarras(Ib).NNeg, Estr.ColBarras(Ib).NPos}
                Dim Actual As Integer = Ib
                Dim Nudo As Integer = Extremo
                Do
                    Dim Siguiente As Integer = 0, Cuenta As Integer = 0
                    For j As Integer = 1 To Estr.ColBarras.Count
                        If j <> Actual AndAlso (Estr.ColBarras(j).NNeg = Nudo Or Estr.ColBarras(j).NPos = Nudo) Then
                            Cuenta += 1
                            Siguiente = j
                        End If
                    Next
                    ' Se sigue solo si al nudo llega una única barra más, alineada y sin apoyo.
                    If Cuenta <> 1 OrElse Estr.Nudo_EstaApoyado(Nudo) OrElse Not Estr.ColBarras.EstanAlineadas(Estr, Actual, Siguiente) Then Exit Do
                    Total += Estr.ColBarras(Siguiente).L
                    Nudo = If(Estr.ColBarras(Siguiente).NNeg = Nudo, Estr.ColBarras(Siguiente).NPos, Estr.ColBarras(Siguiente).NNeg)
                    Actual = Siguiente
                    If Actual = Ib Then Exit Do
                Loop
            Next
            Return Total
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#End Region

#Region "Armado"

    ''' <summary>
    ''' Material con que se arma o comprueba la sección (ver BMaterialAyuda): el forzado en esta
    ''' pantalla; el de la sección si se ignora el de la barra; el de la barra si es de hormigón
    ''' armado; y si no, el de la sección.
    ''' </summary>
    Private Function MaterialCalculo(ByVal Dimensionar As Boolean, ByVal Barra As Integer, ByVal Sec As JaldaFen.ClSeccion, ByRef Info As String) As BelreMex.CMaterial
        Try
            If Dimensionar Then
                If ChForzarMaterial.Checked Then Return EHE_Mat
                If Not ChIgnorarMatBarra.Checked Then
                    Dim NMat As Integer = Estr.ColBarras(Barra).Mate
                    If NMat > 0 AndAlso NMat <= Estr.ColSeccion.Materiales.Count Then
                        Dim M As BelreMex.CMaterial = Estr.ColSeccion.Materiales(NMat)
                        If M.Tipo = BelreMex.CMaterial.TipoMaterial.HormigonArmado Then Return M
                    End If
                End If
            End If
            If Sec.Material Is Nothing Then Info &= vbLf & "Sección sin material"
            Return Sec.Material
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Busca para la fila Fila el primer tipo de armado (ColTipos, en su orden) con el que la sección
    ''' de la barra cumple los parámetros de armado (CumpleParametros) y resiste N, Mpy y Mpz
    ''' (coeficiente de seguridad de su diagrama de interacción, ELU, no menor que 1). Sin
    ''' dimensionar se comprueba el armado que ya tiene la sección (tipo 0). Devuelve el tipo; con
    ''' SinEscribir no escribe el resultado en la fila. Diagonal guarda los diagramas ya calculados
    ''' por sección y tipo.
    ''' </summary>
    Private Function AsignarArmadoLinea(ByVal Fila As Integer, ByVal SinEscribir As Boolean, ByRef Diagonal(,) As Diag) As Integer
        Try
            Dim Ib As Integer = DimeNumeroBarra(Fila)
            Dim NSec As Integer = Estr.ColBarras(Ib).Seccion
            If NSec <= 0 Then Return 0
            Dim Sec As JaldaFen.ClSeccion = Estr.ColSeccion(NSec)
            Dim Nd As Double = StrToDouble(LV.Items(Fila).SubItems(_ColN).Text)
            Dim Mpy As Double = Math.Abs(StrToDouble(LV.Items(Fila).SubItems(_ColMpy).Text))
            Dim Mpz As Double = Math.Abs(StrToDouble(LV.Items(Fila).SubItems(_ColMpz).Text))
            Dim EnkN As Boolean = (Estr.Ud_Fza.ToUpper <> "T")
            Dim Nd_kN As Double
            Select Case Estr.Ud_Fza.ToUpper
                Case "T" : Nd_kN = Nd * gl_g
                Case "N" : Nd_kN = Nd / 1000
                Case Else : Nd_kN = Nd
            End Select

            Dim Dimensionar As Boolean = RaArmadoDimensionar.Checked AndAlso Sec.TipoContorno = JaldaFen.ClContorno.TiposContorno.Rectangular
            Dim Info As String = ""
            Dim Material As BelreMex.CMaterial = MaterialCalculo(Dimensionar, Ib, Sec, Info)
            If Material Is Nothing Then Return 0

            Dim Primero As Integer = If(Dimensionar, 1, 0)
            Dim Ultimo As Integer = If(Dimensionar, ColTipos.Count, 0)
            Dim Encontrado As Integer = -1
            For k As Integer = Primero To Ultimo
                If Not CumpleParametros(Material, Dimensionar, k, NSec, Math.Abs(Nd_kN), Info) Then Continue For
                Dim Diagrama(,) As JaldaFen.ELU.AccionesNormales = Nothing
                If Diagonal IsNot Nothing Then Diagrama = Diagonal(NSec, k).Diagrama
                If Diagrama Is Nothing Then
                    Dim Seccion As JaldaFen.ClSeccion = Sec.Clonar
                    Seccion.Material = Material
                    If Dimensionar Then Seccion.RellenaDatosArmadura(ColTipos.Item(k))
                    Diagrama = JaldaFen.ELU.CalcularDiagrama(BelreMex.EHE08.TiposSituacion.PersistenteTransitoria, EnkN, Seccion, 0, JaldaFen.ELU.TipoDiagrama.Esviado3D, True)
                    If Diagonal IsNot Nothing Then Diagonal(NSec, k).Diagrama = Diagrama
                End If
                If Diagrama Is Nothing Then Continue For
                ' Como en DiagramaNM: el axil de la lista cambiado de signo y los momentos en valor absoluto.
                Dim Coef As Double = JaldaFen.ELU.DimeCoeficienteSeguridad(-Nd, Mpy, Mpz, Diagrama, False, JaldaFen.ELU.TipoDiagrama.Esviado3D, 0, True, True)
                If Coef >= 1 Then
                    Encontrado = k
                    Exit For
                End If
            Next

            If Not SinEscribir Then
                With LV.Items(Fila)
                    Do While .SubItems.Count <= Math.Max(_ColArmado, Math.Max(_ColArmadoOrden, _ColArmadoNombre))
                        .SubItems.Add("")
                    Loop
                    If Encontrado >= 0 Then
                        .SubItems(_ColArmado).Text = "Cumple"
                        .SubItems(_ColArmadoOrden).Text = If(Encontrado > 0, Format(ColTipos.Item(Encontrado).Orden), "0")
                        .SubItems(_ColArmadoNombre).Text = If(Encontrado > 0, ColTipos.Item(Encontrado).Nombre, "Armado de la sección")
                    Else
                        .SubItems(_ColArmado).Text = "No cumple" & Info.Replace(vbLf, " ")
                        .SubItems(_ColArmadoOrden).Text = ""
                        .SubItems(_ColArmadoNombre).Text = ""
                    End If
                End With
            End If
            Return Math.Max(Encontrado, 0)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#End Region

#Region "Pantalla"

    Private Sub FArmadoSoportes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
            EHE_Pan = New JaldaFen.EHE_Pandeo
            UdFza = Estr.Ud_Fza
            LUdFza.Text = "Ud fza: " & UdFza
            FAP.LeerParametrosArmado()
            CoTipoSegundoOrden.Items.Clear()
            CoTipoSegundoOrden.Items.Add("Pandeo en cada plano por separado (My ó Mz)")
            CoTipoSegundoOrden.Items.Add("Pandeo en los dos planos a la vez (My y Mz)")
            CoTipoSegundoOrden.SelectedIndex = 0
            OSegundoOrden_2.Checked = True
            If Estr.ColBarras.Hay_seleccion Then _OSel_0.Checked = True Else _OSel_1.Checked = True
            RaArmadoMantener.Checked = True
            RaArmadoMantener_CheckedChanged(Nothing, Nothing)
            ChForzarMaterial_CheckedChanged(Nothing, Nothing)
            PonMateriales()
            PonColumnas()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Encabezados de la lista y posición de cada columna, en el orden en que NuevaLinea y
    ''' EfectosSegundoOrden llenan las filas (sin método de segundo orden no hay longitudes ni betas).
    ''' </summary>
    Private Sub PonColumnas()
        LV.Items.Clear()
        LV.Columns.Clear()
        Dim Nombres As New List(Of String) From {"Barra", "L"}
        If Not OSegundoOrden_0.Checked Then Nombres.AddRange({"Ly", "Lz", "Betay", "Betaz", "Lpy", "Lpz"})
        _ColExtremo = Nombres.Count
        Nombres.AddRange({"Extremo", "Sección", "Material", "Dimensionar", "Combinación", "Dominio", "Nd", "Myd", "Mzd", "Mpy", "Mpz", "Armado", "Orden", "Tipo armado"})
        _ColSeccion = _ColExtremo + 1 : _ColMaterial = _ColExtremo + 2 : _ColDimensionar = _ColExtremo + 3
        _ColCombi = _ColExtremo + 4 : _ColN = _ColExtremo + 6 : _ColMy = _ColExtremo + 7 : _ColMz = _ColExtremo + 8
        _ColMpy = _ColExtremo + 9 : _ColMpz = _ColExtremo + 10
        _ColArmado = _ColExtremo + 11 : _ColArmadoOrden = _ColExtremo + 12 : _ColArmadoNombre = _ColExtremo + 13
        If Not OSegundoOrden_0.Checked Then _ColLy = 2 : _ColLz = 3 : _ColBetay = 4 : _ColBetaz = 5
        For Each N As String In Nombres
            LV.Columns.Add(N, If(N = "Armado", 160, 70))
        Next
    End Sub

    ''' <summary>Fila actual (la primera seleccionada), o -1.</summary>
    Private Function FilaActual() As Integer
        If LV.SelectedItems.Count = 0 Then
            MsgBox("Seleccione una línea de la lista")
            Return -1
        End If
        Return LV.SelectedItems(0).Index
    End Function

    ''' <summary>
    ''' 1.- Esfuerzos: una fila por cada pilar (barra vertical, todas o las seleccionadas), cada
    ''' combinación para dimensionar soportes y cada extremo, con el máximo y el mínimo de N, My y Mz.
    ''' </summary>
    Private Sub BEsfuerzos_Click(sender As Object, e As EventArgs) Handles BEsfuerzos.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            PonColumnas()
            Dim Leyes() As Integer = {1, 5, 6}
            Dim NombreLey() As String = {"N", "My", "Mz"}
            For Ib As Integer = 1 To Estr.ColBarras.Count
                If Not Estr.Barra_EsVertical(Ib) Then Continue For
                If _OSel_0.Checked AndAlso Not Estr.ColBarras(Ib).Selected Then Continue For
                For Combi As Integer = 1 To Estr.ColCombi.Count
                    If Not Estr.ColCombi(Combi).DimSoportes Then Continue For
                    For Extremo As Integer = 0 To 1
                        For k As Integer = 0 To 2
                            NuevaLinea(Ib, Combi, Extremo, Leyes(k), 1, NombreLey(k) & " máx")
                            NuevaLinea(Ib, Combi, Extremo, Leyes(k), 2, NombreLey(k) & " mín")
                        Next
                    Next
                Next
            Next
            LInf.Text = LV.Items.Count & " líneas"
            If LV.Items.Count = 0 Then MsgBox("No hay pilares (barras verticales) con combinaciones para dimensionar soportes")
        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub BSegundoOrden_Click(sender As Object, e As EventArgs) Handles BSegundoOrden.Click
        If LV.Items.Count = 0 Then MsgBox("Obtenga antes los esfuerzos") : Exit Sub
        EfectosSegundoOrden()
    End Sub

    Private Sub BAsignarArmado_Click(sender As Object, e As EventArgs) Handles BAsignarArmado.Click
        If LV.Items.Count = 0 Then MsgBox("Obtenga antes los esfuerzos") : Exit Sub
        If LV.Items(0).SubItems.Count <= _ColMpz Then EfectosSegundoOrden()
        If RaArmadoDimensionar.Checked AndAlso ColTipos.Count = 0 Then MsgBox("Defina antes los tipos de armado") : Exit Sub
        AsignarArmado()
    End Sub

    Private Sub BResumen_Click(sender As Object, e As EventArgs) Handles BResumen.Click, _MeResumenArmado_1.Click
        Resumen(1)
    End Sub

    Private Sub BResumen_MouseDown(sender As Object, e As MouseEventArgs) Handles BResumen.MouseDown
        If e.Button = MouseButtons.Right Then __Menu.__PopUp(BResumen, MeResumen, e.X, e.Y)
    End Sub

    Private Sub _MeResumenArmado_0_Click(sender As Object, e As EventArgs) Handles _MeResumenArmado_0.Click
        Resumen(0)
    End Sub

    Private Sub _MeResumenArmado_2_Click(sender As Object, e As EventArgs) Handles _MeResumenArmado_2.Click
        Resumen(2)
    End Sub

    ''' <summary>
    ''' Resumen del armado (FListaLv): 0, cada extremo de barra con el tipo de mayor orden de sus
    ''' filas; 1, cada barra; 2, cada barra con la combinación que lo decide.
    ''' </summary>
    Private Function Resumen(Modo As Integer) As Boolean
        Try
            If LV.Items.Count = 0 OrElse LV.Items(0).SubItems.Count <= _ColArmadoNombre Then MsgBox("Calcule antes el armado") : Exit Function
            Dim Filas As New Dictionary(Of String, Integer)
            For i As Integer = 0 To LV.Items.Count - 1
                Dim Clave As String = LV.Items(i).SubItems(_ColBarra).Text
                If Modo = 0 Then Clave &= vbTab & LV.Items(i).SubItems(_ColExtremo).Text
                If Not Filas.ContainsKey(Clave) Then
                    Filas.Add(Clave, i)
                ElseIf OrdenFila(i) > OrdenFila(Filas(Clave)) Then
                    Filas(Clave) = i
                End If
            Next
            Dim F As New FListaLv With {.z_FArmadoSoportes = Me}
            F.NuevoEncabezamiento("Barra", 80, HorizontalAlignment.Left, 12)
            If Modo = 0 Then F.NuevoEncabezamiento("Extremo", 70, HorizontalAlignment.Left, 10)
            F.NuevoEncabezamiento("Sección", 90, HorizontalAlignment.Left, 14)
            F.NuevoEncabezamiento("Armado", 160, HorizontalAlignment.Left, 30)
            F.NuevoEncabezamiento("Tipo armado", 120, HorizontalAlignment.Left, 20)
            If Modo = 2 Then F.NuevoEncabezamiento("Combinación", 120, HorizontalAlignment.Left, 20)
            For Each Par In Filas
                With LV.Items(Par.Value)
                    Dim Linea As String = Par.Key & vbTab & .SubItems(_ColSeccion).Text & vbTab & .SubItems(_ColArmado).Text & vbTab & .SubItems(_ColArmadoNombre).Text
                    If Modo = 2 Then Linea &= vbTab & .SubItems(_ColCombi).Text
                    F.NuevaLinea(Linea)
                End With
            Next
            F.Mostrar(MeResumen.Text & ": " & Choose(Modo + 1, _MeResumenArmado_0.Text, _MeResumenArmado_1.Text, _MeResumenArmado_2.Text))
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>Orden del tipo de armado de la fila; una fila que no cumple pesa más que cualquiera.</summary>
    Private Function OrdenFila(Fila As Integer) As Integer
        Dim s As String = LV.Items(Fila).SubItems(_ColArmadoOrden).Text
        Return If(IsNumeric(s), CInt(s), Integer.MaxValue)
    End Function

    ''' <summary>Momentos de segundo orden (Mpy, Mpz) frente a los del cálculo en los extremos que son apoyo.</summary>
    Private Sub MeResMomentos2Orden_Click(sender As Object, e As EventArgs) Handles MeResMomentos2Orden.Click
        Try
            If LV.Items.Count = 0 OrElse LV.Items(0).SubItems.Count <= _ColMpz Then MsgBox("Calcule antes el efecto de 2º orden") : Exit Sub
            Dim F As New FListaLv With {.z_FArmadoSoportes = Me}
            For Each N As String In {"Barra", "Extremo", "Combinación", "Nd", "Myd", "Mpy", "Mzd", "Mpz"}
                F.NuevoEncabezamiento(N, 80, If(N.StartsWith("M") Or N = "Nd", HorizontalAlignment.Right, HorizontalAlignment.Left), 12)
            Next
            For Each It As ListViewItem In LV.Items
                If Not Estr.Nudo_EstaApoyado(It.SubItems(_ColExtremo).Text.Replace("Nudo", "").A_Integer(False)) Then Continue For
                F.NuevaLinea(It.SubItems(_ColBarra).Text & vbTab & It.SubItems(_ColExtremo).Text & vbTab & It.SubItems(_ColCombi).Text & vbTab &
                             It.SubItems(_ColN).Text & vbTab & It.SubItems(_ColMy).Text & vbTab & It.SubItems(_ColMpy).Text & vbTab &
                             It.SubItems(_ColMz).Text & vbTab & It.SubItems(_ColMpz).Text)
            Next
            F.Mostrar(MeResMomentos2Orden.Text)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFluencia_Click(sender As Object, e As EventArgs) Handles BFluencia.Click
        Try
            Dim S As New BelreMex.EHE08.Fluencia
            S.MostrarPantalla()
            TCoefFluencia.Text = Format(S.CalcularFluencia(0, 0, 0, 0), "0.00")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BParametrosArmado_Click(sender As Object, e As EventArgs) Handles BParametrosArmado.Click
        FAP.ShowDialog()
    End Sub

    Private Sub BParametrosPandeo_Click(sender As Object, e As EventArgs) Handles BParametrosPandeo.Click
        EHE_Pan.MostrarPropiedades()
    End Sub

    ''' <summary>Tipos de armado: se edita el del número dado, o con 0 se añade uno nuevo.</summary>
    Private Sub BTiposArmado_Click(sender As Object, e As EventArgs) Handles BTiposArmado.Click
        Try
            Dim Texto As String = "0"
            If ColTipos.Count > 0 Then
                Dim Lista As String = ""
                For i As Integer = 1 To ColTipos.Count
                    Lista &= vbLf & i & ": " & ColTipos(i).Nombre
                Next
                If Not StrInputBox("Tipo de armado a editar (0: nuevo)" & Lista, Texto, False, False, "", False, False, False, False) Then Exit Sub
            End If
            Dim F As New JaldaFen.FTiposArmadoDef With {.ColTipos = ColTipos, .Indice = Texto.A_Integer(False)}
            If F.Indice > ColTipos.Count Then F.Indice = 0
            F.ShowDialog()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CoTipoSegundoOrden_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoSegundoOrden.SelectedIndexChanged
        ' Con pandeo en cada plano por separado las filas van de dos en dos (NuevaLinea): la lista se rehace.
        ChMyp.Enabled = (CoTipoSegundoOrden.SelectedIndex = 1)
        ChMzp.Enabled = ChMyp.Enabled
        LV.Items.Clear()
    End Sub

    Private Sub OSegundoOrden_CheckedChanged(sender As Object, e As EventArgs) Handles OSegundoOrden_0.CheckedChanged, OSegundoOrden_1.CheckedChanged, OSegundoOrden_2.CheckedChanged
        If Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        FrGeneral.Visible = OSegundoOrden_1.Checked
        FrAproximado.Visible = OSegundoOrden_2.Checked
        FrLongitudes.Visible = Not OSegundoOrden_0.Checked
        PonColumnas()
    End Sub

    Private Sub OSel_CheckedChanged(sender As Object, e As EventArgs) Handles _OSel_0.CheckedChanged, _OSel_1.CheckedChanged
        LV.Items.Clear()
    End Sub

    Private Sub LMaterial_Click(sender As Object, e As EventArgs) Handles LAcero.Click, LHormigon.Click
        EHE_Mat.MostrarPantallaEditar()
        PonMateriales()
    End Sub

    Private Sub LInfo_DoubleClick(sender As Object, e As EventArgs) Handles LInfo.DoubleClick
        If LInfo.Text <> "" Then MsgBox(LInfo.Text)
    End Sub

    ''' <summary>Comprueba el armado de la línea actual y muestra por qué cumple o no.</summary>
    Private Sub MeAnalizarArmado_Click(sender As Object, e As EventArgs) Handles MeAnalizarArmado.Click
        Dim Fila As Integer = FilaActual()
        If Fila < 0 Then Exit Sub
        If LV.Items(Fila).SubItems.Count <= _ColMpz Then EfectosSegundoOrden()
        AsignarArmadoLinea(Fila, False, Nothing)
        LInfo.Text = LV.Items(Fila).SubItems(_ColBarra).Text & ": " & LV.Items(Fila).SubItems(_ColArmado).Text & " " & LV.Items(Fila).SubItems(_ColArmadoNombre).Text
    End Sub

    Private Sub TSM_DiagramaNM_Click(sender As Object, e As EventArgs) Handles TSM_DiagramaNM.Click
        TSM_DiagramaNM_Puntos_Click(sender, e)
    End Sub

    ''' <summary>Cambia la sección de la barra de la línea actual (en la estructura y en sus filas).</summary>
    Private Sub MeCambiarSeccion_Click(sender As Object, e As EventArgs) Handles MeCambiarSeccion.Click
        Try
            Dim Fila As Integer = FilaActual()
            If Fila < 0 Then Exit Sub
            Dim Ib As Integer = DimeNumeroBarra(Fila)
            Dim Texto As String = Format(Estr.ColBarras(Ib).Seccion)
            If Not StrInputBox("Nº de la nueva sección de la barra " & Ib, Texto, False, False, "", False, False, False, False) Then Exit Sub
            Dim NSec As Integer = Texto.A_Integer(False)
            If NSec < 1 Or NSec > Estr.ColSeccion.Count Then MsgBox("Sección incorrecta") : Exit Sub
            Estr.ColBarras(Ib).Seccion = NSec
            For Each It As ListViewItem In LV.Items
                If DimeNumeroBarra(It.SubItems(_ColBarra).Text) = Ib Then It.SubItems(_ColSeccion).Text = NSec & "-" & Estr.ColSeccion(NSec).Nombre
            Next
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeEditarSeccion_Click(sender As Object, e As EventArgs) Handles MeEditarSeccion.Click
        Dim Fila As Integer = FilaActual()
        If Fila < 0 Then Exit Sub
        Dim NSec As Integer = Estr.ColBarras(DimeNumeroBarra(Fila)).Seccion
        If NSec > 0 Then Estr.ColSeccion.PantallaEditar(NSec, True)
    End Sub

    Private Sub SeccionesMenuItem_Click(sender As Object, e As EventArgs) Handles SeccionesMenuItem.Click
        Estr.MostrarListaSecciones()
    End Sub

    ''' <summary>Cambia la longitud de cálculo (Ly y Lz) de las líneas seleccionadas.</summary>
    Private Sub MeCambiarLongi_Click(sender As Object, e As EventArgs) Handles MeCambiarLongi.Click
        If OSegundoOrden_0.Checked Then MsgBox("Sin método de 2º orden no hay longitudes de cálculo") : Exit Sub
        Dim Fila As Integer = FilaActual()
        If Fila < 0 Then Exit Sub
        Dim Texto As String = LV.Items(Fila).SubItems(_ColLy).Text
        If Not StrInputBox("Longitud de cálculo (m)", Texto, False, False, "", False, False, False, False) Then Exit Sub
        Dim L As Double = Texto.A_Double(False)
        For Each It As ListViewItem In LV.SelectedItems
            It.SubItems(_ColLy).Text = Format(L)
            It.SubItems(_ColLz).Text = Format(L)
            It.SubItems(_ColBetaz + 1).Text = Format(StrToDouble(It.SubItems(_ColBetay).Text) * L)
            It.SubItems(_ColBetaz + 2).Text = Format(StrToDouble(It.SubItems(_ColBetaz).Text) * L)
        Next
    End Sub

    ''' <summary>
    ''' Multiplica N, My y Mz de las líneas seleccionadas por un coeficiente; los momentos de 2º
    ''' orden, si ya están, se calculan de nuevo con ellos.
    ''' </summary>
    Private Sub MeIncEsfuerzos_Click(sender As Object, e As EventArgs) Handles MeIncEsfuerzos.Click
        If LV.SelectedItems.Count = 0 Then MsgBox("Seleccione las líneas") : Exit Sub
        Dim Texto As String = "1"
        If Not StrInputBox("Coeficiente por el que multiplicar los esfuerzos de la selección", Texto, False, False, "", False, False, False, False) Then Exit Sub
        Dim Coef As Double = Texto.A_Double(False)
        For Each It As ListViewItem In LV.SelectedItems
            For Each Col As Integer In {_ColN, _ColMy, _ColMz}
                It.SubItems(Col).Text = Format(StrToDouble(It.SubItems(Col).Text) * Coef, Estr.Sesion.FmtEsfuerzos)
            Next
        Next
        If LV.Items(0).SubItems.Count > _ColMpz Then EfectosSegundoOrden()
    End Sub

    Private Sub MeCopiarLista_Click(sender As Object, e As EventArgs) Handles MeCopiarLista.Click
        MITEVEX.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    Private Sub MeExportarAArchivo_Click(sender As Object, e As EventArgs) Handles MeExportarAArchivo.Click
        Dim Archivo As String = FormGuardarArchivo("Exportar listado", "", "*.txt|*.txt")
        If Archivo <> "" Then MITEVEX.Form.Control.LV.ExportarArchivo(LV, Archivo)
    End Sub

#End Region

End Class
