' Fills the diagram arrays held by the structure object. Leyes_a_Calcular uses the law code, the
' state type and the state number to decide which X, Y and Z maximum and minimum arrays exist, and
' sets the matching flags. Calc_Diagram_LI then fills the Z maximum array with influence-line
' values for a fixed point, read from the unit-load states that follow Est_ini. LeyTensionesX and
' DameTensiones give the maximum and minimum normal stress at a fibre of a section from axial
' force and bending moment. Envelopes and combinations are resolved by calling LeyTensionesX again
' on their members.
Option Strict Off
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports MITEVEX
Imports System.Windows.Forms
Imports STR.Clases
Imports EVROLIN

Module ModDiagramas

#Region "Diagramas calculados en planos de carga - Calc_Diagram_LI"
    Public Sub Calc_Diagram_LI(ByRef Estr As ClEstructura, ByVal Ley As Integer,
                               ByVal num_b As Integer, ByVal xx As Double, ByVal Est_ini As Integer)
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Variables de trabajo
            Dim j As Integer
            Dim I As Integer
            Dim Sup As Double
            Dim Inf As Double
            Dim indice_eje As Integer
            Dim est As Integer
            Dim Mom As Double
            Dim Ihip As Integer

            indice_eje = Estr.LeyDeformadaDireccion

            'Crea los vectores resultado general de la barra BN
            'Y recoge datos nº de fracciones e inicialización en niveles.
            j = Estr.NPI 'Fracciones
            ' Law code 9 allocates only VECT_ZMAX, sized bars by NPI so its second index runs from
            ' 0 to NPI. The state type and number are ignored for this code.
            Leyes_a_Calcular(Estr, Estr.ColBarras.Count, 0, 0, 9, j) ' j=Fracciones ó  Nº de puntos en el diagrama.

            j = 0
            For I = 1 To Estr.ColBarras.Count
                If Estr.ColBarras.Item(I).Selected = True Then
                    Sup = Estr.Barra_Inercia(I, 5)
                    Inf = Estr.Barra_Inercia(I, 6)

                    ' j counts selected bars only, so the states after Est_ini must hold NPI + 1
                    ' unit-load states per selected bar, in ascending bar order. This matches the
                    ' NPI + 1 states that Generar_Cargas_LI appends per bar.
                    j = j + 1
                    ' Ihip = Est_ini + (j - 1) * (NPI + 1) + est + 1. With Est_ini = 10, NPI = 4,
                    ' the second selected bar and point 3, Ihip = 10 + 5 + 3 + 1 = 19.
                    For est = 0 To Estr.NPI
                        ' Posición en el arreglo de resultados
                        Ihip = Est_ini + (j - 1) * (Estr.NPI + 1) + est + 1

                        Select Case Ley
                            Case 0  'DEFORMADA

                                Dim D(3) As Double 'tres dimensiones del vector de deformaciones
                                Dim G(3) As Double 'tres dimensiones del vector de rotaciones
                                ' Displacement and rotation at the fixed point for state Ihip.
                                ' Only component indice_eje, taken from LeyDeformadaDireccion, is
                                ' stored.
                                Estr.DimeValorMovimientoPunto(D, G, 0, 0, Ihip, Est_ini, num_b, xx, Sup, Inf, False)
                                Estr.VECT_ZMAX(I, est) = D(indice_eje) 'Eje_Z-Global, 2 si queremos ver Iz, vert

                            Case 1 To 6 'ESFUERZOS MATRICIALES EN TRAMO
                                ' The force is the in-span part of state Ihip plus the part from
                                ' the solved displacements. The latter are indexed from Est_ini as
                                ' in CARGAS_EQ_LI, so state 19 reads solution column 9 when
                                ' Est_ini is 10.
                                Mom = Estr.ValorEmpLey(Ihip, Ley, num_b, xx, False)  'Para conocer la función.
                                Mom = Mom + Estr.DimeValorEsfuerzoPunto_DebidoMatricial(Ihip - Est_ini, Ley, num_b, xx)

                                Estr.VECT_ZMAX(I, est) = Mom
                        End Select
                    Next est

                Else
                    ' No está seleccionada la barra, pone toda a ceros...
                    For est = 0 To Estr.NPI

                        Estr.VECT_ZMAX(I, est) = 0

                    Next est

                End If
            Next I
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Allocates and flags the diagram arrays for a law. Codes 7 and 8 use Z maximum and minimum,
    ''' and 9 uses only Z maximum. For 1 to 6 and 10, Est = 0 clears every flag and array and
    ''' returns. Otherwise Tipo 0 allocates only maximum arrays, Tipo 1 to 3 also minimum arrays,
    ''' and any other Tipo behaves as 0. Laws 1, 3, 4 and 5 use Z, 2 and 6 use Y, and 10 uses X, Y
    ''' and Z; other law codes leave everything unchanged. ReDim starts each array at zero, sized 0
    ''' to NumeroBarras by 0 to NumeroDivisiones.
    ''' </summary>
    Public Sub Leyes_a_Calcular(ByRef Estr As ClEstructura, ByRef NumeroBarras As Integer,
                                ByRef Tipo As Integer, ByRef Est As Integer, ByRef Ley As Integer, ByRef NumeroDivisiones As Integer)

        Dim M As Boolean

        Select Case Ley
            Case 7, 8 'Deformada
                Estr.LEY_ZMAX = True
                Estr.LEY_ZMIN = True
                Estr.LEY_YMAX = False
                Estr.LEY_YMIN = False
                Estr.LEY_XMAX = False
                Estr.LEY_XMIN = False
                ReDim Estr.VECT_ZMAX(NumeroBarras, NumeroDivisiones)
                ReDim Estr.VECT_ZMIN(NumeroBarras, NumeroDivisiones)
                Estr.VECT_YMAX = Nothing
                Estr.VECT_YMIN = Nothing
                Estr.VECT_XMAX = Nothing
                Estr.VECT_XMIN = Nothing

            Case 9 'Deformada
                Estr.LEY_ZMAX = True
                Estr.LEY_ZMIN = False
                Estr.LEY_YMAX = False
                Estr.LEY_YMIN = False
                Estr.LEY_XMAX = False
                Estr.LEY_XMIN = False
                ReDim Estr.VECT_ZMAX(NumeroBarras, NumeroDivisiones)
                Estr.VECT_ZMIN = Nothing
                Estr.VECT_YMAX = Nothing
                Estr.VECT_YMIN = Nothing
                Estr.VECT_XMAX = Nothing
                Estr.VECT_XMIN = Nothing

            Case 1 To 6, 10 'Esfuerzos matriciales

                Select Case Est
                    Case 0
                        Estr.LEY_ZMAX = 0
                        Estr.LEY_ZMIN = 0
                        Estr.LEY_YMAX = 0
                        Estr.LEY_YMIN = 0
                        Estr.LEY_XMAX = 0
                        Estr.LEY_XMIN = 0
                        Estr.VECT_ZMAX = Nothing
                        Estr.VECT_ZMIN = Nothing
                        Estr.VECT_YMAX = Nothing
                        Estr.VECT_YMIN = Nothing
                        Estr.VECT_XMAX = Nothing
                        Estr.VECT_XMIN = Nothing

                        Exit Sub
                    Case Else
                End Select

                Select Case Tipo
                    Case 0 'de hipótesis
                        ' M selects whether minimum arrays are also allocated; it stays False for
                        ' any Tipo not listed.
                        M = False 'lógica de signo máximo
                    Case 1, 2, 3 ' de envolvente , combinación ó envolvente de combinaciones,
                        M = True 'lógica de signo máximo y mínimo
                End Select

                Select Case Ley
                    Case 1, 3 To 5  'N, T, M, Q

                        Estr.LEY_ZMAX = True
                        ReDim Estr.VECT_ZMAX(NumeroBarras, NumeroDivisiones)

                        If M = True Then
                            Estr.LEY_ZMIN = True
                            ReDim Estr.VECT_ZMIN(NumeroBarras, NumeroDivisiones)
                        Else
                            Estr.LEY_ZMIN = False
                            Estr.VECT_ZMIN = Nothing
                        End If
                        Estr.LEY_YMAX = False
                        Estr.LEY_YMIN = False
                        Estr.VECT_YMAX = Nothing
                        Estr.VECT_YMIN = Nothing
                        Estr.LEY_XMAX = False
                        Estr.LEY_XMIN = False
                        Estr.VECT_XMAX = Nothing
                        Estr.VECT_XMIN = Nothing

                    Case 2, 6 'Zy ó My
                        Estr.LEY_XMAX = False
                        Estr.LEY_XMIN = False
                        Estr.VECT_XMAX = Nothing
                        Estr.VECT_XMIN = Nothing
                        Estr.LEY_ZMAX = False
                        Estr.LEY_ZMIN = False
                        Estr.VECT_ZMAX = Nothing
                        Estr.VECT_ZMIN = Nothing
                        Estr.LEY_YMAX = True
                        ReDim Estr.VECT_YMAX(NumeroBarras, NumeroDivisiones)
                        If M = True Then
                            Estr.LEY_YMIN = True
                            ReDim Estr.VECT_YMIN(NumeroBarras, NumeroDivisiones)
                        Else
                            Estr.LEY_YMIN = False
                            Estr.VECT_YMIN = Nothing
                        End If

                    Case 10 ' Axil + cortante + Flector
                        Estr.LEY_XMAX = True
                        ReDim Estr.VECT_XMAX(NumeroBarras, NumeroDivisiones)

                        If M = True Then
                            Estr.LEY_XMIN = True
                            ReDim Estr.VECT_XMIN(NumeroBarras, NumeroDivisiones)
                        Else
                            Estr.LEY_XMIN = False
                            Estr.VECT_XMIN = Nothing
                        End If

                        Estr.LEY_ZMAX = True
                        ReDim Estr.VECT_ZMAX(NumeroBarras, NumeroDivisiones)
                        If M = True Then
                            Estr.LEY_ZMIN = True
                            ReDim Estr.VECT_ZMIN(NumeroBarras, NumeroDivisiones)
                        Else
                            Estr.LEY_ZMIN = False
                            Estr.VECT_ZMIN = Nothing
                        End If
                        Estr.LEY_YMAX = True
                        ReDim Estr.VECT_YMAX(NumeroBarras, NumeroDivisiones)
                        If M = True Then
                            Estr.LEY_YMIN = True
                            ReDim Estr.VECT_YMIN(NumeroBarras, NumeroDivisiones)
                        Else
                            Estr.LEY_YMIN = False
                            Estr.VECT_YMIN = Nothing
                        End If

                End Select
        End Select

    End Sub


#Region "Tensiones en flexión compuesta"

    'December 9, 2010  Cálculo de tensiones
    Public Sub LeyTensionesX(ByRef Estr As ClEstructura,
                       ByRef VVMax As Double, ByRef VVMin As Double,
                       ByRef Tipo As Integer, ByRef Est As Integer, ByRef Fibra As Integer,
                       ByRef Ib As Integer, ByRef XCalc As Double,
                       ByRef Canto As Double, ByRef Ysup As Double, ByRef Yinf As Double,
                       ByRef ASecc As Double, ByRef ISecc As Double)


        ' Returns in VVMax and VVMin the extreme normal stresses at fibre Fibra of bar Ib at XCalc
        ' for state Est of type Tipo: 0 hypothesis, 1 envelope, 2 combination, 3 envelope of
        ' combinations. Types 1 to 3 call this method again on their members and merge the
        ' results, so nesting continues until type 0 is reached.
        Dim Nmax As Double, Nmin As Double, Mmax As Double, Mmin As Double
        Dim i As Integer
        Dim Primero As Integer
        Dim CEnvCombElem As CEnvCombElem
        Dim CombiElem As CCombiElem
        Dim CEnvolElem As CEnvolElem

        Try
            'Inicialización máximos
            VVMax = 0
            VVMin = 0

            ' A section with non-positive area or inertia returns zero stresses, which also keeps
            ' the divisions in DameTensiones from dividing by zero.
            If ASecc <= 0 Then Exit Sub
            If ISecc <= 0 Then Exit Sub

            Select Case Tipo
                ' Axial force comes from law 1, and the moment from law 5 for fibres 1 and 2 or
                ' from law 6 for fibres 3 and 4.
                Case 0  'DE HIPÓTESIS
                    '/////////////////////////////////////////////
                    'Tomamos como punteros las propiedades de la barra
                    'que ya tenemos calculadas...seleccionamos entre
                    'los extremos (inicio o final) que interesen.
                    '/////////////////////////////////////////////

                    Estr.DimeValorEsfuerzoPunto(Nmax, Nmin, Tipo, Est, 1, Ib, XCalc, 0, 0, False, 0, 0)
                    Select Case Fibra
                        Case 1, 2 'Dirección de la flexión en positivo (superior, inferior)
                            Call Estr.DimeValorEsfuerzoPunto(Mmax, Mmin, Tipo, Est, 5, Ib, XCalc, 0, 0, False, 0, 0)
                        Case 3, 4 'Dirección de la flexión en negativo (inferior, superior)
                            Call Estr.DimeValorEsfuerzoPunto(Mmax, Mmin, Tipo, Est, 6, Ib, XCalc, 0, 0, False, 0, 0)
                    End Select

                    'Devolver tensiones max y mínimas
                    DameTensiones(VVMax, VVMin, Nmax, Nmin, Mmax, Mmin, Fibra, ASecc, ISecc, Ysup, Yinf)

                Case 1
                    For Each CEnvolElem In Estr.ColEnvol(Est).ColEnvolElem
                        LeyTensionesX(Estr, Nmax, Nmin, 0, CEnvolElem.Estado, Fibra, Ib, _
                                      XCalc, Canto, Ysup, Yinf, ASecc, ISecc)
                        ' The first member seeds both extremes, so the envelope is the largest
                        ' maximum and the smallest minimum rather than a comparison against the
                        ' initial zero. Primero is local and starts at 0 on each call.
                        If Primero = 0 Then
                            Primero = -1
                            VVMax = Nmax : VVMin = Nmin
                        Else
                            If Nmax > VVMax Then VVMax = Nmax
                            If Nmin < VVMin Then VVMin = Nmin
                        End If
                    Next

                Case 2
                    For i = 1 To Estr.ColCombi(Est).ColCombiElem.Count
                        CombiElem = Estr.ColCombi(Est).ColCombiElem(i)
                        With CombiElem
                            ' Members with factor 0 are skipped; the others add factor times their
                            ' extremes. For example, factors 1.35 and 1.5 with maxima 10 and 4
                            ' give 13.5 + 6 = 19.5. Maxima and minima are summed separately
                            ' whatever the sign of the factor.
                            If .FactorCombinacion <> 0 Then
                                LeyTensionesX(Estr, Nmax, Nmin, .Tipo, .Elem, Fibra, Ib, _
                                              XCalc, Canto, Ysup, Yinf, ASecc, ISecc)
                                VVMax = VVMax + .FactorCombinacion * Nmax : VVMin = VVMin + .FactorCombinacion * Nmin
                            End If
                        End With
                    Next
                Case 3
                    For i = 1 To Estr.ColCEnvComb(Est).ColCEnvCombElem.Count
                        CEnvCombElem = Estr.ColCEnvComb(Est).ColCEnvCombElem(i)
                        With CEnvCombElem
                            ' Each member combination is resolved as type 2 and then enveloped as
                            ' in type 1.
                            LeyTensionesX(Estr, Nmax, Nmin, 2, .Combi, Fibra, Ib, _
                                          XCalc, Canto, Ysup, Yinf, ASecc, ISecc)
                            If Primero = 0 Then
                                Primero = -1
                                VVMax = Nmax : VVMin = Nmin
                            Else
                                If Nmax > VVMax Then VVMax = Nmax
                                If Nmin < VVMin Then VVMin = Nmin
                            End If
                        End With
                    Next
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Combines axial and bending stress at the chosen fibre. Fibres 1 and 3 use Ysup and subtract
    ''' the moment term, so the smallest moment gives the largest stress; fibres 2 and 4 use Yinf
    ''' and add it. Example for fibre 1 with N = 100, A = 0.01, moments 5 and -3, Ysup = 0.1 and I =
    ''' 0.0001: VVMax = 10000 + 3000 = 13000 and VVMin = 10000 - 5000 = 5000. Any other fibre leaves
    ''' both outputs unchanged.
    ''' </summary>
    Private Sub DameTensiones(ByRef VVMax As Double, ByRef VVMin As Double, ByRef Nmax As Double, ByRef Nmin As Double,
                              ByRef Mmax As Double, ByRef MMin As Double, ByRef Fibra As Integer,
                              ByRef ASecc As Double, ByRef ISecc As Double, ByRef Ysup As Double, ByRef Yinf As Double)

        ' Sigma = -N/A -+ M*Y/I
        Select Case Fibra
            Case 1, 3 'Dirección de la flexión en positivo (superior, inferior)
                'Diagrama de tensiones máximas
                VVMax = Nmax / ASecc - MMin * Ysup / ISecc
                'Diagrama de tensiones mínimas
                VVMin = Nmin / ASecc - Mmax * Ysup / ISecc
                '///////////////////////////////////////////////////////////////
            Case 2, 4 'Dirección de la flexión en negativo (inferior, superior)
                'Diagrama de tensiones máximas
                VVMax = Nmax / ASecc + Mmax * Yinf / ISecc
                'Diagrama de tensiones mínimas
                VVMin = Nmin / ASecc + MMin * Yinf / ISecc
        End Select

    End Sub
#End Region
End Module
