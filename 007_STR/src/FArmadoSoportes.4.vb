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
                Case "T" : Nd_kN = Nd * 9.80665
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

End Class
