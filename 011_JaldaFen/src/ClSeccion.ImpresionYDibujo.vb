' Prints tables of elastic-calculation results through a StrPrint writer, and builds filtered
' DataViews over a results table by load number or by loading sequence. It also measures the
' section's width or depth at a coordinate by summing over its contours, draws the section on a
' Graphics surface, prints the section data, and scales the stored section properties. For
' printing, the overloads driven by flags or by ListView selections call DimeDV once per load or
' sequence number. Each resulting view goes to the DataView overload, which writes the headers and
' the stress rows. The load and sequence text is read from the shared Cargas and IncrementosCarga
' collections, and geometry comes from ColContornos or ColSubsecciones.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
Imports SL.Dibujo
Imports SelraTra
Imports TallaVik
Imports BelreMex
Imports StrPrint
Imports MITEVEX

Partial Public Class ClSeccion
	'ATENCIÓN:todas las propiedades y métodos públicos nuevos que se hagan hay que mirar si hay que incluirlos en ClSeccionReferenciada
	
	
    Public Function ImprimirCalculoElastico(StrP As StrPrint.StrPrint, ConFisuracion As Boolean, DV As DataView) As Boolean
        ' Rows are read in view order. Column 0 is the sequence, column 1 is read into Ue, column
        ' 2 is the accumulated load and column 4 is Nsp. Columns 8-13 hold the initial (To)
        ' results and columns 16-21 the final (T∞) results, which are printed side by side on one
        ' line. A Nothing view prints nothing.
        Try
            Dim TExp As String = ""
            ' These two values hold the last load and sequence whose headers were printed, so a
            ' header block is written only when the value changes between consecutive rows.
            Dim NumCargaAnterior As Integer = 0
            Dim NumSecuenciaAnterior As Integer = 0
            If DV Is Nothing = False Then
                ' IndC is declared outside the row loop, so it keeps its position in the
                ' sequence's Cargas and Coeficientes lists from one header block to the next.
                Dim IndC As Integer = 0
                Dim DT As DataTable = DV.ToTable
                For Each DR As DataRow In DT.Rows
                    Dim Secuencia As Integer = DR.Item(0).ToString.A_Integer
                    Dim Ue As Double = DR.Item(1).ToString.A_Double
                    Dim CargaAcumulada As Integer = DR.Item(2).ToString.A_Integer
                    ' A sequence number of 0 clears the accumulated expression TExp on every row,
                    ' so plain loads never show a running sum.
                    If Secuencia <> NumSecuenciaAnterior Or Secuencia = 0 Then
                        NumSecuenciaAnterior = Secuencia
                        TExp = ""
                        ' Under Option Strict Off a nonzero Integer counts as True, so the
                        ' sequence title is printed only for a real sequence.
                        If Secuencia Then
                            StrP.DibujaTexto("N", "", Nothing, 0, Nothing, 0)
                            StrP.DibujaTexto("N", "Secuencia " & NumSecuenciaAnterior.ToString & " " & IncrementosCarga(NumSecuenciaAnterior).Nombre)
                        End If
                    End If
                    If CargaAcumulada <> NumCargaAnterior Then 'Quiere decir que un incremento de carga se ha descompuesto en 2
                        NumCargaAnterior = CargaAcumulada
                        Dim NumeroCarga As Integer
                        Dim Coef As String
                        ' The loop steps IndC through the sequence's loads until it reaches
                        ' CargaAcumulada, describing each load it passes. Example: loads 3, 5, 7
                        ' with coefficients 1, 1.5, 1 and CargaAcumulada 5 print [3] and then
                        ' 1.5*[5], leaving TExp as "+[3]+1.5*[5]". For a plain load, NumeroCarga
                        ' equals CargaAcumulada, so the loop runs once.
                        Do
                            IndC += 1
                            Coef = ""
                            If Secuencia Then
                                NumeroCarga = IncrementosCarga(Secuencia).Cargas(IndC)
                                Coef = IncrementosCarga(Secuencia).Coeficientes(IndC).ToString & "*"
                            Else
                                NumeroCarga = CargaAcumulada
                            End If
                            ' A coefficient of 1 is dropped so the expression reads [n] rather
                            ' than 1*[n].
                            If Coef = "1*" Then Coef = ""
                            TExp &= "+" & Coef & "[" & NumeroCarga & "]"
                            Dim C As ClCarga = Cargas(NumeroCarga)
                            StrP.DibujaTexto("N", "", Nothing, 0, Nothing, 0)
                            ' Substring(1) removes the leading "+" that every term of TExp
                            ' carries.
                            StrP.DibujaTexto("N", "Incremento de carga " & Coef & "[" & NumeroCarga.ToString & "] " & C.Nombre & ". Acumulado: " & TExp.Substring(1))
                            Dim Str As String
                            Str = C.DuracionCarga.ToString & "  "
                            Select Case C.TipoEsfuerzo
                                Case ClCarga.TiposEsfuerzos.Axil
                                    Str &= "Axil: " & C.ValorAccion & " kN"
                                    Str &= ". Profundidad de aplicación: " & C.ProfAccion_m.ToString & "m"
                                Case ClCarga.TiposEsfuerzos.Flector
                                    Str &= "Flector: " & C.ValorAccion & " m·kN"
                                Case ClCarga.TiposEsfuerzos.Pretensado
                                    Str &= "Flector: " & C.ValorAccion & " m·kN"
                                Case ClCarga.TiposEsfuerzos.Retraccion
                                    Str &= "Eps: " & C.ValorAccion
                                Case ClCarga.TiposEsfuerzos.Termico
                                    Str &= "Incr. térmico: " & C.ValorAccion & " ºC"
                            End Select
                            ' A load with no ActuaSobre is reported as acting on the whole
                            ' section. SeccionAfectada is treated the same way just below.
                            If C.ActuaSobre Is Nothing Then
                                Str &= " aplicado sobre la SECCIÓN TOTAL"
                            Else
                                Str &= " aplicado sobre " & C.ActuaSobre.Nombre
                            End If
                            StrP.DibujaTexto("N", Str)
                            If C.SeccionAfectada Is Nothing Then
                                StrP.DibujaTexto("N", "Sección afectada:  SECCIÓN TOTAL")
                            Else
                                StrP.DibujaTexto("N", "Sección afectada: " & C.SeccionAfectada.Nombre)
                            End If
                            StrP.DibujaTexto("N", "")
                            C = Nothing
                            If NumeroCarga = CargaAcumulada Then Exit Do
                        Loop
                        ' Linea is 38 characters, and each printed result block (3+9+9+9+6+2
                        ' characters) has the same width. The rules and the doubled column header
                        ' therefore line up with the To and T∞ blocks.
                        StrP.DibujaTexto("N", "Tensiones (kg/cm2):")
                        Dim Linea As String
                        Linea = "Nsp   Yn(cm)     Tsup     Tinf   %le  "
                        StrP.DibujaTexto("N", StrDup(2 * Linea.Length, "—"))
                        ' Padding the first title to 38 characters places "Estado final" directly
                        ' above the second Linea block.
                        StrP.DibujaTexto("N", "Estado inicial (To)".STR_PonEspacios(38, False, False) & "Estado final (T∞)")
                        StrP.DibujaTexto("N", Linea & Linea)
                        StrP.DibujaTexto("N", StrDup(2 * Linea.Length, "—"))
                    End If
                    Dim LineaT As String = ""
                    ' Pass i=0 reads the initial columns and pass i=1 the final ones, 8 columns
                    ' further on. Nsp is repeated at the start of both blocks.
                    For i As Integer = 0 To 1
                        LineaT &= DR.Item(4).ToString.STR_PonEspacios(3, True, False) 'Nsp
                        LineaT &= DR.Item(8 + i * 8).ToString.STR_PonEspacios(9, True, False) 'Yn
                        LineaT &= DR.Item(9 + i * 8).ToString.STR_PonEspacios(9, True, False) 'Tsup
                        LineaT &= DR.Item(10 + i * 8).ToString.STR_PonEspacios(9, True, False) 'Tinf
                        LineaT &= DR.Item(13 + i * 8).ToString.STR_PonEspacios(6, True, False) '%le 
                        LineaT &= "  "
                    Next
                    StrP.DibujaTexto("N", LineaT)
                Next
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
	''' <summary>
	''' The table is printed in full. With todasLasCargas, each load from 1 to Cargas.Count is
	''' printed from its plain-load rows. With todasLasSecuencias, each sequence from 1 to
	''' IncrementosCarga.Count is printed. When both flags are set, the loads come first, and each
	''' group is followed by a blank line.
	''' </summary>
	Public Function ImprimirCalculoElastico(StrP As StrPrint.StrPrint, ConFisuracion As Boolean, DT As DataTable, todasLasCargas as Boolean,todasLasSecuencias as Boolean) As Boolean
        Try
            'Imprime los datos de una Tabla de resultados elasticos
            '-Si todasLasCargas imprime todas las de la seccion
            '-Si todasLasSecuencias imprime todas las secuencias.
            '   Es indiferente que haya una seleccionada

            If todasLasCargas Then
                For i As Integer = 1 To Cargas.Count
                    Dim dv As DataView = ClSeccion.DimeDV(DT, False, i)
                    ImprimirCalculoElastico(StrP, ConFisuracion, dv)
                Next
                StrP.DibujaTexto("N", "")
            End If

            If todasLasSecuencias Then
                For i As Integer = 1 To IncrementosCarga.Count
                    Dim dv As DataView = ClSeccion.DimeDV(DT, True, i)
                    ImprimirCalculoElastico(StrP, ConFisuracion, dv)
                Next
                StrP.DibujaTexto("N", "")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
	''' <summary>
	''' Only the selected items are printed: loads first, then sequences. Each item's text is parsed
	''' as the load or sequence number, and every item gets its own DataView and its own header
	''' blocks.
	''' </summary>
	Public Function ImprimirCalculoElastico(StrP As StrPrint.StrPrint, ConFisuracion As Boolean, DT As DataTable, LvCargas As ListView, LvSecuencias As ListView) As Boolean
        Try
            For Each LVI As ListViewItem In LvCargas.SelectedItems
                Dim dv As DataView = ClSeccion.DimeDV(DT, False, LVI.Text.A_Integer)
                ImprimirCalculoElastico(StrP, ConFisuracion, dv)
            Next
            For Each LVI As ListViewItem In LvSecuencias.SelectedItems
                Dim dv As DataView = ClSeccion.DimeDV(DT, True, LVI.Text.A_Integer)
                ImprimirCalculoElastico(StrP, ConFisuracion, dv)
            Next
            StrP.DibujaTexto("N", "")
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
	End Function
    ''' <summary>
    ''' The load list takes precedence, and the first selected item's text is converted implicitly
    ''' to Integer. When nothing is selected in either list, EsSecuencia is left unchanged and the
    ''' function returns 0, which is also the result after an exception.
    ''' </summary>
    Public Shared Function CargaActual(LvCargas As ListView, LvSecuencias As ListView, ByRef EsSecuencia As Boolean) As Integer
        Try
            If LvCargas.SelectedItems.Count = 0 Then
                If LvSecuencias.SelectedItems.Count > 0 Then
                    EsSecuencia = True
                    Return LvSecuencias.SelectedItems.Item(0).Text
                End If
            Else
                EsSecuencia = False
                Return LvCargas.SelectedItems.Item(0).Text
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
	
	''' <summary>
	''' CargaActual decides whether the filter targets sequences or plain loads. All the selected
	''' items of that list are then OR-ed together. Example: sequences 2 and 4 give "(Secuencia=2 or
	''' Secuencia=4)". Loads 1 and 3 give "Secuencia is null and (Carga=1 or Carga=3)". With nothing
	''' selected, the filter is just "Secuencia is null".
	''' </summary>
	Public Shared Function DimeDV(DT As DataTable, LvCargas As ListView, LvSecuencias As ListView) As DataView
		'Devuelve un DataView con las cargas seleccionadas en LvCargas o LvSecuencias
		Try
			If DT Is Nothing Then Return Nothing
			
			' The view is bound directly to DT, so it filters the caller's table rather than a
			' copy built here.
			Dim DV As New DataView
			DV.Table = DT
			Dim EsSecuencia As Boolean
			Dim NumeroCarga As Integer = CargaActual(LvCargas, LvSecuencias, EsSecuencia)
			
			
			Dim TxtRowFilter As String = ""
			If EsSecuencia Then
				' The flag opens the parenthesis on the first item, and every later item is
				' prefixed with " or ". The closing parenthesis is added only if at least one item
				' was written.
				Dim QuitoPrimerOr As Boolean = False
				For Each ITSec As ListViewItem In LvSecuencias.SelectedItems
					If QuitoPrimerOr Then
						TxtRowFilter &= " or "
					Else
						TxtRowFilter &= "("
						QuitoPrimerOr = True
					End If
					TxtRowFilter &= "Secuencia=" & ITSec.Text
				Next
				If QuitoPrimerOr Then TxtRowFilter &= ")"
			Else
				TxtRowFilter = "Secuencia is null"
				Dim QuitoPrimerOr As Boolean = False
				For Each ITCar As ListViewItem In LvCargas.SelectedItems
					If QuitoPrimerOr Then
						TxtRowFilter &= " or "
					Else
                        TxtRowFilter &= " and ("
						QuitoPrimerOr = True
					End If
					TxtRowFilter &= "Carga=" & ITCar.Text
				Next
                If QuitoPrimerOr Then TxtRowFilter &= ")"
            
			End If
			' An empty filter would leave the view showing every row of DT.
			If TxtRowFilter <> "" Then DV.RowFilter = TxtRowFilter
			Return DV
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex)
			Return Nothing
		End Try
	End Function
	
	''' <summary>
	''' Example: (DT, True, 2) filters on "Secuencia=2", and (DT, False, 3) filters on "Secuencia is
	''' null and Carga=3". If DT lacks those columns, setting RowFilter throws, the error is shown
	''' and Nothing is returned, which the printing overload then skips.
	''' </summary>
	Public Shared Function DimeDV(DT As DataTable, EsSecuencia As Boolean, NumeroCargaSec As Integer) As DataView
		'Devuelve un DataView con las columnas relativas a la carga o secuencia (segun EsSecuencia) N= NumeroCargaSec de la tabla DT
		Try
            If DT Is Nothing Then Return Nothing

            Dim DV As New DataView
			DV.Table = DT
			
			Dim TxtRowFilter As String = ""
			If EsSecuencia Then
				TxtRowFilter = "Secuencia=" & NumeroCargaSec.ToString
			Else
                TxtRowFilter = "Secuencia is null"

                TxtRowFilter &= " and Carga=" & NumeroCargaSec.ToString
            End If
			If TxtRowFilter <> "" Then DV.RowFilter = TxtRowFilter
			Return DV
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex)
			Return Nothing
		End Try
	End Function
	
	
    ''' <summary>
    ''' The widths that each contour reports at height CY are added together. Ug_Franja is their
    ''' width-weighted centroid: widths 2 and 3 at centroids 0 and 5 give 15/5 = 3. zMin and zMax
    ''' are not reset here, so they also keep the caller's starting values. A zero total width
    ''' leaves Ug_Franja at 0, and an undefined contour type returns 0.
    ''' </summary>
    Public Function Ancho(Subseccion As Integer, CY As Double, Optional ByRef zMin As Double = 99999, Optional ByRef zMax As Double = -99999, Optional ByRef Ug_Franja As Double = 0) As Double
        'Devuelve el ancho de la subseccion que se encuentra a la altura CY
        'Subseccion=0 -> Seccion Completa
        'Devuelve el cdg y el ancho en Y y en Z de la franja
        Try
            Ug_Franja = 0
            Dim Sum_bi_Zi As Double = 0, Sum_bi As Double = 0
            If TipoContorno = ClContorno.TiposContorno.SinDefinir Then Return 0

            Dim ColC As ColContornos
            If Subseccion = 0 Then
                ColC = ColContornos
            Else
                ColC = ColSubsecciones(Subseccion).ColContornos
            End If

            For i As Integer = 1 To ColC.Count
                ' The per-contour bounds start far outside any coordinate, so each contour's own
                ' Ancho call sets them before they are merged into the totals.
                Dim l_zMin As Double = 9999999, l_zMax As Double = -9999999
                Dim l_Ug_Franja As Double = 0
                Dim l_bi As Double = ColC(i).Ancho(CY, l_zMin, l_zMax, l_Ug_Franja)
                Sum_bi += l_bi : Sum_bi_Zi += l_bi * l_Ug_Franja
                If l_zMin < zMin Then zMin = l_zMin
                If l_zMax > zMax Then zMax = l_zMax
            Next
            If Sum_bi <> 0 Then Ug_Franja = Sum_bi_Zi / Sum_bi
            Return Sum_bi
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' This mirrors Ancho along the other axis: depths at abscissa CX are summed and Vg_Franja is
    ''' their depth-weighted centroid. Unlike Ancho, yMin and yMax are reset first, so the caller's
    ''' values are discarded.
    ''' </summary>
    Public Function Canto(Subseccion As Integer, CX As Double, Optional ByRef yMin As Double = 999999, Optional ByRef yMax As Double = -999999, Optional ByRef Vg_Franja As Double = 0) As Double
        'Devuelve el canto de la subseccion que se encuentra a la Abcisa CX
        'Subseccion=0 -> Seccion Completa
        'Devuelve el cdg y el canto del la franja
        Try
            Vg_Franja = 0
            Dim Sum_hi_Yi As Double = 0, Sum_hi As Double = 0
            If TipoContorno = ClContorno.TiposContorno.SinDefinir Then Return 0
            yMin = 999999
            yMax = -999999
            Dim ColC As ColContornos
            If Subseccion = 0 Then
                ColC = ColContornos
            Else
                ColC = ColSubsecciones(Subseccion).ColContornos
            End If
            For i As Integer = 1 To ColC.Count
                Dim l_yMin As Double = 9999999, l_yMax As Double = -9999999
                Dim l_vg_franja As Double = 0
                Dim l_hi As Double = ColC(i).Canto(CX, l_yMin, l_yMax, l_vg_franja)
                Sum_hi += l_hi : Sum_hi_Yi += l_hi * l_vg_franja
                If l_yMin < yMin Then yMin = l_yMin
                If l_yMax > yMax Then yMax = l_yMax
            Next
            If Sum_hi <> 0 Then Vg_Franja = Sum_hi_Yi / Sum_hi
            Return Sum_hi
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
	
	''' <summary>
	''' A new plan view is fitted to the given width and height by Centrar, and drawing is then
	''' delegated to the overload that takes a view. On an error, the inner exception is shown if
	''' there is one.
	''' </summary>
	Public Function Dibuja(ByRef Superficie As System.Drawing.Graphics, Ancho As Single, Alto As Single, Optional Rellenar As Boolean = False, Optional Ejes As Boolean = False, Optional Contorno As Integer = 0, Optional PonerCdg As Boolean = False, Optional NoBorrar As Boolean = False, Optional Subseccion As Integer = 0) As Boolean
        Try
            Dim Vista As New EVROLIN.Dibujo.__Vista("Defecto", __Vista.TiposVista.Planta, 0, 0)
            Centrar(Ancho, Alto, Vista)
            Return Dibuja(Superficie, Vista, Rellenar, Ejes, Contorno, PonerCdg, NoBorrar, Subseccion)
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString) 'I.E. para que salte el error de VerticesDejados
        End Try
    End Function
	''' <summary>
	''' RespVista is passed ByRef to Centrar, so unless NoCentrar is set the caller receives the
	''' view that was actually used for drawing.
	''' </summary>
	Public Function Dibuja(ByRef Superficie As System.Drawing.Graphics, Optional Rellenar As Boolean = False, Optional Ejes As Boolean = False, Optional Contorno As Integer = 0, Optional PonerCdg As Boolean = False, Optional ByRef RespVista As EVROLIN.Dibujo.__Vista = Nothing, Optional NoCentrar As Boolean = False, Optional NoBorrar As Boolean = False, Optional Subseccion As Integer = 0) As Boolean
        Try
            If NoCentrar = False Then
                Centrar(Superficie, RespVista)
            End If
            Return Dibuja(Superficie, RespVista, Rellenar, Ejes, Contorno, PonerCdg, NoBorrar, Subseccion)
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
    End Function

	''' <summary>
	''' Returns False when the surface or the view is missing, or when the section has no contours.
	''' </summary>
	Public Function DibujarSeccion(ByRef SD As System.Drawing.Graphics, ByRef Device As Integer, ByRef Vista As EVROLIN.Dibujo.__Vista, Optional TipoElemento As BelreMex.EHE08.TipoElemento = BelreMex.EHE08.TipoElemento.NO_DEFINIDO, Optional BorrarAntes As Boolean = False, Optional Subseccion As Integer = 0) As Boolean
        Try
            If SD Is Nothing Then Return False
            If Vista Is Nothing Then Return False

            Dim Barra As Boolean
            Dim Costilla As Boolean
            Dim TipoSeccion As ClContorno.TiposContorno = TipoContorno
            If Me.ColContornos.Count = 0 Then
                Return False
            End If
            If BorrarAntes Then SD.Clear(System.Drawing.Color.White)
            Dim Dib As New EVROLIN.Dibujo.__Dibujo(SD, Nothing, 0)
            ' A view whose EscalaX is 0 is treated as not yet fitted, so it is centred here before
            ' drawing.
            If Vista.EscalaX = 0 Then
                Centrar(SD, Vista)
                ' Device 2 shifts the origin by 112 and 75 and enlarges both scales by 1.2, on top
                ' of the fit that Centrar produced.
                If Device = 2 Then 'Estoy en el Panel Grande de DMI
                    Vista.XsOrigen += 112
                    Vista.YsOrigen += 75
                    Vista.EscalaX *= 1.2
                    Vista.EscalaZ *= 1.2
                End If
            End If
            Select Case TipoElemento
                Case BelreMex.EHE08.TipoElemento.Pilar, BelreMex.EHE08.TipoElemento.Zapata, BelreMex.EHE08.TipoElemento.Placa
                    Barra = True
                Case BelreMex.EHE08.TipoElemento.Muro, BelreMex.EHE08.TipoElemento.Capitel, BelreMex.EHE08.TipoElemento.Brochal
                    If TipoSeccion <= ClContorno.TiposContorno.SinDefinir And Me.ColContornos.Count = 1 And Subseccion = 0 Then
                        Costilla = True
                    Else
                        Barra = True
                    End If
            End Select
            Barra = True
            If Barra Then
                ' The drawing is filled, and NoBorrar is passed as the inverse of BorrarAntes.
                Dibuja(SD, Vista, True, False, Nothing, False, Not BorrarAntes, Subseccion)
            Else
                With Dib
                    .Linea(0, 0, 20, 20, System.Drawing.Pens.Brown)
                End With
                Dim alto As Double = ColContornos.Item(1).D(2) * Vista.EscalaX
                Dim espesor As Double = ColContornos.Item(1).D(1) * Vista.EscalaZ
                Dim XV As Double = Vista.XsOrigen
                Dim YV As Double = Vista.YsOrigen
                With Dib
                    .Linea(XV - (alto / 2), YV + (espesor * 0.25), 0, -espesor * 0.55)
                    .LineaR(alto * 0.1, -espesor * 0.2)
                    .LineaR(-alto * 0.2, 0)
                    .LineaR(alto * 0.1, -espesor * 0.2)
                    .LineaR(0, -espesor * 0.55)

                    .Linea(XV + alto / 2, YV + espesor * 0.25, 0, -espesor * 0.55)
                    .LineaR(alto * 0.1, -espesor * 0.2)
                    .LineaR(-alto * 0.2, 0)
                    .LineaR(alto * 0.1, -espesor * 0.2)
                    .LineaR(0, -espesor * 0.55)

                    .LineaR(XV - alto / 2, YV, alto, 0)
                    .LineaR(XV - alto / 2, YV - espesor, alto, 0)
                End With
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' A negative indentation is clamped to 0. After a title, an underline and a blank line, each
    ''' entry of DatosSeccionArray is written indented five further spaces, and a blank line closes
    ''' the block.
    ''' </summary>
    Public Function ImprimirDatosSeccion(ByRef StrEd As ClassSelraTra, Optional TabulacionIzquierda As Integer = 14) As Boolean
        Try
            TabulacionIzquierda = Math.Max(TabulacionIzquierda, 0)
            Dim Tab As String = Space(TabulacionIzquierda)
            StrEd.AgregarLinea(Tab & "  " & My.Resources.UserMsg.Seccion.ToUpper & " :", Nothing)
            StrEd.AgregarLinea(Tab & "  ————————", Nothing)
            StrEd.AgregarLinea(Tab & "", Nothing)
            Dim TDSList() As String = DatosSeccionArray()
            For i As Integer = 0 To TDSList.GetUpperBound(0)
                StrEd.AgregarLinea(Tab & "     " & TDSList(i), Nothing)
            Next
            StrEd.AgregarLinea("", Nothing) 'Avanza un retorno de carro
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
	''' <summary>
	''' Coef scales linear dimensions, so the area grows by Coef² while I1, I2 and J grow by Coef⁴.
	''' Example: Coef 2 multiplies A by 4 and each inertia by 16. NoCalcular is saved, held True
	''' while the values and contours change, and then restored.
	''' </summary>
	Public Sub AplicarCoeficiente(Coef As Double)
        Try
            Dim l_NoCalcular As Boolean = NoCalcular
            NoCalcular = True
            _A *= (Coef ^ 2)
            _I1 *= (Coef ^ 4)
            _I2 *= (Coef ^ 4)
            _J *= (Coef ^ 4)

            ' The contours are scaled only when the section has a defined contour type.
            If TipoContorno > ClContorno.TiposContorno.SinDefinir Then
                For i As Integer = 1 To ColContornos.Count
                    ColContornos.Item(i).AplicarCoeficiente(Coef)
                Next
            End If
            NoCalcular = l_NoCalcular
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub
End Class
