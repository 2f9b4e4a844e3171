' Shows a dialog that asks for a single date, using a calendar, a text label that accepts typed
' dates or the word NULL, and plus and minus buttons. The calendar and the label keep each other
' in sync. Setting CalendarControl1.DateTime rewrites LFecha, and a valid date typed in LFecha
' moves the calendar; each side compares before assigning, so the exchange stops after one round.
' Accepting stores the chosen date in Fecha, or the default Date value for NULL, and copies the
' text back to the optional source control. Focus is steadily returned to the calendar so that
' Enter and the keyboard shortcuts reach the right handlers.
Imports DevExpress.Utils
Imports EVROLIN

Public Class FrmPreguntarFecha
  ''' <summary>
  ''' Optional control that supplies the default date when none is passed, and that receives the
  ''' accepted text, which is an empty string for NULL.
  ''' </summary>
  Private _controlTextoFecha As Control
  ''' <summary>
  ''' Fonts created by the zoom toggle are kept here so the previous pair can be disposed once the
  ''' calendar no longer uses them.
  ''' </summary>
  Private _fuenteZoom As Font
  Private _fuenteZoomNormal As Font
  ''' <summary>
  ''' The result read by callers; it stays as the initial date if the dialog is cancelled.
  ''' </summary>
  Public Fecha As Date
  Public Sub New(Optional pregunta As String = "", Optional sFechaDefecto As String = "", Optional controlTextoFecha_ As Control = Nothing)

    ' Llamada necesaria al diseñador.
    InitializeComponent()

    ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    _controlTextoFecha = controlTextoFecha_
    ' The priority is the explicit default string, then the source control's text, then today.
    If String.IsNullOrWhiteSpace(sFechaDefecto) Then
      ' -- Si no me pasan, por defecto, le tomo el del control de origen
      If Not _controlTextoFecha Is Nothing AndAlso IsDate(_controlTextoFecha.Text) Then sFechaDefecto = _controlTextoFecha.Text
    End If
    If IsDate(sFechaDefecto) Then
      Fecha = CDate(sFechaDefecto)
    End If

    ' A Date cannot be Nothing, so this compares against the default Date value, which is what
    ' Fecha holds when neither source gave a date.
    If Fecha = Nothing Then
      Fecha = Today
    End If

    ' Assigning here raises DateTimeChanged, which fills LFecha and, through its TextChanged
    ' handler, the info line.
    CalendarControl1.DateTime = Fecha

    If pregunta <> "" Then
      LPregunta.Text = pregunta
    End If

    EstablecerFoco()
  End Sub


  Private Sub CalendarControl1_DateTimeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CalendarControl1.DateTimeChanged
    Try
      ' The write is skipped when LFecha already holds the same date, which stops the ping-pong
      ' with LFecha's TextChanged handler. Format "d" gives the current culture's short date.
      If (Not IsDate(LFecha.Text)) OrElse (CDate(LFecha.Text) <> CalendarControl1.DateTime) Then LFecha.Text = Format(CalendarControl1.DateTime, "d")
    Catch ex As Exception
      MostrarError(ex, "")
    End Try
  End Sub

  Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
    PulsarCancelar()
  End Sub

  Private Function PulsarCancelar() As Boolean
    Try
      EstablecerFoco()
      ' Only the result and closing happen here; Fecha and the source control keep their previous
      ' values.
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
      Me.Close()
      Return True
    Catch ex As Exception
      MostrarError(ex, "")
      Return False
    End Try

  End Function
  Private Function PulsarAceptar() As Boolean
    Try
      EstablecerFoco()
      ' "NULL" is the cleared marker set by BBorrar. Anything else that is not a date keeps the
      ' dialog open and only shows the message.
      ' Callers read LFecha.Text and look for "NULL" in capitals, as the label accepts any case.
      If LFecha.Text.ToUpper = "NULL" Then LFecha.Text = "NULL"
      If IsDate(LFecha.Text) Or (LFecha.Text = "NULL") Then
      Else
        LInfoFechaActual.Text = "La respuesta debe ser una fecha válida"
        Return False
      End If
      ' By this point the text is either a date or exactly "NULL", so Fecha gets the parsed date
      ' or the default Date value.
      If IsDate(LFecha.Text) Then
        Fecha = CDate(LFecha.Text)
      Else
        Fecha = Nothing
      End If
      ' Setting DialogResult on a form shown modally closes it, so no explicit Close is needed on
      ' this path.
      Me.DialogResult = Windows.Forms.DialogResult.OK
      If Not _controlTextoFecha Is Nothing Then
        If (LFecha.Text = "NULL") Then
          _controlTextoFecha.Text = ""
        Else
          _controlTextoFecha.Text = LFecha.Text
        End If
      End If
      Return True
    Catch ex As Exception
      MostrarError(ex, "")
      Return False
    End Try

  End Function

  Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
    PulsarAceptar()
  End Sub

  Private Sub LFecha_EditValueChanged(sender As Object, e As EventArgs) Handles LFecha.TextChanged
    Try
      ' Typed text is accepted live only if it is a date or NULL in any case; anything else turns
      ' the info line red without touching the calendar.
      If IsDate(LFecha.Text) OrElse (LFecha.Text.ToUpper = "NULL") Then
        LInfoFechaActual.ForeColor = Color.DarkBlue
        If IsDate(LFecha.Text) Then
          Dim dateAux = CDate(LFecha.Text)
          If (CalendarControl1.DateTime <> dateAux) Then CalendarControl1.DateTime = dateAux
          ' The info line shows the value from Datos.Fecha.DiaJuliano_s, the weekday name, and the
          ' value from Datos.Fecha.Semana.
          LInfoFechaActual.Text = "Día juliano: " & Datos.Fecha.DiaJuliano_s(dateAux) & "   " & Format(dateAux, "dddd") & "   Semana: " & Datos.Fecha.Semana(dateAux).ToString
        Else
          LInfoFechaActual.Text = ""
        End If
      Else
        LInfoFechaActual.Text = "Fecha incorrecta"
        LInfoFechaActual.ForeColor = Color.Red
      End If
    Catch : End Try
  End Sub

  Private Sub ChTradicional_CheckedChanged(sender As Object, e As EventArgs) Handles ChTradicional.CheckedChanged
    Try
      If ChTradicional.Checked Then
        ChZoom.Visible = True
        ' Only the classic view offers zoom; ChZoom's VisibleChanged handler shows or hides the
        ' related font controls with it.
        CalendarControl1.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
      End If
      CalendarControl1.Focus()
    Catch ex As Exception
    End Try
  End Sub

  Private Sub ChTactil_CheckedChanged(sender As Object, e As EventArgs) Handles ChTactil.CheckedChanged
    Try
      If ChTactil.Checked Then
        ChZoom.Visible = False
        CalendarControl1.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
        Dim aux As Date = CalendarControl1.DateTime
        ' The date is moved forward one day and then restored, so DateTimeChanged fires twice and
        ' the calendar, now in touch view, ends on the original date.
        CalendarControl1.DateTime = DateAdd(DateInterval.Day, 1, aux)
        CalendarControl1.DateTime = aux
      End If
      CalendarControl1.Focus()
    Catch ex As Exception
    End Try
  End Sub

  Private Sub FrmPreguntarFecha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      '-- Para que se pueda sumar o restar directamente
      Form.Control.Text.EventoUsarFlechaParaFecha(LFecha)
      '-- Para que restaure el estado del formulario
      Form.Posicion.Recuperar(Me, "StrFecha", True)
      CalendarControl1.Focus()
    Catch ex As Exception
    End Try
  End Sub

  Private Sub BMas_Click(sender As Object, e As EventArgs) Handles BMas.Click
    SumarDias(1)
  End Sub
  Private Function SumarDias(numeroDias As Integer) As Boolean
    Try
      Dim nuevaHora As Date
      If IsDate(LFecha.Text) Then
        ' The day is shifted from the label's text rather than from the calendar; a text holding
        ' the last day of a month plus one becomes the first day of the next. Invalid text jumps
        ' to Now instead.
        nuevaHora = DateAdd(DateInterval.Day, numeroDias, CDate(LFecha.Text))
      Else
        nuevaHora = Now
      End If
      ' Only the calendar is set; LFecha follows through DateTimeChanged.
      CalendarControl1.DateTime = nuevaHora

      EstablecerFoco()
      Return True
    Catch ex As Exception
      MostrarError(ex, "")
      Return False
    End Try

  End Function

  Private Sub BMenos_Click(sender As Object, e As EventArgs) Handles BMenos.Click
    Call SumarDias(-1)
  End Sub

  Private Sub FrmPreguntarFecha_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
    Try
      Select Case e.KeyCode
        ' F3 accepts, Escape cancels, plus and minus keys on either keyboard area move one day,
        ' and left or right arrows refocus the calendar without marking the key handled.
        Case Keys.F3
          PulsarAceptar()
          e.Handled = True
        Case Keys.Escape
          PulsarCancelar()
          e.Handled = True
        Case Keys.Oemplus, Keys.Add
          SumarDias(1)
          e.Handled = True
        Case Keys.OemMinus, Keys.Subtract
          SumarDias(-1)
          e.Handled = True
        Case Keys.Left, Keys.Right
          EstablecerFoco()
      End Select
    Catch ex As Exception
    End Try

  End Sub

  Private Sub FrmPreguntarFecha_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    Try
      '-- Para que guarde el estado del formulario
      Form.Posicion.Guardar(Me, "StrFecha", True, {ChTactil, ChZoom},
                       {"Checked", "Checked"},
                       {ChTactil.Checked, ChZoom.Checked})
    Catch ex As Exception
    End Try
  End Sub

  Private Sub CalendarControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles CalendarControl1.KeyDown
    Try
      If e.KeyCode = Keys.Enter Then
        ' Enter in the calendar goes through the Aceptar button, so it follows the same validation
        ' as a click.
        BAceptar.PerformClick()
      End If
    Catch ex As Exception
    End Try

  End Sub

  Private Sub ChZoom_CheckedChanged(sender As Object, e As EventArgs) Handles ChZoom.CheckedChanged
    Try
      Dim appearance = CalendarControl1.CalendarAppearance
      Dim f As Font, fnormal As Font
      If ChZoom.Checked Then
        ' Zoom uses 30 for the selected day and 18 for other days; without zoom, 12 and 11.
        f = New Font(appearance.DayCellSelected.Font.FontFamily, 30)
        fnormal = New Font(appearance.DayCellSelected.Font.FontFamily, 18)
      Else
        f = New Font(appearance.DayCellSelected.Font.FontFamily, 12)
        fnormal = New Font(appearance.DayCellSelected.Font.FontFamily, 11)
      End If
      appearance.DayCell.Font = fnormal
      appearance.DayCellSelected.Font = f
      appearance.DayCellToday.Font = fnormal
      ' The old fonts are disposed only after the appearance points to the new ones. On the first
      ' change the fields are empty, so the designer's fonts are left alone.
      If _fuenteZoom IsNot Nothing Then _fuenteZoom.Dispose()
      If _fuenteZoomNormal IsNot Nothing Then _fuenteZoomNormal.Dispose()
      _fuenteZoom = f
      _fuenteZoomNormal = fnormal
      appearance = Nothing
    Catch ex As Exception
    End Try
  End Sub

  Private Sub ChZoom_Click(sender As Object, e As EventArgs) Handles ChZoom.Click
    ChZoom.Checked = Not ChZoom.Checked
  End Sub

  Private Sub ChZoom_VisibleChanged(sender As Object, e As EventArgs) Handles ChZoom.VisibleChanged
    Try
      ChZoomMenos.Visible = ChZoom.Visible
      LFuentes.Visible = ChZoom.Visible
    Catch ex As Exception
    End Try
  End Sub

  Private Sub BConfiguracion_Click(sender As Object, e As EventArgs) Handles BConfiguracion.Click
    Try
      FlyoutPanelControl1.FlyoutPanel.ShowBeakForm()
    Catch ex As Exception
    End Try

  End Sub

  Private Sub FrmPreguntarFecha_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    Try
      Dim leftAnterior = BAceptar.Left
      ' The Aceptar and Cancelar pair is centred as a block, keeping the gap between them.
      ' Example: width 400, buttons spanning from 50 to 250, block width 200, x = 100, so both
      ' move right by 50.
      Dim rightActual = BCancelar.Left + (BCancelar.Width)
      Dim anchoBotones = rightActual - leftAnterior
      '-- El total
      Dim c = Me.Width
      '-- El center
      Dim x As Integer = (c - anchoBotones) / 2

      Dim add = x - leftAnterior

      With BAceptar
        .Left += add
      End With
      With BCancelar
        .Left += add
      End With
    Catch ex As Exception
    End Try
  End Sub

  Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
    Try
      FlyoutPanelControl1.FlyoutPanel.HideBeakForm()
      CalendarControl1.Visible = True
    Catch ex As Exception
    End Try
  End Sub

  Private Sub CalendarControl1_DoubleClick(sender As Object, e As EventArgs) Handles CalendarControl1.DoubleClick
  End Sub

  Private Sub FlyoutPanelControl1_VisibleChanged(sender As Object, e As EventArgs) Handles FlyoutPanelControl1.VisibleChanged
    ' The calendar is hidden while the settings flyout is shown, and shown again when the flyout
    ' closes.
    CalendarControl1.Visible = Not FlyoutPanelControl1.Visible
  End Sub


  Private Sub FrmPreguntarFecha_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
    Call EstablecerFoco()
  End Sub
  Private Sub PanelBotones_Click(sender As Object, e As EventArgs) Handles PanelBotones.Click
    Call EstablecerFoco()
  End Sub
  ''' <summary>
  ''' Returns True when the calendar already has focus or takes it. Returns False when it cannot be
  ''' focused or an error occurs.
  ''' </summary>
  Public Function EstablecerFoco() As Boolean
    Try
      If CalendarControl1.Focused Then Return True
      If CalendarControl1.CanFocus Then
        Return CalendarControl1.Focus
      End If
      Return False
    Catch ex As Exception
      Return False
    End Try
  End Function

  Private Sub BCancelar_KeyDown(sender As Object, e As KeyEventArgs) Handles BCancelar.KeyDown
    Try
      ' Right from Cancelar and Left from Aceptar send focus back to the calendar instead of
      ' leaving the button row.
      If e.KeyCode = Keys.Right Then EstablecerFoco()
    Catch ex As Exception
    End Try
  End Sub

  Private Sub BAceptar_KeyDown(sender As Object, e As KeyEventArgs) Handles BAceptar.KeyDown
    Try
      If e.KeyCode = Keys.Left Then EstablecerFoco()
    Catch ex As Exception
    End Try
  End Sub

  Private Sub BBorrar_Click(sender As Object, e As EventArgs) Handles BBorrar.Click
    Try
      ' Setting "NULL" and accepting stores the default Date value in Fecha and empties the source
      ' control.
      LFecha.Text = "NULL"
      BAceptar.PerformClick()
    Catch ex As Exception
      MostrarError(ex, "")
    End Try

  End Sub

  Private Sub CalendarControl1_MouseClick(sender As Object, e As MouseEventArgs) Handles CalendarControl1.MouseClick
  End Sub
End Class
