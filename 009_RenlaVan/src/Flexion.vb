' Sizes the longitudinal bending reinforcement of a concrete member with an I, T or rectangular
' section, and holds its bar diameters, covers and minimum-area rules as properties.
' AsignaPropiedades loads the material, the design situation and those properties in a fixed
' order, and several setters recompute covers, RL or the montaje area as they run. Seccion must be
' set before any Calcula method, because each one reads the first contour of the section. Each
' Calcula method swaps the tension and compression diameters for a negative moment and iterates
' the bar count until it stops changing. It then raises the areas to their minimums and turns them
' into bar counts, a dominio and an ultimate curvature, and finally undoes the swap.
Option Strict Off
Option Explicit On
Imports BelreMex.EHE08
Imports JaldaFen.ClSeccion
Imports JaldaFen.ClArmaduraCorona
Imports JaldaFen.ClArmaduraLineal
Imports JaldaFen
Imports TallaVik
Imports StrLib.General

Partial Public Class EHE08
    Partial Public Class ELU
        Partial Public Class Flexion

            ''' <summary>
            ''' Passed unchanged to CalculaArmadura_T and CalculaArmadura as their shear increment
            ''' argument in every Calcula method.
            ''' </summary>
            Public Property IncTCortante As Double
                Get
                    Return mvarIncTcortante
                End Get
                Set(value As Double)
                    mvarIncTcortante = value
                End Set
            End Property
            Public Property DMontaje As Double
                Get
                    Return mvarDMontaje
                End Get
                Set(ByVal value As Double)
                    mvarDMontaje = value
                    ' AsMontaje is rebuilt at once from AreaArmado_cm2(2, diameter), so it always
                    ' follows the last diameter set. The Calcula methods subtract it from both the
                    ' tension and the compression area before counting bars.
                    AsMontaje = AreaArmado_cm2(2, mvarDMontaje)
                End Set
            End Property
            Public Property SepMaxima As Double
                Get
                    Return mvarSepMaxima
                End Get

                Set(ByVal value As Double)
                    mvarSepMaxima = value
                End Set
            End Property
            ''' <summary>
            ''' Lower bound on the bar counts Nt and Nc. Setting TipoElemento to a beam or wall type
            ''' overwrites it with 2, so a custom value must be set after TipoElemento.
            ''' </summary>
            Public Property NMinRedondos As Integer
                Get
                    Return mvarNMinRedondos
                End Get

                Set(ByVal value As Integer)
                    mvarNMinRedondos = value
                End Set
            End Property
            Public Property CoefMinGeoTraccion As Double
                Get
                    Return mvarCoefMinGeoTraccion
                End Get

                Set(ByVal value As Double)
                    mvarCoefMinGeoTraccion = value
                End Set
            End Property
            Public Property CoefMinGeoCompresion As Double
                Get
                    Return mvarCoefMinGeoCompresion
                End Get

                Set(ByVal value As Double)
                    mvarCoefMinGeoCompresion = value
                End Set
            End Property
            ''' <summary>
            ''' When True, the compression area is raised to at least 30 % of the final tension area
            ''' in every Calcula method.
            ''' </summary>
            Public Property MinC30T As Boolean
                Get
                    Return mvarMinC30T
                End Get

                Set(ByVal value As Boolean)
                    mvarMinC30T = value
                End Set
            End Property
            Public Property TipoElemento As BelreMex.EHE08.TipoElemento
                Get
                    Return mvarTipoElemento
                End Get
                Set(ByVal Value As BelreMex.EHE08.TipoElemento)
                    mvarTipoElemento = Value
                    ' Columns and screens get RL as half of SH, and beams and walls get a two-bar
                    ' minimum; other types leave both untouched. Covers are recomputed in every
                    ' case, so SH and the diameters in place at this moment are the ones used.
                    Select Case mvarTipoElemento
                        Case BelreMex.EHE08.TipoElemento.PilaresCompleto,
                            BelreMex.EHE08.TipoElemento.PantallasArmaduraVertical,
                            BelreMex.EHE08.TipoElemento.PantallasArmaduraHorizontalProximidad,
                            BelreMex.EHE08.TipoElemento.PantallasArmaduraHorizontalFloja
                            mvarRL = mvarSH / 2
                        Case BelreMex.EHE08.TipoElemento.VigasCentrales,
                            BelreMex.EHE08.TipoElemento.VigasPunta,
                            BelreMex.EHE08.TipoElemento.Muros
                            mvarNMinRedondos = 2
                    End Select
                    CalculaRecubrimientos()
                End Set
            End Property
            Public Property SV As Double
                Get
                    Return mvarSV
                End Get

                Set(ByVal value As Double)
                    mvarSV = value
                End Set
            End Property
            Public Property SH As Double
                Get
                    ' Besides returning SH, the getter writes mvarRL = SH/2 for VigasCentrales and
                    ' for every type ordered at or after VigasPunta, so just reading SH can change
                    ' RL.
                    SH = mvarSH
                    If mvarTipoElemento = BelreMex.EHE08.TipoElemento.VigasCentrales _
                        Or mvarTipoElemento >= BelreMex.EHE08.TipoElemento.VigasPunta _
                        Then mvarRL = mvarSH / 2
                End Get
                Set(ByVal Value As Double)
                    mvarSH = Value
                End Set
            End Property
            Public Property RL As Double
                Get
                    Return mvarRL
                End Get
                Set(ByVal Value As Double)
                    ' For those same beam types the value passed in is discarded and RL is forced
                    ' to SH/2. For example, SH = 0.30 gives RL = 0.15 whatever was assigned.
                    mvarRL = Value
                    If mvarTipoElemento = BelreMex.EHE08.TipoElemento.VigasCentrales _
                        Or mvarTipoElemento >= BelreMex.EHE08.TipoElemento.VigasPunta _
                        Then mvarRL = mvarSH / 2
                End Set
            End Property
            Public Property RI As Double
                Get
                    Return mvarRI
                End Get
                Set(ByVal Value As Double)
                    mvarRI = Value
                End Set
            End Property
            Public Property DCerco As Double
                Get
                    Return mvarDcerco
                End Get
                Set(ByVal Value As Double)
                    mvarDcerco = Value
                End Set
            End Property
            Public Property DC As Double
                Get
                    Return mvarDC
                End Get
                Set(ByVal Value As Double)
                    mvarDC = Value
                End Set
            End Property
            ''' <summary>
            ''' Tension-side bar diameter in mm. The Calcula methods exchange it with DC while they
            ''' handle a negative moment, and setting it recomputes covers.
            ''' </summary>
            Public Property DT_mm As Double
                Get
                    Return mvarDT_mm
                End Get
                Set(ByVal Value As Double)
                    mvarDT_mm = Value
                    CalculaRecubrimientos()
                End Set
            End Property
            Public Property CalcMinMeca As Boolean
                Get
                    Return mvarCalcMinMeca
                End Get
                Set(ByVal value As Boolean)
                    mvarCalcMinMeca = value
                End Set
            End Property
            Public Property CalcMinGeom As Boolean
                Get
                    Return mvarCalcMinGeom
                End Get
                Set(ByVal value As Boolean)
                    mvarCalcMinGeom = value
                End Set
            End Property
            Public Property Seccion As ClSeccion
                Get
                    Return mvarSeccion
                End Get
                Set(ByVal value As ClSeccion)
                    mvarSeccion = value
                    ' Properties are recalculated on every assignment, so the section's contours
                    ' must be complete beforehand; assigning Nothing fails on this call.
                    Call mvarSeccion.CalcularPropiedades()
                End Set
            End Property
            ''' <summary>
            ''' Returns True only when every assignment succeeds. If any setter throws, the error
            ''' goes to MostrarError and the result keeps its default, False.
            ''' </summary>
            Public Function AsignaPropiedades(ByVal EHE_Mat As BelreMex.CMaterial, ByVal SituacionProyecto As BelreMex.EHE08.TiposSituacion,
                                              ByVal DSup_mm As Double, ByVal DInf_mm As Double, ByVal DCerco_mm As Double,
                                              ByVal DMontaje_mm As Double, ByVal MinimoC30T As Boolean, ByVal MinGeom As Boolean,
                                              ByVal MinMecanic As Boolean, ByVal SeparacionMaxima As Double,
                                              ByVal TipoDeElemento As BelreMex.EHE08.TipoElemento) As Boolean
                Try
                    Material = EHE_Mat
                    _Situacion = SituacionProyecto
                    MinimosManuales = False
                    MinC30T = MinimoC30T
                    ' Runs before the diameters, so the cover recomputation it triggers is
                    ' repeated by DT_mm with the new tension diameter. Any NMinRedondos or RL it
                    ' sets stays in place, because neither is assigned later in this function.
                    TipoElemento = TipoDeElemento
                    CalcMinGeom = MinGeom
                    CalcMinMeca = MinMecanic
                    DC = DSup_mm
                    DT_mm = DInf_mm
                    DCerco = DCerco_mm
                    ' Set near the end so AsMontaje reflects this call's montaje diameter before
                    ' any Calcula method runs.
                    DMontaje = DMontaje_mm
                    SepMaxima = SeparacionMaxima
                    AsignaPropiedades = True
                Catch ex As Exception
                    Call MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Function
            Public Sub CalculaI(ByVal Md_mKN As Double, ByRef Nt As Integer, ByRef Nc As Integer, Optional ByRef As_t As Double = 0, Optional ByRef As_c As Double = 0, Optional ByRef D As Double = 0, Optional ByRef Dp As Double = 0, Optional ByRef Uc_ala_kN As Double = 0, Optional ByRef Uc_alma_kN As Double = 0, Optional ByRef Us1_kN As Double = 0, Optional ByRef Us2_kN As Double = 0, Optional ByRef X_fn As Double = 0, Optional ByRef Domi As Integer = 0, Optional ByRef Curvat As Double = 0, Optional ByRef As1 As Double = 0, Optional ByRef As2 As Double = 0, Optional ByRef Asmm As Double = 0, Optional ByRef Asmg1 As Double = 0, Optional ByRef Asmg2 As Double = 0, Optional ByRef Tipo As Integer = 0, Optional ByRef D_Comprimido_mm As Double = 0, Optional ByVal DefLimiteTraccionHormigon As Double = 0)
                Dim N As Integer
                Dim N1 As Integer
                Dim Iter As Integer
                Dim DAux As Double
                Dim DpAux As Double
                Dim Bc As Double
                Dim H As Double
                Dim Y As Double
                Dim Q As Double
                Dim W As Double
                Dim Ast As Double
                Dim DNueva As Double
                Dim DpNueva As Double
                Try
                    ' For a negative moment the roles of D(2)/D(4) and D(3)/D(5) exchange, the
                    ' moment is made positive, and DC and DT_mm trade places. DAux keeps the old
                    ' DC, and its nonzero value is what later triggers the reverse exchange.
                    With mvarSeccion.ColContornos.Item(1)
                        If Md_mKN >= 0 Then
                            H = .D(1)
                            Y = .D(2)
                            W = .D(3)
                            Q = .D(6)
                            Bc = .D(4)
                        Else
                            H = .D(1)
                            Y = .D(4)
                            W = .D(5)
                            Q = .D(6)
                            Bc = .D(2)
                            Md_mKN = -Md_mKN
                            DAux = mvarDC
                            mvarDC = mvarDT_mm
                            mvarDT_mm = DAux
                        End If
                    End With
                    ' After the sign flip Md_mKN is never negative, so this branch always runs.
                    If Md_mKN >= 0 Then
                        ' A first estimate of the tension area gives the starting bar count N.
                        As1 = As_primer_tanteo(Md_mKN, H)
                        N = NumeroRedondos(As1, mvarDT_mm)
                        Iter = 0
                    ' Fixed-point loop on the bar count. Disposicion receives N, DNueva and
                    ' DpNueva as left by it feed CalculaArmadura_T, and the new As1 is turned back
                    ' into a count N1. For example, N = 4 giving N1 = 5 repeats the pass with 5,
                    ' and when 5 gives 5 the depths are accepted as D and Dp.
                    CalcularDiscreta:
                        Iter = Iter + 1
                        ' After 100 passes a message is shown and the pass ends as when the bars
                        ' do not fit.
                        If Iter = 100 Then
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                            MsgBox("ERROR EN CALCULO A FLEXION")
                        End If
                        ' A False from Disposicion, or reaching the pass cap, zeroes As1 and
                        ' returns early. In that case the minimums, counts, dominio and curvature
                        ' are never written.
                        If Iter < 100 AndAlso Disposicion(Bc, H, DpNueva, DNueva, N) Then
                            Tipo = CalculaArmadura_T(Y, Q, H, W, DNueva, Md_mKN, DpNueva, mvarIncTcortante, Uc_ala_kN, Uc_alma_kN, Us1_kN, Us2_kN, X_fn, As1, As2)
                            N1 = NumeroRedondos(As1, mvarDT_mm)
                            If N = N1 Then
                                D = DNueva
                                Dp = DpNueva
                            Else
                                N = N1
                                GoTo CalcularDiscreta
                            End If
                        Else
                            As1 = 0
                            ' The diameter exchange is undone before the early return.
                            If DAux <> 0 Then
                                DAux = mvarDC
                                mvarDC = mvarDT_mm
                                mvarDT_mm = DAux
                            End If
                            Exit Sub
                        End If
                    End If

                    ' The mechanical minimum depends on the computed As1, while AsMinGeometrico
                    ' fills a minimum for each face; the tension area is the largest of As1, Asmm
                    ' and Asmg1.
                    Asmm = AsMinMecanico(As1)
                    AsMinGeometrico(Asmg1, Asmg2)

                    As_t = Math.Max(As1, Math.Max(Asmm, Asmg1))
                    If mvarMinC30T Then
                        ' Example: As_t = 10 cm2 and Asmg2 = 2 cm2 raise Asmg2 to 3 cm2.
                        Asmg2 = Math.Max(0.3 * As_t, Asmg2)
                    End If
                    As_c = Math.Max(As2, Asmg2)
                    ' Only the area beyond AsMontaje on each face is converted into bars, using
                    ' the diameter of that face.
                    Nt = NumeroRedondos(As_t - AsMontaje, mvarDT_mm)
                    Nc = NumeroRedondos(As_c - AsMontaje, mvarDC)
                    ' When AsMontaje is nonzero the minimum count is lowered by 2. For example,
                    ' NMinRedondos = 4 gives a floor of 2 with montaje bars and 4 without.
                    If AsMontaje > 0 Then
                        Nt = Math.Max(Nt, mvarNMinRedondos - 2)
                        Nc = Math.Max(Nc, mvarNMinRedondos - 2)
                    Else
                        Nt = Math.Max(Nt, mvarNMinRedondos)
                        Nc = Math.Max(Nc, mvarNMinRedondos)
                    End If
                    ' Dominio and curvature use the accepted depth D and the neutral-axis depth
                    ' X_fn from the last CalculaArmadura_T pass.
                    Domi = BelreMex.EHE08.CalculaDominio(X_fn, D, H, _Material.Hormigon.ecu, CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).ey(_Situacion), CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).EpsMax)
                    Curvat = BelreMex.EHE08.Hormigon.CurvaturaUltima(X_fn, H, D, 0, D, _Material.Hormigon.ecu, _Material.Hormigon.eco, CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).EpsMax, DefLimiteTraccionHormigon)
                    ' DC is still exchanged at this point, so for a negative moment this reports
                    ' the original tension diameter as the compressed one.
                    If Nc > mvarNMinRedondos Then D_Comprimido_mm = DC
                    ' The exchange is undone so later calls start from the original diameters.
                    If DAux <> 0 Then
                        DAux = mvarDC
                        mvarDC = mvarDT_mm
                        mvarDT_mm = DAux
                    End If
                Catch ex As Exception
                    ' Any exception is shown to the user, and the exchange is undone so DC and
                    ' DT_mm are not left swapped.
                    MsgBox(ex.ToString)
                    If DAux <> 0 Then
                        DAux = mvarDC
                        mvarDC = mvarDT_mm
                        mvarDT_mm = DAux
                    End If
                End Try
            End Sub
            ''' <summary>
            ''' The same fixed-point procedure as CalculaI, applied to a T section. Bars are placed
            ''' in a bottom width the caller may pass in, and CalculaArmadura_T also returns
            ''' Mlim_mKN.
            ''' </summary>
            Public Sub CalculaT(ByVal Md_mKN As Double, ByRef Nt As Integer, ByRef Nc As Integer, Optional ByRef As_t As Double = 0, Optional ByRef As_c As Double = 0, Optional ByRef D As Double = 0, Optional ByRef Dp As Double = 0, Optional ByRef Uc_ala_kN As Double = 0, Optional ByRef Uc_alma_kN As Double = 0, Optional ByRef Us1_kN As Double = 0, Optional ByRef Us2_kN As Double = 0, Optional ByRef X_fn As Double = 0, Optional ByRef Domi As Integer = 0, Optional ByRef Curvat As Double = 0, Optional ByRef As1 As Double = 0, Optional ByRef As2 As Double = 0, Optional ByRef Asmm As Double = 0, Optional ByRef Asmg1 As Double = 0, Optional ByRef Asmg2 As Double = 0, Optional ByRef Tipo As Integer = 0, Optional ByRef AnchoInferior_m As Double = 0, Optional ByRef Mlim_mKN As Double = 0, Optional ByRef D_Comprimido_mm As Double = 0, Optional ByVal DefLimiteTraccionHormigon As Double = 0)
                Dim N As Integer
                Dim N1 As Integer
                Dim Iter As Integer
                Dim DAux As Double
                Dim DpAux As Double
                Dim Bc As Double
                Dim H As Double
                Dim Y As Double
                Dim W As Double
                Dim X As Double
                Dim DNueva As Double
                Dim DpNueva As Double
                Try
                    With mvarSeccion.ColContornos.Item(1)
                        If Md_mKN >= 0 Then
                            H = .D(1)
                            Y = .D(2)
                            W = .D(3)
                            X = .D(4)
                        Else
                            H = .D(1)
                            Y = .D(4)
                            ' For a negative moment W is measured from the opposite face. For
                            ' example, H = 0.60 and D(3) = 0.15 give W = 0.45.
                            W = .D(1) - .D(3)
                            X = .D(2)
                            Md_mKN = -Md_mKN
                            DAux = mvarDC
                            mvarDC = mvarDT_mm
                            mvarDT_mm = DAux
                        End If
                        ' When the caller passes 0, AnchoInferior_m takes X. Because the argument
                        ' is ByRef, the caller sees the width that was actually used.
                        If AnchoInferior_m = 0 Then AnchoInferior_m = X
                    End With
                    If Md_mKN >= 0 Then
                        As1 = As_primer_tanteo(Md_mKN, H)
                        N = NumeroRedondos(As1, mvarDT_mm)
                        Iter = 0
                    CalcularDiscreta:
                        Iter = Iter + 1
                        ' After 100 passes a message is shown and the pass ends as when the bars
                        ' do not fit.
                        If Iter = 100 Then
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                            MsgBox("ERROR EN CALCULO A FLEXION", MsgBoxStyle.OkOnly)
                        End If
                        ' Placement uses AnchoInferior_m instead of a contour width, and X is
                        ' passed where CalculaI passes Q.
                        If Iter < 100 AndAlso Disposicion(AnchoInferior_m, H, DpNueva, DNueva, N) Then
                            Tipo = CalculaArmadura_T(Y, X, H, W, DNueva, Md_mKN, DpNueva, mvarIncTcortante, Uc_ala_kN, Uc_alma_kN, Us1_kN, Us2_kN, X_fn, As1, As2, Mlim_mKN)
                            N1 = NumeroRedondos(As1, mvarDT_mm)
                            If N = N1 Then
                                D = DNueva
                                Dp = DpNueva
                            Else
                                N = N1
                                GoTo CalcularDiscreta
                            End If
                        Else
                            ' Gives up with As1 = 0, as CalculaI does, after undoing the exchange.
                            As1 = 0
                            If DAux <> 0 Then
                                DAux = mvarDC
                                mvarDC = mvarDT_mm
                                mvarDT_mm = DAux
                            End If
                            Exit Sub
                        End If
                    End If
                    Asmm = AsMinMecanico(As1)
                    AsMinGeometrico(Asmg1, Asmg2)
                    ' The minimums, the 30 % rule and the montaje deduction follow the same rules
                    ' as in CalculaI.
                    As_t = Math.Max(As1, Math.Max(Asmm, Asmg1))
                    If mvarMinC30T Then
                        Asmg2 = Math.Max(0.3 * As_t, Asmg2)
                    End If
                    As_c = Math.Max(As2, Asmg2)
                    Nt = NumeroRedondos(As_t - AsMontaje, mvarDT_mm)
                    Nc = NumeroRedondos(As_c - AsMontaje, mvarDC)
                    If AsMontaje > 0 Then
                        Nt = Math.Max(Nt, mvarNMinRedondos - 2)
                        Nc = Math.Max(Nc, mvarNMinRedondos - 2)
                    Else
                        Nt = Math.Max(Nt, mvarNMinRedondos)
                        Nc = Math.Max(Nc, mvarNMinRedondos)
                    End If
                    Domi = BelreMex.EHE08.CalculaDominio(X_fn, D, H,
                                                              _Material.Hormigon.ecu, CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).ey(_Situacion), CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).EpsMax)
                    Curvat = BelreMex.EHE08.Hormigon.CurvaturaUltima(X_fn, H, D, 0, D, _Material.Hormigon.ecu,
                                                                          _Material.Hormigon.eco, CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).EpsMax,
                                                                          DefLimiteTraccionHormigon)
                    ' DC is still exchanged here, so for a negative moment this is the original
                    ' tension diameter.
                    If Nc > mvarNMinRedondos Then D_Comprimido_mm = DC
                    If DAux <> 0 Then
                        DAux = mvarDC
                        mvarDC = mvarDT_mm
                        mvarDT_mm = DAux
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    ' Undoes the exchange after an error so the diameters match what the caller
                    ' set.
                    If DAux <> 0 Then
                        DAux = mvarDC
                        mvarDC = mvarDT_mm
                        mvarDT_mm = DAux
                    End If
                End Try
            End Sub
            ''' <summary>
            ''' Rectangular version: width and height come from contour 1, and CalculaArmadura
            ''' replaces the T form. Here Disposicion writes straight into the caller's D and Dp
            ''' instead of into temporary depths.
            ''' </summary>
            Public Sub CalculaR(ByVal Md_mKN As Double, ByRef Nt As Integer, ByRef Nc As Integer, Optional ByRef As_t As Double = 0, Optional ByRef As_c As Double = 0, Optional ByRef D As Double = 0, Optional ByRef Dp As Double = 0, Optional ByRef Uc_kN As Double = 0, Optional ByRef Us1_kN As Double = 0, Optional ByRef Us2_kN As Double = 0, Optional ByRef X_fn As Double = 0, Optional ByRef Domi As Integer = 0, Optional ByRef Curvat As Double = 0, Optional ByRef As1 As Double = 0, Optional ByRef As2 As Double = 0, Optional ByRef Asmm As Double = 0, Optional ByRef Asmg1 As Double = 0, Optional ByRef Asmg2 As Double = 0, Optional ByRef MLim_mKN As Double = 0, Optional ByRef D_Comprimido_mm As Double = 0, Optional ByVal DefLimiteTraccionHormigon As Double = 0)
                Dim N As Integer
                Dim N1 As Integer
                Dim Iter As Integer
                Dim DAux As Double
                Dim DpAux As Double
                Dim Bc As Double
                Dim H As Double
                Dim NX As Integer
                Try
                    ' A non-rectangular section is refused with a message. A zero width or height
                    ' returns silently and leaves all outputs untouched.
                    If Seccion.TipoContorno <> JaldaFen.ClContorno.TiposContorno.Rectangular Then MsgBox("La sección no es rectangular") : Exit Sub
                    H = Seccion.ColContornos.Item(1).D(1)
                    Bc = Seccion.ColContornos.Item(1).D(2)
                    If Bc = 0 Or H = 0 Then Exit Sub
                    ' A negative moment is made positive, and the diameters are exchanged as in
                    ' the other methods.
                    If Md_mKN < 0 Then
                        Md_mKN = Math.Abs(Md_mKN)
                        DAux = mvarDC
                        mvarDC = mvarDT_mm
                        mvarDT_mm = DAux
                    End If
                    As1 = As_primer_tanteo(Md_mKN, H)
                    N = NumeroRedondos(As1, mvarDT_mm)
                    ' Unlike CalculaI and CalculaT, a failed placement returns without zeroing
                    ' As1. Going past 1000 passes leaves the loop and carries on with the last As1
                    ' and As2 instead of giving up.
                    Do
                        If Disposicion(Bc, H, Dp, D, N) Then
                            CalculaArmadura(Bc, D, Md_mKN, Dp, mvarIncTcortante, Uc_kN, Us1_kN, Us2_kN, X_fn, As1, As2, MLim_mKN)
                            N1 = NumeroRedondos(As1, mvarDT_mm)
                            If N = N1 Then Exit Do
                            N = N1
                        Else
                            If DAux <> 0 Then
                                DAux = mvarDC
                                mvarDC = mvarDT_mm
                                mvarDT_mm = DAux
                            End If
                            Exit Sub
                        End If
                        NX = NX + 1
                        If NX > 1000 Then
                            Exit Do
                        End If
                    Loop
                    ' The minimums, the 30 % rule, the montaje deduction and the minimum counts
                    ' follow the same rules as in CalculaI.
                    Asmm = AsMinMecanico(As1)
                    AsMinGeometrico(Asmg1, Asmg2)
                    As_t = Math.Max(As1, Math.Max(Asmm, Asmg1))
                    If mvarMinC30T Then
                        Asmg2 = Math.Max(0.3 * As_t, Asmg2)
                    End If
                    As_c = Math.Max(As2, Asmg2)
                    Nt = NumeroRedondos(As_t - AsMontaje, mvarDT_mm)
                    Nc = NumeroRedondos(As_c - AsMontaje, mvarDC)
                    If AsMontaje > 0 Then
                        Nt = Math.Max(Nt, mvarNMinRedondos - 2)
                        Nc = Math.Max(Nc, mvarNMinRedondos - 2)
                    Else
                        Nt = Math.Max(Nt, mvarNMinRedondos)
                        Nc = Math.Max(Nc, mvarNMinRedondos)
                    End If
                    ' Placement is redone with the final tension count Nt, so D and Dp match the
                    ' chosen bars before the dominio and the curvature use D. Its Boolean result
                    ' is not checked.
                    Disposicion(Bc, H, Dp, D, Nt)
                    Domi = BelreMex.EHE08.CalculaDominio(X_fn, D, H, _Material.Hormigon.ecu, CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).ey(_Situacion), CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).EpsMax)
                    Curvat = BelreMex.EHE08.Hormigon.CurvaturaUltima(X_fn, H, D, 0, D, _Material.Hormigon.ecu, _Material.Hormigon.eco, CType(_Material.AceroPasivo, BelreMex.EHE08.Acero).EpsMax, DefLimiteTraccionHormigon)
                    ' DC is still exchanged here, so for a negative moment this reports the
                    ' original tension diameter.
                    If Nc > mvarNMinRedondos Then D_Comprimido_mm = DC
                    If DAux <> 0 Then
                        DAux = mvarDC
                        mvarDC = mvarDT_mm
                        mvarDT_mm = DAux
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    ' Undoes the diameter exchange after an error so the next call starts from the
                    ' original values.
                    If DAux <> 0 Then
                        DAux = mvarDC
                        mvarDC = mvarDT_mm
                        mvarDT_mm = DAux
                    End If
                End Try
            End Sub
        End Class
    End Class
End Class
