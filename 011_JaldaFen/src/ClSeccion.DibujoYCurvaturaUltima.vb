' Draws a cross-section's contours through a view object that maps section coordinates to screen
' pixels, and converts points between section and screen coordinates in both directions. It also
' fits that view to the contours' bounds, rotates the contours, prints, and opens dialogs. Centrar
' should run before Dibuja, because the ByRef __Vista it fills or creates is what Dibuja later
' uses to place every contour. The ultimate-strain part is driven by PlanoDeformacionUltimo, which
' calls CurvaturaUltima_m. That method scans the contours of the whole section or of one
' subsection and keeps the smallest ultimate curvature with its face strain. PlanoDeformacion then
' wraps them into a ClPlanoDeformacion.
Imports System.Drawing.Printing
Imports BelreMex
Imports SL.Dibujo
Imports MITEVEX

Partial Public Class ClSeccion
#Region "Variables y constantes privadas SÓLO asignación directa. y si se accede lo definimos con Public Loquesea As Integer,.,."

#End Region

#Region "Variables privadas con get-set (que se pueden fijar desde las propiedades"

    ''' <summary>
    ''' Draws the section onto Superficie using Vista. Subseccion 0 or below draws every contour,
    ''' and a positive value draws only that subsection's contours. Contorno picks the contour drawn
    ''' with a bold border, and the default 0 matches none. Axis arrows and the g mark are optional
    ''' overlays drawn after the contours. Any exception is shown in a message box and then
    ''' swallowed.
    ''' </summary>
    Public Function Dibuja(ByRef Superficie As Drawing.Graphics, Vista As __Vista,
                           Optional Rellenar As Boolean = False, Optional Ejes As Boolean = False,
                           Optional Contorno As Integer = 0, Optional PonerCdg As Boolean = False,
                           Optional NoBorrar As Boolean = False, Optional Subseccion As Integer = 0) As Boolean
        Try
            ' NoBorrar lets a caller draw several sections onto the same surface without wiping
            ' the earlier ones.
            If NoBorrar = False Then Superficie.Clear(Drawing.Color.White)
            Dim ElPen As New Drawing.Pen(Drawing.Color.Black)
            Dim Uo As Double, Vo As Double
            ' Uo and Vo are the screen position of the section origin, and they serve as the
            ' common start point of both axis arrows.
            Uo = Vista.XsOrigen
            Vo = Vista.YsOrigen

            Dim ElFont As New Drawing.Font("Courier New", 7, Drawing.FontStyle.Regular)

            ' Only a positive Subseccion indexes ColSubsecciones, so zero and negative values both
            ' fall into the whole-section branch.
            If Subseccion <= 0 Then
                'Si no hay subsecciones lo dibujamos todo
                Dim Nc As Integer = Me.ColContornos.Count
                For i As Integer = 1 To Nc
                    Dim BordeNegrita As Boolean = False

                    ' The loop index is 1-based, so Contorno must use the same 1-based numbering
                    ' to select the bold contour.
                    If Contorno = i Then BordeNegrita = True

                    Me.ColContornos.Item(i).Dibuja(Superficie, False, Vista, Rellenar, False, BordeNegrita, False, False, Nothing, False)
                Next
            Else
                'Sólo dibujo la subsección que me han pedido
                Me.ColContornos.AsignaOrden()
                ' AsignaOrden is applied to the section-wide collection first, so each subsection
                ' contour's Orden is set before it is compared with Contorno below.
                For Each Contorno_Subseccion As ClContorno In Me.ColSubsecciones(Subseccion).ColContornos
                    Dim BordeNegrita As Boolean = False

                    If Contorno = Contorno_Subseccion.Orden Then BordeNegrita = True

                    Contorno_Subseccion.Dibuja(Superficie, False, Vista, Rellenar, False, BordeNegrita, False, False, Nothing, False)
                Next
            End If

            ElPen.Width = 0
            If Ejes Then
                'Dibujo los ejes generales
                Dim ElPen2 As New Drawing.Pen(Color.Blue, 0)
                ' The arrow length comes from the square root of _A divided by 3, in section
                ' units, and a zero result falls back to 20. The length is then scaled to pixels,
                ' and the letter size is one tenth of it. Example: _A = 0.09 gives 0.3 / 3 = 0.1,
                ' and EscalaX 500 turns that into 50 pixels with a letter size of 5.
                Dim RLargo As Double = Math.Sqrt(Me._A) / 3
                If RLargo = 0 Then RLargo = 20
                RLargo = RLargo * Vista.EscalaX
                Dim Tamletra As Single = RLargo / 10

                ' Both arrows start at the origin, one along +screen X and one along +screen Y,
                ' labelled with the upper-cased LetraX and LetraY.
                DibujaFlecha(Superficie, ElPen2, Uo, Vo, Uo + RLargo, Vo, Tamletra, Me.LetraX.ToUpper, ElFont)
                DibujaFlecha(Superficie, ElPen2, Uo, Vo, Uo, Vo + RLargo, Tamletra, Me.LetraY.ToUpper, ElFont)
            End If

            ElPen.Color = Color.Black
            If PonerCdg Then
                'Dibujamos el cdg
                Dim Tam As Single = 8
                ' Tam is the cross size in pixels, so each arm reaches Tam / 2 = 4 pixels on
                ' either side of the point.
                Dim Ucdg As Single, Vcdg As Single
                ' The Vista overload turns the point (_UG, _VG) into screen Singles, and the cross
                ' and the "g" label are drawn there.
                CoordenadasDibujo(Vista, Me._UG, Me._VG, Ucdg, Vcdg)

                '-Dibujamos los ejes en el cdg:
                Superficie.DrawLine(ElPen, Ucdg, Vcdg - Tam / 2, Ucdg, Vcdg + Tam / 2)      'Dibuja vertical
                Superficie.DrawLine(ElPen, Ucdg - Tam / 2, Vcdg, Ucdg + Tam / 2, Vcdg)      'Dibuja horizontal

                EVROLIN.Dibujo.DibujaTexto(Superficie, Drawing.Brushes.Black, New Drawing.Font("Courier New", 7, Drawing.FontStyle.Regular), "g", Ucdg, Vcdg)

                ElPen.Color = Color.DarkGreen
            End If

        Catch ex As Exception
            ' Errors are only reported to the user; the caller gets no exception.
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Linear section-to-screen mapping with no axis flip: origin plus point times scale. Example:
    ''' Origen (100, 200), Escala 50 and Punto (2, -1) give (200, 150). Any exception yields (0, 0).
    ''' </summary>
    Public Shared Function CoordenadasDibujo(ByVal Origen As Drawing.PointF, ByVal Escala As Double,
                                             ByVal Punto As Drawing.PointF) As Drawing.PointF
        '----------------------------------------------------
        'Obtiene las coordenadas (X,Y) en pantalla de un punto del dibujo.
        '-------------------------------------------------
        Try
            '-1-Calculamos la coordenada x en dibujo y pasamos a centimetros:
            Dim Resultado As New Drawing.PointF
            Resultado.X = Origen.X + Punto.X * Escala
            Resultado.Y = Origen.Y + Punto.Y * Escala
            Return Resultado

        Catch ex As Exception
            Return New Drawing.PointF(0, 0)
        End Try
    End Function
    ''' <summary>
    ''' Delegates the mapping to Vista.Xsc and Vista.Ysc and writes the results into the ByRef
    ''' Singles. The function returns True on success and False if the view throws.
    ''' </summary>
    Public Shared Function CoordenadasDibujo(ByVal Vista As EVROLIN.Dibujo.__Vista,
                                          ByVal X_Punto As Double, ByVal Y_Punto As Double,
                                          ByRef Resp_X_Dibujo As Single,
                                          ByRef Resp_Y_Dibujo As Single) As Boolean
        '----------------------------------------------------
        'Obtiene las coordenadas (X,Y) en dibujo de un punto a representar en pantalla
        '-------------------------------------------------
        Try
            '-1-Calculamos la coordenada x en dibujo y pasamos a centimetros:
            Resp_X_Dibujo = Vista.Xsc(X_Punto)
            Resp_Y_Dibujo = Vista.Ysc(Y_Punto)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Inverse of the PointF CoordenadasDibujo: (screen − origin) / scale. Example: X_O 100, Escala
    ''' 50 and X_Dibujo 200 give 2. With Escala 0 the outputs are left unchanged and Exit Function
    ''' returns False.
    ''' </summary>
    Public Shared Function CoordenadasPunto(ByVal X_O As Single, ByVal Y_O As Single, ByVal Escala As Single,
                                                ByVal X_Dibujo As Single, ByVal Y_Dibujo As Single,
                                                ByRef Resp_X_Punto As Double, ByRef Resp_Y_Punto As Double) As Boolean
        '----------------------------------------------------
        'Obtiene las coordenadas del punto a partir de las del punto punto picado en pantalla 
        'Devuelve True=correcto, False->error
        '-------------------------------------------------
        Try
            If Escala <> 0 Then
                Resp_X_Punto = (X_Dibujo - X_O) / Escala
                Resp_Y_Punto = (Y_Dibujo - Y_O) / Escala
            Else
                Exit Function
            End If

            Return True
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same inverse mapping using PointF values. Example: Origen (100, 200), Escala 50 and
    ''' PuntoDibujo (200, 150) give back (2, -1), which reverses the PointF CoordenadasDibujo
    ''' example.
    ''' </summary>
    Public Shared Function CoordenadasPunto(ByVal Origen As Drawing.PointF, ByVal Escala As Single,
                                                ByVal PuntoDibujo As Drawing.PointF) As Drawing.PointF
        '----------------------------------------------------
        'Obtiene las coordenadas del punto a partir de las del punto punto picado en pantalla 
        '-------------------------------------------------
        Try
            Dim Resultado As New Drawing.PointF
            ' Exit Function with a zero scale returns the default PointF, which is (0, 0), so it
            ' matches the exception result.
            If Escala = 0 Then Exit Function

            Resultado = New Drawing.PointF
            Resultado.X = (PuntoDibujo.X - Origen.X) / Escala
            Resultado.Y = (PuntoDibujo.Y - Origen.Y) / Escala
            Dim Converter As New Drawing.PointConverter()

            Return Resultado
        Catch ex As Exception
            Return New Drawing.PointF(0, 0)
        End Try
    End Function
    ''' <summary>
    ''' Fits Vista to the bounding box of all the section's contours inside AreaDibujo. If Vista is
    ''' Nothing, a default plan view is created first and handed back through ByRef, so the caller
    ''' can pass Nothing and receive a usable view. The result is whatever Vista.Centrar returns. On
    ''' an exception a message is shown.
    ''' </summary>
    Public Function Centrar(ByVal AreaDibujo As Drawing.RectangleF, ByRef Vista As __Vista) As Boolean
        Try
            '-Buscamos los límites
            Dim x_min As Double, x_max As Double, y_min As Double, y_max As Double
            ' Limites takes the maxima before the minima in each pair, so the argument order here
            ' must be kept.
            Me.ColContornos.Limites(x_max, x_min, y_max, y_min, True)

            '--Valores utiles-----------------------------------------------------------------------
            Dim AreaPiezas As New Drawing.RectangleF(CSng(x_min), CSng(y_min), CSng(x_max - x_min), CSng(y_max - y_min))

            '-Calculamos la escala en x e y:
            If Vista Is Nothing Then Vista = New __Vista("Defecto", __Vista.TiposVista.Planta, 0, 0)
            '-Nos salimos de la rejilla verdadera para que tenga un pequeño boder alrededor
            Return Vista.Centrar(AreaDibujo, AreaPiezas, False, 20, False, False)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Convenience overload that builds the drawing rectangle from an origin and a size, then
    ''' defers to the rectangle version.
    ''' </summary>
    Public Function Centrar(ByVal Origen As Drawing.PointF, ByVal TamaDibujo As Drawing.SizeF, ByRef Vista As __Vista) As Boolean
        Dim AreaDibujo As New Drawing.RectangleF(Origen, TamaDibujo)
        Return Centrar(AreaDibujo, Vista)
    End Function
    ''' <summary>
    ''' Fits into a picture whose top-left corner is (0, 0).
    ''' </summary>
    Public Function Centrar(ByVal AnchoPict As Single, ByVal AltoPict As Single, ByRef Vista As __Vista) As Boolean
        Dim AreaDibujo As New Drawing.RectangleF(0, 0, AnchoPict, AltoPict)
        Return Centrar(AreaDibujo, Vista)
    End Function
    Public Function Centrar(ByVal Superficie As Graphics, ByRef Vista As __Vista) As Boolean
        Try
            ' Uses the surface's visible clip bounds as the size, so the section is fitted to
            ' whatever part of the Graphics is currently visible.
            Return Centrar(Superficie.VisibleClipBounds.Width, Superficie.VisibleClipBounds.Height, Vista)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region
#Region "Variables privadas SÓLO get"


#End Region
#Region "Métodos Públicos de la Clase"
    ''' <summary>
    ''' Rotates every contour about the section's coordinate origin. Each contour's local origin is
    ''' rotated, its angle is accumulated, and its vertices are rebuilt. The section's own angle is
    ''' then accumulated, and its properties are recalculated once after all contours have moved. An
    ''' angle of 0 returns True immediately without touching anything.
    ''' </summary>
    Public Function Girar(GradosHorarios As Double) As Boolean
        Try
            If GradosHorarios = 0 Then Return True
            ' Degrees to radians. Example: 90 gives π / 2.
            Dim Grados As Double = GradosHorarios * Math.PI / 180
            Dim Nc As Integer = Me.ColContornos.Count
            For i As Integer = 1 To Nc
                Dim x0 As Double = Me.ColContornos.Item(i).sistema.X_Origen
                Dim y0 As Double = Me.ColContornos.Item(i).sistema.Y_Origen

                ' Standard 2D rotation, x' = x·cos − y·sin and y' = y·cos + x·sin. Both lines read
                ' the saved x0 and y0, so the new X does not leak into the Y formula.
                Me.ColContornos.Item(i).sistema.X_Origen = x0 * Math.Cos(Grados) - y0 * Math.Sin(Grados)
                Me.ColContornos.Item(i).sistema.Y_Origen = y0 * Math.Cos(Grados) + x0 * Math.Sin(Grados)

                ' Formatting to ten decimals and converting back trims trigonometric noise.
                ' Example: rotating (1, 0) by 90 gives X ≈ 6.1E-17, which becomes 0.
                Me.ColContornos.Item(i).sistema.X_Origen = Format(Me.ColContornos.Item(i).sistema.X_Origen, "0.0000000000")
                Me.ColContornos.Item(i).sistema.Y_Origen = Format(Me.ColContornos.Item(i).sistema.Y_Origen, "0.0000000000")
                Me.ColContornos.Item(i).sistema.giroGrados += GradosHorarios

                ' The vertices must be regenerated after both the origin and giroGrados are
                ' updated, because they are built from the contour's system.
                Me.ColContornos.Item(i).AsignarVertices()
            Next
            Me.mvarGiroGrados += GradosHorarios
            ' Properties are recalculated only after every contour has been moved and rotated.
            CalcularPropiedades(Nothing, 0, 0, 0, 0, 0, 0, 0, 0, False, False, Nothing, 0, 0)

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Prints through a PrintDocument whose PrintPage event is handled by pd_ImprimirPagina. When
    ''' no settings are passed, a fresh PrinterSettings is used, which targets the system's default
    ''' printer. Errors go to Util.MostrarError.
    ''' </summary>
    Public Sub Imprime(Optional ByRef PSettings As PrinterSettings = Nothing)
        Try
            '-------------------------------------------------------------------------------------
            'Imprime el gráfico mandándolo al servidor de impresión
            '
            '<-Settings =     Tamaño, margen, tipo de impresora utilizada. Responde con el tipo).
            '->Resultado = La forma de imprimir.
            '-------------------------------------------------------------------------------------
            Dim Pd As New PrintDocument
            '-Le cargamos los datos de la impresora local del sistema (Por defecto, porque no le ponemos nada)
            AddHandler Pd.PrintPage, AddressOf pd_ImprimirPagina
            If PSettings Is Nothing Then
                Pd.PrinterSettings = New PrinterSettings
            Else
                Pd.PrinterSettings = PSettings
            End If
            ' Print raises PrintPage for each page, so the actual drawing happens in the handler.
            Pd.Print()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Contour collection in scope for a subsection number. Only 0 selects the whole section, and
    ''' any other value is passed straight to ColSubsecciones.
    ''' </summary>
    Public ReadOnly Property ColC(ByVal Subseccion As Integer) As ColContornos
        Get
            If Subseccion = 0 Then
                Return Me.ColContornos
            Else
                Return Me.ColSubsecciones(Subseccion).ColContornos
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the first contour in scope whose effective material is passive steel and whose
    ''' [VMinCalc, VMaxCalc] overlaps the given range. The effective material is the contour's own
    ''' material or, failing that, the section's. Example with range 0.1 to 0.4: steel from 0.35 to
    ''' 0.37 matches by its minimum, and steel from 0.0 to 0.5 matches by enclosing the range. Steel
    ''' from 0.5 to 0.6 is skipped, and Nothing is returned if no contour matches.
    ''' </summary>
    Public ReadOnly Property AceroPasivo(ByVal Subseccion As Integer, ByVal VmaxHormigon As Double, ByVal VminHormigon As Double) As CMaterial
        Get
            '-Buscamos un Acero (pasivo) en Subseccion que alcance el rango Vmin/Vmax
            '       (Si Subseccion=0 Busco en toda la sección)
            For Each Contorno As ClContorno In Me.ColC(Subseccion)
                Dim mMaterial As CMaterial
                If Contorno.Material Is Nothing Then
                    mMaterial = Me.Material
                Else
                    mMaterial = Contorno.Material
                End If
                If mMaterial Is Nothing Then Continue For

                ' Only the steel type differs from AceroActivo, so changes to the overlap tests
                ' should be made in both properties.
                If mMaterial.Tipo = CMaterial.TipoMaterial.AceroPasivo Then
                    '---Comprobamos que el acero alcanza el Vmin/Vmax de Hormigon
                    If Contorno.VMinCalc >= VminHormigon And Contorno.VMinCalc <= VmaxHormigon Then
                        '-tiene su min dentro
                        Return mMaterial
                    End If
                    ' This test catches steel that starts below the range but ends inside it.
                    If Contorno.VMaxCalc >= VminHormigon And Contorno.VMaxCalc <= VmaxHormigon Then
                        '-tiene su max dentro
                        Return mMaterial
                    End If
                    ' This test catches steel that covers the whole range, where neither of its
                    ' ends lies inside.
                    If Contorno.VMinCalc <= VminHormigon And Contorno.VMaxCalc >= VmaxHormigon Then
                        '-el acero lo engloba
                        Return mMaterial
                    End If
                End If
            Next
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Same search as AceroPasivo, with the same material fallback and the same three overlap
    ''' tests, but for active (prestressing) steel.
    ''' </summary>
    Public ReadOnly Property AceroActivo(ByVal Subseccion As Integer, ByVal VmaxHormigon As Double, ByVal VminHormigon As Double) As CMaterial
        Get
            '-Buscamos un Acero (activo) en Subseccion que alcance el rango Vmin/Vmax
            '       (Si Subseccion=0 Busco en toda la sección)
            For Each Contorno As ClContorno In Me.ColC(Subseccion)
                Dim mMaterial As CMaterial
                If Contorno.Material Is Nothing Then
                    mMaterial = Me.Material
                Else
                    mMaterial = Contorno.Material
                End If
                If mMaterial Is Nothing Then Continue For

                If mMaterial.Tipo = CMaterial.TipoMaterial.AceroActivo Then
                    '---Comprobamos que el acero alcanza el Vmin/Vmax de Hormigon
                    If Contorno.VMinCalc >= VminHormigon And Contorno.VMinCalc <= VmaxHormigon Then
                        '-tiene su min dentro
                        Return mMaterial
                    End If
                    If Contorno.VMaxCalc >= VminHormigon And Contorno.VMaxCalc <= VmaxHormigon Then
                        '-tiene su max dentro
                        Return mMaterial
                    End If
                    If Contorno.VMinCalc <= VminHormigon And Contorno.VMaxCalc >= VmaxHormigon Then
                        '-el acero lo engloba
                        Return mMaterial
                    End If
                End If
            Next
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Picks the concrete ultimate-curvature routine by the material's standard. ACI318 uses
    ''' HormigonAci and receives neither ecu/eco nor the tension-limit and pre-loading strains.
    ''' Every other standard uses Hormigon with all of them. On an exception it reports the error
    ''' and returns Nothing, which for a Double is 0.
    ''' </summary>
    Private Function CurvaturaUltimaHormigon_m(ByVal MateC As CMaterial,
                                               ByVal ProfFN_m As Double,
                                               ByVal Canto_m As Double,
                                               ByVal CantoUtil_m As Double,
                                               ByVal ProfMin_m As Double,
                                               ByVal ProfMax_m As Double,
                                               ByVal esu As Double,
                                               ByVal DefLimiteTraccionHormigon As Double,
                                               ByVal DefPresolicitacionFibraSup As Double,
                                               ByVal DefPresolicitacionFibraInf As Double) As Double
        Try
            Select Case MateC.Norma
                Case CMaterial.Normativas.ACI318
                    Return MateC.HormigonAci.CurvaturaUltima(ProfFN_m, Canto_m, CantoUtil_m, ProfMin_m, ProfMax_m, esu)
                Case Else
                    Return MateC.Hormigon.CurvaturaUltima(ProfFN_m, Canto_m, CantoUtil_m, ProfMin_m, ProfMax_m, MateC.Hormigon.ecu, MateC.Hormigon.eco, esu,
                                                          DefLimiteTraccionHormigon, DefPresolicitacionFibraSup, DefPresolicitacionFibraInf)
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Decides whether a contour carries the prior strain plane. If both its curvature and its EpsG
    ''' are zero there is none. Subsection 0 means the whole section, so every contour is included.
    ''' Otherwise the contour must belong to that subsection. An exception falls through and returns
    ''' False.
    ''' </summary>
    Public Function ElContornoEstaPresolicitado(ByVal Contorno As ClContorno,
                                             ByVal Presol_Subseccion As Integer, ByVal Presol_Curvatura As Double, ByVal Presol_EpsG As Double) As Boolean
        Try
            If Presol_Curvatura = 0 And Presol_EpsG = 0 Then Return False
            If Presol_Subseccion = 0 Then Return True
            If Me.ColSubsecciones.Item(Presol_Subseccion).ContieneContorno(Contorno) Then
                Return True
            Else
                Return False
            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' For a neutral-fibre depth ProfFN_m, measured from the lowest V of the subsection, each
    ''' contour's ultimate curvature is computed according to its material. The smallest value is
    ''' returned, and EpsG is set ByRef to the face strain of the contour that governs. If no
    ''' contour has a usable material, the result stays 999999 and EpsG stays 999.
    ''' </summary>
    Public Function CurvaturaUltima_m(ByVal PredeformacionPretensado As Double,
                                      ByVal Subseccion As Integer, ByVal ProfFN_m As Double, ByRef EpsG As Double,
                                      ByVal DefLimiteTraccionHormigon As Double,
                                      ByVal Presol_Subseccion As Integer, ByVal Presol_Curvatura As Double, ByVal Presol_EpsG As Double) As Double
        Try
            '-Calculamos la Curvatura objetivo y la def del Cdg

            '-4-Calculamos la curvatura de rotura de todos los contornos.
            Dim MinCurvatura As Double = 999999
            Dim MaterContorno As CMaterial = Me.Material
            Dim mCantoUtil As Double = Me.ArmaduraCantoUtil_m
            Dim VminSeccion As Double = Me.VMinCalc_m(Subseccion)
            Dim VMaxSeccion As Double = Me.VMaxCalc_m(Subseccion)
            ' The depth is the V extent of the subsection. Example: Vmin 0 and Vmax 0.6 give 0.6.
            Dim _Canto As Double = VMaxSeccion - VminSeccion
            Dim VG As Double = Me.VG_m
            Dim Yg As Double = VG - VminSeccion

            ' EpsG starts at 999 so that the tie rule below, which keeps the smaller absolute
            ' strain, still has a value to compare against.
            EpsG = 999
            For i As Integer = 1 To Me.ColC(Subseccion).Count
                Dim Curvatura As Double = 0
                Dim MaxEpsGContorno As Double
                Dim MinEpsGContorno As Double
                '-1-Comprobamos que la curvatura del contorno es mayor que la de la sección. Así tb evitamos alargamientos del material menores que el de la sección
                '   a partir del limtie de deformación por tración
                Dim MaterialDeContorno As CMaterial = Me.ColC(Subseccion)(i).Material
                ' Contours with no material use the section material, and they are skipped only if
                ' the section has none either.
                If MaterialDeContorno Is Nothing Then MaterialDeContorno = MaterContorno
                If MaterialDeContorno Is Nothing Then Continue For

                Dim Presolicitado As Boolean = Me.ElContornoEstaPresolicitado(Me.ColC(Subseccion)(i), Presol_Subseccion, Presol_Curvatura, Presol_EpsG)

                ' Besides its result, CantoMax_m fills MinEpsGContorno and MaxEpsGContorno, which
                ' the next lines treat as the contour's extreme V coordinates.
                Dim DefCara_PerdidaTraccion_m As Double = Me.ColC(Subseccion)(i).CantoMax_m(Me._Coef_m, MaxEpsGContorno, MinEpsGContorno)

                ' Contour limits are converted to depths from the subsection's lowest V. Example:
                ' VminSeccion 0 and a contour from 0.05 to 0.10 give 0.05 and 0.10.
                Dim MProfUmin As Double = MinEpsGContorno - VminSeccion '-profundidad mínima de la FN
                Dim MProfUmax As Double = MaxEpsGContorno - VminSeccion '-profundidad máxima de la FN
                Dim DefSubseccPresol_cara_SUP As Double
                Dim DefSubseccPresol_cara_INF As Double
                If Presolicitado Then
                    ' Strain of the prior plane at each contour face: EpsG + curvature · (V − VG).
                    ' Example: Presol_EpsG 0.0005, curvature 0.002, VG 0.3 and a face at 0.05 give
                    ' 0.0005 − 0.0005 = 0.
                    DefSubseccPresol_cara_SUP = Presol_EpsG + Presol_Curvatura * (MinEpsGContorno - VG)
                    DefSubseccPresol_cara_INF = Presol_EpsG + Presol_Curvatura * (MaxEpsGContorno - VG)
                Else
                    DefSubseccPresol_cara_SUP = 0
                    DefSubseccPresol_cara_INF = 0
                End If

                Dim EpsCara As Double = 0

                Select Case MaterialDeContorno.Tipo
                    Case CMaterial.TipoMaterial.Hormigon, CMaterial.TipoMaterial.HormigonArmado
                        Dim esu As Double
                        ' Reinforced concrete takes its steel strain limit from its own passive
                        ' steel and uses the full subsection depth.
                        If MaterialDeContorno.Tipo = CMaterial.TipoMaterial.HormigonArmado Then
                            esu = CType(MaterialDeContorno.AceroPasivo, BelreMex.EHE08.Acero).EpsMax
                            Curvatura = CurvaturaUltimaHormigon_m(MaterialDeContorno, ProfFN_m, _Canto, mCantoUtil,
                                                                  MProfUmin, MProfUmax, esu,
                                                                  DefLimiteTraccionHormigon, DefSubseccPresol_cara_SUP, DefSubseccPresol_cara_INF)
                        Else
                            'el punto más extremo a tracción del contorno:
                            Dim CMax_Contorno As Double
                            Dim CMin_Contorno As Double
                            ' Plain concrete looks for passive and active steel overlapping the
                            ' contour's extent and computes a concrete curvature limited by each
                            ' steel's EpsMax.
                            Me.ColC(Subseccion)(i).CantoMax(CMin_Contorno, CMax_Contorno)
                            'el acero más extremo a compresión de la sección
                            Dim Curv_Acero1 As Double = 9999 'infinito
                            Dim Esu_Acero1 As Double = 1
                            Dim Acero1 As CMaterial = Me.AceroPasivo(Subseccion, CMin_Contorno, CMax_Contorno)
                            If Not Acero1 Is Nothing Then
                                Esu_Acero1 = CType(Acero1.AceroPasivo, BelreMex.EHE08.Acero).EpsMax
                                Curv_Acero1 = CurvaturaUltimaHormigon_m(MaterialDeContorno, ProfFN_m, _Canto, mCantoUtil,
                                                                        MProfUmin, MProfUmax, Esu_Acero1,
                                                                        DefLimiteTraccionHormigon, DefSubseccPresol_cara_SUP, DefSubseccPresol_cara_INF)

                            End If
                            'el acero con menos def de traccion de la sección
                            Dim Acero2 As CMaterial = Me.AceroActivo(Subseccion, CMin_Contorno, CMax_Contorno)
                            Dim Curv_Acero2 As Double = 9999 'infinito
                            Dim Esu_Acero2 As Double = 1
                            If Not Acero2 Is Nothing Then
                                Esu_Acero2 = CType(Acero2.AceroActivo, BelreMex.EHE08.Acero).EpsMax
                                Curv_Acero2 = CurvaturaUltimaHormigon_m(MaterialDeContorno, ProfFN_m, _Canto, mCantoUtil,
                                                                        MProfUmin, MProfUmax, Esu_Acero2,
                                                                        DefLimiteTraccionHormigon, DefSubseccPresol_cara_SUP, DefSubseccPresol_cara_INF)

                            End If
                            ' The smaller of the two steel-limited curvatures wins, and esu
                            ' follows it. Active steel is chosen only when strictly smaller.
                            If Curv_Acero2 < Curv_Acero1 Then
                                Curvatura = Curv_Acero2
                                esu = Esu_Acero2
                            Else
                                ' With no passive steel and no smaller active curvature, esu is
                                ' set to 1. In this case the value from CantoMax_m is passed as
                                ' the depth argument in place of the subsection depth.
                                If Curv_Acero1 = 9999 Then
                                    'si no habia acero pongo un esu a 1
                                    esu = 1 'mm/m
                                    Curvatura = CurvaturaUltimaHormigon_m(MaterialDeContorno, ProfFN_m, DefCara_PerdidaTraccion_m, mCantoUtil,
                                                                          MProfUmin, MProfUmax, esu,
                                                                          DefLimiteTraccionHormigon, DefSubseccPresol_cara_SUP, DefSubseccPresol_cara_INF)
                                Else
                                    Curvatura = Curv_Acero1
                                    esu = Esu_Acero1
                                End If
                            End If
                        End If

                        ' Neutral fibre above the contour. The face strain is esu, capped by
                        ' DefLimiteTraccionHormigon when that limit is nonzero, and a positive
                        ' pre-load at the lower face is then subtracted. Example: esu 10, limit 2
                        ' and pre-load 0.3 give 2 − 0.3 = 1.7. When the neutral fibre lies inside
                        ' the contour, EpsCara stays 0.
                        If ProfFN_m < MProfUmin Then
                            'FN salitendo por arriba
                            If DefLimiteTraccionHormigon <> 0 Then
                                EpsCara = Math.Min(esu, DefLimiteTraccionHormigon)
                            Else
                                EpsCara = esu
                            End If
                            If DefSubseccPresol_cara_INF > 0 Then
                                EpsCara -= DefSubseccPresol_cara_INF
                            End If
                        ElseIf ProfFN_m > MProfUmax Then
                            'La FN saliendo por debajo: EpsCara = EcoMaterial
                            Select Case MaterialDeContorno.Norma
                                ' Neutral fibre below the contour: the face strain is −eco for the
                                ' material's standard, and a negative pre-load at the top face is
                                ' then subtracted. Example: eco 2 and a pre-load of −0.5 give −2 +
                                ' 0.5 = −1.5.
                                Case CMaterial.Normativas.ACI318
                                    EpsCara = -MaterialDeContorno.HormigonAci.eco
                                Case Else
                                    EpsCara = -MaterialDeContorno.Hormigon.eco
                            End Select
                            If DefSubseccPresol_cara_SUP < 0 Then
                                EpsCara -= DefSubseccPresol_cara_SUP
                            End If
                        End If

                    Case CMaterial.TipoMaterial.AceroEstructura
                        ' Structural steel gets its curvature with zero predeformation. Its face
                        ' strain is +EpsMax or −EpsMax, depending on which side of the contour the
                        ' neutral fibre leaves, and the pre-load is adjusted in the same way as
                        ' for concrete.
                        Curvatura = CType(MaterialDeContorno.AE, BelreMex.EHE08.Acero).CurvaturaUltima(ProfFN_m, MProfUmin, MProfUmax, 0, DefSubseccPresol_cara_SUP, DefSubseccPresol_cara_INF)
                        If ProfFN_m < MProfUmin Then
                            'FN salitendo por arriba
                            'La def que produce una tensión limite de agotamiento por Axil/M
                            EpsCara = CType(MaterialDeContorno.AE, BelreMex.EHE08.Acero).EpsMax
                            If DefSubseccPresol_cara_INF > 0 Then EpsCara -= DefSubseccPresol_cara_INF
                        ElseIf ProfFN_m > MProfUmax Then
                            'La FN saliendo por debajo
                            'La def que produce una tensión limite de agotamiento por Axil/M
                            EpsCara = -CType(MaterialDeContorno.AE, BelreMex.EHE08.Acero).EpsMax
                            If DefSubseccPresol_cara_SUP < 0 Then EpsCara -= DefSubseccPresol_cara_SUP
                        End If

                    Case CMaterial.TipoMaterial.AceroActivo
                        ' Active steel passes PredeformacionPretensado to its curvature routine
                        ' and subtracts it from both face strains. Example: EpsMax 10 and
                        ' predeformation 6 give 4 above and −16 below.
                        Curvatura = CType(MaterialDeContorno.AceroActivo, BelreMex.EHE08.Acero).CurvaturaUltima(ProfFN_m, MProfUmin, MProfUmax, PredeformacionPretensado, DefSubseccPresol_cara_SUP, DefSubseccPresol_cara_INF)
                        'FN saliendo por arriba
                        If ProfFN_m < MProfUmin Then
                            '-No ponermos ningún el factor de seguridad en la tensión límite porque
                            '   el EpsMAx del acero ya tiene el factor de seguridad (incluido el gamma_G)
                            EpsCara = CType(MaterialDeContorno.AceroActivo, BelreMex.EHE08.Acero).EpsMax - PredeformacionPretensado
                            If DefSubseccPresol_cara_INF > 0 Then EpsCara -= DefSubseccPresol_cara_INF
                            'FN saliendo por debajo
                        ElseIf ProfFN_m > MProfUmax Then
                            '-No ponermos ningún el factor de seguridad en la tensión límite porque
                            '   el EpsMAx del acero ya tiene el factor de seguridad (incluido el gamma_G)
                            EpsCara = -CType(MaterialDeContorno.AceroActivo, BelreMex.EHE08.Acero).EpsMax - PredeformacionPretensado
                            If DefSubseccPresol_cara_SUP < 0 Then EpsCara -= DefSubseccPresol_cara_SUP
                        End If

                    Case CMaterial.TipoMaterial.AceroPasivo
                        ' Passive steel is treated like structural steel, with zero predeformation
                        ' and ±EpsMax face strains.
                        Curvatura = CType(MaterialDeContorno.AceroPasivo, BelreMex.EHE08.Acero).CurvaturaUltima(ProfFN_m, MProfUmin, MProfUmax, 0, DefSubseccPresol_cara_SUP, DefSubseccPresol_cara_INF)
                        'FN saliendo por arriba
                        If ProfFN_m < MProfUmin Then
                            '-No ponermos ningún el factor de seguridad en la tensión límite porque
                            '   el EpsMAx del acero ya tiene el factor de seguridad (incluido el gamma_G)
                            EpsCara = CType(MaterialDeContorno.AceroPasivo, BelreMex.EHE08.Acero).EpsMax
                            If DefSubseccPresol_cara_INF > 0 Then EpsCara -= DefSubseccPresol_cara_INF
                            'FN saliendo por debajo)
                        ElseIf ProfFN_m > MProfUmax Then
                            EpsCara = -CType(MaterialDeContorno.AceroPasivo, BelreMex.EHE08.Acero).EpsMax
                            If DefSubseccPresol_cara_SUP < 0 Then EpsCara -= DefSubseccPresol_cara_SUP
                        End If
                    Case CMaterial.TipoMaterial.Otro
                        ' Only a message is shown for this type; Curvatura and EpsCara keep their
                        ' initial 0.
                        MsgBox("Sólo disponible para hormigón y acero")
                End Select

                ' Keeps the smallest curvature and, on a tie, the smaller absolute face strain.
                ' Example: curvatures 0.02, 0.015 and 0.015 with EpsCara 3, −2 and 1 give 0.015
                ' and EpsG 1.
                If Curvatura = MinCurvatura Then
                    If Math.Abs(EpsCara) < Math.Abs(EpsG) Then EpsG = EpsCara
                ElseIf Curvatura < MinCurvatura Then
                    MinCurvatura = Curvatura
                    EpsG = EpsCara
                End If
            Next
            Return MinCurvatura
        Catch ex As Exception
            ' After a reported error the function returns its default, 0, and EpsG keeps whatever
            ' value it reached.
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Builds a strain plane from a given EpsG and curvature. The neutral-fibre depth XFN_m,
    ''' measured from the lowest V, is turned into its distance from VG. Example: VG 0.3, Vmin 0 and
    ''' XFN 0.1 give 0.2. Assigning to the function name sets the return value.
    ''' </summary>
    Public Function PlanoDeformacion(ByVal Subseccion As Integer, ByVal XFN_m As Double, TetaGrados As Double,
                              ByVal EpsG As Double, Curvatura As Double) As ClPlanoDeformacion
        Try
            Dim VG As Double = Me.VG_m
            Dim VMaxSeccion_m As Double = Me.VMaxCalc_m(Subseccion)

            Dim VminSeccion As Double = Me.VMinCalc_m(Subseccion)

            '-Paso todo a positivo para que sea coherente con la curvatura dada y lo explico en FORMULAS-
            Dim x_m As Double = (VG - VminSeccion) - XFN_m 'Mcontorno

            '-4-CREAMOS LA CLASE 
            PlanoDeformacion = New ClPlanoDeformacion(VG, VminSeccion, VMaxSeccion_m, x_m, Curvatura, EpsG, TetaGrados)

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' CurvaturaUltima_m must run first, because it fills EpsG through ByRef. That EpsG, together
    ''' with the returned curvature, then defines the ultimate plane.
    ''' </summary>
    Public Function PlanoDeformacionUltimo(ByVal Subseccion As Integer, ByVal XFN_m As Double,
                                           ByVal TetaGrados As Double, ByVal PredeformacionPretensado As Double,
                                           ByVal DefLimiteTraccionHormigon As Double,
                                           ByVal Presol_Subseccion As Integer, ByVal Presol_Curvatura As Double, ByVal Presol_EpsG As Double) As ClPlanoDeformacion
        Try
            '-0-Primero buscamos la currvatura junto a la DEF del C de G.:
            Dim EpsG As Double = 0
            Dim Curvatura As Double = Me.CurvaturaUltima_m(PredeformacionPretensado, Subseccion, XFN_m, EpsG, DefLimiteTraccionHormigon,
                                                           Presol_Subseccion, Presol_Curvatura, Presol_EpsG)
            '-5-CREAMOS LA CLASE 
            Return Me.PlanoDeformacion(Subseccion, XFN_m, TetaGrados, EpsG, Curvatura)
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same as PlanoDeformacionUltimo with TetaGrados fixed at 0, but the neutral fibre is given as
    ''' a distance from VG. It is converted back to a depth for the curvature search. Example: VG
    ''' 0.3, Vmin 0 and Dist 0.2 give XFN 0.1, and the distance 0.2 is passed straight to the plane.
    ''' </summary>
    Public Function PlanoDeformacionUltimo_Dado_Dist_G_FN_m(ByVal Subseccion As Integer, ByVal Dist_G_FN_m As Double,
                                                          ByVal PredeformacionPretensado As Double,
                                                          ByVal DefLimiteTraccionHormigon As Double,
                                                          ByVal Presol_Subseccion As Integer, ByVal Presol_Curvatura As Double, ByVal Presol_EpsG As Double) As ClPlanoDeformacion
        Try
            Const TetaGrados As Double = 0
            Dim VG As Double = Me.VG_m
            Dim VMaxSeccion_m As Double = Me.VMaxCalc_m(Subseccion)
            Dim VminSeccion As Double = Me.VMinCalc_m(Subseccion)

            '-Paso todo a positivo para que sea coherente con la curvatura dada y lo explico en FORMULAS-
            Dim XFN_m As Double = (VG - VminSeccion) - Dist_G_FN_m 'Mcontorno
            '-0-Primero buscamos la currvatura junto a la DEF del C de G.:
            Dim EpsG As Double = 0
            Dim Curvatura As Double = Me.CurvaturaUltima_m(PredeformacionPretensado, Subseccion, XFN_m, EpsG, DefLimiteTraccionHormigon,
                                                           Presol_Subseccion, Presol_Curvatura, Presol_EpsG)

            Return New ClPlanoDeformacion(VG, VminSeccion, VMaxSeccion_m, Dist_G_FN_m, Curvatura, EpsG, TetaGrados)

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
#End Region
#Region "Métodos privados de la Clase"
    ''' <summary>
    ''' Opens the contour-generation dialog bound to this section and the given materials. It
    ''' returns True only when the user confirms with OK, and otherwise the default False.
    ''' </summary>
    Public Function PantallaGenerarContornos(Materiales As ColMateriales) As Boolean
        Try
            Dim mF = New FGenerarContornos
            mF.z_Seccion = Me
            mF.z_Materiales = Materiales
            If mF.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Opens the loads dialog modally and returns True whatever the user does in it.
    ''' </summary>
    Public Function PantallaEsfuerzos() As Boolean
        Try
            Dim lCargas As New FCargas()
            lCargas.z_Seccion = Me
            lCargas.ShowDialog()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Opens the normal-stress dialog with materials, section, situation, actions and project
    ''' texts. Before that, it scans for the first concrete or reinforced-concrete material: if that
    ''' material has ACI data, the dialog's concrete standard is set to ACI318. Without materials it
    ''' only shows a message and returns False.
    ''' </summary>
    Public Function PantallaSolicitacionesNormales(Materiales As ColMateriales,
                                                   Optional ByVal Acciones() As ELU.AccionesNormales = Nothing,
                                                   Optional ByVal Situacion As BelreMex.EHE08.TiposSituacion = Nothing, Optional ByVal EnT As Boolean = False,
                                                   Optional ByVal ProyectoCodigo As String = "",
                                                   Optional ByVal ProyectoNombre As String = "",
                                                   Optional ByVal ProyectoAutor As String = "",
                                                   Optional ByVal proyectoFecha As String = "") As Boolean
        Try
            If Materiales Is Nothing Then
                MsgBox("Debe definir los materiales")
                Exit Function
            End If
            '-----------------------------------
            '-Permitimos ver la curvatura, tensión y alargamiento 
            '   -Max y Min de la pieza
            '   -Max y Min de las armaduras (diferenciando la del Max planteado y el Max real de la pieza, ya que a veces el max planteado es menor que el canto de la pieza)
            '-----------------------------------------------------------
            Dim QLayout As New FSolicitacionesNormales
            If Not Materiales Is Nothing AndAlso Materiales.Count > 0 Then
                For i As Integer = 1 To Materiales.Count
                    Select Case Materiales.Item(i).Tipo
                        Case CMaterial.TipoMaterial.Hormigon, CMaterial.TipoMaterial.HormigonArmado
                            If Not Materiales.Item(i).HormigonAci Is Nothing Then
                                QLayout.z_NormaHormigon = CMaterial.Normativas.ACI318
                            End If
                            ' The scan stops at the first concrete material, whether or not it set
                            ' the standard, so later materials are never checked.
                            Exit For
                        Case Else

                    End Select
                Next
            End If
            QLayout.z_ProyectoCodigo = ProyectoCodigo
            QLayout.z_ProyectoNombre = ProyectoNombre
            QLayout.z_ProyectoAutor = ProyectoAutor
            QLayout.z_ProyectoFecha = proyectoFecha

            QLayout.z_Materiales = Materiales

            QLayout.z_Seccion = Me

            QLayout.z_Situacion = Situacion
            QLayout.z_Acciones = Acciones
            QLayout.z_EnT = EnT

            ' The dialog is modal, so True is returned only after it closes.
            QLayout.ShowDialog()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

#End Region

End Class
