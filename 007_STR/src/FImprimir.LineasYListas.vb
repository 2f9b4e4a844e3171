''' <summary>
''' Escritura de líneas del listado (IMPR_LINEA) y los controles y datos que leen las partes del
''' listado.
''' </summary>
Partial Public Class FImprimir
    Inherits System.Windows.Forms.Form

#Region "Carga"

    ''' <summary>
    ''' Prepara la impresora (la configura TSB_Impresora), las fuentes de títulos, las líneas por
    ''' página y el estado de los controles que dependen de las casillas. Los resultados se eligen
    ''' solo con la estructura calculada.
    ''' </summary>
    Private Sub FImprimir_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _PSettings = New System.Drawing.Printing.PrinterSettings
            MITEVEX.Form.Control.Combo.RellenaFuentes(CoFuenteTitulo)
            ' Sin Arial la fuente queda vacía y CargaFuentes usa Courier New.
            CoFuenteTitulo.SelectedIndex = CoFuenteTitulo.FindStringExact("Arial")
            Num_L_Pag = A_Integer(T_NLP.Text)
            t_header.Visible = ChEncabezamiento.Checked
            FrFlecha.Visible = _chequeo_17.Checked
            p_cargas.Visible = Estr.EstaCalculada
            _ChHipo_0_CheckedChanged(Nothing, Nothing)
            _ChHipo_1_CheckedChanged(Nothing, Nothing)
            _ChHipo_2_CheckedChanged(Nothing, Nothing)
            _ChHipo_3_CheckedChanged(Nothing, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Líneas del listado"

    ''' <summary>
    ''' Escribe una línea en _StrP: Tabulacion espacios y cada columna en Sep caracteres (la primera
    ''' alineada a la izquierda, las demás a la derecha; con Sep = 0 se escriben seguidas). Con
    ''' Num_L_Pag > 0 salta de página al llenarla y, entre filas (Titulo 2), repite en la nueva la
    ''' última cabecera de columnas (Titulo 1). La fuente sigue al tipo de título actual: 0 título, 1 subtítulo, resto
    ''' normal. Devuelve el número de líneas escritas.
    ''' </summary>
    Private Function IMPR_LINEA(ByVal Tabulacion As Integer, ByVal Sep As Integer, Optional ByVal C1 As String = "", Optional ByVal C2 As String = "",
                                Optional ByVal C3 As String = "", Optional ByVal C4 As String = "", Optional ByVal C5 As String = "",
                                Optional ByVal C6 As String = "", Optional ByVal C7 As String = "", Optional ByVal C8 As String = "") As Integer
        Try
            Dim Columnas() As String = {C1, C2, C3, C4, C5, C6, C7, C8}
            ' Las columnas vacías del medio también ocupan su ancho; las del final no se escriben.
            Dim Ultima As Integer = -1
            For i As Integer = 0 To Columnas.Length - 1
                If If(Columnas(i), "") <> "" Then Ultima = i
            Next
            Dim Linea As String = Space(Math.Max(Tabulacion, 0))
            For i As Integer = 0 To Ultima
                Dim Col As String = If(Columnas(i), "")
                If Sep > 0 Then
                    Linea &= STR_PonEspacios(Col, Sep, i > 0) & " "
                Else
                    Linea &= Col
                End If
            Next
            Linea = Linea.TrimEnd

            If Num_L_Pag > 0 AndAlso Contador_Lin >= Num_L_Pag Then
                Salta_Pagina()
                ' La cabecera de columnas se repite sólo en medio de las filas de una tabla.
                If Ultimo_TIT <> "" And Titulo_Act = 2 Then
                    _StrP.DibujaTexto("N", Space(Ultimo_TAB) & Ultimo_TIT, _FuenteSubTitulo)
                    Contador_Lin += 1
                End If
            End If

            Dim Fuente As Font
            Select Case Titulo_Act
                Case 0 : Fuente = _FuenteTitulo
                Case 1
                    Fuente = _FuenteSubTitulo
                    Ultimo_TIT = Linea.Substring(Math.Min(Linea.Length, Math.Max(Tabulacion, 0)))
                    Ultimo_TAB = Math.Max(Tabulacion, 0)
                Case Else : Fuente = _FuenteNormal
            End Select
            _StrP.DibujaTexto("N", Linea, Fuente)
            Contador_Lin += 1
            Return 1
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#End Region

#Region "Controles de la ficha de resultados"

    ''' <summary>Casilla de la ley I (1 Nx ... 6 Mz).</summary>
    Private Function DimeCheckBoxDiagrama(ByVal I As Integer) As CheckBox
        Select Case I
            Case 1 : Return _o_diagram_1
            Case 2 : Return _o_diagram_2
            Case 3 : Return _o_diagram_3
            Case 4 : Return _o_diagram_4
            Case 5 : Return _o_diagram_5
            Case 6 : Return _o_diagram_6
        End Select
        Return Nothing
    End Function

    ''' <summary>Casilla del movimiento en la dirección global I (1 X, 2 Y, 3 Z).</summary>
    Private Function DimeCheckBoxMovimiento(ByVal I As Integer) As CheckBox
        Select Case I
            Case 1 : Return _o_movim_1
            Case 2 : Return _o_movim_2
            Case 3 : Return _o_movim_3
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Casilla del tipo de hipótesis Tipo (0 estados, 1 envolventes, 2 combinaciones, 3
    ''' envolventes de combinaciones), con la de "Todos" y la lista de números de ese tipo.
    ''' </summary>
    Private Function DimeCheckBoxHipotesis(ByVal Tipo As Integer, ByRef ChTodos As CheckBox, ByRef TNumeros As TextBox) As CheckBox
        Select Case Tipo
            Case 0 : ChTodos = _ChTodos_0 : TNumeros = _TNumeroHipo_0 : Return _ChHipo_0
            Case 1 : ChTodos = _ChTodos_1 : TNumeros = _TNumeroHipo_1 : Return _ChHipo_1
            Case 2 : ChTodos = _ChTodos_2 : TNumeros = _TNumeroHipo_2 : Return _ChHipo_2
            Case 3 : ChTodos = _ChTodos_3 : TNumeros = _TNumeroHipo_3 : Return _ChHipo_3
        End Select
        Return Nothing
    End Function

#End Region

#Region "Datos de resultados"

    ''' <summary>
    ''' Reacción del grupo Grupo en la dirección Gdl (1 a 6): la suma de las reacciones máxima y
    ''' mínima de sus nudos apoyados. False si el grupo no tiene nudos apoyados.
    ''' </summary>
    Private Function DimeReaccionGrupo(ByVal Grupo As Integer, ByVal Gdl As Integer, ByVal Tipo As Integer, ByVal Est As Integer,
                                       ByRef RMax As Double, ByRef RMin As Double) As Boolean
        Try
            RMax = 0
            RMin = 0
            Dim Hay As Boolean
            For Each El As CElemGrupo In Estr.ColGrupos(Grupo).ColElemGrupo
                ' Tipo 1 son nudos y 2 barras (FGrupos).
                If El.Tipo = 1 AndAlso Estr.Nudo_EstaApoyado(El.Numero) Then
                    Dim R1, R2 As Double
                    If Estr.CalcReaccion(El.Numero, Gdl, Tipo, Est, R1, R2) Then
                        RMax += R1
                        RMin += R2
                        Hay = True
                    End If
                End If
            Next
            Return Hay
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Para cada barra, el mayor desplazamiento relativo a la cuerda en las direcciones marcadas
    ''' (FrFlecha) para la hipótesis Tipo, Est y la relación longitud / desplazamiento.
    ''' </summary>
    Private Sub Impr_L_Flecha(ByVal Device As Integer, ByVal Tipo As Integer, ByVal Est As Integer)
        Try
            Dim Dir() As CheckBox = {Nothing, _ChF_1, _ChF_2, _ChF_3}
            Call Titulo(0)
            IMPR_LINEA(0, 0, "")
            IMPR_LINEA(TB_TIT, 0, If(Estr.Sesion.Idioma = Idioma.Ingles, "LENGTH / DEFLECTION   ", "LONGITUD / FLECHA   ") & Estr.DimeNombreHipotesis(Tipo, Est))
            IMPR_LINEA(0, 0, "")
            Call Titulo(1)
            Dim Cab As New List(Of String) From {If(Estr.Sesion.Idioma = Idioma.Ingles, "Member", "Barra")}
            For j As Integer = 1 To 3
                If Dir(j).Checked Then
                    Cab.Add("f" & "XYZ".Substring(j - 1, 1) & "(" & Estr.Ud_Longitud & ")")
                    Cab.Add("L/f" & "XYZ".Substring(j - 1, 1))
                End If
            Next
            IMPR_LINEA(tb, Sep, Cab(0), Cab.ElementAtOrDefault(1), Cab.ElementAtOrDefault(2), Cab.ElementAtOrDefault(3), Cab.ElementAtOrDefault(4), Cab.ElementAtOrDefault(5), Cab.ElementAtOrDefault(6))
            Call Titulo(2)
            Dim Npi As Integer = Math.Max(Estr.NPI, 1)
            For Ib As Integer = 1 To Estr.ColBarras.Count
                If ChSoloSeleccion.Checked = False Or Estr.ColBarras(Ib).Selected Then
                    Dim L As Double = Estr.ColBarras(Ib).L
                    Dim EI1 As Double = Estr.Barra_Inercia(Ib, 5)
                    Dim EI2 As Double = Estr.Barra_Inercia(Ib, 6)
                    Dim Fila As New List(Of String) From {Format(Ib, "")}
                    For j As Integer = 1 To 3
                        If Dir(j).Checked Then
                            Dim V0, V1, Vx, Vmin, F As Double
                            Estr.DimeValorMovimientoDireccion(V0, Vmin, j, Tipo, Est, 0, Ib, 0, EI1, EI2)
                            Estr.DimeValorMovimientoDireccion(V1, Vmin, j, Tipo, Est, 0, Ib, L, EI1, EI2)
                            For k As Integer = 1 To Npi - 1
                                Dim X As Double = L * k / Npi
                                Estr.DimeValorMovimientoDireccion(Vx, Vmin, j, Tipo, Est, 0, Ib, X, EI1, EI2)
                                ' Flecha: desplazamiento respecto a la recta que une los extremos.
                                Dim Rel As Double = Math.Abs(Vx - (V0 + (V1 - V0) * X / L))
                                If Rel > F Then F = Rel
                            Next
                            Fila.Add(Format(F, Estr.Sesion.FmtDesplazamientos))
                            Fila.Add(If(F > 0, Format(L / F, "0"), "-"))
                        End If
                    Next
                    IMPR_LINEA(tb, Sep, Fila(0), Fila.ElementAtOrDefault(1), Fila.ElementAtOrDefault(2), Fila.ElementAtOrDefault(3), Fila.ElementAtOrDefault(4), Fila.ElementAtOrDefault(5), Fila.ElementAtOrDefault(6))
                End If
            Next
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Listas"

    ''' <summary>
    ''' Lista en pantalla (FListaLv) de las leyes marcadas a lo largo de las barras para la
    ''' hipótesis actual de la estructura, en N puntos por barra (t_y).
    ''' </summary>
    Private Sub ListaLeyLargoBarras()
        Try
            Dim Tipo As Integer = Estr.HipotesisActualTipo
            Dim Est As Integer = Estr.HipotesisActualNumero
            If Est <= 0 Then
                MsgBox("Seleccione una hipótesis en la ventana principal")
                Exit Sub
            End If
            Dim Nombres() As String = {"", "Nx", "Qy", "Qz", "Tx", "My", "Mz"}
            Dim N As Integer = Math.Max(t_y.Text.A_Integer(False), 2)
            Using F As New FListaLv
                F.LV.View = View.Details
                F.LV.Columns.Add("Barra")
                F.LV.Columns.Add("x(" & Estr.Ud_Longitud & ")")
                For i As Integer = 1 To 6
                    If DimeCheckBoxDiagrama(i).Checked Then
                        F.LV.Columns.Add(Nombres(i) & " máx")
                        F.LV.Columns.Add(Nombres(i) & " mín")
                    End If
                Next
                For Ib As Integer = 1 To Estr.ColBarras.Count
                    If ChSoloSeleccion.Checked = False Or Estr.ColBarras(Ib).Selected Then
                        Dim L As Double = Estr.ColBarras(Ib).L
                        For k As Integer = 0 To N - 1
                            Dim X As Double = L * k / (N - 1)
                            Dim Linea As String = Format(Ib, "") & vbTab & Format(X, Estr.Sesion.FmtDistancia)
                            For i As Integer = 1 To 6
                                If DimeCheckBoxDiagrama(i).Checked Then
                                    Dim VMax, VMin As Double
                                    Estr.DimeValorEsfuerzoPunto(VMax, VMin, Tipo, Est, i, Ib, X)
                                    Linea &= vbTab & Format(VMax, Estr.Sesion.FmtEsfuerzos) & vbTab & Format(VMin, Estr.Sesion.FmtEsfuerzos)
                                End If
                            Next
                            F.NuevaLinea(Linea)
                        Next
                    End If
                Next
                F.Mostrar("Leyes a lo largo de las barras - " & Estr.DimeNombreHipotesis(Tipo, Est))
            End Using
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Lista en pantalla (FListaLv) de las reacciones de los nudos apoyados para la hipótesis actual.</summary>
    Private Sub ListaReacciones()
        Try
            Dim Tipo As Integer = Estr.HipotesisActualTipo
            Dim Est As Integer = Estr.HipotesisActualNumero
            If Est <= 0 Then
                MsgBox("Seleccione una hipótesis en la ventana principal")
                Exit Sub
            End If
            Dim Nombres() As String = {"", "Vx", "Vy", "Vz", "Gx", "Gy", "Gz"}
            Using F As New FListaLv
                F.LV.View = View.Details
                F.LV.Columns.Add("Nudo")
                For j As Integer = 1 To 6
                    If Estr.OrdG(j) <> 0 Then
                        F.LV.Columns.Add(Nombres(j) & " máx")
                        F.LV.Columns.Add(Nombres(j) & " mín")
                    End If
                Next
                For i As Integer = 1 To Estr.ColNudos.Count
                    If (ChSoloSeleccion.Checked = False Or Estr.ColNudos(i).Selected) AndAlso Estr.Nudo_EstaApoyado(i) Then
                        Dim Linea As String = Format(i, "")
                        For j As Integer = 1 To 6
                            If Estr.OrdG(j) <> 0 Then
                                Dim RMax, RMin As Double
                                Estr.CalcReaccion(i, j, Tipo, Est, RMax, RMin)
                                Linea &= vbTab & Format(RMax, Estr.Sesion.FmtEsfuerzos) & vbTab & Format(RMin, Estr.Sesion.FmtEsfuerzos)
                            End If
                        Next
                        F.NuevaLinea(Linea)
                    End If
                Next
                F.Mostrar("Reacciones - " & Estr.DimeNombreHipotesis(Tipo, Est))
            End Using
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

End Class
