' A Windows Forms dialog for adding loads to the members (barras) of the structure held in Estr.
' The user chooses a load type in the modal FCargasBarraTipo, which sets TipoCarga and decides
' which input panels are visible. The user then targets either one member number typed in
' t_barra_car or every selected member, and picks a direction with six radio buttons plus the
' local/global option. Each text change clamps the inputs against the member length and redraws a
' preview in pict_cargas through Dib_Cargas. b_ana_car_Click writes the load into the collection
' of load state Estado, then redraws the owner's PictDibCargas; the caller must set Estr and
' Estado beforehand.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports SW.Util
Imports TallaVik
Partial Public Class FCargasBarras
    Inherits System.Windows.Forms.Form
    '-----------COMUN A CARGAS DE NUDOS, BARRAS, Y PLANAS
    Public Estr As ClEstructura
    ''' <summary>
    ''' Index into Estr.ColEstados of the load state that receives new loads; b_ana_car_Click
    ''' refuses to add anything while it is zero or negative.
    ''' </summary>
    Public Estado As Integer
    ''' <summary>
    ''' May be left Nothing, in which case b_ana_car_Click skips the redraw and only the local
    ''' preview in pict_cargas changes.
    ''' </summary>
    Public PictDibCargas As PictureBox  'Este es el Pict que va a ser redibujado tras las nuevas entradas
    ''' <summary>
    ''' Holds the 0–6 code read from FCargasBarraTipo: 0 point, 1 distributed, 2 partial
    ''' distributed, 3 temperature increment, 4 trapezoidal, 5 surface, 6 partial surface; it drives
    ''' panel visibility, the preview and the code stored by Poner_Cargas_Barra.
    ''' </summary>
    Dim TipoCarga As Integer
    ''' <summary>
    ''' Replaced by a fresh instance in the Load handler before being attached to the form.
    ''' </summary>
    Private _Eventos As New MITEVEX.Form.__Eventos
    '------------------------------------------------------ El significado de las variables comunes es el siguiente:
    '------------------------------------------------------VARIABLES COMUNES A CARGAS DE NUDOS , BARRAS, Y PLANAS
    '''' <summary>
    '''' TipoCarga:           El tipo de carga que se va a ingresar.
    '''' </summary>
    '''' <remarks></remarks>

    Public Sub ch_language()
        ' Any exception is swallowed, so a missing Estr simply leaves the captions untranslated.
        Try
            ' Idioma 9 keeps the Spanish designer captions, 1 switches to English, and any other
            ' value leaves every caption unchanged.
            Select Case Estr.Sesion.Idioma
                Case Is = 9
                    'No hay que hacer nada es el idioma en que está desarrollado el programa (español)

                Case Is = 1
                    b_tipo_car.Text = "Load &type"
                    l_carga_b.Text = "&Value:"
                    o_barra.Text = "Member:"
                    o_selecc.Text = "Selection"
                    b_ana_car.Text = "Add load"
                    BCerrar.Text = "&Close"
            End Select
        Catch ex As Exception

        End Try
    End Sub


    Private Sub BCerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub b_tipo_car_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles b_tipo_car.Click
        ' The value is read only after the modal chooser closes; a code outside 0–6 still becomes
        ' TipoCarga but leaves the panels as they were.
        Try
            Dim ii As FCargasBarraTipo = New FCargasBarraTipo
            ii.ShowDialog()
            TipoCarga = ii.TipoCargaEnBarra
            ' Each branch sets the label and panel visibility: p_dist is shown only for type 0,
            ' p_rep2 for types 2, 4 and 6, and p_carg and p_s are hidden only for the temperature
            ' type 3.
            Select Case TipoCarga
                Case 0 ' puntual
                    p_tipo_sel.Text = "Puntual"
                    Me.p_dist.Visible = True
                    Me.p_rep2.Visible = False
                    Me.p_carg.Visible = True
                    Me.p_s.Visible = True
                    Me.p_seli.Visible = True
                    Me.p_vaa.Visible = True
                    Me._t_carga_1.Visible = False
                Case 1 ' repartida
                    p_tipo_sel.Text = "Repartida"
                    Me.p_dist.Visible = False
                    Me.p_rep2.Visible = False
                    Me.p_carg.Visible = True
                    Me.p_s.Visible = True
                    Me.p_seli.Visible = True
                    Me.p_vaa.Visible = True
                    Me._t_carga_1.Visible = False
                Case 2 ' repartida parcial
                    p_tipo_sel.Text = "Rep. parcial"
                    Me.p_dist.Visible = False
                    Me.p_rep2.Visible = True
                    Me.p_carg.Visible = True
                    Me.p_s.Visible = True
                    Me.p_seli.Visible = True
                    Me.p_vaa.Visible = True
                    Me._t_carga_1.Visible = False
                Case 3 ' incremento de termperatura
                    p_tipo_sel.Text = "Incr.T"
                    Me.p_dist.Visible = False
                    Me.p_rep2.Visible = False
                    Me.p_carg.Visible = False
                    Me.p_s.Visible = False
                    Me.p_seli.Visible = True
                    Me.p_vaa.Visible = True
                    Me._t_carga_1.Visible = False
                Case 4 ' repartida trapecial
                    p_tipo_sel.Text = "Trapecial"
                    Me.p_dist.Visible = False
                    Me.p_rep2.Visible = True
                    Me.p_carg.Visible = True
                    Me.p_s.Visible = True
                    Me.p_seli.Visible = True
                    Me.p_vaa.Visible = True
                    ' The second value box is shown only for the trapezoidal type, the only case
                    ' where Poner_Cargas_Barra reads _t_carga_1.
                    Me._t_carga_1.Visible = True
                Case 5 ' repartida superficial
                    p_tipo_sel.Text = "Superficial"
                    Me.p_dist.Visible = False
                    Me.p_rep2.Visible = False
                    Me.p_carg.Visible = True
                    Me.p_s.Visible = True
                    Me.p_seli.Visible = True
                    Me.p_vaa.Visible = True
                    Me._t_carga_1.Visible = False
                Case 6 ' repartida parcial superficial
                    p_tipo_sel.Text = "Sup. parcial"
                    Me.p_dist.Visible = False
                    Me.p_rep2.Visible = True
                    Me.p_carg.Visible = True
                    Me.p_s.Visible = True
                    Me.p_seli.Visible = True
                    Me.p_vaa.Visible = True
                    Me._t_carga_1.Visible = False
            End Select
            '-------------------------
            Dib_Cargas(TipoCarga)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FCargasBarras_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Pins the form to the left screen edge each time it is activated, not only on first load.
        Me.Left = 0
    End Sub

    ''' <summary>
    ''' Maps 1–6 to the six direction radio buttons; any other index yields Nothing, so callers only
    ''' loop over 1 to 6.
    ''' </summary>
    Private Function O_Carg(ByVal Index As Integer) As RadioButton
        Try
            Select Case Index
                Case 1
                    O_Carg = _o_carg_1
                Case 2
                    O_Carg = _o_carg_2
                Case 3
                    O_Carg = _o_carg_3
                Case 4
                    O_Carg = _o_carg_4
                Case 5
                    O_Carg = _o_carg_5
                Case 6
                    O_Carg = _o_carg_6
                Case Else
                    O_Carg = Nothing
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    Private Sub FCargasBarras_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try

            ' Order matters: captions are translated first, then the helper is attached, then
            ' directions are enabled, and finally the type button handler runs so the type chooser
            ' opens as soon as the form loads.
            Call ch_language()
            ' The helper is handed this form three times, once for each behaviour it attaches to
            ' the form's controls.
            _Eventos = New MITEVEX.Form.__Eventos
            Call _Eventos.KeyDown_TabConEnter(Me)
            Call _Eventos.Enter_SelectAll(Me)
            Call _Eventos.KeyPress_CorrigeComa(Me)
            Me.Left = 0
            '___________________________
            For i As Integer = 1 To 6
                ' A direction is enabled only while Estr.OrdG(i) is nonzero; for example OrdG(5) =
                ' 0 leaves _o_carg_5 greyed out.
                O_Carg(i).Enabled = True
                If Estr.OrdG(i) = 0 Then O_Carg(i).Enabled = False
            Next i
            '_______________________________________________________________________________________
            Call b_tipo_car_Click(b_tipo_car, New System.EventArgs())
        Catch ex As Exception
        End Try
    End Sub ' End de FCargasBarras_Load

    Private Sub HS_dist_Change(ByVal newScrollValue As Integer)
        Try
            ' Writing t_distancia raises t_distancia_TextChanged, which clamps the value to the
            ' member length and redraws the preview.
            t_distancia.Text = Format(newScrollValue, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub o_barra_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles o_barra.CheckedChanged
        Try

            ' The checkbox only matters in single-member mode; the L1/L2 handlers clamp only while
            ' it is visible and unchecked.
            If o_barra.Checked Then
                Me.ChPermitirExterior.Visible = True
                t_barra_car.Visible = True
            Else
                t_barra_car.Visible = False
            End If ' End de la sentencia If general
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End de la función o_barra_CheckedChanged

    Private Sub o_selecc_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles o_selecc.CheckedChanged
        Try
            '---------------------------------------------------------------------------------------
            If o_selecc.Checked Then
                ' Hidden in selection mode because there is no single member length against which
                ' L1 and L2 could be clamped.
                Me.ChPermitirExterior.Visible = False
                t_barra_car.Visible = False
            Else
                t_barra_car.Visible = True
            End If  ' End de la sentencia general
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End de la función o_selecc

    Private Sub t_barra_car_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_barra_car.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Up
                    ' Up decreases and Down increases the member number. The result is then
                    ' limited: with 12 members, Down on "12" gives 13 and is reset to "12", while
                    ' Up on "1" gives 0 and the box is blanked.
                    t_barra_car.Text = Format(t_barra_car.Text.A_Integer(False) - 1, "")
                Case Keys.Down
                    t_barra_car.Text = Format(t_barra_car.Text.A_Integer(False) + 1, "")
            End Select

            If t_barra_car.Text.A_Integer(False) <= 0 Then
                t_barra_car.Text = ""
            End If
            If t_barra_car.Text.A_Integer(False) > Estr.ColBarras.Count Then
                t_barra_car.Text = CStr(Estr.ColBarras.Count)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End private de t_barra_car_keydown

    Private Sub t_barra_car_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_barra_car.TextChanged
        Try
            Dim Lb, xt As Double
            Dim IB As Integer
            ' Range work runs only in single-member mode; whenever Ajustar_Rango reports false the
            ' handler stops without redrawing.
            If Not o_selecc.Checked Then

                If Not Ajustar_Rango(t_barra_car, 0, Estr.ColBarras.Count) Then Exit Sub

                IB = t_barra_car.Text.A_Integer(False)
                If IB = 0 Then Exit Sub

                ' The member length is shown as a tooltip and becomes the upper bound for the
                ' point-load distance.
                Lb = Estr.ColBarras((IB)).L
                ToolTip1.SetToolTip(Me.t_barra_car, "L=" & CStr(Lb))
                If Not Ajustar_Rango(t_distancia, 0.0#, Lb) Then Exit Sub
                xt = t_distancia.Text.A_Double(False)
                ' A ScrollBar can only reach Maximum - LargeChange + 1, so LargeChange - 1 is
                ' added to let the thumb reach Lb; for example Lb = 6 and LargeChange = 10 give
                ' Maximum 15 and a top value of 6.
                HS_dist.Maximum = CInt(Lb + HS_dist.LargeChange - 1)
                ' Centres the thumb on the new member. Setting Value in code raises no Scroll
                ' event, so t_distancia is not overwritten by this.
                HS_dist.Value = CInt(Lb / 2.0#)
            End If
            ' Called in selection mode too, where Dib_Cargas just clears the preview.
            Call Dib_Cargas(TipoCarga)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End t_barra_car_TextChanged(

    Private Sub t_distancia_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_distancia.TextChanged
        Try

            Dim Lb, xt As Double
            Dim IB As Integer
            '-------------------------------------------------------(si no esta presionado el boton)
            If Not o_selecc.Checked Then

                ' Same checks as the member box, but the scrollbar thumb is not re-centred, so the
                ' distance the user typed is kept.
                If Not Ajustar_Rango(t_barra_car, 0, Estr.ColBarras.Count) Then Exit Sub
                IB = t_barra_car.Text.A_Integer(False)
                If IB > 0 Then
                    Lb = Estr.ColBarras(IB).L
                    If Not Ajustar_Rango(t_distancia, 0.0#, Lb) Then Exit Sub
                    xt = t_distancia.Text.A_Double(False)
                    HS_dist.Maximum = CInt(Lb + HS_dist.LargeChange - 1)
                End If
            End If

            Call Dib_Cargas(TipoCarga)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End t_distancia_TextChanged

    Private Sub t_l1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_L1.TextChanged
        Try
            Dim Lb, L1, L2 As Double
            Dim IB As Integer
            '-------------------------------------------------------(Si no esta presionado el boton)
            If Not (o_selecc.Checked) Then
                ' With outside loads disallowed and the checkbox visible, L1 is kept within [0,
                ' Lb] and L2 within [0, Lb - L1]; for example Lb = 5 and L1 = 3 cap L2 at 2.
                If Not ChPermitirExterior.Checked Then
                    If ChPermitirExterior.Visible Then
                        If Not Ajustar_Rango(t_barra_car, 0, Estr.ColBarras.Count) Then Exit Sub
                        IB = t_barra_car.Text.A_Integer(False)
                        If IB > 0 Then
                            Lb = Estr.ColBarras(IB).L
                            If Not Ajustar_Rango(T_L1, 0.0#, Lb) Then Exit Sub
                            L1 = T_L1.Text.A_Double(False)

                            If Not Ajustar_Rango(T_L2, 0.0#, Lb - L1) Then Exit Sub
                        End If
                    End If
                End If
            End If

            Call Dib_Cargas(TipoCarga)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End t_l1_TextChanged

    Private Sub t_l2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_L2.TextChanged
        Try
            Dim Lb, L1, L2 As Double
            Dim IB As Integer

            If Not (o_selecc.Checked) Then
                If Not ChPermitirExterior.Checked Then
                    If ChPermitirExterior.Visible Then
                        If Not Ajustar_Rango(t_barra_car, 0, Estr.ColBarras.Count) Then Exit Sub
                        IB = t_barra_car.Text.A_Integer(False)
                        ' Unlike the L1 handler, an empty or out-of-range member number exits here
                        ' before the preview is redrawn.
                        If IB <= 0 Or IB > Estr.ColBarras.Count Then Exit Sub
                        Lb = Estr.ColBarras(IB).L
                        If Not Ajustar_Rango(T_L1, 0.0#, Lb) Then Exit Sub
                        L1 = T_L1.Text.A_Double(False)
                        If Not Ajustar_Rango(T_L2, 0.0#, Lb - L1) Then Exit Sub
                    End If
                End If
            End If

            Call Dib_Cargas(TipoCarga)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End t_l2_TextChanged

    Private Sub b_ana_car_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles b_ana_car.Click
        Dim IB As Integer
        Dim Met As Boolean
        Try

            ' For the distributed types 1, 2, 4, 5 and 6, direction buttons 4–6 are rejected; the
            ' message names them as moments.
            If TipoCarga = 1 Or TipoCarga = 2 Or TipoCarga = 4 Or TipoCarga = 5 Or TipoCarga = 6 Then
                If Me.O_Carg(4).Checked Or Me.O_Carg(5).Checked Or Me.O_Carg(6).Checked Then
                    MsgBox("No permitido momentos repartidos")
                    Exit Sub
                End If
            End If
            ' No load is added until a positive load state has been set on the form.
            If Me.Estado <= 0 Then
                MsgBox("Seleccione el estado en que quiere añadir las cargas.")
                Exit Sub
            End If
            ' Select Case True takes the first true branch, so selection mode wins over the typed
            ' member number.
            Select Case True
                Case Me.o_selecc.Checked
                    '___________________________________________________________________
                    For IB = 1 To Estr.ColBarras.Count
                        If Estr.ColBarras(IB).Selected Then
                            Met = Poner_Cargas_Barra(IB, TipoCarga, Estado)
                        End If
                    Next
                    '___________________________________________________________________
                Case Else
                    ' An empty or non-positive number triggers a warning, while a number above the
                    ' member count exits silently.
                    IB = t_barra_car.Text.A_Integer(False)
                    If IB <= 0 Then MsgBox("No ha seleccionado ninguna barra.") : Exit Sub
                    If IB > Estr.ColBarras.Count Then Exit Sub
                    Met = Poner_Cargas_Barra(IB, TipoCarga, Estado)
                    Estr.HayCambios = True
            End Select

            ' Redraws all loads of the structure on the owner's picture, not only the preview.
            If Me.PictDibCargas IsNot Nothing Then
                Using G As System.Drawing.Graphics = Me.PictDibCargas.CreateGraphics
                    Estr.DibujarCargas(G)
                End Using
            End If
            ' The confirmation depends on Met, so it is skipped when Poner_Cargas_Barra returned
            ' False or failed.
            If Met Then
                MsgBox("La carga ha sido introducida")
                If Me.t_barra_car.Visible Then Me.t_barra_car.Focus()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End b_ana_car_Click

    ''' <summary>
    ''' Rebuilds the preview from scratch: it clears pict_cargas, draws the member and then draws
    ''' the single load described by the current inputs. The direction code Ic is the checked button
    ''' number, plus 6 when global axes are chosen.
    ''' </summary>
    Private Sub Dib_Cargas(ByVal Tipo As Integer)
        '----------------> Muestra la carga de las barras que se están metiendo (o borrando)
        Try
            Dim SD As System.Drawing.Graphics
            '___________________________________________
            Dim Ib As Integer
            Dim Ic As Integer = 0
            Dim Pz As Double
            Dim x1 As Double
            Dim X2 As Double
            Dim L1 As Double
            Dim L2 As Double
            '___________________________________________
            SD = Me.pict_cargas.CreateGraphics()
            ' Using disposes the Graphics object even on the early Exit Sub paths below.
            Using SD
            SD.Clear(Color.White)

            Select Case True ' Casos especiales de dibujo  '
                ' Selection mode shows a blank preview, since no single member is being edited.
                Case Me.o_selecc.Checked
                    Exit Sub
            End Select ' fin del SelectCase especiales  '
            '____________________________________________________________
            Ib = t_barra_car.Text.A_Integer(False)
            If Ib <= 0 Or Ib > Estr.ColBarras.Count Then Exit Sub
            '_________________________________________________
            Call Me.Dibuja_Barra(SD, Ib) ''''''''''''''''''''''
            '_________________________________________________
            For Ic = 1 To 6
                ' If no button is checked, the loop ends with Ic = 7, which becomes 13 in global
                ' mode.
                If O_Carg((Ic)).Checked Then Exit For
            Next Ic
            ' Global axes shift the code by 6; for example button 2 in global mode gives Ic = 8.
            If Not Me.o_local.Checked Then Ic += 6

            Select Case Tipo
                Case 0 ''''''''''''''''''''''''''''''''''''''''PUNTUAL
                    Pz = _t_carga_0.Text.A_Double(False)   ' ('Pz)
                    L1 = t_distancia.Text.A_Double(False)
                    ' The point load is drawn at the t_distancia position using the session's
                    ' point-load pen.
                    Call Estr.DibujarCargaPuntualBarra(SD, Estr.Sesion.PlumaCargasPuntuales, Ib, Pz, L1, Ic, Estr.VA)
                Case 1 ''''''''''''''''''''''''''''''''''''''''REPARTIDA TOTAL
                    Pz = _t_carga_0.Text.A_Double(False) ' ('Pz1)
                    ' A full distributed load is drawn with the same intensity at both ends over
                    ' the span from 0 to L.
                    Call Estr.DibujarCargaRepartidaBarra(SD, Ib, Pz, Pz, Ic, Estr.Sesion.PlumaCargasRepartidas, 0, Estr.ColBarras(Ib).L, Estr.VA, False, 1.0#, "")
                Case 2 ''''''''''''''''''''''''''''''''''''''''REPARTIDA PARCIAL
                    Pz = _t_carga_0.Text.A_Double(False)  ' Ya es una carga repartida
                    L1 = T_L1.Text.A_Double(False)  ' ('L1)
                    L2 = T_L2.Text.A_Double(False)  ' ('L2)
                    ' T_L1 and T_L2 are passed as the two span arguments with a constant
                    ' intensity.
                    Call Estr.DibujarCargaRepartidaBarra(SD, Ib, Pz, Pz, Ic, Estr.Sesion.PlumaCargasRepartidas, L1, L2, Estr.VA, False, 1.0#, "")
                ' Temperature loads have no drawing, so only the member is shown.
                Case 3 ''''''''''''''''''''''''''''''''''''''''VARIACIÓN DE TI
                Case 4 ''''''''''''''''''''''''''''''''''''''''REPARTIDA TRAPECIAL
                    x1 = _t_carga_0.Text.A_Double(False)
                    X2 = _t_carga_1.Text.A_Double(False)
                    '________________________________________________________________________
                    L1 = T_L1.Text.A_Double(False)
                    L2 = T_L2.Text.A_Double(False)
                    ' The trapezoid passes the two box values as start and end intensities over
                    ' the L1/L2 span.
                    Call Estr.DibujarCargaRepartidaBarra(SD, Ib, x1, X2, Ic, Estr.Sesion.PlumaCargasRepartidas, L1, L2, Estr.VA, False, 1.0#, "")
                Case 5 ''''''''''''''''''''''''''''''''''''''''SUPERFICIAL TOTAL
                    Pz = _t_carga_0.Text.A_Double(False) ' ('Pz)
                    Dim Ancho As Double = Estr.ColBarras(Ib).AnchoTributario
                    ' Surface loads set the surface flag and pass the member's AnchoTributario,
                    ' with the surface-load pen.
                    Call Estr.DibujarCargaRepartidaBarra(SD, Ib, Pz, Pz, Ic, Estr.Sesion.PlumaCargasSuperficiales, 0, Estr.ColBarras(Ib).L, Estr.VA, True, Ancho, "")
                Case 6 ''''''''''''''''''''''''''''''''''''''''SUPERFICIAL PARCIAL
                    Pz = _t_carga_0.Text.A_Double(False)  ' ('Pz1)
                    L1 = T_L1.Text.A_Double(False)  '  ('L1)
                    L2 = T_L2.Text.A_Double(False)  ' ('L2)
                    '________________________________________________________________________
                    Dim Ancho As Double = Estr.ColBarras(Ib).AnchoTributario
                    Call Estr.DibujarCargaRepartidaBarra(SD, Ib, Pz, Pz, Ic, Estr.Sesion.PlumaCargasSuperficiales, L1, L2, Estr.VA, True, Ancho, "")
            End Select
            End Using
            '_____________________________________________________________________________
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub ' End Dib_Cargas

    ''' <summary>
    ''' Converts the screen positions of the NPos and NNeg nodes, orders them into low and high
    ''' bounds, and then delegates the drawing to Estr.DibujarBarra.
    ''' </summary>
    Private Sub Dibuja_Barra(ByRef SD As System.Drawing.Graphics, ByVal Ib As Integer)
        Try
            Dim x1 As Single
            Dim z1 As Single
            Dim x2 As Single
            Dim Z2 As Single
            Dim xm As Double
            Dim Xg As Double
            Dim Zm As Double
            Dim Zg As Double
            With Estr.ColBarras(Ib)
                x1 = Estr.ColNudos(.NPos).Xp
                z1 = Estr.ColNudos(.NPos).Zp
                x2 = Estr.ColNudos(.NNeg).Xp
                Z2 = Estr.ColNudos(.NNeg).Zp
            End With
            Estr.VA.Tr_W2D_SCREEN(x1, z1, x1, z1)
            Estr.VA.Tr_W2D_SCREEN(x2, Z2, x2, Z2)
            ' When both ends share a screen x, a ±5 band is used so the bounds still differ; for
            ' example x1 = x2 = 100 gives Xg = 95 and xm = 105.
            If x1 = x2 Then
                xm = x1 + 5
                Xg = x1 - 5
            Else
                If x1 < x2 Then
                    Xg = x1
                    xm = x2
                Else
                    Xg = x2
                    xm = x1
                End If
            End If
            If z1 = Z2 Then
                Zm = z1 + 5
                Zg = z1 - 5
            Else
                If z1 < Z2 Then
                    Zg = z1
                    Zm = Z2
                Else
                    Zg = Z2
                    Zm = z1
                End If
            End If
            ' The member itself is drawn by the structure with one flag on and the rest off.
            Call Estr.DibujarBarra(SD, Ib, True, False, False, False, False)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub 'End Private Sub Dibuja_Barra

    ''' <summary>
    ''' Adds one load to member Ib in state Est and returns True when it is stored. It returns False
    ''' for Ib = 0, for an unknown type, or when an exception occurs. The direction code is 6 * Io +
    ''' button, so global mode with button 3 gives 9; if no button is checked, Ic stays 0.
    ''' </summary>
    Private Function Poner_Cargas_Barra(ByVal Ib As Integer, ByVal Tipo As Integer, ByVal Est As Integer) As Boolean
        Dim Ic As Integer
        Try
            If Ib = 0 Then Exit Function
            '___________________________________________
            Dim Lb As Double
            Dim Pz, Pz2, P1, P2 As String
            Dim Io As Integer
            '_________________
            Lb = Estr.ColBarras(Ib).L
            ' Io = 0 for local axes and 1 for global axes, matching the +6 offset used by the
            ' preview.
            If Me.o_local.Checked Then
                Io = 0
            Else
                Io = 1
            End If
            For i As Integer = 1 To 6
                If O_Carg(i).Checked Then Ic = Io * 6 + i
            Next

            ' Values are passed as raw text, without parsing, for ColCargasBarra.Add to interpret.
            Pz = _t_carga_0.Text ' ('Pz)
            P1 = T_L1.Text
            P2 = T_L2.Text

            ' Form types map to stored codes as 0→1, 1→2, 2→3, 3→5, 4→4, 5→7 and 6→8.
            Select Case Tipo
                Case 0 '----carga puntual
                    ' For point loads, the P1 slot carries the position from t_distancia instead
                    ' of T_L1.
                    P1 = t_distancia.Text
                    Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, Ic, 1, Pz, "", P1, "", 0.0#, "")
                    Poner_Cargas_Barra = True
                Case 1 '---- carga rept
                    Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, Ic, 2, Pz, "", "", "", 0.0#, "")
                    Poner_Cargas_Barra = True
                Case 2 '---- carga parplana
                    Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, Ic, 3, Pz, "", P1, P2, 0.0#, "")
                    Poner_Cargas_Barra = True
                Case 3 '---- carga incremento temperatura
                    ' A temperature increment ignores the direction and is stored with Ic = 0.
                    Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, 0, 5, Pz, "", "", "", 0.0#, "")
                    Poner_Cargas_Barra = True
                Case 4 '---- carga trapecial
                    Pz2 = _t_carga_1.Text
                    Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, Ic, 4, Pz, Pz2, P1, P2, 0.0#, "")
                    Poner_Cargas_Barra = True
                Case 5 '---- carga superficl
                    Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, Ic, 7, Pz, "", "", "", 0.0#, "")
                    Poner_Cargas_Barra = True
                Case 6 '---- carga sup parplana
                    Estr.ColEstados(Est).ColCargasBarra.Add(Estr, Ib, Ic, 8, Pz, "", P1, P2, 0.0#, "")
                    Poner_Cargas_Barra = True
                Case Else
                    MsgBox("TIPO DE CARGA INCORRECTA " & CStr(Tipo))
                    Poner_Cargas_Barra = False
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function ' End function de Poner_Cargas_Barra

    Private Sub HS_dist_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HS_dist.Scroll
        '-------------------------------------------------------------------------------

        Select Case eventArgs.Type


            ' Only EndScroll forwards the value, so t_distancia updates when the thumb is
            ' released, not while it is dragged.
            Case System.Windows.Forms.ScrollEventType.EndScroll
                ' ----------------------------------------------------------------------

                HS_dist_Change(eventArgs.NewValue)

        End Select
    End Sub ' End Sub HS_dist_Scroll

    Private Sub ChPermitirExterior_CheckedChanged(sender As Object, e As EventArgs) Handles ChPermitirExterior.CheckedChanged
        Try
            ' Unchecking re-runs the L1 and then the L2 handler, so values already typed beyond
            ' the member are clamped at once; checking the box changes nothing.
            If Not ChPermitirExterior.Checked Then
                ' Si no se permite introducir cargas fuera de la barra
                t_l1_TextChanged(T_L1, New System.EventArgs())
                t_l2_TextChanged(T_L2, New System.EventArgs())
            End If
            '_____________________________
        Catch ex As Exception

            MostrarError(ex, "")
        End Try
    End Sub
End Class
