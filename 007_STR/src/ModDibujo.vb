' Fits a world-space extent into a picture box or frame, and draws the pieces that go around and
' over a structure figure: the page border and title block with a logo, global axes, hinge markers
' on a bar, and the snap grid. CentrarDibujo, centrar_dib and Centrado_Pict only compute scale and
' origin values, returned through ByRef arguments or the passed view. The drawing routines read
' such values from a view object and leave it unchanged. Each ImprimirBorde overload calls the
' DIB_LOGO overload for the same target, so printed and on-screen borders show the same outlines.
' Each routine catches its own exceptions and reports them through MostrarError or MsgBox, returns
' False, or ignores them, so callers get a default result instead of an exception.
Imports SL.Dibujo

Imports MITEVEX
Imports SW.Util

Imports RenlaVan
Imports BelreMex
Imports JaldaFen
Imports TallaVik

''' <summary>
''' Every routine here is shared, and none keeps state of its own; the only shared state touched is
''' the caller's view, the session pen and the last pen kept by Dibujo.
''' </summary>
Module ModDibujo




    ''' <summary>
    ''' Borde is the fraction left empty on each side, so the drawing spans 1 - 2*Borde of the
    ''' frame. With the default 0.15, a 1000-wide frame and a 200-wide drawing give EscalaX =
    ''' 0.7*1000/200 = 3.5 and XO = 150 + RectDibujo.X*3.5. A zero drawing width or height leaves
    ''' the incoming scale unchanged, and the origin is still computed with it.
    ''' </summary>
    Public Function CentrarDibujo(RectCuadro As Rectangle, RectDibujo As Rectangle, _
                                    ByRef XO As Single, ByRef ZO As Single, _
                                    ByRef EscalaX As Double, ByRef EscalaZ As Double, Optional Borde As Double = 0.15) As Boolean
        Try
            If RectDibujo.Width <> 0 Then
                EscalaX = ((1 - 2 * Borde) * RectCuadro.Width) / RectDibujo.Width
            End If
            If RectDibujo.Height <> 0 Then
                EscalaZ = ((1 - 2 * Borde) * RectCuadro.Height) / RectDibujo.Height
            End If
            XO = Borde * RectCuadro.Width + RectDibujo.X * EscalaX
            ZO = Borde * RectCuadro.Height + RectDibujo.Y * EscalaZ
            Return True
        Catch ex As Exception
            ' After the message the function ends without a Return, so the caller receives False.
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Draws in millimetres on a 210 by 290 page. The header box runs from the 25 mm left margin to
    ''' 5 mm from the right edge and is 20 mm tall. The full page frame and the text are optional,
    ''' and the text depends on the output device.
    ''' </summary>
    Public Sub ImprimirBorde(ByRef StrP As StrPrint.StrPrint, _
                              ByVal DibujarLogo As Boolean, _
                              ByVal ColocarBordePapel As Boolean, _
                              ByVal Titulo1 As String, ByVal Titulo2 As String, _
                              ByVal LicenciaNombre As String, ByVal LicenciaEmpresa As String)
        Try
            ' With no print target there is nothing to draw into, so the routine returns quietly.
            If StrP Is Nothing Then Exit Sub

            ' Coordenadas relativas en milímetros
            ' -----------------------------------
            Dim Margen_Izda_mm As Double = 25.0
            Dim Margen_derecha_mm As Double = 5.0
            Dim Margen_arriba_mm As Double = 5.0
            Dim Margen_debajo_mm As Double = 5.0

            ' Plumas
            ' ------
            Dim myPen As Pen
            myPen = Pens.Black

            ' Valores
            ' -------
            Dim XI_mm As Double = 210.0
            Dim ZI_mm As Double = 290.0

            '  Borde de la figura
            '  ------------------
            StrP.DibujaLinea("T", Margen_Izda_mm, Margen_arriba_mm, XI_mm - Margen_derecha_mm, Margen_arriba_mm, myPen, 1)
            ' Only the end point is given in these calls, so each segment appears to continue from
            ' the previous end, and the order of the calls traces the header box.
            StrP.DibujaLinea("T", XI_mm - Margen_derecha_mm, 20 + Margen_arriba_mm, myPen, 1)
            StrP.DibujaLinea("T", Margen_Izda_mm, 20 + Margen_arriba_mm, myPen, 1)
            StrP.DibujaLinea("T", Margen_Izda_mm, Margen_arriba_mm, myPen, 1)


            '  Logotipo
            '  --------
            If DibujarLogo Then
                ' The logo goes 5 mm in and 2 mm down inside the header box and is 22 mm wide,
                ' which fits the 20 mm box height.
                DIB_LOGO(StrP, Margen_Izda_mm + 5, Margen_arriba_mm + 2, 22.0)
            End If

            ' Continues the frame from the bottom corners of the header box down to the bottom
            ' margin, so the header and the page frame share their upper edge.
            If ColocarBordePapel Then
                '  Borde de la figura
                '  ------------------
                StrP.DibujaLinea("T", XI_mm - Margen_derecha_mm, 20 + Margen_arriba_mm, XI_mm - Margen_derecha_mm, ZI_mm - Margen_debajo_mm, myPen, 1)
                StrP.DibujaLinea("T", Margen_Izda_mm, ZI_mm - Margen_debajo_mm, myPen, 1)
                StrP.DibujaLinea("T", Margen_Izda_mm, 20 + Margen_arriba_mm, myPen, 1)
            End If

            '  Textos
            '  -----
            Dim Versión As String = My.Application.Info.Version.Major & "-" & My.Application.Info.Version.Minor & "-" & My.Application.Info.Version.Revision

            ' Only the two on-screen page devices get text written here. Printer, PDF, screen copy
            ' and clipboard draw no text in this Select. The Winstrlib device receives its title
            ' and footers as properties instead of drawn text.
            Select Case StrP.Dispositivo
                Case StrPrint.StrPrint.TiposDispositivos.Impresora, StrPrint.StrPrint.TiposDispositivos.PDF
                Case StrPrint.StrPrint.TiposDispositivos.ImageFromScreenCopy, StrPrint.StrPrint.TiposDispositivos.ClipBoard
                Case StrPrint.StrPrint.TiposDispositivos.Pantalla_pag_cm, StrPrint.StrPrint.TiposDispositivos.Pantalla_pag_pix
                    Dim Fonttexto As New Font("Courier New", 16, FontStyle.Regular)
                    StrP.DibujaTexto("T", Titulo1, Margen_Izda_mm + 5, Margen_arriba_mm + 7.5, Fonttexto, 0, Brushes.Black, 0)


                    Fonttexto = New Font("Times New Roman", 7, FontStyle.Regular)
                    ' The footer starts 30 mm left of the margin, at -5 mm, on the bottom margin
                    ' line.
                    StrP.DibujaTexto("T", "STR Cálculo de estructuras - Versión " + Versión + " - www.estructuras.example", Margen_Izda_mm - 30, ZI_mm - Margen_debajo_mm, Fonttexto, 0, Brushes.Black, 0)
                    ' The literal {NP} is passed to StrPrint unchanged, with the rest of the text.
                    StrP.DibujaTexto("T", "Página {NP}", 160, ZI_mm - Margen_debajo_mm, Fonttexto, 0, Brushes.Black, 0)

                    ' When a licence holder name is present it takes the first line and the
                    ' company moves to the second; otherwise the company moves up to the first
                    ' line.
                    If LicenciaNombre <> "" Then
                        StrP.DibujaTexto("T", LicenciaNombre, Margen_Izda_mm + 105, Margen_arriba_mm + 9, Fonttexto, 0, Brushes.Black, 0)
                        StrP.DibujaTexto("T", LicenciaEmpresa, Margen_Izda_mm + 105, Margen_arriba_mm + 13, Fonttexto, 0, Brushes.Black, 0)
                    Else
                        StrP.DibujaTexto("T", LicenciaEmpresa, Margen_Izda_mm + 105, Margen_arriba_mm + 9, Fonttexto, 0, Brushes.Black, 0)
                    End If

                    ' These two StrPrint settings are set only for the on-screen page devices.
                    StrP.TabulacionTexto_mm = 30
                    StrP.Ymm_Minima = 30

                Case StrPrint.StrPrint.TiposDispositivos.Winstrlib
                    StrP.SelraTra.ColocarMarco = True
                    StrP.SelraTra.TituloNombre = Titulo1
                    ' The company comes first here, the opposite of the drawn header, and the two
                    ' are joined by two spaces even when one of them is empty.
                    StrP.SelraTra.PiePaginaIzquierda = LicenciaEmpresa & "  " & LicenciaNombre
                    StrP.SelraTra.PiePaginaDerecha = "www.estructuras.example"
                    StrP.SelraTra.PiePaginaCentro = "STR Versión " & Versión

            End Select


        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Draws the same border and title block straight onto a Graphics surface. Lengths are in
    ''' centimetres multiplied by Esc, the screen units per centimetre, and are offset by the page
    ''' origin XO, ZO. Tipo adds the full page frame and VerTextos adds the text.
    ''' </summary>
    Public Sub ImprimirBorde(ByRef SD As Graphics, ByVal DibujarLogo As Boolean, _
                              ByVal XO As Double, ByVal ZO As Double, _
                              ByVal Esc As Double, ByVal AnchoPapel_cm As Double, ByVal AltoPapel_cm As Double, _
                              ByVal VerTextos As Boolean, ByVal Tipo As Boolean, _
                              ByVal Titulo1 As String, ByVal Titulo2 As String, ByVal l_n As String, ByVal l_e As String, _
                              ByVal Fecha As String)
        Try
            If SD Is Nothing Then Exit Sub

            '  Coordenadas en pantalla
            '  -----------------------
            Dim X_Izda As Double = XO + 2.5 * Esc
            Dim Z_Arriba As Double = ZO + 0.5 * Esc
            Dim Margen_derecha As Double = 0.5 * Esc
            Dim Margen_debajo As Double = 0.5 * Esc

            '  Plumas
            '  ------
            Dim myPen As New Pen(Color.Black, 0)

            '  Valores
            '  -------
            Dim XI As Double = AnchoPapel_cm * Esc
            Dim ZI As Double = AltoPapel_cm * Esc

            '  Borde de la figura
            '  ------------------
            Dibujo.Linea(SD, myPen, X_Izda, Z_Arriba, XO + XI - Margen_derecha, Z_Arriba)
            ' As in the printed version, calls with only an end point continue from the last one.
            ' The header box is 2 cm tall: 2 * Esc below Z_Arriba.
            Dibujo.Linea(SD, myPen, XO + XI - Margen_derecha, 2 * Esc + Z_Arriba)
            Dibujo.Linea(SD, myPen, X_Izda, 2 * Esc + Z_Arriba)
            Dibujo.Linea(SD, myPen, X_Izda, Z_Arriba)

            '  Logotipo
            '  --------
            If DibujarLogo Then
                ' The offsets +5 and +2 are not multiplied by Esc, so they stay fixed in screen
                ' units, while the logo size of 2.4 cm does scale.
                DIB_LOGO(SD, X_Izda + 5, Z_Arriba + 2, 2.4 * Esc)
            End If

            If Tipo Then
                '  Borde de la figura
                '  ------------------
                Dibujo.Linea(SD, myPen, XO + XI - Margen_derecha, 2 * Esc + Z_Arriba, XO + XI - Margen_derecha, ZO + ZI - Margen_debajo)
                Dibujo.Linea(SD, myPen, X_Izda, ZO + ZI - Margen_debajo)
                Dibujo.Linea(SD, myPen, X_Izda, 2 * Esc + Z_Arriba)
            End If
            ' The pen is disposed as soon as the frame is done, which is why the text below is
            ' drawn only with brushes and fonts.
            myPen.Dispose()
            ' Dibujo keeps the last pen for the calls that take none; it must not keep a disposed one.
            Dibujo._Pluma = Nothing


            If VerTextos Then

                '  Textos
                '  -----
                Dim myfont As New Font("Arial", 16, FontStyle.Regular)
                ' The 16-point font is used only for the two title lines, at 0.6 cm and 1.15 cm
                ' below the top edge and 4 cm in from the left.
                EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Black, myfont, Titulo1, X_Izda + (4.0) * Esc, Z_Arriba + (0.6) * Esc)

                EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Black, myfont, Titulo2, X_Izda + (4.0) * Esc, Z_Arriba + (1.15) * Esc)


                myfont.Dispose()
                myfont = New Font("Arial", 7, FontStyle.Regular)

                ' The version is printed in full here with Version.ToString, unlike the
                ' dash-joined form of the StrPrint overload.
                Dibujo.Texto(SD, Brushes.Black, X_Izda + (4.0) * Esc, Z_Arriba + (0.2) * Esc, "STR Cálculo de estructuras  " & My.Application.Info.Version.ToString + "         www.estructuras.example")

                ' The company, licence name and date stack 3 cm left of the right frame edge at
                ' 0.6, 1.0 and 1.4 cm down. An empty one leaves its slot blank and does not move
                ' the others up.
                If l_e <> "" Then
                    Dibujo.Texto(SD, Brushes.Black, XO + XI - Margen_derecha - 3.0 * Esc, Z_Arriba + (0.6) * Esc, l_e)
                End If
                If l_n <> "" Then
                    Dibujo.Texto(SD, Brushes.Black, XO + XI - Margen_derecha - 3.0 * Esc, Z_Arriba + (1.0) * Esc, l_n)
                End If

                If Fecha <> "" Then
                    Dibujo.Texto(SD, Brushes.Black, XO + XI - Margen_derecha - 3.0 * Esc, Z_Arriba + (1.4) * Esc, Fecha)
                End If
                myfont.Dispose()
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Sets the view scale and screen origin so that the box (X1,Z1)-(X2,Z2) fills 80% of the
    ''' picture along its tighter direction and is centred along the other. The offsets are measured
    ''' from X1 and Z1, so they must be the lower corner.
    ''' </summary>
    Public Sub centrar_dib(ByRef Pict As PictureBox, ByRef X1 As Double, ByRef Z1 As Double, ByRef X2 As Double, ByRef Z2 As Double, ByRef VF As EVROLIN.Dibujo.__Vista)

        Try

            Dim AnchoC As Double
            Dim AltoC As Double
            Dim factorC As Double
            Dim AnchoD As Double
            Dim AltoD As Double
            Dim factorD As Double

            AnchoC = Pict.ClientRectangle.Width
            AltoC = Pict.ClientRectangle.Height
            ' A picture or drawing with zero width or height makes an aspect ratio impossible, so
            ' the view is left as it was.
            If AltoC <> 0 And AnchoC <> 0 Then
                factorC = AnchoC / AltoC
            Else
                Exit Sub
            End If

            AnchoD = Math.Abs(X2 - X1)
            AltoD = Math.Abs(Z2 - Z1)
            If AltoD <> 0 And AnchoD <> 0 Then
                factorD = AnchoD / AltoD
            Else
                Exit Sub
            End If

            ' When the picture is relatively wider than the drawing, height is the limit. For
            ' example, an 800x400 picture and a 10x10 box give factorC 2 >= factorD 1, so EscalaX
            ' = 1/(320/10) = 1/32. The top margin is 40 px, YsOrigen = 40 - 32*Z1 and XsOrigen =
            ' 400 - 160 - 32*X1.
            If factorC >= factorD Then
                'Encaja por el alto En coordenadas 2D (pixels)
                VF.EscalaX = 1 / ((0.8 * AltoC) / AltoD)
                VF.YsOrigen = (0.1 * AltoC) - (Z1) / VF.EscalaX
                VF.XsOrigen = (AnchoC / 2) - ((AnchoD / VF.EscalaX) / 2) - (X1) / VF.EscalaX
            Else
                'Encaja por el ancho
                VF.EscalaX = 1 / ((0.8 * AnchoC) / AnchoD)
                VF.XsOrigen = (0.1 * AnchoC) - (X1) / VF.EscalaX
                VF.YsOrigen = (AltoC / 2) - ((AltoD / VF.EscalaX) / 2) - (Z1) / VF.EscalaX
            End If
            ' The same scale is copied to Z so the figure keeps its proportions.
            VF.EscalaZ = VF.EscalaX
        Catch ex As Exception
            MostrarError(ex)
        End Try



    End Sub

    ''' <summary>
    ''' Draws the three global axis arrows from the view's screen origin, with each direction taken
    ''' from the view's 3D angles and per-axis scales, and labels their tips X, Y and Z.
    ''' </summary>
    Public Sub D_EJES_GLOBALES(ByRef SD As Graphics, ByRef VF As EVROLIN.Dibujo.__Vista, ByRef Pluma As Pen)
        'Suponiendo que el dibujo no ha cambiado su escala x-z 
        'automaticamente los colocará en la esq. inferior-izquierda
        Try

            Dim _Esc As Double
            Dim Esc1 As Double
            Dim Esc3 As Double
            Dim Esc5 As Double
            Dim Esc8 As Double
            Dim x2 As Double
            Dim Y2 As Double

            _Esc = VF.EscalaX
            ' A view that has no scale yet falls back to 62.5 so the arrows still have a size.
            If _Esc = 0 Then _Esc = 62.5
            ' Sizes are fractions of the scale. With _Esc = 62.5, Esc1 = 5, so arrows are Esc8 =
            ' 80 units long before the 3D axis scale, the head size is 2*Esc1 = 10, and labels sit
            ' Esc1 = 5 below the tip.
            Esc1 = 0.08 * _Esc
            Esc3 = Esc1 * 10
            Esc5 = Esc1 * 12
            Esc8 = Esc1 * 16

            With VF
                x2 = .XsOrigen + Esc8 * .escalaX3D * Math.Cos(.Alfa3D)
                Y2 = .YsOrigen + Esc8 * .escalaX3D * Math.Sin(.Alfa3D)
                Call Dibujo.Flecha(SD, Pluma, .XsOrigen, .YsOrigen, x2, Y2, 2 * Esc1)
            End With
            Call Dibujo.Texto(SD, x2, Y2 + Esc1, "X")

            With VF
                ' The Y axis uses minus the cosine of Beta3D, so it leans the opposite way
                ' horizontally to an X axis with the same angle.
                x2 = .XsOrigen - .escalaY3D * Esc8 * Math.Cos(.Beta3D)
                Y2 = .YsOrigen + .escalaY3D * Esc8 * Math.Sin(.Beta3D)
                Call Dibujo.Flecha(SD, Pluma, .XsOrigen, .YsOrigen, x2, Y2, 2 * Esc1)
            End With
            Call Dibujo.Texto(SD, x2, Y2 + Esc1 / 2, "Y")

            With VF 'Z
                ' Z is drawn straight along the screen vertical, scaled only by escalaZ3D, with no
                ' angle applied.
                x2 = .XsOrigen
                Y2 = .YsOrigen + Esc8 * .escalaZ3D
                Call Dibujo.Flecha(SD, Pluma, .XsOrigen, .YsOrigen, x2, Y2, 2 * Esc1)
            End With
            Call Dibujo.Texto(SD, VF.XsOrigen + Esc1, Y2, "Z")




        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Redraws the bar preview on a white background, adding a 10-pixel circle at the start or end
    ''' node when its box is checked. Each circle is moved inward by that node's eccentricity, given
    ''' in bar length units.
    ''' </summary>
    Public Function DibRotulas(SD As Graphics, L As Double, PictBarra As Control, C_Rot_ND As CheckBox, C_Rot_NF As CheckBox, TExcNNeg As TextBox, TExcNPos As TextBox) As Boolean

        Try
            Dim Escala As Double


            SD.Clear(Color.White)
            ' A zero length would divide by zero in the scale, so the preview falls back to a
            ' length of 5.
            If L = 0 Then L = 5
            ' 33 pixels of the control width are kept outside the scaled bar; for example, a width
            ' of 233 and L = 5 give 40 pixels per unit.
            Escala = (PictBarra.Width - 33) / L

            If C_Rot_ND.Checked Then
                ' The start circle begins at x = 11 and moves right; the end circle begins at
                ' Width - 22 and moves left. Both sit at y = 7, so the text values shift the
                ' markers along one line.
                SD.DrawArc(Pens.Black, 11 + CInt(TExcNNeg.Text.A_Double * Escala), 7, 10, 10, 0, 360)
            End If
            If C_Rot_NF.Checked Then
                SD.DrawArc(Pens.Black, PictBarra.Width - 22 - CInt(TExcNPos.Text.A_Double * Escala), 7, 10, 10, 0, 360)
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Draws the snap grid as dots in the current working plane. Dots are stepped out from the grid
    ''' origin in both directions until the grid limits are reached, so the dots always line up on
    ''' the origin whatever the limits are.
    ''' </summary>
    Public Function D_GRID(ByRef Estr As ClEstructura, ByRef SD As Graphics) As Boolean
        Try

            ' Not binds tighter than And and Or, so this exits when the grid is hidden or when
            ' Fase is neither 1 nor 152. Exit Function then returns False.
            If Not Estr.Sesion.Malla.Mostrar Or Not Fase = 1 And Not Fase = 152 Then Exit Function

            '   Limites
            '   -------
            Dim x As Double
            Dim xe As Double
            Dim Z As Double
            Dim Ze As Double
            Dim Y As Double
            Dim Ye As Double
            ' Automatic limits take the node extents padded by 10 on every side. For planes 1 and
            ' 2 the Y range is copied into the axis that plays Y's role in that plane.
            If Estr.Sesion.Malla.GridDimAuto Then
                Call Estr.ColNudos.Limites(x, Y, Z, xe, Ye, Ze)
                x -= 10
                xe += 10
                Y -= 10
                Ye += 10
                Z -= 10
                Ze += 10
                If Estr.PlanoTrabajo = 1 Then
                    x = Y
                    xe = Ye
                ElseIf Estr.PlanoTrabajo = 2 Then
                    Z = Y
                    Ze = Ye
                End If
            Else
                ' Manual limits give only the two in-plane axes, as Min1/Max1 and Min2/Max2.
                x = Estr.Sesion.Malla.GridMin1
                xe = Estr.Sesion.Malla.GridMax1
                Z = Estr.Sesion.Malla.GridMin2
                Ze = Estr.Sesion.Malla.GridMax2
            End If


            Dim CoordFija As Double
            Dim x1 As Double
            Dim x2 As Double
            Dim x3 As Double
            Dim x4 As Double

            Dim ptX As Single
            Dim ptY As Single

            ' This sets the width on the session's own pen, so the change outlasts this call.
            Dim _p As Pen = Estr.Sesion.PlumaMalla
            _p.Width = Estr.Sesion.Malla.TamaPunto

            ' Planes 0, 1 and 2 pair the axes as X-Z, Y-Z and X-Y. x2/x3 are the steps and x1/x4
            ' the origins of the first and second in-plane axis.
            Select Case Estr.PlanoTrabajo
                Case 0
                    x2 = Estr.Sesion.Malla.PasoX
                    x3 = Estr.Sesion.Malla.PasoZ
                    x1 = Estr.Sesion.Malla.OrigenX
                    x4 = Estr.Sesion.Malla.OrigenZ
                Case 1
                    x2 = Estr.Sesion.Malla.PasoY
                    x3 = Estr.Sesion.Malla.PasoZ
                    x1 = Estr.Sesion.Malla.OrigenY
                    x4 = Estr.Sesion.Malla.OrigenZ
                Case 2
                    x2 = Estr.Sesion.Malla.PasoX
                    x3 = Estr.Sesion.Malla.PasoY
                    x1 = Estr.Sesion.Malla.OrigenX
                    x4 = Estr.Sesion.Malla.OrigenY
            End Select

            ' A zero step would make the For loops below never advance, so the grid is refused.
            If x2 = 0 Or x3 = 0 Then Return False

            '       H A C I A       U N       L A D O
            '       -----------------------------------
            For i1 As Double = x1 To xe Step x2
                For i2 As Double = x4 To Ze Step x3
                    CoordFija = i2
                    ' Each grid point is placed in 3D with the session's fixed coordinate on the
                    ' axis that the plane leaves out, then projected to screen by the view.
                    If Estr.PlanoTrabajo = 0 Then
                        Call Estr.VA.Tr_W3D_SCREEN(i1, Estr.Sesion.CoordenadaFija, CoordFija, ptX, ptY)
                    ElseIf Estr.PlanoTrabajo = 1 Then
                        Call Estr.VA.Tr_W3D_SCREEN(Estr.Sesion.CoordenadaFija, i1, CoordFija, ptX, ptY)
                    Else
                        Call Estr.VA.Tr_W3D_SCREEN(i1, CoordFija, Estr.Sesion.CoordenadaFija, ptX, ptY)
                    End If
                    Call Dibujo.Circulo(SD, ptX, ptY, Estr.Sesion.Malla.TamaPunto, False)
                Next

                For i2 As Double = x4 To Z Step -x3
                    CoordFija = i2
                    If Estr.PlanoTrabajo = 0 Then
                        Call Estr.VA.Tr_W3D_SCREEN(i1, Estr.Sesion.CoordenadaFija, CoordFija, ptX, ptY)
                    ElseIf Estr.PlanoTrabajo = 1 Then
                        Call Estr.VA.Tr_W3D_SCREEN(Estr.Sesion.CoordenadaFija, i1, CoordFija, ptX, ptY)
                    Else
                        Call Estr.VA.Tr_W3D_SCREEN(i1, CoordFija, Estr.Sesion.CoordenadaFija, ptX, ptY)
                    End If
                    Call Dibujo.Circulo(SD, ptX, ptY, Estr.Sesion.Malla.TamaPunto, False)
                Next
            Next

            '       H A C I A       O T R O     L A D O
            '       -------------------------------------
            For i1 As Double = x1 To x Step -x2
                For i2 As Double = x4 To Ze Step x3
                    CoordFija = i2
                    If Estr.PlanoTrabajo = 0 Then
                        Call Estr.VA.Tr_W3D_SCREEN(i1, Estr.Sesion.CoordenadaFija, CoordFija, ptX, ptY)
                    ElseIf Estr.PlanoTrabajo = 1 Then
                        Call Estr.VA.Tr_W3D_SCREEN(Estr.Sesion.CoordenadaFija, i1, CoordFija, ptX, ptY)
                    Else
                        Call Estr.VA.Tr_W3D_SCREEN(i1, CoordFija, Estr.Sesion.CoordenadaFija, ptX, ptY)
                    End If
                    Call Dibujo.Circulo(SD, ptX, ptY, Estr.Sesion.Malla.TamaPunto, False)
                Next
                For i2 As Double = x4 To Z Step -x3
                    CoordFija = i2
                    If Estr.PlanoTrabajo = 0 Then
                        Call Estr.VA.Tr_W3D_SCREEN(i1, Estr.Sesion.CoordenadaFija, CoordFija, ptX, ptY)
                    ElseIf Estr.PlanoTrabajo = 1 Then
                        Call Estr.VA.Tr_W3D_SCREEN(Estr.Sesion.CoordenadaFija, i1, CoordFija, ptX, ptY)
                    Else
                        Call Estr.VA.Tr_W3D_SCREEN(i1, CoordFija, Estr.Sesion.CoordenadaFija, ptX, ptY)
                    End If
                    Call Dibujo.Circulo(SD, ptX, ptY, Estr.Sesion.Malla.TamaPunto, False)
                Next
            Next
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Traces the logo as three closed outlines using relative lines on a 27-unit square, scaled by
    ''' LLL/27 to a width of LLL. Each call that gives XO/ZO starts a new outline; the offsets in
    ''' each group add up to zero, so each outline ends where it began.
    ''' </summary>
    Public Sub DIB_LOGO(ByRef StrP As StrPrint.StrPrint, ByVal XO As Single, ByVal ZO As Single, ByVal LLL As Single)
        '   Borde superior
        '   --------------

        Try

            ' With LLL = 22 mm, as passed by ImprimirBorde, one logo unit is about 0.815 mm.
            Dim Esc As Single = LLL / 27

            '   Tamaño: 27x27 

            StrP.DibujaLineaR("T", XO, ZO, 27 * Esc, 0)
            StrP.DibujaLineaR("T", 0, Esc)
            StrP.DibujaLineaR("T", -8 * Esc, Esc)
            StrP.DibujaLineaR("T", -4.5 * Esc, 2 * Esc)
            StrP.DibujaLineaR("T", 0, 8 * Esc)
            StrP.DibujaLineaR("T", 0.5 * Esc, Esc)
            StrP.DibujaLineaR("T", 0, 4 * Esc)
            StrP.DibujaLineaR("T", -3 * Esc, 0)
            StrP.DibujaLineaR("T", 0, -4 * Esc)
            StrP.DibujaLineaR("T", 0.5 * Esc, -Esc)
            StrP.DibujaLineaR("T", 0, -8 * Esc)
            StrP.DibujaLineaR("T", -4.5 * Esc, -2 * Esc)
            StrP.DibujaLineaR("T", -8 * Esc, -Esc)
            StrP.DibujaLineaR("T", 0, -Esc)
            ' The second outline starts 2 units in and 3 units down from the logo corner.
            StrP.DibujaLineaR("T", XO + 2 * Esc, ZO + 3 * Esc, 5 * Esc, 0)
            StrP.DibujaLineaR("T", 4 * Esc, 2 * Esc)
            StrP.DibujaLineaR("T", 0, 2 * Esc)
            StrP.DibujaLineaR("T", -7 * Esc, 0)
            StrP.DibujaLineaR("T", 0, Esc)
            StrP.DibujaLineaR("T", 5 * Esc, 0)
            StrP.DibujaLineaR("T", 2 * Esc, 2 * Esc)
            StrP.DibujaLineaR("T", 0, 5 * Esc)
            StrP.DibujaLineaR("T", -2 * Esc, 2 * Esc)
            StrP.DibujaLineaR("T", -9 * Esc, 0)
            StrP.DibujaLineaR("T", 0, -4 * Esc)
            StrP.DibujaLineaR("T", 7 * Esc, 0)
            StrP.DibujaLineaR("T", 0, -Esc)
            StrP.DibujaLineaR("T", -5 * Esc, 0)
            StrP.DibujaLineaR("T", -2 * Esc, -2 * Esc)
            StrP.DibujaLineaR("T", 0, -5 * Esc)
            StrP.DibujaLineaR("T", 2 * Esc, -2 * Esc)

            ' The third outline starts 20 units in and 3 units down.
            StrP.DibujaLineaR("T", XO + 20 * Esc, ZO + 3 * Esc, 3 * Esc, 0)
            StrP.DibujaLineaR("T", 4 * Esc, 3 * Esc)
            StrP.DibujaLineaR("T", 0, 3 * Esc)
            StrP.DibujaLineaR("T", -3 * Esc, 3 * Esc)
            StrP.DibujaLineaR("T", 3 * Esc, 4 * Esc)
            StrP.DibujaLineaR("T", 0, Esc)
            StrP.DibujaLineaR("T", -4 * Esc, 0)
            StrP.DibujaLineaR("T", -3 * Esc, -5 * Esc)
            StrP.DibujaLineaR("T", 0, 5 * Esc)
            StrP.DibujaLineaR("T", -4 * Esc, 0)
            StrP.DibujaLineaR("T", 0, -9 * Esc)
            StrP.DibujaLineaR("T", 7 * Esc, 0)
            StrP.DibujaLineaR("T", 0, -Esc)
            StrP.DibujaLineaR("T", -7 * Esc, 0)
            StrP.DibujaLineaR("T", 0, -2 * Esc)
            StrP.DibujaLineaR("T", 4 * Esc, -2 * Esc)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the same three outlines with the same offsets as the StrPrint overload, but onto a
    ''' Graphics surface through Dibujo.LineaR, so the printed and on-screen logos match.
    ''' </summary>
    Public Sub DIB_LOGO(ByRef SD As Graphics, ByVal XO As Single, ByVal ZO As Single, ByVal LLL As Single)
        '   Borde superior
        '   --------------

        Try

            Dim Esc As Single = LLL / 27

            '   Tamaño: 27x27 


            Dibujo.LineaR(SD, XO, ZO, 27 * Esc, 0)
            Dibujo.LineaR(SD, 0, Esc)
            Dibujo.LineaR(SD, -8 * Esc, Esc)
            Dibujo.LineaR(SD, -4.5 * Esc, 2 * Esc)
            Dibujo.LineaR(SD, 0, 8 * Esc)
            Dibujo.LineaR(SD, 0.5 * Esc, Esc)
            Dibujo.LineaR(SD, 0, 4 * Esc)
            Dibujo.LineaR(SD, -3 * Esc, 0)
            Dibujo.LineaR(SD, 0, -4 * Esc)
            Dibujo.LineaR(SD, 0.5 * Esc, -Esc)
            Dibujo.LineaR(SD, 0, -8 * Esc)
            Dibujo.LineaR(SD, -4.5 * Esc, -2 * Esc)
            Dibujo.LineaR(SD, -8 * Esc, -Esc)
            Dibujo.LineaR(SD, 0, -Esc)
            Dibujo.LineaR(SD, XO + 2 * Esc, ZO + 3 * Esc, 5 * Esc, 0)
            Dibujo.LineaR(SD, 4 * Esc, 2 * Esc)
            Dibujo.LineaR(SD, 0, 2 * Esc)
            Dibujo.LineaR(SD, -7 * Esc, 0)
            Dibujo.LineaR(SD, 0, Esc)
            Dibujo.LineaR(SD, 5 * Esc, 0)
            Dibujo.LineaR(SD, 2 * Esc, 2 * Esc)
            Dibujo.LineaR(SD, 0, 5 * Esc)
            Dibujo.LineaR(SD, -2 * Esc, 2 * Esc)
            Dibujo.LineaR(SD, -9 * Esc, 0)
            Dibujo.LineaR(SD, 0, -4 * Esc)
            Dibujo.LineaR(SD, 7 * Esc, 0)
            Dibujo.LineaR(SD, 0, -Esc)
            Dibujo.LineaR(SD, -5 * Esc, 0)
            Dibujo.LineaR(SD, -2 * Esc, -2 * Esc)
            Dibujo.LineaR(SD, 0, -5 * Esc)
            Dibujo.LineaR(SD, 2 * Esc, -2 * Esc)

            Dibujo.LineaR(SD, XO + 20 * Esc, ZO + 3 * Esc, 3 * Esc, 0)
            Dibujo.LineaR(SD, 4 * Esc, 3 * Esc)
            Dibujo.LineaR(SD, 0, 3 * Esc)
            Dibujo.LineaR(SD, -3 * Esc, 3 * Esc)
            Dibujo.LineaR(SD, 3 * Esc, 4 * Esc)
            Dibujo.LineaR(SD, 0, Esc)
            Dibujo.LineaR(SD, -4 * Esc, 0)
            Dibujo.LineaR(SD, -3 * Esc, -5 * Esc)
            Dibujo.LineaR(SD, 0, 5 * Esc)
            Dibujo.LineaR(SD, -4 * Esc, 0)
            Dibujo.LineaR(SD, 0, -9 * Esc)
            Dibujo.LineaR(SD, 7 * Esc, 0)
            Dibujo.LineaR(SD, 0, -Esc)
            Dibujo.LineaR(SD, -7 * Esc, 0)
            Dibujo.LineaR(SD, 0, -2 * Esc)
            Dibujo.LineaR(SD, 4 * Esc, -2 * Esc)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Computes the world-units-per-pixel scale and the screen origin that fit the X-Z extent,
    ''' padded by 20% on each side, into the picture box. The padded extent fills the box fully
    ''' along its tighter direction and is centred along the other. Returns False only if an
    ''' exception occurs.
    ''' </summary>
    Public Function Centrado_Pict(ByRef P1 As PictureBox, ByVal MaxX As Double, ByVal MinX As Double, ByVal MaxZ As Double, _
                                  ByVal MinZ As Double, ByRef X_O As Double, ByRef Z_O As Double, ByRef Escala As Double) As Boolean
        Try

            Dim EscalaMax As Double = 0.2

            Dim DiferX As Double
            Dim DiferZ As Double

            Dim XCentro As Double
            Dim ZCentro As Double

            Dim AltoDibujo As Double
            Dim AnchoDibujo As Double

            Dim EscalaAncho As Double
            Dim EscalaAlto As Double

            ' For example, X 0..10 and Z 0..5 become -2..12 and -1..6 after padding, with an
            ' aspect ratio of 14/7 = 2.
            DiferX = MaxX - MinX
            DiferZ = MaxZ - MinZ

            MaxX = MaxX + EscalaMax * DiferX
            MaxZ = MaxZ + EscalaMax * DiferZ
            MinX = MinX - EscalaMax * DiferX
            MinZ = MinZ - EscalaMax * DiferZ

            XCentro = (MaxX + MinX) / 2
            ZCentro = (MaxZ + MinZ) / 2


            ' The client size is held to at least 10 pixels, so a collapsed picture box still
            ' gives a finite scale.
            AltoDibujo = Math.Max(P1.ClientRectangle.Height, 10)
            AnchoDibujo = Math.Max(P1.ClientRectangle.Width, 10)

            EscalaAncho = AnchoDibujo / AltoDibujo
            ' A flat extent (zero Z span) gets an aspect of 9999 so that it always fits by width.
            If MaxZ - MinZ = 0 Then EscalaAlto = 9999 Else EscalaAlto = (MaxX - MinX) / (MaxZ - MinZ)

            Dim Dif_x As Double
            Dim Dif_Z As Double
            ' EscalaAncho is the box's width/height ratio and EscalaAlto is the drawing's. In the
            ' example above, a 400x400 box has ratio 1 < 2, so it fits by width: Escala = 14/400 =
            ' 0.035, X_O = 2/0.035 ≈ 57.1, and Z_O = 200 - 2.5/0.035 ≈ 128.6.
            If EscalaAncho >= EscalaAlto Then
                ' Encaja por el alto        ' En el w3d
                Dif_Z = Math.Abs(MaxZ - MinZ)
                Dif_x = Dif_Z * EscalaAncho
                Escala = Dif_Z / AltoDibujo

                X_O = (AnchoDibujo / 2) - (XCentro) / Escala
                ' Fitting by height puts the padded MinZ at screen 0 and centres X; fitting by
                ' width puts the padded MinX at screen 0 and centres Z.
                Z_O = -MinZ / Escala

            Else
                ' Encaja por el ancho
                Dif_x = Math.Abs(MaxX - MinX)
                Dif_Z = Dif_x / EscalaAncho
                Escala = Dif_x / AnchoDibujo

                X_O = -MinX / Escala

                Z_O = (AltoDibujo) / 2 - (ZCentro) / Escala
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
