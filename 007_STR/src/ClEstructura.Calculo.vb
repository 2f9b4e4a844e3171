' Runs the structural calculation and keeps its results consistent. It opens the calculation
' dialogs, drives the P-Delta iteration and clears results, and it also answers lookups about
' bars, load hypotheses, axis names and views. P-Delta starts in CalculoPDelta, which takes its
' settings from ComprobarPDeltaFactible and then hands each flagged combination to
' CalculoPDeltaCombi. That method calls Calcular repeatedly, shifting node coordinates by the
' previous displacements and storing bar axial forces in AxilPDelta between runs. Any failure or
' cancellation goes to CalculoFinalizar, which clears the P-Delta data, the result arrays, the
' calculated flags and the phase.
Option Explicit On
Imports System.Linq
Imports SL.Miscelanea
Imports SL.Dibujo
Imports SL.Geometria
Imports SL.BarrasDiseñoRedon
Imports SL.BarasDiseñoPerfil

Partial Public Class ClEstructura

    ''' <summary>
    ''' Opens the calculation dialog at the given screen position. P-Delta iterations call this
    ''' repeatedly; global P-Delta passes NudosDesplazados so the moved nodes are calculated as
    ''' they stand.
    ''' </summary>
    Public Function Calcular(Optional ByVal PosPantallaLeft As Integer = 0, _
                             Optional ByVal PosPantallaTop As Integer = 0, _
                             Optional ByVal NudosDesplazados As Boolean = False) As Boolean
        Try
            ' Both units must be set before anything else runs. If either one is empty, the user
            ' is warned and the function returns False before any check or dialog.
            If Ud_Fza = "" Or Ud_Longitud = "" Then
                MsgBox("Defina las ud de fuerza y de longitud en el menú 'Cálculo-Preferencias'")
                Return False
            End If
            Dim F As FCalcular
            ColocaChis()
            ' When this check fails, the function returns the default False without opening the
            ' dialog, and mvarEstaCalculada keeps its previous value.
            If Not ComprobarClave(True) Then Exit Function
            ' The flag is cleared here so that only a cancellation raised while this dialog is
            ' open is seen after it closes.
            cancelarCalculo = False
            F = New FCalcular
            F.PosicionLeft = PosPantallaLeft
            F.PosicionTop = PosPantallaTop
            F.NudosDesplazados = NudosDesplazados
            F.Estr = Me
            Call F.ShowDialog()
            F.Dispose()
            ' On cancel the flag is consumed and the function returns False with mvarEstaCalculada
            ' untouched. CalculoPDeltaCombi reads that False as a failed pass, so cancelling
            ' during an iteration ends that combination in its failure branch.
            If cancelarCalculo Then
                cancelarCalculo = False
                Exit Function
            End If
            ' The structure is marked as calculated only on this path. Callers that test the
            ' return value can rely on True meaning the dialog closed without cancellation.
            mvarEstaCalculada = True
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function CalcularLI(ByVal UsarDirLocal As Boolean, _
                               ByVal Direccion_xyz_123 As Integer) As Boolean
        Try
            ' The phase is switched to line-influence before the dialog opens, and this method
            ' does not switch it back.
            Fase = FaseSTR.Fase309_LineaInfluencia
            cancelarCalculo = False
            Dim F As New FCalcular
            F._LinInfl_UsarDirLocal = UsarDirLocal
            F._LinInfl_Dir_xyz_123 = Direccion_xyz_123
            F.Estr = Me
            ' The unit-load states are solved in the result arrays; the load cases get theirs back
            ' and the structure keeps its calculated state.
            Dim Movimientos = MovimMatr, Esfuerzos = EsfueMatr
            Call F.ShowDialog()
            ' The saved arrays are put back before the cancel check, so they are restored on
            ' cancellation too. An exception raised inside ShowDialog goes straight to the Catch
            ' and skips this step.
            MovimMatr = Movimientos : EsfueMatr = Esfuerzos
            If cancelarCalculo Then
                cancelarCalculo = False
                Exit Function
            End If
            ' Unlike Calcular, this method does not set mvarEstaCalculada.
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function CalcularDiagrama(ByVal TipoHipotesis As Integer, _
                                     ByVal NumeroEstado As Integer, _
                                     ByVal FormLeft As Integer, _
                                     ByVal FormTop As Integer) As Boolean
        Try
            ' Redistributed-moment state is cleared before each diagram calculation, whatever the
            ' dialog then does.
            mvarMomentosRedistribuidos = False
            Dim F As New FDiagramaCalcular
            F.Left = FormLeft
            F.Top = FormTop
            F.Estr = Me
            F.NumeroEstado = NumeroEstado
            F.TipoHipotesis = TipoHipotesis
            F.Tag = "1"
            Call F.ShowDialog()
            ' Returns True whatever the dialog outcome. Only an exception makes it return False.
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when every combination flagged for second order finishes without error or
    ''' cancellation. In every other case it returns the default False.
    ''' </summary>
    Public Function CalculoPDelta() As Boolean
        Dim i As Integer
        Dim MaxIteraciones As Integer
        Dim MinIteraciones As Integer
        Dim Tolerancia As Double
        Dim UComprMin As Double
        Dim IncrAxil As Double
        Dim PDeltaGlobal As Boolean
        Dim PDeltaLocal As Boolean
        Dim NoFinalizadoPorError As Boolean
        Dim IterMaxAlcanzadas As Boolean
        Dim AlgunaIterMaxAlcanzada As Boolean
        Dim ListInf As MITEVEX.FListaMensajes
        Try
            ' Session maxima and the cancel request start from zero for this run.
            Sesion.PDeltaMaxUy = 0
            Sesion.PDeltaMaxUz = 0
            Sesion.PDeltaCancelar = False
            ListInf = New MITEVEX.FListaMensajes
            ' On success this fills all the local settings ByRef. On failure the method returns
            ' False before the progress window is shown.
            If Not ComprobarPDeltaFactible( _
                                  MaxIteraciones, MinIteraciones, Tolerancia, _
                                  UComprMin, IncrAxil, PDeltaGlobal, PDeltaLocal) Then _
                                  Exit Function

            FInfo.Mostrar("Evolución cálculo P-Delta", 0)

            ' Combinations without CalcularSegundoOrden are skipped entirely.
            For i = 1 To ColCombi.Count
                If ColCombi(i).CalcularSegundoOrden Then
                    If PDeltaGlobal Then
                        ' A combination with envelopes under global P-Delta is marked as an error.
                        ' It is still iterated below, but the mark stops the run from reaching the
                        ' successful ending.
                        If ColCombi(i).TieneEnvolventes Then
                            FInfo.NuevaLinea("La combinación " & i & " tiene envolventes. No se puede calcular")
                            NoFinalizadoPorError = True
                        End If
                    End If
                    FInfo.CambiarTextoLInfo("Calculando combinación P-Delta: " & i)
                    FInfo.NuevaLinea("HORA: " & Format(Now, "HH:mm:ss"))
                    FInfo.NuevaLinea("COMBINACION: " & i)
                    ' The callee resets IterMaxAlcanzadas on every call. AlgunaIterMaxAlcanzada
                    ' therefore carries a reached limit from any one combination through to the
                    ' final message.
                    If CalculoPDeltaCombi(i, MaxIteraciones, MinIteraciones, _
                                    Tolerancia, UComprMin, IncrAxil, _
                                    IterMaxAlcanzadas, _
                                    PDeltaGlobal, PDeltaLocal) Then
                        If IterMaxAlcanzadas Then AlgunaIterMaxAlcanzada = True
                    Else
                        MsgBox("Fallo al calcular PDelta combinación " & i)
                        NoFinalizadoPorError = True
                    End If
                    FInfo.NuevaLinea("")
                End If
            Next
            ' A cancel request recorded in the session during the iterations sends the run down
            ' the error path.
            If Sesion.PDeltaCancelar Then NoFinalizadoPorError = True
            If Not NoFinalizadoPorError Then
                ' After all combinations, one ordinary calculation runs with the nodes at their
                ' original positions. CalculoPDeltaCombi subtracts every shift it applied, so the
                ' positions are back to the originals.
                Calcular(0, 0)
                CalculoPDelta = True
                mvarEstaCalculadaConPDelta = True
                ' Reaching the iteration limit still counts as finished. Only the closing message
                ' differs.
                If AlgunaIterMaxAlcanzada Then
                    FInfo.NuevaLinea("CALCULO FINALIZADO (SE ALCANZÓ EL NÚMERO MÁXIMO DE ITERACCIONES SIN LOGRAR UNA SOLUCIÓN ADECUADA)")
                Else
                    FInfo.NuevaLinea("CALCULO FINALIZADO CORRECTAMENTE")
                End If
                FInfo.NuevaLinea("HORA: " & Format(Now, "HH:mm:ss"))
                ListInf.Text = "Cálculo P-Delta finalizado"
            Else
                ' Any error or cancellation discards the P-Delta data of all combinations and
                ' every result, through CalculoFinalizar.
                Call CalculoFinalizar()
            End If
            ' Both paths copy the progress lines into the message list and show it modally after
            ' the progress window closes.
            For Each Mensaje As String In FInfo.LListInfo.Items
                ListInf.NuevaLinea(Mensaje)
            Next
            FInfo.Close()
            ListInf.ShowDialog()
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function ComprobarPDeltaFactible(ByRef MaxIteraciones As Integer, _
                                         ByRef MinIteraciones As Integer, _
                                         ByRef Tolerancia As Double, _
                                         ByRef UComprMin As Double, _
                                         ByRef IncrAxil As Double, _
                                         ByRef PDeltaGlobal As Boolean, _
                                         ByRef PDeltaLocal As Boolean) As Boolean
        Try
            ' Two conditions must hold: at least one P-Delta combination must exist, and there
            ' must be no unsaved changes. Either failure shows a message and returns False.
            If HayCombinacionesPDelta() Then
                If mvarHayCambios Then
                    MsgBox("Debe guardar los cambios antes de calcular con P-Delta")
                    Exit Function
                End If
            Else
                MsgBox("No se han definido COMBINACIONES para el cálculo P-Delta.")
                Exit Function
            End If
            Dim F As New FCalculoPDelta
            ' The dialog starts from the stored tolerance and maximum iterations. The ByRef
            ' arguments are overwritten only when the user confirms with OK.
            F.z_Tolerancia = Tolerancia2Orden
            F.z_MaxIteraciones = MaxIteraciones2Orden
            F.z_UdLongi = Ud_Longitud
            If F.ShowDialog() = DialogResult.OK Then
                MaxIteraciones = F.z_MaxIteraciones
                MinIteraciones = F.z_MinIteraciones
                Tolerancia = F.z_Tolerancia
                UComprMin = F.z_UComprMin
                IncrAxil = F.z_IncrAxil
                PDeltaGlobal = F.z_PDeltaGlobal
                PDeltaLocal = F.z_PDeltaLocal
                ' The settings are accepted when MaxIteraciones > 1 and the tolerance is positive,
                ' though the tolerance may be zero when global P-Delta is off. For example, 10
                ' iterations with tolerance 0 and global off returns True, while 1 iteration is
                ' rejected. Cancelling the dialog returns False with no message.
                If MaxIteraciones > 1 And (Tolerancia > 0 Or Not PDeltaGlobal) Then
                    Return True
                Else
                    MsgBox("Tolerancia o número de iteraciones incorrecto")
                End If
            End If
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Iterates one combination until the node displacements (global) and/or bar axial forces
    ''' (local) settle, or the iteration limit is hit. It returns True when it converged or hit the
    ''' iteration limit without error.
    ''' </summary>
    Private Function CalculoPDeltaCombi(ByRef Combi As Integer, _
                                        ByVal MaxIteraciones As Integer, _
                                        ByVal MinIteraciones As Integer, _
                                        ByVal Tolerancia As Double, _
                                        ByRef UComprMin As Double, _
                                        ByRef IncrAxil As Double, _
                                        ByRef IteracionesMaxAlcanzadas As Boolean, _
                                        ByVal PDeltaGlobal As Boolean, _
                                        ByVal PDeltaLocal As Boolean) As Boolean
        ' Two node-by-component tables drive the global iteration. i_P_MovimientoPrev holds the
        ' displacements from the latest calculation. Until each pass ends, i_N_MovimientoPrev
        ' holds the shift currently applied to the nodes.
        Dim Iteraciones As Integer
        Dim i1 As Integer
        Dim MaxDif As Double
        Dim NumeroBarras As Integer
        Dim IxBarra As Integer
        Dim NudosIncrementados As Boolean
        Dim FalloCalculo As Boolean
        Dim ValorDelta As Double
        Dim i_i As Integer
        Dim ValorEsfuerzo As Double
        Dim Axil1 As Double
        Dim MensajeMaxIter As String
        Dim Ix As Double
        Dim Iy As Double
        Dim q_LimitePlast As Double
        Dim TextoErrorAxil1 As String
        Dim TextoErrorAxil2 As String
        Dim i_P_Movimiento() As Double
        Dim i_Axil1() As Double
        Dim i_P_MovimientoPrev(,) As Double
        Dim i_N_MovimientoPrev(,) As Double
        Dim AxilAux As Double

        Try
            IteracionesMaxAlcanzadas = False
            ' A non-positive index returns False with a message. A combination not flagged for
            ' second order also returns False, by falling through to the Exit Function at the end.
            If Combi <= 0 Then
                MsgBox("PDelta: Combinación no definida")
                Exit Function
            Else
                If ColCombi(Combi).CalcularSegundoOrden Then
                    NumeroBarras = ColBarras.Count
                    ' Every bar starts the combination with zero axial. As a result, the first
                    ' local pass measures the full axial force as its change.
                    For IxBarra = 1 To NumeroBarras
                        ColBarras(IxBarra).AxilPDelta = 0
                    Next
                    ReDim i_P_Movimiento(3)
                    ReDim i_Axil1(3)
                    ' Both tables are indexed from 1 to the node count and from 1 to 3, so row and
                    ' column 0 are never used.
                    ReDim i_P_MovimientoPrev(ColNudos.Count, 3)
                    ReDim i_N_MovimientoPrev(ColNudos.Count, 3)
                    q_LimitePlast = 0
                    PDelta_UComprMinima = UComprMin
                    Do
                        ' No shift is applied while Iteraciones is 0 or 1, so the first two
                        ' calculations use the original geometry. The shift starts from the third.
                        ' Each shift adds the displacements of the previous calculation to the
                        ' original coordinates.
                        If Iteraciones > 1 And PDeltaGlobal Then
                            For i1 = 1 To ColNudos.Count
                                For i_i = 1 To 3
                                    ColNudos(i1).Incrementar(i_i, i_N_MovimientoPrev(i1, i_i))
                                Next
                            Next
                            NudosIncrementados = True
                        End If
                        ' The value is reset every pass, so it holds the largest axial change of
                        ' this pass only.
                        q_LimitePlast = 0
                        If Calcular(1, 1, NudosIncrementados) Then
                            Iteraciones = Iteraciones + 1
                            FInfo.CambiarTextoLInfo("Combinación: " & Combi & "  Iteración: " & Iteraciones)
                            MaxDif = 0
                            If PDeltaGlobal Then
                                For i1 = 1 To ColNudos.Count
                                    i_P_Movimiento(1) = 0
                                    i_P_Movimiento(2) = 0
                                    i_P_Movimiento(3) = 0

                                    NumeroBarras = ColBarras.Count
                                    ' A node's displacement is read from the first bar in list
                                    ' order that ends at it: at x = 0 for its negative node and at
                                    ' x = L for its positive node. A node with no bar keeps zeros.
                                    For IxBarra = 1 To NumeroBarras
                                        If ColBarras(IxBarra).NNeg = i1 Then
                                            Ix = Barra_Inercia(IxBarra, 5)
                                            Iy = Barra_Inercia(IxBarra, 6)
                                            Call DimeValorMovimientoPunto(i_P_Movimiento, i_Axil1, 1, 2, Combi, _
                                                                          0, IxBarra, 0, Ix, Iy, False)
                                            Exit For
                                        ElseIf ColBarras(IxBarra).NPos = i1 Then
                                            Ix = Barra_Inercia(IxBarra, 5)
                                            Iy = Barra_Inercia(IxBarra, 6)
                                            Call DimeValorMovimientoPunto(i_P_Movimiento, i_Axil1, 1, 2, Combi, 0, _
                                                                          IxBarra, ColBarras(IxBarra).L, _
                                                                          Ix, Iy, False)
                                            Exit For
                                        End If
                                    Next
                                    ' The previous displacements are moved into the N table and
                                    ' the new ones take their place in the P table, ready for the
                                    ' difference test below.
                                    i_N_MovimientoPrev(i1, 1) = i_P_MovimientoPrev(i1, 1)
                                    i_N_MovimientoPrev(i1, 2) = i_P_MovimientoPrev(i1, 2)
                                    i_N_MovimientoPrev(i1, 3) = i_P_MovimientoPrev(i1, 3)

                                    i_P_MovimientoPrev(i1, 1) = i_P_Movimiento(1)
                                    i_P_MovimientoPrev(i1, 2) = i_P_Movimiento(2)
                                    i_P_MovimientoPrev(i1, 3) = i_P_Movimiento(3)

                                    ' MaxDif becomes the largest absolute change over all nodes
                                    ' and all three components. For example, if a node moves from
                                    ' (0.010, 0.002, 0) to (0.012, 0.002, 0), the change is 0.002.
                                    ValorDelta = Math.Abs(i_P_MovimientoPrev(i1, 1) - _
                                                          i_N_MovimientoPrev(i1, 1))
                                    If ValorDelta > MaxDif Then _
                                    MaxDif = ValorDelta

                                    ValorDelta = Math.Abs(i_P_MovimientoPrev(i1, 2) - _
                                                          i_N_MovimientoPrev(i1, 2))
                                    If ValorDelta > MaxDif Then _
                                    MaxDif = ValorDelta

                                    ValorDelta = Math.Abs(i_P_MovimientoPrev(i1, 3) - _
                                                          i_N_MovimientoPrev(i1, 3))
                                    If ValorDelta > MaxDif Then _
                                    MaxDif = ValorDelta
                                Next
                                If NudosIncrementados Then
                                    For i1 = 1 To ColNudos.Count
                                        For i_i = 1 To 3
                                            ColNudos(i1).Incrementar(i_i, -i_N_MovimientoPrev(i1, i_i))
                                        Next
                                    Next
                                End If
                                ' N now holds this pass's displacements, which the next pass adds
                                ' as its shift.
                                For i1 = 1 To ColNudos.Count
                                    i_N_MovimientoPrev(i1, 1) = i_P_MovimientoPrev(i1, 1)
                                    i_N_MovimientoPrev(i1, 2) = i_P_MovimientoPrev(i1, 2)
                                    i_N_MovimientoPrev(i1, 3) = i_P_MovimientoPrev(i1, 3)
                                Next
                            End If

                            If PDeltaLocal Then
                                NumeroBarras = ColBarras.Count
                                For IxBarra = 1 To NumeroBarras
                                    TextoErrorAxil1 = ""
                                    TextoErrorAxil2 = ""
                                    ' Axial force is sampled at mid-length of each bar for this
                                    ' combination. Calcular uses it through AxilPDelta on the next
                                    ' pass.
                                    Call DimeValorEsfuerzoPunto(ValorEsfuerzo, Axil1, 2, Combi, 1, IxBarra, _
                                                                ColBarras(IxBarra).L / 2, 0, 0, False, _
                                                                0, 0, TextoErrorAxil1, TextoErrorAxil2)


                                    AxilAux = ColBarras(IxBarra).AxilPDelta
                                    ColBarras(IxBarra).AxilPDelta = Axil1
                                    ' The change is measured only when the new axial is non-zero.
                                    ' For example, 100 followed by 104 gives 4, but 100 followed
                                    ' by 0 is ignored.
                                    If Axil1 <> 0 Then
                                        ValorDelta = Math.Abs(AxilAux - Axil1)
                                        If ValorDelta > q_LimitePlast Then q_LimitePlast = ValorDelta
                                    End If
                                Next
                                FInfo.NuevaLinea("Iteración " & Iteraciones & " - Incremento axil: " & q_LimitePlast.ToString)
                            End If

                            ' The limit is tested before convergence, so calculation
                            ' MaxIteraciones + 1 always ends the loop as the iteration limit, even
                            ' if it met the tolerances.
                            If Iteraciones > MaxIteraciones Then
                                MensajeMaxIter = "Se ha alcanzado el número máximo de iteraciones: " & MaxIteraciones
                                IteracionesMaxAlcanzadas = True
                                FInfo.NuevaLinea(" *** " & MensajeMaxIter)
                                FalloCalculo = False
                                Exit Do
                            ElseIf Iteraciones >= MinIteraciones Then
                                ' Convergence is checked only from MinIteraciones onward. The
                                ' global test uses a strict < against the tolerance, while the
                                ' local test accepts <= IncrAxil. A disabled mode always counts as
                                ' met.
                                If (((PDeltaGlobal And MaxDif < Tolerancia) Or
                                     Not PDeltaGlobal) And
                                    ((PDeltaLocal And q_LimitePlast <= IncrAxil) Or
                                     Not PDeltaLocal)) Then
                                    FInfo.NuevaLinea("     Nº de iteraciones: " & Iteraciones)
                                    Exit Do
                                End If
                            End If
                        Else
                            ' The failure branch restores the node coordinates with the N table.
                            ' That table was not updated in this pass, so it still equals the
                            ' applied shift.
                            FInfo.NuevaLinea("ERROR AL CALCULAR O CALCULO NO TERMINADO")
                            If NudosIncrementados Then
                                For i1 = 1 To ColNudos.Count
                                    For i_i = 1 To 3
                                        ColNudos(i1).Incrementar(i_i, -i_N_MovimientoPrev(i1, i_i))
                                    Next
                                Next
                            End If
                            FalloCalculo = True
                            Exit Do
                        End If
                    Loop
                    If PDeltaGlobal Then FInfo.NuevaLinea("     Máximo delta: " & MaxDif & " (Tolerancia=" & Tolerancia & ")")
                    If PDeltaLocal Then FInfo.NuevaLinea("     Máximo incr.axil: " & Format(q_LimitePlast, ""))
                    NumeroBarras = ColBarras.Count
                    ' Axial values are cleared after the loop as well as before it, so no bar
                    ' keeps this combination's AxilPDelta afterwards.
                    For IxBarra = 1 To NumeroBarras
                        ColBarras(IxBarra).AxilPDelta = 0
                    Next
                    ' Results are recorded even when FalloCalculo is set. On failure they are deleted
                    ' straight after by BorrarDatosPDelta.
                    If ColCombi(Combi).GrabarResultadosPDelta(Me, Combi) Then
                        ' Bar alignments are recomputed only when recording the results succeeds.
                        ColBarras.CalcularAlineaciones(Me)
                    End If
                    If FalloCalculo Then
                        FInfo.NuevaLinea("  ****** FALLO AL CALCULAR COMBINACION " & Combi & " ******")
                        ColCombi(Combi).BorrarDatosPDelta()
                    Else
                        ' Returns True both when the combination converged and when it stopped at
                        ' the iteration limit.
                        Return True
                    End If
                End If
            End If
            Exit Function
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Acts only when the structure is marked as calculated. It always returns True, even when
    ''' there is nothing to clear.
    ''' </summary>
    Public Function CalculoFinalizar() As Boolean
        Try
            Dim i As Integer
            If mvarEstaCalculada Then
                For i = 1 To ColCombi.Count
                    ColCombi(i).BorrarDatosPDelta()
                Next
                ' Envelope flags, their vectors and the three result matrices are all released
                ' together, so no stale results remain once the calculated flags drop.
                LEY_XMAX = False
                VECT_XMAX = Nothing
                LEY_XMIN = False
                VECT_XMIN = Nothing
                LEY_YMAX = False
                VECT_YMAX = Nothing
                LEY_YMIN = False
                VECT_YMIN = Nothing
                LEY_ZMAX = False
                VECT_ZMAX = Nothing
                LEY_ZMIN = False
                VECT_ZMIN = Nothing
                ReaccMatr = Nothing
                MovimMatr = Nothing
                EsfueMatr = Nothing
                mvarEstaCalculada = False
                mvarEstaCalculadaConPDelta = False
                ' The phase goes back to the initial state, the same state an uncalculated
                ' structure is in.
                Fase = FaseSTR.Fase0_Inicial
            End If
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Matches a bar in either direction, so (3, 7) finds a bar from 3 to 7 as well as one from 7
    ''' to 3. The first match in list order is returned, and 0 is returned when no bar joins the two
    ''' nodes.
    ''' </summary>
    Public Function DimeBarra_UneNudos(ByVal Nudo1 As Integer, ByVal Nudo2 As Integer) As Integer
        Dim i As Integer
        Try
            For i = 1 To ColBarras.Count
                If ColBarras(i).NNeg = Nudo1 Then
                    If ColBarras(i).NPos = Nudo2 Then
                        Return i
                    End If
                ElseIf ColBarras(i).NPos = Nudo1 Then
                    If ColBarras(i).NNeg = Nudo2 Then
                        Return i
                    End If
                End If
            Next
            Exit Function
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function DimeNombreHipotesis(ByVal Tipo As Integer, _
                                        ByVal Numero As Integer, _
                                        Optional ByRef TextoTipoHipotesis As String = "") As String
        Dim Nombre As String
        Try
            ' The name is the number, a dash and the stored name. For example, combination 3 named
            ' "ELU" gives "3 - ELU".
            Nombre = Numero & " - "
            TextoTipoHipotesis = ""
            If ExisteHipotesis(Tipo, Numero) Then
                Select Case Tipo
                    Case 0
                        TextoTipoHipotesis = "Estado"
                        Return Nombre & ColEstados(Numero).Nombre
                    Case 1
                        TextoTipoHipotesis = "Envolvente de estados"
                        Return Nombre & ColEnvol(Numero).Nombre
                    Case 2
                        TextoTipoHipotesis = "Combinación"
                        Return Nombre & ColCombi(Numero).Nombre
                    Case 3
                        TextoTipoHipotesis = "Envolvente de combinaciones"
                        Return Nombre & ColCEnvComb(Numero).Nombre
                End Select
            End If
            ' An unknown type or a number out of range returns "" and leaves TextoTipoHipotesis
            ' empty.
            Return ""
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function
    Public Function DimeNombreEjesRefInterseccion(ByRef Nudo As Integer) As String
        Dim Eje As CEje
        Dim Nom1 As String = ""
        Dim Nom2 As String = ""
        Try
            Dim NombreEjes As String = ""
            ' Only axes in the XY plane are tested. An axis with V1 = V2 is compared with the
            ' node's X and any other axis with the node's Y, each within 0.001. XZ and YZ axes are
            ' ignored.
            For Each Eje In ColEjes
                With Eje
                    Select Case .Plano
                        Case "XY"
                            If .V1 = .V2 Then
                                If Math.Abs(ColNudos(Nudo).X - .V1) < 0.001 Then
                                    If Nom1 = "" Then
                                        Nom1 = .Nombre
                                    Else
                                        Nom2 = .Nombre
                                    End If
                                End If
                            Else 'Hay que dejar en el Else o ELSEIF lo siguiente.
                                If .W1 = .W2 Then
                                    If Math.Abs(ColNudos(Nudo).Y - .W1) < 0.001 Then
                                        If Nom1 = "" Then
                                            Nom1 = .Nombre
                                        Else
                                            Nom2 = .Nombre
                                        End If
                                    End If
                                End If
                            End If
                        Case "XZ"
                        Case "YZ"
                    End Select
                End With
                ' The search stops after two matches, in list order. Any further axis through the
                ' node is not considered.
                If Nom1 <> "" And Nom2 <> "" Then Exit For
            Next
            ' The two names are joined with no separator, so "A" and "3" give "A3". Fewer than two
            ' matches give "".
            If Nom1 <> "" And Nom2 <> "" Then NombreEjes = Nom1 & Nom2
            Return NombreEjes
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function
    Public Function DimeNumeroTotalHipotesis(ByRef TipoHipotesis As Integer) As Integer
        Try
            ' A type outside 0 to 3 returns the Integer default 0.
            Select Case TipoHipotesis
                Case 0 : Return ColEstados.Count
                Case 1 : Return ColEnvol.Count
                Case 2 : Return ColCombi.Count
                Case 3 : Return ColCEnvComb.Count
            End Select
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function ExisteHipotesis(ByVal TipoHipotesis As Integer, ByVal NumeroHipotesis As Integer) As Boolean
        Try
            ' A hypothesis exists when its number is from 1 to the count of its type. Zero, a
            ' negative number or an unknown type gives False.
            If NumeroHipotesis > 0 Then
                Dim TotalHipotesis As Integer = DimeNumeroTotalHipotesis(TipoHipotesis)
                If NumeroHipotesis <= TotalHipotesis Then Return True
            End If
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Each of the view methods sets the view type and then recomputes every node's 2D coordinates
    ''' from its 3D ones. Drawing code reading node positions therefore matches the new view.
    ''' </summary>
    Public Function VA_AlzadoXZ() As Boolean
        Try
            VA.tipo = __Vista.TiposVista.AlzadoXZ
            ColNudos_Transforma_W3d_W2d(Nothing)
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function VA_AlzadoYZ() As Boolean
        Try
            VA.tipo = __Vista.TiposVista.AlzadoYZ
            ColNudos_Transforma_W3d_W2d(Nothing)
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function VA_Planta() As Boolean
        Try
            VA.tipo = __Vista.TiposVista.Planta
            ColNudos_Transforma_W3d_W2d(Nothing)
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function VA_Caballera() As Boolean
        Try
            VA.tipo = __Vista.TiposVista.Caballera
            ColNudos_Transforma_W3d_W2d(Nothing)
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function VA_Isometrica() As Boolean
        Try
            VA.tipo = __Vista.TiposVista.Isometrica
            ColNudos_Transforma_W3d_W2d(Nothing)
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function VA_Axonometrica() As Boolean
        Try
            VA.tipo = __Vista.TiposVista.Axonometrica
            ColNudos_Transforma_W3d_W2d(Nothing)
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Public Function DimeValorMovimientoDireccion(ByRef VMax As Double, _
                                                 ByRef VMin As Double, _
                                                 ByVal Direccion1a3 As Integer, _
                                                 ByVal Tipo As Integer, _
                                                 ByVal Est As Integer, _
                                                 ByVal Est_ini As Integer, _
                                                 ByVal Ib As Integer, _
                                                 ByVal XCalc As Double, _
                                                 ByVal EI1 As Double, _
                                                 ByVal EI2 As Double) As Boolean
        Try
            ' Both arrays are sized 0 to 3, so Direccion1a3 must be 1, 2 or 3. Index 0 is never
            ' read.
            Dim i_P_Movimiento(3) As Double
            Dim i_Axil1(3) As Double
            Call DimeValorMovimientoPunto(i_P_Movimiento, i_Axil1, Direccion1a3, Tipo, Est, Est_ini, Ib, XCalc, EI1, EI2, True)
            ' The value in the first array for the requested direction is returned as VMax, and
            ' the value in the second array as VMin.
            VMax = i_P_Movimiento(Direccion1a3)
            VMin = i_Axil1(Direccion1a3)
            Return True
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Public Function ReemplazarCargasLargasPorEquivEnNudos(ByVal Estado As Integer) As Integer
        Dim L1 As Double
        Dim L2 As Double
        Dim Q As Double
        Dim IBarra As Integer
        Dim Direccion As Integer
        Dim ResultCargasAniadidas As Integer
        Try
            For Each Cb As CCargaBarra In ColEstados(Estado).ColCargasBarra
                ' Only partial uniform and partial surface loads are processed. A surface load is
                ' turned into a line load by multiplying by the bar's tributary width. A zero
                ' intensity skips the load.
                If Cb.Tipo = CCargaBarra.TiposCarga.UniformeEnParte Or
                    Cb.Tipo = CCargaBarra.TiposCarga.SuperficialEnParte Then
                    If Cb.Tipo = CCargaBarra.TiposCarga.UniformeEnParte Then
                        Q = Cb.V1
                    Else
                        Q = Cb.V1 * ColBarras(Cb.Barra).AnchoTributario
                    End If
                    If Q = 0 Then Continue For
                    Direccion = Cb.Direccion
                    IBarra = Cb.Barra
                    ' A negative start means part of the load lies before the bar's start. A
                    ' length of |L1| is handed to PonerCargasResultantesExtremo with L2 = 0. The
                    ' load text then starts at 0 with length L2 + L1. For example, L1 = -1 and L2
                    ' = 3 give an added length of 1, then sL1 = "0" and sL2 = "2".
                    If Cb.L1 < 0 Then
                        L1 = Math.Abs(Cb.L1)
                        L2 = 0
                        ResultCargasAniadidas += PonerCargasResultantesExtremo(Estado, Q, L1, L2, IBarra, Direccion)
                        Cb.sL2 = EVROLIN.Datos.PA_Texto(Cb.L2 + Cb.L1)
                        If Cb.L2 < 0 Then Cb.sL2 = "0"
                        Cb.sL1 = "0"
                    End If
                    ' This is the length running past the bar's end. For example, with L1 = 4, L2
                    ' = 3 and L = 5 it is 2. Anything over 0.001 is handed over with the bar
                    ' length as L2, and sL2 becomes L - L1 = 1.
                    L1 = Cb.L1 + Cb.L2 - ColBarras(Cb.Barra).L
                    If L1 > 0.001 Then
                        L2 = ColBarras(IBarra).L
                        ResultCargasAniadidas += PonerCargasResultantesExtremo(Estado, Q, L1, L2, IBarra, Direccion)
                        Cb.sL2 = EVROLIN.Datos.PA_Texto(ColBarras(IBarra).L - Cb.L1)
                    End If
                End If
            Next
            ' Returns the total that PonerCargasResultantesExtremo reported across all loads of
            ' the state.
            ReemplazarCargasLargasPorEquivEnNudos = ResultCargasAniadidas
            Exit Function
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function


End Class
