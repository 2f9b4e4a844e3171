' Keeps the structure's bars in a 1-based Collection and edits them together with the owning
' ClEstructura. Adding, deleting, swapping and renumbering bars also keeps the loads in ColEstados
' and the groups in ColGrupos pointing at the right bar numbers. Selection is held both per bar
' (Selected) and in the Hay_seleccion flag, which window selection, Add, deletion and
' CheckSiHaySeleccion keep in step. CalcDiagrama drives the per-bar diagram calculation and can be
' stopped through Estr.cancelarCalculo. Many members catch exceptions and report them through
' MITEVEX.Util.MostrarError instead of rethrowing, so callers get Nothing, False or no effect.
Imports TallaVik

Public Class ColBarras : Implements System.Collections.IEnumerable
    ''' <summary>
    ''' Collection indexing is 1-based, so every loop here runs from 1 to Count, and a bar's number
    ''' elsewhere in the structure is its position in this collection.
    ''' </summary>
    Private mCol As New Collection 'Se necesita para el enumerador
    ''' <summary>
    ''' Set when at least one bar is selected. It is not recomputed on its own, so code that changes
    ''' Selected directly should call CheckSiHaySeleccion or AnularSeleccion to keep it true to the
    ''' bars.
    ''' </summary>
    Public Property Hay_seleccion As Boolean


#Region "PROPIEDADES"

    ''' <summary>
    ''' Returns Nothing after reporting the error when Index is outside 1..Count.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As CBarra
        Get
            Try
                Return mCol.Item(Index)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing after reporting the error when no bar was added under that key.
    ''' </summary>
    Default ReadOnly Property Item(ByVal Key As String) As CBarra
        Get
            Try
                Return mCol.Item(Key)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return mCol.Count
        End Get
    End Property

#End Region ' PROPIEDADES

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return mCol.GetEnumerator
    End Function
    ''' <summary>
    ''' Deletes bar number Index and the data that refers to it; bars after it shift down one
    ''' position, so their numbers drop by one.
    ''' </summary>
    Public Sub Remove(ByVal Index As Integer, ByRef Estr As ClEstructura)
        ' Set before the range checks, so even an out-of-range call flags the structure as
        ' changed.
        Estr.HayCambios = True
        If Index <= 0 Then Return 'Tengo este código en la pantalla de borrar nudos
        If Index > Count Then Return
        ' Loads and group references are cleared while the bar still sits at Index; removing it
        ' first would make Index point at the next bar.
        Estr.ColEstados.BorrarCargasBarra(Estr, Index)
        Estr.ColGrupos.BorrarNumeroElem(2, Index)
        mCol.Remove(Index)
    End Sub

    ''' <summary>
    ''' Creates a bar and appends it, returning False without adding when both ends are the same
    ''' node. It does not look for an existing bar between the same nodes (ExisteBarra does that).
    ''' It has no Try, so a duplicate sKey throws to the caller.
    ''' </summary>
    Public Function Add(ByVal NNeg As Integer, ByVal NPos As Integer, ByVal Seccion As Integer, ByVal Material As Integer,
                        ByVal Rotula As Integer, ByVal Incl As Double, ByVal AnchoTributario As Double, ByVal Nombre As String,
                         Optional ByVal Tipo As String = "", Optional ByVal Betay As Double = 0, Optional ByVal Betaz As Double = 0, Optional ByVal ExcNNeg As Double = 0, Optional ByVal ExcNPos As Double = 0, Optional ByVal K_I As Double = 0,
                        Optional ByRef sKey As String = ""
                        ) As Boolean
        Dim N1 As Integer
        Dim N2 As Integer
        Dim t As Integer
        ' A zero beta is taken as 1, so callers that omit Betay or Betaz get 1.
        If Betay = 0 Then Betay = 1
        If Betaz = 0 Then Betaz = 1
        N1 = NNeg : N2 = NPos
        If N2 = N1 Then Return False

        'intercambiamos los nudos
        If N2 < N1 Then
            t = N1
            N1 = N2
            N2 = t
        End If

        Dim Barra As New CBarra
        Barra.NNeg = N1
        Barra.NPos = N2
        Barra.Seccion = Seccion
        Barra.Mate = Material
        Barra.Rotula = Rotula
        Barra.Incl = Incl
        Barra.AnchoTributario = AnchoTributario
        Barra.Nombre = Nombre
        Barra.Tipo = Tipo
        Barra.Betay = Betay
        Barra.Betaz = Betaz
        Barra.ExcNNeg = ExcNNeg
        Barra.ExcNPos = ExcNPos
        Barra.K_I = K_I
        'Igualamos selected
        If Hay_seleccion Then Barra.Selected = True

        'añadir a la colección
        If Len(sKey) = 0 Then
            mCol.Add(Barra)
        Else
            mCol.Add(Barra, sKey)
        End If
        Return True

    End Function
    Public Sub New()
    End Sub
    Public Sub AnularSeleccion()
        Try
            For i As Integer = 1 To Count
                Me(i).Selected = False
            Next
            Hay_seleccion = False
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' With a selection, asks for confirmation and deletes all selected bars. Without one, asks for
    ''' a single bar number and deletes it, with Remove ignoring numbers outside 1..Count.
    ''' </summary>
    Public Sub BorrarSeleccion(ByRef Estr As ClEstructura)
        Try
            Estr.HayCambios = True
            If Hay_seleccion Then
                If MsgBox("¿Desea borrar las barras seleccionadas?", vbYesNo) = vbYes Then
                    Cursor.Current = Cursors.WaitCursor
                    Dim i As Integer = 1
                    ' i only advances when the bar is kept, because Remove shifts later bars down:
                    ' with bars 2 and 3 selected, bar 2 is removed, old bar 3 becomes bar 2 and is
                    ' tested again at the same i.
                    Do Until i > Count
                        If Me(i).Selected = True Then
                            Remove(i, Estr)
                        Else
                            i += 1
                        End If
                    Loop
                    ' Every selected bar is gone by now, so this just resets the flag and any
                    ' leftover Selected values.
                    AnularSeleccion()
                    Cursor.Current = Cursors.Default
                End If
            Else
                Dim s As String = InputBox("¿Qué barra desea borrar?")
                Dim i As Integer = s.A_Integer(False)
                Remove(i, Estr)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Adds to the selection each bar whose two end nodes both lie inside the rectangle spanned by
    ''' two corner points in the X-Z plane, borders included. Previously selected bars stay
    ''' selected. Returns True only if this call found at least one bar, and False after an error.
    ''' </summary>
    Public Function SeleccionarW(ByRef Estr As ClEstructura, ByVal x11 As Double, ByVal z11 As Double,
                                 ByVal x22 As Double, ByVal z22 As Double) As Boolean
        'Selecciona las barras encerradas totalmente
        Dim i As Integer
        Dim hayAlgunoDentro As Boolean
        ' Corners may come in any order; e.g. (5, 2) and (1, 8) give x from 1 to 5 and z from 2 to
        ' 8.
        Dim x1 As Double = Math.Min(x11, x22)
        Dim x2 As Double = Math.Max(x11, x22)
        Dim z1 As Double = Math.Min(z11, z22)
        Dim z2 As Double = Math.Max(z11, z22)
        Try
            For i = 1 To Count
                If Estr.ColNudos(Me(i).NNeg).Xp >= x1 And Estr.ColNudos(Me(i).NNeg).Xp <= x2 Then
                    If Estr.ColNudos(Me(i).NNeg).Zp >= z1 And Estr.ColNudos(Me(i).NNeg).Zp <= z2 Then
                        If Estr.ColNudos(Me(i).NPos).Xp >= x1 And Estr.ColNudos(Me(i).NPos).Xp <= x2 Then
                            If Estr.ColNudos(Me(i).NPos).Zp >= z1 And Estr.ColNudos(Me(i).NPos).Zp <= z2 Then
                                Me(i).Selected = True
                                Hay_seleccion = True
                                hayAlgunoDentro = True
                            End If
                        End If
                    End If
                End If
            Next
            Return hayAlgunoDentro
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' True if some bar joins N1 and N2 in either order, since each node is matched against both
    ''' ends; returns False when none does or after an error.
    ''' </summary>
    Public Function ExisteBarra(ByVal N1 As Integer, ByVal N2 As Integer) As Boolean
        'Si ya hay una barra con esos nudos
        Try
            For i As Integer = 1 To Count
                With Me(i)
                    If (.NNeg = N1 Or .NPos = N1) Then
                        If .NPos = N2 Or .NNeg = N2 Then
                            Return True
                        End If
                    End If
                End With
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Computes the diagram of each bar for the given Tipo and state Est, yielding to the UI
    ''' between bars so the run can be cancelled through Estr.cancelarCalculo.
    ''' </summary>
    Public Sub CalcDiagrama(ByRef Estr As ClEstructura, ByVal Tipo As Integer, ByVal Est As Integer)
        'Si tipo = 0 son esfuerzos globales
        'tipo = 1 esfuerzos x a la sección
        Try
            ' Reset before starting so a cancel from an earlier run does not stop this one.
            Estr.cancelarCalculo = False
            Dim i As Integer
            Dim LeyDeformada As Integer
            Dim NPI As Integer
            Cursor.Current = Cursors.WaitCursor
            'Calculamos las leyes a calcular
            NPI = Estr.NPI
            ' Fills the LEY_ flags of Estr that say which laws to compute; Fase - 300 is passed as
            ' it stands.
            Leyes_a_Calcular(Estr, Count, Tipo, Est, Fase - 300, NPI)
            ' Nothing to compute when none of these three laws is requested.
            If Estr.LEY_ZMAX = False And Estr.LEY_ZMIN = False And Estr.LEY_YMAX = False Then Exit Sub

            'Comprobar tipo de deformada a calcular.
            If Fase = 310 Then
                Select Case Tipo
                    Case 0, 4
                        LeyDeformada = 0
                    Case 1, 3
                        LeyDeformada = Estr.LeyDeformadaDireccion
                    ' Tipo 2 uses the direction only when combination Est has envelopes; without
                    ' them LeyDeformada stays 0, as for Tipo 0 and 4.
                    Case 2
                        If Estr.ColCombi(Est).TieneEnvolventes Then
                            LeyDeformada = Estr.LeyDeformadaDireccion
                        Else
                            LeyDeformada = 0
                        End If
                End Select
            End If

            ' calculamos
            For i = 1 To Count
                ' Lets pending UI events run, which is where cancelarCalculo can be set; the flag
                ' is checked before each bar.
                Application.DoEvents()
                If Estr.cancelarCalculo Then Exit Sub
                ' The bar's position i is passed as its number.
                Me(i).CalcDiagrama(Estr, i, NPI, LeyDeformada, Tipo, Est)
            Next

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Shows a message explaining how the deformation envelope is built. DirAMaximizar 1, 2 or 3
    ''' names the X, Y or Z axis, and any other value leaves the name blank. LeyDeformadaTipo
    ''' chooses whether the other coordinates are described as calculated. Always returns True.
    ''' </summary>
    Private Function DaMensajeTipoDeformada(ByVal DirAMaximizar As Integer, ByVal LeyDeformadaTipo As Boolean) As Boolean
        'Indica como va a ser la forma de la deformada en las hipótesis
        Dim DirMaximizar As String = ""
        Dim DirOthers As String = "", OtherCoords As String = ""
        Select Case DirAMaximizar
            Case 1
                DirMaximizar = " X "
            Case 2
                DirMaximizar = " Y "
            Case 3
                DirMaximizar = " Z "
        End Select

        Select Case LeyDeformadaTipo
            Case False
                OtherCoords = " SIN CALCULAR "
                DirOthers = "Other displacements WILL NOT be calculated."
            Case True
                OtherCoords = " CALCULANDO con los mismos estados "
                DirOthers = "Other displacements WILL be calculuted."
        End Select

        Dim s1 As String = "The deformation envelope is calculated as follows: In each calculation point will be calculated the max. and min. global " & DirMaximizar & " displacement." & DirOthers
        Dim s2 As String = "La deformada no es única en envolventes. Se calculará en cada punto con los estados que hace " & DirMaximizar & " global máxima y mínima" & OtherCoords & "sus otras coordenadas."

        MsgBox(s2)
        Return True
    End Function

    ''' <summary>
    ''' Removes every bar attached to Nudo, then renumbers the node ends of the remaining bars as if
    ''' Nudo had been taken out of the node list.
    ''' </summary>
    Public Function BorrarNudo(ByVal Nudo As Integer, ByRef Estr As ClEstructura) As Boolean
        'Borra las barras conectadas a un nudo y renumera los nudos de las demás
        For i As Integer = Count To 1 Step -1
            If (Me(i).NNeg = Nudo Or Me(i).NPos = Nudo) Then Remove(i, Estr)
        Next
        ' Node numbers above Nudo drop by one: deleting node 4 turns bar 5-9 into 4-8, while bar
        ' 2-4 was already removed by the loop above.
        For i As Integer = 1 To Count
            If Nudo < Me(i).NNeg Then Me(i).NNeg -= 1
            If Nudo < Me(i).NPos Then Me(i).NPos -= 1
        Next
        Estr.HayCambios = True
        Return True
    End Function
    ''' <summary>
    ''' Copies property by property onto an existing object, including the stored C1, S1, C2, S2 and
    ''' L values, so Destino stays the same object and only its data changes.
    ''' </summary>
    Private Function CopiaBarra(ByRef Origen As CBarra, ByRef Destino As CBarra) As Boolean
        'Pasa todas las propiedades de una barra a otra
        Destino.AnchoTributario = Origen.AnchoTributario
        Destino.Betay = Origen.Betay
        Destino.Betaz = Origen.Betaz
        Destino.C1 = Origen.C1
        Destino.C2 = Origen.C2
        Destino.ExcNNeg = Origen.ExcNNeg
        Destino.ExcNPos = Origen.ExcNPos
        Destino.Incl = Origen.Incl
        Destino.K_I = Origen.K_I
        Destino.L = Origen.L
        Destino.Mate = Origen.Mate
        Destino.NNeg = Origen.NNeg
        Destino.Nombre = Origen.Nombre
        Destino.NPos = Origen.NPos
        Destino.Rotula = Origen.Rotula
        Destino.S1 = Origen.S1
        Destino.S2 = Origen.S2
        Destino.Seccion = Origen.Seccion
        Destino.Selected = Origen.Selected
        Destino.Tipo = Origen.Tipo
        Return True
    End Function
    ''' <summary>
    ''' Exchanges bars Barra1 and Barra2 by swapping their data, then updates bar loads and groups
    ''' so they follow the bars. Returns False for equal or out-of-range numbers.
    ''' </summary>
    Public Function Swap(ByRef Estr As ClEstructura, ByVal Barra1 As Integer, ByVal Barra2 As Integer) As Boolean
        Dim i As Integer
        Dim j As Integer
        'Miramos que sean barras existentes
        If Barra1 = Barra2 Then Return False
        If Barra1 <= 0 Or Barra1 > Count Then Return False
        If Barra2 <= 0 Or Barra2 > Count Then Return False

        ' Temp holds bar 2's data because bar 2 is overwritten next.
        Dim Temp As New CBarra

        'Hacemos una copia de la barra2
        CopiaBarra(Me(Barra2), Temp)

        'Traladamos la barra1 a la 2
        CopiaBarra(Me(Barra1), Me(Barra2))

        'Traladamos la temp a la barra 1
        CopiaBarra(Temp, Me(Barra1))

        'Cambiamos el número de barra en las cargas
        'La cargas en los nudos y las cargas térmicas no las tocamos
        For i = 1 To Estr.ColEstados.Count
            For j = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                With Estr.ColEstados(i).ColCargasBarra(j)
                    ' Select Case runs only the first matching branch, so a load just moved to
                    ' Barra2 is not moved back in the same pass.
                    Select Case .Barra
                        Case Barra1
                            .Barra = Barra2
                        Case Barra2
                            .Barra = Barra1
                    End Select
                End With
            Next
        Next

        'Modificamos los grupos
        Estr.ColGrupos.IntercambiarElementos(2, Barra1, Barra2)

        Return True

    End Function
    ''' <summary>
    ''' Opens FNudosBarras modally with action 2 and Elemento. Afterwards it recomputes bar lengths
    ''' and directions, since they may have been edited there.
    ''' </summary>
    Public Function MostrarPantalla(ByRef Estr As ClEstructura, Optional ByVal Elemento As Integer = 0) As Boolean
        Try
            Using Frm As New FNudosBarras
                Frm.Estr = Estr
                Frm.Accion = 2
                Frm.Elemento = Elemento
                Frm.ShowDialog()
            End Using
            Estr.ColBarras.CalcularAlineaciones(Estr)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Recomputes Hay_seleccion from the bars' Selected values, stopping at the first selected bar;
    ''' returns False when none is selected or after an error.
    ''' </summary>
    Public Function CheckSiHaySeleccion() As Boolean
        ' Miramos si hay alguna seleccionada
        Try
            Hay_seleccion = False
            For i As Integer = 1 To Count
                If Me(i).Selected Then
                    Hay_seleccion = True
                    Return True
                End If
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' True when both bars have the same C1, S1, C2 and S2 within 0.00001 each. Bars are read from
    ''' Estr.ColBarras, and Barra1 and Barra2 are left unchanged despite ByRef. An invalid number
    ''' yields Nothing from Item, so reading .C1 fails and the handler returns False.
    ''' </summary>
    Public Function EstanAlineadas(Estr As ClEstructura, ByRef Barra1 As Integer, ByRef Barra2 As Integer) As Boolean
        ' Miramos si esta barra está alineada con otra
        Try
            Dim C1b1 As Double, S1b1 As Double, C2b1 As Double, S2b1 As Double
            Dim C1b2 As Double, S1b2 As Double, C2b2 As Double, S2b2 As Double
            With Estr.ColBarras(Barra1)
                C1b1 = .C1
                S1b1 = .S1
                C2b1 = .C2
                S2b1 = .S2
            End With
            With Estr.ColBarras(Barra2)
                C1b2 = .C1
                S1b2 = .S1
                C2b2 = .C2
                S2b2 = .S2
            End With

            If Math.Abs(C1b1 - C1b2) < 0.00001 Then
                If Math.Abs(S1b1 - S1b2) < 0.00001 Then
                    If Math.Abs(C2b1 - C2b2) < 0.00001 Then
                        If Math.Abs(S2b1 - S2b2) < 0.00001 Then
                            Return True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' For each bar, recomputes its length through Estr.Barra_CalcLongitud and warns when it is
    ''' zero, then calls Estr.Barra_Direccion with zero arguments. Returns True, or False after an
    ''' error.
    ''' </summary>
    Public Function CalcularAlineaciones(ByRef Estr As ClEstructura) As Boolean
        Try
            For Barra1 As Integer = 1 To Count

                '23-07-2023 aprovechamos y comprobamos la longitud y el coseno y seno
                If Estr.Barra_CalcLongitud(Barra1) = 0 Then MsgBox("La longitud de la barra " & Barra1 & " es cero")
                Estr.Barra_Direccion(Barra1, 0, 0, 0, 0, 0)


            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function



End Class
