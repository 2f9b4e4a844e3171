' Part of ClEstructura that turns a stiffness solution into results. It assembles the banded
' global stiffness matrix from bars and tied-node links, reshapes the solved displacement vector
' per node, and derives bar-end forces, reactions and a per-node equilibrium check. It also
' evaluates displacements at points along bars for states, envelopes and combinations. mvarOrdG,
' mvarOrdL and mvarGDL, set in the constructor, choose the active degrees of freedom that all of
' these routines read. CalculoMatricialEsfuerzos reads MovimMatr, so CalculoMatricialMovimientos
' must run first, and C_ComprobarEquilibrioNudos reads ReaccMatr, so C_CalcularReacciones must run
' before it.
Option Strict Off
Option Explicit On

Imports SL.FuncionesVarias
Imports ZalmeLix
Imports TallaVik
Imports StrLib
Imports MITEVEX

Partial Public Class ClEstructura

    'PARA GESTIONAR Y DIBUJAR VISTAS EXTERIORES 


    'PARA LAS CONDICIONES DE CÁLCULO MATRICIAL
    '-----------------------------------------
    ''' <summary>
    ''' A nonzero entry marks an active degree of freedom. The equilibrium check uses the value as
    ''' the dof's position inside the node's block.
    ''' </summary>
    Private mvarOrdG(6) As Integer 'en el plano, OrdG(3) es estática, OrdG(6) es elástica
    ''' <summary>
    ''' True marks an active local degree of freedom of a bar. It sets how many force components
    ''' CalculoMatricialEsfuerzos stores per bar end, and it is passed with mvarOrdG to
    ''' CMatrizK.CalculaS.
    ''' </summary>
    Private mvarOrdL(6) As Boolean

    'PARA LAS FUNCIONES DIBUJAR DIAGRAMAS
    '-----------------------------------------

    '=======================================================================
    '=======================================================================


    'CONFIGURACION DE LA ESTRUCTURA
   
  

   

#Region " Configuración de la estructura y funciones auxiliares"

    ''' <summary>
    ''' Returns the TipoEstado shared by every state in envelope Numero. An empty envelope also
    ''' gives "", because RespErr is only set by the first element.
    ''' </summary>
    Public Function DimeTipoEnvolventeEstados(ByVal Numero As Integer) As String
        'DEVUELVE UNA LETRA QUE INDICA EL TIPO DE ENVOLVENTE DE ESTADOS
        'SI HAY LETRAS DISTINTAS, RESPUESTA:''
        Try
            Dim RespErr As String = ""
            Dim Cont As Integer = 0, Tipo As String
            For Each oEstado As CEnvolElem In Me.ColEnvol.Item(Numero).ColEnvolElem
                Cont += 1
                Tipo = Me.ColEstados.Item(oEstado.Estado).TipoEstado
                If Cont = 1 Then RespErr = Tipo
                ' The first element seeds RespErr, so any later element with a different type
                ' stops the scan with a message and an empty result.
                If RespErr <> Tipo Then
                    MsgBox("Hay varios tipos de estados en la combinación " & Numero)
                    Return ""
                End If
            Next
            Return RespErr

        Catch ex As Exception

            Util.MostrarError(ex, "")

            ' After an exception the error is shown and the caller gets "", the same as for mixed
            ' types.
            DimeTipoEnvolventeEstados = ""

        End Try
    End Function

    ''' <summary>
    ''' Fills VMax and VMin (indices 1 to 3, one per global direction) with the displacement at
    ''' distance XCalc along bar Ib. Tipo picks the source: 0 is one state, 1 an envelope of states,
    ''' 2 a combination, 3 a combination of envelopes. Types 1 to 3 recurse down to type 0. Returns
    ''' True on success and False after a shown error.
    ''' </summary>
    Public Function DimeValorMovimientoPunto(ByRef VMax() As Double, _
                                             ByRef VMin() As Double, _
                                             ByVal DireccionAMaximizar As Integer, _
                                             ByVal Tipo As Integer, _
                                             ByVal Est As Integer, _
                                             ByVal Est_ini As Integer, _
                                             ByVal Ib As Integer, _
                                             ByVal XCalc As Double, _
                                             ByVal EI1 As Double, _
                                             ByVal EI2 As Double, _
                                             Optional CalcularSoloDireccionAMaximizar As Boolean = False) As Boolean
        Try

            ' Re-dimensioning discards whatever the caller passed and starts every component at
            ' zero, which the additive cases below rely on. Index 0 is left unused.
            ReDim VMax(3), VMin(3)

            Dim I As Integer
            Dim ValorAux As Double

            Select Case Tipo
                Case 0

                    ' Components 5 and 6 from ValDeformation, with EI1 and EI2, are the bar's own
                    ' deflection inside the span. The bar's PTrans spreads each one over the three
                    ' global directions, and the contribution is skipped when it is zero.
                    ValorAux = ValDeformation(Ib, XCalc, 5, Est, Est_ini, EI1)
                    If ValorAux <> 0 Then For I = 1 To 3 : VMax(I) = mvarColBarras(Ib).PTrans(ValorAux, 3, 6 + I) : Next
                    ValorAux = ValDeformation(Ib, XCalc, 6, Est, Est_ini, EI2)
                    If ValorAux <> 0 Then For I = 1 To 3 : VMax(I) = VMax(I) + mvarColBarras(Ib).PTrans(ValorAux, 2, 6 + I) : Next

                    Dim oBarra = mvarColBarras(Ib)
                    Dim NNI = oBarra.NNeg, NNJ = oBarra.NPos, LongBarra = oBarra.L

                    Dim k As Integer
                    Dim VAux1, VAux2, ValorExt As Double

                    ' Adds the rigid movement of the chord by linear interpolation between the end
                    ' nodes, for active directions only. Example: 0.002 at NNeg, 0.006 at NPos, L
                    ' = 4 and XCalc = 2 give 0.002 + 0.004 * 2 / 4 = 0.004.
                    For I = 1 To 3
                        k = mvarOrdG(I)
                        If k <> 0 Then
                            VAux1 = ResCalcMovimiento(k, NNI, Est - Est_ini)
                            VAux2 = ResCalcMovimiento(k, NNJ, Est - Est_ini)
                            ' A zero-length bar would divide by zero, so it takes the start node's
                            ' value.
                            If LongBarra = 0 Then
                                ValorExt = VAux1
                            Else
                                ValorExt = VAux1 + (VAux2 - VAux1) * XCalc / LongBarra
                            End If
                            VMax(I) += ValorExt
                        End If
                        ' States whose results come from a file add that file's deformed shape on
                        ' top, whether or not the direction is active.
                        If mvarColEstados.Item(Est).ArchivoEsfuerzos <> "" Then VMax(I) += mvarColEstados.Item(Est).DimeDeformadaArchivo(Me, I, Ib, XCalc)
                        ' A single state has one value, so the maximum and the minimum are equal.
                        VMin(I) = VMax(I)
                    Next

                Case 1

                    'PARA EVITAR QUE HAYA ERRORES DE CALCULO !!!
                    'LAS ENVOLVENTES SE CALCULAN COMO SUPERPOSICION DE EFECTOS
                    'DE FORMA, QUE LAS DEFORMADAS PUEDEN SOLAPARSE Y OCULTAR
                    'DEFORMADAS FAVORABLES
                    'ESTA IRREGULARIDAD NO PASA CON LOS LISTADOS DE RESULTADOS
                    'YA QUE ESTOS SI CALCULAN LOS VALORES MAXIMOS CORRECTAMENTE
                    '------------------------------------------------------------------------------------------

                    Dim Hay_Algun_Valor As Boolean = False    'Para saber si ya hay algun valor calculado para la envolvente
                    Dim VMax_E(), VMin_E() As Double

                    ' Envelope elements are indexed from 0 here, while combination elements below
                    ' are indexed from 1.
                    For I = 0 To mvarColEnvol.Item(Est).ColEnvolElem.Count - 1
                        With mvarColEnvol.Item(Est).ColEnvolElem.Item(I)
                            ReDim VMax_E(3), VMin_E(3)
                            ' Each envelope member is evaluated as a plain state (type 0) into its
                            ' own arrays.
                            DimeValorMovimientoPunto(VMax_E, VMin_E, DireccionAMaximizar, 0, .Estado, Est_ini, Ib, XCalc, EI1, EI2)
                            ' In a non-exclusive envelope several states may act together, so
                            ' favourable parts are summed rather than the single worst one being
                            ' chosen.
                            If mvarColEnvol.Item(Est).EstadosNoExcluyentes Then
                                'En el caso de estados NO excluyentes se suman los favorables por si hay combinaciones que los incluyan
                                'sin embargo los no favorables no se suman, ya que, en cualquier caso estos siempre minoran con respecto
                                'a las acciones favorables de estados no excluyentes... (excepto si se analizase rotura, o similar...)
                                If DireccionAMaximizar = 0 Then
                                    ' With no preferred direction each component is treated on its
                                    ' own: positive maxima add to VMax and negative minima add to
                                    ' VMin.
                                    For J = 1 To 3
                                        If VMax_E(J) > 0 Then VMax(J) += VMax_E(J)
                                        If VMin_E(J) < 0 Then VMin(J) += VMin_E(J)
                                    Next
                                Else
                                    ' With a preferred direction a state counts when it pushes
                                    ' that direction the right way, and its whole vector is added
                                    ' so the shape stays consistent.
                                    If VMax_E(DireccionAMaximizar) > 0 Then
                                        For J = 1 To 3
                                            VMax(J) += VMax_E(J)
                                        Next
                                    End If
                                    If VMin_E(DireccionAMaximizar) < 0 Then
                                        For J = 1 To 3
                                            VMin(J) += VMin_E(J)
                                        Next
                                    End If
                                End If
                            Else
                                ' Exclusive states: only the single extreme state is kept.
                                If DireccionAMaximizar = 0 Then
                                    For J = 1 To 3
                                        ' Hay_Algun_Valor forces the first state to be copied.
                                        ' Otherwise the zeroed start would win, for example
                                        ' keeping VMax = 0 when every state gives -0.003.
                                        If VMax_E(J) > VMax(J) Or Not Hay_Algun_Valor Then VMax(J) = VMax_E(J)
                                        If VMin_E(J) < VMin(J) Or Not Hay_Algun_Valor Then VMin(J) = VMin_E(J)
                                    Next
                                Else
                                    ' When one direction governs, the whole vector of the
                                    ' governing state is copied. With
                                    ' CalcularSoloDireccionAMaximizar, only that component is
                                    ' copied.
                                    If VMax_E(DireccionAMaximizar) > VMax(DireccionAMaximizar) Or Not Hay_Algun_Valor Then
                                        If CalcularSoloDireccionAMaximizar Then
                                            VMax(DireccionAMaximizar) = VMax_E(DireccionAMaximizar)
                                        Else
                                            For J = 1 To 3
                                                VMax(J) = VMax_E(J)
                                            Next
                                        End If
                                    End If
                                    If VMin_E(DireccionAMaximizar) < VMin(DireccionAMaximizar) Or Not Hay_Algun_Valor Then
                                        If CalcularSoloDireccionAMaximizar Then
                                            VMin(DireccionAMaximizar) = VMin_E(DireccionAMaximizar)
                                        Else
                                            For J = 1 To 3
                                                VMin(J) = VMin_E(J)
                                            Next
                                        End If
                                    End If
                                End If
                            End If
                            Hay_Algun_Valor = True
                        End With
                    Next

                Case 2
                    ' A combination solved at second order already holds its P-Delta deformed
                    ' shape, so it is read directly and not rebuilt by superposition.
                    If mvarColCombi.Item(Est).CalculadoSegundoOrden Then
                        For I = 1 To 3
                            Me.ColCombi.Item(Est).DimeDeformadaPDelta(Me, I, Ib, XCalc, VMax(I), VMin(I))
                        Next
                    Else
                        For I = 1 To mvarColCombi.Item(Est).ColCombiElem.Count
                            ' Members with a zero factor add nothing, so the recursive evaluation
                            ' is skipped.
                            If mvarColCombi.Item(Est).ColCombiElem.Item(I).FactorCombinacion = 0 Then Continue For
                            Dim VMax_E(), VMin_E() As Double
                            ReDim VMax_E(3), VMin_E(3)
                            With mvarColCombi.Item(Est).ColCombiElem.Item(I)
                                DimeValorMovimientoPunto(VMax_E, VMin_E, DireccionAMaximizar, .Tipo, .Elem, Est_ini, Ib, XCalc, EI1, EI2, CalcularSoloDireccionAMaximizar)
                                For J = 1 To 3
                                    ' Linear superposition. For example, factor 1.35 on a member
                                    ' maximum of 0.010 adds 0.0135 to VMax.
                                    VMax(J) += .FactorCombinacion * VMax_E(J)
                                    VMin(J) += .FactorCombinacion * VMin_E(J)
                                Next
                            End With

                        Next
                    End If

                Case 3

                    Dim Hay_Algun_Valor As Boolean = False    'Para saber si ya hay algun valor calculado para la combinación de envolventes

                    ' Each member is a combination (type 2). The extreme one is kept with the same
                    ' first-value rule as exclusive envelopes, not summed.
                    For I = 1 To mvarColCEnvComb.Item(Est).ColCEnvCombElem.Count
                        With mvarColCEnvComb.Item(Est).ColCEnvCombElem.Item(I)
                            Dim VMax_E(), VMin_E() As Double
                            ReDim VMax_E(3), VMin_E(3)
                            DimeValorMovimientoPunto(VMax_E, VMin_E, DireccionAMaximizar, 2, .Combi, Est_ini, Ib, XCalc, EI1, EI2, CalcularSoloDireccionAMaximizar)

                            If DireccionAMaximizar = 0 Then
                                For J = 1 To 3
                                    If VMax_E(J) > VMax(J) Or Not Hay_Algun_Valor Then VMax(J) = VMax_E(J)
                                    If VMin_E(J) < VMin(J) Or Not Hay_Algun_Valor Then VMin(J) = VMin_E(J)
                                Next
                            Else
                                If VMax_E(DireccionAMaximizar) > VMax(DireccionAMaximizar) Or Not Hay_Algun_Valor Then
                                    If CalcularSoloDireccionAMaximizar Then
                                        VMax(DireccionAMaximizar) = VMax_E(DireccionAMaximizar)
                                    Else
                                        For J = 1 To 3
                                            VMax(J) = VMax_E(J)
                                        Next
                                    End If
                                End If
                                If VMin_E(DireccionAMaximizar) < VMin(DireccionAMaximizar) Or Not Hay_Algun_Valor Then
                                    If CalcularSoloDireccionAMaximizar Then
                                        VMin(DireccionAMaximizar) = VMin_E(DireccionAMaximizar)
                                    Else
                                        For J = 1 To 3
                                            VMin(J) = VMin_E(J)
                                        Next
                                    End If
                                End If
                            End If

                            Hay_Algun_Valor = True

                        End With
                    Next

            End Select


            ' A Tipo outside 0 to 3 also reaches here and leaves both arrays at zero.
            Return True

        Catch ex As Exception

            ' No Return follows, so the function yields False after the error is shown.
            Util.MostrarError(ex, "")

        End Try
    End Function

    ''' <summary>
    ''' True as soon as any combination asks for second-order (P-Delta) analysis. False when none
    ''' does, when there are no combinations, or after a shown error.
    ''' </summary>
    Public Function HayCombinacionesPDelta() As Boolean

        Try

            For Icomb As Integer = 1 To Me.ColCombi.Count
                If Me.ColCombi.Item(Icomb).CalcularSegundoOrden Then Return True
            Next

        Catch ex As Exception

            Util.MostrarError(ex, "")

        End Try
    End Function

    ''' <summary>
    ''' Esta función volverá a trabajar en el futuro cuando las barras lleven material...
    ''' </summary>
    Public Function MostrarPantallaMateriales() As Boolean

        Try

            ' The material count is taken before the dialog, because the dialog may add, remove or
            ' reorder materials.
            Dim NumMate As Integer = ColSeccion.Materiales.Count

            Using formulario As New BelreMex.FMateriales

                'Lanzar la pantalla de Materiales...
                'Antes de salir comprobar el reordenamiento de materiales y el asignamiento de las barras en consecuencia...
                '----------------------------------------------------------------------------------------------------------

                ColSeccion.Materiales.UdFuerza = Ud_Fza
                ColSeccion.Materiales.UdLongitud = Ud_Longitud

                formulario.z_Materiales = ColSeccion.Materiales
                formulario.ShowDialog()

                ' Bar materials are copied before remapping. Otherwise a bar moved from 1 to 2
                ' could be moved again when old material 2 is processed.
                Dim MateOld(Me.ColBarras.Count) As Integer
                For I As Integer = 1 To Me.ColBarras.Count
                    MateOld(I) = Me.ColBarras.Item(I).Mate
                Next

                For ImateOld As Integer = 1 To NumMate

                    Dim ImateNew As Integer = 0
                    For I As Integer = 1 To ColSeccion.Materiales.Count
                        ' Orden keeps each material's position before the dialog. If no material
                        ' carries an old number, ImateNew stays 0 and the bars that used it are
                        ' left without a material.
                        If ColSeccion.Materiales.Item(I).Orden = ImateOld Then
                            ImateNew = I
                            Exit For
                        End If
                    Next

                    ' Unchanged positions need no work. For a swap (old 1 now at 2, old 2 now at
                    ' 1), the snapshot sends each bar to the right new index exactly once.
                    If ImateNew <> ImateOld Then
                        For I As Integer = 1 To Me.ColBarras.Count
                            If MateOld(I) = ImateOld Then Me.ColBarras.Item(I).Mate = ImateNew
                        Next
                    End If

                Next

                'Volver a ordenar los materiales para que al insertar los nuevos queden ordenados como en el formulario...
                ColSeccion.Materiales.ReasignarOrden()

                Return True

            End Using

            '---------------------------------------------------------------------

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarListaSecciones() As Boolean
        Try

            mvarColSeccion.UdLon = Ud_Longitud
            ' Diagram forces keep tonnes when the model uses them and otherwise fall back to kN.
            Select Case UCase(Ud_Fza)
                Case "T", "TON"
                    mvarColSeccion.UdFzaDiagrama = Ud_Fza
                Case Else
                    mvarColSeccion.UdFzaDiagrama = "kN"
            End Select

            Dim I As Integer
            Dim J As Integer
            Dim NumSecc As Integer
            Dim Ok As Boolean

            ' The section screen may reorder or delete sections. The loop below then uses
            ' OrdenInicial to send each bar to the new index of the section it had before.
            mvarColSeccion.PantallaTodos(1, Nothing)

            For I = 1 To mvarColBarras.Count
                NumSecc = mvarColBarras.Item(I).Seccion
                Ok = False
                If NumSecc > 0 Then
                    For J = 1 To mvarColSeccion.Count
                        ' OrdenInicial holds the section's index before the screen, and J is its
                        ' index now.
                        If mvarColSeccion.Item(J).OrdenInicial = NumSecc Then
                            If NumSecc <> J Then
                                mvarColBarras.Item(I).Seccion = J
                                Ok = True
                            Else
                                Ok = True
                            End If
                            Exit For
                        End If
                    Next
                    ' A bar whose section no longer exists gets section 0. Bars that already had 0
                    ' are left as they are.
                    If Not Ok Then mvarColBarras.Item(I).Seccion = 0
                End If
            Next I

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Sets model defaults: all six degrees of freedom active, default views and empty collections,
    ''' units taken from the session or else kN and m, and the session's number formats filled when
    ''' empty.
    ''' </summary>
    Public Sub New()
        Try

            mvarSesion = New ClSesion
            _FechaLimite = DateValue("1/1/2015")
            mvarUsarExcentricidadRotulas = True

            mvarVA = New EVROLIN.Dibujo.__Vista("Defecto", EVROLIN.Dibujo.__Vista.TiposVista.Axonometrica, 0, 0)
            mvarVA.EscalaX = 50
            mvarVA.EscalaZ = 50
            VA_Caballera()
            mvarVO = New EVROLIN.Dibujo.__Vista("Defecto", EVROLIN.Dibujo.__Vista.TiposVista.Axonometrica, 0, 0)

            mvarColSeccion = New JaldaFen.ColSecciones(ModGlobal.gl_OmitirHA)
            _ColEjes = New List(Of CEje)
            _ColVistas = New List(Of EVROLIN.Dibujo.__Vista)
            _ColGruposNudosAtados = New List(Of ClGrupoNudosAtados)

            For I As Integer = 1 To 6
                mvarOrdG(I) = I
                mvarOrdL(I) = True
            Next
            mvarGDL = 6

            OpcDib_DiagramaMaximos = True
            OpcDib_DiagramaMinimos = True
            OpcDib_DiagramaFactor = 1
            OpcDib_DiagramaSelBarras = -2

            Ud_Fza = Sesion.Ud_Fuerza
            If Ud_Fza = "" Then Ud_Fza = "kN"
            Ud_Longitud = Sesion.Ud_Longitud
            If Ud_Longitud = "" Then Ud_Longitud = "m"

            mvarNPI = Sesion.NPuntosInterpolacion
            ' The check "Not > 0" also replaces zero or negative session values with 30
            ' interpolation points.
            If Not mvarNPI > 0 Then mvarNPI = 30

            If Sesion.FmtEsfuerzos = "" Then Sesion.FmtEsfuerzos = "0.00"
            If Sesion.FmtDesplazamientos = "" Then Sesion.FmtDesplazamientos = "0.00E+00"
            If Sesion.FmtDistancia = "" Then Sesion.FmtDistancia = "0.00##"

            mvarLeyDeformadaDireccion = 3
            mvarLeyTensionesFibra = 1

            Sesion.ComprobarActivacion(False, False)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Resultados del calculo matricial"

    ''' <summary>
    ''' Builds EsfueMatr(end, local dof, bar, state) from the nodal displacements in MovimMatr,
    ''' where end 1 is the bar's NNeg node and end 2 its NPos node. Returns False after a shown
    ''' error.
    ''' </summary>
    Public Function CalculoMatricialEsfuerzos(ByVal Num_Estados As Integer) As Boolean

        Try

            Dim Ebarra(12) As Double
            Dim Fbarra(12) As Double
            Dim mvarCK As CMatrizK = Nothing
            Dim NNI, NNJ, i, N_GDLact As Integer

            ' The second dimension of EsfueMatr holds only the active local dofs. With all six
            ' active it runs 1 to 6.
            For I = 1 To 6
                If mvarOrdL(I) Then N_GDLact += 1
            Next

            ' Num_Estados must not exceed the third dimension that CalculoMatricialMovimientos
            ' gave MovimMatr.
            ReDim EsfueMatr(2, N_GDLact, mvarColBarras.Count, Num_Estados)

            'Calcular los esfuerzos en cada barra
            '----------------------------------------------------------------------

            For Ib As Integer = 1 To mvarColBarras.Count

                'PARA CADA BARRA MODIFICAR PARAMETROS DE LA MATRIZ ELEMENTAL
                '--------------------------------------------------------------------------------
                If Not AsignaPropBarra(Ib, mvarCK, NNI, NNJ) Then
                    ' A zero-length bar is reported, but its forces are still computed with the
                    ' matrix as built.
                    MsgBox("Comprobar longitud de la barra: " & Ib)
                End If

                'CALCULAR MATRICES DE TRANSFORMACION DE COORD Y DE ROTULAS, MATRIZ Kbarra (6x6)
                With mvarCK
                    .CalculaT()
                    .CalculaS(mvarOrdL, mvarOrdG, mvarUsarDefCortante)
                End With

                'CALCULAR ESFUERZOS - CORRECCION DE CARGAS INTERMEDIAS
                '-------------------------------------------------------------------
                For Est As Integer = 1 To Num_Estados

                    ' The counter is reused as the position of each active global dof inside a
                    ' node's block in MovimMatr, so it is reset for every state.
                    N_GDLact = 0
                    For J = 1 To 6
                        ' Under Option Strict Off a nonzero mvarOrdG entry counts as True.
                        ' Inactive dofs keep the values already held in Ebarra.
                        If mvarOrdG(J) Then
                            N_GDLact += 1
                            ' Slots 1 to 6 hold the NNeg node's displacements and slots 7 to 12
                            ' hold the NPos node's, the layout CalcFuerzas expects.
                            Ebarra(J) = MovimMatr(N_GDLact, NNI, Est)
                            Ebarra(J + 6) = MovimMatr(N_GDLact, NNJ, Est)
                        End If
                    Next

                    ' CMatrizK turns the twelve end displacements into twelve end forces, using
                    ' the transform and hinge terms prepared for this bar.
                    mvarCK.CalcFuerzas(Ebarra, Fbarra, mvarOrdL)

                    N_GDLact = 0
                    For J = 1 To 6
                        If mvarOrdL(J) Then
                            N_GDLact += 1
                            ' Only active local components are stored, packed in order, so index 3
                            ' is the third active dof and not necessarily dof 3.
                            EsfueMatr(1, N_GDLact, Ib, Est) = Fbarra(J)
                            EsfueMatr(2, N_GDLact, Ib, Est) = Fbarra(J + 6)
                        End If
                    Next

                Next Est

            Next Ib

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Creates a fresh CMatrizK from bar Ib's geometry, material and section, and returns the end
    ''' node numbers through NNeg and NPos. Returns False only for a zero-length bar.
    ''' </summary>
    Private Function AsignaPropBarra(ByVal Ib As Integer, ByRef CK As CMatrizK, ByRef NNeg As Integer, ByRef NPos As Integer) As Boolean

        CK = New CMatrizK

        With mvarColBarras.Item(Ib)
            NNeg = .NNeg
            NPos = .NPos
            ' The material comes from the bar's Material method, while the section is read
            ' directly from the bar.
            Dim Material As Integer = .Material(Me)
            Dim Seccion As Integer = .Seccion
            CK.L = .L
            CK.Rotula = .Rotula
            CK.C1 = .C1 : CK.S1 = .S1
            CK.C2 = .C2 : CK.S2 = .S2
            CK.CAlfa = Math.Cos(.Incl)
            CK.SAlfa = Math.Sin(.Incl)
            CK.AxilPDelta = .AxilPDelta
            CK.PDelta_UComprMinima = mvarPDelta_UComprMinima

            Dim KI = .K_I
        
            ' A missing or out-of-range material gives zero stiffness properties. Only a positive
            ' index that does not exist is reported, so 0 stays silent.
            If Material > 0 And Material <= mvarColSeccion.Materiales.Count Then
                With mvarColSeccion.Materiales.Item(Material)
                CK.E = .E(Ud_Fza, Ud_Longitud)
                CK.Mu = .Mu
                    CK.G = .G(Ud_Fza, Ud_Longitud)
                End With
            Else
                CK.E = 0 : CK.Mu = 0 : CK.G = 0
                If Material > 0 Then
                    ' The cursor is set back to the default first so the message box is not shown
                    ' under a busy cursor.
                    Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                    MsgBox("Se ha asigando un MATERIAL incorrecto. El material '" & Format(Material, "") & "' no existe.")
                End If
            End If

            If Seccion > 0 And Seccion <= mvarColSeccion.Count Then
                With mvarColSeccion.Item(Seccion)
                CK.A = .A
                    ' Both bending inertias are scaled by the bar's K_I factor. Axial area,
                    ' torsion and Kar are not scaled.
                    CK.Iy = .I1 * KI 'AMPLIAMOS INERCIAS SI TIENE ART DE BARRA
                    CK.Iz = .I2 * KI
                    CK.Jx = .J
                    CK.K_ar = .Kar
            End With
            Else
                CK.A = 0 : CK.Iy = 0 : CK.Iz = 0 : CK.Jx = 0 : CK.K_ar = 0
                If Seccion > 0 Then
                    Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                    MsgBox("Se ha asignado una SECCION incorrecta. La sección '" & Format(Seccion, "") & "' no existe.")
                End If
            End If

        End With

        With CK
            .GDL = mvarGDL
            For I As Integer = 1 To 6
                .Orden(I) = mvarOrdG(I)
            Next
        End With

        ' Zero length is the only failure reported. Zero material or section properties still
        ' return True.
        Return CK.L <> 0

    End Function

    ''' <summary>
    ''' Adds one element's global stiffness into KKK in banded form. A row is a global dof, and band
    ''' column c stands for global column row + c - 1, so only the diagonal and the upper band are
    ''' stored.
    ''' </summary>
    Private Function Stiff_ImplementaBarra(ByRef KKK(,) As Double, ByRef CK As CMatrizK, ByVal NNeg As Integer, ByVal NPos As Integer) As Boolean

        Try

            'calcula kbarra
            Dim i_Neg As Integer = mvarGDL * (NNeg - 1)
            ' i_Neg and i_Pos are the row offsets of each node's block, and i_Dife is the gap
            ' between the blocks. The coupling block lands to the right of the diagonal only when
            ' NPos is greater than NNeg.
            Dim i_Pos As Integer = mvarGDL * (NPos - 1)
            Dim i_Dife As Integer = mvarGDL * (NPos - NNeg)

            With CK
                .CalculaT()
                .CalculaS(mvarOrdL, mvarOrdG, mvarUsarDefCortante)

                For i As Integer = 1 To mvarGDL
                    For j As Integer = 1 To mvarGDL
                        ' Diagonal blocks (slices 1 and 2) keep only their upper triangle. Row i,
                        ' band column j receives block column j + i - 1.
                        If j <= mvarGDL - i + 1 Then
                            KKK(i_Neg + i, j) = KKK(i_Neg + i, j) + .KGlobal(i, j + i - 1, 1)
                            KKK(i_Pos + i, j) = KKK(i_Pos + i, j) + .KGlobal(i, j + i - 1, 2)
                        End If
                        ' Coupling block (slice 3). Example: GDL 6, NNeg 2, NPos 5, i = j = 1
                        ' gives row 7 and band column 19, which is global column 25 = i_Pos + 1.
                        KKK(i_Neg + i, i_Dife + j - i + 1) = KKK(i_Neg + i, i_Dife + j - i + 1) + .KGlobal(i, j, 3)
                    Next j
                Next i

            End With

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Copies the solved vector, where row (Nd-1)*GDL + Gdl holds dof Gdl of node Nd, into
    ''' MovimMatr(Gdl, Nd, state). For example, with GDL 6, node 3 dof 2 comes from row 14.
    ''' </summary>
    Public Function CalculoMatricialMovimientos(ByVal MOV(,) As Double, ByVal Num_Est As Integer) As Boolean

        'Convertir el vector de movimientos en una matriz de movimimentos
        '-----------------------------------------------------------------
        Try

            ReDim MovimMatr(mvarGDL, mvarColNudos.Count, Num_Est)

            For Est As Integer = 1 To Num_Est
                For Nd As Integer = 1 To mvarColNudos.Count
                    For Gdl As Integer = 1 To mvarGDL
                        MovimMatr(Gdl, Nd, Est) = MOV(((Nd - 1) * mvarGDL) + Gdl, Est)
                        ' Values below 1E-37 in magnitude are treated as exactly zero.
                        If Math.Abs(MovimMatr(Gdl, Nd, Est)) < 1.0E-37 Then
                            MovimMatr(Gdl, Nd, Est) = 0
                        End If
                    Next
                Next
            Next

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Ensambla la matriz de rigideces global de la estructura KKL. (Usar Ordeno)
    ''' (Se ensambla la matriz incompleta con solo las filas y columnas de las Ks NO inicializadas.
    ''' </summary>
    Public Sub Stiff_3DFRAME(ByRef KKK(,) As Double)

        Dim I As Integer
        Dim J As Integer
        Dim CK As CMatrizK
        Dim NNI As Integer
        Dim NNJ As Integer
        Dim L As Double
        Dim C1 As Double
        Dim C2 As Double
        Dim S1 As Double
        Dim S2 As Double

        Try


            'Ensamblar las rigideces de las barras
            '------------------------------------------------------------------------------
            CK = Nothing
            For I = 1 To mvarColBarras.Count
                ' NNJ receives the NNeg end and NNI the NPos end, and they are passed back in that
                ' same order, so the roles stay consistent.
                If Not AsignaPropBarra(I, CK, NNJ, NNI) Then MsgBox("Comprobar longitud de barras (" & I & ")")
                Stiff_ImplementaBarra(KKK, CK, NNJ, NNI)
            Next I 'Barra

            'Ensamblar las rigideces de los nudos atados
            '------------------------------------------------------------------------------
            'PARA CADA GRUPO, PARA CADA NUDO ANALIZAR LA RIGIDEZ ENTRE ESTE NUDO Y EL RESTO DEL GRUPO..

            For Igr As Integer = 0 To ColGruposNudosAtados.Count - 1
                ' Groups are a zero-based List, while the tied nodes inside each group are indexed
                ' from 1.
                For Inu As Integer = 1 To ColGruposNudosAtados(Igr).ColNudosAtados.Count
                    NNJ = ColGruposNudosAtados(Igr).ColNudosAtados(Inu).Numero
                    ' Starting at Inu + 1 links each pair of tied nodes exactly once.
                    For Inu2 As Integer = Inu + 1 To ColGruposNudosAtados(Igr).ColNudosAtados.Count
                        NNI = ColGruposNudosAtados(Igr).ColNudosAtados(Inu2).Numero
                        ' Pairs repeating a node or naming a node outside ColNudos are ignored.
                        If NNJ <> NNI And NNJ > 0 And NNI > 0 And NNJ <= Me.ColNudos.Count And NNI <= Me.ColNudos.Count Then

                            CK = New CMatrizK 'ESTA MATRIZ NO TIENE PROPIEDADES, NI GIROS DE BARRA
                            With CK
                                'Dimensionar la matriz
                                L = 0
                                ' The link has only axial stiffness (A and E set, all inertias
                                ' zero) and no hinge, so it ties the two nodes along the line that
                                ' joins them.
                                .A = 999 : .Iy = 0 : .Iz = 0 : .Jx = 0 : .K_ar = 0
                                .GDL = mvarGDL
                                .E = 999 : .Rotula = 0 : .Mu = 0 : .G = 0
                                For J = 1 To 6
                                    .Orden(J) = mvarOrdG(J)
                                Next J

                                'Determinar la dirección que une los dos nudos
                                DimeDireccionEntreDosNudos(NNJ, NNI, L, C1, S1, C2, S2)
                                ' The length and direction cosines come from the two node
                                ' positions, and the roll angle is zero.
                                .L = L : .C1 = C1 : .S1 = S1 : .C2 = C2 : .S2 = S2
                                .CAlfa = 1 : .SAlfa = 0
                            End With

                            ' Coincident nodes give L = 0 and add no link stiffness.
                            If L <> 0 Then Stiff_ImplementaBarra(KKK, CK, NNJ, NNI)

                        End If
                    Next
                Next
            Next

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Computes K·u minus applied loads for every global dof and every state, using the banded
    ''' matrix KKR with half-bandwidth SAB. At free dofs the result is the out-of-balance residual,
    ''' and at restrained dofs it is the reaction.
    ''' </summary>
    Protected Friend Function C_CalcularReacciones(ByRef KKR(,) As Double, _
                                                   ByRef MOV(,) As Double, _
                                                   ByRef CARG(,) As Double, _
                                                   ByVal SAB As Integer) As Boolean
        'FUNCIONES PARA DISMINUIR EL NUM DE LLAMADAS CUANDO HAY UNA ESTRUCTURA MUY GRANDE
        '----------------------------------------------------------------------
        Try

            Dim I, J, K, N_Filas As Integer

            ' One row per global dof, and ReaccMatr is re-dimensioned, so earlier results are
            ' discarded.
            N_Filas = mvarGDL * Me.ColNudos.Count

            ReDim ReaccMatr(N_Filas, ColEstados.Count)

            For Est As Integer = 1 To ColEstados.Count 'EN CADA ESTADO
                For I = 1 To N_Filas 'EN CADA GDL DEL SISTEMA
                    ' Entries left of the diagonal are not stored. By symmetry K(I,J) is read from
                    ' row J at band column I - J + 1, provided that lies within the band.
                    For J = 1 To I - 1
                        K = I - J + 1
                        If K <= SAB Then ReaccMatr(I, Est) = ReaccMatr(I, Est) + KKR(J, K) * MOV(J, Est)
                    Next
                    For J = 1 To SAB 'SAB: Semiancho de banda
                        K = J + I - 1
                        If K <= N_Filas Then ReaccMatr(I, Est) = ReaccMatr(I, Est) + KKR(I, J) * MOV(K, Est)
                    Next J

                    'CORRECCION DE CARGAS INTERMEDIAS PARA TENER EN CUENTA LOS EMPOTRAMIENTOS PERFECTOS DE LOS NUDOS. EN NUSAP_GUARDAR ES DONDE SE SUSTITUEN LOS GDL ATADOS POR SUS VALORES CORREGIDOS.
                    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------

                    Dim valor_doble_aux As Double = (I / GDL) 'Marca el nudo en el que se está (Calcular el nudo del gdl)
                    Dim valor_entero_aux As Integer = CType(valor_doble_aux, Integer)
                    Dim Corres_nudo, Corres_GDL As Integer
                    ' The node is I / GDL rounded up. With GDL 6, I = 14 gives node 3 and dof 2,
                    ' while I = 12 gives node 2 and dof 6.
                    If valor_doble_aux = valor_entero_aux Then
                        Corres_nudo = valor_entero_aux
                    Else
                        Corres_nudo = CType(Math.Floor(valor_doble_aux), Integer) + 1
                    End If
                    Corres_GDL = I - ((Corres_nudo - 1) * GDL) 'Pasar del GDL General al GDL particular dentro del Nudo

                    'SI HAY CARGA---> RESTAR EMPOTRAMIENTO PERFECTO.---------------------------------------------------------------------------

                    Dim aux As Double
                    ' Dofs with a prescribed displacement keep their load in the result, and all
                    ' other dofs have it subtracted.
                    If Me.ColNudos.Item(Corres_nudo).D(Corres_GDL) <> 0 Then
                        aux = 0
                    Else
                        aux = CARG(I, Est)
                    End If

                    ' SI HAY RESTRINGIDO ---> NO RESTAR EMPOTRAMIENTO PERFECTO (ESTÁ BIEN, SE RESTRINGE AL FINAL EN EL VECTOR GENERAL). SI SE HACE AQUÍ, HAY ERRORES EN EL CÁLCULO DE LAS REACCIONES++++++++++++++++++++++++++

                    ReaccMatr(I, Est) = ReaccMatr(I, Est) - aux

                Next i
            Next Est

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Reports a free dof whose residual in ReaccMatr exceeds 0.0001 in any state. It appends a
    ''' line to RespError and still returns True, so callers must read RespError to see failures. It
    ''' returns False, with the exception text, only when the check itself fails.
    ''' </summary>
    Protected Friend Function C_ComprobarEquilibrioNudos(Optional ByRef RespError As String = "") As Boolean
        'COMPRUEBA EL EQUILIBRIO DE CADA NUDO EN CADA ESTADO MEDIANTE 
        'LAS FUERZAS APLICADAS Y LAS REACCIONES EN APOYOS.
        '-------------------------------------------------------------
        Try

            Dim iEst, iNudo, igdl, indice As Integer

            For iEst = 1 To ColEstados.Count 'EN CADA ESTADO
                For iNudo = 1 To Me.ColNudos.Count
                    For igdl = 1 To 6
                        ' Only active global dofs are checked.
                        If mvarOrdG(igdl) Then
                            With Me.ColNudos.Item(iNudo)
                                ' Fixed dofs, dofs with springs and dofs with a prescribed
                                ' displacement are skipped, because their residual is a real
                                ' reaction.
                                If Not .F(igdl) And .K(igdl) = 0 And .D(igdl) = 0 Then
                                    ' mvarOrdG gives the dof's position inside the node's block,
                                    ' matching the row layout of ReaccMatr.
                                    indice = ((iNudo - 1) * mvarGDL) + mvarOrdG(igdl)
                                    If Math.Abs(ReaccMatr(indice, iEst)) > 0.0001 Then
                                        RespError = RespError & vbLf & "ESTADO:" & iEst & " Equilibrio incorrecto en nudo " & iNudo & " gdl " & igdl & ". Suma Fzas = " & Format(ReaccMatr(indice, iEst), "0.0000")
                                    End If
                                End If
                            End With
                        End If
                    Next
                Next iNudo
            Next iEst

            Return True

        Catch ex As Exception
            ' The exception text replaces any messages collected so far.
            RespError = ex.ToString
        End Try
    End Function


#End Region

End Class
