' Opens the structure's modal dialogs, passing this ClEstructura instance or one of its
' collections to each form. It also holds two editing routines that change the node, bar and load
' collections directly. Each Mostrar method builds its form, calls ShowDialog, does any follow-up,
' and returns True. Because ShowDialog is modal, the follow-up runs only after the form has
' closed, so calls such as CalcularAlineaciones or ColocaChis act on whatever the form left
' behind. PonerCargasResultantesExtremo turns a distributed bar load into point loads at a bar
' end. PegarSeleccion copies the selected bars to a translated position.
Option Strict Off
Option Explicit On
Imports SL.Extensiones.CadenasExt
Imports SL.Extensiones.MatricesExt
Imports SW.Util

Partial Public Class ClEstructura
#Region "    Variables miembro"
#End Region

#Region "    Hoja ModStr"


    ''' <summary>
    ''' Returns True after the dialog closes. If anything throws, MostrarError reports it and the
    ''' Function ends without a Return, so it yields the default False. Every Mostrar method in this
    ''' class keeps that same contract.
    ''' </summary>
    Public Function MostrarPantallaFijarSeparacionEntreNudos() As Boolean
        Try
            Dim F As New FFijarSepNudos With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaArmadoFlexion() As Boolean
        Try
            Dim F As New FArmadoFlexion With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' PictAsociado is ByRef and optional, and the form's Pict is set only when the caller passes a
    ''' picture box. Otherwise the form keeps its own default.
    ''' </summary>
    Public Function MostrarPantallaVista3D(Optional ByRef PictAsociado As PictureBox = Nothing) As Boolean
        Try
            Dim F As New FVista3D With {.Estr = Me}
            If PictAsociado IsNot Nothing Then F.Pict = PictAsociado
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarPantallaGeneracionAutomatica() As Boolean
        Try
            Dim F As New FGenera With {.Estr = Me}
            F.ShowDialog()
            ' This runs after the modal generation form has closed, so bar alignments are
            ' recomputed from the bars as the form left them.
            ColBarras.CalcularAlineaciones(Me)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarOpcionesDibujo() As Boolean
        Try
            Dim F As New FDibujo With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    Public Function MostrarPantallaAlinearNudos() As Boolean
        Try
            Dim F As New FAlinear With {.Estr = Me}
            F.ShowDialog()
            mvarColBarras.CalcularAlineaciones(Me)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarPantallaImprimirDatos() As Boolean
        Try
            ' Both refresh calls run before the form is created, so FImprimir opens on data
            ' already updated by ColocaChis and CalcularAlineaciones.
            ColocaChis()
            mvarColBarras.CalcularAlineaciones(Me)
            Dim F As New FImprimir With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarPantallaPlanoTrabajo() As Boolean
        Try
            Dim F As New FPlanoTrabajo With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    Public Function MostrarTiposEstados() As Boolean
        Try
            ' This form receives only the ColTiposEstado collection, not the structure itself.
            Dim F As New FTiposEstados With {.ColTipE = ColTiposEstado}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    Public Function MostrarPantallaVistaCompleta() As Boolean
        Try
            Dim F As New FVistaCompleta With {.Estr = Me}
            ' The current view VA is cloned before the form opens and restored from that clone
            ' afterwards. Any view change made inside the form is therefore discarded once it
            ' closes.
            Dim VA2 As EVROLIN.Dibujo.__Vista = VA.Clonar
            F.ShowDialog()
            VA = VA2.Clonar
            ' This is called after VA is restored, so the node transformation is recomputed with
            ' the original view in place.
            ColNudos_Transforma_W3d_W2d(Nothing)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarPantallaExportarResultados() As Boolean
        Try
            ' When the structure has not been calculated, a message is shown and the Function
            ' exits with its default False, without opening the form.
            If Not mvarEstaCalculada Then
                MsgBox("La estructura no está calculada")
                Exit Function
            End If
            Dim F As New FExportarResultados With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarPantallaRotulas() As Boolean
        Try
            ' FRotulas gets the eccentricity flag and the bar collection as separate values rather
            ' than a reference to the structure.
            Dim F As New FRotulas With {
            .UsarExcentricidadRotulas = UsarExcentricidadRotulas,
            .ColecBarras = ColBarras
            }
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarPantallaCombinaciones() As Boolean
        Try
            ' FHipo is shared by four entry points that differ only in z_TipoDefecto: 0 for
            ' states, 1 and 3 for the envelope lists, and 2 here. Only this entry and
            ' MostrarListaEstados call ColocaChis afterwards.
            With New FHipo With {.Estr = Me, .z_TipoDefecto = 2}
                .ShowDialog()
                ColocaChis()
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaAsignarMaterialSeccion() As Boolean
        Try
            With New FAsignarMaterialSeccion With {.Estr = Me}
                .ShowDialog()
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function MostrarPantallaAcercaDeStr(Optional ByRef Estr As ClEstructura = Nothing) As Boolean
        Try
            ' This method is Shared and Estr may be Nothing. NoCargarFormularioPrincipal is True
            ' while the form is shown and is set back to False once it closes.
            With New FPresentacion With {.Estr = Estr, .NoCargarFormularioPrincipal = True}
                .ShowDialog()
                .NoCargarFormularioPrincipal = False
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarListaEnvolventesEstados() As Boolean
        Try
            With New FHipo With {.Estr = Me, .z_TipoDefecto = 1}
                .ShowDialog()
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarListaEnvolventesCombinaciones() As Boolean
        Try
            With New FHipo With {.Estr = Me, .z_TipoDefecto = 3}
                .ShowDialog()
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaArmadoPilares() As Boolean
        Try
            ' Same guard as the export screen: nothing opens until the structure is calculated,
            ' and the result is False.
            If Not Me.EstaCalculada Then
                MsgBox("La estructura no está calculada")
                Exit Function
            End If
            With New FArmadoSoportes With {.Estr = Me}
                .ShowDialog()
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaGenerarCargaMovil() As Boolean
        Try
            ' A moving load is generated only over selected bars. With no selection the user is
            ' told and False is returned.
            If Not mvarColBarras.Hay_seleccion Then
                MsgBox("Seleccione antes las barras")
                Exit Function
            End If
            With New FCargaMovil With {.Estr = Me}
                .ShowDialog()
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaEditarApoyo(NumeroNudo As Integer) As Boolean
        Try
            With New FApoyos With {.NumeroNudo = NumeroNudo, .Estr = Me}
                .ShowDialog()
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    'Pantalla que permite poner cargas a las barras.
    Public Function MostrarPantallaPonerCargasBarras(Estado As Integer, Optional ByRef PictDibujoCargas As PictureBox = Nothing) As Boolean
        Try
            Dim F As New FCargasBarras With {.Estr = Me}
            ' The empty Then branch leaves PictDibCargas at the form's default when no picture box
            ' is supplied.
            If PictDibujoCargas Is Nothing Then
            Else
                F.PictDibCargas = PictDibujoCargas
            End If
            ' Estado is assigned before ShowDialog, so the form already has the load state when it
            ' is displayed.
            F.Estado = Estado
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaSeleccionarVista() As Boolean
        Try
            Dim F As New FVistas With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaMalla() As Boolean
        Try
            Dim F As New FMalla With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaDesplazarSeleccion() As Boolean
        Try
            ' FDesplazar serves three entries through Accion: 0 here for moving the selection, 1
            ' for copying it, and 2 together with _Nudo for moving a single node.
            Dim F As New FDesplazar With {.Estr = Me, .Accion = 0}
            F.ShowDialog()
            ColBarras.CalcularAlineaciones(Me)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaDesplazarNudo(Nudo As Integer) As Boolean
        Try
            ' A node number of zero or below returns False without creating the form.
            If Nudo <= 0 Then Exit Function
            Dim F As New FDesplazar With {.Estr = Me, .Accion = 2, ._Nudo = Nudo}
            F.ShowDialog()
            ColBarras.CalcularAlineaciones(Me)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaCopiarSeleccion() As Boolean
        Try
            Dim F As New FDesplazar With {.Estr = Me, .Accion = 1}
            F.ShowDialog()
            ColBarras.CalcularAlineaciones(Me)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''Antes de dibujar por primera vez los diagramas compruebo que esta opcion pueda existir (MAximo o minimo o ambos)
    Private Sub DiagramaOpcMaxMin(ByRef DibujarMAX As Boolean, ByRef DibujarMIN As Boolean)
        ' Both values are ByRef outputs seeded from the drawing options. The checks below can only
        ' switch a flag off, never on.
        DibujarMAX = OpcDib_DiagramaMaximos
        DibujarMIN = OpcDib_DiagramaMinimos
        'quito los maximos si no los ha calculado
        If LEY_ZMAX = False And LEY_YMAX = False And LEY_XMAX = False Then DibujarMAX = False
        'quito los minimos si no los ha calculado
        If LEY_ZMIN = False And LEY_YMIN = False And LEY_XMIN = False Then DibujarMIN = False
    End Sub

    ''Calcula las cargas resultantes en los extremos debidas a cargas repartidas o variables
    Private Function PonerCargasResultantesExtremo(
            Estado As Integer,
            ValorCarga As Double,
            LCarga As Double,
            xLocalCarga As Double,
            Barra As Integer,
            DireccionIni As Integer) As Integer
        ' The method returns how many point loads it added to ColEstados(Estado).ColCargasBarra,
        ' or 0 on an exception or early exit. Loads added before an exception stay in the
        ' collection. Example: ValorCarga 2, LCarga 3, direction 2 gives R = 6 and MR = 6*3/2 = 9
        ' on direction 6. At xLocalCarga 0, MR becomes -9, two loads are added and 2 is returned.
        Dim DireccionAdd As Integer
        Dim DireccionAdd2 As Integer
        Dim R As Double
        Dim MR As Double
        Dim R2 As Double
        Dim C As Integer

        Dim Tmax As Double, Tmin As Double, count As Integer
        Dim ValorDefecto As String

        Try
            ' A direction outside both case lists leaves R and MR at 0, so nothing is added and 0
            ' is returned.
            Select Case DireccionIni
                Case 1, 2, 3, 7, 8, 9
                    DireccionAdd = DireccionIni
                    ' The resultant is the load value times the loaded length. It is placed as a
                    ' single point load at xLocalCarga.
                    R = LCarga * ValorCarga
                    Select Case DireccionIni
                        Case 1
                            MR = 0
                        Case 2 'negativa
                            ' Directions 2 and 3 also produce an end moment of R·L/2, with
                            ' opposite signs, and store it on directions 6 and 5 respectively.
                            ' Direction 1 has no moment, so DireccionAdd2 stays 0 and is never
                            ' used.
                            MR = R * LCarga / 2
                            DireccionAdd2 = 6
                        Case 3 'positiva
                            MR = -R * LCarga / 2
                            DireccionAdd2 = 5
                        Case 7, 8, 9
                            For count = 1 To 3 Step 1
                                ' For directions 7 to 9, PTrans gives the component of the load
                                ' for each direction 1 to 3. Each non-zero component is resolved
                                ' by a recursive call with that direction. The recursion ends
                                ' after one level because directions 1 to 3 never reach this
                                ' branch.
                                R2 = ColBarras.Item(Barra).PTrans(ValorCarga, DireccionIni, count)
                                If R2 <> 0 Then
                                    C = C + PonerCargasResultantesExtremo(Estado, R2, LCarga, xLocalCarga, Barra, count)
                                End If
                            Next
                            Return C
                    End Select
                Case 4, 5, 6, 10, 11, 12
                    ' Moment directions cannot be converted, so the user is warned and 0 is
                    ' returned with no loads added.
                    MsgBox("No se pueden hayar las cargas equivalentes en extremos debidas a momentos repartidos. " &
                           "Compruebe sus acciones.")
                    Exit Function
            End Select
            ' The moment sign is flipped when the loads sit at local position 0, so the two bar
            ' ends get moments of opposite sign.
            If xLocalCarga = 0 Then
                MR = -MR
            End If

            'Compruebo si es carga hacia afuera, en ese caso lo quito
            If R <> 0 Then
                Dim valor1 As String
                Dim valor2 As String
                valor1 = "0"
                valor2 = "0"
                ValorDefecto = ""
                ' The resultant is stored as a Puntual load whose value and position are passed as
                ' text through ToString, with zeroed secondary values.
                ColEstados(Estado).ColCargasBarra.Add(Me, Barra, DireccionAdd, CCargaBarra.TiposCarga.Puntual, R.ToString, valor1, xLocalCarga.ToString, valor2, 0, ValorDefecto)
                C = C + 1
            End If
            If MR <> 0 Then
                Dim valor1 As String
                Dim valor2 As String
                valor1 = "0"
                valor2 = "0"
                ValorDefecto = ""
                ColEstados(Estado).ColCargasBarra.Add(Me, Barra, DireccionAdd2, CCargaBarra.TiposCarga.Puntual, MR.ToString, valor1, xLocalCarga.ToString, valor2, 0, ValorDefecto)
                C = C + 1
            End If
            ' The count covers the R load and the MR load, each added only when its value is
            ' non-zero.
            Return C
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    'copiar pegar
    Public Function PegarSeleccion(
            Origen1 As Double,
            Origen2 As Double,
            Origen3 As Double,
            Paste1 As Double,
            Paste2 As Double,
            Paste3 As Double) As Short
        ' Each selected bar is copied by moving both end nodes by the vector (Paste - Origen) and
        ' joining the new nodes with a bar that keeps the original's section, material, hinge,
        ' inclination and tributary width. Example: Origen (0,0,0), Paste (5,0,0) and a node at
        ' (1,2,3) give a new node at (6,2,3).
        Dim N1 As Integer, N2 As Integer, ID1 As Integer, ID2 As Integer, Rotula As Integer, Inclinacion As Double, AnchoTributario As Double, DIF3 As Integer
        Dim X1 As Double, Y1 As Double, Z1 As Double, X2 As Double, Y2 As Double, Z2 As Double
        Dim XP1 As Double, YP1 As Double, ZP1 As Double, XP2 As Double, YP2 As Double, ZP2 As Double
        Dim NewN1 As Integer, NewN2 As Integer
        Dim valor As String
        Dim d1 As Double
        Dim d2 As Double
        Dim d3 As Double
        ' The For upper bound is evaluated once, so bars appended during the loop are not visited.
        ' Each new bar is also deselected, which keeps it out of any later selection-based
        ' operation.
        Try
            'Recorro las barras
            For ID1 = 1 To mvarColBarras.Count
                N1 = 0
                N2 = 0
                If mvarColBarras.Item(ID1).Selected Then
                    Rotula = mvarColBarras.Item(ID1).Rotula  'Se guardan sus datos
                    Inclinacion = mvarColBarras.Item(ID1).Incl
                    AnchoTributario = mvarColBarras.Item(ID1).AnchoTributario
                    mvarColNudos.Item(mvarColBarras.Item(ID1).NNeg).DimeCoordenadas(X1, Y1, Z1, 0, 0)  'Tiene las coord del nudo Neg de la barra seleccionada
                    X1 = X1 - Origen1                            'Le quita las coordenadas origen
                    Y1 = Y1 - Origen2
                    Z1 = Z1 - Origen3
                    ' Subtracting the origin and then adding the paste point amounts to
                    ' translating by Paste minus Origen.
                    XP1 = Paste1 + X1                             'Le suma la distancia de movimiento
                    YP1 = Paste2 + Y1
                    ZP1 = Paste3 + Z1
                    mvarColNudos.Item(mvarColBarras.Item(ID1).NPos).DimeCoordenadas(X2, Y2, Z2, 0, 0)
                    X2 = X2 - Origen1
                    Y2 = Y2 - Origen2
                    Z2 = Z2 - Origen3
                    XP2 = Paste1 + X2
                    YP2 = Paste2 + Y2
                    ZP2 = Paste3 + Z2
                    'El nuevo nudo si existe no se anade
                    mvarColNudos.Add(EVROLIN.Datos.PA_Texto(XP1),
                                    EVROLIN.Datos.PA_Texto(YP1),
                                    EVROLIN.Datos.PA_Texto(ZP1), Me, "", NewN1)
                    ' Add returns the node number through NewN1 or NewN2. Per the comment above,
                    ' an existing node at those coordinates is reused rather than duplicated.
                    mvarColNudos.Add(EVROLIN.Datos.PA_Texto(XP2),
                                    EVROLIN.Datos.PA_Texto(YP2),
                                    EVROLIN.Datos.PA_Texto(ZP2), Me, "", NewN2)
                    'Si no existe la barra entre NewN1 y NewN2 la anade
                    If Not mvarColBarras.ExisteBarra(NewN1, NewN2) Then
                        ' The new bar is appended at the end of the collection. That is why the
                        ' next two lines address it as Item(Count).
                        mvarColBarras.Add(
                            NewN1,
                            NewN2,
                            mvarColBarras.Item(ID1).Seccion,
                            mvarColBarras.Item(ID1).Mate,
                            Rotula,
                            Inclinacion,
                            AnchoTributario,
                            "",
                            "",
                            0,
                            0,
                            0,
                            0,
                            1,
                            "")
                        Me.Barra_CalcLongitud(mvarColBarras.Count)
                        mvarColBarras.Item(mvarColBarras.Count).Selected = False
                    Else
                        MsgBox("Existe ya una barra del nudo " & NewN1 & " al nudo " & NewN2 & ". No será creada otra.")
                    End If
                End If
            Next
            ' Alignments are recalculated once, after all copies are made. mvarHayCambios then
            ' marks the structure as modified.
            mvarColBarras.CalcularAlineaciones(Me)
            mvarHayCambios = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    'Muestra la pantalla de ejes de la estructura
    Public Function MostrarEjes() As Boolean
        Try
            Dim F As New FEjes With {.Estr = Me}
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarPantallaDividirBarras(Optional Barra As Integer = 0) As Boolean
        Try
            ' The default Barra 0 is passed straight to the form as _Barra.
            Dim F As New FDividirBarras With {.Estr = Me, ._Barra = Barra}
            F.ShowDialog()
            mvarColBarras.CalcularAlineaciones(Me)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarImpresionGraficos() As Boolean
        Try
            Dim F As New FImprimirGraficos
            F.Estr = Me
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function MostrarPantallaParametros() As Boolean
        Try
            Dim F As New FNudosBarras With {.Accion = 3, .Estr = Me}
            F.ShowDialog()
            ' Only this entry disposes its form explicitly, and it does so before recalculating
            ' alignments.
            F.Dispose()
            ColBarras.CalcularAlineaciones(Me)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function



    'Pantalla de gestion de grupos
    Public Function MostrarPantallaGrupos(Accion As Integer) As Boolean
        Try
            Dim msg As String
            Select Case Accion
                ' Only actions 1 to 4 open FGrupos. Any other value shows the list of valid codes
                ' and returns False.
                Case 1, 2, 3, 4
                    'muestro la pantalla de seleccion  de grupos
                    With New FGrupos With {.Accion = Accion, .Estr = Me}
                        .ShowDialog()
                        Return True
                    End With
                Case Else
                    msg = "Acción incorrecta" & vbLf
                    msg &= "  1:Seleccionar grupo"
                    msg &= "  2:Nuevo grupo"
                    msg &= "  3:Borrar grupo"
                    msg &= "  4:Anular selección"
                    MsgBox(msg)
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    'Seleccion de leyes para el dibujo
    Public Function MostrarPantallaSeleccionDiagrama(Optional CoordenadaTop As Integer = Nothing,
        Optional CoordenadaLeft As Integer = Nothing,
        Optional AsignarFase As Boolean = False) As Boolean
        Try
            ' CoordenadaTop and CoordenadaLeft default to Nothing, which for an Integer means 0.
            With New FDiagrama With {.Estr = Me, .CoordenadaLeft = CoordenadaLeft, .CoordenadaTop = CoordenadaTop}
                .ShowDialog()
                'Si es true elije diagrama activo
                If AsignarFase Then
                    ' After the form closes, the selected law sets the global Fase: law 0 gives
                    ' 310, and laws 1 to 7 give 300 plus the law (3 gives 303). Any other value
                    ' leaves Fase unchanged.
                    If mvarLeyActual = 0 Then
                        ModGlobal.Fase = 310
                    ElseIf (mvarLeyActual >= 1 And mvarLeyActual <= 7) Then
                        ModGlobal.Fase = 300 + mvarLeyActual
                    End If
                End If
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarListaEstados(Optional Nudo As Integer = 0, Optional Barra As Integer = 0) As Boolean
        Try
            ' Nudo and Barra default to 0 and are forwarded to the states list. ColocaChis runs
            ' once that list has closed.
            With New FHipo With {.Estr = Me, .z_TipoDefecto = 0, .z_Nudo = Nudo, .z_Barra = Barra}
                .ShowDialog()
                ColocaChis()
                Return True
            End With
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#End Region
End Class
