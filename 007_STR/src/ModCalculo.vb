' Assembles and solves the linear system of a structure whose stiffness rows are stored in band
' form, where column 1 of each row of KKK is its diagonal term. Supports writes fixed, elastic and
' imposed-displacement conditions into KKK and the right-hand side DDD using a large-number
' penalty. Cargas, CARGAS_EQ and CARGAS_EQ_LI add node loads and bar-end equivalent loads to DDD,
' one column per load state. GAUSS or GAUSS_D then overwrite the right-hand side with the
' displacements. Every load lands on row (node - 1) * GDL + OrdG(direction), and every direction
' whose OrdG is 0 is skipped.
Option Strict Off
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports MITEVEX
Imports STR.CtesLetras
Imports STR.Clases
Imports EVROLIN

Module ModCalculo


    'KKK, DDD,
    'KKK: Matriz de Rigidez elementos liaga-a-hipotesis
    'DDD: Matriz Esfuerzos direccion partida-a-hipotesis (Trmino Independiente del calculo)
    ' Dimensionada en la Rutina Llamadora, en los niveles correspondientes.


    Public Sub Supports(ByRef Estr As ClEstructura, ByRef KKK(,) As Double, ByRef DDD(,) As Double)

        ' Walks every node and each of its six directions, but only directions with a nonzero OrdG
        ' have a global row. Only the band diagonal KKK(I, 1) of that row is changed, and DDD is
        ' written only for imposed displacements.
        Dim J As Integer
        Dim I As Integer
        Dim II As Integer
        Dim JJ As Integer
        For JJ = 1 To Estr.ColNudos.Count

            With Estr.ColNudos.Item(JJ)
                For II = 1 To 6
                    If Estr.OrdG(II) <> 0 Then 'Todos los giros son != 0
                        ' Global row of this direction: with GDL = 3 and OrdG(II) = 2, node 4 maps
                        ' to row 3 * 3 + 2 = 11.
                        I = (JJ - 1) * Estr.GDL + Estr.OrdG(II)
                        If .F(II) Then 'N0 APOYO FIJO - CONCATENAR CON CARGAS
                            ' A fixed direction gets a huge diagonal, so after solving, its
                            ' displacement is the row's load divided by 1E+40, which is
                            ' effectively zero. A fixed flag takes precedence over any spring or
                            ' imposed displacement on the same direction.
                            KKK(I, 1) = 1.0E+40 'Reacción (Esfuerzo) 2 caprichosa (arriba o derecha)
                        Else
                            ' A spring adds its stiffness to the existing diagonal instead of
                            ' replacing it.
                            If .K(II) <> 0 Then 'APOYO ELÁSTICO
                                KKK(I, 1) = KKK(I, 1) + .K(II)
                            Else
                                ''Asiento
                                If .D(II) <> 0 Then
                                    ' Imposed displacement by penalty: the diagonal becomes 1E+40
                                    ' and the right-hand side 1E+40 * D, so the solved
                                    ' displacement is close to D. With D = 0.01 the row reads
                                    ' 1E+40 * u = 1E+38, which gives u = 0.01.
                                    KKK(I, 1) = 1.0E+40
                                    For J = 1 To Estr.ColEstados.Count
                                        ' The right-hand side is assigned, not added, in every
                                        ' state column, so whatever that row already held is
                                        ' discarded.
                                        DDD(I, J) = 1.0E+40 * .D(II)
                                    Next
                                End If
                            End If

                        End If
                    End If


                Next II

            End With
        Next JJ


    End Sub

    Public Function Cargas(ByRef Estr As ClEstructura, ByRef DDD(,) As Double, ByRef LInfo As System.Windows.Forms.Label) As Boolean
        Try
            Dim I As Integer

            With Estr
                For I = 1 To Estr.ColEstados.Count
                    ' DoEvents lets the interface process a cancel request, which is checked
                    ' before and after the bar loads of each state.
                    System.Windows.Forms.Application.DoEvents()
                    If Estr.cancelarCalculo = True Then Exit For
                    LInfo.Text = VB.Format(I) & " / " & VB.Format(Estr.ColEstados.Count)

                    CARGAS_EQ(Estr, DDD, I) 'MARCO(KKK) Ya se ha bajado con las apo.(se supone)
                    If Estr.cancelarCalculo = True Then Exit For

                    'Incorpora las cargas en Nudos
                    For Each Cn As CCargaNudo In Estr.ColEstados.Item(I).ColCargasNudo
                        With Cn

                            ' The node load's direction goes through OrdG, so a load on an
                            ' inactive direction gets 0 and PonerCarga ignores it.
                            PonerCarga(Estr.GDL, I, Estr.OrdG(.Direccion), .Nudo, .Carga, DDD)

                        End With
                    Next

                Next

            End With
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds to column Est of DDD the equivalent end loads of every bar for that state. Column 1 of
    ''' EEE goes to the bar's NNeg node and column 2 to its NPos node. EEE is re-dimensioned inside
    ''' Cargas_Eq_Barra, so each bar starts from zero. Returns True even when cancelled.
    ''' </summary>
    Public Function CARGAS_EQ(ByRef Estr As ClEstructura, ByRef DDD(,) As Double, ByVal Est As Integer) As Boolean
        Try

            Dim Ib As Integer
            Dim I As Integer
            Dim EEE(,) As Double
            Dim GDL As Integer

            GDL = Estr.GDL
            ReDim EEE(6, 2)
            For Ib = 1 To Estr.ColBarras.Count

                System.Windows.Forms.Application.DoEvents()
                If Estr.cancelarCalculo = True Then Exit For
                Cargas_Eq_Barra(Estr, EEE, Est, Ib)

                For I = 1 To 6  'Por Direcciones
                    If Estr.OrdG(I) <> 0 Then

                        If EEE(I, 1) <> 0 Then 'Si la reacción es del sentido positivo...
                            PonerCarga(GDL, Est, Estr.OrdG(I), Estr.ColBarras.Item(Ib).NNeg, EEE(I, 1), DDD)
                        End If
                        If EEE(I, 2) <> 0 Then 'Si la reacción es del sentido positivo...
                            PonerCarga(GDL, Est, Estr.OrdG(I), Estr.ColBarras.Item(Ib).NPos, EEE(I, 2), DDD)
                        End If

                    End If


                Next I

            Next


            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Fills Carga(6, 2) with the end values of bar Ib for state Est. Column 1 is the start (x = 0)
    ''' and column 2 the end (x = L); rows 1 to 3 are forces and rows 4 to 6 moments. ReDim clears
    ''' anything left from the previous bar.
    ''' </summary>
    Private Sub Cargas_Eq_Barra(ByRef Estr As ClEstructura, ByRef Carga(,) As Double, ByVal Est As Integer, ByVal Ib As Integer)
        Try

            Dim L As Double
            Dim J As Integer
            Dim Rdo As Double
            Dim K As Integer
            Dim II As Integer
            Dim JJ As Integer
            Dim ExcNPos As Double
            Dim ExcNNeg As Double

            With Estr.ColBarras.Item(Ib)
                L = .L
                J = .Rotula
                ExcNNeg = .ExcNNeg 'Excentricidades, para añadir la carga equivalente
                ExcNPos = .ExcNPos
            End With

            'Calcula las Cargas en la barra "Ib" como cargas equivalentes a laas cargas en tramo
            'Pueden quedar otras cargas, las cargas puntuales sobre la barra

            ReDim Carga(6, 2)
            For II = 1 To 6
                If Estr.OrdG(II) <> 0 Then
                    For JJ = 1 To 2

                        Select Case JJ  '1: Inicio , 2: Final
                            Case 1
                                Rdo = Estr.ValorEmpLey(Est, II, Ib, 0, True)  'Valor cargas en tramo (Sentido positivo el de g)
                                'NOTA: La carga en tramo tiene por convenio que actúa siempre en las direcciones positivas
                                'por tanto en el extremo positivo, la reacción se inviete al pasar al negativo
                                If II = 5 Then 'Carga en extremo ninguna o ambos extremos
                                    ' In direction 5, an eccentric start with Rotula 1 or 3
                                    ' replaces the value by the direction 3 value at x = 0 times
                                    ' the eccentricity. The two negations cancel, so a value of 10
                                    ' with ExcNNeg = 0.2 gives Rdo = 2.
                                    If ExcNNeg <> 0 Then
                                        If J = 1 Or J = 3 Then
                                            Rdo = -Estr.ValorEmpLey(Est, 3, Ib, 0, True)
                                            Rdo = -Rdo * ExcNNeg
                                        End If
                                    End If
                                End If

                            Case 2
                                ' The end value is negated, so the same in-span value taken in the
                                ' positive sense acts with the opposite sign at the end node.
                                Rdo = -Estr.ValorEmpLey(Est, II, Ib, L, True)  'Valor cargas en tramo (Sentido positivo el de g)
                                If II = 5 Then 'Carga en extremo ninguna o ambos extremos
                                    If ExcNPos <> 0 Then
                                        If J = 2 Or J = 3 Then
                                            ' Same replacement at the end: Rotula 2 or 3 with a
                                            ' nonzero ExcNPos gives the direction 3 value at x = L
                                            ' times ExcNPos. Unlike the plain end case, this value
                                            ' is not negated.
                                            Rdo = -Estr.ValorEmpLey(Est, 3, Ib, L, True)
                                            Rdo = -Rdo * ExcNPos
                                        End If
                                    End If
                                End If
                        End Select

                        If Rdo <> 0 Then
                            ' Forces pass through the bar's PTrans into rows 1 to 3 and moments
                            ' into rows 4 to 6, so a force never feeds a moment row. The results
                            ' accumulate over the source directions II.
                            If II <= 3 Then 'FUERZA
                                For K = 1 To 3
                                    Carga(K, JJ) = Carga(K, JJ) + Estr.ColBarras.Item(Ib).PTrans(Rdo, II, 6 + K)
                                Next K
                            Else 'MOMENTO
                                For K = 4 To 6
                                    Carga(K, JJ) = Carga(K, JJ) + Estr.ColBarras.Item(Ib).PTrans(Rdo, II, 6 + K)
                                Next K
                            End If
                        End If
                    Next JJ

                End If
            Next II

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as CARGAS_EQ but only for selected bars. It writes into column Est - Est_ini, so the
    ''' influence-line states start at column 1: with Est_ini = 10, state 13 goes to column 3.
    ''' Cancelling leaves the sub at once, and there is no error handler.
    ''' </summary>
    Public Sub CARGAS_EQ_LI(ByRef Estr As ClEstructura, ByRef DDD(,) As Double, ByVal Est As Integer, ByVal Est_ini As Integer)

        Dim Ib As Integer
        Dim I As Short
        Dim EEE(,) As Double
        Dim GDL As Integer

        GDL = Estr.GDL
        ReDim EEE(6, 2)
        For Ib = 1 To Estr.ColBarras.Count
            If Estr.ColBarras(Ib).Selected Then

                System.Windows.Forms.Application.DoEvents()
                If Estr.cancelarCalculo = True Then Exit Sub
                Cargas_Eq_Barra(Estr, EEE, Est, Ib)

                For I = 1 To 6  'Por Direcciones
                    If Estr.OrdG(I) <> 0 Then

                        If EEE(I, 1) <> 0 Then 'Si la reacción es del sentido positivo...
                            PonerCarga(GDL, Est - Est_ini, Estr.OrdG(I), Estr.ColBarras.Item(Ib).NNeg, EEE(I, 1), DDD)
                        End If
                        If EEE(I, 2) <> 0 Then 'Si la reacción es del sentido positivo...
                            PonerCarga(GDL, Est - Est_ini, Estr.OrdG(I), Estr.ColBarras.Item(Ib).NPos, EEE(I, 2), DDD)
                        End If

                    End If


                Next I
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes diagnostic lines to L_Error, in English when Idioma is 1 and in Spanish otherwise;
    ''' the callers here omit Idioma, so the Spanish text is used. Pivot is passed by value, so
    ''' setting it to 0.0001 only affects the second test. As a result, a zero pivot gets only the
    ''' mechanism message and a nonzero pivot below 0.0001 gets only the low-pivot message. The
    ''' caller must replace a zero pivot itself.
    ''' </summary>
    Private Sub ERROR_PIVOTE_BAJO(ByVal Pivot As Double, ByVal II As Integer, ByVal L_Error As System.Windows.Forms.ListBox, Optional ByVal Idioma As Integer = 0)

        If Pivot = 0 Then
            Select Case Idioma
                Case 1 ' Idioma inglés
                    L_Error.Items.Add("Singular Stiffness Matrix. (Mechanism). ")
                    L_Error.Items.Add("It will be shown how the Mechanism will start moving.")

                    L_Error.Items.Add("Detected in Degree of Freedom nº= " & CStr(II))
                    L_Error.Items.Add("")
                Case Else
                    L_Error.Items.Add("Matriz de rigidez singular. (Mecanismo). ")
                    L_Error.Items.Add("Se mostrará como se empieza a mover el mecanismo.")

                    L_Error.Items.Add("Detectado en el Grado de Libertad nº= " & CStr(II))
                    L_Error.Items.Add("")

            End Select
            Pivot = 0.0001
        End If


        If Math.Abs(Pivot) < 0.0001 Then
            With L_Error
                Select Case Idioma
                    Case 1 ' Idioma inglés
                        .Items.Add(" A diagonal element in the Stiffness Matrix was too low (<0.0001).")
                        .Items.Add(" (This could produce an error since we divide by a number near to zero).")
                        .Items.Add(" Check member properties, Structure Geometry and Supports. ")
                        .Items.Add("Detected in Degree of Freedom nº= " & CStr(II))
                        .Items.Add("")
                    Case Else
                        .Items.Add(" Un elemento pivote del cálculo matricial ha sálido muy bajo (<0.0001).")
                        .Items.Add(" (Esto provoca un arrastre de errores al dividir por un Nº cercano a cero).")
                        .Items.Add(" Revise propiedades de barras y geometría de la estructura. ")
                        .Items.Add("Detectado en el Grado de Libertad nº= " & CStr(II))
                        .Items.Add("")
                End Select

            End With
        End If

    End Sub

    ''' <summary>
    ''' Solves the banded system in place. Row L of KKK holds the diagonal in column 1 and the terms
    ''' to its right in columns 2 to NSB, so KKK(L, I) stands for the full-matrix entry at column L
    ''' + I - 1. The Num_Est right-hand sides in MOV become the displacements, and KKK is
    ''' overwritten with the reduced rows.
    ''' </summary>
    Public Sub GAUSS(ByRef KKK(,) As Double, ByRef MOV(,) As Double, ByVal NSB As Integer, ByVal N As Integer, ByVal Num_Est As Integer, ByVal LInfo As System.Windows.Forms.Label, ByVal ListaError As System.Windows.Forms.ListBox)

        Try

            Dim I As Integer
            Dim J As Integer
            Dim JJ As Integer
            Dim BB(N) As Double
            Dim PIVOT As Double
            Dim BIGA As Double
            Dim K As Integer


            Dim L As Integer
            For L = 1 To N ' GAUSS PRINCIPAL

                LInfo.Text = L & " / " & N

                PIVOT = KKK(L, 1)
                ' A zero pivot is reported and replaced by 0.0001 both here and in KKK. A small
                ' nonzero pivot is only reported and is kept.
                If Math.Abs(PIVOT) < 0.0001 Then
                    ERROR_PIVOTE_BAJO(PIVOT, L, ListaError)
                    If PIVOT = 0 Then
                        PIVOT = 0.0001
                        KKK(L, 1) = 0.0001
                    End If
                End If

                ' BB keeps the unscaled row before it is divided by the pivot. The reduced row L
                ' then has 1 on its diagonal, so back-substitution needs no division.
                For I = 1 To NSB
                    BB(I) = KKK(L, I)
                    KKK(L, I) = KKK(L, I) / PIVOT
                Next

                For K = 1 To Num_Est
                    MOV(L, K) = MOV(L, K) / PIVOT
                Next

                ' REDUCIR ECUACIONES---- POR ENCIMA DE LA DIAGONAL

                For J = L + 1 To N
                    ' The multiplier for row J is row L's original entry at column J. It stands
                    ' for the entry below the diagonal only when the matrix is symmetric. BB above
                    ' NSB is never written and stays 0, so rows beyond the band are skipped.
                    BIGA = BB(J - L + 1)
                    If BIGA <> 0 Then
                        For I = 1 To NSB
                            JJ = I + J - L
                            If JJ <= NSB Then KKK(J, I) = KKK(J, I) - BIGA * KKK(L, JJ)
                        Next I

                        For K = 1 To Num_Est
                            MOV(J, K) = MOV(J, K) - BIGA * MOV(L, K)
                        Next
                    End If
                Next

            Next L

            LInfo.Text = "Back-Substitution"

            ' Backward pass from the last row: each displacement subtracts the already known
            ' displacements to its right, weighted by the scaled band terms.
            For L = N To 1 Step -1

                For I = 2 To NSB
                    For K = 1 To Num_Est
                        JJ = L + I - 1
                        If JJ <= (N + 1) Then MOV(L, K) = MOV(L, K) - KKK(L, I) * MOV(JJ, K)
                    Next
                Next

            Next

            Return

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Banded solve like GAUSS, but rows are not scaled by the pivot. Each row below is reduced
    ''' with the ratio M1, and back-substitution divides by the diagonal. NEC is the number of
    ''' equations, NSB the band width and NTI the number of right-hand-side columns in MOV.
    ''' </summary>
    Public Sub GAUSS_D(ByRef KKK(,) As Double, ByRef MOV(,) As Double, ByVal NSB As Integer, ByVal NEC As Integer, ByVal NTI As Integer, ByRef LInfo As System.Windows.Forms.Label, ByRef ListaError As System.Windows.Forms.ListBox)

        Dim Fila As Integer
        Dim SUM As Double
        Dim M1 As Double
        Dim Vuelta As Integer
        Dim Ec As Integer
        Dim Col As Integer
        Dim JJ As Integer


        Try

            For VUELTA = 1 To NEC ' GAUSS PRINCIPAL

                LInfo.Text = VUELTA & " / " & NEC


                ' A low pivot is reported; a zero one is then replaced by 0.0001, as in GAUSS.
                ' Floating division by zero does not throw, so the Catch would not see it.
                If Math.Abs(KKK(VUELTA, 1)) < 0.0001 Then
                    ERROR_PIVOTE_BAJO(KKK(VUELTA, 1), VUELTA, ListaError)
                    If KKK(VUELTA, 1) = 0 Then KKK(VUELTA, 1) = 0.0001
                End If

                ' REDUCIR ECUACIONES---- POR ENCIMA DE LA DIAGONAL
                For Ec = 2 To NSB

                    ' Fila is the row reached by band position Ec: VUELTA = 4 and Ec = 3 give row
                    ' 6. M1 uses row VUELTA's entry at that column in place of row Fila's entry
                    ' below the diagonal, so the matrix must be symmetric.
                    Fila = VUELTA + Ec - 1
                    If Fila <= NEC Then
                        If KKK(VUELTA, Ec) <> 0.0# Then
                            M1 = KKK(VUELTA, Ec) / KKK(VUELTA, 1)
                            JJ = 1


                            ' JJ walks row Fila's band from its diagonal while COL walks row
                            ' VUELTA's band from Ec, and both point at the same full column. With
                            ' VUELTA = 4 and Ec = 3, the diagonal of row 6 loses M1 * KKK(4, 3).
                            For COL = Ec To NSB

                                KKK(Fila, JJ) -= M1 * KKK(VUELTA, COL)
                                JJ += 1
                            Next
                            For COL = 1 To NTI

                                MOV(Fila, COL) -= M1 * MOV(VUELTA, COL)
                            Next
                        End If
                    End If
                Next
            Next VUELTA

            LInfo.Text = "Back-Substitution"

            For VUELTA = NEC To 1 Step -1
                For COL = 1 To NTI
                    SUM = 0

                    For Ec = 2 To NSB


                        Fila = VUELTA + Ec - 1
                        If Fila <= NEC Then
                            SUM += KKK(VUELTA, Ec) * MOV(Fila, COL)
                        End If
                    Next

                    ' Each unknown is its reduced load minus the known terms to its right, divided
                    ' by the diagonal that the forward pass left unscaled.
                    MOV(VUELTA, COL) = (MOV(VUELTA, COL) - SUM) / KKK(VUELTA, 1)
                Next
            Next VUELTA

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends NPI + 1 states, each with a unit point load on bar Ib at X = J / NPI * L. NPI = 4
    ''' and L = 6 give X = 0, 1.5, 3, 4.5 and 6. A zero-length bar adds no states and returns False.
    ''' </summary>
    Public Function Generar_Cargas_LI(ByRef Estr As ClEstructura, ByVal Ib As Integer, ByVal UsarDirLocal As Boolean, ByVal Direccion_xyz_123 As Integer) As Boolean
        Dim Direccion As Integer
        Dim J As Integer
        Dim X As Double
        Dim Est As Integer
        Dim L As Double

        L = Estr.ColBarras(Ib).L
        If L = 0 Then
        Else


            ' Local directions keep their code and global ones are shifted by 6, so global
            ' direction 2 is stored as 8.
            If UsarDirLocal = True Then
                Direccion = 0
            Else
                Direccion = 6
            End If

            Direccion = Direccion + Direccion_xyz_123


            For J = 0 To Estr.NPI
                X = J / Estr.NPI * L
                Estr.ColEstados.Add(Estr, "")
                ' The state just added is the last one, so its index is the new count. Each state
                ' holds one load of magnitude 1, and both the magnitude and X are passed as text.
                Est = Estr.ColEstados.Count
                Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, Direccion, CCargaBarra.TiposCarga.Puntual, "1", "", EVROLIN.Datos.PA_Texto(X), "")
            Next J

            Return True
        End If
    End Function

    '''Poner cargas en vector de movimientos
    Private Function PonerCarga(ByVal GDL As Integer, ByVal Hipot As Integer, ByVal Direccion As Integer, ByVal Nudo As Integer, ByVal Carga As Double, ByRef MOV(,) As Double) As Boolean
        Dim Fila As Integer

        If Direccion <> 0 And Carga <> 0 Then
            ' Global row of the load: node 3, GDL = 6 and direction 5 give row 17. Direction 0
            ' marks an inactive direction and a zero load changes nothing, so both are skipped.
            ' Loads accumulate, and the result is always True.
            Fila = (Nudo - 1) * GDL + Direccion
            MOV(Fila, Hipot) = MOV(Fila, Hipot) + Carga
        End If
        Return True
    End Function


End Module
