' Prints the results report blocks for a structural model: section properties, force, displacement
' and stress laws along members, support reactions per node and per group, and deflection laws for
' the chosen hypotheses. Each block calls Titulo(0) before its heading, Titulo(1) before its
' column header and Titulo(2) before its data rows. Titulo stores that level in Titulo_Act so
' Salta_Pagina can print it again after a page break. Member laws pass through imprimir_VAL_ley
' (header), I_LEY_BARRA (max/min passes), I_LEY_BARRA_FINAL (sampling points) and
' DimeTextoLeyBarraX (one row of values). The header and the rows must list the same components in
' the same order.
Imports SW.Util
Imports SL.Datos
Imports TallaVik.Extensiones

Partial Public Class FImprimir
    Inherits System.Windows.Forms.Form

#Region "Impresion de datos"

    ''' <summary>
    ''' Prints a heading, a header row and then one row per entry of ColSeccion, walking it 1-based:
    ''' index, area, the two inertias, the torsion constant and the name.
    ''' </summary>
    Private Sub I_section(ByVal Dev As Integer)
        Try
            Dim txt As String = ""
            ' If the language is neither English nor Spanish, txt stays empty and an empty title
            ' line is printed.
            Select Case Estr.Sesion.Idioma
                Case Idioma.Ingles
                    txt = "GEOMETRY PROPERTIES FOR THE SECTIONS"
                Case Idioma.Español
                    txt = "PROPIEDADES GEOMETRICAS DE LAS SECCIONES"
            End Select
            ' Level 0 runs the page-fit check in Titulo before the heading, so a new block does
            ' not start with fewer than about ten lines left.
            Call Titulo(0)
            IMPR_LINEA(0, 0, "")
            IMPR_LINEA(TB_TIT, Sep, txt)
            IMPR_LINEA(0, 0, "")

            'Impresion de datos
            Call Titulo(1)
            ' Units are joined onto each label, so Ud_Longitud "m" gives the headers "A(m²)",
            ' "Iy(m^4)" and so on.
            IMPR_LINEA(tb, Sep, "Nº", "A(" & Estr.Ud_Longitud & "²)", "Iy(" & Estr.Ud_Longitud & "^4)", "Iz(" & Estr.Ud_Longitud & "^4)", "Jx(" & Estr.Ud_Longitud & "^4)", "Nombre")

            Call Titulo(2)
            For i = 1 To Estr.ColSeccion.Count
                With Estr.ColSeccion.Item(i)
                    ' I1 goes under Iy and I2 under Iz, matching the header order; PPI formats
                    ' each value to the column width Sep.
                    IMPR_LINEA(tb, Sep, Format(i, ""), PPI(.A, Sep), PPI(.I1, Sep), PPI(.I2, Sep), PPI(.J, Sep), Format(.Nombre, ""))
                End With
            Next

            IMPR_LINEA(0, 0, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new page and prints the current title level on it again. Contador_Lin is reset only
    ''' after Titulo runs, so any change Titulo(0) makes to the counter, which is based on the old
    ''' page's count, is overwritten and the new page counts from 1.
    ''' </summary>
    Private Sub Salta_Pagina()
        Dim TIMP As Integer
        TIMP = Titulo_Act
        Call NuevaPagina()
        Call Titulo(TIMP)
        Contador_Lin = 1
    End Sub
    ''' <summary>
    ''' Any error from the print object is reported and swallowed, so the caller goes on as if the
    ''' page had been added.
    ''' </summary>
    Private Sub NuevaPagina()
        Try
            _StrP.NuevoObjeto("N", "S")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Records the title level. For level 0 it checks the lines left on the page: with Num_L_Pag =
    ''' 60 and Contador_Lin = 52, 8 ≤ 10, so the counter becomes 59 and Ultimo_TIT is cleared. With
    ''' Contador_Lin = 45, 15 &gt; 10 and nothing changes. It returns False only if an exception was
    ''' caught.
    ''' </summary>
    Private Function Titulo(ByVal I As Integer) As Boolean
        Try
            Titulo_Act = I  'Ultimo titulo generado
            'Solo comprueba si debe saltar de pagina en el caso de que el tipo de titulo sea de barra
            If I = 0 And Num_L_Pag - Contador_Lin <= 10 Then
                Contador_Lin = Num_L_Pag - 1
                Ultimo_TIT = ""
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prints the heading and column header for one law type, then the rows of each member through
    ''' I_LEY_BARRA. Ley_Mov 0 means forces (6 components), -1 displacements (3) and 2 stresses (4).
    ''' The label and flag arrays are used from index 1; index 0 is left unused. For any other
    ''' Ley_Mov value n_p_c stays 0, so the header has only the member and x columns.
    ''' </summary>
    Private Sub imprimir_VAL_ley(ByVal Dev As Integer, ByVal Tipo As Integer, ByVal Est As Integer, ByVal Ley_Mov As Integer)
        Try
            Dim i, n_p_c As Integer
            Dim comando As String = ""
            Dim Max As Integer

            Dim str As String
            Dim str1, str2, str7, str8 As String
            Dim txt_n_p_c() As String = Nothing
            Dim l_d() As Boolean = Nothing

            Select Case Ley_Mov
                Case 0 '---> ESFUERZOS
                    ReDim txt_n_p_c(6), l_d(6)
                    txt_n_p_c(1) = "Nx(" & Estr.Ud_Fza & ")"
                    txt_n_p_c(2) = "Qy(" & Estr.Ud_Fza & ")"
                    txt_n_p_c(3) = "Qz(" & Estr.Ud_Fza & ")"
                    txt_n_p_c(4) = "Tx(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"
                    txt_n_p_c(5) = "My(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"
                    txt_n_p_c(6) = "Mz(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"

                    n_p_c = 6
                    For i = 1 To 6
                        ' The force components shown are whichever diagram checkboxes are ticked;
                        ' I_LEY_BARRA_FINAL reads the same checkboxes, which keeps the header and
                        ' the rows in line.
                        l_d(i) = DimeCheckBoxDiagrama(i).Checked
                    Next

                    Select Case Estr.Sesion.Idioma
                        Case Idioma.Ingles : comando = "MEMBER FORCES"
                        Case Else : comando = "ESFUERZOS A LO LARGO DE LAS BARRAS"
                    End Select

                Case -1 '-----> MOVIMIENTOS
                    ReDim txt_n_p_c(3), l_d(3)
                    txt_n_p_c(1) = "Disp.X(" & Estr.Ud_Longitud & ")"
                    txt_n_p_c(2) = "Disp.Y(" & Estr.Ud_Longitud & ")"
                    txt_n_p_c(3) = "Disp.Z(" & Estr.Ud_Longitud & ")"

                    n_p_c = 3
                    For i = 1 To 3
                        l_d(i) = DimeCheckBoxMovimiento(i).Checked
                    Next

                    Select Case Estr.Sesion.Idioma
                        Case Idioma.Ingles : comando = "DISPLACEMENTS ALONG MEMBERS"
                        Case Idioma.Español : comando = "MOVIMIENTOS A LO LARGO DE LAS BARRAS"
                    End Select

                Case 2 'TENSIONES
                    ReDim txt_n_p_c(4), l_d(4)
                    txt_n_p_c(1) = "Tz-(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & "²)"
                    txt_n_p_c(2) = "Tz+(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & "²)"
                    txt_n_p_c(3) = "Ty-(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & "²)"
                    txt_n_p_c(4) = "Ty+(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & "²)"

                    n_p_c = 4
                    For i = 1 To 4
                        ' All four stress columns are always shown, with no checkbox.
                        l_d(i) = True
                    Next

                    Select Case Estr.Sesion.Idioma
                        Case Idioma.Ingles : comando = "STRESSES"
                        Case Else : comando = "TENSIONES A LO LARGO DE LAS BARRAS"
                    End Select
            End Select


            'PUEDE EXISTIR EL CASO EN EL QUE SE HAYA CALCULADO LA ENVOLVENTE Y NO EXISTA
            Select Case Tipo
                ' Tipo 0 (single case) has one value per point. Tipos 1 and 3 (envelopes) have max
                ' and min. A combination (2) has both only when it holds envelopes. I_LEY_BARRA
                ' repeats this rule and the two must match.
                Case 0 : Max = 0
                Case 1, 3 : Max = 1
                Case 2
                    Max = 0
                    If Estr.ColCombi.Item(Est).TieneEnvolventes Then Max = 1
            End Select

            ' The (MAX.) or (MIN.) suffix is added only when exactly one of the two boxes is
            ' ticked. When both are ticked, I_LEY_BARRA labels each block instead; when neither is
            ' ticked, nothing is added.
            If Max = 1 Then
                'Añade texto al titulo
                If _ChMaxMin_0.Checked And _ChMaxMin_1.Checked Then
                    'No añade ningun mensaje en este caso
                Else
                    If _ChMaxMin_0.Checked Then
                        comando &= " (MAX.)"
                    ElseIf _ChMaxMin_1.Checked Then
                        comando &= " (MIN.)"
                    End If
                End If

            End If

            Select Case Estr.Sesion.Idioma
                Case Idioma.Ingles
                    str = "Case: " : str1 = "Member" : str2 = "Combination: "
                    str7 = "Loading Cases Envelope  nº" : str8 = "Combinations Envelope  nº"
                Case Else
                    str = "Estado: " : str1 = "Barra" : str2 = "Combinación: "
                    str7 = "Envolvente de estados  nº" : str8 = "Envolvente de combinaciones  nº"
            End Select
            Dim str4 As String = "x(" & Estr.Ud_Longitud & ")"

            Call Titulo(0)
            IMPR_LINEA(0, 0, "")
            IMPR_LINEA(TB_TIT, 0, comando)
            ' A Tipo outside 0..3 prints no subtitle line.
            Select Case Tipo
                Case 0 : IMPR_LINEA(TB_TIT, 0, str & " " & Estr.DimeNombreHipotesis(Tipo, Est))
                Case 1 : IMPR_LINEA(TB_TIT, 0, str7 & " " & Estr.DimeNombreHipotesis(Tipo, Est))
                Case 2 : IMPR_LINEA(TB_TIT, 0, str2 & " " & Estr.DimeNombreHipotesis(Tipo, Est))
                Case 3 : IMPR_LINEA(TB_TIT, 0, str8 & " " & Estr.DimeNombreHipotesis(Tipo, Est))
            End Select

            IMPR_LINEA(0, 0, "")

            'Comprueba si debe mostrar alguna Ley de concomitantes
            Dim factor_fza_conc As Integer
            Dim txt_conc As String = ""
            ' LeyConcomitante is brought into 1..6 by taking away 6 up to twice: 14 → 8 → 2, which
            ' picks the Qy label. This holds for values up to 18.
            If Ley_Mov = 0 Then
                If Estr.LeyConcomitante > 0 Then
                    factor_fza_conc = Estr.LeyConcomitante
                    If factor_fza_conc > 6 Then factor_fza_conc = factor_fza_conc - 6
                    If factor_fza_conc > 6 Then factor_fza_conc = factor_fza_conc - 6

                    If factor_fza_conc > 0 Then
                        IMPR_LINEA(TB_TIT, 0, "Esfuerzos concomitantes del " & Estr.LeyConcomitanteNombre)
                        IMPR_LINEA(0, 0, "")
                        ' The reference column is built before the loop below adds "conc" to each
                        ' label, so its header keeps the plain component name. DimeTextoLeyBarraX
                        ' likewise puts this value first in each row.
                        txt_conc = STR_PonEspacios(txt_n_p_c(factor_fza_conc), Sep, True, False)
                    End If
                End If
            End If

            Call Titulo(1)
            ' When a concomitant law is active, every component label gets the "conc" suffix. Only
            ' the ticked components are added after the optional reference column.
            For i = 1 To n_p_c
                If factor_fza_conc > 0 Then txt_n_p_c(i) &= "conc"
                If l_d(i) Then txt_conc &= STR_PonEspacios(txt_n_p_c(i), Sep, True, False)
            Next

            IMPR_LINEA(tb, Sep, str1, str4, txt_conc)

            Call Titulo(2)
            For i = 1 To Estr.ColBarras.Count
                ' With "selection only" unticked every member is printed; otherwise only members
                ' marked Selected. LInfo shows the current member index as progress.
                If ChSoloSeleccion.CheckState = CheckState.Unchecked Or Estr.ColBarras.Item(i).Selected Then
                    LInfo.Text = i
                    Call I_LEY_BARRA(Dev, i, Tipo, Est, Ley_Mov)
                End If
            Next

            IMPR_LINEA(0, 0, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the value columns of one row at local coordinate X on member Ib, each padded to width
    ''' Sep. Max = -1 picks the first of the two values each lookup returns, and any other value
    ''' picks the second. I_LEY_BARRA passes -1 for its max or single pass and 0 for its min pass.
    ''' </summary>
    Private Function DimeTextoLeyBarraX(ByVal TLC As Integer, ByVal Tipo As Integer, ByVal Est As Integer, ByVal Ib As Integer, ByVal X As Double, ByVal n_p_c As Integer, ByVal l_d() As Boolean, ByVal Ley_Mov As Integer, ByVal EI1 As Double, ByVal EI2 As Double, ByVal Max As Integer) As String
        'Genera el texto para la impresión de la linea

        Dim txt As String = ""

        Dim valor_conc As Double = 0
        Dim valor_no_conc As Double = 0
        Dim fmt_E As String

        ' The format is set again on every call because the displacement branch below changes it
        ' for the rest of this call.
        fmt_E = Estr.Sesion.FmtEsfuerzos

        'IMPRESION DE EC
        If TLC > 0 Then 'Hay impresión de EC
            ' TLC > 0 only for force laws with a concomitant law set, because I_LEY_BARRA_FINAL
            ' leaves it 0 for the other law types.
            Call Estr.DimeValorEsfuerzoPunto(valor_conc, valor_no_conc, Tipo, Est, TLC, Ib, X)

            ' LeyConcomitanteTipo 1 prints the first value and 2 prints the second. Tipo 3 prints
            ' whichever has the larger absolute value and 4 the smaller, with a tie going to the
            ' first. With -5 and 3, Tipo 3 prints -5 and Tipo 4 prints 3. Any other type adds no
            ' column.
            Select Case Estr.LeyConcomitanteTipo
                Case 1 : txt &= STR_PonEspacios(Format(valor_conc, fmt_E), Sep, True, False)
                Case 2 : txt &= STR_PonEspacios(Format(valor_no_conc, fmt_E), Sep, True, False)
                Case 3
                    If Math.Max(Math.Abs(valor_conc), Math.Abs(valor_no_conc)) = Math.Abs(valor_conc) Then
                        'El valor maximo absoluto es el concomitante

                        txt &= STR_PonEspacios(Format(valor_conc, fmt_E), Sep, True, False)
                    Else
                        txt &= STR_PonEspacios(Format(valor_no_conc, fmt_E), Sep, True, False)
                    End If

                Case 4
                    If Math.Min(Math.Abs(valor_conc), Math.Abs(valor_no_conc)) = Math.Abs(valor_conc) Then
                        'El valor minimo absoluto es el concomitante

                        txt &= STR_PonEspacios(Format(valor_conc, fmt_E), Sep, True, False)
                    Else
                        txt &= STR_PonEspacios(Format(valor_no_conc, fmt_E), Sep, True, False)
                    End If

            End Select
        End If

        For j = 1 To n_p_c
            If l_d(j) Then
                Select Case Ley_Mov
                    Case 0 '---> PUNTOS CONCOMITANTES
                        ' Along with component j, this passes the concomitant settings (law, type,
                        ' given section, member and position) for the lookup.
                        Call Estr.DimeValorEsfuerzoPunto(valor_conc, valor_no_conc, Tipo, Est, j, Ib, X, Estr.LeyConcomitante, Estr.LeyConcomitanteTipo, Estr.LeyConcomitanteSeccionDada, Estr.LeyConcomitanteSecBarra, Estr.LeyConcomitanteSec_x)
                    Case -1 '---> MOVIMIENTOS
                        ' Both arrays cover indices 0..3 and are filled for component j; only
                        ' index j is read back. The displacement format then applies to this and
                        ' all later columns of the row.
                        Dim q1() As Double = New Double(3) {}, q2() As Double = New Double(3) {}
                        Call Estr.DimeValorMovimientoPunto(q1, q2, j, Tipo, Est, 0, Ib, X, EI1, EI2, False)
                        valor_conc = q1(j)
                        valor_no_conc = q2(j)

                        fmt_E = Estr.Sesion.FmtDesplazamientos

                    Case 2 '---> TENSIONES
                        'SIEMPRE SE DAN LOS 4 PUNTOS DE GAUSS

                        'CALCULO LAS TENSIONES
                        Dim p_tens As Integer = Estr.LeyTensionesFibra
                        Dim rec_tens, rec_sup_izq_y, rec_sup_izq_z, rec_inf_der_y, rec_inf_der_z As Double
                        ' The section properties come from the member's section. LeyTensionesX is
                        ' called only when PropCalcTensiones returns True.
                        If PropCalcTensiones(Estr.ColSeccion.Item(Estr.ColBarras.Item(Ib).Seccion), p_tens, rec_sup_izq_y, rec_sup_izq_z, rec_inf_der_y, rec_inf_der_z, rec_tens) Then
                            Call LeyTensionesX(Estr, valor_conc, valor_no_conc, Tipo, Est, j, Ib, X, rec_sup_izq_y, rec_sup_izq_z, rec_inf_der_y, rec_inf_der_z, rec_tens)
                        End If

                End Select
                If Max = -1 Then
                    txt &= STR_PonEspacios(Format(valor_conc, fmt_E), Sep, True, False)
                Else
                    txt &= STR_PonEspacios(Format(valor_no_conc, fmt_E), Sep, True, False)
                End If
            End If
        Next

        DimeTextoLeyBarraX = txt
    End Function

    ''' <summary>
    ''' Chooses how many blocks to print for one member. It prints one block, or a max block and/or
    ''' a min block, each through I_LEY_BARRA_FINAL.
    ''' </summary>
    Private Sub I_LEY_BARRA(ByVal Dev As Integer, ByVal Ib As Integer, ByVal Tipo As Integer, ByVal Est As Integer, ByVal Ley_Mov As Integer)
        Try
            Dim Max As Integer
            Dim txt_max, txt_min As String
            Dim blanco As String
            txt_max = "" : txt_min = ""

            ' The label indent is Sep - 7 spaces: Sep = 12 gives 5 spaces, and Sep of 7 or less
            ' falls back to two spaces.
            If Sep - 7 > 0 Then
                blanco = Space(Sep - 7)
            Else
                blanco = "  "
            End If


            ' Labels are set only when both boxes are ticked. With one box ticked they stay empty,
            ' because the heading already carries the (MAX.) or (MIN.) suffix.
            If _ChMaxMin_0.Checked And _ChMaxMin_1.Checked Then
                Select Case Estr.Sesion.Idioma
                    Case Idioma.Ingles : txt_max = blanco & "(Max. values)" : txt_min = blanco & "(Min. values)"
                    Case Else : txt_max = blanco & "(Valores máximos)" : txt_min = blanco & "(Valores mínimos)"
                End Select

            End If

            Select Case Tipo
                Case 0 : Max = 0
                Case 1, 3 : Max = 1
                Case 2
                    Max = 0
                    If Estr.ColCombi.Item(Est).TieneEnvolventes Then Max = 1
            End Select


            'Si calculo ley de concomitantes-> no tengo en cuenta Max/_Min
            If Ley_Mov = 0 Then
                ' A concomitant force law always prints one block of first values, whatever the
                ' max/min boxes say.
                If Estr.LeyConcomitante > 0 Then
                    Max = 0
                End If
            End If

            ' Max 0 gives one pass with -1, taking the first values. With Max 1, the max pass uses
            ' -1 and the min pass uses 0, taking the second values. If neither box is ticked,
            ' nothing is printed for this member.
            Select Case Max
                Case 0 : Call I_LEY_BARRA_FINAL(Dev, Ib, Tipo, Est, -1, Ley_Mov)
                Case 1
                    If _ChMaxMin_0.Checked Then
                        IMPR_LINEA(tb, Sep, txt_max)
                        Call I_LEY_BARRA_FINAL(Dev, Ib, Tipo, Est, -1, Ley_Mov)
                    End If
                    If _ChMaxMin_1.Checked Then
                        IMPR_LINEA(tb, Sep, txt_min)
                        Call I_LEY_BARRA_FINAL(Dev, Ib, Tipo, Est, 0, Ley_Mov)
                    End If
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Samples member Ib along its length and prints one row per point. The component flags here
    ''' must match the ones imprimir_VAL_ley used for the header.
    ''' </summary>
    Private Sub I_LEY_BARRA_FINAL(ByVal Dev As Integer, ByVal Ib As Integer, ByVal Tipo As Integer, ByVal Est As Integer, ByVal Max As Integer, ByVal Ley_Mov As Integer)
        Try
            Dim n_p_c As Integer
            Dim i As Integer
            Dim X As Double
            Dim L, Despl As Double
            Dim Siguiente As Boolean
            Dim t_f As Boolean = True
            Dim str As String

            Dim Fin_d, Num_Div As Integer
            Dim str1, str2 As String
            Dim l_d() As Boolean = Nothing
            Dim LeyConcom As Integer

            Select Case Ley_Mov
                Case 0 '----> ESFUERZOS
                    n_p_c = 6

                    ReDim l_d(6)
                    For i = 1 To 6
                        l_d(i) = DimeCheckBoxDiagrama(i).Checked
                    Next

                    ' LeyConcom is set only for forces and stays 0 otherwise, so displacement and
                    ' stress rows get no reference column.
                    LeyConcom = Estr.LeyConcomitante

                Case -1 '----> MOVIMIENTOS
                    n_p_c = 3
                    ReDim l_d(3)
                    For i = 1 To 3
                        l_d(i) = DimeCheckBoxMovimiento(i).Checked
                    Next

                Case 2 '-----> TENSIONES
                    n_p_c = 4
                    ReDim l_d(4)
                    For i = 1 To 4
                        l_d(i) = True
                    Next

            End Select

            'DIMENSIONES
            L = Estr.ColBarras.Item(Ib).L
            str1 = Format(Ib, "")
            If ChNombre.Checked Then str1 &= "-" & Estr.ColBarras.Item(Ib).Nombre
            ' These two inertia values are used only by the displacement lookup.
            Dim EI1 As Double = Estr.Barra_Inercia(Ib, 5)
            Dim EI2 As Double = Estr.Barra_Inercia(Ib, 6)

            ' Compares o_x.Checked with True, so a ticked o_x means sampling by number of points
            ' and an unticked one means sampling by step distance.
            Select Case o_x.Checked
                Case t_f 'Tipo de calculo por nº de puntos
                    Fin_d = TallaVik.A_Integer(t_x.Text, False)

                    ' At least two points are needed because the spacing divides by Fin_d - 1. The
                    ' message and exit happen inside the per-member call, so bad input shows the
                    ' message once for each member.
                    If Fin_d <= 1 Then
                        Call MsgBox("Nº de puntos no válido.")
                        Exit Sub
                    End If

                    Num_Div = Fin_d - 1

                    For nnp = 0 To Num_Div
                        'X COORDENADA EN EL SISTEMA LOCAL
                        X = (nnp * L) / (Fin_d - 1)
                        str2 = DimeTextoLeyBarraX(LeyConcom, Tipo, Est, Ib, X, n_p_c, l_d, Ley_Mov, EI1, EI2, Max)
                        IMPR_LINEA(tb, Sep, str1, Format(X, Estr.Sesion.FmtDistancia), str2)
                    Next
                Case Else 'tipo de calculo por distancia
                    Despl = TallaVik.A_Double(t_y.Text, False)
                    ' A step of zero or less would never reach L, so it is rejected.
                    If Despl <= 0 Then MsgBox("Distancia no válida") : Exit Sub
                    X = 0
                    ' Prints X = 0 and then every step. A step that reaches or passes L is clamped
                    ' to L, and Siguiente stops the loop after that row. L = 5 and Despl = 2 give
                    ' 0, 2, 4, 5; L = 4 gives 0, 2, 4.
                    Do
                        str = DimeTextoLeyBarraX(LeyConcom, Tipo, Est, Ib, X, n_p_c, l_d, Ley_Mov, EI1, EI2, Max)
                        IMPR_LINEA(tb, Sep, str1, Format(X, Estr.Sesion.FmtDistancia), str)

                        If Siguiente Then Exit Do
                        X = X + Despl

                        If X >= L Then
                            X = L
                            Siguiente = True
                        End If
                    Loop
            End Select
            IMPR_LINEA(0, 0, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Prints reactions for supported nodes, with one column per active degree of freedom (OrdG ≠
    ''' 0). Tipo indexes Max_Min, so it must be in 0..3. It returns True on success and the default
    ''' False after a caught error.
    ''' </summary>
    Private Function I_Reacc(ByVal Tipo As Integer, ByVal Est As Integer, ByVal Dev As Integer) As Boolean
        Try
            Dim i As Integer
            Dim Fy_t, Fy_c As Double
            Dim Max As Boolean

            Dim vfuerzo(6) As String

            ' Tipo 0 leaves Max False, so a single case prints one row per node.
            If Tipo = 1 Or Tipo = 3 Then
                Max = True
            ElseIf Tipo = 2 Then
                Max = Estr.ColCombi.Item(Est).TieneEnvolventes
            End If

            vfuerzo(1) = "Vx(" & Estr.Ud_Fza & ")"
            vfuerzo(2) = "Vy(" & Estr.Ud_Fza & ")"
            vfuerzo(3) = "Vz(" & Estr.Ud_Fza & ")"
            vfuerzo(4) = "Gx(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"
            vfuerzo(5) = "Gy(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"
            vfuerzo(6) = "Gz(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"

            Dim st, st1 As String
            Dim Max_Min() As String = New String(3) {}

            Select Case Estr.Sesion.Idioma
                Case Idioma.Ingles : st = "REACTIONS   " : st1 = "Node: "
                    Max_Min(0) = "Case: " : Max_Min(1) = "Envelope: "
                    Max_Min(2) = "Combination: " : Max_Min(3) = "Comb. envelope: "
                Case Else : st = "REACCIONES  " : st1 = "Nudo: "
                    Max_Min(0) = "Estado: " : Max_Min(1) = "Envolvente: "
                    Max_Min(2) = "Combinación: " : Max_Min(3) = "Envolv. combinaciones: "
            End Select

            Call Titulo(0)
            IMPR_LINEA(0, 0, "")
            IMPR_LINEA(TB_TIT, Sep, st, Max_Min(Tipo), Estr.DimeNombreHipotesis(Tipo, Est))
            IMPR_LINEA(0, 0, "")

            Dim str As String

            Call Titulo(1)
            str = ""
            For i = 1 To 6
                If Estr.OrdG(i) <> 0 Then str &= STR_PonEspacios(vfuerzo(i), Sep, True, False)
            Next
            IMPR_LINEA(tb, Sep, st1, str)

            Call Titulo(2)
            Dim ngdl As Integer
            Dim Str_M As String
            For i = 1 To Estr.ColNudos.Count

                ' Nodes not marked as supported are skipped, even when they are selected.
                If ChSoloSeleccion.Checked = False Or Estr.ColNudos(i).Selected Then
                    If Estr.Nudo_EstaApoyado(i) Then
                        str = ""
                        Str_M = str

                        For j = 1 To 6
                            If Estr.OrdG(j) <> 0 Then

                                'único grado de libertad
                                ngdl = (i - 1) * Estr.GDL + Estr.OrdG(j)
                                Call Estr.CalcReaccion(ngdl, Tipo, Est, Fy_t, Fy_c)

                                ' Magnitudes above 9,999,999 switch to scientific notation to fit
                                ' the column; 12345678 prints as "1.23E+07".
                                If Math.Abs(Fy_t) > 9999999 Then
                                    str &= STR_PonEspacios(Format(Fy_t, "0.00E+00"), Sep, True, False)
                                Else
                                    str &= STR_PonEspacios(Format(Fy_t, Estr.Sesion.FmtEsfuerzos), Sep, True, False)
                                End If

                                If Max Then
                                    If Math.Abs(Fy_c) > 9999999 Then
                                        Str_M &= STR_PonEspacios(Format(Fy_c, "0.00E+00"), Sep, True, False)
                                    Else
                                        Str_M &= STR_PonEspacios(Format(Fy_c, Estr.Sesion.FmtEsfuerzos), Sep, True, False)
                                    End If
                                End If
                            End If
                        Next

                        ' The first value goes on the "Máximos" row and the second on the
                        ' "Mínimos" row. These tags are Spanish in every language.
                        If Max Then
                            IMPR_LINEA(tb, Sep, Format(i, ""), str & "   Máximos")
                            IMPR_LINEA(tb, Sep, Format(i, ""), Str_M & "   Mínimos")
                        Else
                            IMPR_LINEA(tb, Sep, Format(i, ""), str)
                        End If

                    End If
                End If
            Next


            IMPR_LINEA(0, 0, "")
            IMPR_LINEA(0, 0, "")
            I_Reacc = True
        Catch ex As Exception
            MostrarError(ex, "")
            ' Jumps to the end label, so the function returns False because I_Reacc was never set
            ' to True.
            GoTo final
        End Try
        Exit Function
final:
    End Function
    ''' <summary>
    ''' Same layout as I_Reacc, but with one pair of rows per group from ColGrupos and no selection
    ''' or support filter. It has no error handler, so exceptions reach the caller. It prints max
    ''' and min rows whatever the Tipo.
    ''' </summary>
    Private Function I_Reacc_Grupo(ByVal Tipo As Integer, ByVal Est As Integer, ByVal Dev As Integer) As Boolean
        Dim i, j As Integer
        Dim Fy_t, Fy_c As Double
        Dim vfuerzo(6) As String

        vfuerzo(1) = "Vx(" & Estr.Ud_Fza & ")"
        vfuerzo(2) = "Vy(" & Estr.Ud_Fza & ")"
        vfuerzo(3) = "Vz(" & Estr.Ud_Fza & ")"
        vfuerzo(4) = "Gx(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"
        vfuerzo(5) = "Gy(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"
        vfuerzo(6) = "Gz(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"

        Dim st, st1 As String
        Dim Max_Min() As String = New String(3) {}

        Select Case Estr.Sesion.Idioma
            Case Idioma.Ingles : st = "REACTIONS   " : st1 = "Group: "
                Max_Min(0) = "Case: " : Max_Min(1) = "Envelope: "
                Max_Min(2) = "Combination: " : Max_Min(3) = "Comb. envelope: "
            Case Else : st = "REACCIONES  " : st1 = "Grupo: "
                Max_Min(0) = "Estado: " : Max_Min(1) = "Envolvente: "
                Max_Min(2) = "Combinación: " : Max_Min(3) = "Envolv. combinaciones: "
        End Select

        Call Titulo(0)
        IMPR_LINEA(0, 0, "")
        IMPR_LINEA(TB_TIT, Sep, st, Max_Min(Tipo), Estr.DimeNombreHipotesis(Tipo, Est))
        IMPR_LINEA(0, 0, "")

        Dim str As String

        Call Titulo(1)
        str = ""
        For i = 1 To 6
            If Estr.OrdG(i) <> 0 Then str &= STR_PonEspacios(vfuerzo(i), Sep, True, False)
        Next
        IMPR_LINEA(tb, Sep, st1, str)

        Dim Str_M, Nombre As String
        Call Titulo(2)
        For i = 1 To Estr.ColGrupos.Count
            str = ""
            Str_M = ""
            Dim escr As Boolean = False
            For j = 1 To 6
                If Estr.OrdG(j) <> 0 Then
                    ' When DimeReaccionGrupo gives no value, blank cells of width Sep keep the
                    ' later columns aligned.
                    If DimeReaccionGrupo(i, j, Tipo, Est, Fy_t, Fy_c) Then
                        escr = True
                        If Math.Abs(Fy_t) > 9999999 Then
                            str &= STR_PonEspacios(Format(Fy_t, "0.00E+00"), Sep, True, False)
                        Else
                            str &= STR_PonEspacios(Format(Fy_t, Estr.Sesion.FmtEsfuerzos), Sep, True, False)
                        End If
                        If Math.Abs(Fy_c) > 9999999 Then
                            Str_M &= STR_PonEspacios(Format(Fy_c, "0.00E+00"), Sep, True, False)
                        Else
                            Str_M &= STR_PonEspacios(Format(Fy_c, Estr.Sesion.FmtEsfuerzos), Sep, True, False)
                        End If
                    Else
                        str &= STR_PonEspacios("", Sep, True, False)
                        Str_M &= STR_PonEspacios("", Sep, True, False)
                    End If
                End If
            Next
            ' Groups with no reaction on any active DOF are left out entirely.
            If escr Then
                Nombre = Estr.ColGrupos.Item(i).Nombre
                IMPR_LINEA(tb, Sep, Nombre, str & "   Máximos")
                IMPR_LINEA(tb, Sep, Nombre, Str_M & "   Mínimos")
            End If
        Next

        IMPR_LINEA(0, 0, "")
        IMPR_LINEA(0, 0, "")
        Return True
    End Function

    ''' <summary>
    ''' For each of the four hypothesis kinds (0..3) whose "all" checkbox is ticked, it prints the
    ''' deflection law of every hypothesis, or only those listed in the text box. It returns False
    ''' after a caught error.
    ''' </summary>
    Private Function I_Ley_Luz_Despl(ByVal Device As Integer) As Boolean
        Try
            Dim Nti As Integer

            For ncomb As Integer = 0 To 3
                Dim nchk As CheckBox = Nothing, vtxt As TextBox = Nothing
                ' DimeCheckBoxHipotesis returns the kind's main checkbox and also hands back the
                ' "every hypothesis" checkbox and the list text box.
                Dim TODAS As CheckBox = DimeCheckBoxHipotesis(ncomb, nchk, vtxt)
                If TODAS.Checked Then
                    If nchk.Checked Then
                        'TODAS LAS Nhipo
                        Nti = Estr.DimeNumeroTotalHipotesis(ncomb)
                        For nhipo As Integer = 1 To Nti
                            Call Impr_L_Flecha(Device, ncomb, nhipo)
                        Next
                    Else
                        Dim vstr As String = vtxt.Text
                        ' The list is ';'-separated; the loop ends only when VCad has used up vstr
                        ' down to empty. With "1;3;7" and no hypothesis 7, only 1 and 3 are
                        ' printed.
                        Do While vstr <> ""
                            Dim st As String = VCad(vstr, ";")
                            Dim nh As Integer = A_Integer(st, False) 'SI HAY UNA HIPOTESIS QUE NO EXISTE->NO HAY LEY Y LO SALTA
                            If Estr.ExisteHipotesis(ncomb, nh) Then
                                Call Impr_L_Flecha(Device, ncomb, nh)
                            End If
                        Loop
                    End If
                End If
            Next

            IMPR_LINEA(Device, 0, "")
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

End Class
