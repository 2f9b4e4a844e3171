' Supplies a footing's plan drawing, its pillars and load hypotheses, and its starting settings,
' plus the shared project data, type combo and printing for the whole set of footings. Pillars are
' kept in ColPilaresZapata at 1-based positions. Each HipotesisZapata holds per-pillar arrays
' sized for a pillar count, with indices 1 to that count usable, and its name and type are edited
' through the FZapataHipotesis dialog. DibujarPlanta draws the plan outline first, then the two
' wall lines when there is a wall, then each pillar as a rectangle around its (U, V) centre.
' Zapatas.Imprimir walks either its footings or its footing types, applies an optional position
' filter, and has each chosen footing print itself into one shared print object before the
' document is started.
Option Strict Off
Option Explicit On
Imports BelreMex
Imports JaldaFen
Imports SL.Dibujo


Partial Public Class EHE08

    Partial Public Class Zapata



        ''' <summary>
        ''' Draws in layers on the given Graphics: the plan outline, then the wall lines, then the
        ''' pillar rectangles, so later layers sit over the outline. Model coordinates reach the
        ''' surface only through Vista.Xsc and Vista.Ysc, so every layer must use the same view for
        ''' the pillars to line up with the outline. Any exception raised while drawing is caught
        ''' here and not reported.
        ''' </summary>
        Public Function DibujarPlanta(ByVal Superficie As Graphics, ByRef Vista As __Vista, Optional ByVal NoBorrarLoAnterior As Boolean = False) As Boolean
            Try
                Dim Escala As Boolean
                ' Escala is True only when a view is supplied. It goes to the outline drawing
                ' together with the view and NoBorrarLoAnterior, which this method does not use
                ' for anything else.
                If Not Vista Is Nothing Then Escala = True

                'Planta de la zapata
                Me.GeometriaPlanta.Dibuja(Superficie, True, True, 0, True, Vista, Escala, NoBorrarLoAnterior, 0)

                ' A pen width of 0 gives the thinnest line GDI+ draws, whatever the view scale.
                ' Using disposes the pen once the walls and pillars are drawn.
                Using Lapiz As New Pen(Color.Black, 0)

                'Dibuja muretes
                Dim Xinf_sc As Double
                Dim Yinf_sc As Double
                Dim Ysup_sc As Double
                ' Each wall face becomes a vertical segment. The lower point's X is used for both
                ' ends, and only the Y values of the lower and upper points are taken, so the
                ' segment runs at the lower point's X.
                If Me._HayMuro Then
                    Xinf_sc = Vista.Xsc(Me._Muro1i.X)
                    Yinf_sc = Vista.Ysc(Me._Muro1i.Y)
                    Ysup_sc = Vista.Ysc(Me._Muro1s.Y)
                    DibujaLinea(Superficie, Lapiz, Xinf_sc, (Yinf_sc), Xinf_sc, (Ysup_sc))
                    Xinf_sc = Vista.Xsc(Me._Muro2i.X)
                    Yinf_sc = Vista.Ysc(Me._Muro2i.Y)
                    Ysup_sc = Vista.Ysc(Me._Muro2s.Y)
                    DibujaLinea(Superficie, Lapiz, Xinf_sc, (Yinf_sc), Xinf_sc, (Ysup_sc))
                End If

                'Dibuja pilares
                '******NO USO LOS MÉTODOS DE LA CLASE PILAR, PORQUE ES UNA COPIA DE UNA PARTE DE LA SECCION
                For N As Integer = 1 To _
                Me.PilaresZapata.Count
                    ' Each pillar is an axis-aligned rectangle centred on (U, V), LargoU long
                    ' along U and AnchoV wide along V. Example: U = 1, V = 2, LargoU = 0.4, AnchoV
                    ' = 0.3 gives corners (0.8, 1.85), (1.2, 1.85), (1.2, 2.15), (0.8, 2.15) in
                    ' model units before scaling.
                    With Me.PilaresZapata(N)
                        Dim LargoMedio As Double = (.LargoU / 2)
                        Dim AnchoMedio As Double = (.AnchoV / 2)
                        ' The four corners go round the rectangle in order, so DrawPolygon closes
                        ' it from the last corner back to the first without crossing edges.
                        Dim Vertices(3) As PointF
                        Vertices(0) = New PointF( _
                        Vista.Xsc(.U - LargoMedio), Vista.Ysc(.V - AnchoMedio))
                        Vertices(1) = New PointF( _
                        Vista.Xsc(.U + LargoMedio), Vista.Ysc(.V - AnchoMedio))
                        Vertices(2) = New PointF( _
                        Vista.Xsc(.U + LargoMedio), Vista.Ysc(.V + AnchoMedio))
                        Vertices(3) = New PointF( _
                        Vista.Xsc(.U - LargoMedio), Vista.Ysc(.V + AnchoMedio))
                        Superficie.DrawPolygon(Lapiz, Vertices)
                    End With
                Next
                End Using

            Catch ex As Exception
            End Try
        End Function

        ''' <summary>
        ''' Typed wrapper over a VB Collection of PilarZapata with 1-based positions. After a
        ''' Remove, every later pillar moves down one place, so any data kept elsewhere by pillar
        ''' position has to be shifted to match. Errors in Add, Item and Remove are reported through
        ''' MITEVEX.Util.MostrarError instead of being thrown, and Add and Item then give Nothing.
        ''' </summary>
        Public Class ColPilaresZapata
            Implements IEnumerable
            ''' <summary>
            ''' Created in Sub New. Every member reads or writes it.
            ''' </summary>
            Private mCol As Collection

            ''' <summary>
            ''' Builds the pillar from the arguments and stores it, with a key only when sKey is not
            ''' empty. A VB Collection rejects a key that is already present, so a duplicate key
            ''' ends in the Catch: the error is shown, nothing is stored and Nothing is returned.
            ''' Callers should check the result before using it.
            ''' </summary>
            Public Function Add(ByVal Nombre As String, ByVal U As Double, ByVal V As Double, ByVal LargoU As Double, ByVal AnchoV As Double, ByVal Nudo As Integer, Optional ByRef sKey As String = "") As PilarZapata
                'create a new object
                Dim objNewMember As PilarZapata
                Try
                    objNewMember = New PilarZapata


                    'set the properties passed into the method
                    With objNewMember
                        .Nombre = Nombre
                        .U = U
                        .V = V
                        .LargoU = LargoU
                        .AnchoV = AnchoV
                        .Nudo = Nudo
                    End With

                    ' Len gives 0 for both an empty string and Nothing, so either one stores the
                    ' pillar without a key, and it can then be reached only by position.
                    If Len(sKey) = 0 Then
                        mCol.Add(objNewMember)
                    Else
                        mCol.Add(objNewMember, sKey)
                    End If

                    'return the object created
                    Add = objNewMember
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                    Add = Nothing
                End Try

            End Function


            ''' <summary>
            ''' Position lookup, valid from 1 to Count. A position of 0 or above Count raises inside
            ''' the Collection and comes back as Nothing after the error is shown.
            ''' </summary>
            Default Public ReadOnly Property Item(ByVal Index As Integer) As PilarZapata
                Get
                    Try
                        Item = mCol(Index)
                    Catch ex As Exception
                        MITEVEX.Util.MostrarError(ex, "")
                        Item = Nothing
                    End Try
                End Get
            End Property

            ''' <summary>
            ''' Key lookup on the keys given to Add. An unknown key is shown as an error and gives
            ''' Nothing.
            ''' </summary>
            Default Public ReadOnly Property Item(ByVal Key As String) As PilarZapata
                Get
                    Try
                        Item = mCol(Key)
                    Catch ex As Exception
                        MITEVEX.Util.MostrarError(ex, "")
                        Item = Nothing
                    End Try
                End Get
            End Property


            Public ReadOnly Property Count() As Integer
                Get
                    Count = mCol.Count
                End Get
            End Property

            ''' <summary>
            ''' Posiciones 1 a Count de los pilares, para recorrerlos con Item(posición).
            ''' </summary>
            Public ReadOnly Property Keys() As List(Of Integer)
                Get
                    ' A new list is built on each read, so a list taken earlier does not follow
                    ' later Add or Remove calls. It holds no string keys passed to Add. With three
                    ' pillars it is {1, 2, 3}.
                    Dim L As New List(Of Integer)
                    For i As Integer = 1 To mCol.Count
                        L.Add(i)
                    Next
                    Return L
                End Get
            End Property


            ''' <summary>
            ''' Hands out the Collection's own enumerator, so For Each yields PilarZapata objects in
            ''' position order.
            ''' </summary>
            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                GetEnumerator = mCol.GetEnumerator
            End Function

            ''' <summary>
            ''' Removing shifts every later pillar down one position. An out-of-range position is
            ''' shown as an error and leaves the collection unchanged.
            ''' </summary>
            Public Sub Remove(ByRef Index As Integer)
                Try
                    mCol.Remove(Index)
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Sub

            ''' <summary>
            ''' An unknown key is shown as an error and nothing is removed.
            ''' </summary>
            Public Sub Remove(ByRef Key As String)
                Try
                    mCol.Remove(Key)
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Sub


            ''' <summary>
            ''' Removes from the last position down to 1, so each Remove(i) takes the current last
            ''' item and no position shifts under the loop. Counting upward would reach positions
            ''' that no longer exist once items move down. With no pillars the loop does not run.
            ''' </summary>
            Public Sub Clear()
                Try
                    For i As Integer = Me.Count To 1 Step -1
                        Me.Remove(i)
                    Next
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Sub


            Sub New()
                mCol = New Collection
            End Sub

        End Class

        ''' <summary>
        ''' Plain data for one pillar: name, centre (U, V), plan sizes LargoU and AnchoV, and Nudo.
        ''' DibujarPlanta reads U, V, LargoU and AnchoV in the units the view converts. A size of
        ''' zero draws the rectangle as a line or a point.
        ''' </summary>
        Public Class PilarZapata
            'local variable(s) to hold property value(s)
            Private _Nombre As String
            Private _U As Double
            Private _V As Double
            Private _LargoU As Double
            Private _AnchoV As Double
            Private _Nudo As Integer

            Public Property Nudo() As Integer
                Get
                    Nudo = _Nudo
                End Get
                Set(ByVal value As Integer)
                    _Nudo = value
                End Set
            End Property

            Public Property Nombre() As String
                Get
                    Nombre = _Nombre
                End Get
                Set(ByVal value As String)
                    _Nombre = value
                End Set
            End Property

            Public Property U() As Double
                Get
                    U = _U
                End Get
                Set(ByVal value As Double)
                    _U = value
                End Set
            End Property

            Public Property V() As Double
                Get
                    V = _V
                End Get
                Set(ByVal value As Double)
                    _V = value
                End Set
            End Property

            Public Property LargoU() As Double
                Get
                    LargoU = _LargoU
                End Get
                Set(ByVal value As Double)
                    _LargoU = value
                End Set
            End Property

            Public Property AnchoV() As Double
                Get
                    AnchoV = _AnchoV
                End Get
                Set(ByVal value As Double)
                    _AnchoV = value
                End Set
            End Property


        End Class

        ''' <summary>
        ''' One load case for the footing: a name and situation type, single wall values, left and
        ''' right surcharge values, and five per-pillar arrays. Only RedimensionarArray resizes the
        ''' arrays, and it resizes all five together, so they always share the same upper bound.
        ''' </summary>
        Public Class HipotesisZapata
            'No utilizo la clase hipótesis de dist tensiones porque
            'no me vale, no puedo meter el terreno, ya que el módulo de introducir hipótsis de terrenos de SL no posibilita
            'que el valor de tensión dependa del pto que se calcule, por los valores de SC y SCL
            'En la clase hipótesis para ddst tensiones los parámetros de Terreno1 y Terreno2 y SC son numéricos (flotantes)


            Private _Nombre As String
            Private _Tipo As BelreMex.EHE08.TiposSituacion
            Private _Muro_N As Double
            Private _Muro_QU As Double
            Private _Muro_QV As Double
            Private _Muro_MU As Double
            Private _Muro_MV As Double

            Private _SC_TierrasSolera As Double
            Private _SC_Izda As Double
            Private _SC_Dcha As Double
            Private _SCL_Izda As Double
            Private _SCL_Dcha As Double

            ''' <summary>
            ''' ReDim to NumeroPilares gives indices 0 to NumeroPilares, so a 1-based pillar
            ''' position up to that count is in range.
            ''' </summary>
            Private _Pilar_N() As Double
            Private _Pilar_QU() As Double
            Private _Pilar_QV() As Double
            Private _Pilar_MU() As Double
            Private _Pilar_MV() As Double

            ''' <summary>
            ''' Default property, so hip(2) reads or sets Pilar_N for position 2. An index above the
            ''' last ReDim bound throws IndexOutOfRangeException, and none of these indexed
            ''' properties catches it.
            ''' </summary>
            Default Public Property Pilar_N(ByVal Pilar As Integer) As Double
                Get
                    Return _Pilar_N(Pilar)
                End Get
                Set(ByVal value As Double)
                    _Pilar_N(Pilar) = value
                End Set
            End Property

            Public Property Pilar_QU(ByVal Pilar As Integer) As Double
                Get
                    Return _Pilar_QU(Pilar)
                End Get
                Set(ByVal value As Double)
                    _Pilar_QU(Pilar) = value
                End Set
            End Property

            Public Property Pilar_QV(ByVal Pilar As Integer) As Double
                Get
                    Return _Pilar_QV(Pilar)
                End Get
                Set(ByVal value As Double)
                    _Pilar_QV(Pilar) = value
                End Set
            End Property
            Public Property Pilar_MU(ByVal Pilar As Integer) As Double
                Get
                    Return _Pilar_MU(Pilar)
                End Get
                Set(ByVal value As Double)
                    _Pilar_MU(Pilar) = value
                End Set
            End Property

            Public Property Pilar_MV(ByVal Pilar As Integer) As Double
                Get
                    Return _Pilar_MV(Pilar)
                End Get
                Set(ByVal value As Double)
                    _Pilar_MV(Pilar) = value
                End Set
            End Property



            Public Property SC_TierrasSolera() As Double
                Get
                    Return _SC_TierrasSolera
                End Get
                Set(ByVal value As Double)
                    _SC_TierrasSolera = value
                End Set
            End Property

            Public Property SC_Izda() As Double
                Get
                    Return _SC_Izda
                End Get
                Set(ByVal value As Double)
                    _SC_Izda = value
                End Set
            End Property

            Public Property SC_Dcha() As Double
                Get
                    Return _SC_Dcha
                End Get
                Set(ByVal value As Double)
                    _SC_Dcha = value
                End Set
            End Property

            Public Property SCL_Izda() As Double
                Get
                    Return _SCL_Izda
                End Get
                Set(ByVal value As Double)
                    _SCL_Izda = value
                End Set
            End Property

            Public Property SCL_Dcha() As Double
                Get
                    Return _SCL_Dcha
                End Get
                Set(ByVal value As Double)
                    _SCL_Dcha = value
                End Set
            End Property


            Public Property Muro_N() As Double
                Get
                    Return _Muro_N
                End Get
                Set(ByVal value As Double)
                    _Muro_N = value
                End Set
            End Property

            Public Property Muro_QU() As Double
                Get
                    Return _Muro_QU
                End Get
                Set(ByVal value As Double)
                    _Muro_QU = value
                End Set
            End Property

            Public Property Muro_QV() As Double
                Get
                    Return _Muro_QV
                End Get
                Set(ByVal value As Double)
                    _Muro_QV = value
                End Set
            End Property

            Public Property Muro_MU() As Double
                Get
                    Return _Muro_MU
                End Get
                Set(ByVal value As Double)
                    _Muro_MU = value
                End Set
            End Property

            Public Property Muro_MV() As Double
                Get
                    Return _Muro_MV
                End Get
                Set(ByVal value As Double)
                    _Muro_MV = value
                End Set
            End Property
            

#Region "Propiedades"
            Public Property Nombre() As String
                Get
                    Return _Nombre
                End Get
                Set(ByVal Value As String)
                    _Nombre = Value
                End Set
            End Property
            Public Property Tipo() As BelreMex.EHE08.TiposSituacion
                Get
                    Return _Tipo
                End Get
                Set(ByVal Value As BelreMex.EHE08.TiposSituacion)
                    _Tipo = Value
                End Set
            End Property
#End Region

            ''' <summary>
            ''' Preloads the dialog with the current name and type and copies them back only when
            ''' the user accepts. Only name and type pass through the dialog; wall, surcharge and
            ''' per-pillar values are untouched. Cancelling returns False and leaves the hypothesis
            ''' unchanged, and an error is shown and also gives False.
            ''' </summary>
            Public Function PantallaEditar() As Boolean
                Try
                    Using dlgFormHip As New FZapataHipotesis
                    dlgFormHip.z_Nombre = Me._Nombre
                    dlgFormHip.z_Tipo = Me._Tipo
                    If dlgFormHip.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Me._Nombre = dlgFormHip.z_Nombre
                        Me._Tipo = dlgFormHip.z_Tipo
                        Return True
                    Else
                        Exit Function
                    End If
                    End Using
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Function


            ''' <summary>
            ''' Resizes all five per-pillar arrays to indices 0 to NumeroPilares. With Preserve,
            ''' values at indices that remain are kept and new slots start at 0; without it, every
            ''' value is reset to 0. Example: arrays sized for 3 pillars and then called with 2 and
            ''' Preserve keep indices 0 to 2 and drop index 3. Returns True on success, and False
            ''' after an error is shown.
            ''' </summary>
            Public Function RedimensionarArray(ByVal NumeroPilares As Integer, Optional ByVal Preserve As Boolean = False) As Boolean
                Try
                    If Preserve Then
                        ReDim Preserve Me._Pilar_N(NumeroPilares)
                        ReDim Preserve Me._Pilar_QU(NumeroPilares)
                        ReDim Preserve Me._Pilar_QV(NumeroPilares)
                        ReDim Preserve Me._Pilar_MU(NumeroPilares)
                        ReDim Preserve Me._Pilar_MV(NumeroPilares)
                    Else
                        ReDim Me._Pilar_N(NumeroPilares)
                        ReDim Me._Pilar_QU(NumeroPilares)
                        ReDim Me._Pilar_QV(NumeroPilares)
                        ReDim Me._Pilar_MU(NumeroPilares)
                        ReDim Me._Pilar_MV(NumeroPilares)
                    End If

                    Return True
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                Finally

                End Try
            End Function


            ''' <summary>
            ''' Sizes the arrays at once, so the indexed properties work right after construction.
            ''' Nombre and Tipo stay unset until assigned, as ColHipotesisZapata.Add does.
            ''' </summary>
            Sub New(ByVal NumeroPilares As Integer)
                RedimensionarArray(NumeroPilares, False)
            End Sub

        End Class


        ''' <summary>
        ''' Same 1-based Collection wrapper as ColPilaresZapata, holding HipotesisZapata objects.
        ''' Each new hypothesis gets per-pillar arrays sized for the pillar count passed in, so that
        ''' count should be the footing's current number of pillars for the arrays to cover every
        ''' pillar.
        ''' </summary>
        Public Class ColHipotesisZapata
            Implements IEnumerable
            Private mCol As Collection

            ''' <summary>
            ''' Opens an empty dialog. Only when it is accepted, it adds a hypothesis with the
            ''' entered name and type, arrays for NumeroPilares pillars, and no key. Cancelling
            ''' returns False and adds nothing; an error is shown and gives False.
            ''' </summary>
            Public Function PantallaNueva(ByVal NumeroPilares As Integer) As Boolean
                Try
                    Using dlgFormHip As New FZapataHipotesis
                    If dlgFormHip.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Add(dlgFormHip.z_Nombre, dlgFormHip.z_Tipo, NumeroPilares)
                        Return True
                    Else
                        Exit Function
                    End If
                    End Using
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Function

            ' sKey is optional
            Public Function Add(ByVal Nombre As String, ByVal Tipo As BelreMex.EHE08.TiposSituacion, ByVal NumeroPilares As Integer, Optional ByRef sKey As String = "") As HipotesisZapata
                'create a new object
                Dim objNewMember As HipotesisZapata
                Try
                    ' Constructing with NumeroPilares sizes the per-pillar arrays before the name
                    ' and type are set. As with pillars, a duplicate sKey is rejected by the
                    ' Collection, shown as an error, and returned as Nothing.
                    objNewMember = New HipotesisZapata(NumeroPilares)

                    'set the properties passed into the method
                    With objNewMember
                        .Nombre = Nombre
                        .Tipo = Tipo
                    End With

                    ' An empty or Nothing sKey stores the hypothesis by position only.
                    If Len(sKey) = 0 Then
                        mCol.Add(objNewMember)
                    Else
                        mCol.Add(objNewMember, sKey)
                    End If

                    'return the object created
                    Add = objNewMember
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                    Add = Nothing
                End Try

            End Function


            ''' <summary>
            ''' Position lookup from 1 to Count. Out of range shows the error and gives Nothing.
            ''' </summary>
            Default Public ReadOnly Property Item(ByVal Index As Integer) As HipotesisZapata
                Get
                    Try
                        Item = mCol(Index)
                    Catch ex As Exception
                        MITEVEX.Util.MostrarError(ex, "")
                        Item = Nothing
                    End Try
                End Get
            End Property

            ''' <summary>
            ''' Key lookup. An unknown key shows the error and gives Nothing.
            ''' </summary>
            Default Public ReadOnly Property Item(ByVal Key As String) As HipotesisZapata
                Get
                    Try
                        Item = mCol(Key)
                    Catch ex As Exception
                        MITEVEX.Util.MostrarError(ex, "")
                        Item = Nothing
                    End Try
                End Get
            End Property


            Public ReadOnly Property Count() As Integer
                Get
                    Count = mCol.Count
                End Get
            End Property



            ''' <summary>
            ''' For Each yields HipotesisZapata objects in position order.
            ''' </summary>
            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                GetEnumerator = mCol.GetEnumerator
            End Function

            ''' <summary>
            ''' Later hypotheses move down one position after a removal. An out-of-range position is
            ''' shown as an error.
            ''' </summary>
            Public Sub Remove(ByRef Index As Integer)
                Try
                    mCol.Remove(Index)
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Sub

            Public Sub Remove(ByRef Key As String)
                Try
                    mCol.Remove(Key)
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Sub


            ''' <summary>
            ''' Works from the last position down, for the same reason as ColPilaresZapata.Clear.
            ''' </summary>
            Public Sub Clear()
                Try
                    For i As Integer = Me.Count To 1 Step -1
                        Me.Remove(i)
                    Next
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Sub


            Sub New()
                mCol = New Collection
            End Sub


        End Class


        ''' <summary>
        ''' Fills each setting a new footing needs before any dialog edits it. If a step fails, the
        ''' error is shown and the fields after it keep their type defaults (0, False or Nothing).
        ''' </summary>
        Sub New()
            Try
                ' The plan geometry starts with one 1 x 1 rectangular contour, so DibujarPlanta has an
                ' outline object from the first call.
                _GeometriaPlanta = New ClSeccion
                _GeometriaPlanta.ColContornos.Add("-", False,
                                                  ClContorno.TiposContorno.Rectangular,
                                                  1,
                                                  1,
                                                  0, 0, 0, 0, Nothing, _GeometriaPlanta.UdLon, Nothing, "")
                ' The material works in kN and m under EHE08. Strength is set in N/mm² and cover
                ' in mm, as the property names state, so those values keep their own units.
                _EHE_Mat = New CMaterial(CMaterial.TipoMaterial.HormigonArmado, "kN", "m",
                                         CMaterial.Normativas.EHE08)
                _EHE_Mat.Hormigon.fck_Nmm2 = 25
                _EHE_Mat.Hormigon.AmbClaseGeneral = BelreMex.EHE08.Hormigon.TiposAmbiente.IIa
                _EHE_Mat.Hormigon.FijarRecubrimientoManualmente = True
                _EHE_Mat.Hormigon.RecMinimo_mm = 50
                _EHE_Mat.Hormigon.RecMargen_mm = 10

                ' These friction, Kah, depth and bar diameter values are only starting values that
                ' the footing's properties can change later.
                _CoeficienteRozamiento = 0.6
                _Kah = 0.333
                _TipoConexion = TipoDeConexion.InSitu
                _Canto = 0.6
                _ComprobarVuelco = True
                _ComprobarDeslizamiento = True
                _DiametroSup_mm = 16
                _DiametroInf_mm = 16
                ' An empty type groups with untyped footings under the blank entry in
                ' Zapatas.RellenaComboTiposZapata, which treats Nothing the same way.
                _TipoZapata = ""
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            Finally

            End Try
        End Sub


        Public Enum PosicionCargas

            Derecha

            Izquierda

            Todo
        End Enum

        ''' <summary>
        ''' Only the first two members have explicit values, so Vainas and CalizExterior continue as
        ''' 2 and 3. Inserting a member before them would change their numbers and the meaning of
        ''' any stored integers.
        ''' </summary>
        Public Enum TipoDeConexion
            InSitu = 0
            CalizInterior = 1
            Vainas
            CalizExterior
        End Enum


    End Class

    Partial Public Class Zapatas
        Private _EHE_Mat As CMaterial
        ''' <summary>
        ''' Two separate collections of the same type: Zapatas holds the footings and TiposZapatas
        ''' holds footing types. Imprimir prints one or the other, and RellenaComboTiposZapata reads
        ''' only Zapatas.
        ''' </summary>
        Private _Zapatas As ColZapatas
        Private _TiposZapatas As ColZapatas
        Private _CoefRozamiento As Double
        ''' <summary>
        ''' Units are part of the field names: soil density in kN/m³, allowable stress in kg/cm²,
        ''' and minimum sizes and thicknesses in m.
        ''' </summary>
        Private _DensidadTerreno_kN_m3 As Double
        Private _Kah As Double
        Private _TensionAdm_kg_cm2 As Double
        Private _ArmadoPasos As String
        Private _AnchoMin_m As Double
        Private _LargoMin_m As Double
        Private _CantoMin_m As Double
        Private _LargoCanto As Double
        Private _CoefVuelcoMay As Double
        Private _CoefVuelcoMin As Double
        Private _CoefDeslizaMay As Double
        Private _CoefDeslizaMin As Double
        Private _CoefArmadoMay As Double
        Private _CoefVuelcoMayS As Double
        Private _CoefVuelcoMinS As Double
        Private _CoefDeslizaMayS As Double
        Private _CoefDeslizaMinS As Double
        Private _CoefArmadoMayS As Double
        Private _EspesorTierras_m As Double
        Private _EspesorSolera_m As Double
        ''' <summary>
        ''' Imprimir puts ProyectoCodigo and ProyectoNombre in the page title; the printed date
        ''' comes from the clock, not from ProyectoFecha.
        ''' </summary>
        Private _ProyectoCodigo As String
        Private _ProyectoNombre As String
        Private _ProyectoSituacion As String
        Private _ProyectoFecha As String
        Private _ProyectoAutor As String

        Public Property ProyectoCodigo() As String
            Get
                Return Me._ProyectoCodigo
            End Get
            Set(ByVal Value As String)
                Me._ProyectoCodigo = Value
            End Set
        End Property
        Public Property ProyectoNombre() As String
            Get
                Return Me._ProyectoNombre
            End Get
            Set(ByVal Value As String)
                Me._ProyectoNombre = Value
            End Set
        End Property

        Public Property ProyectoSituacion() As String
            Get
                Return Me._ProyectoSituacion
            End Get
            Set(ByVal Value As String)
                Me._ProyectoSituacion = Value
            End Set
        End Property

        Public Property ProyectoFecha() As String
            Get
                Return Me._ProyectoFecha
            End Get
            Set(ByVal Value As String)
                Me._ProyectoFecha = Value
            End Set
        End Property
        Public Property ProyectoAutor() As String
            Get
                Return Me._ProyectoAutor
            End Get
            Set(ByVal Value As String)
                Me._ProyectoAutor = Value
            End Set
        End Property

        Public Property ArmadoPasos() As String
            Get
                Return Me._ArmadoPasos
            End Get
            Set(ByVal Value As String)
                Me._ArmadoPasos = Value
            End Set
        End Property

        Public Property LargoCanto() As Double
            Get
                Return Me._LargoCanto
            End Get
            Set(ByVal Value As Double)
                Me._LargoCanto = Value
            End Set
        End Property

        Public Property EspesorTierras_m() As Double
            Get
                Return Me._EspesorTierras_m
            End Get
            Set(ByVal Value As Double)
                Me._EspesorTierras_m = Value
            End Set
        End Property
        Public Property EspesorSolera_m() As Double
            Get
                Return Me._EspesorSolera_m
            End Get
            Set(ByVal Value As Double)
                Me._EspesorSolera_m = Value
            End Set
        End Property
        Public Property AnchoMin_m() As Double
            Get
                Return Me._AnchoMin_m
            End Get
            Set(ByVal Value As Double)
                Me._AnchoMin_m = Value
            End Set
        End Property
        Public Property LargoMin_m() As Double
            Get
                Return Me._LargoMin_m
            End Get
            Set(ByVal Value As Double)
                Me._LargoMin_m = Value
            End Set
        End Property
        Public Property CantoMin_m() As Double
            Get
                Return Me._CantoMin_m
            End Get
            Set(ByVal Value As Double)
                Me._CantoMin_m = Value
            End Set
        End Property
        Public Property CoefVuelcoMay() As Double
            Get
                Return Me._CoefVuelcoMay
            End Get
            Set(ByVal Value As Double)
                Me._CoefVuelcoMay = Value
            End Set
        End Property
        Public Property CoefVuelcoMin() As Double
            Get
                Return Me._CoefVuelcoMin
            End Get
            Set(ByVal Value As Double)
                Me._CoefVuelcoMin = Value
            End Set
        End Property
        Public Property CoefDeslizaMay() As Double
            Get
                Return Me._CoefDeslizaMay
            End Get
            Set(ByVal Value As Double)
                Me._CoefDeslizaMay = Value
            End Set
        End Property
        Public Property CoefDeslizaMin() As Double
            Get
                Return Me._CoefDeslizaMin
            End Get
            Set(ByVal Value As Double)
                Me._CoefDeslizaMin = Value
            End Set
        End Property
        Public Property CoefArmadoMay() As Double
            Get
                Return Me._CoefArmadoMay
            End Get
            Set(ByVal Value As Double)
                Me._CoefArmadoMay = Value
            End Set
        End Property
        Public Property CoefVuelcoMayS() As Double
            Get
                Return Me._CoefVuelcoMayS
            End Get
            Set(ByVal Value As Double)
                Me._CoefVuelcoMayS = Value
            End Set
        End Property
        Public Property CoefVuelcoMinS() As Double
            Get
                Return Me._CoefVuelcoMinS
            End Get
            Set(ByVal Value As Double)
                Me._CoefVuelcoMinS = Value
            End Set
        End Property
        Public Property CoefDeslizaMayS() As Double
            Get
                Return Me._CoefDeslizaMayS
            End Get
            Set(ByVal Value As Double)
                Me._CoefDeslizaMayS = Value
            End Set
        End Property
        Public Property CoefDeslizaMinS() As Double
            Get
                Return Me._CoefDeslizaMinS
            End Get
            Set(ByVal Value As Double)
                Me._CoefDeslizaMinS = Value
            End Set
        End Property
        Public Property CoefArmadoMayS() As Double
            Get
                Return Me._CoefArmadoMayS
            End Get
            Set(ByVal Value As Double)
                Me._CoefArmadoMayS = Value
            End Set
        End Property

        Public Property EHE_Mat() As CMaterial
            Get
                Return Me._EHE_Mat
            End Get
            Set(ByVal Value As CMaterial)
                Me._EHE_Mat = Value
            End Set
        End Property
        Public Property TensionAdm_kg_cm2() As Double
            Get
                Return Me._TensionAdm_kg_cm2
            End Get
            Set(ByVal Value As Double)
                Me._TensionAdm_kg_cm2 = Value
            End Set
        End Property
        Public Property CoefRozamiento() As Double
            Get
                Return Me._CoefRozamiento
            End Get
            Set(ByVal Value As Double)
                Me._CoefRozamiento = Value
            End Set
        End Property
        Public Property DensidadTerreno_kN_m3() As Double
            Get
                Return Me._DensidadTerreno_kN_m3
            End Get
            Set(ByVal Value As Double)
                Me._DensidadTerreno_kN_m3 = Value
            End Set
        End Property
        Public Property Kah() As Double
            Get
                Return Me._Kah
            End Get
            Set(ByVal Value As Double)
                Me._Kah = Value
            End Set
        End Property
        Public Property Zapatas() As ColZapatas
            Get
                Return Me._Zapatas
            End Get
            Set(ByVal Value As ColZapatas)
                Me._Zapatas = Value
            End Set
        End Property
        Public Property TiposZapatas() As ColZapatas
            Get
                Return Me._TiposZapatas
            End Get
            Set(ByVal Value As ColZapatas)
                Me._TiposZapatas = Value
            End Set
        End Property


        ''' <summary>
        ''' Rebuilds the combo with a blank first entry, followed by each distinct TipoZapata of the
        ''' footings in Zapatas, in the order first met. Two types count as the same when they match
        ''' after trimming and upper-casing, and the first spelling seen is the one shown. Example:
        ''' types "z1 ", "Z1" and Nothing give the entries "", "z1 ". Returns True once filled; an
        ''' error is shown and gives False.
        ''' </summary>
        Public Function RellenaComboTiposZapata(ByRef CoTipoZapata As ToolStripComboBox) As Boolean
            Try
                CoTipoZapata.Items.Clear()
                CoTipoZapata.Items.Add("")
                For Each Zapata As Zapata In Me.Zapatas
                    Dim QuitaRepetidos As Boolean = False
                    Dim TipoZap As String = Zapata.TipoZapata
                    ' Nothing becomes empty so ToUpper can be called, and footings without a type
                    ' fold into the blank first entry.
                    If TipoZap Is Nothing Then TipoZap = ""
                    ' Linear search over the entries already added, so the work grows with the
                    ' number of footings times the number of distinct types.
                    For Each Item As String In CoTipoZapata.Items
                        If Item Is Nothing Then Item = ""
                        If Item.ToUpper.Trim = TipoZap.ToUpper.Trim Then
                            QuitaRepetidos = True
                            Exit For
                        End If
                    Next
                    If Not QuitaRepetidos Then
                        CoTipoZapata.Items.Add(TipoZap)
                    End If
                Next
                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            Finally

            End Try
        End Function


        ''' <summary>
        ''' Prints either all footing types or all footings into one StrPrint document, one footing
        ''' per page, and then starts the output. Filtro, when given, selects positions as
        ''' dash-separated numbers, such as "1-3-12". Returns True after the output is started, and
        ''' False after an error is shown.
        ''' </summary>
        Public Function Imprimir(Optional ByVal ImprimirLosTipos As Boolean = False, Optional ByVal Filtro As String = "") As Boolean
            Try
                ' Wrapping the filter in dashes lets each position be matched as a whole number.
                ' Example: "2-5" becomes "-2-5-". Position 2 finds "-2-" and position 5 finds
                ' "-5-", while 25 looks for "-25-" and is skipped. Numbers above Count are never
                ' reached.
                If Filtro <> "" Then Filtro = "-" & Filtro & "-"

                Dim Imp As New StrPrint.StrPrint
                Imp.IniciarSelraTra()

                Dim Nombre As String = "STR - Cálculo de zapatas"
                Imp.SelraTra.ColocarMarco = True
                Imp.SelraTra.TituloNombre = Nombre

                If ImprimirLosTipos Then
                    Imp.SelraTra.TituloDescripcion = _
                    Me.ProyectoCodigo & " " & Me.ProyectoNombre & " - Tipos de zapatas -"
                Else
                    Imp.SelraTra.TituloDescripcion = _
                    Me.ProyectoCodigo & " " & Me.ProyectoNombre & " - Lista de zapatas -"
                End If
                ' The header date is the day of printing, formatted day/month/year.
                Imp.SelraTra.TituloFecha = Format(Now, "dd/MM/yyyy")
                Imp.SelraTra.PiePaginaIzquierda = "STR-Hormigón"
                Imp.SelraTra.PiePaginaDerecha = "www.calculo-estructuras.example"
                Imp.DibujaTexto("N", "", Nothing, 0, Nothing, 0)

                ' Both lists are ColZapatas, so the loop below works the same on either.
                Dim Col As ColZapatas
                If ImprimirLosTipos Then
                    Col = Me.TiposZapatas
                Else
                    Col = Me.Zapatas
                End If
                ' Cont counts the footings already printed, so a page break goes before every
                ' printed footing except the first, even when the filter skips the first
                ' positions.
                Dim Cont As Integer = 0
                For ZapIndex As Integer = 1 To _
                Col.Count
                    If Filtro = "" _
                    OrElse InStr(Filtro, "-" & ZapIndex & "-") > 0 Then

                        If Cont > 0 Then Imp.ImprimeSaltoPagina("N")

                        ' Each footing prints its own content into the shared print object and
                        ' receives this Zapatas object, so it can read the shared project
                        ' settings.
                        Col(ZapIndex).Imprimir(Imp, Me)
                        Cont += 1
                    End If
                Next

                ' Output starts only after every selected footing has been added. If the filter
                ' matches nothing, the document is started with no footing content.
                IniciaImpresionDoc(Imp)

                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            Finally

            End Try
        End Function
    End Class

End Class
