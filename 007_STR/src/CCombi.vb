' Stores one load combination's settings and elements, and caches its second-order (PDelta)
' results. GrabarResultadosPDelta fills the result arrays from a ClEstructura when
' CalcularSegundoOrden is set, and clears them otherwise. DimeEsfuerzosPDelta, DimeDeformadaPDelta
' and DimeReaccionesPDelta read those arrays back. They return False until _CalculadoSegundoOrden
' has been set by a successful recording. BorrarDatosPDelta drops the arrays and resets that flag.
Imports SW.Util

Public Class CCombi

    Dim _Nombre As String
    Dim _DimSoportes As Boolean
    Dim _DimZapatas As Boolean
    Dim _DimVigas As Boolean
    Dim _ColCombiElem As ColCombiElem
    Dim _TipoCombinacion As String
    Dim _CalcularSegundoOrden As Boolean
    Dim _CalculadoSegundoOrden As Boolean

    ''' <summary>
    ''' Indexed (bar, degree of freedom 1..GDL, sample point 1..NPI+1); index 0 of each dimension is
    ''' never written.
    ''' </summary>
    Dim EsfPDeltaMax(,,) As Double
    Dim EsfPDeltaMin(,,) As Double
    ''' <summary>
    ''' Indexed (bar, displacement component 1..3, sample point 1..NPI+1).
    ''' </summary>
    Dim DefPDeltaMax(,,) As Double
    Dim DefPDeltaMin(,,) As Double
    ''' <summary>
    ''' Flat index GDL*(node-1)+dof, the same position that DimeReaccionesPDelta receives as PosGDL.
    ''' </summary>
    Dim ReaccPDeltaMax() As Double

    Dim ReaccPDeltaMin() As Double

    Property CalculadoSegundoOrden() As Boolean
        Get
            CalculadoSegundoOrden = _CalculadoSegundoOrden
        End Get
        Set(ByVal Value As Boolean)
            _CalculadoSegundoOrden = Value
        End Set
    End Property


    Property CalcularSegundoOrden() As Boolean
        Get
            CalcularSegundoOrden = _CalcularSegundoOrden
        End Get
        Set(ByVal Value As Boolean)
            _CalcularSegundoOrden = Value
        End Set
    End Property

    Property TipoCombinacion() As String
        Get
            Return (_TipoCombinacion)
        End Get
        Set(ByVal Value As String)
            _TipoCombinacion = Value
        End Set
    End Property
    Property ColCombiElem() As ColCombiElem
        Get
            ' Created on first read, so this getter never returns Nothing even after being set to
            ' Nothing.
            If _ColCombiElem Is Nothing Then _ColCombiElem = New ColCombiElem
            Return (_ColCombiElem)
        End Get
        Set(ByVal Value As ColCombiElem)
            _ColCombiElem = Value
        End Set
    End Property

    Property DimVigas() As Boolean
        Get
            Return (_DimVigas)
        End Get
        Set(ByVal Value As Boolean)
            _DimVigas = Value
        End Set
    End Property


    Property DimSoportes() As Boolean
        Get
            Return (_DimSoportes)
        End Get
        Set(ByVal Value As Boolean)
            _DimSoportes = Value
        End Set
    End Property
    Property DimZapatas() As Boolean
        Get
            Return (_DimZapatas)
        End Get
        Set(ByVal Value As Boolean)
            _DimZapatas = Value
        End Set
    End Property

    Property Nombre() As String
        Get
            Return (_Nombre)
        End Get
        Set(ByVal Value As String)
            _Nombre = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns True as soon as any element has Tipo 1. With no such element, or after an error is
    ''' shown, it falls through and returns the default False.
    ''' </summary>
    Public Function TieneEnvolventes() As Boolean
        Try
            Dim I, _Count As Integer
            ' Reading through the property creates the collection, so the field used in the loop
            ' is never Nothing.
            _Count = ColCombiElem.Count
            For I = 1 To _Count
                If _ColCombiElem(I).Tipo = 1 Then Return (True)
            Next
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function GrabarResultadosPDelta(ByRef Estr As ClEstructura, ByVal NumeroCombinacion As Integer) As Boolean
        Try


            ' When second order is not requested, the old arrays are discarded so no stale results
            ' can be read.
            If _CalcularSegundoOrden Then

                Dim I, J, K, F, MGlobal, sd, Nu, ZP, Der As Integer
                Dim EsfuerzoMaxCalculo As Double
                Dim EsfuerzoMinCalculo As Double
                Dim EsfuerzoMedCalculo As Double
                Dim X As Double
                Dim D As Double
                Dim NumeroGDL As Integer = Estr.GDL
                Dim NPI As Integer = Estr.NPI
                Dim CB As Integer = Estr.ColBarras.Count
                Dim CN As Integer = Estr.ColNudos.Count

                ' ReDim sizes by upper bound, so slot NPI+1 exists for the bar's end point.
                ReDim EsfPDeltaMax(CB, NumeroGDL, NPI + 1)
                ReDim EsfPDeltaMin(CB, NumeroGDL, NPI + 1)

                ReDim DefPDeltaMax(CB, 3, NPI + 1)
                ReDim DefPDeltaMin(CB, 3, NPI + 1)

                ReDim ReaccPDeltaMax(NumeroGDL * CN)
                ReDim ReaccPDeltaMin(NumeroGDL * CN)


                Dim EsfMinC, EsfMaxC As Double
                Dim L, IX, IY As Double
                'ESFUERZOS
                For J = 1 To CB
                    For I = 1 To NumeroGDL
                        ' Finds the position K whose OrdG value is I; if none matches, K ends at
                        ' 7. Results are stored under I, and DimeEsfuerzosPDelta later reads them
                        ' through OrdG(Ley).
                        K = 1
                        Do
                            If Estr.OrdG(K) = I Then Exit Do
                            K = K + 1
                        Loop Until K > 6
                        For F = 1 To NPI + 1
                            ' Evenly spaced sample positions; with NPI=4 and L=2, F=1..5 gives X =
                            ' 0, 0.5, 1, 1.5, 2.
                            X = (F - 1) * Estr.ColBarras.Item(J).L / NPI
                            Estr.DimeValorEsfuerzoPunto(EsfMaxC, EsfMinC, 2, NumeroCombinacion, K, J, X, 0, 0, False, 0, 0, "", "")
                            EsfPDeltaMax(J, I, F) = EsfMaxC
                            EsfPDeltaMin(J, I, F) = EsfMinC
                        Next F
                    Next I
                Next J
                'DESPLAZAMIENTOS
                Dim DespMinC() As Double
                Dim DespMaxC() As Double
                For J = 1 To CB
                    IX = Estr.Barra_Inercia(J, 5)
                    IY = Estr.Barra_Inercia(J, 6)
                    For F = 1 To NPI + 1
                        X = (F - 1) * Estr.ColBarras.Item(J).L / NPI
                        I = 1
                        Do
                            ReDim DespMaxC(3)
                            ReDim DespMinC(3)
                            Estr.DimeValorMovimientoPunto(DespMaxC, DespMinC, I, 2, NumeroCombinacion, 0, J, X, IX, IY, False)
                            DefPDeltaMax(J, I, F) = DespMaxC(I)
                            DefPDeltaMin(J, I, F) = DespMinC(I)
                            I = I + 1
                        Loop Until I > 3
                    Next F
                Next J
                'REACCIONES
                Dim ReaccMinC, ReaccMaxC As Double
                For K = 1 To CN
                    For I = 1 To NumeroGDL
                        ' Example: with NumeroGDL=6, node K=3 and I=2, the flat slot is F=14.
                        F = NumeroGDL * (K - 1) + I
                        ' Slots where CalcReaccion returns False keep the zero that ReDim gave
                        ' them.
                        If Estr.CalcReaccion(F, 2, NumeroCombinacion, ReaccMaxC, ReaccMinC) Then
                            ReaccPDeltaMax(F) = ReaccMaxC
                            ReaccPDeltaMin(F) = ReaccMinC
                        End If
                    Next I
                Next K
            Else
                BorrarDatosPDelta()
            End If

            ' The flag is set only after all three loops finish; an exception skips this line and
            ' the function returns False.
            _CalculadoSegundoOrden = _CalcularSegundoOrden
            Return (True)

        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Function
    ''' <summary>
    ''' Resets the flag so that every Dime…PDelta method returns False with zeroed outputs until
    ''' results are recorded again.
    ''' </summary>
    Public Function BorrarDatosPDelta() As Boolean
        Try
            EsfPDeltaMax = Nothing
            EsfPDeltaMin = Nothing
            DefPDeltaMax = Nothing
            DefPDeltaMin = Nothing
            ReaccPDeltaMax = Nothing
            ReaccPDeltaMin = Nothing
            _CalculadoSegundoOrden = False

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function
    Public Function DimeEsfuerzosPDelta(ByRef Estr As ClEstructura, ByVal Ley As Integer, ByVal Barra As Integer, ByVal XCalculo As Double, ByRef RespVVMax As Double, ByRef RespVVMin As Double) As Boolean
        Try
            RespVVMax = 0
            RespVVMin = 0
            If _CalculadoSegundoOrden Then
                ' Picks the nearest sample point, using CInt rounding. With NPI=4, L=2 and X=0.8:
                ' 1+1.6=2.6, which gives point 3 (X=1.0).
                Dim I As Integer = CInt(1 + XCalculo * Estr.NPI / Estr.ColBarras.Item(Barra).L)
                ' Ley is mapped through OrdG to match how GrabarResultadosPDelta stored each
                ' degree of freedom.
                RespVVMax = EsfPDeltaMax(Barra, Estr.OrdG(Ley), I)
                RespVVMin = EsfPDeltaMin(Barra, Estr.OrdG(Ley), I)
                Return (True)
            Else
                Return (False)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Has no Try block, so an out-of-range Barra or Ley raises to the caller. Ley is used directly
    ''' as displacement component 1..3.
    ''' </summary>
    Public Function DimeDeformadaPDelta(ByRef Estr As ClEstructura, ByVal Ley As Integer, ByVal Barra As Integer, ByVal XCalculo As Double, ByRef RespDMax As Double, ByRef RespDMin As Double) As Boolean
        RespDMax = 0
        RespDMin = 0
        If _CalculadoSegundoOrden Then
            Dim I As Integer = CInt(1 + XCalculo * Estr.NPI / Estr.ColBarras.Item(Barra).L)
            RespDMax = DefPDeltaMax(Barra, Ley, I)
            RespDMin = DefPDeltaMin(Barra, Ley, I)
            Return (True)
        Else
            Return (False)
        End If
    End Function
    ''' <summary>
    ''' PosGDL must be the flat index built in GrabarResultadosPDelta, that is, GDL*(node-1)+dof.
    ''' </summary>
    Public Function DimeReaccionesPDelta(ByRef PosGDL As Integer, ByRef RespRMax As Double, ByRef RespRMin As Double) As Boolean
        Try
            RespRMax = 0
            RespRMin = 0
            If _CalculadoSegundoOrden Then

                RespRMax = ReaccPDeltaMax(PosGDL)
                RespRMin = ReaccPDeltaMin(PosGDL)
                Return (True)
            Else
                Return (False)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
End Class
