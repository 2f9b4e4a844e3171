' Represents a node whose X, Y and Z come from text expressions, with six indexed slots that each
' hold a Boolean F, a Double D and an expression sK whose evaluated value is K. Expressions are
' stored with "." as the decimal mark whatever the system separator is. EvaluarCoordenadas turns
' them into numbers and then, given a view, projects the point into Xp and Zp, so expressions must
' be set before evaluating, and evaluating must come before X, Y, Z, K, Xp or Zp are read. The
' slot values also feed two bitmask builders, one over F alone and one filtered by a ClEstructura.
' The nested DibujoApoyo class draws support symbols around a point, with every size scaled by one
' shared factor.
Imports EVROLIN
Imports MITEVEX
Public Class CNudo
    ''' <summary>
    ''' The per-slot arrays are declared with upper bound 6, so they have seven elements, but every
    ''' loop in this class walks indices 1 to 6. A caller passing an index above 6 gets an
    ''' IndexOutOfRangeException, because the indexed properties do no range check.
    ''' </summary>
    Private mvarF(6) As Boolean
    Private mvarD(6) As Double
    Private _sK(6) As String
    Private _K(6) As Double
    ''' <summary>
    ''' The coordinates change only through EvaluarCoordenadas, which overwrites them from the
    ''' expressions, and through Incrementar, which shifts them.
    ''' </summary>
    Private _X As Double
    Private _Y As Double
    Private _Z As Double
    Public ReadOnly Property X As Double
        Get
            Return _X
        End Get
    End Property
    Public ReadOnly Property Y As Double
        Get
            Return _Y
        End Get
    End Property
    Public ReadOnly Property Z As Double
        Get
            Return _Z
        End Get
    End Property
    Public Property ZScreen As Single
    Public Property XScreen As Single
    ' *******************************************************************************
    ' Param EsParametrico(indice de coordenada)
    '*******************************************************************************
    Public ReadOnly Property EsParametrico(Optional ByVal Coordenada As Integer = 0) As Boolean
        Get
            Dim mvarExprX = ExprX
            Dim mvarExprY = ExprY
            Dim mvarExprZ = ExprZ
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then
                mvarExprX = mvarExprX.Replace(".", EVROLIN.Sistema.SeparadorDecimal).Trim
                mvarExprY = mvarExprY.Replace(".", EVROLIN.Sistema.SeparadorDecimal).Trim
                mvarExprZ = mvarExprZ.Replace(".", EVROLIN.Sistema.SeparadorDecimal).Trim
            End If

            Select Case Coordenada
                Case 1
                    If IsNumeric(mvarExprX) Then
                        Return False
                    Else
                        Return True
                    End If
                Case 2
                    If IsNumeric(mvarExprY) Then
                        Return False
                    Else
                        Return True
                    End If
                Case 3
                    If IsNumeric(mvarExprZ) Then
                        Return False
                    Else
                        Return True
                    End If
                Case Else
                    If IsNumeric(mvarExprX) AndAlso
                            IsNumeric(mvarExprY) AndAlso
                            IsNumeric(mvarExprZ) Then
                        Return False
                    Else
                        Return True
                    End If
            End Select
        End Get
    End Property
    Public Property D(ByVal Indice As Integer) As Double
        Get
            Return mvarD(Indice)
        End Get
        Set(ByVal value As Double)
            mvarD(Indice) = value
        End Set
    End Property
    ''' <summary>
    ''' Read-only because its values are written only by EvaluarCoordenadas, which evaluates the
    ''' matching sK expression, and by BorrarApoyo, which zeroes them.
    ''' </summary>
    Public ReadOnly Property K(ByVal Indice As Integer) As Double
        Get
            Return _K(Indice)
        End Get
    End Property
    ''' <summary>
    ''' The getter returns "" for a slot never assigned. The setter rewrites the system separator to
    ''' ".", so with separator "," the input "1,5" is stored as "1.5", the same form the coordinate
    ''' expressions use.
    ''' </summary>
    Public Property sK(ByVal Indice As Integer) As String
        Get
            If _sK(Indice) Is Nothing Then Return ""
            Return _sK(Indice)

        End Get
        Set(ByVal value As String)
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then value = value.Replace(EVROLIN.Sistema.SeparadorDecimal, ".")
            _sK(Indice) = value
        End Set
    End Property
    Public Property F(ByVal Indice As Integer) As Boolean
        Get
            Return mvarF(Indice)
        End Get
        Set(ByVal value As Boolean)
            mvarF(Indice) = value
        End Set
    End Property
    Public Property Selected As Boolean
    Public Property Zp As Single
    Public Property Xp As Single
    ''' <summary>
    ''' Normalising to "." here is what lets EsParametrico convert the stored text back to the
    ''' system separator before testing it.
    ''' </summary>
    Public Property ExprX As String
        Set(value As String)
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then value = value.Replace(EVROLIN.Sistema.SeparadorDecimal, ".")

            _ExprX = value
        End Set
        Get
            Return _ExprX
        End Get
    End Property
    Public Property ExprY As String
        Set(value As String)
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then value = value.Replace(EVROLIN.Sistema.SeparadorDecimal, ".")

            _ExprY = value
        End Set
        Get
            Return _ExprY
        End Get
    End Property
    Public Property ExprZ As String
        Set(value As String)
            If EVROLIN.Sistema.SeparadorDecimal <> "." Then value = value.Replace(EVROLIN.Sistema.SeparadorDecimal, ".")

            _ExprZ = value
        End Set
        Get
            Return _ExprZ
        End Get
    End Property
    Private _ExprX As String
    Private _ExprY As String
    Private _ExprZ As String
    ''' <summary>
    ''' Only codes 1, 2 and 3 move a coordinate; any other code changes nothing and still returns
    ''' True. The expressions are left as they are, so the next EvaluarCoordenadas replaces the
    ''' shifted value, and Xp and Zp stay stale until CalcularCoordenadasVista runs again.
    ''' </summary>
    Public Function Incrementar(Coordenada As Integer, Incremento As Double) As Boolean
        Select Case Coordenada
            Case 1
                _X += Incremento
            Case 2
                _Y += Incremento
            Case 3
                _Z += Incremento
        End Select
        Return True
    End Function
    ''' <summary>
    ''' When Vista is Nothing, Exit Function returns the default False and Xp and Zp keep their old
    ''' values. Otherwise the world coordinates and the backing fields of the Xp and Zp
    ''' auto-properties go to Tr_W3D_W2D, and its result is returned.
    ''' </summary>
    Public Function CalcularCoordenadasVista(Vista As EVROLIN.Dibujo.__Vista) As Boolean
        If Vista Is Nothing Then Exit Function
        Return Vista.Tr_W3D_W2D(_X, _Y, _Z, _Xp, _Zp)
    End Function
    ''' <summary>
    ''' On any exception the error is shown and False is returned. Fields assigned before the
    ''' failure keep their new values, so a node can be left partly updated.
    ''' </summary>
    Public Function EvaluarCoordenadas(Parametros As List(Of CParametro), Optional Vista As EVROLIN.Dibujo.__Vista = Nothing) As Boolean
        Dim i As Integer
        Try
            _X = CParametro.Evalua(ExprX, Parametros, 0)
            _Y = CParametro.Evalua(ExprY, Parametros, 0)
            _Z = CParametro.Evalua(ExprZ, Parametros, 0)

            ' Slot 0 of _sK is never evaluated, so _K(0) keeps its default.
            For i = 1 To 6
                _K(i) = CParametro.Evalua(_sK(i), Parametros, 0)
            Next

            ' The projection must come after the coordinates are evaluated, because it reads _X,
            ' _Y and _Z. Its own return value is ignored.
            CalcularCoordenadasVista(Vista)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Builds a bitmask in which flag slot i sets bit i-1. For example, F(1) and F(3) set gives 1 +
    ''' 4 = 5, and all six set gives 63. An exception shows the error and returns 0.
    ''' </summary>
    Public Function GET_FIX_SUP() As Integer
        Try
            Dim mResult As Integer = 0
            Dim mBuenaPosicion As Integer
            Dim i As Integer
            For i = 1 To 6
                If mvarF(i) = True Then mResult += CInt(2 ^ (i - 1))
            Next

            mBuenaPosicion = 0
            If mResult <> 0 Then mResult += mBuenaPosicion
            Return mResult
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Clears slots 1 to 6 through the same properties callers use, so sK goes through its setter.
    ''' sK is set to the text "0" rather than left empty, and K is zeroed directly because it has no
    ''' setter.
    ''' </summary>
    Public Function BorrarApoyo() As Boolean
        Try
            For i As Integer = 1 To 6
                Me.F(i) = False
                Me.sK(i) = "0"
                Me._K(i) = 0
                Me.D(i) = 0
            Next

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Like GET_FIX_SUP, but a slot counts only where Estr.OrdG(i) is nonzero, and Tipo chooses the
    ''' test: 0 uses F, 1 uses a nonzero K, and 2 uses a nonzero D. Any other Tipo returns 0. For
    ''' example, with Tipo 1, K(2) = 3 and K(4) = 1 but OrdG(4) = 0, the result is 2.
    ''' </summary>
    Public Function GET_TYPE_SUPPORT(ByRef Estr As STR.ClEstructura, ByRef Tipo As Integer) As Integer
        Try
            Dim mResult As Integer = 0
            For i As Integer = 1 To 6
                If Estr.OrdG(i) <> 0 Then
                    Select Case Tipo
                        Case 0
                            If F(i) Then mResult += CInt(2 ^ (i - 1))
                        Case 1
                            If K(i) <> 0 Then mResult += CInt(2 ^ (i - 1))
                        Case 2
                            If D(i) <> 0 Then mResult += CInt(2 ^ (i - 1))
                    End Select
                End If
            Next

            Return mResult
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Xp and Zp are Single and are widened to Double in the ByRef outputs. They hold whatever the
    ''' last projection produced.
    ''' </summary>
    Public Function DimeCoordenadas(ByRef cX As Double, ByRef cY As Double, ByRef cZ As Double, Optional ByRef cXp As Double = 0, Optional ByRef cZp As Double = 0) As Boolean
        cX = Me.X
        cY = Me.Y
        cZ = Me.Z
        cXp = Xp
        cZp = Zp

        Return True

    End Function

    ''' <summary>
    ''' Each routine draws around the point (X, Z) and takes every offset as a multiple of the
    ''' shared scale. Any exception is caught and ignored, so a failed call draws only part of its
    ''' symbol.
    ''' </summary>
    Public Class DibujoApoyo
        ''' <summary>
        ''' Shared, so changing it rescales every symbol drawn afterwards by all callers. The worked
        ''' numbers in the routines below assume the default of 5.
        ''' </summary>
        Public Shared _EscalaDibujoApoyo As Double = 5

        ''' <summary>
        ''' Draws a circle of fixed radius 0.22 at the point, a 15-unit diagonal to (X+15, Z-15) and
        ''' the label "d" at its far end.
        ''' </summary>
        Public Shared Sub DRAW_ROT_DISP(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                       ByVal Z As Double)
            Try
                Dim mvarMedioApoyo As Double = 2 * _EscalaDibujoApoyo
                Dim mvarApoyo As Double = 3 * _EscalaDibujoApoyo
                Dim mvarApoyo1 As Double = 4 * _EscalaDibujoApoyo

                Dibujo.Circulo(SD, Pluma, X, Z, 0.22, False)
                Dibujo.Linea(SD, Pluma, X, Z, X + mvarApoyo, Z - mvarApoyo, "")
                Dibujo.Texto(SD, Pluma.Brush, X + mvarApoyo, Z - mvarApoyo, "d", "")
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Draws four concentric circles of radius 0, 1, 2 and 3. These radii do not depend on
        ''' _EscalaDibujoApoyo.
        ''' </summary>
        Public Shared Sub DRAW_ROT_SPRING(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                         ByVal Z As Double)
            Try
                For i As Integer = 0 To 3
                    Dibujo.Circulo(SD, Pluma, X, Z, i * 1, False)
                Next
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' The stem runs from Z to Z+30, and the base bar spans X-10 to X+10 at Z+40, with the "d"
        ''' label at (X+10, Z+40).
        ''' </summary>
        Public Shared Sub DRAW_VERT_DISP(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                        ByVal Z As Double)
            Try
                Dim mvarMedioApoyo As Double = 2 * _EscalaDibujoApoyo
                Dim mvarApoyo As Double = 6 * _EscalaDibujoApoyo
                Dim mvarApoyo1 As Double = 4 * _EscalaDibujoApoyo
                Dim mvarApoyo2 As Double = 8 * _EscalaDibujoApoyo

                Dibujo.Linea(SD, Pluma, X, Z, X, Z + mvarApoyo, "")
                Dibujo.Linea(SD, Pluma, X + _EscalaDibujoApoyo, Z + mvarApoyo, "")
                Dibujo.Linea(SD, Pluma, X, Z + mvarApoyo2, "")
                Dibujo.Linea(SD, Pluma, X - _EscalaDibujoApoyo, Z + mvarApoyo, "")
                Dibujo.Linea(SD, Pluma, X, Z + mvarApoyo, "")
                Dibujo.Linea(SD, Pluma, X - mvarMedioApoyo, Z + mvarApoyo2, X + mvarMedioApoyo, Z + mvarApoyo2, "")
                Dibujo.Texto(SD, Pluma.Brush, X + mvarMedioApoyo, Z + mvarApoyo2, "d", "")
            Catch ex As Exception

            End Try
        End Sub

        Public Shared Sub DRAW_VERT_SPRING(ByRef SD As System.Drawing.Graphics, Pluma As System.Drawing.Pen, ByVal X As Double,
                                          ByVal Z As Double)
            Try
                Dim mvarAux1 As Double

                Dim mvarMedioApoyo As Double = 2 * _EscalaDibujoApoyo
                Dim mvarApoyo1 As Double = 5 * _EscalaDibujoApoyo
                Dim mvarApoyo2 As Double = 4 * _EscalaDibujoApoyo

                Dibujo.X = X
                Dibujo.Y = Z

                ' The X offset alternates +5 and -5 as i goes even and odd, while Z steps 3 units
                ' each time (0.6 × 5), ending at Z+24 for i = 8. The closing bar at Z+25 spans
                ' X-10 to X+10.
                For i As Integer = 0 To 8
                    mvarAux1 = _EscalaDibujoApoyo * ((-1) ^ i)
                    Dibujo.Linea(SD, Pluma, X + mvarAux1, Z + _EscalaDibujoApoyo * 0.6 * i, "")
                Next
                Dibujo.Linea(SD, Pluma, X - mvarMedioApoyo, Z + mvarApoyo1, X + mvarMedioApoyo, Z + mvarApoyo1, "")
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' The horizontal counterpart of DRAW_VERT_DISP: the stem runs along +X to X+30, and the
        ''' bar at X+40 spans Z-10 to Z+10.
        ''' </summary>
        Public Shared Sub DRAW_HORIZ_disp(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                         ByVal Z As Double)
            Try
                Dim mvarMedioApoyo As Double = 2 * _EscalaDibujoApoyo
                Dim mvarApoyo As Double = 8 * _EscalaDibujoApoyo
                Dim mvarApoyo1 As Double = 6 * _EscalaDibujoApoyo

                Dibujo.Linea(SD, Pluma, X, Z, X + mvarApoyo1, Z, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo1, Z + _EscalaDibujoApoyo, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo, Z, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo1, Z - _EscalaDibujoApoyo, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo1, Z, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo, Z - mvarMedioApoyo, X + mvarApoyo, Z + mvarMedioApoyo, "")
                Dibujo.Texto(SD, "d", "")
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' PonerCarro pushes the base bar and its hatching 10 units further out and adds two
        ''' wheels. Without it, mvarAuxCarro stays 0, so the base bar (X-20 to X+20) and the
        ''' hatching both start at Y+10.
        ''' </summary>
        Public Shared Sub DIB_APOYO_HORIZ(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                         ByVal Y As Double, ByVal PonerCarro As Boolean)
            Try
                Dim mvarApoyo As Double = 2 * _EscalaDibujoApoyo
                Dim mvarApoyo1 As Double = 3 * _EscalaDibujoApoyo
                Dim mvarApoyo2 As Double = 4 * _EscalaDibujoApoyo
                Dim mvarAuxCarro As Double

                If PonerCarro Then mvarAuxCarro = mvarApoyo
                Dibujo.Linea(SD, Pluma, X, Y, X + mvarApoyo, Y + mvarApoyo, "")
                Dibujo.Linea(SD, Pluma, X - mvarApoyo, Y + mvarApoyo, "")
                Dibujo.Linea(SD, Pluma, X, Y, "")
                Dibujo.Linea(SD, Pluma, X - mvarApoyo2, Y + mvarApoyo + mvarAuxCarro, X + mvarApoyo2, Y + mvarApoyo + mvarAuxCarro, "")
                ' The hatching starts at the base bar: Y+10 without wheels, or Y+20 with them.
                ' Each stroke drops 10 units below it.
                Dim mvarAuxCarro1 As Double = mvarAuxCarro + mvarApoyo
                Dibujo.Linea(SD, Pluma, X, Y + mvarAuxCarro1, X - mvarApoyo, Y + mvarApoyo + mvarAuxCarro1, "")
                Dibujo.Linea(SD, Pluma, X - _EscalaDibujoApoyo, Y + mvarAuxCarro1, X - mvarApoyo1, Y + mvarApoyo + mvarAuxCarro1, "")
                Dibujo.Linea(SD, Pluma, X + _EscalaDibujoApoyo, Y + mvarAuxCarro1, X - _EscalaDibujoApoyo, Y + mvarApoyo + mvarAuxCarro1, "")
                Dibujo.Linea(SD, Pluma, X - mvarApoyo, Y + mvarAuxCarro1, X - mvarApoyo2, Y + mvarApoyo + mvarAuxCarro1, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo, Y + mvarAuxCarro1, X, Y + mvarApoyo + mvarAuxCarro1, "")
                Dibujo.Linea(SD, Pluma, X - mvarApoyo1, Y + mvarAuxCarro1, X - mvarApoyo2, Y + _EscalaDibujoApoyo + mvarAuxCarro1, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo1, Y + mvarAuxCarro1, X + _EscalaDibujoApoyo, Y + mvarApoyo + mvarAuxCarro1, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo2, Y + mvarAuxCarro1, X + mvarApoyo, Y + mvarApoyo + mvarAuxCarro1, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo2, Y + _EscalaDibujoApoyo + mvarAuxCarro1, X + mvarApoyo1, Y + mvarApoyo + mvarAuxCarro1, "")
                ' The wheels sit at X-5 and X+5 at Y+15 with radius 5, half of mvarAuxCarro.
                If PonerCarro Then
                    Dibujo.Circulo(SD, Pluma, X - _EscalaDibujoApoyo, Y + mvarApoyo1, mvarAuxCarro / 2, False)
                    Dibujo.Circulo(SD, Pluma, X + _EscalaDibujoApoyo, Y + mvarApoyo1, mvarAuxCarro / 2, False)
                End If
            Catch ex As Exception

            End Try
        End Sub


        ''' <summary>
        ''' The support is drawn on its side: the bar at X+20 spans Z-20 to Z+20, and two wheels of
        ''' radius 5 sit at (X+15, Z-5) and (X+15, Z+5).
        ''' </summary>
        Public Shared Sub DIB_APOYO_VERTIC(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                          ByVal Z As Double)
            Try
                Dim mvarApoyo As Double = 2 * _EscalaDibujoApoyo
                Dim mvarApoyo1 As Double = 3 * _EscalaDibujoApoyo
                Dim mvarApoyo2 As Double = 4 * _EscalaDibujoApoyo
                Dim mvarRotula As Double
                ' Inicializar variables
                mvarRotula = mvarApoyo

                Dibujo.Linea(SD, Pluma, X, Z, X + mvarApoyo, Z + mvarApoyo, "")

                Dibujo.Linea(SD, Pluma, X + mvarApoyo, Z - mvarApoyo, "")

                Dibujo.Linea(SD, Pluma, X, Z, "")

                Dibujo.Linea(SD, Pluma, X + mvarApoyo2, Z + mvarApoyo2, X + mvarApoyo2, Z - mvarApoyo2, "")
                Dibujo.Circulo(SD, Pluma, X + mvarApoyo1, Z + _EscalaDibujoApoyo, mvarRotula / 2, False)
                Dibujo.Circulo(SD, Pluma, X + mvarApoyo1, Z - _EscalaDibujoApoyo, mvarRotula / 2, False)
            Catch ex As Exception

            End Try
        End Sub

        Public Shared Sub DRAW_HORIZ_SPRING(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                           ByVal Z As Double)
            Try
                Dim mvarMedioApoyo, mvarAux1 As Double
                Dim i As Short
                Dim mvarApoyo1 As Double = 5 * _EscalaDibujoApoyo
                Dim mvarApoyo2 As Double = 4 * _EscalaDibujoApoyo


                mvarMedioApoyo = 2 * _EscalaDibujoApoyo
                Dibujo.X = X
                Dibujo.Y = Z
                ' Same zigzag as DRAW_VERT_SPRING with the axes swapped: X steps 3 units per
                ' stroke while Z alternates ±5. The bar at X+25 spans Z-10 to Z+10.
                For i = 0 To 8
                    mvarAux1 = _EscalaDibujoApoyo * ((-1) ^ i)
                    Dibujo.Linea(SD, Pluma, X + _EscalaDibujoApoyo * 0.6 * i, Z + mvarAux1, "")
                Next
                Dibujo.Linea(SD, Pluma, X + mvarApoyo1, Z - mvarMedioApoyo, X + mvarApoyo1, Z + mvarMedioApoyo, "")
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Two circles of radius 5 at (X+5, Z±5), a line at X spanning Z-15 to Z+15, and a line at
        ''' X+10 spanning Z-20 to Z+20.
        ''' </summary>
        Public Shared Function EmpotramientoVertical(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double, ByVal Z As Double) As Boolean
            Try
                Dim mvarMedioApoyo As Double = 2 * _EscalaDibujoApoyo
                Dim mvarMedMedApo As Double = mvarMedioApoyo / 2
                Dim mvarApoyo As Double = 3 * _EscalaDibujoApoyo
                Dim mvarApoyo1 As Double = 4 * _EscalaDibujoApoyo

                Dibujo.Circulo(SD, Pluma, X + mvarMedMedApo, Z + mvarMedMedApo, mvarMedMedApo, False)
                Dibujo.Circulo(SD, Pluma, X + mvarMedMedApo, Z - mvarMedMedApo, mvarMedMedApo, False)
                Dibujo.Linea(SD, Pluma, X, Z - mvarApoyo, X, Z + mvarApoyo, "")
                Dibujo.Linea(SD, Pluma, X + mvarMedioApoyo, Z - mvarApoyo1, X + mvarMedioApoyo, Z + mvarApoyo1, "")
            Catch ex As Exception

            End Try
        End Function

        Public Shared Sub DIB_EMPOTRA_HORIZ(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                           ByVal Z As Double, Optional ByVal PonerCarro As Boolean = False)
            Try

                Dim mvarMedioApoyo As Double = 2 * _EscalaDibujoApoyo
                Dim mvarMedMedApo As Double = mvarMedioApoyo / 2
                Dim mvarApoyo As Double = 3 * _EscalaDibujoApoyo
                Dim mvarApoyo1 As Double = 4 * _EscalaDibujoApoyo


                ' The wheels (radius 5 at X-5 and X+5, Z+5) and their 30-unit axle line are drawn
                ' first. Z is then moved 10 units down so the base bar and hatching sit below
                ' them. Z is ByVal, so the caller's value is unchanged.
                If PonerCarro Then
                    Dibujo.Circulo(SD, Pluma, X - mvarMedMedApo, Z + mvarMedMedApo, mvarMedMedApo, False)
                    Dibujo.Circulo(SD, Pluma, X + mvarMedMedApo, Z + mvarMedMedApo, mvarMedMedApo, False)
                    Dibujo.Linea(SD, Pluma, X - mvarApoyo, Z, X + mvarApoyo, Z, "")
                    Z = Z + mvarMedioApoyo
                End If

                ' The base bar spans X-20 to X+20, and each hatch stroke reaches at most 10 units
                ' past it.
                Dibujo.Linea(SD, Pluma, X - mvarApoyo1, Z, X + mvarApoyo1, Z, "")
                Dibujo.Linea(SD, Pluma, X, Z, X - mvarMedioApoyo, Z + mvarMedioApoyo, "")
                Dibujo.Linea(SD, Pluma, X - _EscalaDibujoApoyo, Z, X - mvarApoyo, Z + mvarMedioApoyo, "")
                Dibujo.Linea(SD, Pluma, X + _EscalaDibujoApoyo, Z, X - _EscalaDibujoApoyo, Z + mvarMedioApoyo, "")
                Dibujo.Linea(SD, Pluma, X - mvarMedioApoyo, Z, X - mvarApoyo1, Z + mvarMedioApoyo, "")
                Dibujo.Linea(SD, Pluma, X + mvarMedioApoyo, Z, X, Z + mvarMedioApoyo, "")
                Dibujo.Linea(SD, Pluma, X - mvarApoyo, Z, X - mvarApoyo1, Z + _EscalaDibujoApoyo, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo, Z, X + _EscalaDibujoApoyo, Z + mvarMedioApoyo, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo1, Z, X + mvarMedioApoyo, Z + mvarMedioApoyo, "")
                Dibujo.Linea(SD, Pluma, X + mvarApoyo1, Z + _EscalaDibujoApoyo, X + mvarApoyo, Z + mvarMedioApoyo, "")
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' The first line runs from (X, Z+5) to (X+10, Z+5). The later calls use half-scale (2.5)
        ''' and quadruple-scale (20) offsets.
        ''' </summary>
        Public Shared Sub DRAW_3dSupport(ByRef SD As System.Drawing.Graphics, ByRef Pluma As System.Drawing.Pen, ByVal X As Double,
                                        ByVal Z As Double)
            Try
                Dim mvMedioApoyo As Double = _EscalaDibujoApoyo * 2
                Dim mvMedApoyo As Double = _EscalaDibujoApoyo / 2
                Dim mvApoyo As Double = 4 * _EscalaDibujoApoyo
                Dibujo.Linea(SD, Pluma, X, Z + _EscalaDibujoApoyo, X + mvMedioApoyo, Z + _EscalaDibujoApoyo, "")

                Dibujo.Linea(SD, Pluma, X + mvMedApoyo, Z + mvApoyo, "")
                Dibujo.Linea(SD, Pluma, X - mvMedApoyo, Z + mvApoyo, "")
                Dibujo.Linea(SD, Pluma, X - mvMedioApoyo, Z + _EscalaDibujoApoyo, "")
                Dibujo.Linea(SD, Pluma, X, Z + _EscalaDibujoApoyo, "")
            Catch ex As Exception

            End Try
        End Sub
    End Class
End Class
