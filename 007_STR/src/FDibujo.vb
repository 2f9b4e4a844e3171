' Dialog that edits the structure's drawing options: node, bar, support, footing, axis, load and
' hinge display flags, line widths, load scales, colours, and default diagram scales kept in
' My.Settings. On Load the form copies these values from Estr.Sesion, Estr's OpcDib_ options and
' My.Settings into its controls, then wires a shared colour picker to every label whose name
' starts with LColor. Accepting (the BCerrar button or F3) writes the controls back into the same
' objects and closes with DialogResult.OK. BCancelar closes without writing anything back, so
' edits made in the form are discarded.
Imports SW.Util
Imports SW.Form.__Eventos
Imports TallaVik

Partial Public Class FDibujo
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load, Activated and PulsarAceptar read it
    ''' without a null check. Accepting writes straight into its Sesion and OpcDib_ members.
    ''' </summary>
    Public Estr As ClEstructura

#Region "Aceptar"
    Private Sub BCerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCerrar.Click
        PulsarAceptar()
    End Sub

    ''' <summary>
    ''' Copies each control back to its target in the same order Load reads them. If a
    ''' text-to-number conversion throws, the outer Catch shows the error and the remaining
    ''' assignments are skipped, but those already made stay applied and the form stays open.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean

        Try
            Estr.Sesion.DibujarNudos = CoNudos.Checked
            Estr.Sesion.DibujarNumeracionNudos = CoNudosNumeracion.Checked
            Estr.Sesion.DibujarApoyos = CoApoyos.Checked
            Estr.Sesion.DibujarZapatas = CoZapatas.Checked
            Estr.Sesion.DibujarZapatasPorTipos = ChZapatasPorTipos.Checked
            Estr.Sesion.DibujarEjesGlobales = CoEjesGlobales.Checked
            ' Text boxes are converted with the A_Double and A_Integer extensions from SW.Util.
            ' Colours need no parsing because each LColor label's BackColor holds the chosen
            ' colour.
            Estr.Sesion.RadioAccion_mm = TRadioAccion.Text.A_Double(False)
            Estr.Sesion.DibujarBarras = CoBarras.Checked
            Estr.Sesion.DibujarNumeracionBarras = CoBarrasNumeracion.Checked
            Estr.Sesion.DibujarEjesLocales = CoEjesLocales.Checked
            Estr.Sesion.DibujarSecciones = ChSeccion.Checked
            Estr.Sesion.DibujarSeccionesForma = ChSeccionDibujo.Checked
            Estr.Sesion.DibujarMateriales = CoMaterial.Checked
            Estr.Sesion.GrosorBarras = TGrosorBarras.Text.A_Integer(False)
            Estr.Sesion.GrosorBarrasSel = TGrosorBarrasSel.Text.A_Integer(False)
            Estr.Sesion.DibujarAnchoTributario = CoAnchoT.Checked
            Estr.Sesion.DibujarSimboloDiagrama = CoSimbolo.Checked

            Estr.Sesion.DibujarCargas = CoCargas.Checked
            Estr.Sesion.DibujarCargasEscalaP1 = TEscCargaP1.Text.A_Double(False)
            Estr.Sesion.DibujarCargasEscalaP2 = TEscCargaP2.Text.A_Double(False)
            Estr.Sesion.DibujarCargasEscalaR1 = TEscCargaR1.Text.A_Double(False)
            Estr.Sesion.DibujarCargasEscalaR2 = TEscCargaR2.Text.A_Double(False)
            Estr.Sesion.DibujarCargasEscalaS1 = TEscCargaS1.Text.A_Double(False)
            Estr.Sesion.DibujarCargasEscalaS2 = TEscCargaS2.Text.A_Double(False)

            Estr.Sesion.ColorFondo = LColorFondo.BackColor
            Estr.Sesion.ColorNudos = LColorNudos.BackColor
            Estr.Sesion.ColorBarras = LColorBarras.BackColor
            Estr.Sesion.ColorApoyos = LColorApoyos.BackColor
            Estr.Sesion.ColorMalla = LColorMalla.BackColor
            Estr.Sesion.ColorEjes = LColorEjes.BackColor
            Estr.Sesion.ColorSeleccion = LColorSeleccion.BackColor
            Estr.Sesion.ColorEjesGloblales = LColorEjesGlobales.BackColor
            Estr.Sesion.ColorEjesLocales = LColorEjesLocales.BackColor
            Estr.Sesion.ColorNumeracionNudos = LColorNumeracionNudos.BackColor
            Estr.Sesion.ColorNumeracionBarras = LColorNumeracionBarras.BackColor
            Estr.Sesion.ColorSimboloDiagrama = LColorSimboloDiagrama.BackColor
            Estr.Sesion.ColorCargasPuntuales = LColorCargasPuntuales.BackColor
            Estr.Sesion.ColorCargasRepartidas = LColorCargasRepartidas.BackColor

            Estr.Sesion.DibujarNombreBarras = CoBarrasNombre.Checked
            Estr.Sesion.DibujarRotulas = CoRotulas.Checked
            Estr.Sesion.DibujarRotulasExcentricidad = CoExcRotulas.Checked

            Estr.Sesion.DibujarAnchoTributario = CoAnchoT.Checked


            ' These three options belong to Estr itself rather than its session, matching where
            ' Load reads them.
            Estr.OpcDib_CargasSoloSeleccion = CoCargasSoloSel.Checked
            Estr.OpcDib_OcultarBarrasFicticeas = CoOcultarBarrasF.Checked
            Estr.OpcDib_EjesReferencia = CoEjesRef.Checked

            ' Escalas por defecto
            Try
                My.Settings._EscalaDefectoDeformada = TEscalaDeformada.Text.A_Double(False)
                My.Settings._EscalaDefectoAxil = TEscalaAxil.Text.A_Double(False)
                My.Settings._EscalaDefectoCortante = TEscalaCortante.Text.A_Double(False)
                My.Settings._EscalaDefectoFlector = TEscalaFlector.Text.A_Double(False)
                My.Settings._EscalaDefectoTorsor = TEscalaTorsor.Text.A_Double(False)
                My.Settings._EscalaDefectoTension = TEscalaTension.Text.A_Double(False)

                ' Only the fixed-size radio is stored. If it is not checked, the coefficient mode
                ' is implied, which is how Load restores the pair.
                My.Settings._RotulasTamañoFijo = RaRotulasFijo.Checked
                My.Settings._RotulasRadio = TRadioRotulas.Text.A_Double(False)
                My.Settings._RotulasCoeficiente = TCoeficienteRotulas.Text.A_Double(False)

            Catch ex As Exception
            End Try

            ' Setting DialogResult before Close lets the caller tell an accept apart from a
            ' cancel.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region


#Region "Vistas"

    ''' <summary>
    ''' The plane is chosen in another screen. The button caption is refreshed only by the
    ''' Activated/Shown handler below, not here.
    ''' </summary>
    Private Sub BPlanoTrabajo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BPlanoTrabajo.Click
        Estr.MostrarPantallaPlanoTrabajo()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the label picks up a plane changed through
    ''' MostrarPantallaPlanoTrabajo, and when first shown (Mono without a window manager never
    ''' activates it). A value other than 0, 1 or 2 leaves the previous text.
    ''' </summary>
    Private Sub FDibujo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated, Me.Shown
        Select Case Estr.PlanoTrabajo
            Case 0 : BPlanoTrabajo.Text = "XZ"
            Case 1 : BPlanoTrabajo.Text = "YZ"
            Case 2 : BPlanoTrabajo.Text = "XY"
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Starts the recursive colour-label wiring last, after every control has its value, so a
    ''' failure while loading values skips the wiring too. Setting Checked raises the CheckedChanged
    ''' handlers below only when the value actually differs from the designer default, so initial
    ''' visibility of the dependent controls comes from that comparison.
    ''' </summary>
    Private Sub FDibujo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Try
            CoNudos.Checked = Estr.Sesion.DibujarNudos
            CoNudosNumeracion.Checked = Estr.Sesion.DibujarNumeracionNudos
            CoApoyos.Checked = Estr.Sesion.DibujarApoyos
            CoZapatas.Checked = Estr.Sesion.DibujarZapatas
            ChZapatasPorTipos.Checked = Estr.Sesion.DibujarZapatasPorTipos
            CoEjesGlobales.Checked = Estr.Sesion.DibujarEjesGlobales
            ' Format with no pattern gives the number's general string form, which PulsarAceptar
            ' parses back.
            TRadioAccion.Text = Format(Estr.Sesion.RadioAccion_mm)
            CoBarras.Checked = Estr.Sesion.DibujarBarras
            CoBarrasNumeracion.Checked = Estr.Sesion.DibujarNumeracionBarras
            CoEjesLocales.Checked = Estr.Sesion.DibujarEjesLocales
            ChSeccion.Checked = Estr.Sesion.DibujarSecciones
            ChSeccionDibujo.Checked = Estr.Sesion.DibujarSeccionesForma

            CoMaterial.Checked = Estr.Sesion.DibujarMateriales
            TGrosorBarras.Text = Format(Estr.Sesion.GrosorBarras)
            TGrosorBarrasSel.Text = Format(Estr.Sesion.GrosorBarrasSel)
            CoAnchoT.Checked = Estr.Sesion.DibujarAnchoTributario
            CoSimbolo.Checked = Estr.Sesion.DibujarSimboloDiagrama

            CoCargas.Checked = Estr.Sesion.DibujarCargas
            TEscCargaP1.Text = Format(Estr.Sesion.DibujarCargasEscalaP1)
            TEscCargaP2.Text = Format(Estr.Sesion.DibujarCargasEscalaP2)
            TEscCargaR1.Text = Format(Estr.Sesion.DibujarCargasEscalaR1)
            TEscCargaR2.Text = Format(Estr.Sesion.DibujarCargasEscalaR2)

            TEscCargaS1.Text = Format(Estr.Sesion.DibujarCargasEscalaS1)
            TEscCargaS2.Text = Format(Estr.Sesion.DibujarCargasEscalaS2)

            LColorFondo.BackColor = Estr.Sesion.ColorFondo
            LColorNudos.BackColor = Estr.Sesion.ColorNudos
            LColorBarras.BackColor = Estr.Sesion.ColorBarras
            LColorApoyos.BackColor = Estr.Sesion.ColorApoyos
            LColorSeleccion.BackColor = Estr.Sesion.ColorSeleccion
            LColorMalla.BackColor = Estr.Sesion.ColorMalla
            LColorEjes.BackColor = Estr.Sesion.ColorEjes
            LColorEjesGlobales.BackColor = Estr.Sesion.ColorEjesGloblales
            LColorEjesLocales.BackColor = Estr.Sesion.ColorEjesLocales
            LColorNumeracionNudos.BackColor = Estr.Sesion.ColorNumeracionNudos
            LColorNumeracionBarras.BackColor = Estr.Sesion.ColorNumeracionBarras
            LColorSimboloDiagrama.BackColor = Estr.Sesion.ColorSimboloDiagrama
            LColorCargasPuntuales.BackColor = Estr.Sesion.ColorCargasPuntuales
            LColorCargasRepartidas.BackColor = Estr.Sesion.ColorCargasRepartidas

            CoBarrasNombre.Checked = Estr.Sesion.DibujarNombreBarras
            CoRotulas.Checked = Estr.Sesion.DibujarRotulas
            CoExcRotulas.Checked = Estr.Sesion.DibujarRotulasExcentricidad


            ' Selecting one radio makes its CheckedChanged handler show the matching input (radius
            ' box and label, or coefficient box).
            If My.Settings._RotulasTamañoFijo Then RaRotulasFijo.Checked = True Else RaRotulasCoeficiente.Checked = True
            ' Setting values are read inside their own Try so a failure here still lets the
            ' OpcDib_ options and colour wiring below run.
            Try
                TRadioRotulas.Text = My.Settings._RotulasRadio.ToString
                TCoeficienteRotulas.Text = My.Settings._RotulasCoeficiente.ToString

                TEscalaDeformada.Text = My.Settings._EscalaDefectoDeformada.ToString
                TEscalaAxil.Text = My.Settings._EscalaDefectoAxil.ToString
                TEscalaCortante.Text = My.Settings._EscalaDefectoCortante.ToString
                TEscalaFlector.Text = My.Settings._EscalaDefectoFlector.ToString
                TEscalaTorsor.Text = My.Settings._EscalaDefectoTorsor.ToString
                TEscalaTension.Text = My.Settings._EscalaDefectoTension.ToString
            Catch ex As Exception
            End Try

            CoCargasSoloSel.Checked = Estr.OpcDib_CargasSoloSeleccion
            CoOcultarBarrasF.Checked = Estr.OpcDib_OcultarBarrasFicticeas
            CoEjesRef.Checked = Estr.OpcDib_EjesReferencia

            ColocarEventoColor(Me)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first. A control whose name is longer than six characters and
    ''' begins with LColor gets the click handler, and its own children are not searched. Every
    ''' other control is searched recursively. Returns True, or False after showing the error.
    ''' Calling it twice would attach the handler twice and open the picker twice per click.
    ''' </summary>
    Private Function ColocarEventoColor(ByVal Padre As Windows.Forms.Control) As Boolean
        Try
            If Padre.Controls.Count > 0 Then
                For Each Bot As Windows.Forms.Control In Padre.Controls
                    Dim _Asignado As Boolean = False
                    ' The length check guards Substring, which throws on names shorter than six
                    ' characters. A control named exactly LColor is therefore not wired.
                    If Bot.Name.Length > 6 Then
                        If Bot.Name.Substring(0, 6) = "LColor" Then
                            AddHandler Bot.Click, AddressOf LColor_Click
                            _Asignado = True
                        End If
                    End If
                    If Not _Asignado Then
                        ColocarEventoColor(Bot)
                    End If
                Next
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shared by all LColor labels through ColocarEventoColor. The sender is cast to Label, so a
    ''' non-Label control with such a name raises an exception that the Catch reports. Cancelling
    ''' the colour dialog leaves the current colour unchanged.
    ''' </summary>
    Private Sub LColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            Dim Colorea As New System.Windows.Forms.ColorDialog
            If Colorea.ShowDialog = Windows.Forms.DialogResult.OK Then
                CType(eventSender, Label).BackColor = Colorea.Color
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Wired only to TEscCargaP1. The other load-scale boxes get no key handling in this form.
    ''' </summary>
    Private Sub t_forces_sc_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TEscCargaP1.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' The loads-only-on-selection option and the load group are shown only while load drawing is
    ''' checked. Their values are still saved on accept when hidden.
    ''' </summary>
    Private Sub CoCargas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoCargas.CheckedChanged
        CoCargasSoloSel.Visible = CoCargas.Checked
        GrCargas.Visible = CoCargas.Checked
    End Sub

    Private Sub CoRotulas_CheckedChanged(sender As Object, e As EventArgs) Handles CoRotulas.CheckedChanged
        CoExcRotulas.Visible = CoRotulas.Checked
    End Sub

    ''' <summary>
    ''' F3 accepts exactly like BCerrar. The form receives keys typed into its child controls only
    ''' if KeyPreview is enabled. Any error is ignored.
    ''' </summary>
    Private Sub FDibujo_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3

                    PulsarAceptar()

                Case Else
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RaRotulasCoeficiente_CheckedChanged(sender As Object, e As EventArgs) Handles RaRotulasCoeficiente.CheckedChanged
        TCoeficienteRotulas.Visible = RaRotulasCoeficiente.Checked
    End Sub
    Private Sub RaRotulasFijo_CheckedChanged(sender As Object, e As EventArgs) Handles RaRotulasFijo.CheckedChanged
        TRadioRotulas.Visible = RaRotulasFijo.Checked
        LRadioRotulas.Visible = RaRotulasFijo.Checked
    End Sub

    ''' <summary>
    ''' Also handles VisibleChanged because Visible is false whenever the checkbox or one of its
    ''' parents is hidden. Example: footings checked but the checkbox hidden → the by-type option is
    ''' hidden as well.
    ''' </summary>
    Private Sub CoZapatas_CheckedChanged(sender As Object, e As EventArgs) Handles CoZapatas.CheckedChanged, CoZapatas.VisibleChanged
        Try
            If CoZapatas.Visible And CoZapatas.Checked Then
                ChZapatasPorTipos.Visible = True
            Else
                ChZapatasPorTipos.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
