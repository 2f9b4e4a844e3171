' Draws the bars of the structure onto a GDI+ Graphics: each bar's line and labels, Rotula
' circles, cross-section outlines at mid-span and local axis arrows, plus force vectors and
' reference axes. DibujarBarra is the main entry. It decides from the Sesion flags and the
' selection state what to show, draws the line, and hands off to DibujarRotulaBarra and
' DibujarSeccion. DibujarSeccion picks DibujarContornoCircular or DibujarContornoPoligonal for
' each contour. Section outlines and local axes share one construction: the bar midpoint is the
' negative node plus half the length along the unit direction, and local offsets are mapped with
' the bar's PTrans before projection. The public routines report exceptions through MostrarError,
' while the section helpers swallow them and return False.
Imports DevExpress.XtraEditors
Imports SL.STR
Imports STR.Constantes
Imports STR.Estructura
Imports System.Math
Imports MITEVEX


Partial Public Class ClEstructura

    ''' <summary>
    ''' Draws three arrows for the bar's local axes, all starting from the bar's midpoint on screen.
    ''' Returns False without drawing when another bar is selected and this one is not, or when
    ''' Barra_EstaVisible rejects it, and True after drawing. Arrow length DesplTrad is half the
    ''' scale and the head size is 4% of it, so both grow with Escala.
    ''' </summary>
    Public Function DibujarEjesLocalesBarra(ByRef SD As Graphics, ByVal Ib As Integer, ByVal Escala As Double) As Boolean
        Try
            If ColBarras.Hay_seleccion = True And ColBarras(Ib).Selected = False Then Exit Function
            If Barra_EstaVisible(Ib) = False Then Exit Function

            Dim Long_Barra As Double
            Dim NNeg As Integer
            Dim NPos As Integer

            With mvarColBarras(Ib)

                Long_Barra = .L
                NPos = .NPos
                NNeg = .NNeg

                ' A zero scale would collapse the arrows to nothing, so it is replaced by a fixed
                ' default before DesplTrad is derived.
                If Escala = 0 Then Escala = 62.5
                Dim DesplTrad As Double
                DesplTrad = 0.5 * Escala
                Dim L As Double
                Dim M As Double
                Dim s1 As Double
                Dim s2 As Double
                Dim s3 As Double

                ' L and M are the bar's direction cosines in Z and X, found by dividing node
                ' differences by the bar length. For example, NNeg at (0,0) and NPos at (3,4) in
                ' X,Z with length 5 give M = 0.6 and L = 0.8. A zero length gives non-finite
                ' values.
                L = (mvarColNudos(NPos).Zp - mvarColNudos(NNeg).Zp) / Long_Barra
                M = (mvarColNudos(NPos).Xp - mvarColNudos(NNeg).Xp) / Long_Barra
                Dim j As Single
                Dim k As Single

                ' Midpoint is the negative node plus half the length along the direction, (1.5, 2)
                ' in the example above. Its screen position j,k stays fixed for all three arrows.
                VA.Tr_W2D_SCREEN(CSng(mvarColNudos(NNeg).Xp + (Long_Barra / 2) * M), CSng(ColNudos(NNeg).Zp + (Long_Barra / 2) * L), j, k)
                For i = 1 To 3
                    ' The last argument runs 1 to 3 in step with the x, y, z labels drawn below,
                    ' so each pass takes one local axis.
                    s1 = .PTrans(DesplTrad, 7, i)  'PX
                    s2 = .PTrans(DesplTrad, 8, i)  'PY
                    s3 = .PTrans(DesplTrad, 9, i)  'PZ

                    Dim XF As Single
                    Dim ZF As Single
                    VA.Tr_W3D_W2D(s1, s2, s3, XF, ZF)

                    ' Each arrow runs from the midpoint j,k to the projected XF,ZF, and the
                    ' matching letter is written after it.
                    FlechaR(SD, Sesion.PlumaEjesLocales, j, k, XF, ZF, 0.04 * Escala)
                    If i = 1 Then Texto(SD, "x", "")
                    If i = 2 Then Texto(SD, "y", "")
                    If i = 3 Then Texto(SD, "z", "")
                Next
            End With
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Dibuja una barra. Devuelve true si la ha dibujado
    ''' </summary>
    ''' <returns></returns>
    Public Function DibujarBarra(ByRef SD As Graphics, Ib As Integer, Dib_Barras As Boolean,
                                    Optional ForzarVerNumeroNombre As Boolean = False,
                                    Optional IncrementarGrosor As Boolean = False,
                                    Optional Negro As Boolean = False,
                                    Optional EsImpresora As Boolean = False) As Boolean

        ' Returns False only when the bar is outside the view or an exception occurs. When
        ' Dib_Barras is False and the bar is not selected, nothing is drawn but True is still
        ' returned.
        Try
            Dim NNeg As Integer, NPos As Integer
            Dim Hay_seleccion As Boolean = ColBarras.Hay_seleccion
            Dim anchoBarra As Single
            Dim Tipo As String

            ' Flags are copied into locals so they can be switched off for this bar alone, leaving
            ' the shared Sesion settings untouched.
            Dim DibujarSecciones As Boolean = Sesion.DibujarSecciones
            Dim DibujarMateriales As Boolean = Sesion.DibujarMateriales
            Dim DibujarSeccionesForma As Boolean = Sesion.DibujarSeccionesForma
            Dim Sel As Boolean = ColBarras(Ib).Selected
            Dim DibujarAnchoTributario As Boolean = Sesion.DibujarAnchoTributario
            Dim DibujarNombreBarras As Boolean = Sesion.DibujarNombreBarras

            If (Dib_Barras = True) Or Sel Then
                With ColBarras(Ib)
                    NNeg = .NNeg
                    NPos = .NPos
                    Tipo = .Tipo
                End With
                Dim DibujarNumeracionBarras As Boolean = Sesion.DibujarNumeracionBarras
                ' While any bar is selected, unselected bars are drawn as bare lines with every
                ' label and section option turned off.
                If Hay_seleccion = True And Sel = False Then
                    DibujarNumeracionBarras = False
                    DibujarSecciones = False
                    DibujarSeccionesForma = False
                    DibujarMateriales = False
                    DibujarAnchoTributario = False
                    DibujarNombreBarras = False
                End If
                'Si la barra no está dentro del objeto de vista, no se dibuja
                If Barra_EstaVisible(Ib) = False Then Return False

                Dim PB As Pen
                ' A black pen is created here and disposed after use. The session pens are shared,
                ' so they are only reset and never disposed.
                If Negro Then
                    PB = New Pen(Color.Black)
                Else
                    If Sel Then
                        PB = Sesion.PlumaSeleccion
                    Else
                        PB = Sesion.PlumaBarras
                    End If
                End If

                ' This runs after the selection filter, so forcing number and name overrides the
                ' suppression above.
                If ForzarVerNumeroNombre Then
                    DibujarNumeracionBarras = True
                    DibujarNombreBarras = True
                End If

                Dim x1 As Single
                Dim y1 As Single
                Dim x2 As Single
                Dim y2 As Single

                VA.Tr_W2D_SCREEN(ColNudos(NNeg).Xp, ColNudos(NNeg).Zp, x1, y1)
                VA.Tr_W2D_SCREEN(ColNudos(NPos).Xp, ColNudos(NPos).Zp, x2, y2)

                ' Rotula circles are drawn before the bar line, so the line paints over them.
                If Sesion.DibujarRotulas Then
                    DibujarRotulaBarra(SD, Ib, Sesion.PlumaBarras, VA.EscalaX, EsImpresora)
                    If Sesion.DibujarRotulasExcentricidad Then
                        Dim AAA As Double = ColBarras(Ib).ExcNNeg 'Excentricidad del nudo negativo hacia el positivo
                        Dim ABB As Double = ColBarras(Ib).ExcNPos 'Excentricidad del nudo positivo hacia el negativo
                        ' Nonzero eccentricities are written near each end. The negative-end value
                        ' sits 10% along the screen segment. The positive-end value sits 20% back
                        ' in X and 10% back in Y from the positive node.
                        If AAA <> 0 Then SD.DrawString(Format(AAA), Sesion.FuenteDefecto, Sesion.BrochaNumeracionBarras, CSng(x1 + (x2 - x1) * 0.1), CSng(y1 + (y2 - y1) * 0.1))
                        If ABB <> 0 Then SD.DrawString(Format(ABB), Sesion.FuenteDefecto, Sesion.BrochaNumeracionBarras, CSng(x2 - (x2 - x1) * 0.2), CSng(y2 - (y2 - y1) * 0.1))
                    End If
                End If


                If Sel Then
                    anchoBarra = Sesion.GrosorBarrasSel
                Else
                    anchoBarra = Sesion.GrosorBarras
                End If
                If IncrementarGrosor Then
                    ' A width of 1 gives Max(2, Max(2, 1.6)) = 2, and a width of 3 gives Max(2,
                    ' Max(4, 4.8)) = 4.8. Thin pens gain at least one unit and thick ones grow by
                    ' 60%.
                    anchoBarra = Max(2.0F, Max(anchoBarra + 1, anchoBarra * 1.6F))
                End If
                If PB.Width <> anchoBarra Then PB.Width = anchoBarra

                SD.DrawLine(PB, x1, y1, x2, y2)
                ' Width is cleared after drawing so the shared pen does not keep this bar's
                ' thickness.
                PB.Width = 0
                If Negro Then PB.Dispose()

                'DIBUJAR SECCIONES __________________________________________________________________

                Dim ANombre As String = ""
                ' Tributary width enters the label only when it is nonzero.
                If DibujarAnchoTributario = True Then
                    If ColBarras(Ib).AnchoTributario <> 0 Then
                        ANombre = "AT:" & Format(ColBarras(Ib).AnchoTributario)
                    End If
                End If

                If DibujarNumeracionBarras = True Or
                   DibujarAnchoTributario = True Or
                   DibujarNombreBarras Then

                    ' The label is anchored 10% of the screen segment before the midpoint, while
                    ' the section text below sits 10% past it, keeping the two apart. For x1=100
                    ' and x2=200 they land at x=140 and x=160.
                    Dim XL As Single = CSng((x1 + x2) / 2 - 0.1 * (x2 - x1))
                    Dim YL As Single = CSng((y1 + y2) / 2 - 0.1 * (y2 - y1))
                    ' Parts are ordered number, AT, name, joined with "-". Bar 12 with
                    ' AnchoTributario 3 and name P1 gives "12-AT:3-P1".
                    If DibujarNumeracionBarras Then
                        If ANombre = "" Then
                            ANombre = Format(Ib)
                        Else
                            ANombre = Format(Ib) & "-" & ANombre
                        End If
                    End If
                    If DibujarNombreBarras Then
                        If ANombre <> "" Then ANombre = ANombre & "-"
                        ANombre = ANombre & ColBarras(Ib).Nombre
                    End If
                    SD.DrawString(ANombre, Sesion.FuenteDefecto, Sesion.BrochaNumeracionBarras, XL, YL)
                End If


                Dim T As String = ""
                If DibujarSecciones = True Then
                    Dim ls As Integer = ColBarras(Ib).Seccion

                    ' The section index is always shown in brackets, and its name is added only
                    ' when the index lies in 1..ColSeccion.Count. With three sections, index 9
                    ' shows just "(9)".
                    T = "(" & Format(ColBarras(Ib).Seccion) & ")"
                    If ls > 0 And ls <= ColSeccion.Count Then
                        T = T & ColSeccion(ls).Nombre & " "
                    End If
                End If

                If DibujarSeccionesForma = True Then
                    DibujarSeccion(SD, Ib)
                End If

                If DibujarMateriales Then
                    Dim M As Integer
                    ' The material index follows the same bounds rule against
                    ' ColSeccion.Materiales and is appended after any section text.
                    M = ColBarras(Ib).Material(Me)
                    T = T & "(" & Format(M) & ")"
                    If M > 0 And M <= ColSeccion.Materiales.Count Then
                        T = T & ColSeccion.Materiales(M).Nombre
                    End If
                End If

                If T <> "" Then
                    Dim XL As Single = CSng((x1 + x2) / 2 + 0.1 * (x2 - x1))
                    Dim YL As Single = CSng((y1 + y2) / 2 + 0.1 * (y2 - y1))
                    SD.DrawString(T, Sesion.FuenteDefecto, Sesion.BrochaNumeracionBarras, XL, YL)
                End If

            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Outlines the bar's cross-section at its screen midpoint, one contour at a time. Returns
    ''' False when EscalaX is zero or on an exception, with no message shown. Returns True
    ''' otherwise, including when the section index is out of range and nothing is drawn.
    ''' </summary>
    Private Function DibujarSeccion(ByRef SD As Graphics, ByVal Barra As Integer) As Boolean
        Try
            Dim X_Screen_CentroBarra As Single
            Dim Z_Screen_CentroBarra As Single

            If VA.EscalaX = 0 Then Return False
            Dim ls As Integer = ColBarras(Barra).Seccion
            If ls > 0 And ls <= ColSeccion.Count Then

                Dim sinBeta As Double
                Dim cosBeta As Double
                Dim L As Double

                With ColBarras(Barra)
                    L = .L
                    ' Same cosine and midpoint construction as DibujarEjesLocalesBarra. The screen
                    ' midpoint becomes the origin that every contour point is shifted to.
                    sinBeta = (mvarColNudos(.NPos).Zp - mvarColNudos(.NNeg).Zp) / L
                    cosBeta = (mvarColNudos(.NPos).Xp - mvarColNudos(.NNeg).Xp) / L
                    VA.Tr_W2D_SCREEN(CSng(mvarColNudos(.NNeg).Xp + (L / 2) * cosBeta), CSng(ColNudos(.NNeg).Zp + (L / 2) * sinBeta), X_Screen_CentroBarra, Z_Screen_CentroBarra)
                End With

                Dim S As JaldaFen.ClSeccion = ColSeccion(ls)
                Dim NumContornos As Integer = S.ColContornos.Count
                ' Each contour goes to the routine matching its Circular flag. UG and VG are
                ' passed so that vertices are taken relative to that point.
                For C = 1 To NumContornos

                    If S.ColContornos(C).Circular Then
                        DibujarContornoCircular(SD, Barra, S.ColContornos(C), S.UG, S.VG, X_Screen_CentroBarra, Z_Screen_CentroBarra)
                    Else
                        DibujarContornoPoligonal(SD, Barra, S.ColContornos(C), S.UG, S.VG, X_Screen_CentroBarra, Z_Screen_CentroBarra)
                    End If

                Next

            End If
            Return True
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Draws each vertex of a circular contour as a circle centred on (U, V) with radius |radio|,
    ''' approximated by 16 straight segments.
    ''' </summary>
    Private Function DibujarContornoCircular(ByRef SD As Graphics,
                                             ByVal Barra As Integer,
                                             ByRef Contorno As JaldaFen.ClContorno,
                                             ByVal Xg As Double,
                                             ByVal Yg As Double,
                                             ByVal X_Screen_CentroBarra As Single,
                                             ByVal Z_Screen_CentroBarra As Single) As Boolean
        Try
            Dim N As Integer = 16
            ' Angle step is 2π/16 = 22.5 degrees. The points are joined in order and the last is
            ' joined back to the first.
            Dim incPag As Double = 2 * PI / N

            Dim NumVertices As Integer = Contorno.ColVertices.Count
            For V = 1 To NumVertices

                Dim Primera As Boolean = False
                Dim PSC1, PSZ1 As Double

                Dim PhiSC As Double = 0 'Dimensiones de la pant.(0,0) a Dim,Dim

                Dim XC, ZC As Double

                Dim Rad As Double = Abs(Contorno.ColVertices(V).radio)

                For I = 1 To N 'Vértices del contorno curvo

                    Dim Xb_I, Yb_I As Double

                    ' Point on the circle relative to UG, VG, then scaled by EscalaX. For example,
                    ' centre U=0.2 with UG=0.1 and radius 0.05 gives a first U offset of 0.15
                    ' before scaling.
                    Xb_I = -Xg + Contorno.ColVertices(V).U + Rad * Cos(PhiSC)
                    Yb_I = -Yg + Contorno.ColVertices(V).V + Rad * Sin(PhiSC)
                    Xb_I = Xb_I * VA.EscalaX
                    Yb_I = Yb_I * VA.EscalaX

                    ' The U offset is spread with the second PTrans column and the V offset with
                    ' the third. Summing the two results gives one world-space point for
                    ' projection.
                    Dim PxSC As Double = ColBarras(Barra).PTrans(Xb_I, 7, 2)
                    Dim PySC As Double = ColBarras(Barra).PTrans(Xb_I, 8, 2)
                    Dim PzSC As Double = ColBarras(Barra).PTrans(Xb_I, 9, 2)
                    Dim PxSC2 As Double = ColBarras(Barra).PTrans(Yb_I, 7, 3)
                    Dim PySC2 As Double = ColBarras(Barra).PTrans(Yb_I, 8, 3)
                    Dim PzSC2 As Double = ColBarras(Barra).PTrans(Yb_I, 9, 3)

                    Dim pxScreen As Single = 0
                    Dim pzScreen As Single = 0

                    VA.Tr_W3D_W2D(PxSC + PxSC2, PySC + PySC2, PzSC + PzSC2, pxScreen, pzScreen)
                    ' The projection result is used as an offset from the bar's screen midpoint.
                    pxScreen += X_Screen_CentroBarra
                    pzScreen += Z_Screen_CentroBarra

                    ' The first point is only stored. Segments start from the second point, each
                    ' drawn from the previous point PSC1, PSZ1.
                    If I = 1 Then
                        XC = pxScreen
                        ZC = pzScreen
                        Primera = True
                    Else
                        Linea(SD, Pens.DarkGreen, PSC1, PSZ1, pxScreen, pzScreen, "")
                    End If
                    PSC1 = pxScreen
                    PSZ1 = pzScreen
                    PhiSC = PhiSC + incPag

                Next I
                If Primera = True Then Linea(SD, Pens.DarkGreen, PSC1, PSZ1, XC, ZC, "")
            Next V
            Return True
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Joins the vertices of a polygonal contour in order, relative to UG and VG, shifted to the
    ''' bar's screen midpoint, and closes the last ring. An exception stops drawing without a
    ''' message.
    ''' </summary>
    Private Function DibujarContornoPoligonal(ByRef SD As Graphics,
                                              ByVal Barra As Integer,
                                              ByRef Contorno As JaldaFen.ClContorno,
                                              ByVal Xg As Double,
                                              ByVal Yg As Double,
                                              ByVal X_Screen_CentroBarra As Single,
                                              ByVal Z_Screen_CentroBarra As Single) As Boolean
        Dim XC, YC As Double
        Dim PxSC, PySC, PzSC As Double
        Dim PxSC2, PySC2, PzSC2 As Double
        Dim Primera As Boolean = False
        Dim PSX, PSY As Double
        Dim XSC, YSC As Double
        Dim Haz_Curva As Boolean

        Try
            Dim NumVertices As Integer = Contorno.ColVertices.Count
            For V = 1 To NumVertices

                ' Same mapping as the circular contour: offsets from UG and VG are scaled by
                ' EscalaX, spread along the second and third PTrans columns, projected and
                ' shifted.
                XSC = -Xg + Contorno.ColVertices(V).U
                YSC = -Yg + Contorno.ColVertices(V).V
                XSC = XSC * VA.EscalaX
                YSC = YSC * VA.EscalaX

                PxSC = ColBarras(Barra).PTrans(XSC, 7, 2)
                PySC = ColBarras(Barra).PTrans(XSC, 8, 2)
                PzSC = ColBarras(Barra).PTrans(XSC, 9, 2)
                PxSC2 = ColBarras(Barra).PTrans(YSC, 7, 3)
                PySC2 = ColBarras(Barra).PTrans(YSC, 8, 3)
                PzSC2 = ColBarras(Barra).PTrans(YSC, 9, 3)

                Dim pxScreen As Single = 0
                Dim pzScreen As Single = 0

                VA.Tr_W3D_W2D(PxSC + PxSC2, PySC + PySC2, PzSC + PzSC2, pxScreen, pzScreen)
                pxScreen += X_Screen_CentroBarra
                pzScreen += Z_Screen_CentroBarra

                If V = 1 Then
                    XC = pxScreen
                    YC = pzScreen
                    Primera = True
                Else
                    ' A vertex with radio equal to 1 ends a ring. The next vertex draws the
                    ' closing segment back to the ring's start XC, YC and becomes the start of a
                    ' new ring, with no segment joining the rings. With four vertices and vertex 3
                    ' marked, the segments are 1-2, 2-3, 3-1, and the final close joins 4 to
                    ' itself.
                    If Haz_Curva = True Then

                        Linea(SD, Pens.DarkGreen, PSX, PSY, XC, YC, "")

                        XC = pxScreen
                        YC = pzScreen
                        Haz_Curva = False
                    Else
                        Linea(SD, Pens.DarkGreen, PSX, PSY, pxScreen, pzScreen, "")
                    End If
                    ' Only vertices from the second on are tested, so radio on the first vertex
                    ' has no effect.
                    If Contorno.ColVertices(V).radio = 1 Then Haz_Curva = True
                End If

                PSX = pxScreen
                PSY = pzScreen

            Next V

            If Primera Then Linea(SD, Pens.DarkGreen, PSX, PSY, XC, YC, "")
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Draws circles near the bar's ends according to Rotula: 1 marks the first end, 2 the second,
    ''' 3 both, and 0 or less draws nothing.
    ''' </summary>
    Private Sub DibujarRotulaBarra(ByRef SD As Graphics, ByVal Ib As Integer, ByVal Pluma As Pen, ByVal Escala As Double, ByVal EsImpresora As Boolean)
        Try
            Dim Tipo As Integer = ColBarras(Ib).Rotula
            Dim Long_Barra As Double = ColBarras(Ib).L
            If Tipo > 0 Then
                Dim PhiSc As Double = 0
                Dim PySC As Double = 0
                Dim XWint1 As Double = 0 'Posición de la Rotula
                Dim YWint1 As Double = 0 'Posición de la Rotula
                Dim XWint2 As Double
                Dim YWint2 As Double
                Dim Distancia As Double
                ' CoordW2d fills the two end positions plus PhiSc and PySC, which are used below
                ' as per-unit steps along the bar.
                Call CoordW2d(Ib, XWint1, YWint1, XWint2, YWint2, PhiSc, PySC)

                Dim r As Single
                ' Radius is either a fixed setting or a coefficient times the scale, with the same
                ' zero-scale default as the local axes. It is then passed through mm_a_SD along
                ' with EsImpresora.
                If My.Settings._RotulasTamañoFijo Then
                    r = My.Settings._RotulasRadio
                Else
                    If Escala = 0 Then Escala = 62.5
                    Distancia = My.Settings._RotulasCoeficiente * Escala
                    r = Distancia
                End If

                r = EVROLIN.Dibujo.Convertir.mm_a_SD(r, SD, EsImpresora)

                If Tipo = 3 Or Tipo = 1 Then 'Primera o Ambas

                    ' The circle centre is moved in from the end by 6% of the bar length, so a
                    ' 5-unit bar places it 0.3 units inside.
                    Dim XWF As Single = CSng(XWint1 + 0.06 * Long_Barra * PhiSc)
                    Dim YWF As Single = CSng(YWint1 + 0.06 * Long_Barra * PySC)
                    Dim XSC As Single = 0
                    Dim YSC As Single = 0
                    VA.Tr_W2D_SCREEN(XWF, YWF, XSC, YSC)
                    Circulo(SD, Pluma, XSC, YSC, r, False)

                End If
                If Tipo = 3 Or Tipo = 2 Then 'Segunda o Ambas

                    Dim XWF As Single = CSng(XWint2 - 0.06 * Long_Barra * PhiSc)
                    Dim YWF As Single = CSng(YWint2 - 0.06 * Long_Barra * PySC)
                    Dim XSC As Single = 0
                    Dim YSC As Single = 0
                    VA.Tr_W2D_SCREEN(XWF, YWF, XSC, YSC)
                    Circulo(SD, Pluma, XSC, YSC, r, False)

                End If

            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try


    End Sub

    ''' <summary>
    ''' Draws a vector from a 3D start point to a 3D tip using the given view, and writes F at the
    ''' start when F is nonzero. Exceptions go to MostrarError.
    ''' </summary>
    Private Function Draw_P(ByRef SD As Graphics,
                            Pluma As Pen,
                            ByRef Fuente As Font,
                            Brocha As Brush,
                            XWF As Double,
                            YWF As Double,
                            ZWF As Double,
                            xwt As Double,
                            YWT As Double,
                            zwt As Double,
                            F As Double,
                            MOMENTO As Boolean,
                            ByRef VF As EVROLIN.Dibujo.__Vista,
                            d11 As Single) As Boolean
        Try

            Dim XSC As Single
            Dim YSC As Single
            Dim XTSC As Single
            Dim YTSC As Single

            VF.Tr_W3D_SCREEN(XWF, YWF, ZWF, XSC, YSC)
            VF.Tr_W3D_SCREEN(xwt, YWT, zwt, XTSC, YTSC)

            ' When start and tip land on the same screen point no arrow would show, so a small
            ' circle with an X is drawn instead. A moment adds a second, larger circle and
            ' enlarges the X.
            If XTSC = XSC And YTSC = YSC Then
                Dim A As Single = 0.11
                SD.DrawEllipse(Pluma, CSng(XTSC - A / 2), CSng(YTSC - A / 2), A, A)
                If MOMENTO Then
                    A = 0.15
                    SD.DrawEllipse(Pluma, CSng(XTSC - A / 2), CSng(YTSC - A / 2), A, A)
                End If
                SD.DrawLine(Pluma, CSng(XTSC - A), CSng(YTSC + A), CSng(XTSC + A), CSng(YTSC - A))
                SD.DrawLine(Pluma, CSng(XTSC - A), CSng(YTSC - A), CSng(XTSC + A), CSng(YTSC + A))
            Else

                If MOMENTO Then

                    ' A moment is drawn as two chained arrows split at 70% of the way, giving a
                    ' double head. For example, start (0,0) and tip (100,0) split at x=70. Head
                    ' size is twice d11.
                    Dim S1 As Single = CSng(XSC + (XTSC - XSC) * 0.7)
                    Dim S2 As Single = CSng(YSC + (YTSC - YSC) * 0.7)

                    Flecha(SD, Pluma, XSC, YSC, S1, S2, 2 * d11)
                    Flecha(SD, Pluma, S1, S2, XTSC, YTSC, 2 * d11)

                Else
                    Flecha(SD, Pluma, XSC, YSC, XTSC, YTSC, 2 * d11)
                End If


            End If
            If F <> 0 Then SD.DrawString(Format(F), Fuente, Brocha, XSC, YSC)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Draws each axis in ColEjes as a line with its name at both ends, only when
    ''' OpcDib_EjesReferencia is on. Axes for which CoordenadasExtremos returns False for
    ''' PlanoTrabajo are skipped. Returns True when the option is on, and False when it is off or an
    ''' error occurs.
    ''' </summary>
    Private Function DibujarEjesReferencia(ByRef SD As Graphics) As Boolean
        Try
            If OpcDib_EjesReferencia Then
                For Each Eje As CEje In ColEjes

                    With Eje

                        Dim x1, y1, z1, x2, y2, z2 As Double
                        Dim X_1_S, Y_1_S, X_2_S, Y_2_S As Single

                        If .CoordenadasExtremos(Me, PlanoTrabajo, x1, y1, z1, x2, y2, z2) = True Then

                            VA.Tr_W3D_SCREEN(x1, y1, z1, X_1_S, Y_1_S)
                            VA.Tr_W3D_SCREEN(x2, y2, z2, X_2_S, Y_2_S)

                            Linea(SD, Sesion.PlumaEjes, X_1_S, Y_1_S, X_2_S, Y_2_S, "")

                            Texto(SD, X_1_S, Y_1_S, .Nombre, "")
                            Texto(SD, X_2_S, Y_2_S, .Nombre, "")

                        End If

                    End With

                Next
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

End Class
