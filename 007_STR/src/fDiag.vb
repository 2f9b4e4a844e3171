' Shows the diagram of the current law along one bar of Estr for the current hypothesis. On load
' and on each activation it samples the law at 101 evenly spaced positions: it writes each
' position into t_x, whose TextChanged handler queries DimeValoresPuntoLeyActual and fills _l_d_0
' and _l_d_1, and the loop reads those labels back into _V1. CalculaEscala maps the bar length and
' the peak absolute value onto panel p1, and p1_Paint draws the bar, the axes, both curves and a
' blue marker at the position held in t_x. Moving the mouse over p1 turns the pixel back into a
' bar position, updates t_x and repaints. Barra and Estr must be set before the form loads.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports StrLib
Imports TallaVik
Imports MITEVEX

Imports SL.PSC

Public Class FDiag
    Public Barra As Integer
    Public Estr As ClEstructura

    ''' <summary>
    ''' Hypothesis type read on load; any nonzero value keeps the second value label visible, and
    ''' zero hides it.
    ''' </summary>
    Private _Tipo As Integer
    Private _Est As Integer
    ''' <summary>
    ''' Bar length; when it is zero, load stops early and painting exits, so the form stays blank.
    ''' </summary>
    Private _Lg As Single
    Private _TextoLey As String
    ''' <summary>
    ''' _VMax tracks the largest value of row 0 and _VMin the smallest of row 1, both starting at 0.
    ''' </summary>
    Private _VMax As Double
    Private _VMin As Double
    '''<summary>
    ''' Coordenadas de la curva para cada una de las 100 particiones de la barra
    ''' </summary>
    Private _V1(,) As Single
    Const n_puntos As Integer = 100
    ''' <summary>
    ''' Fraction of the panel width left before the bar starts; because EscX spans 80% of the width,
    ''' the bar runs from 10% to 90%.
    ''' </summary>
    Const Borde As Single = 0.1
    Dim Ancho As Single
    Dim Alto As Single
    ''' <summary>
    ''' Pixel origin of the drawing (bar start, on the vertical centre) and pixels per unit of
    ''' length and of value, all set by CalculaEscala.
    ''' </summary>
    Dim X_O As Single
    Dim Y_O As Single
    Dim EscX As Single
    Dim EscY As Single
    '''<summary>
    ''' Momento máximo en valor absoluto.
    ''' </summary>
    Private _Mmax As Double
    ''' <summary>
    ''' False until the first activation has sampled the law; it gates CalculaEscala and limits the
    ''' redistribution notice to the first activation.
    ''' </summary>
    Private _Cargado As Boolean


    Private Sub b_cerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles b_cerrar.Click
        Me.Close()
    End Sub
    Private Sub FDiag_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Try
            If Estr.HipotesisActualNumero = cNumHipótesis.Ninguna Then
                Close()
                Exit Sub
            End If
            '   comprueba si las leyes se han redistribuido:
            If Estr.MomentosRedistribuidos And Not _Cargado Then
                MsgBox("Se mostrará la ley sin redistrubución de esfuerzos.")
            End If

            ' Resampled on every activation, reading Estr's current state each time.
            ReDim _V1(1, n_puntos)
            _VMax = 0
            _VMin = 0
            Dim K As Integer
            ' Each write to t_x raises t_x_TextChanged, which refreshes the two labels before the
            ' next line reads them back. After the loop t_x holds _Lg, so the marker sits at the
            ' bar end.
            For K = 0 To n_puntos
                t_x.Text = Format((K) * _Lg / n_puntos, "")
                _V1(0, K) = CSng(_l_d_0.Text.A_Double)
                _V1(1, K) = CSng(_l_d_1.Text.A_Double)
                If _V1(0, K) > _VMax Then _VMax = _V1(0, K)
                If _V1(1, K) < _VMin Then _VMin = _V1(1, K)
            Next
            ' Example: row 0 peaks at 12 and row 1 bottoms at -20, giving _Mmax = 20.
            _Mmax = Math.Max(Math.Abs(_VMax), Math.Abs(_VMin))
            If _Mmax = 0 Then _Mmax = 1 ' para que no se rompa al dividir (mayo 2018)
            Dim T As String
            T = ""
            ' The deformed shape is labelled by its direction and the other laws by their symbol;
            ' an unmatched value leaves the label empty, so no axis text is drawn.
            If Estr.LeyActual = cLeyActual.Deformada Then
                Select Case Estr.LeyDeformadaDireccion
                    Case cLeyDeformadaDireccion.dirX
                        T = "x"
                    Case cLeyDeformadaDireccion.dirY
                        T = "y"
                    Case cLeyDeformadaDireccion.dirZ
                        T = "z"
                End Select
            Else
                Select Case Estr.LeyActual
                    Case cLeyActual.Nxx
                        T = "Nx"
                    Case cLeyActual.Qy
                        T = "Qy"
                    Case cLeyActual.Qz
                        T = "Qz"
                    Case cLeyActual.Tx
                        T = "Tx"
                    Case cLeyActual.My
                        T = "My"
                    Case cLeyActual.Mz
                        T = "Mz"
                    Case cLeyActual.T
                        T = "T"
                End Select
            End If
            _TextoLey = T
            ' Set before scaling, because CalculaEscala does nothing while _Cargado is False.
            _Cargado = True
            CalculaEscala()

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub FDiag_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Try
            Me.Text = "Diagrama barra " & Barra
            _Est = Estr.HipotesisActualNumero
            _Lg = Estr.ColBarras(Barra).L
            ' A zero length returns here, so activation is never triggered from load and _Cargado
            ' stays False.
            If _Lg = 0 Then
                Exit Sub
            End If
            _Tipo = Estr.HipotesisActualTipo
            Select Case _Tipo
                Case Is <> 0 'no lineal
                Case Else
                    _l_d_1.Visible = False
            End Select
            ' Called directly so that the samples and the scale exist before the first paint.
            FDiag_Activated(Me, New System.EventArgs())
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub
    Private Sub p1_MouseMove(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles p1.MouseMove
        Try
            If EscX = 0 Then Exit Sub
            ' Inverse of the drawing map. Example: a panel 500 wide with _Lg = 5 gives X_O = 50
            ' and EscX = 80, so e.X = 210 gives X = 2.
            Dim X = (e.X - X_O) / EscX

            ' Positions outside the bar are clamped to its ends.
            Select Case X
                Case Is <= 0
                    t_x.Text = "0"
                Case Is >= _Lg
                    t_x.Text = Format(_Lg)
                Case Else
                    t_x.Text = Format(X, Estr.Sesion.FmtDistancia)
            End Select
            ' Setting t_x has already refreshed the labels through TextChanged; the repaint moves
            ' the marker.
            p1.Invalidate()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub t_x_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_x.TextChanged
        Try
            Dim Fmt As String = ""
            Dim MsgL As String = ""
            Dim MsgR As String = ""
            Dim L_l_png As Double
            Dim L_r_png As Double
            ' When the query fails, both labels show "--" and the states text keeps its previous
            ' value.
            If DimeValoresPuntoLeyActual(Estr, Barra, t_x.Text.A_Double, L_l_png, L_r_png, Fmt, MsgL, MsgR) Then
                _l_d_0.Text = Format(L_l_png, Fmt)
                _l_d_1.Text = Format(L_r_png, Fmt)
                If MsgL <> "" Or MsgR <> "" Then
                    LEstados.Text = "Estados: " & MsgL & " - " & MsgR
                Else
                    LEstados.Text = ""
                End If
            Else
                _l_d_0.Text = "--"
                _l_d_1.Text = "--"
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub t_x_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles t_x.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)
    End Sub

    Private Sub p1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles p1.Paint
        Try
            If _Lg = 0 Then Exit Sub
            ' Screen y grows downward, so positive values are drawn below the bar.
            Dim fuente As New Font("Courier New", 8, FontStyle.Regular)
            Dim brocha As New SolidBrush(Color.Black)
            Dim lapiz As New Pen(Estr.Sesion.ColorNudos, 0)
            '   dibuja barra
            lapiz.Width = 3
            e.Graphics.DrawLine(lapiz, X_O, Y_O, X_O + _Lg * EscX, Y_O)
            lapiz.Width = 1
            lapiz.Color = Color.DarkGreen
            Dibujo.Flecha(e.Graphics, lapiz, X_O, Y_O, X_O + 0.25 * _Lg * EscX, Y_O, 10)
            e.Graphics.DrawString("x", fuente, brocha, X_O + 0.25 * _Lg * EscX, Y_O)

            ' The value axis is 0.8·_Mmax·EscY long, which works out to 0.32 of the panel height.
            Dibujo.Flecha(e.Graphics, lapiz, X_O, Y_O, X_O, Y_O + 0.8 * _Mmax * EscY, 10)
            If _TextoLey <> "" Then e.Graphics.DrawString(_TextoLey, fuente, brocha, X_O, Y_O + 0.8 * _Mmax * EscY)
            lapiz.Color = Color.Red
            ' The previous point starts at the bar origin, so the first segment joins (0,0) to
            ' sample 0, and the line after the loop closes the curve back onto the bar end.
            Dim X1 As Single = 0
            Dim Y1 As Single = 0
            Dim X0 As Single = 0
            Dim Y0 As Single = 0
            Dim K As Integer
            For K = 0 To n_puntos
                X0 = K * _Lg / n_puntos
                Y0 = _V1(0, K)
                e.Graphics.DrawLine(lapiz, X_O + X1 * EscX, Y_O + Y1 * EscY, X_O + X0 * EscX, Y_O + Y0 * EscY)
                X1 = X0
                Y1 = Y0
            Next
            e.Graphics.DrawLine(lapiz, X_O + X1 * EscX, Y_O + Y1 * EscY, X_O + _Lg * EscX, Y_O)
            X1 = 0
            Y1 = 0
            For K = 0 To n_puntos
                X0 = K * _Lg / n_puntos
                Y0 = _V1(1, K)
                e.Graphics.DrawLine(lapiz, X_O + X1 * EscX, Y_O + Y1 * EscY, X_O + X0 * EscX, Y_O + Y0 * EscY)
                X1 = X0
                Y1 = Y0
            Next
            e.Graphics.DrawLine(lapiz, X_O + X1 * EscX, Y_O + Y1 * EscY, X_O + _Lg * EscX, Y_O)

            ' The marker uses the position in t_x and draws vertical lines to both displayed
            ' values.
            Dim x As Single = CSng(t_x.Text.A_Double)
            Dim R As Double = 5

            e.Graphics.DrawEllipse(Pens.Blue, CSng(X_O + x * EscX - R), CSng(Y_O - R), CSng(2 * R), CSng(2 * R))
            Dim M0 = CSng(_l_d_0.Text.A_Double)
            Dim M1 = CSng(_l_d_1.Text.A_Double)
            e.Graphics.DrawLine(Pens.Blue, X_O + x * EscX, Y_O, X_O + x * EscX, Y_O + M0 * EscY)
            e.Graphics.DrawLine(Pens.Blue, X_O + x * EscX, Y_O, X_O + x * EscX, Y_O + M1 * EscY)
            fuente.Dispose()
            brocha.Dispose()
            lapiz.Dispose()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub FDiag_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        CalculaEscala()
    End Sub
    ''' <summary>
    ''' Bar length maps to 80% of the width, and the peak absolute value maps to 0.4 of the height
    ''' from the centre line. Example: a 500×300 panel with _Lg = 5 and _Mmax = 20 gives X_O = 50,
    ''' Y_O = 150, EscX = 80 and EscY = 6. Errors are swallowed.
    ''' </summary>
    Private Function CalculaEscala() As Boolean
        Try
            If Not _Cargado Then Exit Function
            Ancho = p1.Width
            Alto = p1.Height
            If Ancho <= 0 Then Exit Function
            X_O = Ancho * Borde
            Y_O = Alto / 2
            EscX = 0.8F * Ancho / _Lg
            EscY = 0.4 * Alto / _Mmax
        Catch ex As Exception

        End Try
    End Function
End Class
