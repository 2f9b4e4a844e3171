' Keeps a structure's nodes (CNudo) in a 1-based Collection where a node's position is its node
' number, and bars, nodal loads, groups and tied-node entries of the ClEstructura refer to nodes
' by that number. Because of this, Swap, Remove and Renumerar must rewrite those references
' whenever positions change. Coordinates come from text expressions evaluated against
' Estr.Parametros, and the projected Xp/Zp values are what screen picking (SELECCIONAR_W,
' NudoMasCercano) works on. A shared flag, mvarHay_seleccion, records whether any node is
' selected; the add and delete routines read it, so it must be kept in step with the nodes'
' Selected values.
Option Strict Off
Option Explicit On

Imports SL.Dibujo
Imports MITEVEX

Public Class ColNudos
    Implements System.Collections.IEnumerable

    ''' <summary>
    ''' Underlying VB Collection, so indexes run from 1 to Count and removing an item shifts every
    ''' later node down by one number.
    ''' </summary>
    Dim mCol As Collection
    Private mvarColor As Integer
    Private mvarSelColor As Integer
    Private mvarsize As Double
    ''' <summary>
    ''' Set by SELECCIONAR_W, cleared by AnularSeleccion and recomputed by CheckSiHaySeleccion; it
    ''' can drift from the nodes' Selected values until CheckSiHaySeleccion runs.
    ''' </summary>
    Private mvarHay_seleccion As Boolean

    ''' <summary>
    ''' Computes the axis-aligned bounding box of all nodes from their evaluated X, Y, Z. With no
    ''' nodes the outputs are left exactly as the caller passed them. The 99999 and -99999 start
    ''' values are replaced by the first node's coordinates on the first pass.
    ''' </summary>
    Public Sub Limites(ByRef X1 As Double, ByRef Y1 As Double, ByRef Z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef Z2 As Double)
        Dim i As Integer
        Dim Nudo As CNudo

        If Count > 0 Then
            X1 = 99999
            X2 = -99999
            Y1 = 99999
            Y2 = -99999
            Z1 = 99999
            Z2 = -99999

            For i = 1 To Count
                Nudo = Item(i)

                If Nudo.X < X1 Then X1 = Nudo.X
                If Nudo.X > X2 Then X2 = Nudo.X
                If Nudo.Y < Y1 Then Y1 = Nudo.Y
                If Nudo.Y > Y2 Then Y2 = Nudo.Y
                If Nudo.Z < Z1 Then Z1 = Nudo.Z
                If Nudo.Z > Z2 Then Z2 = Nudo.Z

                Nudo = Nothing
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Projects the two opposite corners of the 3D bounding box through the view, giving screen X
    ''' and Z for each corner. The outputs are not put into min/max order, so X1S can be greater
    ''' than X2S depending on the view.
    ''' </summary>
    Public Sub LimitesScreen(ByRef X1S As Single, ByRef Z1S As Single, ByRef X2S As Single, ByRef Z2S As Single, VF As __Vista)
        Try
            Dim X1 As Double, Y1 As Double, Z1 As Double
            Dim X2 As Double, Y2 As Double, Z2 As Double

            ' With an empty collection X1..Z2 stay at 0, so both corners project the world origin.
            Call Limites(X1, Y1, Z1, X2, Y2, Z2)
            VF.Tr_W3D_SCREEN(X1, Y1, Z1, X1S, Z1S)
            VF.Tr_W3D_SCREEN(X2, Y2, Z2, X2S, Z2S)
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks each node to recompute its view-dependent values for the given view; it always returns
    ''' True.
    ''' </summary>
    Public Function CalcularCoodenadasVista(ByVal Vista As __Vista) As Boolean
        Dim i As Integer
        For i = 1 To Count
            Call Me(i).CalcularCoordenadasVista(Vista)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Re-evaluates every node's coordinate expressions with the given parameters and always
    ''' returns True; Vista is passed on as Nothing when omitted.
    ''' </summary>
    Public Function EvaluarCoodenadas(ByVal Parametros As List(Of CParametro), Optional ByVal Vista As __Vista = Nothing) As Boolean
        Dim i As Integer
        For i = 1 To Count
            Call Item(i).EvaluarCoordenadas(Parametros, Vista)
        Next
        Return True
    End Function
    ''' <summary>
    ''' Exchanges the contents of nodes N1 and N2, then rewrites every reference to either number in
    ''' bars, load states, groups and tied-node groups, so the structure is unchanged except for the
    ''' numbering. It returns False and changes nothing when N1 = N2 or either index is outside
    ''' 1..Count.
    ''' </summary>
    Public Function Swap(ByRef Estr As ClEstructura, ByRef N1 As Integer, ByRef N2 As Integer) As Boolean
        If N1 = N2 Then Return False
        If N1 <= 0 Or N1 > Count Then Return False
        If N2 <= 0 Or N2 > Count Then Return False

        Dim bi As Integer, bj As Integer
        Dim p1 As Integer, p2 As Integer
        Dim Nodo As New CNudo

        ' Three-way copy through a temporary node, because CopiaNudo writes into an existing
        ' object rather than swapping references in mCol.
        Call CopiaNudo(Item(N2), Nodo)
        Call CopiaNudo(Item(N1), Item(N2))
        Call CopiaNudo(Nodo, Item(N1))

        ' CopiaNudo moves the expressions but not X, Y, Z, so all nodes are re-evaluated from the
        ' parameters to bring the coordinates back in line with the swapped expressions.
        Call EvaluarCoodenadas(Estr.Parametros)
        Nodo = Nothing

        'Barras
        For bi = 1 To Estr.ColBarras.Count
            If Estr.ColBarras(bi).NNeg = N1 Then
                Estr.ColBarras(bi).NNeg = N2
            ElseIf Estr.ColBarras(bi).NNeg = N2 Then
                Estr.ColBarras(bi).NNeg = N1
            End If
            If Estr.ColBarras(bi).NPos = N1 Then
                Estr.ColBarras(bi).NPos = N2
            ElseIf Estr.ColBarras(bi).NPos = N2 Then
                Estr.ColBarras(bi).NPos = N1
            End If
            ' Keeps each bar's NNeg no greater than NPos. Example: a bar 2→5 with nodes 2 and 7
            ' swapped becomes NNeg 7, NPos 5, and is then reordered to 5→7.
            If Estr.ColBarras(bi).NPos < Estr.ColBarras(bi).NNeg Then
                p1 = Estr.ColBarras(bi).NPos
                Estr.ColBarras(bi).NPos = Estr.ColBarras(bi).NNeg
                Estr.ColBarras(bi).NNeg = p1
            End If
        Next bi

        'Cargas y  desplazamientos
        For bi = 1 To Estr.ColEstados.Count
            For bj = 1 To Estr.ColEstados(bi).ColCargasNudo.Count
                With Estr.ColEstados(bi).ColCargasNudo(bj)
                    ' Select Case takes only the first matching branch, so a load on N1 moves to
                    ' N2 without being moved back in the same pass.
                    Select Case .Nudo
                        Case N1
                            .Nudo = N2
                        Case N2
                            .Nudo = N1
                    End Select
                End With
            Next bj
        Next bi

        'Grupos
        Call Estr.ColGrupos.IntercambiarElementos(1, N1, N2)

        'Nudos atados
        For bi = 0 To Estr.ColGruposNudosAtados.Count - 1
            For bj = 1 To Estr.ColGruposNudosAtados.Item(bi).ColNudosAtados.Count
                With Estr.ColGruposNudosAtados.Item(bi).ColNudosAtados(bj)
                    If .Numero = N1 Then
                        .Numero = N2
                    ElseIf .Numero = N2 Then
                        .Numero = N1
                    End If
                End With
            Next bj
        Next bi

        Return True
    End Function
    ''' <summary>
    ''' Any-selection flag; setting it does not touch the nodes' own Selected values.
    ''' </summary>
    Public Property Hay_seleccion As Boolean
        Get
            Return mvarHay_seleccion
        End Get
        Set(ByVal value As Boolean)
            mvarHay_seleccion = value
        End Set
    End Property
    Public Property Size As Double
        Get
            Return mvarsize
        End Get
        Set(ByVal value As Double)
            mvarsize = value
        End Set
    End Property

    Public Property SelColor As Integer
        Get
            Return mvarSelColor
        End Get
        Set(ByVal value As Integer)
            mvarSelColor = value
        End Set
    End Property
    Public Property col As Integer
        Get
            Return mvarColor
        End Get
        Set(ByVal value As Integer)
            mvarColor = value
        End Set
    End Property
    ''' <summary>
    ''' An index outside 1..Count returns Nothing instead of raising, so callers that dereference
    ''' the result must check first.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As CNudo
        Get
            Try
                If Index > 0 AndAlso Index <= mCol.Count Then Return CType(mCol.Item(Index), CNudo) Else Return Nothing
            Catch ex As Exception
                Call Util.MostrarError(ex)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' A missing key makes the Collection throw; the error is shown to the user and Nothing is
    ''' returned.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Key As String) As CNudo
        Get
            Try
                Return CType(mCol.Item(Key), CNudo)
            Catch ex As Exception
                Call Util.MostrarError(ex)
                Return Nothing
            End Try
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mCol.Count
        End Get
    End Property

    ''' <summary>
    ''' Enumerates the CNudo objects in node-number order.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return mCol.GetEnumerator
    End Function

    ''' <summary>
    ''' Finds a node by exact text match on all three coordinate expressions and returns its number,
    ''' or 0 if none matches. Expressions that give the same value but differ in text, such as "2"
    ''' and "2.0", count as different.
    ''' </summary>
    Private Function Nudo_Repetido(ByVal ExprX As String, ByVal ExprY As String, ByVal ExprZ As String) As Integer
        Try
            Dim i As Integer
            For i = 1 To Count
                With Me(i)
                    If .ExprX = ExprX And .ExprY = ExprY And .ExprZ = ExprZ Then
                        Nudo_Repetido = i
                        Exit Function
                    End If
                End With
            Next i
            Nudo_Repetido = 0
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Finds the first node whose evaluated coordinates are each within 0.001 of X, Y, Z and
    ''' returns its number, or 0. Example: (1.0005, 2, 3) matches a node at (1, 2, 3).
    ''' </summary>
    Private Function Nudo_Repetido(ByRef X As Double, ByRef Y As Double, ByRef Z As Double) As Integer
        Try
            Dim i As Integer
            For i = 1 To Count
                With Me(i)
                    If Math.Abs(.X - X) < 0.001 Then
                        If Math.Abs(.Y - Y) < 0.001 Then
                            If Math.Abs(.Z - Z) < 0.001 Then
                                Nudo_Repetido = i
                                Exit Function
                            End If
                        End If
                    End If
                End With
            Next i
            Nudo_Repetido = 0
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds to the selection every node whose projected Xp, Zp lies inside the rectangle, edges
    ''' included. Earlier selections are kept because nothing is deselected here. The corners can be
    ''' given in any order, because they are normalised with Min/Max first. Any exception is
    ''' swallowed and the function then returns False.
    ''' </summary>
    Public Function SELECCIONAR_W(ByRef x11 As Double, ByRef z11 As Double, ByRef x22 As Double, ByRef z22 As Double) As Boolean
        Try
            Dim i As Integer
            Dim y11 As Double, y22 As Double
            Dim Hay_sel As Boolean
            Dim xmin As Double, xmax As Double
            Dim zmin As Double, zmax As Double

            xmin = Math.Min(x11, x22)
            xmax = Math.Max(x11, x22)
            zmin = Math.Min(z11, z22)
            zmax = Math.Max(z11, z22)

            'Comprobar si el nudo está seleccionado
            Hay_sel = mvarHay_seleccion
            For i = 1 To Count
                If Me.Item(i).Xp >= xmin And Me.Item(i).Xp <= xmax Then
                    If Me.Item(i).Zp >= zmin And Me.Item(i).Zp <= zmax Then
                        If Not Hay_sel Then Hay_sel = True
                        Me.Item(i).Selected = True
                    End If
                End If
            Next i
            mvarHay_seleccion = Hay_sel
            Return Hay_sel
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Deselects every node and clears the flag; use it before a fresh selection because
    ''' SELECCIONAR_W only ever adds.
    ''' </summary>
    Public Sub AnularSeleccion()
        Try
            Dim i As Integer
            For i = 1 To Count
                Item(i).Selected = False
            Next i
            mvarHay_seleccion = False
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a node built from three coordinate expressions and reports its number in
    ''' RespNumeroNudo. A node whose expressions exactly match an existing one is not added: False
    ''' is returned and RespNumeroNudo gets the existing number. Any other failure, such as a
    ''' duplicate sKey, is swallowed and also returns False.
    ''' </summary>
    Public Function Add(ByVal ExprX As String, ByVal ExprY As String, ByVal ExprZ As String,
                        ByVal Estr As ClEstructura,
                        Optional ByRef sKey As String = "",
                        Optional ByRef RespNumeroNudo As Integer = 0) As Boolean
        Dim objnewmember As CNudo

        Try
            ' Set before the duplicate check, so the structure is marked changed even when nothing
            ' is added.
            Estr.HayCambios = True
            Dim NudoRepetido As Integer
            NudoRepetido = Nudo_Repetido(ExprX, ExprY, ExprZ)
            If NudoRepetido <> 0 Then
                RespNumeroNudo = NudoRepetido
                Return False
            End If

            objnewmember = New CNudo
            With objnewmember
                .ExprX = ExprX
                .ExprY = ExprY
                .ExprZ = ExprZ
                .EvaluarCoordenadas(Estr.Parametros, Estr.VA)
            End With
            ' A node added while a selection is active joins that selection.
            If mvarHay_seleccion Then objnewmember.Selected = True

            If Len(sKey) = 0 Then
                mCol.Add(objnewmember)
            Else
                mCol.Add(objnewmember, sKey)
            End If

            ' The new node sits at the end, so its number is the new Count.
            RespNumeroNudo = mCol.Count
            Add = True
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Returns the number of the node whose projected position is closest to a screen point, or 0
    ''' when the collection is empty.
    ''' </summary>
    Function NudoMasCercano(ByRef Estr As ClEstructura, ByVal CXS As Double, ByVal CZS As Double) As Integer
        Try
            Dim i As Integer
            Dim XP As Double, ZP As Double
            Dim Dist As Double, DistMin As Double
            Dim RespNudo As Integer

            ' Turns screen coordinates into projected units by removing the view origin and
            ' dividing by the scale; EscalaX is used for both axes. Example: origin (100, 200),
            ' EscalaX 2 and screen point (110, 220) give XP 5, ZP 10.
            XP = (CXS - Estr.VA.XsOrigen) / Estr.VA.EscalaX
            ZP = (CZS - Estr.VA.YsOrigen) / Estr.VA.EscalaX

            For i = 1 To Count
                Dist = Math.Sqrt((XP - Me.Item(i).Xp) ^ 2 + (ZP - Me.Item(i).Zp) ^ 2)
                ' Node 1 is taken as the starting candidate without the Nudo_CumplePlanoVision
                ' test; later nodes replace it only if they are strictly closer and pass that
                ' test.
                If i = 1 Then
                    RespNudo = 1
                    DistMin = Dist
                End If
                If Dist < DistMin Then
                    If Estr.Nudo_CumplePlanoVision(i) Then
                        RespNudo = i
                        DistMin = Dist
                    End If
                End If
            Next i
            NudoMasCercano = RespNudo
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Deletes node Index and renumbers everything that refers to nodes. The structure is marked
    ''' changed even when Index is out of range and nothing is removed.
    ''' </summary>
    Public Sub Remove(ByRef Index As Integer, ByRef Estr As ClEstructura)
        Try
            Dim i As Integer, j As Integer, n As Integer

            Estr.HayCambios = True
            If Index <= 0 Or Index > Count Then Exit Sub

            'Nudos de barra
            Estr.ColBarras.BorrarNudo(Index, Estr)
            mCol.Remove(Index)


            'Cargas de nudo
            Estr.ColEstados.BorrarCargasNudo(Estr, Index)

            'Grupos
            Estr.ColGrupos.BorrarNumeroElem(1, Index)


            'Nudos elásticos
            For i = 0 To Estr.ColGruposNudosAtados.Count - 1
                With Estr.ColGruposNudosAtados.Item(i)
                    ' Walks backwards so that removing entry j does not skip the next one. Entries
                    ' pointing at the deleted node are dropped and higher numbers drop by one:
                    ' deleting node 4 turns a reference to 7 into 6.
                    For j = .ColNudosAtados.Count To 1 Step -1
                        n = .ColNudosAtados.Item(j).Numero
                        If n = Index Then
                            .ColNudosAtados.Remove(j)
                        ElseIf n > Index Then
                            .ColNudosAtados.Item(j).Numero = n - 1
                        End If
                    Next j
                End With
            Next i

        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Collection must exist before any other member is used, since they all go through mCol.
    ''' </summary>
    Public Sub New()
        mCol = New Collection
    End Sub

    ''' <summary>
    ''' After a yes/no confirmation, calls BorrarApoyo on every selected node; the nodes themselves
    ''' and the selection are kept.
    ''' </summary>
    Public Sub BorrarApoyosSel()
        Try
            If mvarHay_seleccion = False Then Exit Sub
            If MsgBox("¿Desea borrar los apoyos de los nudos seleccionados?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Dim i As Integer = 1
            Do Until i > Count
                If Me.Item(i).Selected Then
                    Me.Item(i).BorrarApoyo()
                End If
                i += 1
            Loop
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes every selected node and returns how many were removed. It
    ''' returns 0 when there is no selection or the user declines.
    ''' </summary>
    Public Function BorrarSeleccion(ByRef Estr As ClEstructura) As Integer
        Try
            Dim i As Integer, NBorr As Integer
            Estr.HayCambios = True
            If Hay_seleccion Then
                If MsgBox("¿Desea borrar los nudos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Cursor.Current = Cursors.WaitCursor
                    ' Deleting from the highest number down leaves the lower, still unvisited
                    ' numbers valid after each Remove renumbers the nodes above it.
                    For i = Count To 1 Step -1
                        If Me.Item(i).Selected Then
                            Call Remove(i, Estr)
                            NBorr = NBorr + 1
                        End If
                    Next i
                    Call AnularSeleccion()
                    Cursor.Current = Cursors.Default
                End If
            End If
            BorrarSeleccion = NBorr
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Copies the six per-degree-of-freedom D, F and sK values, the selection state, the
    ''' expressions and the projected Xp/Zp from N1 into N2; evaluated X, Y, Z are not copied.
    ''' Errors are rethrown to the caller.
    ''' </summary>
    Private Function CopiaNudo(ByRef N1 As CNudo, ByRef N2 As CNudo) As Boolean
        'Copia coordenadas físicas (no condena) y grados de libertad. Tambien si esta seleccionado o no
        Dim GL As Integer
        Try
            For GL = 1 To 6
                N2.D(GL) = N1.D(GL)
                N2.F(GL) = N1.F(GL)
                N2.sK(GL) = N1.sK(GL)
            Next GL
            N2.Selected = N1.Selected
            N2.ExprX = N1.ExprX
            N2.ExprY = N1.ExprY
            N2.ExprZ = N1.ExprZ
            N2.Xp = N1.Xp
            N2.Zp = N1.Zp
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the number of the node whose (X, Y, Z) is the smallest that is strictly greater than
    ''' the given point, comparing X first, then Y, then Z, or 0 if none is greater. Example: with
    ''' nodes (0,0,0), (0,1,0) and (1,0,0), the point (0,0,0) gives the node at (0,1,0). When two
    ''' candidates have identical coordinates, the lower-numbered one is kept.
    ''' </summary>
    Function DimeSigNudo(ByVal X As Double, ByVal Y As Double, ByVal Z As Double) As Integer
        Dim i As Integer, j As Integer
        Dim xNodo As Double, yNodo As Double, ZNodo As Double
        Dim cambia As Boolean, mayor As Boolean
        ' Start values for the best candidate so far; the first node greater than the point
        ' replaces them.
        xNodo = 999999
        yNodo = 999999
        ZNodo = 999999

        For i = 1 To Count
            With Me(i)
                'Primer paso: Comprobar si el nudo es mayor que el anterior
                If .X < X Then
                    mayor = False
                ElseIf .X = X Then
                    If .Y < Y Then
                        mayor = False
                    ElseIf .Y = Y Then
                        If .Z < Z Then
                            mayor = False
                        ElseIf .Z = Z Then
                            mayor = False
                        ElseIf .Z > Z Then
                            mayor = True
                        End If
                    ElseIf .Y > Y Then
                        mayor = True
                    End If
                ElseIf .X > X Then
                    mayor = True
                End If
                If mayor = True Then
                    If .X < xNodo Then
                        cambia = True
                    ElseIf .X = xNodo Then
                        If .Y < yNodo Then
                            cambia = True
                        ElseIf .Y = yNodo Then
                            If .Z < ZNodo Then
                                cambia = True
                            ElseIf .Z = ZNodo Then
                                cambia = False
                            ElseIf .Z > ZNodo Then
                                cambia = False
                            End If
                        ElseIf .Y > yNodo Then
                            cambia = False
                        End If
                    ElseIf .X > xNodo Then
                        cambia = False
                    End If
                Else
                    cambia = False
                End If
                If cambia = True Then
                    xNodo = .X
                    yNodo = .Y
                    ZNodo = .Z
                    DimeSigNudo = i
                End If
            End With

        Next i

    End Function

    ''' <summary>
    ''' Renumbers nodes in ascending (X, Y, Z) order: each pass finds the next node after the last
    ''' placed coordinates and swaps it into position 1, 2, 3 and so on. Swap carries all references
    ''' along with it.
    ''' </summary>
    Public Sub Renumerar(ByRef Estr As ClEstructura)
        Dim i As Integer, newnudo As Integer
        Dim X As Double, Y As Double, Z As Double
        Dim XS As Double, YS As Double

        Try
            'Contador
            Cursor.Current = Cursors.WaitCursor
            ' Very low start values so that the first search returns the lowest node.
            X = -9999999.0#
            Y = -9999999.0#
            Z = -9999999.0#
            Do
                i = DimeSigNudo(X, Y, Z)
                If i = 0 Then Exit Do
                With Item(i)
                    ' The chosen node's coordinates become the lower bound for the next
                    ' DimeSigNudo call.
                    Call .DimeCoordenadas(X, Y, Z, XS, YS)
                End With
                newnudo = newnudo + 1
                ' When the node is already in place, Swap gets equal numbers and does nothing.
                Call Swap(Estr, newnudo, i)
                If newnudo >= Count Then Exit Do
            Loop
            'Calcular alineaciones de barras
            Call Estr.Barras_CalcLongitud()
            Call Estr.ColBarras.CalcularAlineaciones(Estr)
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the FNudosBarras dialog modally with Accion 1 for this structure and the given
    ''' element, then recomputes bar alignments, since the dialog may have changed nodes.
    ''' </summary>
    Public Function MostrarPantalla(ByRef Estr As ClEstructura, Optional ByVal Elemento As Integer = 0) As Boolean
        Try
            Dim frmNudosBarras As New FNudosBarras
            frmNudosBarras.Accion = 1
            frmNudosBarras.Estr = Estr
            frmNudosBarras.Elemento = Elemento
            frmNudosBarras.ShowDialog()
            frmNudosBarras.Dispose()

            'Calcular alineaciones de barras
            Call Estr.ColBarras.CalcularAlineaciones(Estr)
            Return True
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Rebuilds the selection flag from the nodes' Selected values and returns True at the first
    ''' selected node; otherwise it returns False.
    ''' </summary>
    Function CheckSiHaySeleccion() As Boolean
        Dim i As Integer
        mvarHay_seleccion = False
        For i = 1 To Count
            If Me.Item(i).Selected Then
                mvarHay_seleccion = True
                CheckSiHaySeleccion = True
                Exit For
            End If
        Next i
    End Function

End Class
