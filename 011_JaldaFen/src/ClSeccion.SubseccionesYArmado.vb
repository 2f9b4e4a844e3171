Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.Windows.Forms
Imports BelreMex
Imports TallaVik
Imports SelraTra
Imports SW.Util

Partial Public Class ClSeccion

    Public Function BorrarSubseccion(Subseccion As Integer) As Boolean
        Try
            Me.ColSubsecciones.Remove(Subseccion)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the reinforcement of the first outline only, from a column reinforcement type.
    ''' Returns False without touching anything when TipoArmado is Nothing, so the existing bars are
    ''' kept in that case.
    ''' </summary>
    Public Function RellenaDatosArmadura(TipoArmado As CPilarTipoArmado) As Boolean
        Try
            If TipoArmado Is Nothing Then Return False

            ' Both flags are reset and the coordinate bars are cleared first, so a second call
            ' replaces the previous layout instead of adding to it.
            Me.ColContornos(1).HayArmadoPorCoordenadas = False
            Me.ColContornos(1).HayArmadoPerimetral = False
            Me.ColContornos(1).ColArmaduras.Clear()

            With TipoArmado
                'armado perimetral
                If .n_Redondos_cara_lateral > 0 Or .n_Redondos_cara_superior > 0 Then
                    ' RecMecanico is stored here as the cover in cm. It is divided by 100 further
                    ' down, so the same value must stay in cm.
                    Me.ColContornos(1).ArmaduraPerimetralRecubrimientoMecanico_cm = .RecMecanico
                    Me.ColContornos(1).HayArmadoPerimetral = True
                    Me.ColContornos(1).ArmaduraPerimetralDiametro_mm = .Diametro_redondos
                    Select Case TipoContorno
                        Case ClContorno.TiposContorno.Rectangular
                            ' Opposite sides share a count: vertices 1 and 3 take the side-face
                            ' bars, 2 and 4 the top-face bars. For example, 3 side and 2 top bars
                            ' give 3, 2, 3, 2.
                            Me.ColContornos(1).ColVertices(1).numeroRedondosArmadoPerimetral = .n_Redondos_cara_lateral
                            Me.ColContornos(1).ColVertices(2).numeroRedondosArmadoPerimetral = .n_Redondos_cara_superior
                            Me.ColContornos(1).ColVertices(3).numeroRedondosArmadoPerimetral = .n_Redondos_cara_lateral
                            Me.ColContornos(1).ColVertices(4).numeroRedondosArmadoPerimetral = .n_Redondos_cara_superior
                        Case ClContorno.TiposContorno.Circular
                            ' A circular outline has one perimeter, so both counts are added on
                            ' its first vertex. For example, 3 + 2 gives 5 bars.
                            Me.ColContornos(1).ColVertices(1).numeroRedondosArmadoPerimetral = .n_Redondos_cara_lateral + .n_Redondos_cara_superior
                    End Select
                End If

                'armado en las esquinas
                If Not .Incremento_As_Esquinas = 0 Then
                    Select Case TipoContorno
                        Case ClContorno.TiposContorno.Rectangular
                            Me.ColContornos(1).HayArmadoPorCoordenadas = True
                            For i = 1 To 4
                                ' The cover is passed divided by 100. For example, a cover of 4 cm
                                ' becomes 0.04.
                                Dim Punto As PointF = Me.ColContornos(1).CoordenadasRedondo(i, .RecMecanico / 100, True)
                                ' Each of the four corners gets the full Incremento_As_Esquinas as
                                ' its area, so the total added is four times that value.
                                Dim Armado As New CArmado(Punto.X, Punto.Y, .Incremento_As_Esquinas, Me.ColContornos(1).sistema)
                                Me.ColContornos(1).ColArmaduras.Add(Armado)
                            Next
                        Case ClContorno.TiposContorno.Circular
                    End Select
                End If
            End With

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#Region "Estructuras"

    Public Structure ResCalculoEstatico
        Public TensionSup_kgcm2 As Double
        Public TensionInf_kgcm2 As Double
        Public Yn_cm As Double
        Public Tao As Double
        Public Tcomp As Double
        Public PorcLE As Double
        Public EsMetalico As Boolean
        Public Vsup_m As Double
        Public Vinf_m As Double
    End Structure

#End Region

#Region "Enumeraciones"

    Public Enum TiposCalculo
        Compresion
        Traccion
        FlexionPositiva
        FlexionNegativa
        ' Sin esfuerzo: suma simple de los contornos; los demás nombres son los mismos cálculos
        SinEsfuerzo
        SinDefinir = SinEsfuerzo
        Todo = SinEsfuerzo
        Completo = SinEsfuerzo
        CaracGeometricas = SinEsfuerzo
        EsfuerzosResistentes = SinEsfuerzo
        Solo_Geometria = SinEsfuerzo
        Solo_Geometria_Fisurada = FlexionPositiva
    End Enum

#End Region

End Class


Public Class ClSubseccion
    'Subsecciones para piezas no monolíticas
    '-------------------------------------------------
    'UDT Subseccion + colContornos
    '-------------------------------------------------
    '--- VARIABLES PRIVADAS ------------------------------------------------------------------------------
    Private _ColContornos As ColContornos
    '-----------------------------------------------------------------------------------------------------

#Region "Propiedades publicas"
    ''' <summary>
    ''' Devuelve o establece el nombre de la subsección
    ''' </summary>
    Public Property Nombre As String
    ''' <summary>
    ''' <para>Comprueba si la subsección contiene el contorno pasado en CONTORNO</para>
    ''' </summary>
    Public Function ContieneContorno(Contorno As ClContorno) As Boolean
        Try
            ' Matches by reference: a different contour object with the same data is not found.
            ' Any error, such as a list that was never created, gives False.
            For Each C As ClContorno In _ColContornos
                If C Is Contorno Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception

        End Try
    End Function

    Public Property ColContornos As ColContornos
        Get
            ' The list is created on first read, so callers never get Nothing from this property.
            If _ColContornos Is Nothing Then
                _ColContornos = New ColContornos
            End If
            Return _ColContornos
        End Get
        Set(value As ColContornos)
            _ColContornos = value
        End Set
    End Property
    Public ReadOnly Property TextoContornos As String
        Get
            TextoContornos = ""
            ' Builds the orders with a leading dash. For example, orders 1 and 3 give "-1-3", and
            ' an empty list gives "".
            For k = 1 To Me.ColContornos.Count
                TextoContornos &= "-" & CStr(Me.ColContornos(k).Orden)
            Next
        End Get
    End Property
#End Region

End Class


''' <summary>
''' Wraps a 1-based Collection of bars. Numeric indexes start at 1, and a string key must be unique
''' or Add throws.
''' </summary>
<System.Xml.Serialization.XmlInclude(GetType(CArmado))>
Public Class ColArmado
    Implements System.Collections.IEnumerable

    '--- VARIABLES PRIVADAS ------------------------------------------------------------------------------
    Private mCol As Collection
    ''' <summary>
    ''' Forma que pide el serializador XML (Exportar XML de las secciones).
    ''' </summary>
    Public Sub Add(ByVal Elemento As Object)
        mCol.Add(Elemento)
    End Sub


    Public Sub Add(ByVal Armado As CArmado, _
              Optional ByVal Clave As String = Nothing, Optional ByVal Before As CArmado = Nothing, Optional ByVal After As CArmado = Nothing)
        mCol.Add(Armado, Clave, Before, After)
    End Sub


    Default Public ReadOnly Property Item(vntIndexKey As Object) As CArmado
        Get
            'devuelve el elemento solicitado. Si se le pasa un número,
            'devuelve el elemento cuyo índice coincide con él,
            'si se le pasa una cadena, devuelve el elemento
            'cuya clave coincide con la cadena pasada
            Return mCol.Item(vntIndexKey)
        End Get
    End Property

    ReadOnly Property Count() As Integer
        'esta propiedad sirve para saber cuantos objetos CArmado incluimos en la colección
        Get
            Count = mCol.Count
        End Get
    End Property


    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        'Este procedimiento se usa para poder utilizar la instrucción "for each... next" con la colección
        GetEnumerator = mCol.GetEnumerator()
    End Function

    Public Sub Remove(ByRef vntIndex As Integer)
        mCol.Remove(vntIndex)
    End Sub

    Public Sub Remove(ByRef vntKey As String)
        mCol.Remove(vntKey)
    End Sub


    Public Sub New()
        'creamos la colección de armados
        Try
            mCol = New Collection
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub Clear()
        'Este procedimiento elimina todos los datos que contenga la colección
        Try
            mCol.Clear()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Public Function Limites_c(ByRef uc_max As Double, ByRef uc_min As Double, _
                               ByRef Ymax As Double, ByRef Ymin As Double) As Boolean

        'Devuelve las coordenas u máxima y mínima así como las v máxima y mínima.
        Try
            ' The first bar seeds all four limits, so no sentinel values are needed.
            Select Case Count
                Case Is > 0
                    Dim contador As Integer = 0
                    For Each Vertice As CArmado In Me
                        With Vertice
                            contador += 1
                            If contador = 1 Then
                                uc_max = .uc
                                uc_min = .uc
                                Ymax = .vc
                                Ymin = .vc
                            Else
                                uc_max = Math.Max(uc_max, .uc)
                                uc_min = Math.Min(uc_min, .uc)
                                Ymax = Math.Max(Ymax, .vc)
                                Ymin = Math.Min(Ymin, .vc)
                            End If
                        End With
                    Next
                    Return True
                Case Else
                    ' With no bars all limits are set to 0 and the function returns False, so a
                    ' False result also means "empty".
                    uc_max = 0
                    uc_min = 0
                    Ymax = 0
                    Ymin = 0
            End Select

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Public Function Limites(ByRef Xmax As Double, ByRef Xmin As Double, _
                       ByRef Ymax As Double, ByRef Ymin As Double) As Boolean

        'Devuelve las coordenas X máxima y mínima así como las Y máxima y mínima.
        Try
            Select Case Count
                Case Is > 0
                    Dim contador As Integer = 0
                    For Each Vertice As __Vertice In Me
                        With Vertice
                            contador += 1
                            If contador = 1 Then
                                Xmax = .U
                                Xmin = .U
                                Ymax = .V
                                Ymin = .V
                            Else
                                Xmax = Math.Max(Xmax, .U)
                                Xmin = Math.Min(Xmin, .U)
                                Ymax = Math.Max(Ymax, .V)
                                Ymin = Math.Min(Ymin, .V)
                            End If
                        End With
                    Next
                    Return True
                Case Else
                    Xmax = 0
                    Xmin = 0
                    Ymax = 0
                    Ymin = 0
            End Select

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Public Function Nuevo(uc As Double, vc As Double, As_cm2 As Double, sistema As __Sistema2D, Optional Clave As String = "") As CArmado
        Try
            Dim Elemento As New CArmado(uc, vc, As_cm2, sistema)
            If Len(Clave) = 0 Then Add(Elemento) Else Add(Elemento, Clave)

            Return Elemento
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    Public Function CrearArmaduras(ByVal NumeroArmaduras As Integer) As Boolean
        Try

            ' When the count already matches, the existing bars are kept with their coordinates
            ' unchanged. Callers that need fresh values must assign them afterwards.
            If Count = NumeroArmaduras Then Return True

            ' Otherwise the list is rebuilt with placeholder bars at (0, 0) with zero area and no
            ' system. These must be filled in before use.
            Clear()
            For i = 1 To NumeroArmaduras
                Add(New CArmado(0, 0, 0, Nothing))
            Next
            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
End Class

<System.Xml.Serialization.XmlInclude(GetType(ClCarga))>
Public Class ColCargas
    Implements System.Collections.IEnumerable


    '--- VARIABLES PRIVADAS ------------------------------------------------------------------------------
    Private mCol As Collection
    ''' <summary>
    ''' Forma que pide el serializador XML (Exportar XML de las secciones).
    ''' </summary>
    Public Sub Add(ByVal Elemento As Object)
        mCol.Add(Elemento)
    End Sub

    '--- MÉTODOS -----------------------------------------------------------------------------------------
    'Añade una carga a la colección
    Public Sub Add(Carga As ClCarga,
                   Optional Clave As String = Nothing,
                   Optional Before As Object = Nothing,
                   Optional After As Object = Nothing)
        mCol.Add(Carga, Clave, Before, After)
    End Sub

    Default Public ReadOnly Property Item(vntIndexKey As Object) As ClCarga
        Get
            'devuelve el elemento solicitado. Si se le pasa un número,
            'devuelve el elemento cuyo índice coincide con él,
            'si se le pasa una cadena, devuelve el elemento
            'cuya clave coincide con la cadena pasada
            Return mCol.Item(vntIndexKey)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        'esta propiedad sirve para saber cuantos objetos ClCarga incluimos en la colección
        Get
            Count = mCol.Count
        End Get
    End Property


    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        'Este procedimiento se usa para poder utilizar la instrucción "for each... next" con la colección
        GetEnumerator = mCol.GetEnumerator()
    End Function

    Public Sub Remove(ByRef vntIndex As Integer)
        mCol.Remove(vntIndex)
    End Sub

    Public Sub Remove(ByRef vntKey As String)
        mCol.Remove(vntKey)
    End Sub

    Public Sub New()
        'creamos la colección de cargas
        Try
            mCol = New Collection
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub Clear()
        'Este procedimiento elimina todos los datos que contenga la colección
        Try
            mCol.Clear()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The list text depends on position. For example, the second load shows as "2 " followed by
    ''' its name, so the numbering changes after any Remove.
    ''' </summary>
    Public Function RellenaCombo(CoCarga As ToolStripComboBox) As Boolean

        Try

            CoCarga.Items.Clear()

            For i = 1 To Count
                Dim texto = i.ToString & " " & Me(i).Nombre
                CoCarga.Items.Add(texto)
            Next
            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Public Function RellenaLista(CoCarga As ListBox) As Boolean

        Try

            CoCarga.Items.Clear()

            For i = 1 To Count
                ' This list brackets the number, e.g. "[2] " plus the name, unlike the combo and
                ' checked list.
                Dim texto = "[" & i.ToString & "] " & Me(i).Nombre
                CoCarga.Items.Add(texto)
            Next
            Return True

        Catch ex As Exception
            MostrarError(ex)

        End Try

    End Function
    Public Function RellenaLista(CoCarga As CheckedListBox) As Boolean

        Try

            CoCarga.Items.Clear()

            For i = 1 To Count
                Dim texto = i.ToString & " " & Me(i).Nombre
                CoCarga.Items.Add(texto)
            Next
            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
#Region "Listas"

    Public Function RellenaLV(ByRef LV As ListView) As Boolean
        'Esta función se encarga de borrar el contenido del listview pasado como parámetro y
        'lo rellena con los elementos de la colección de cargas.
        Dim Item As ListViewItem
        Try
            LV.Items.Clear()
            'creamos las columnas
            If LV.Columns.Count = 0 Then CrearColumnas(LV)

            For i = 1 To Count
                With Me(i)
                    'primera columna
                    Item = New ListViewItem
                    Item.Text = i.ToString
                    ' Tag holds the 1-based position, so a selected row maps back to Me(Tag) only
                    ' while the collection is not reordered.
                    Item.Tag = i
                    Item.SubItems.Add(.Nombre)  'Nombre de la carga
                    Item.SubItems.Add(.TipoEsfuerzo.ToString) ' Tipo de esfuerzo
                    Item.SubItems.Add(.DuracionCarga.ToString) ' Duración de carga
                    Item.SubItems.Add(.ValorAccion.ToString) ' Valor de la carga
                    Dim Prof As String = ""
                    ' The depth is shown only for axial loads. Other load types leave that cell
                    ' blank.
                    If .TipoEsfuerzo = ClCarga.TiposEsfuerzos.Axil Then Prof = .ProfAccion_m.ToString
                    Item.SubItems.Add(Prof) ' Profundidad de aplicación
                    Dim ActuaSobre As String = ""
                    ' A load with no target is shown as acting on the whole section ("Total"). The
                    ' same rule applies to the affected section.
                    If .ActuaSobre Is Nothing Then ActuaSobre = "Total" Else ActuaSobre = .ActuaSobre.Nombre
                    Item.SubItems.Add(ActuaSobre)
                    Dim SeccionAfectada As String = ""
                    If .SeccionAfectada Is Nothing Then SeccionAfectada = "Total" Else SeccionAfectada = .SeccionAfectada.Nombre
                    Item.SubItems.Add(SeccionAfectada)
                    LV.Items.Add(Item)
                End With
            Next
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Private Function CrearColumnas(ByRef LV As ListView) As Boolean
        Try
            'creamos las columnas
            With LV
                .Columns.Add("Orden", 50)
                .Columns.Add("Nombre", 110)
                .Columns.Add("Tipo", 70)
                .Columns.Add("Duración", 70)
                .Columns.Add("Valor", 90, HorizontalAlignment.Right)
                .Columns.Add("Prof.", 70, HorizontalAlignment.Right)
                .Columns.Add("Actua en", 90)
                .Columns.Add("Afectada", 90)
            End With

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
#End Region


End Class

<System.Xml.Serialization.XmlInclude(GetType(ClContorno))>
Public Class ColContornos
    Implements System.Collections.IEnumerable


    '--- VARIABLES PRIVADAS ------------------------------------------------------------------------------
    Private mCol As Collection
    ''' <summary>
    ''' Forma que pide el serializador XML (Exportar XML de las secciones).
    ''' </summary>
    Public Sub Add(ByVal Elemento As Object)
        mCol.Add(Elemento)
    End Sub


    Public Sub Add(ByRef Contorno As ClContorno)
        Try
            ' Errors are reported through MostrarError and not thrown, so a failed add leaves the
            ' caller unaware.
            mCol.Add(Contorno, Nothing, Nothing, Nothing)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Public Function Add(Nombre As String,
                        Circular As Boolean,
                        TipoContorno As ClContorno.TiposContorno,
                        D1 As Double,
                        D2 As Double,
                        D3 As Double,
                        D4 As Double,
                        D5 As Double,
                        D6 As Double,
                        Material As CMaterial,
                        UdLongitud As String,
                        Optional sistema As __Sistema2D = Nothing,
                        Optional sKey As String = "") As ClContorno

        'esta función crea un nuevo objeto ClContorno y lo anade a la colección
        Try
            Dim oContorno As New ClContorno(UdLongitud)

            With oContorno
                .Nombre = Nombre
                .Circular = Circular
                .D(1) = D1
                .D(2) = D2
                .D(3) = D3
                .D(4) = D4
                .D(5) = D5
                .D(6) = D6

                ' Without a system the contour gets a new __Sistema2D(0, 0, 0).
                If sistema Is Nothing Then
                    .sistema = New __Sistema2D(0, 0, 0)
                Else
                    .sistema = sistema.clon
                End If

                .TipoContorno = TipoContorno
                .Material = Material
                'comprueba si se ha asignado clave
                If Len(sKey) = 0 Then
                    mCol.Add(oContorno, Nothing)
                Else
                    mCol.Add(oContorno, sKey)
                End If
            End With
            Return oContorno
        Catch ex As Exception
            MostrarError(ex)
            Return Nothing

        End Try
    End Function

    Public Sub Clear()
        'Este procedimiento elimina todos los datos que contenga la colección
        Try
            mCol.Clear()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Default Public ReadOnly Property Item(vntIndexKey As Object) As ClContorno
        Get
            'devuelve el elemento solicitado. Si se le pasa un número,
            'devuelve el elemento cuyo índice coincide con él,
            'si se le pasa una cadena, devuelve el elemento
            'cuya clave coincide con la cadena pasada
            Return mCol.Item(vntIndexKey)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        'esta propiedad sirve para saber cuantos objetos ClContorno incluimos en la colección de contornos
        Get
            Count = mCol.Count
        End Get
    End Property


    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        'Este procedimiento se usa para poder utilizar la instrucción "for each... next" con la colección
        GetEnumerator = mCol.GetEnumerator()
    End Function

    Public Sub Remove(ByRef vntIndex As Integer)
        'elimina un contorno pasando como parámetro el índice
        'por ejemplo: col.Remove(1)
        mCol.Remove(vntIndex)
    End Sub

    Public Sub Remove(ByRef vntKey As String)
        'elimina un contorno pasando como parámetro la clave
        'por ejemplo: col.Remove("Primero")
        mCol.Remove(vntKey)
    End Sub

    Public Sub New()
        mCol = New Collection 'creamos la colección de contornos
    End Sub

    Public Sub Limites(ByRef Xmax As Double, ByRef Xmin As Double,
                       ByRef Ymax As Double, ByRef Ymin As Double,
                       TenerEnCuentaArmado As Boolean)

        'Devuelve las coordenadas máximas y mínimas de las barras que componen la pieza.
        Dim Cont As Integer
        Dim _Xmax, _Xmin, _Ymax, _Ymin As Double

        Try
            ' The starting values assume every coordinate lies within ±99999. With no contours the
            ' results stay inverted, with Xmax = -99999 and Xmin = 99999.
            Xmax = -99999
            Xmin = +99999
            Ymax = -99999
            Ymin = +99999
            For Cont = 1 To Count
                With mCol(Cont)
                    .ColVertices.Limites(_Xmax, _Xmin, _Ymax, _Ymin, .Circular)
                    If (_Xmax > Xmax) Then Xmax = _Xmax
                    If (_Xmin < Xmin) Then Xmin = _Xmin
                    If (_Ymax > Ymax) Then Ymax = _Ymax
                    If (_Ymin < Ymin) Then Ymin = _Ymin
                    ' When TenerEnCuentaArmado is set, the bar positions can widen the extents
                    ' beyond the outline vertices.
                    If TenerEnCuentaArmado Then
                        For ContVert = 1 To .Armadura_Numero
                            With .Armaduras(ContVert)
                                If .U > Xmax Then Xmax = .U
                                If .U < Xmin Then Xmin = .U
                                If .V > Ymax Then Ymax = .V
                                If .V < Ymin Then Ymin = .V
                            End With
                        Next
                    End If

                End With
            Next
        Catch ex As Exception
            MostrarError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Sets each Orden to its current 1-based position. Call it after adding or removing, because
    ''' TextoContornos reads Orden.
    ''' </summary>
    Public Function AsignaOrden() As Boolean
        Try

            For Indice = 1 To Count
                Item(Indice).Orden = Indice
            Next

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Copies every field of ContOrigen into an existing ContDestino, replacing its vertices, bars
    ''' and dimensions.
    ''' </summary>
    Public Function CopiaContorno(ByRef ContOrigen As ClContorno, ByRef ContDestino As ClContorno) As Boolean
        'ClContorno debe estar previamente instanciado
        Try

            ContDestino._UdLongitud = ContOrigen._UdLongitud
            ContDestino.Nombre = ContOrigen.Nombre
            ContDestino.ColVertices.CrearVertices(ContOrigen.ColVertices.Count)
            ContDestino.Circular = ContOrigen.Circular
            ContDestino.TipoContorno = ContOrigen.TipoContorno
            ContDestino.sistema = ContOrigen.sistema.clon
            ContDestino.Incremento_u = ContOrigen.Incremento_u
            ContDestino.Incremento_v = ContOrigen.Incremento_v
            ContDestino.CentrarOrigen = ContOrigen.CentrarOrigen
            ContDestino.Signo = ContOrigen.Signo
            ContDestino.MostrarArmado = ContOrigen.MostrarArmado

            ContDestino.HayArmadoPerimetral = ContOrigen.HayArmadoPerimetral
            ContDestino.ArmaduraPerimetralRecubrimientoMecanico_cm = ContOrigen.ArmaduraPerimetralRecubrimientoMecanico_cm
            ContDestino.ArmaduraPerimetralDiametro_mm = ContOrigen.ArmaduraPerimetralDiametro_mm
            ContDestino.HayArmadoPorCoordenadas = ContOrigen.HayArmadoPorCoordenadas

            ContDestino.Material = ContOrigen.Material
            ContDestino.MaterialDescontar = ContOrigen.MaterialDescontar

            ContDestino.Ehomog_Nmm2 = ContOrigen.Ehomog_Nmm2
            ContDestino.Orden = ContOrigen.Orden

            ContDestino.ColVertices.Clear()

            For Ind_vertice = 1 To ContOrigen.ColVertices.Count
                With ContOrigen.ColVertices.Item(Ind_vertice)

                    Dim numeroRedondosArmadoPerimetral = ContOrigen.ColVertices.Item(Ind_vertice).numeroRedondosArmadoPerimetral
                    ContDestino.ColVertices.Add(.clon)
                End With
            Next


            ' After this Clear, CrearArmaduras always rebuilds the list with placeholders, unless
            ' the source has no bars. The loop below then fills each bar in.
            ContDestino.ColArmaduras.Clear()
            ContDestino.ColArmaduras.CrearArmaduras(ContOrigen.ColArmaduras.Count)
            For Ind_armadura = 1 To ContOrigen.ColArmaduras.Count
                With ContOrigen.ColArmaduras.Item(Ind_armadura)
                    ' The bars are placed using the source system, with the same uc, vc and area
                    ' as the source.
                    ContDestino.ColArmaduras.Item(Ind_armadura).AsignarCoordenadas(.uc, .vc, .As_cm2, ContOrigen.sistema)
                End With
            Next

            For Ind_d = 1 To 6
                ContDestino.D(Ind_d) = ContOrigen.D(Ind_d)
            Next
            ' Derived properties are recalculated last, after the vertices, bars and D(1) to D(6)
            ' have all been copied. Moving this call earlier would base them on incomplete data.
            ContDestino.CalcularPropiedades(True)
            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

End Class
