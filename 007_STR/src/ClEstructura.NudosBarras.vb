' Handles saving and closing of the structure file, computes support reactions for load states,
' envelopes, combinations and combination envelopes, and edits bar geometry in the shared node and
' bar collections. CalcReaccion calls itself by Tipo: a combination envelope expands into
' combinations, which expand into their elements, down to single states read from ReaccMatr plus
' each state's stored reactions. Bar geometry follows a fixed order. Barra_CalcLongitud refreshes
' L and the midpoint, then Barra_Direccion reads that L and stores the direction terms that
' Barras_Unir later compares. Joining and splitting both require Barra_PuedoDividir to pass, and
' splitting copies the original bar's loads onto every new piece.
Imports SW.Util

Partial Public Class ClEstructura


    Public Property Tolerancia2Orden() As Double
        Get
            Return mvarTolerancia2Orden
        End Get
        Set(value As Double)
            mvarTolerancia2Orden = value
        End Set
    End Property
    ''' <summary>
    ''' Returns True when the structure may be closed: there are no pending changes, the user
    ''' declines to save, or saving succeeds. Cancel, a failed save or an exception leave the
    ''' Boolean default False.
    ''' </summary>
    Function CerrarArchivo() As Boolean
        Try
            If mvarHayCambios Then
                Dim Rta As MsgBoxResult
                Rta = MsgBox("¿Desea grabar los cambios realizados?", MsgBoxStyle.YesNoCancel)
                Select Case Rta
                    Case vbYes
                        ' Grabar falls back to the Save As dialog when no file name is stored, so
                        ' choosing Yes on an unnamed structure can still end in a cancel.
                        CerrarArchivo = Grabar()
                    Case vbNo
                        CerrarArchivo = True
                    Case vbCancel
                        CerrarArchivo = False
                End Select
            Else
                CerrarArchivo = True
            End If
            Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    Function GrabarArchivoArmadoFlexion(Archivo As String) As Boolean

        Try
            ' The result of CrearArchivoArmadoFLX is passed through unchanged; an exception is
            ' shown and the function returns False.
            GrabarArchivoArmadoFlexion = ClEstructura.Archivo.CrearArchivoArmadoFLX(Me, Archivo)

            Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' A non-empty NombreForzado takes precedence over the stored name. The stored name is replaced
    ''' only after Archivo.Grabar reports success, so a failed write keeps the previous name and
    ''' returns False.
    ''' </summary>
    Function Grabar(Optional NombreForzado As String = "") As Boolean
        Try
            Dim NombreGrabar As String

            NombreGrabar = mvarNombreArchivo
            If NombreForzado <> "" Then
                NombreGrabar = NombreForzado
            End If
            ' With no usable name the call goes through GrabarComo, which calls back here with a
            ' non-empty name, so the two methods do not keep calling each other.
            If NombreGrabar = "" OrElse NombreGrabar = "" Then
                Grabar = GrabarComo()
            Else
                If Archivo.Grabar(Me, NombreGrabar) Then
                    mvarNombreArchivo = NombreGrabar
                    Grabar = True
                End If
            End If

            Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    Function GrabarComo() As Boolean
        Try
            Dim s As String

            s = MITEVEX.Util.FormGuardarArchivo("Grabar archivo STR", "*.str", "Archivos STR|*.str")

            ' An empty string from the dialog is treated as a cancel and returns False.
            If s <> "" Then
                ' Existing files are refused rather than overwritten, so the user must pick a new
                ' name.
                If System.IO.File.Exists(s) Then
                    MostrarError(New Exception("Ya existe el archivo: " & s), "Debe indicar un archivo que no exista")
                    GrabarComo = False
                    Exit Function
                Else
                    GrabarComo = Grabar(s)
                End If
            Else
                GrabarComo = False
            End If

            Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    ''' <summary>
    ''' OrdG gives the offset of GDL_1_6 within a node's block of GDL positions. A zero entry
    ''' returns False and leaves RMax and RMin untouched. Example: with GDL = 3, node 4 and OrdG =
    ''' 2, Pos = 3 * 3 + 2 = 11.
    ''' </summary>
    Function CalcReaccion(Nudo As Integer, GDL_1_6 As Integer, Tipo As Integer, Est As Integer,
                             ByRef RMax As Double, Optional ByRef RMin As Double = 0) As Boolean
        If OrdG(GDL_1_6) Then
            Dim Pos As Integer
            Pos = (Nudo - 1) * GDL + OrdG(GDL_1_6)
            Return CalcReaccion(Pos, Tipo, Est, RMax, RMin)
        Else
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Tipo selects what Est indexes: 0 a state, 1 an envelope of states, 2 a combination and 3 an
    ''' envelope of combinations. Any other value leaves both outputs at zero and still returns
    ''' True. For Tipo 0, RMax and RMin come out equal.
    ''' </summary>
    Function CalcReaccion(Pos As Integer, Tipo As Integer, Est As Integer,
                             ByRef RMax As Double, Optional ByRef RMin As Double = 0) As Boolean

        Try
            Dim i As Integer
            Dim Rmax_2, Rmin_2 As Double
            Dim PrimerCalculado As Boolean
            Dim Rmax_3, Rmin_3 As Double

            ' The outputs are reset here because the non-exclusive Tipo 1 branch and the Tipo 2
            ' branch add into them.
            RMax = 0
            RMin = 0

            Select Case Tipo
                Case 0
                    ' A single state's reaction is the solved value from ReaccMatr plus what that
                    ' state returns from DimeReaccionesArchivo for the same position.
                    RMax = ReaccMatr(Pos, Est)
                    RMax = RMax + mvarColEstados(Est).DimeReaccionesArchivo(Pos)
                    RMin = RMax
                Case 1
                    Dim Est_i As Integer
                    Dim NoExcluyentes As Boolean

                    ' With EstadosNoExcluyentes, positive reactions are summed into RMax and
                    ' negative ones into RMin. Otherwise the result is the plain maximum and
                    ' minimum. Example: states giving 5, -3 and 2 yield RMax 7, RMin -3 in the
                    ' first mode and RMax 5, RMin -3 in the second. When all reactions are
                    ' positive in the first mode, RMin stays 0.
                    NoExcluyentes = mvarColEnvol(Est).EstadosNoExcluyentes

                    For Each CEEL In mvarColEnvol(Est).ColEnvolElem
                        Est_i = CEEL.Estado
                        CalcReaccion(Pos, 0, Est_i, Rmax_2)
                        If NoExcluyentes Then
                            If Rmax_2 > 0 Then
                                RMax = RMax + Rmax_2
                            ElseIf Rmax_2 < 0 Then
                                RMin = RMin + Rmax_2
                            End If
                        Else
                            If Not PrimerCalculado Then
                                PrimerCalculado = True
                                RMax = Rmax_2
                                RMin = Rmax_2
                            Else
                                If Rmax_2 > RMax Then RMax = Rmax_2
                                If Rmax_2 < RMin Then RMin = Rmax_2
                            End If
                        End If
                    Next

                Case 2
                    ' When CalculadoSegundoOrden is set, the reactions come straight from
                    ' DimeReaccionesPDelta. Otherwise the combination is the sum of its elements
                    ' scaled by FactorCombinacion, each element evaluated recursively with its own
                    ' Tipo, and elements with a zero factor are skipped.
                    If mvarColCombi(Est).CalculadoSegundoOrden Then
                        Me.ColCombi(Est).DimeReaccionesPDelta(Pos, RMax, RMin)
                    Else
                        For i = 1 To mvarColCombi(Est).ColCombiElem.Count
                            With mvarColCombi(Est).ColCombiElem(i)
                                If Not .FactorCombinacion = 0 Then
                                    CalcReaccion(Pos, .Tipo, .Elem, Rmax_2, Rmin_2)
                                    RMax = RMax + .FactorCombinacion * Rmax_2
                                    RMin = RMin + .FactorCombinacion * Rmin_2
                                End If
                            End With
                        Next i
                    End If

                Case 3
                    ' Each member is evaluated through the Tipo 2 branch. The first member seeds
                    ' both outputs, and after that the largest maximum and the smallest minimum
                    ' are kept.
                    PrimerCalculado = False
                    For i = 1 To mvarColCEnvComb(Est).ColCEnvCombElem.Count
                        With mvarColCEnvComb(Est).ColCEnvCombElem(i)
                            CalcReaccion(Pos, 2, .Combi, Rmax_3, Rmin_3)
                            If Not PrimerCalculado Then
                                PrimerCalculado = True
                                RMax = Rmax_3
                                RMin = Rmin_3
                            Else
                                If Rmax_3 > RMax Then RMax = Rmax_3
                                If Rmin_3 < RMin Then RMin = Rmin_3
                            End If
                        End With
                    Next

            End Select
            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    ''' <summary>
    ''' Shows FPreferencias modally on this structure and returns True once it closes, whatever the
    ''' user chose there.
    ''' </summary>
    Function MostrarPantallaPreferencias() As Boolean
        Try
            Dim f As FPreferencias
            f = New FPreferencias
            f.Estructura = Me
            f.ShowDialog()

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Reads Xp and Zp of the bar's two end nodes and derives C and S from the bar's stored L, so
    ''' Barra_CalcLongitud must have run first. Example: ends (0, 0) and (3, 4) with L = 5 give C =
    ''' 0.6 and S = 0.8. A zero L only shows a message and leaves C and S as passed in.
    ''' </summary>
    Private Sub CoordW2d(ByVal Ib As Integer, ByRef Xnn As Double, ByRef Znn As Double, ByRef Xnp As Double, ByRef Znp As Double, Optional ByRef C As Double = 0, Optional ByRef S As Double = 0)
        Dim Nnn As Integer, Nnp As Integer
        Dim LLL As Double
        With Me.ColBarras(Ib)
            Nnn = .NNeg : Nnp = .NPos
            LLL = .L
        End With

        With Me.ColNudos(Nnn)
            Xnn = .Xp
            Znn = .Zp
        End With

        With Me.ColNudos(Nnp)
            Xnp = .Xp
            Znp = .Zp
        End With
        If LLL <> 0 Then
            C = (Xnp - Xnn) / LLL
            S = (Znp - Znn) / LLL
        Else
            MsgBox("Comprobar longitud de barra " & Ib)
        End If

    End Sub
    ''' <summary>
    ''' Each node's Xp and Zp go through mvarVA.Tr_W2D_SCREEN into its XScreen and ZScreen. The
    ''' function returns False only after an exception is shown.
    ''' </summary>
    Public Function ColNudos_ActualizaCoordenadasScreen() As Boolean

        Try
            Dim i As Integer
            For i = 1 To mvarColNudos.Count
                With mvarColNudos(i)
                    mvarVA.Tr_W2D_SCREEN(.Xp, .Zp, .XScreen, .ZScreen)
                End With
            Next
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Scans the node loads of every state for this node. Exit For leaves only the inner loop, but
    ''' Rta stays True once it is set. An exception returns True, so Barras_Unir treats an unchecked
    ''' node as loaded and refuses the join.
    ''' </summary>
    Function Nudo_TieneCargas(Nudo As Integer) As Boolean
        Try
            Dim i As Integer
            Dim j As Integer
            Dim Rta As Boolean

            For i = 1 To ColEstados.Count
                For j = 1 To ColEstados(i).ColCargasNudo.Count
                    With ColEstados(i).ColCargasNudo(j)
                        If .Nudo = Nudo Then
                            Rta = True
                            Exit For
                        End If
                    End With
                Next j
            Next i

            Return Rta
        Catch ex As Exception
            MostrarError(ex)
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Same search over ColGruposNudosAtados, where the groups are indexed from 0 and each group's
    ''' ColNudosAtados from 1. An exception also returns True, which blocks Barras_Unir.
    ''' </summary>
    Function Nudo_EstaAtado(Nudo As Integer) As Boolean
        Try
            Dim i As Integer
            Dim j As Integer
            Dim Rta As Boolean

            For i = 0 To ColGruposNudosAtados.Count - 1
                For j = 1 To ColGruposNudosAtados(i).ColNudosAtados.Count
                    With ColGruposNudosAtados(i).ColNudosAtados(j)
                        If .Numero = Nudo Then
                            Rta = True
                            Exit For
                        End If
                    End With
                Next j
            Next i

            Return Rta
        Catch ex As Exception
            MostrarError(ex)
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Only positions with a nonzero mvarOrdG entry are tested. The node counts as supported when,
    ''' for any of them, F(i) is set or K(i) or D(i) is nonzero. No match or an exception returns
    ''' False.
    ''' </summary>
    Function Nudo_EstaApoyado(ByRef Nudo As Integer) As Boolean
        Try
            Dim i As Integer
            With Me
                For i = 1 To 6
                    If mvarOrdG(i) Then
                        With mvarColNudos(Nudo)
                            If .F(i) Or .K(i) <> 0 Or .D(i) <> 0 Then
                                Nudo_EstaApoyado = True
                                Exit For
                            End If
                        End With
                    End If
                Next
            End With

            Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Nudo 0 or below returns False, and with OpcDib_LimitarVista off every node passes. Each
    ''' enabled plane filter tests the coordinate normal to that plane against an inclusive range;
    ''' for example, the XZ filter tests Y. Failing any enabled filter returns False.
    ''' </summary>
    Function Nudo_CumplePlanoVision(Nudo As Integer) As Boolean
        Dim Coor As Double
        Dim Fuera As Boolean
        If Nudo > 0 Then
            If Me.OpcDib_LimitarVista Then
                ' ver si el nudo está fuera del rango
                If Me.OpcDib_LimitarVista_XZ Then
                    Coor = Me.mvarColNudos(Nudo).Y
                    If Not (Coor >= Me.OpcDib_LimitarVista_Ymin And Coor <= Me.OpcDib_LimitarVista_Ymax) Then
                        Fuera = True
                    End If
                End If
                If Me.OpcDib_LimitarVista_XY Then
                    Coor = Me.mvarColNudos(Nudo).Z
                    If Not (Coor >= Me.OpcDib_LimitarVista_Zmin And Coor <= Me.OpcDib_LimitarVista_Zmax) Then
                        Fuera = True
                    End If
                End If
                If Me.OpcDib_LimitarVista_YZ Then
                    Coor = Me.mvarColNudos(Nudo).X
                    If Not (Coor >= Me.OpcDib_LimitarVista_Xmin And Coor <= Me.OpcDib_LimitarVista_Xmax) Then
                        Fuera = True
                    End If
                End If
                If Not Fuera Then
                    Return True
                Else
                    Exit Function
                End If
            Else
                Return True
            End If
        Else
            Exit Function
        End If


    End Function
    ''' <summary>
    ''' Stores the midpoint from the end nodes' Xp and Zp and the length from
    ''' DimeDistanciaEntreDosNudos on the bar, then returns that length. Ib of 0 or less returns 0
    ''' without changing anything.
    ''' </summary>
    Function Barra_CalcLongitud(Ib As Integer) As Double
        Try
            Dim NNN As Integer, NNP As Integer
            Dim L As Double

            If Ib > 0 Then
                With Me.ColBarras(Ib)
                    NNN = .NNeg
                    NNP = .NPos
                    .Xp_PuntoMedio = (Me.mvarColNudos(NNN).Xp + Me.mvarColNudos(NNP).Xp) / 2
                    .Zp_PuntoMedio = (Me.mvarColNudos(NNN).Zp + Me.mvarColNudos(NNP).Zp) / 2
                    L = DimeDistanciaEntreDosNudos(NNN, NNP)
                    .L = L
                End With
                Return L
            Else
                Return 0
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    Function Barra_Direccion(Ib As Integer, Optional ByRef C1 As Double = 0, Optional ByRef S1 As Double = 0, Optional ByRef C2 As Double = 0, Optional ByRef S2 As Double = 0, Optional ByRef Incli As Double = 0) As Boolean
        Try
            Dim N1 As Integer, N2 As Integer
            Dim L As Double

            ' The bar's stored L is passed, and DimeDireccionEntreDosNudos recomputes it when it
            ' is zero. N1 and N2 are locals, so a swap made by that call does not reach the bar.
            With Me.mvarColBarras(Ib)
                L = .L
                N1 = .NNeg
                N2 = .NPos
            End With
            DimeDireccionEntreDosNudos(N1, N2, L, C1, S1, C2, S2)
            ' The check sees L as left by that call, so the message appears only when the length
            ' is still zero.
            If L = 0 Then
                MsgBox("COMPROBAR LONGITUD BARRA " & Ib)
                Exit Function
            End If

            ' The direction terms are written to the bar as well as returned through the ByRef
            ' arguments, and Incli returns the bar's Incl.
            With Me.ColBarras(Ib)
                Incli = .Incl
                .C1 = C1 : .S1 = S1 : .C2 = C2 : .S2 = S2
            End With
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Walks the footings from last to first so that a removal does not shift the ones still to
    ''' visit. A footing is removed once any of its PilaresZapata nodes is selected, and Exit For
    ''' stops further checks on the removed item. Returns the number removed, or 0 when the user
    ''' declines.
    ''' </summary>
    Function Zapatas_BorrarSeleccion(Optional NoPedirConfirmacion As Boolean = False) As Integer
        Try
            Dim i As Integer, iNN As Integer, NN As Integer
            Dim cont As Integer
            If NoPedirConfirmacion _
            OrElse (MsgBox("¿Está seguro que desea borrar las zapatas asociadas a los nudos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                For i = Me.Zapatas.Zapatas.Count To 1 Step -1
                    With Me.Zapatas.Zapatas(i)
                        For iNN = 1 To .PilaresZapata.Count
                            NN = .PilaresZapata(iNN).Nudo
                            If ColNudos(NN).Selected Then
                                Me.Zapatas.Zapatas.Remove(i)
                                cont += 1
                                Exit For
                            End If
                        Next
                    End With
                Next
            End If
            Return cont
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    Function DimeDireccionEntreDosNudos(ByRef N1 As Integer, ByRef N2 As Integer, ByRef L As Double,
                                    ByRef C1 As Double, ByRef S1 As Double, ByRef C2 As Double, ByRef S2 As Double) As Boolean
        'DETERMINA LEAS COMPONENTES DE LOS VECTORES DE INERCIA I1 Y I2 (LAS COORDENADAS C1 S1 Y C2 S2 EN EL ESTUDIO DE CADA BARRA )COMO LAS DE LOS UNITARIOS PI PJ CORRESPONDIENTES

        Try

            Dim NT As Integer
            Dim X1 As Double, Z1 As Double, Y1 As Double
            Dim X2 As Double, Z2 As Double, Y2 As Double
            Dim CA As Double, SA As Double, CB As Double, Sb As Double

            ' Returns False for the same node. Because N1 and N2 are ByRef, the swap below also
            ' reaches the caller's variables and leaves N1 as the lower number.
            If N1 = N2 Then
                Exit Function
            End If

            If N1 > N2 Then
                NT = N1
                N1 = N2
                N2 = NT
            End If

            ' A zero L is computed here and handed back through the ByRef argument; a zero
            ' distance returns False.
            If L = 0 Then
                L = DimeDistanciaEntreDosNudos(N1, N2)

                If L = 0 Then
                    DimeDireccionEntreDosNudos = False
                    Exit Function
                End If
            End If

            With Me.mvarColNudos(N1)
                .DimeCoordenadas(X1, Y1, Z1)
            End With
            With Me.mvarColNudos(N2)
                .DimeCoordenadas(X2, Y2, Z2)
            End With

            ' CA, SA and CB are the unit direction components along X, Y and Z, and Sb is the
            ' length of its X-Y part. The outputs keep C2 * C1 = CA, C2 * S1 = SA and S2 = CB,
            ' with C1 never negative, because the sign of the X-Y direction is moved into C2.
            CA = (X2 - X1) / L
            SA = (Y2 - Y1) / L
            CB = (Z2 - Z1) / L

            Sb = Math.Sqrt(CA ^ 2 + SA ^ 2)
            ' A bar along Z has no X-Y direction, so C1 = 1 and S1 = 0 are chosen with C2 = 0.
            If Sb = 0 Then
                C1 = 1 : S1 = 0 : C2 = 0 : S2 = CB
            Else
                C1 = Math.Abs(CA / Sb) : S1 = Math.Abs(SA / Sb) : C2 = Sb : S2 = CB
                ' When the X-Y direction lies along Y, C1 and CA are forced to exactly 0 so that
                ' Case 0 is taken.
                If Math.Abs(S1) = 1 Then
                    C1 = 0 : CA = 0
                End If
                ' Example: N1 at (0,0,0), N2 at (-3,4,0) and L = 5 give CA -0.6, SA 0.8 and Sb 1.
                ' The result is C1 0.6, S1 -0.8, C2 -1 and S2 0.
                Select Case CA
                    Case 0
                        If SA < 0 Then C1 = 0 : S1 = 1 : C2 = -C2
                    Case Is < 0
                        If SA > 0 Then S1 = -S1
                        C2 = -C2
                    Case Is > 0
                        If SA < 0 Then S1 = -S1
                End Select
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when every load on Ib in every state is Uniforme, Termica or Superficial.
    ''' Any other type shows a message naming the bar and returns False, as does an exception.
    ''' </summary>
    Private Function Barra_PuedoDividir(Ib As Integer) As Boolean
        Try
            Dim Rta As Boolean
            For iEst = 1 To Me.ColEstados.Count
                For iCg = 1 To ColEstados(iEst).ColCargasBarra.Count

                    With ColEstados(iEst).ColCargasBarra(iCg)
                        If .Barra = Ib Then
                            Select Case .Tipo
                                Case CCargaBarra.TiposCarga.Uniforme,
                                               CCargaBarra.TiposCarga.Termica,
                                               CCargaBarra.TiposCarga.Superficial
                                Case Else
                                    'Salgo
                                    MsgBox("No puedo dividir barras cargadas: Barra " & Ib)
                                    Exit Function
                            End Select
                        End If
                    End With
                Next
            Next
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    Function Barras_Unir(Barra1 As Integer, Barra2 As Integer) As Boolean
        Try
            ' Joins two bars that share a node, where one bar's end is the other's start. Both
            ' bars must have equal AnchoTributario, and equal Incl and direction terms within
            ' 0.0001. This relies on Barra_Direccion having stored those terms.
            If Me.ColBarras(Barra1).AnchoTributario <> Me.ColBarras(Barra2).AnchoTributario Then
                MsgBox("Las barras no pueden ser unidas al tener distinto ancho tributario" & vbCrLf & CStr(Barra1) & "-" & CStr(Barra2))
            ElseIf Not (Me.ColBarras(Barra1).Incl = Me.ColBarras(Barra2).Incl) _
            Or Math.Abs(Me.ColBarras(Barra1).C1 - Me.ColBarras(Barra2).C1) > 0.0001 _
            Or Math.Abs(Me.ColBarras(Barra1).S1 - Me.ColBarras(Barra2).S1) > 0.0001 _
            Or Math.Abs(Me.ColBarras(Barra1).C2 - Me.ColBarras(Barra2).C2) > 0.0001 _
            Or Math.Abs(Me.ColBarras(Barra1).S2 - Me.ColBarras(Barra2).S2) > 0.0001 Then
                MsgBox("Las barras no pueden ser unidas al no estar alineadas" & vbCrLf & CStr(Barra1) & "-" & CStr(Barra2))
            ElseIf Barra_PuedoDividir(Barra1) And Barra_PuedoDividir(Barra2) Then
                Dim Nnn As Integer, Npn As Integer, NN As Integer
                Nnn = 0 : Npn = 0
                ' Example: bar 1 from node 3 to 5 and bar 2 from 5 to 8 give NN 5, and bar 1
                ' becomes 3 to 8. Bars not linked end to start leave NN at 0, and the function
                ' returns False without a message.
                If Me.ColBarras(Barra1).NPos = Me.ColBarras(Barra2).NNeg Then
                    NN = Me.ColBarras(Barra1).NPos
                    Nnn = Me.ColBarras(Barra1).NNeg
                    Npn = Me.ColBarras(Barra2).NPos
                ElseIf Me.ColBarras(Barra1).NNeg = Me.ColBarras(Barra2).NPos Then
                    NN = Me.ColBarras(Barra1).NNeg
                    Nnn = Me.ColBarras(Barra2).NNeg
                    Npn = Me.ColBarras(Barra1).NPos
                End If
                If NN Then
                    If Nudo_EstaApoyado(NN) Then
                        MsgBox("Las barras no se pueden unir al existir condiciones de contorno en el nudo común")
                    ElseIf Nudo_EstaAtado(NN) Then
                        MsgBox("Las barras no se pueden unir al estar fijado a otros el nudo común")
                    ElseIf Nudo_TieneCargas(NN) Then
                        MsgBox("Las barras no se pueden unir al tener cargas el nudo común")
                    Else
                        ' Bar 1 is stretched before bar 2 and node NN are removed. Length and then
                        ' direction are recomputed, in that order, because Barra_Direccion reads
                        ' the new L.
                        Me.ColBarras(Barra1).NNeg = Nnn
                        Me.ColBarras(Barra1).NPos = Npn
                        Me.ColBarras.Remove(Barra2, Me)
                        Me.ColNudos.Remove(NN, Me)
                        Me.Barra_CalcLongitud(Barra1)
                        Me.Barra_Direccion(Barra1)
                        Barras_Unir = True
                    End If
                End If

            End If
            Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Function Barra_DividirEnDos(Ib As Integer, xLocal As Double) As Boolean
        Try
            ' Replaces bar Ib by two bars meeting at a new node xLocal along it. Example: ends
            ' (0,0,0) and (6,0,3) with L = 6 and xLocal = 2 put the new node at (2,0,1).
            If Barra_PuedoDividir(Ib) Then
                ' xLocal is measured from the negative end and must lie in (0, L).
                If xLocal <= 0 Then
                    Exit Function
                End If
                Dim L As Double = Me.ColBarras(Ib).L
                If xLocal >= L Then
                    Exit Function
                End If
                Dim N1 As CNudo, X1 As Double, Y1 As Double, Z1 As Double
                Dim N2 As CNudo, X2 As Double, Y2 As Double, Z2 As Double
                Dim XN As Double, YN As Double, ZN As Double
                Dim [IN] As Integer
                N1 = Me.ColNudos(Me.ColBarras(Ib).NNeg)
                N1.DimeCoordenadas(X1, Y1, Z1)
                N2 = Me.ColNudos(Me.ColBarras(Ib).NPos)
                N2.DimeCoordenadas(X2, Y2, Z2)
                XN = X1 + (X2 - X1) * xLocal / L
                YN = Y1 + (Y2 - Y1) * xLocal / L
                ZN = Z1 + (Z2 - Z1) * xLocal / L
                ' Coordinates are passed as text through EVROLIN.Datos.PA_Texto, and the new
                ' node's number comes back in [IN].
                Me.ColNudos.Add(EVROLIN.Datos.PA_Texto(XN), EVROLIN.Datos.PA_Texto(YN), EVROLIN.Datos.PA_Texto(ZN), Me, "", [IN])
                ' The original far node is saved before Ib is cut back to the new node, because
                ' the second bar must end there.
                Dim NPos As Integer: NPos = Me.ColBarras(Ib).NPos
                Me.ColBarras(Ib).NPos = [IN]
                Me.Barra_CalcLongitud(Ib)

                ' The new bar starts at the new node and takes Ib's Seccion, Mate, Incl,
                ' AnchoTributario and K_I; the remaining arguments are 0 or empty.
                Dim NBarras2 As Integer: NBarras2 = [IN]
                Dim Incli As Double: Incli = Me.ColBarras(Ib).Incl
                Dim AnchoTrib As Double: AnchoTrib = Me.ColBarras(Ib).AnchoTributario
                Dim K_I As Double: K_I = Me.ColBarras(Ib).K_I
                Dim RtaAddB As Boolean
                RtaAddB = Me.ColBarras.Add(NBarras2, NPos, Me.ColBarras(Ib).Seccion,
                                           Me.ColBarras(Ib).Mate, 0, Incli, AnchoTrib,
                                           "", "", 0, 0, 0, 0, K_I, "")

                ' The new bar is taken to be the last in ColBarras. Its length is computed and
                ' Ib's loads are copied onto it.
                Me.Barra_CalcLongitud(Me.ColBarras.Count)
                'CopiarCargasBarras
                Me.ColEstados.CopiarCargasBarra(Ib, Me.ColBarras.Count)


                Barra_DividirEnDos = RtaAddB
                Exit Function
            End If
            Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    Function Barra_DividirEnDistanciasIguales(Ib As Integer, Distancia As Double) As Boolean
        Try
            ' Distancia of 0 or less returns False, since the loop's exit test could otherwise
            ' never be met.
            If Distancia <= 0 Then
                Exit Function
            End If
            If Not Barra_PuedoDividir(Ib) Then
                Exit Function
            End If
            ' L and the end coordinates are read once, before Ib is shortened, so every point is
            ' interpolated along the original bar even after Barra_CalcLongitud changes Ib's L.
            Dim L As Double = Me.ColBarras(Ib).L
            Dim N1 As CNudo, X1 As Double, Y1 As Double, Z1 As Double
            Dim N2 As CNudo, X2 As Double, Y2 As Double, Z2 As Double
            Dim XN As Double, YN As Double, ZN As Double
            Dim [IN] As Integer
            N1 = Me.ColNudos(Me.ColBarras(Ib).NNeg)
            N1.DimeCoordenadas(X1, Y1, Z1)
            N2 = Me.ColNudos(Me.ColBarras(Ib).NPos)
            N2.DimeCoordenadas(X2, Y2, Z2)
            Dim SLocal As Double
            Dim iDiv As Integer
            Dim NPos As Integer
            Dim NNeg As Integer
            iDiv = 0 : NNeg = Nothing : NPos = Nothing
            ' Example: L = 10 and Distancia = 4 put points at 4, 8 and 10, the last clamped to L.
            ' At iDiv 4 the start, 12, is past L and the loop ends. The first point becomes Ib's
            ' new far node, and each later point closes a new bar from the previous point.
            Do While True
                iDiv += 1
                If (iDiv - 1) * Distancia >= L Then
                    Exit Do
                End If
                If iDiv * Distancia > L Then
                    SLocal = L
                Else
                    SLocal = iDiv * Distancia
                End If
                XN = X1 + (X2 - X1) * SLocal / L
                YN = Y1 + (Y2 - Y1) * SLocal / L
                ZN = Z1 + (Z2 - Z1) * SLocal / L
                [IN] = 0
                Me.ColNudos.Add(EVROLIN.Datos.PA_Texto(XN), EVROLIN.Datos.PA_Texto(YN), EVROLIN.Datos.PA_Texto(ZN), Me, "", [IN])
                If iDiv = 1 Then
                    Me.ColBarras(Ib).NPos = [IN]
                    NPos = [IN]
                    Me.Barra_CalcLongitud(Ib)
                Else
                    NNeg = NPos
                    NPos = [IN]
                    ' Each new bar copies Ib's Seccion, Mate, Incl, AnchoTributario and K_I.
                    ' CopiarCargasBarra then gives it Ib's loads, again taking the new bar as the
                    ' last in ColBarras.
                    Dim Incli As Double: Incli = Me.ColBarras(Ib).Incl
                    Dim AnchoTrib As Double: AnchoTrib = Me.ColBarras(Ib).AnchoTributario
                    Dim K_I As Double: K_I = Me.ColBarras(Ib).K_I
                    Dim RtaAddB As Boolean
                    RtaAddB = Me.ColBarras.Add(NNeg, NPos, Me.ColBarras(Ib).Seccion,
                                               Me.ColBarras(Ib).Mate, 0, Incli, AnchoTrib,
                                               "", "", 0, 0, 0, 0, K_I, "")

                    Me.Barra_CalcLongitud(Me.ColBarras.Count)
                    Me.ColEstados.CopiarCargasBarra(Ib, Me.ColBarras.Count)

                End If
            Loop
            ' Returns True once the loop ends, whatever ColBarras.Add reported.
            Barra_DividirEnDistanciasIguales = True : Exit Function
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


End Class
