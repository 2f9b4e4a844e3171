' Computes the maximum and minimum value of a result law at one point of a bar (bar number plus
' abscissa) for four hypothesis types: a single load state, an envelope of states, a combination
' or an envelope of combinations. Results can be filtered by a concomitant law read at the same or
' another section. DimeValorEsfuerzoPunto dispatches on the hypothesis type, and the public
' wrappers pass through it. The envelope and combination helpers call it back for each member,
' down to the single-state case. DevuelveConcoExcluyentes is shared by both envelope helpers to
' choose the governing member under concomitance criteria 1 to 4. ColocaChis and DimeChi fill the
' per-element FactorCombinacion that the combination sum multiplies in.
Imports StrLib.StrUtil
Imports EVROLIN

Partial Public Class ClEstructura

    ''' <summary>
    ''' Returns max and min through VVMax/VVMin, and the governing state numbers through the two
    ''' lists. TipoHipotesis selects 0 = state, 1 = envelope of states, 2 = combination, 3 =
    ''' envelope of combinations. Any other type zeroes both values and returns False.
    ''' </summary>
    Public Function DimeValorEsfuerzoPunto(ByRef VVMax As Double, ByRef VVMin As Double, TipoHipotesis As Integer, Est As Integer, Ley As Integer, Ib As Integer, XCalc As Double, Optional LeyConco As Integer = 0, Optional CriterioConco_1a4 As Integer = 0, Optional ConcoSeccionDada As Boolean = False, Optional ConcoSecBarra As Integer = 0, Optional ConcoSec_x As Double = 0, Optional ByRef ListaEstadosMax As String = "", Optional ByRef ListaEstadosMin As String = "") As Boolean
        ListaEstadosMax = ""
        ListaEstadosMin = ""
        Dim Resp As Boolean
        Dim Criterio As Integer
        Dim BarraConco As Integer
        Dim XConco As Double
        ' Bar 0 is not a point: the function returns False, leaves VVMax/VVMin untouched and
        ' returns both lists already cleared.
        If Ib = 0 Then
        Else
            ' Concomitance applies only when a concomitant law and a nonzero criterion are given,
            ' and never to a single state. Otherwise Criterio stays 0, which every helper treats
            ' as no concomitance.
            If LeyConco <> 0 And TipoHipotesis > 0 Then
                If CriterioConco_1a4 <> 0 Then
                    Criterio = CriterioConco_1a4
                    ' A given section is used only if its bar is positive; otherwise the
                    ' concomitant law is read at the same point as the main law.
                    If ConcoSeccionDada Then
                        If ConcoSecBarra > 0 Then
                            BarraConco = ConcoSecBarra
                            XConco = ConcoSec_x
                        Else
                            BarraConco = Ib
                            XConco = XCalc
                        End If
                    Else
                        BarraConco = Ib
                        XConco = XCalc
                    End If
                End If
            End If
            ' Zeroed here because the envelope and combination helpers accumulate directly into
            ' these ByRef values.
            VVMax = 0
            VVMin = 0
            Select Case TipoHipotesis
                Case 0
                    ' A single state's value is the sum of ValorEmpLey, the matrix-analysis
                    ' contribution and, when the state has an efforts file, the value read from
                    ' it. Max and min are therefore equal.
                    Dim Valor As Double = ValorEmpLey(Est, Ley, Ib, XCalc, False)
                    Valor += DimeValorEsfuerzoPunto_DebidoMatricial(Est, Ley, Ib, XCalc)
                    If mvarColEstados(Est).ArchivoEsfuerzos <> "" Then
                        Valor = Valor + mvarColEstados(Est).DimeEsfuerzosArchivo(Me, Ley, Ib, XCalc)
                    End If
                    VVMax = Valor
                    VVMin = Valor
                    ListaEstadosMax = CStr(Est)
                    ListaEstadosMin = CStr(Est)
                    Resp = True
                Case 1
                    Resp = DimeValor_EP_EnvolventeEst(VVMax, VVMin, Est, Ley, Ib, XCalc, LeyConco, Criterio, ConcoSeccionDada, BarraConco, XConco, ListaEstadosMax, ListaEstadosMin)
                Case 2
                    Resp = DimeValor_EP_Combinacion(VVMax, VVMin, Est, Ley, Ib, XCalc, LeyConco, Criterio, ConcoSeccionDada, BarraConco, XConco, ListaEstadosMax, ListaEstadosMin)
                Case 3
                    Resp = DimeValor_EP_EnvolventeCombi(VVMax, VVMin, Est, Ley, Ib, XCalc, LeyConco, Criterio, ConcoSeccionDada, BarraConco, XConco, ListaEstadosMax, ListaEstadosMin)
            End Select
        End If
        Return Resp
    End Function

    ''' <summary>
    ''' Envelope of states at one point. Members are first evaluated as single states, then handled
    ''' in one of two ways. If the envelope's states are not mutually exclusive, positive values are
    ''' added into the max and negative ones into the min. If they are exclusive, the single member
    ''' with the largest max and the one with the smallest min are kept. Concomitance changes which
    ''' members count in each mode.
    ''' </summary>
    Private Function DimeValor_EP_EnvolventeEst(ByRef VVMax As Double, ByRef VVMin As Double, Est As Integer, Ley As Integer, Ib As Integer, XCalc As Double, LeyConco As Integer, TipoConco As Integer, ConcoSeccionDada As Boolean, ConcoBarra As Integer, Conco_x As Double, ByRef ListaEstadosMax As String, ByRef ListaEstadosMin As String) As Boolean
        Dim Resp As Boolean
        Dim Vmx As Double, Vmn As Double, VxC As Double, VmC As Double
        Dim HayMax As Boolean, HayMin As Boolean, Hay As Boolean
        Dim MaxCon As Double, VxEnv As Double, VmEnv As Double
        Try
            Dim i As Integer
            Dim ListaMax As String = ""
            Dim ListaMin As String = ""
            ' ColEnvolElem is indexed from 0 here, unlike the 1-based combination collections
            ' below.
            For i = 0 To mvarColEnvol(Est).ColEnvolElem.Count - 1
                With mvarColEnvol(Est).ColEnvolElem(i)
                    ' A type 0 call, so Vmx and Vmn are the same value.
                    DimeValorEsfuerzoPunto(Vmx, Vmn, 0, .Estado, Ley, Ib, XCalc)
                    If mvarColEnvol(Est).EstadosNoExcluyentes Then
                        If LeyConco = 0 Or TipoConco = 0 Then
                            ' Example without concomitance: states 4, 7, 9 give +5, -3, +2.
                            ' Result: VVMax = 7 with list "4,9", and VVMin = -3 with list "7". A
                            ' member giving exactly 0 enters neither list.
                            If Vmx > 0 Then
                                VVMax = VVMax + Vmx
                                HayMax = True
                            End If
                            If Vmn < 0 Then
                                VVMin = VVMin + Vmn
                                HayMin = True
                            End If
                        Else
                            ' Value of the concomitant law for the same state, read at the
                            ' concomitant section.
                            DimeValorEsfuerzoPunto(VxC, VmC, 0, .Estado, LeyConco, ConcoBarra, Conco_x)
                            ' Criteria 1 and 2 add the whole state, both max and min, when the
                            ' concomitant value is positive (1) or negative (2).
                            If TipoConco = 1 Then
                                If VxC > 0 Then
                                    VVMax = VVMax + Vmx
                                    VVMin = VVMin + Vmn
                                    HayMax = True
                                    HayMin = True
                                End If
                            ElseIf TipoConco = 2 Then
                                If VmC < 0 Then
                                    VVMax = VVMax + Vmx
                                    VVMin = VVMin + Vmn
                                    HayMax = True
                                    HayMin = True
                                End If
                            ElseIf TipoConco = 3 Or TipoConco = 4 Then
                                ' The concomitant law's own envelope is computed without
                                ' concomitance. Its dominant sign decides between the positive and
                                ' negative test. Criterion 3 follows the larger magnitude;
                                ' criterion 4 follows the smaller, with a tie going to the
                                ' positive test in both.
                                DimeValorEsfuerzoPunto(VxEnv, VmEnv, 1, Est, LeyConco, ConcoBarra, Conco_x)
                                If TipoConco = 3 Then
                                    If Math.Abs(VxEnv) >= Math.Abs(VmEnv) Then
                                        If VxC > 0 Then
                                            VVMax = VVMax + Vmx
                                            VVMin = VVMin + Vmn
                                            HayMax = True
                                            HayMin = True
                                        End If
                                    Else
                                        If VmC < 0 Then
                                            VVMax = VVMax + Vmx
                                            VVMin = VVMin + Vmn
                                            HayMax = True
                                            HayMin = True
                                        End If
                                    End If
                                ElseIf TipoConco = 4 Then
                                    If Math.Abs(VxEnv) <= Math.Abs(VmEnv) Then
                                        If VxC > 0 Then
                                            VVMax = VVMax + Vmx
                                            VVMin = VVMin + Vmn
                                            HayMax = True
                                            HayMin = True
                                        End If
                                    Else
                                        If VmC < 0 Then
                                            VVMax = VVMax + Vmx
                                            VVMin = VVMin + Vmn
                                            HayMax = True
                                            HayMin = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' Exclusive states: the first member seeds both extremes. Later members
                        ' replace the max or the min independently, so the two lists may name
                        ' different states.
                        If LeyConco = 0 Or TipoConco = 0 Then
                            If Not Hay Then
                                Hay = True
                                VVMax = Vmx
                                VVMin = Vmn
                                ListaMax = CStr(.Estado)
                                ListaMin = CStr(.Estado)
                            Else
                                If Vmx > VVMax Then
                                    VVMax = Vmx
                                    ListaMax = CStr(.Estado)
                                End If
                                If Vmn < VVMin Then
                                    VVMin = Vmn
                                    ListaMin = CStr(.Estado)
                                End If
                            End If
                        Else
                            DimeValorEsfuerzoPunto(VxC, VmC, 0, .Estado, LeyConco, ConcoBarra, Conco_x)
                            ' Only a single governing state survives here, so both lists are set
                            ' to it when it replaces the previous one.
                            If DevuelveConcoExcluyentes(TipoConco, MaxCon, VxC, VmC, Vmx, Vmn, VVMax, VVMin, Hay) Then
                                ListaMax = CStr(.Estado)
                                ListaMin = ListaMax
                            End If
                        End If
                    End If
                    ' HayMax/HayMin are set only in the non-exclusive branch, so only that branch
                    ' builds comma-separated lists. They are reset so each member is appended at
                    ' most once.
                    If HayMax Then
                        If ListaMax <> "" Then ListaMax &= ","
                        ListaMax &= CStr(.Estado)
                        HayMax = False
                    End If
                    If HayMin Then
                        If ListaMin <> "" Then ListaMin &= ","
                        ListaMin &= CStr(.Estado)
                        HayMin = False
                    End If
                End With
            Next
            ListaEstadosMax = ListaMax
            ListaEstadosMin = ListaMin
            Resp = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return Resp
    End Function

    ''' <summary>
    ''' Decides whether the current member (Vmx/Vmn, with concomitant values VxC/VmC) replaces the
    ''' held one (VVMax/VVMin). MaxCon carries the best concomitant score so far between calls, and
    ''' Hay marks that one is already held. Returns True only on replacement.
    ''' </summary>
    Private Function DevuelveConcoExcluyentes(TipoConco As Integer, ByRef MaxCon As Double, ByRef VxC As Double, ByRef VmC As Double, ByRef Vmx As Double, ByRef Vmn As Double, ByRef VVMax As Double, ByRef VVMin As Double, ByRef Hay As Boolean) As Boolean
        Dim Resp As Boolean
        Dim Valor As Double
        ' Compares effort magnitudes to break ties when the concomitant scores are equal.
        Dim MaxActual As Double = Math.Max(Math.Abs(Vmx), Math.Abs(Vmn))
        Dim MaxAnterior As Double = Math.Max(Math.Abs(VVMax), Math.Abs(VVMin))
        Dim Cambiar As Boolean
        ' The first member is always accepted.
        If Not Hay Then
            Cambiar = True
        Else
            Select Case TipoConco
                ' Criterion 1 seeks the largest concomitant max and criterion 2 the most negative
                ' concomitant min.
                Case 1
                    If VxC > MaxCon Then
                        Cambiar = True
                    ElseIf VxC = MaxCon Then
                        If MaxActual > MaxAnterior Then Cambiar = True
                    End If
                Case 2
                    If VmC < MaxCon Then
                        Cambiar = True
                    ElseIf VmC = MaxCon Then
                        If MaxActual > MaxAnterior Then Cambiar = True
                    End If
                Case 3
                    ' Criteria 3 and 4 overwrite the caller's VxC and VmC with their absolute
                    ' values. Criterion 3 seeks the largest concomitant magnitude and criterion 4
                    ' the smallest.
                    VxC = Math.Abs(VxC)
                    VmC = Math.Abs(VmC)
                    Valor = Math.Max(VxC, VmC)
                    If Valor > MaxCon Then
                        Cambiar = True
                    ElseIf Valor = MaxCon Then
                        If MaxActual > MaxAnterior Then Cambiar = True
                    End If
                Case 4
                    VxC = Math.Abs(VxC)
                    VmC = Math.Abs(VmC)
                    Valor = Math.Min(VxC, VmC)
                    If Valor < MaxCon Then
                        Cambiar = True
                    ElseIf Valor = MaxCon Then
                        If MaxActual > MaxAnterior Then Cambiar = True
                    End If
            End Select
        End If
        If Cambiar Then
            ' The held value is the member's value with the larger magnitude, keeping its sign.
            ' Max and min are then set equal. Example: Vmx = 4, Vmn = -6 gives -6 for both. When
            ' the magnitudes are equal, Vmx is chosen.
            If Math.Abs(Vmx) = MaxActual Then
                VVMax = Vmx
            Else
                VVMax = Vmn
            End If
            VVMin = VVMax
            ' For criteria 3 and 4 on the first member, VxC/VmC were not yet made absolute, so the
            ' absolute value is taken here.
            Select Case TipoConco
                Case 1
                    MaxCon = VxC
                Case 2
                    MaxCon = VmC
                Case 3
                    MaxCon = Math.Max(Math.Abs(VxC), Math.Abs(VmC))
                Case 4
                    MaxCon = Math.Min(Math.Abs(VxC), Math.Abs(VmC))
            End Select
            Hay = True
            Resp = True
        End If
        Return Resp
    End Function

    ''' <summary>
    ''' Combination at one point: each element with a nonzero factor is evaluated as its own
    ''' hypothesis type, scaled by FactorCombinacion, and summed. VVMax and VVMin start from the
    ''' caller's zero. Concomitant state lists are appended with a leading comma, for example
    ''' ",4,9".
    ''' </summary>
    Private Function DimeValor_EP_Combinacion(ByRef VVMax As Double, ByRef VVMin As Double, Est As Integer, Ley As Integer, Ib As Integer, XCalc As Double, LeyConco As Integer, TipoConco As Integer, ConcoSeccionDada As Boolean, ConcoBarra As Integer, Conco_x As Double, ByRef ListaEstadosMax As String, ByRef ListaEstadosMin As String) As Boolean
        Dim Resp As Boolean
        Dim Criterio As Integer
        Dim Vmx As Double, Vmn As Double
        Dim AvisoMostrado As Boolean
        Try
            Dim i As Integer
            Dim ListaMax As String = ""
            Dim ListaMin As String = ""
            Dim Aux As Double
            ' A second-order combination takes its values from the P-Delta results of the
            ' combination instead of summing elements.
            If mvarColCombi(Est).CalculadoSegundoOrden Then
                ColCombi(Est).DimeEsfuerzosPDelta(Me, Ley, Ib, XCalc, VVMax, VVMin)
            Else
                ' ColCombiElem is 1-based.
                For i = 1 To mvarColCombi(Est).ColCombiElem.Count
                    With mvarColCombi(Est).ColCombiElem(i)
                        If Not .FactorCombinacion = 0 Then
                            ' Single-state elements, and all elements without a concomitant law,
                            ' are evaluated plainly.
                            If LeyConco = 0 Or .Tipo = 0 Then
                                DimeValorEsfuerzoPunto(Vmx, Vmn, .Tipo, .Elem, Ley, Ib, XCalc)
                            Else
                                Select Case TipoConco
                                    Case 1
                                        Criterio = 1
                                    Case 2
                                        Criterio = 2
                                    Case 3
                                        ' Criterion 3 picks 1 or 2 from the dominant magnitude of
                                        ' the concomitant law over the whole combination. Vmx/Vmn
                                        ' serve only as scratch here, because the next call
                                        ' overwrites them.
                                        DimeValorEsfuerzoPunto(Vmx, Vmn, 2, Est, LeyConco, ConcoBarra, Conco_x)
                                        If Math.Abs(Vmx) >= Math.Abs(Vmn) Then
                                            Criterio = 1
                                        Else
                                            Criterio = 2
                                        End If
                                    Case 4
                                        ' Criterion 4 is refused: at bar 1, x = 0 the message is
                                        ' shown and Exit Try returns False.
                                        If Ib = 1 And Not AvisoMostrado And XCalc = 0 Then
                                            Cursor.Current = Cursors.Default
                                            AvisoMostrado = True
                                            MsgBox("No disponible concomitantes del valor absoluto mínimo en combinaciones", MsgBoxStyle.OkOnly)
                                            Exit Try
                                        End If
                                End Select
                                ' The element itself is evaluated with the chosen criterion, and
                                ' its governing states come back in ListaMax/ListaMin.
                                DimeValorEsfuerzoPunto(Vmx, Vmn, .Tipo, .Elem, Ley, Ib, XCalc, LeyConco, Criterio, ConcoSeccionDada, ConcoBarra, Conco_x, ListaMax, ListaMin)
                                ListaEstadosMax = ListaEstadosMax & "," & ListaMax
                                ListaEstadosMin = ListaEstadosMin & "," & ListaMin
                            End If
                            ' A negative factor reverses the order, so the pair is swapped.
                            ' Example: 5 and -2 with factor -1.5 give -7.5 and 3, stored as max 3
                            ' and min -7.5.
                            Vmx = .FactorCombinacion * Vmx
                            Vmn = .FactorCombinacion * Vmn
                            If Vmx < Vmn Then
                                Aux = Vmx
                                Vmx = Vmn
                                Vmn = Aux
                            End If
                            VVMax = VVMax + Vmx
                            VVMin = VVMin + Vmn
                        End If
                    End With
                Next
            End If
            Resp = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return Resp
    End Function

    Public Function LeerArchivoResultados(NumeroArchivo As Integer) As Boolean
        Dim Resp As Boolean
        Try
            Resp = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return Resp
    End Function

    ''' <summary>
    ''' Envelope of combinations at one point, treating the combinations as exclusive. The result is
    ''' the combination with the largest max and the one with the smallest min. Under concomitance,
    ''' DevuelveConcoExcluyentes instead selects a single combination.
    ''' </summary>
    Private Function DimeValor_EP_EnvolventeCombi(ByRef VVMax As Double, ByRef VVMin As Double, Est As Integer, Ley As Integer, Ib As Integer, XCalc As Double, LeyConco As Integer, TipoConco As Integer, ConcoSeccionDada As Boolean, ConcoBarra As Integer, Conco_x As Double, ByRef ListaEstadosMax As String, ByRef ListaEstadosMin As String) As Boolean
        Dim Resp As Boolean
        Dim Vmx As Double, Vmn As Double, VxC As Double, VmC As Double
        Dim Criterio As Integer
        Dim Hay As Boolean
        Dim MaxCon As Double
        Try
            Dim i As Integer
            Dim ListaMax As String = ""
            Dim ListaMin As String = ""
            Dim ListaMaxCombi As String = ""
            Dim ListaMinCombi As String = ""
            For i = 1 To mvarColCEnvComb(Est).ColCEnvCombElem.Count
                With mvarColCEnvComb(Est).ColCEnvCombElem(i)
                    If LeyConco = 0 Or TipoConco = 0 Then
                        ' Lists from the combination are passed through as the governing states of
                        ' whichever combination wins.
                        DimeValorEsfuerzoPunto(Vmx, Vmn, 2, .Combi, Ley, Ib, XCalc, 0, 0, False, 0, 0, ListaMaxCombi, ListaMinCombi)
                        If Not Hay Then
                            Hay = True
                            VVMax = Vmx
                            VVMin = Vmn
                            ListaMax = ListaMaxCombi
                            ListaMin = ListaMinCombi
                        Else
                            If Vmx > VVMax Then
                                VVMax = Vmx
                                ListaMax = ListaMaxCombi
                            End If
                            If Vmn < VVMin Then
                                VVMin = Vmn
                                ListaMin = ListaMinCombi
                            End If
                        End If
                    Else
                        ' The concomitant law on this whole combination is computed without
                        ' concomitance. It scores the combination and selects criterion 1 or 2 for
                        ' the detailed evaluation.
                        DimeValorEsfuerzoPunto(VxC, VmC, 2, .Combi, LeyConco, ConcoBarra, Conco_x)
                        Select Case TipoConco
                            Case 1
                                Criterio = 1
                            Case 2
                                Criterio = 2
                            Case 3
                                If Math.Abs(VxC) >= Math.Abs(VmC) Then
                                    Criterio = 1
                                Else
                                    Criterio = 2
                                End If
                            Case 4
                                ' Criterion 4 follows the smaller magnitude; a tie gives criterion
                                ' 1.
                                If Math.Abs(VxC) <= Math.Abs(VmC) Then
                                    Criterio = 1
                                Else
                                    Criterio = 2
                                End If
                        End Select
                        ' Only criterion 1 or 2 reaches this call, so the criterion 4 refusal in
                        ' DimeValor_EP_Combinacion is not triggered from here.
                        DimeValorEsfuerzoPunto(Vmx, Vmn, 2, .Combi, Ley, Ib, XCalc, LeyConco, Criterio, ConcoSeccionDada, ConcoBarra, Conco_x, ListaMaxCombi, ListaMinCombi)
                        ' The comparison uses the original TipoConco, not the reduced Criterio.
                        If DevuelveConcoExcluyentes(TipoConco, MaxCon, VxC, VmC, Vmx, Vmn, VVMax, VVMin, Hay) Then
                            ListaMax = ListaMaxCombi
                            ListaMin = ListaMinCombi
                        End If
                    End If
                End With
            Next
            ListaEstadosMax = ListaMax
            ListaEstadosMin = ListaMin
            Resp = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return Resp
    End Function

    ''' <summary>
    ''' Evaluates the point using the current hypothesis, law and concomitance settings stored in
    ''' the class fields.
    ''' </summary>
    Public Function DimeValorEsfuerzoPuntoLeyActual(ByRef VVMax As Double, ByRef VVMin As Double, Ib As Integer, XCalc As Double, Optional ByRef ListaEstadosMax As String = "", Optional ByRef ListaEstadosMin As String = "") As Boolean
        Dim Resp As Boolean
        Try
            Resp = DimeValorEsfuerzoPunto(VVMax, VVMin, mvarHipotesisActualTipo, mvarHipotesisActualNumero, mvarLeyActual, Ib, XCalc, mvarLeyConcomitante, mvarLeyConcomitanteTipo, mvarLeyConcomitanteSeccionDada, mvarLeyConcomitanteSecBarra, mvarLeyConcomitanteSec_x, ListaEstadosMax, ListaEstadosMin)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return Resp
    End Function

    ''' <summary>
    ''' Moves a distance Salto from the previous point, possibly onto another bar, and returns the
    ''' new bar and abscissa together with the values there. No concomitance is applied.
    ''' </summary>
    Public Function DimeValorDiagramaConSalto(TipoHipotesis As Integer, NumeroHipotesis As Integer, Ley As Integer, BarraAnterior As Integer, XAnterior As Double, Salto As Double, ByRef RespBarra As Integer, ByRef RespX As Double, ByRef VMax As Double, ByRef VMin As Double, AplicarASeleccion As Boolean, Optional NombreBarras As String = "") As Boolean
        Dim Resp As Boolean
        Try
            ' A non-positive step returns False, and RespBarra/RespX are left unchanged.
            If Salto <= 0 Then Exit Try
            If Dime_Barra_X_DadoSalto(BarraAnterior, XAnterior, Salto, RespBarra, RespX, AplicarASeleccion, NombreBarras) Then
                Resp = DimeValorEsfuerzoPunto(VMax, VMin, TipoHipotesis, NumeroHipotesis, Ley, RespBarra, RespX)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return Resp
    End Function

    ''' <summary>
    ''' For every combination element, stores its chi and FactorCombinacion = chi × Factor.
    ''' DimeValor_EP_Combinacion reads FactorCombinacion when summing elements.
    ''' </summary>
    Public Function ColocaChis() As Boolean
        Dim Resp As Boolean
        Try
            Dim i As Integer, j As Integer
            For i = 1 To ColCombi.Count
                For j = 1 To mvarColCombi(i).ColCombiElem.Count
                    With ColCombi(i).ColCombiElem(j)
                        Dim Chi As Double = DimeChi(i, .Tipo, .Elem)
                        .Chi = Chi
                        .FactorCombinacion = Chi * .Factor
                    End With
                Next
            Next
            Resp = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return Resp
    End Function

    ''' <summary>
    ''' Returns the chi coefficient for one element of a combination, from the combination type, the
    ''' element's state type and its Determinante flag. Combination 0 returns 0; an empty or "_"
    ''' combination type returns 1.
    ''' </summary>
    Public Function DimeChi(Combinacion As Integer, TipoElem As Integer, Elem As Integer) As Double
        Dim Resp As Double
        Dim Determinante As Boolean
        Try
            If Combinacion = 0 Then Exit Try
            Dim TipoCombinacion As String = mvarColCombi(Combinacion).TipoCombinacion
            If TipoCombinacion = "" OrElse TipoCombinacion = "_" Then
                Resp = 1
                Exit Try
            End If
            Dim i As Integer
            Dim TipoEstado As String = ""
            ' Element types other than 0 (state) and 1 (envelope of states) leave TipoEstado
            ' empty, which yields 1 below.
            Select Case TipoElem
                Case 0
                    TipoEstado = mvarColEstados(Elem).TipoEstado
                Case 1
                    TipoEstado = DimeTipoEnvolventeEstados(Elem)
            End Select
            ' Only the first element matching both type and number supplies Determinante.
            For i = 1 To ColCombi(Combinacion).ColCombiElem.Count
                With ColCombi(Combinacion).ColCombiElem(i)
                    If .Tipo = TipoElem And .Elem = Elem Then
                        Determinante = .Determinante
                        Exit For
                    End If
                End With
            Next
            If TipoEstado = "" Or TipoEstado = "_" Then
                Resp = 1
            Else
                ' Only state-type class 2 takes chi values; classes 0, 1, 3 and 4 give 1. Any
                ' other class leaves the coefficient at 0.
                Select Case CInt(mvarColTiposEstado(TipoEstado).Tipo)
                    Case 0, 1, 3, 4
                        Resp = 1
                    Case 2
                        ' Matched without regard to case. Permanent, transient and rare types give
                        ' 1 for the determinant element and Chi0 otherwise.
                        Select Case UCase(TipoCombinacion)
                            Case "P", "ELU-P", "ELU-PERMANENTE", "T", "ELU-T", "ELU-TRANSITORIO", "ELS-P", "ELS-POCO_PROBABLE"
                                If Determinante Then
                                    Resp = 1
                                Else
                                    Resp = ColTiposEstado(TipoEstado).Chi0
                                End If
                            ' Accidental and frequent types give Chi1 for the determinant element
                            ' and Chi2 otherwise.
                            Case "A", "ELU-A", "ELU-ACCIDENTAL", "ELS-FRECUENTE", "ELS-F"
                                If Determinante Then
                                    Resp = ColTiposEstado(TipoEstado).Chi1
                                Else
                                    Resp = ColTiposEstado(TipoEstado).Chi2
                                End If
                            ' Seismic and quasi-permanent types give Chi2 regardless of
                            ' Determinante.
                            Case "S", "ELU-S", "ELU-SISMICO", "ELU-SÍSMICO", "ELS-CUASIPERMANENTE", "ELS-C"
                                Resp = ColTiposEstado(TipoEstado).Chi2
                            Case "-"
                                Resp = 1
                            ' An unknown combination type shows a message and falls back to 1.
                            Case Else
                                MsgBox("Tipo de combinación incorrecta " & TipoCombinacion, MsgBoxStyle.OkOnly)
                                Resp = 1
                        End Select
                End Select
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
        Return Resp
    End Function

End Class
