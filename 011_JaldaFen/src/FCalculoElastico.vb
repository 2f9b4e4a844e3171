' Shows the elastic calculation results of one section (z_Seccion) as a filtered results grid and
' as a per-contour stress diagram beside the section drawing. The caller must assign z_Seccion
' before the form loads. Calcular runs ClSeccion.CalculoElastico, which returns the full results
' table and is given the strain and curvature arrays and the cracked sections to fill.
' RellenaTabla then filters that table by the load or sequence picked in the two lists. Dibujar
' paints from the filtered view and those arrays. View and colour controls only repaint; the
' cracking option and the stress units trigger a full recalculation.
Imports BelreMex
Imports SL.Dibujo
Imports SW.Util
Imports TelreVia
Imports TallaVik.Extensiones

Public Class FCalculoElastico

    ''' <summary>
    ''' Read by Load, Calcular, Dibujar and printing, so it must be set before the form is shown;
    ''' Calcular passes this same instance twice in a two-element array.
    ''' </summary>
    Public z_Seccion As ClSeccion

    'Valores GLOBALES
    Private _Vista As __Vista
    Private _VistaT As __Vista 'Vista movida hacia la derecha del original, con sólo desplazamiento
    ''' <summary>
    ''' Factor from a stress value to a horizontal drawing coordinate in Dibujar; the stress scale
    ''' buttons multiply or divide it by 1.1.
    ''' </summary>
    Private _EscalaT As Double = 0.01
    Private _DT As DataTable
    Private _DV As DataView
    Private _ColorDefinido As Color = Color.Red

    ''' <summary>
    ''' Indexed as (load index, time) with time 0 for initial and 1 for final, matching CoTiempo's
    ''' indexes; Dibujar only reads them when cracking is off.
    ''' </summary>
    Private _EpsilonGrCargas(,) As Double
    Private _CurvaturaCargas(,) As Double

    ''' <summary>
    ''' Same layout as the load arrays but indexed by sequence; used when the selected item is a
    ''' sequence.
    ''' </summary>
    Private _EpsilonGrSec(,) As Double
    Private _CurvaturaSec(,) As Double
    ''' <summary>
    ''' Dibujar reads slot (iSec - 1) * 2 + 1 for initial and (iSec - 1) * 2 + 2 for final, so
    ''' sequence 3 uses slots 5 and 6; slot 0 is not read here.
    ''' </summary>
    Private _SeccFinales() As ClSeccion 'Desfadadas en T+-

    Private Sub FCalculoElastico_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Calcular()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the lists before any combo index is set, because setting SelectedIndex raises
    ''' SelectedIndexChanged and those handlers need the data.
    ''' </summary>
    Private Sub FCalculoElastico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.WindowState = FormWindowState.Maximized
            ' Index 0 means initial time and 1 means final time; Dibujar maps these to result
            ' columns 9 and 17 and to the second array index.
            CoTiempo.Items.Add("T.Inicial")
            CoTiempo.Items.Add("T.Final")
            CoTiempo.SelectedIndex = 0

            z_Seccion.Cargas.RellenaLV(LvCargas) 'Mostrar cargas
            z_Seccion.IncrementosCarga.RellenaLV(LvSecuencias) 'Mostrar secuencia

            'Cargo unidades y preselecciono
            CoUnidadesTension.Items.Add("kg/cm²")
            CoUnidadesTension.Items.Add("N/mm²")
            CoUnidadesTension.Items.Add("kN/m²")
            CoUnidadesTension.Items.Add("T/m²")
            CoUnidadesTension.Items.Add("T/cm²")
            ' Changing the index from -1 to 0 raises CoUnidadesTension_SelectedIndexChanged, which
            ' runs the first Calcular with this unit.
            CoUnidadesTension.SelectedIndex = 0

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Esfuerzos_Click(sender As Object, e As EventArgs) Handles TSB_Esfuerzos.Click
        Try
            ' Only the load and sequence lists are refreshed afterwards; the results stay as they
            ' were until the next Calcular.
            z_Seccion.PantallaEsfuerzos()
            z_Seccion.Cargas.RellenaLV(LvCargas) 'Mostrar cargas
            z_Seccion.IncrementosCarga.RellenaLV(LvSecuencias) 'Mostrar secuencia
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
        Calcular()
    End Sub

    ''' <summary>
    ''' Builds the DataView for the current list selection and binds it to the grid. It returns True
    ''' only when ClSeccion.DimeDV gives a view; otherwise it falls through and returns the default
    ''' False.
    ''' </summary>
    Private Function RellenaTabla() As Boolean
        Try
            _DV = ClSeccion.DimeDV(_DT, LvCargas, LvSecuencias)
            If _DV IsNot Nothing Then
                Dim aumentar As Boolean = False
                ' Columns are narrowed only when the grid had none before, so later rebinds do not
                ' shrink them again; a 100 px column becomes 60 px once.
                If StrGr.StrGr.ColumnCount = 0 Then aumentar = True 'Es la primera columna en aparecer
                StrGr.StrGr.DataSource = _DV
                StrGr.StrGr.Update()
                For Each Col As DataGridViewColumn In StrGr.StrGr.Columns
                    Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    If aumentar Then
                        Col.Width = Col.Width * 0.6
                    End If
                Next

                Dim oldsec As Integer = 0
                For i = 0 To StrGr.StrGr.RowCount - 1
                    Dim secuencia As Integer = StrGr.ValorI(2, i)
                    If secuencia <> oldsec Then
                        'Línea diferente de sección. Para definir INICIAL
                        oldsec = secuencia
                    End If
                    'Condición para comprobar si es el contorno final
                    Dim cont As Integer = StrGr.ValorI(4, i)
                    If cont <> 0 Then
                        Select Case z_Seccion.ColContornos(cont).Material.Tipo
                            Case CMaterial.TipoMaterial.Hormigon
                                StrGr.StrGr.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
                            Case CMaterial.TipoMaterial.A_Activa
                            Case CMaterial.TipoMaterial.A_Pasiva
                        End Select
                    End If
                Next

                ' These two pairs are the stress columns Dibujar reads: 9 and 10 for initial time,
                ' 17 and 18 for final time.
                StrGr.StrGr.Columns(9).DefaultCellStyle.BackColor = Color.LightYellow
                StrGr.StrGr.Columns(10).DefaultCellStyle.BackColor = Color.LightYellow

                StrGr.StrGr.Columns(17).DefaultCellStyle.BackColor = Color.LightYellow
                StrGr.StrGr.Columns(18).DefaultCellStyle.BackColor = Color.LightYellow


                ' Hides the empty new-row placeholder; MostrarColumnas runs after binding because
                ' rebinding can regenerate the columns.
                StrGr.StrGr.AllowUserToAddRows = False
                MostrarColumnas()

                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' With no arguments it recalculates and refreshes the grid and drawing. A positive
    ''' logSecuencia instead collects diagnostics for that sequence, load and contour and shows them
    ''' in a dialog without refreshing.
    ''' </summary>
    Private Function Calcular(Optional logSecuencia As Integer = 0, Optional logCarga As Integer = 0, Optional logContorno As Integer = 0) As Boolean
        Try
            Dim Log As MITEVEX.FListaMensajes = Nothing
            If logSecuencia > 0 Then
                Log = New MITEVEX.FListaMensajes
                Log.NuevaLinea("Analisis de cálculo elástico:", False)
                ' logCarga and logContorno only reach the header when logSecuencia is positive,
                ' because the whole block depends on it.
                If logSecuencia > 0 Then
                    Log.NuevaLinea("·Secuencia: " & logSecuencia.ToString, False)
                End If
                If logCarga > 0 Then
                    Log.NuevaLinea("·Carga: " & logCarga.ToString, False)
                End If
                If logContorno > 0 Then
                    Log.NuevaLinea("·Contorno: " & logContorno.ToString, False)
                End If
            End If

            Dim elem(1) As ClSeccion
            elem(0) = z_Seccion
            elem(1) = z_Seccion

            ' Replaces _DT and hands over the five result fields for filling. The units passed are
            ' the combo text, so a unit change needs a new calculation rather than a repaint.
            _DT = ClSeccion.CalculoElastico(elem, ChCalculoConFisuracion.Checked, CoUnidadesTension.Text, _EpsilonGrCargas, _CurvaturaCargas, _EpsilonGrSec, _CurvaturaSec, _SeccFinales, Log, logSecuencia, logCarga, logContorno)
            If Log IsNot Nothing Then
                'Sólo si hay Log
                Log.ShowDialog()
            Else
                ' The grid must be rebound first because Dibujar reads the new _DV when the
                ' invalidated picture repaints.
                RellenaTabla()
                Pict1.Invalidate()
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        StrGr.StrGr.CopiarListado(False)
    End Sub

#Region "Pict1"

    Private Sub Pict1_Paint(sender As Object, e As PaintEventArgs) Handles Pict1.Paint
        Dibujar(e.Graphics)
    End Sub

    Private Function Dibujar(SD As Graphics) As Boolean
        Try

            'x1('dib)
            '   ________________ 
            ' sx0 |    __      x2
            '     |        | 
            '     |________|
            ' c  sx1    sx3
            Dim fase As Boolean
            ' CargaActual returns the index of the selected load or sequence and sets fase when
            ' that index refers to a sequence.
            Dim iSec = ClSeccion.CargaActual(LvCargas, LvSecuencias, fase)
            Dim sec As ClSeccion = Nothing
            ' With cracking, only sequences have cracked sections to draw; when a load is
            ' selected, nothing is drawn.
            If ChCalculoConFisuracion.Checked Then
                If fase Then
                    Select Case CoTiempo.SelectedIndex
                        Case 0
                            sec = _SeccFinales((iSec - 1) * 2 + 1)
                        Case 1
                            sec = _SeccFinales((iSec - 1) * 2 + 2)
                    End Select
                Else
                    'No existe gráfica porque no existen fisuración
                    Return True
                End If

            Else
                sec = z_Seccion
            End If


            ' The view is created and centred only once, so zoom survives repaints; TSB_ZoomTodo
            ' sets it to Nothing so the next paint centres again. Showing the section centres in
            ' the left half only.
            If _Vista Is Nothing Then
                _Vista = New __Vista("Defecto", __Vista.TiposVista.Planta)
                Dim ancho = SD.ClipBounds.Width
                If TSB_VerSeccion.Checked Then
                    ancho = ancho / 2
                End If
                sec.Centrar(ancho, SD.ClipBounds.Height, _Vista)
            End If

            If TSB_VerSeccion.Checked Then
                sec.DibujarSeccion(SD, 1, _Vista)
            End If
            Dim d2 = Math.Max(SD.ClipBounds.Width, SD.ClipBounds.Height)
            Dim h2 = d2 / 2
            Dim mitad As Double = h2

            Dim sx0 = _Vista.Xsc(sec.UG)
            Dim sy0 = _Vista.Ysc(sec.VG)
            Dim sx1 = sx0 + mitad
            Dim sy1 = sy0
            Dim sx3 = sx0 - mitad
            Dim sy3 = sy0

            ' Cloned on every paint so zoom changes on _Vista also apply to the diagram. When the
            ' section is shown, the origin moves by half the width so the diagram sits in the
            ' right half at the same vertical scale.
            _VistaT = _Vista.Clonar
            If TSB_VerSeccion.Checked Then
                _VistaT.XsOrigen += SD.ClipBounds.Width / 2
            End If

            ' Zero-stress axis from depth 0 to the section's CantoMax; each contour polygon below
            ' starts and ends on it.
            sx3 = _VistaT.Xsc(0)
            sx1 = sx3
            sy3 = _VistaT.Ysc(0) 'sy0
            sy1 = _VistaT.Ysc(sec.CantoMax) 'sy3 + mitad

            DibujaLinea(SD, Pens.Black, sx3, sy3, sx1, sy1) 'Primera vertical

            'Vemos cuál está analizando la temporal
            Dim aa = 0
            If iSec <> 0 Then 'La primera no está bien, pero podemos dibujarle el borde de hormigón y las armaduras a cero


                Dim vistaTabla = _DV.ToTable
                ' Starts white and is replaced through CambiarPen as each row picks its colour.
                Dim colName As Pen = New Pen(Color.FromArgb(255, 255, 255))
                Dim nContornos = sec.ColContornos.Count

                Dim nFilas = vistaTabla.Rows.Count

                Dim paso As Integer = 0
                Dim colorBase As Integer = 255
                If ColorProgresivoMenuItem.Checked Then
                    ' One grey step per group of rows. With 24 rows and 6 contours, pasos is 4,
                    ' and paso is 255 / 4 = 63.75 stored as 64, giving shades 191, 127 and 63.
                    Dim pasos As Integer = nFilas / nContornos
                    If pasos = 0 Then
                        pasos = 1
                    End If
                    paso = 255 / (pasos)
                End If

                Dim oldsec As Integer = 0
                Dim Cami1 As Integer
                Dim iTiempo As Integer
                ' Cami1 is the first of the two stress columns for the chosen time; Cami1 + 1 is
                ' the second.
                If CoTiempo.SelectedIndex = 0 Then
                    iTiempo = 0
                    Cami1 = 9
                Else
                    iTiempo = 1
                    Cami1 = 17
                End If

                ' Without cracking, the global strain and curvature for the selected item and time
                ' are written at the top left. Sequence arrays are used when fase is set and load
                ' arrays otherwise, and the text needs the strain array.
                If Not ChCalculoConFisuracion.Checked Then
                    'Sin fisuracíón, escribimos las curvaturas y eps
                    Dim aa1 As Boolean = False
                    Dim eps As Double
                    Dim Curv As Double
                    If fase Then
                        If _EpsilonGrSec IsNot Nothing Then
                            eps = _EpsilonGrSec(iSec, iTiempo)
                            aa1 = True
                        End If
                        If _CurvaturaSec IsNot Nothing Then
                            Curv = _CurvaturaSec(iSec, iTiempo)
                        End If
                    Else
                        If _EpsilonGrCargas IsNot Nothing Then
                            eps = _EpsilonGrCargas(iSec, iTiempo)
                            aa1 = True
                        End If
                        If _CurvaturaCargas IsNot Nothing Then
                            Curv = _CurvaturaCargas(iSec, iTiempo)
                        End If
                    End If
                    If aa1 Then
                        Using fuente As New Font("Courier New", 8)
                        SD.DrawString("Eps GR(" & iTiempo.ToString & ") =" & Format(eps, "0.00E+00"), fuente, Brushes.Black, 0, 0)
                        SD.DrawString("Curvat(" & iTiempo.ToString & ") =" & Format(Curv, "0.00E+00") & "/m", fuente, Brushes.Black, 0, 10)
                        End Using
                    End If

                End If

                ' Column 0 holds the sequence id and column 2 the id compared with oldsec; rows
                ' arrive in the view's order.
                For Each fila As DataRow In vistaTabla.Rows
                    Dim idsec As Integer
                    If IsDBNull(fila.Item(0)) Then idsec = 0 Else idsec = CInt(fila.Item(0))
                    Dim idcont As Integer
                    If IsDBNull(fila.Item(2)) Then idcont = 0 Else idcont = CInt(fila.Item(2))

                    Dim incremento As Boolean = False
                    ' aa counts each change of the column 2 value, and drawing stops once it
                    ' exceeds LIncremento. With LIncremento at 2, only the first two groups are
                    ' drawn; with 0, the first change ends the loop.
                    If idcont <> oldsec Then
                        'Cambiamos la secuencia y aparece en pantalla. Miramos hasta dónde
                        aa += 1
                        incremento = True
                        If aa > LIncremento.Text.A_Integer Then
                            Exit For
                        End If
                        oldsec = idcont
                    End If

                    ' A selected load is matched on column 2 and a selected sequence on column 0.
                    If (Not fase And idcont = iSec) OrElse (fase And idsec = iSec) Then
                        'Es la secuencia que queremos dibujar, seguimos
                        Dim id_cont As Integer
                        If IsDBNull(fila.Item(4)) Then id_cont = 0 Else id_cont = CInt(fila.Item(4))
                        If id_cont = 0 Then Continue For
                        Dim caux As Double
                        ' Null stresses count as 0, so that edge of the polygon lies on the axis.
                        If IsDBNull(fila.Item(Cami1)) Then caux = 0 Else caux = fila.Item(Cami1)
                        Dim daux As Double
                        If IsDBNull(fila.Item(Cami1 + 1)) Then daux = 0 Else daux = fila.Item(Cami1 + 1)

                        If sec.ColContornos(id_cont).Material Is Nothing Then
                        Else
                            Select Case sec.ColContornos(id_cont).Material.Tipo
                                Case CMaterial.TipoMaterial.Hormigon
                                Case CMaterial.TipoMaterial.A_Activa
                                    ' Active steel values are divided by the toolbar factor when
                                    ' it is not zero; with factor 10, a stress of 1200 is drawn
                                    ' like 120.
                                    Dim escaAForm = TST_EscalaArmActiva.Text.A_Double
                                    If escaAForm <> 0 Then
                                        daux /= escaAForm
                                        caux /= escaAForm
                                    End If
                                Case CMaterial.TipoMaterial.A_Pasiva
                            End Select
                        End If
                        Dim aPuntoMin As Double = 0
                        Dim aPuntoMax As Double = 0
                        sec.ColContornos(id_cont).CantoMax(aPuntoMax, aPuntoMin)

                        ' Exactly one colour mode is checked by the menu handlers. The progressive
                        ' mode changes the pen only when a new group starts, so all rows of a
                        ' group share one grey shade.
                        If ColorDefinidoMenuItem.Checked Then
                            CambiarPen(colName, New Pen(_ColorDefinido))
                        ElseIf ColorMaterialMenuItem.Checked Then
                            If sec.ColContornos(id_cont).Material Is Nothing Then
                                CambiarPen(colName, Pens.Black)
                            Else
                                CambiarPen(colName, New Pen(sec.ColContornos(id_cont).Material.ColorRelleno))
                            End If
                        ElseIf ColorProgresivoMenuItem.Checked Then
                            If incremento Then
                                colorBase = colorBase - paso
                                If colorBase < 0 Then
                                    colorBase = 0
                                End If
                                CambiarPen(colName, New Pen(Color.FromArgb(colorBase, colorBase, colorBase)))
                            End If
                        End If

                        ' Three segments form the stress block: from the axis at the contour's
                        ' minimum depth out to caux, a slope to daux at the maximum depth, then
                        ' back to the axis. With _EscalaT 0.01, a value of 150 sits 1.5 view units
                        ' from the axis.
                        sx3 = _VistaT.Xsc(0)
                        sy3 = _VistaT.Ysc(aPuntoMin)

                        sx1 = _VistaT.Xsc(_EscalaT * caux)
                        sy1 = sy3

                        DibujaLinea(SD, colName, sx3, sy3, sx1, sy1)

                        sx3 = sx1
                        sy3 = sy1

                        sx1 = _VistaT.Xsc(_EscalaT * daux)
                        sy1 = _VistaT.Ysc(aPuntoMax)
                        DibujaLinea(SD, colName, sx3, sy3, sx1, sy1)

                        sx3 = sx1
                        sy3 = sy1

                        sx1 = _VistaT.Xsc(0)
                        sy1 = sy3
                        DibujaLinea(SD, colName, sx3, sy3, sx1, sy1)


                    End If
                Next
                ' Passing Nothing releases the last pen created in the loop.
                CambiarPen(colName, Nothing)

            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Takes the caller's pen variable ByRef so it can replace it. The old pen is disposed unless
    ''' it is the new one or the shared Pens.Black, which must not be disposed.
    ''' </summary>
    Private Sub CambiarPen(ByRef actual As Pen, nuevo As Pen)
        If actual IsNot Nothing AndAlso actual IsNot nuevo AndAlso actual IsNot Pens.Black Then
            actual.Dispose()
        End If
        actual = nuevo
    End Sub

    Private Sub TSB_ZoomMas_Click(sender As Object, e As EventArgs) Handles TSB_ZoomMas.Click
        Try
            If _Vista IsNot Nothing Then
                ' Scales both axes by the same 10% so the section keeps its proportions; two
                ' clicks give 1.21.
                _Vista.EscalaX *= 1.1
                _Vista.EscalaZ *= 1.1
                Pict1.Invalidate()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TSB_ZoomMenos_Click(sender As Object, e As EventArgs) Handles TSB_ZoomMenos.Click
        Try
            If _Vista IsNot Nothing Then
                _Vista.EscalaX /= 1.1
                _Vista.EscalaZ /= 1.1
                Pict1.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_ZoomTodo_Click(sender As Object, e As EventArgs) Handles TSB_ZoomTodo.Click
        Try
            _Vista = Nothing
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_CopiarDibujo_Click(sender As Object, e As EventArgs) Handles TSB_CopiarDibujo.Click
        Try
            ' The bitmap matches the picture size, so Dibujar takes its clip bounds from the
            ' bitmap and lays out the same way as on screen.
            ' The bitmap is not disposed: the clipboard may keep it and hand it out on a paste.
            Dim bm As New Bitmap(Pict1.Width, Pict1.Height)
            Using g As Graphics = Graphics.FromImage(bm)
                g.Clear(Color.White)
                Dibujar(g)
            End Using
            Clipboard.SetImage(bm)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Repaints only; _Vista is not reset, so the centring chosen when it was created still
    ''' applies.
    ''' </summary>
    Private Sub TSB_VerSeccion_Click(sender As Object, e As EventArgs) Handles TSB_VerSeccion.Click
        Pict1.Invalidate()
    End Sub
    Private Sub TSB_EscalaTensionesMas_Click(sender As Object, e As EventArgs) Handles TSB_EscalaTensionesMas.Click
        Try
            _EscalaT *= 1.1
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_EscalaTensionesMenos_Click(sender As Object, e As EventArgs) Handles TSB_EscalaTensionesMenos.Click
        Try
            _EscalaT /= 1.1
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when the grid has more than 20 columns, the full result layout. Columns 6 to 13
    ''' belong to initial time and 14 to 21 to final time.
    ''' </summary>
    Private Function MostrarColumnas() As Boolean
        Try
            If StrGr.DataGr.ColumnCount > 20 Then
                StrGr.DataGr.Columns(3).Visible = VerNombreCargaMenuItem.Checked
                StrGr.DataGr.Columns(5).Visible = VerNombreContornoMenuItem.Checked


                StrGr.DataGr.Columns(6).Visible = VerProfundidadMenuItem.Checked
                StrGr.DataGr.Columns(7).Visible = VerProfundidadMenuItem.Checked
                StrGr.DataGr.Columns(14).Visible = VerProfundidadMenuItem.Checked
                StrGr.DataGr.Columns(15).Visible = VerProfundidadMenuItem.Checked

                Dim tinicial = ChTInicial.Checked
                Dim tfinal = ChTFinal.Checked
                For col = 6 To 13
                    StrGr.DataGr.Columns(col).Visible = tinicial
                Next
                For col = 14 To 21
                    StrGr.DataGr.Columns(col).Visible = tfinal
                Next
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

#End Region

    Private Sub LvSecuencias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvSecuencias.SelectedIndexChanged
        Try
            ' Clearing the other list leaves only one kind selected, which is what CargaActual and
            ' DimeDV distinguish.
            LvCargas.SelectedItems.Clear()
            RellenaTabla()
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LvCargas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvCargas.SelectedIndexChanged
        Try
            LvSecuencias.SelectedItems.Clear()
            RellenaTabla()
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColorDefinidoMenuItem_Click(sender As Object, e As EventArgs) Handles ColorDefinidoMenuItem.Click
        Try
            Dim acd As New ColorDialog
            acd.Color = _ColorDefinido
            ' The colour changes only on OK, but the mode switches to the defined colour either
            ' way.
            If acd.ShowDialog = Windows.Forms.DialogResult.OK Then
                _ColorDefinido = acd.Color
            End If
            ColorMaterialMenuItem.Checked = False
            ColorDefinidoMenuItem.Checked = True
            ColorProgresivoMenuItem.Checked = False
            Pict1.Invalidate()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ColorMaterialMenuItem_Click(sender As Object, e As EventArgs) Handles ColorMaterialMenuItem.Click
        Try
            ColorMaterialMenuItem.Checked = True
            ColorDefinidoMenuItem.Checked = False
            ColorProgresivoMenuItem.Checked = False
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColorProgresivoMenuItem_Click(sender As Object, e As EventArgs) Handles ColorProgresivoMenuItem.Click
        Try
            ColorMaterialMenuItem.Checked = False
            ColorDefinidoMenuItem.Checked = False
            ColorProgresivoMenuItem.Checked = True
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Pict1_Click(sender As Object, e As EventArgs) Handles Pict1.Click

    End Sub

    Private Sub TSB_IncrementoMas_Click(sender As Object, e As EventArgs) Handles TSB_IncrementoMas.Click
        Try
            ' LIncremento is the number of row groups Dibujar draws; the minus button stops at 0.
            Dim inc As Integer = LIncremento.Text.A_Integer
            inc += 1
            LIncremento.Text = inc.ToString
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_IncrementoMenos_Click(sender As Object, e As EventArgs) Handles TSB_IncrementoMenos.Click
        Try
            Dim inc As Integer = LIncremento.Text.A_Integer
            inc -= 1
            If inc < 0 Then inc = 0
            LIncremento.Text = inc.ToString
            Pict1.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChTInicial_CheckedChanged(sender As Object, e As EventArgs) Handles ChTFinal.CheckedChanged, ChTInicial.CheckedChanged
        MostrarColumnas()
    End Sub

    Private Sub CoTiempo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTiempo.SelectedIndexChanged
        Pict1.Invalidate()
    End Sub

    Private Sub VerNombreCargaMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles VerNombreCargaMenuItem.CheckedChanged, VerNombreContornoMenuItem.CheckedChanged, VerProfundidadMenuItem.CheckedChanged
        MostrarColumnas()
    End Sub

    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        Try
            ' Recalculates first so _DT matches the current cracking option and units before it is
            ' passed to the report.
            Call Calcular()

            Dim SE As New StrPrint.StrPrint
            SE.IniciarSelraTra()
            z_Seccion.ImprimirCalculoElastico(SE, ChCalculoConFisuracion.Checked, _DT, LvCargas, LvSecuencias)

            Cursor.Current = Cursors.Default
            SE.IniciaImpresion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TSB_Redibujar_Click(sender As Object, e As EventArgs) Handles TSB_Redibujar.Click
        Pict1.Invalidate()
    End Sub

    Private Sub ChCalculoConFisuracion_CheckedChanged(sender As Object, e As EventArgs) Handles ChCalculoConFisuracion.CheckedChanged
        Calcular()
    End Sub

    Private Function NecesarioRecalcular() As Boolean
        Try
            _DV = Nothing
            _DT = Nothing
            StrGr.DataGr.Rows.Clear()
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub CoUnidadesTension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoUnidadesTension.SelectedIndexChanged
        Calcular()
    End Sub

    Private Sub TSB_Log_Click(sender As Object, e As EventArgs) Handles TSB_Log.Click
        Try
            ' Uses the current row's sequence (column 0), load (column 2) and contour (column 4).
            ' The log dialog only appears when the sequence id is positive; otherwise this is a
            ' plain recalculation.
            Dim linea As Integer = StrGr.DataGr.CurrentRow.Index()
            If linea >= 0 Then
                Dim idSec = StrGr.ValorI(0, linea)
                Dim idCargaIni = StrGr.ValorI(2, linea)
                Dim idContorno = StrGr.ValorI(4, linea)

                Calcular(idSec, idCargaIni, idContorno)
            Else
                MsgBox("Posicionese en la fila a analizar")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub CoTiempo_Click(sender As Object, e As EventArgs) Handles CoTiempo.Click

    End Sub
End Class
