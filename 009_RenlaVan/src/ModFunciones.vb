Imports MITEVEX
Imports EVROLIN
Module ModFunciones

    'Devuelve la version del programa (publicacion)
    Public Function Version() As String
        ' Returns only major and minor, e.g. "2.3"; on any failure the error is shown and an empty
        ' string is returned.
        Try
            Version = My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString

        Catch Excep As Exception
            Util.MostrarError(Excep, "")
            Version = ""
        End Try
    End Function

    ''' <summary>
    ''' Draws the stirrup outline and then the tension and compression bar rows of a rectangular
    ''' section. Ancho and Canto are in metres, bar diameters in millimetres. With On Error Resume
    ''' Next, a failing statement is skipped and drawing goes on with the next one.
    ''' </summary>
    Public Sub Dib_Redondos_Fl(ByRef Dib As Dibujo.__Dibujo, ByVal TipoElemento As BelreMex.EHE08.TipoElemento, ByVal EHE_Mat As BelreMex.CMaterial,
                           ByRef Device As Integer, ByVal Vista As Dibujo.__Vista, ByRef Ancho As Double, ByRef Canto As Double, ByRef NRT As Integer,
                           ByRef NRC As Integer, ByVal DT_mm As Double, ByVal DC_mm As Double, ByVal DCerco_mm As Double, Optional ByRef DatosDxf As String = "")

        'UNIDADES: m y mm
        On Error Resume Next


        Dim RedLonL_cm As Double
        Dim RecLatL_cm As Double
        Dim SepHor01_cm As Double
        Dim SepVer01_cm As Double

        Dim OsX_m As Double
        Dim OsY_m As Double
        Dim EscalaX As Double
        Dim R_cm As Double
        Dim RL_cm As Double
        Dim Fil As Integer
        Dim ColMax As Integer

#Region "inicializacion"
        OsX_m = Vista.XsOrigen
        OsY_m = Vista.YsOrigen
        EscalaX = Vista.EscalaX

        If EscalaX = 0 Then 'Esto ocurre en el ListPage(2) de la Scroll4 (Croquis)
            If Device = 2 Then 'En pantalla
                OsX_m = OsX_m + 10
                OsY_m = OsY_m + 8.5
                EscalaX = 1.5
                '1-No me documenté, pero esto ocurre en la Pestaña3 del pagina CROQUIS, que son los datos a espaldas del usuario
                '2-Device=2 Sólo puede estar en la Pestaña en la que estamos, ya que en la del Listado no se usa el Build
            End If
        Else
            ' Ancho is in metres, so with Ancho 0.30 and EscalaX 100 the origin moves 15 drawing
            ' units left.
            OsX_m = OsX_m - (Ancho / 2 * EscalaX)  'Centro la seccion en el origen de coordenadas
        End If

        ' These two hold millimetres despite the _cm suffix; the conversion below divides them by
        ' 1000, not 100.
        R_cm = DT_mm
        RL_cm = DCerco_mm
        RecLatL_cm = EHE_Mat.Hormigon.DimeRI_cm(DT_mm)
        RedLonL_cm = EHE_Mat.Hormigon.DimeRL_cm(DT_mm)
        SepHor01_cm = EHE_Mat.Hormigon.DimeSH_cm(DT_mm)
        SepVer01_cm = EHE_Mat.Hormigon.DimeSV_cm(DT_mm)

        ' For these element types the side distance is half the horizontal bar spacing, not the
        ' DimeRL value. Types 1 and 3 keep DimeRL.
        Select Case TipoElemento
            Case (0), (2), (4), (5), (6)
                RedLonL_cm = SepHor01_cm / 2
            Case Else
        End Select

        ' Fil is the most bars that fit in one row across the width. ColMax applies the same count
        ' to the depth, giving the most rows.
        Fil = EHE_Mat.Hormigon.DimeNumeroRedondosFila(Ancho, R_cm, RL_cm, RedLonL_cm) 'SE CALCULA PARA VER SI SE MUESTRA EL DIBUJO DE DENTRO DEL CERCO
        ColMax = EHE_Mat.Hormigon.DimeNumeroRedondosFila(Canto, R_cm, RL_cm, RedLonL_cm)

        '--- Ajuste de flejes si NRT < Fil
        Select Case TipoElemento
            Case (0), (1), (2), (4), (5), (6)
                ' With fewer bars than fit, bars are spread over the width at a pitch of
                ' Ancho/NRT, starting half a pitch in. Ancho 0.30 and NRT 2 give 7.5 cm. NRT of
                ' zero gives positive infinity here, not an error.
                If NRT < Fil Then RedLonL_cm = Ancho * 100 / NRT / 2
            Case Else
        End Select
#End Region

        ' Below, metre values are multiplied by EscalaX, centimetre values are divided by 100
        ' first, and millimetre values by 1000.
        Dim Ancho_m As Double
        Dim Canto_m As Double
        Dim R_m As Double
        Dim RL_m As Double
        Dim RedLonL_m As Double
        Dim RecLatL_m As Double
        Dim SepHor01_m As Double
        Dim SepVer01_m As Double
        Dim Alto_m As Double
        Dim Ancho2_m As Double

        'CAMBIO DE ESCALA(a metros, si Device = 1 ya estan en m)
        Ancho_m = Ancho * EscalaX
        Canto_m = Canto * EscalaX
        RedLonL_m = RedLonL_cm / 100 * EscalaX
        SepHor01_m = SepHor01_cm / 100 * EscalaX
        R_m = R_cm / 1000 * EscalaX 'Esta en milímetros
        RL_m = RL_cm / 1000 * EscalaX
        RecLatL_m = RecLatL_cm / 100 * EscalaX
        SepVer01_m = SepVer01_cm / 100 * EscalaX

        ' Stirrup height is the depth minus cover at top and bottom; the width loses the side
        ' distance at each side.
        Alto_m = Canto_m - (2 * RecLatL_m)
        Ancho2_m = Ancho_m - (2 * RedLonL_m)


        Dim Ancho3_m As Double

        'Si no hay armadura comprimida, no hay flejes intermedios
        If Not (NRT < 2 Or NRC < 2) Then

            'SITUO EL FLEJE EN ELEMENTOS ZUNCHADOS
            If RL_m > 0 Then
                ' Only types 1 and 3 get a stirrup outline. It is drawn only when both NRT and NRC
                ' are at least 2 and the stirrup diameter is positive.
                Select Case TipoElemento
                    Case (1), (3)
                        ' For DXF the outline is drawn as chained relative lines. The offsets
                        ' (Ancho2,0), (0,Alto), (-Ancho2,0), (0,-Alto) sum to zero, so the outline
                        ' closes.
                        If Dib.EsDxf Then
                            'FLEJE
                            Dib.LineaR(OsX_m + RedLonL_m, OsY_m + RecLatL_m, Ancho2_m, 0, Pens.Blue, DatosDxf)    'LINEA horizontal superior
                            Dib.LineaR(0, Alto_m, Pens.Blue, DatosDxf)                         '"     vertical derecha
                            Dib.LineaR(-Ancho2_m, 0, Pens.Blue, DatosDxf)                     '"     horizontal inferior
                            Dib.LineaR(0, -Alto_m, Pens.Blue, DatosDxf)                         '"     vertical izquierda

                            'ESQUINAS
                            Dib.LineaR(OsX_m + RedLonL_m + RL_m, OsY_m + RecLatL_m + RL_m, Ancho2_m - 2 * RL_m, 0, Pens.Blue, DatosDxf)
                            ' The inner outline is inset by one stirrup diameter on every side, so
                            ' the two outlines show the stirrup bar thickness.
                            Dib.LineaR(0, Alto_m - 2 * RL_m, Pens.Blue, DatosDxf)
                            Dib.LineaR(-Ancho2_m + (2 * RL_m), 0, Pens.Blue, DatosDxf)
                            Dib.LineaR(0, -Alto_m + (2 * RL_m), Pens.Blue, DatosDxf)
                        Else
                            'FLEJE
                            Dib.RectanguloR(OsX_m + RedLonL_m, OsY_m + RecLatL_m, Ancho2_m, Alto_m, Pens.Blue, False, Nothing) 'DIBUJAR FLEJE (RET)

                            'ESQUINAS
                            Dib.RectanguloR(OsX_m + RedLonL_m + RL_m, OsY_m + RecLatL_m + RL_m, Ancho2_m - 2 * RL_m, Alto_m - 2 * RL_m, Pens.Blue, False, Nothing)
                        End If
                End Select
            End If
        End If


        '******Xa AHORA, PARA ELEMENTOS LINEALES Y MUROS******




        Dim NRT_Util As Integer
        Dim SepVert_m As Double
        Dim TotAlto_m As Double
        Dim IncHor_m As Double
        Dim NRed As Integer
        Dim XAct_m As Double
        Dim NumFil02 As Integer
        Dim Nre As Integer
        Dim NumRed As Integer
        Dim Ev As Integer

#Region "DIBUJO DE LOS REDONDOS"


        'Hallo la longitud de los redondos
        Ancho3_m = Ancho2_m - 2 * RL_m - R_m

        'Determino el nº maximo de filas disponibles
        NRT_Util = NRT

        'Hallo el nº de filas de redondos
        NRed = NRT_Util \ Fil
        ' Rounds the row count up: 7 bars at 3 per row give 2, then 3 rows.
        If NRed <> NRT_Util / Fil Then NRed = NRed + 1

        '**Dibuja los redondos traccionados en filas
        If NRed > ColMax Then
            'SI HAY MAS FILAS QUE LAS QUE CABEN EN COLUMNA-->SALIR
            If ColMax > 0 Then MsgBox("El nº max. de filas de redondos es " & ColMax)
            ' Leaving here also skips the compression bars. The message appears only when ColMax
            ' is positive.
            Exit Sub
        Else
            ' Row pitch is the clear vertical gap plus one bar diameter, centre to centre.
            SepVert_m = SepVer01_m + R_m      'Separación de las FILAS de redondos en metros
            ' The first tension row is centred half a bar inside the stirrup at the far face;
            ' later rows step back toward the origin.
            TotAlto_m = Canto_m - (RecLatL_m + RL_m + R_m / 2)  'Longitud para colocar las filas de redondos a traccion

            'Repite el bucle para cada Fila
            For NumFil02 = 1 To NRed

                'Nº de redondos en esta fila
                Ev = Math.Min(NRT_Util - (NumFil02 - 1) * Fil, Fil)
                '===========================================================================================
                '===========================================================================================

                If Ev = 1 Then  '-----Barra unica en esta fila-----
                    '---Barra central
                    XAct_m = Ancho_m / 2
                    ' The last row takes the remainder, e.g. 7 bars at 3 per row give 3, 3, 1. A
                    ' row with one bar is centred at mid-width, which also avoids dividing by Ev -
                    ' 1 = 0.
                    Dibujo.RellenaCirculo(Dib.Superficie, Brushes.DarkBlue, OsX_m + XAct_m, OsY_m + TotAlto_m, R_m / 2)
                    '--Contorno
                    Dib.Circulo(OsX_m + XAct_m, OsY_m + TotAlto_m, R_m / 2, Nothing, False, Nothing)

                Else '-----Varias barras en esta fila-----
                    'Incremente horizontal
                    IncHor_m = Ancho3_m / (Ev - 1)

                    'Posicion horizontal
                    XAct_m = RedLonL_m + RL_m + R_m / 2

                    'Recorre cada barra de esta fila
                    For NumRed = 1 To Ev

                        'RELLENO
                        Dibujo.RellenaCirculo(Dib.Superficie, Brushes.DarkBlue, OsX_m + XAct_m, OsY_m + TotAlto_m, R_m / 2)
                        'CONTORNO
                        Dib.Circulo(OsX_m + XAct_m, OsY_m + TotAlto_m, R_m / 2, Nothing, False, Nothing)

                        'Siguiente barra
                        XAct_m = XAct_m + IncHor_m

                    Next NumRed
                End If

                '--Altura de la siguiente fila
                TotAlto_m = TotAlto_m - SepVert_m
            Next NumFil02

        End If

#End Region

#Region " Armado comprimido "

        '--- Ajuste de flejes si NRC < Fil
        Select Case TipoElemento
            Case (0), (1), (2), (4), (5), (6)
                If NRC < Fil Then
                    ' When NRC is not below Fil, the side distance adjusted for the tension bars
                    ' is kept for the compression bars.
                    RedLonL_cm = Ancho * 100 / NRC / 2
                    RedLonL_m = RedLonL_cm / 100 * EscalaX
                End If
            Case Else
        End Select

        ' From here R_m is the compression bar diameter, so both widths are recomputed with it.
        R_m = DC_mm / 1000 * EscalaX
        Ancho2_m = Ancho_m - (2 * RedLonL_m)
        ' Span between the first and last bar centres. The first bar sits at RedLonL + RL + R/2,
        ' so the last ends symmetric at Ancho - RedLonL - RL - R/2.
        Ancho3_m = Ancho2_m - (2 * RL_m) - R_m

        'Determino el nº maximo de filas disponibles
        NRT_Util = NRC

        'Hallo el nº de filas de redondos
        NRed = NRT_Util \ Fil
        ' Same round-up as for tension bars. Unlike there, the exit that follows is silent and is
        ' skipped when ColMax is -1.
        If NRed <> NRT_Util / Fil Then NRed = NRed + 1

        'Salgo si hay mas filas que las que caben en una columna. Faltaria ver si cabe entre ellas
        If NRed > ColMax Then If ColMax <> -1 Then Exit Sub

        'Separación de las FILAS de redondos en metros
        SepVert_m = -(SepVer01_m + R_m)
        ' Compression rows start half a bar inside the stirrup at the origin face.
        TotAlto_m = RecLatL_m + RL_m + R_m / 2



        '**Dibuja los redondos comprimidos en filas
        For NumFil02 = 1 To NRed

            'Nº de redondos en esta fila
            Nre = Math.Min(NRT_Util - (NumFil02 - 1) * Fil, Fil)

            ' ELEMENTOS LINEALES Y MUROS (Hay mas de una barra en la fila)
            '------------------------------------------------------------

            'SI SOLO HAY UNO
            If Nre = 1 Then
                '---Barra central
                XAct_m = Ancho_m / 2
                Dibujo.RellenaCirculo(Dib.Superficie, Brushes.DarkBlue, OsX_m + XAct_m, OsY_m + TotAlto_m, R_m / 2)
                '--Contorno
                Dib.Circulo(OsX_m + XAct_m, OsY_m + TotAlto_m, R_m / 2, Nothing, False, Nothing)

            Else
                '-----Varias barras en esta fila-----
                'Incremente horizontal
                IncHor_m = Ancho3_m / (Nre - 1)

                'Posicion horizontal
                XAct_m = RedLonL_m + RL_m + R_m / 2

                'Recorre cada barra de esta fila
                For NumRed = 1 To Nre

                    '**REDONDOS(relleno y contorno)
                    Dibujo.RellenaCirculo(Dib.Superficie, Brushes.DarkBlue, OsX_m + XAct_m, OsY_m + TotAlto_m, R_m / 2)
                    Dib.Circulo(OsX_m + XAct_m, OsY_m + TotAlto_m, R_m / 2, Nothing, False, Nothing)

                    'Siguiente barra
                    XAct_m = XAct_m + IncHor_m

                Next NumRed

            End If
            ' SepVert_m is negative, so subtracting it moves each next row away from the origin
            ' face.
            TotAlto_m = TotAlto_m - SepVert_m
        Next

#End Region

    End Sub

    ''' <summary>
    ''' Carga el array de los redondos válidos, de los acros pasivos, con los valores leídos de la configuración del programa
    ''' </summary>
    Public Function LeerConfiguracion() As Boolean
        ' The return value is never assigned, so it is always False. Callers read
        ' RedondosDisponibles instead.
        Dim HayDatos As Boolean
        Try
            ' Starts as two zeros, so stale values from an earlier call do not remain.
            ReDim RedondosDisponibles(1)

            ' Reads keys Redondo_0 to Redondo_20. The array grows to the highest non-empty index,
            ' and skipped indexes stay 0.
            For i As Integer = 0 To 20
                Dim DatoStr As String = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro("Redondo_" & i)
                If DatoStr <> "" Then
                    ' Each text is converted to Double by the current culture. A non-numeric entry
                    ' throws, which stops reading the remaining keys.
                    ReDim Preserve RedondosDisponibles(i)
                    RedondosDisponibles(i) = DatoStr
                    HayDatos = True
                End If
            Next
            ' With no key set at all, the eight standard diameters in millimetres are used.
            If HayDatos = False Then
                'Quedan los valores Predeterminados
                RedondosDisponibles = New Double(7) {}
                RedondosDisponibles(0) = 6
                RedondosDisponibles(1) = 8
                RedondosDisponibles(2) = 10
                RedondosDisponibles(3) = 12
                RedondosDisponibles(4) = 16
                RedondosDisponibles(5) = 20
                RedondosDisponibles(6) = 25
                RedondosDisponibles(7) = 32
            End If
        Catch Excep As Exception
            MsgBox(Excep.ToString)
        End Try
    End Function

    '================================================================================
    '             RELACIONADO CON LA ENTRADA DE DATOS(SINO SE ME HARAN ESCENAS)
    '================================================================================
    '================================================================================

    ''' <summary>
    ''' Establecera las unidades de Dimensiones(m), si modifico Ancho o Canto lo pasa a estas unidades
    ''' </summary>
    Public Sub DatosSeccionRectangular(ByRef Seccion As JaldaFen.ClSeccion, ByRef Ancho As Double, ByRef Canto As Double)
        ' Ancho and Canto are only read here, never changed.
        Try
            'EN METROS Y TIPO RECTANGULAR
            If Seccion IsNot Nothing Then
                ' A section with no contour gets one rectangular contour first, so index 1 below
                ' always exists.
                If Seccion.ColContornos.Count = 0 Then Seccion.ColContornos.Add("-", False, JaldaFen.ClContorno.TiposContorno.Rectangular, Canto, Ancho, 0, 0, 0, 0, Nothing, Seccion.UdLon, Nothing, "")

                ' Contours are indexed from 1. D(1) is the depth and D(2) the width.
                Seccion.ColContornos(1).TipoContorno = JaldaFen.ClContorno.TiposContorno.Rectangular
                Seccion.ColContornos(1).D(1) = Canto
                Seccion.ColContornos(1).D(2) = Ancho

                ' Depth 0.50 and width 0.30 give the name "R50x30".
                Seccion.Nombre = "R" & (Canto * 100) & "x" & (Ancho * 100)
                Seccion.CalcularPropiedades(JaldaFen.ClSeccion.TiposCalculo.SinEsfuerzo, 0, 0, 0, 0, 0, 0, 0, 0, False, False, Nothing, 0, 0)
            End If
        Catch Excep As Exception
            Util.MostrarError(Excep, "")
        End Try
    End Sub


    ''' <summary>
    ''' Pone los valores Fcd, y fyd[Nmm2] en sus correspondientes labels
    ''' </summary>
    ''' <param name="Situacion">0-Persistente o Transitoria
    ''' 1-Accidental</param>
    Public Function PonMaterial(ByVal EHE_Mat As BelreMex.CMaterial, ByVal BHormigon As Button, ByVal BAcero As Button, ByVal LabelFcd As Label,
                                ByVal LabelFyd As Label, ByVal Situacion As BelreMex.EHE08.TiposSituacion) As Boolean
        ' Any failing assignment is skipped and the rest still run. The function always returns
        ' False.
        On Error Resume Next
        Dim ace08 As BelreMex.EHE08.Acero

        BHormigon.Text = EHE_Mat.Hormigon.Denominacion
        BAcero.Text = EHE_Mat.AceroPasivo.Denominacion
        ' Situacion selects the design values for persistent or transitory versus accidental
        ' situations.
        LabelFcd.Text = Format(EHE_Mat.Hormigon.fcd_Nmm2(Situacion), "0.00")

        ace08 = EHE_Mat.AceroPasivo
        LabelFyd.Text = Format(ace08.fyd_Nmm2(Situacion), "0.00")

    End Function

    ''' <summary>
    ''' Pone los valores fck, y fyk[Nmm2] en sus correspondientes labels
    ''' </summary>
    Public Function PonMaterial_K(ByVal EHE_Mat As BelreMex.CMaterial, ByVal BHormigon As Button, ByVal BAcero As Button, ByVal LabelFck As Label, ByVal LabelFyk As Label) As Boolean
        On Error Resume Next
        Dim ace08 As BelreMex.EHE08.Acero

        BHormigon.Text = EHE_Mat.Hormigon.Denominacion
        BAcero.Text = EHE_Mat.AceroPasivo.Denominacion
        LabelFck.Text = Format(EHE_Mat.Hormigon.fck_Nmm2, "0.00")

        ace08 = EHE_Mat.AceroPasivo
        LabelFyk.Text = Format(ace08.fyk_Nmm2, "0.00")

    End Function

    ''' <summary>Rellen el Combo con los diametros de los perfiles calculados de acuerdo con sus Características(Normas Redondos).-</summary>
    Public Function RellenaComboRedondosArmado(ByVal Combo As ToolStripComboBox) As Boolean
        Dim Dato As String
        Dim Senal As String
        Dim NIt As Integer

        Try
            ' The text is saved before clearing and put back after refilling, so the current entry
            ' survives.
            Senal = Combo.Text  'actualiza el texto
            Combo.Items.Clear() 'borra el combo

            ' There is no Nothing check here. An unloaded list throws, the message box shows, and
            ' the combo is left empty.
            For NIt = 0 To UBound(RedondosDisponibles)
                Dato = Format(RedondosDisponibles(NIt))
                Combo.Items.Add(Dato)
            Next


            Combo.Text = Senal 'actualiza el texto

        Catch Excep As Exception
            MsgBox(Excep.ToString)
        End Try

    End Function

    ''' <summary>Rellen el Combo con los diametros de los perfiles calculados de acuerdo con sus Características(Normas Redondos).-</summary>
    Public Function RellenaComboRedondosArmado(ByVal Combo As ComboBox) As Boolean
        Dim Dato As String
        Dim NIt As Integer
        Dim Senal As String

        Try
            Senal = Combo.Text  'actualiza el texto
            Combo.Items.Clear() 'borra el combo

            ' Returns before the text is restored, so the combo is left empty.
            If RedondosDisponibles Is Nothing Then Return False
            For NIt = 0 To UBound(RedondosDisponibles)
                Dato = Format(RedondosDisponibles(NIt))
                Combo.Items.Add(Dato)
            Next


            Combo.Text = Senal 'actualiza el texto

        Catch Excep As Exception
            MsgBox(Excep.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Informa de los datos de PROPIETARIO de la licencia si es EVALUACION o FINAL
    ''' refiriendose a la impresion, el PDF, el TXT ....
    ''' si es FINAL
    ''' </summary>
    ''' <param name="RespLicenciaNumero">Nº de licencia main</param>
    ''' <param name="RespLicenciaNombre">Nombre que se quiere que salga en IMPRESIONES</param>
    ''' <param name="RespLicenciaEmpresa">Empresa que se quiere que salga en IMPRESIONES</param>
    Public Function EsDemo(Optional ByRef RespLicenciaNumero As String = "", Optional ByRef RespLicenciaNombre As String = "", Optional ByRef RespLicenciaEmpresa As String = "") As Boolean
        ' The three licence values are always read and returned, even outside evaluation mode.
        Try
            'Cargo los datos de licencia de TODOS LOS PROGRAMAS
            RespLicenciaNumero = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro(("LicenciaNumero"))
            RespLicenciaNombre = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro(("LicenciaNombre"))
            RespLicenciaEmpresa = EVROLIN.Sistema.Archivo.Configuracion.LeerParametro(("LicenciaEmpresa"))


            ' In evaluation mode the name and company are replaced for printed output and True is
            ' returned. Otherwise, or on error, the result is False.
            If ModActivacion.gl_Activacion = ModActivacion.TipoActivacion.Demo Then
                'SI NO HAY LICENCIA DE ALGUN PROGRAMA PARTICULAR
                RespLicenciaNombre = "Sin licencia"
                RespLicenciaEmpresa = "Versión de evaluación"
                Return True
            End If

        Catch Excep As Exception
            MsgBox(Excep.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Comprueba que no está utilizando una versión demasiado ANTIGUA de la licencia
    ''' </summary>
    Private Function CumpleFechasLicencia() As Boolean
        Dim FechaMinimaSoportada As Date
        Dim FechaDeInstalacion As Date

        Try
            ' DateValue parses this literal by the current culture, so day and month order follow
            ' it.
            FechaMinimaSoportada = DateValue("01/12/2009")

            'Creo un editor invisible, para averiguar la fecha de instalacion del programa
            Dim EDit As New SelraTra.ClassSelraTra
            Call EDit.IniciarEditor()
            FechaDeInstalacion = EDit.DimeLaUltimaFechaDelPC()

            ' A zero OLE date as minimum counts as met.
            If FechaMinimaSoportada = Date.FromOADate(0) Then Return True
            ' Returns True only when the reported date is before the minimum; otherwise, and on
            ' error, the result is False.
            If (FechaDeInstalacion < FechaMinimaSoportada) Then Return True

        Catch Excep As Exception
            MsgBox(Excep.ToString)
        End Try
    End Function

End Module
