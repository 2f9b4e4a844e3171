''' <summary>
''' Shows the complete structure held in Estr inside picture box P2 and drives zoom, pan, drawing
''' options, 3D view and printing from a toolbar. Every full redraw goes through
''' RedibujaVistaCompleta, which has Estr render into P2, and the Paint handler then copies
''' Estr.Imagen onto the box. Panning is a two-click state machine kept in MiniVisu: the pan button
''' sets 9, the first press stores an anchor and moves to 10, mouse moves draw a shifted preview,
''' and the second press moves the view origin and redraws. Estr must be assigned before the form is
''' shown, since nearly every handler uses it.
''' </summary>
Public Class FVistaCompleta

    ''' <summary>
    ''' Makes the full drawing run only on the first activation, not each time the form regains
    ''' focus.
    ''' </summary>
    Private _FormCargado As Boolean
    Public Estr As ClEstructura
    ''' <summary>
    ''' Pan state: 0 idle, 9 waiting for the anchor click, 10 anchor stored and waiting for the
    ''' release click.
    ''' </summary>
    Dim MiniVisu As Integer
    ''' <summary>
    ''' Aux_1 and Aux_2 hold the anchor point of a pan, in picture box pixels.
    ''' </summary>
    Dim Aux_1 As Double
    Dim Aux_2 As Double

    Private Sub FVistaCompleta_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Try

            If _FormCargado = False Then
                RedibujaVistaCompleta()
                _FormCargado = True
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Public Sub RedibujaVistaCompleta()
        Try

            ' Goes through a local so whatever DibujarTodo leaves in the reference is stored back
            ' into P2.
            Dim PB As PictureBox = P2
            Estr.DibujarTodo(PB, True, Nothing)
            P2 = PB

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' With an anchor click at (100,50) and a second click at (130,40), XsOrigen grows by 30 and
    ''' YsOrigen by -10; the vertical mouse value arrives in Z.
    ''' </summary>
    Private Sub MiniVisualization(ByVal X As Single, ByVal Z As Single)
        Try
            Select Case MiniVisu
                Case 9
                    Aux_1 = X
                    Aux_2 = Z
                    MiniVisu = 10
                Case 10
                    With Estr.VA
                        .XsOrigen = .XsOrigen + (X - Aux_1)
                        .YsOrigen = .YsOrigen + (Z - Aux_2)
                    End With
                    MiniVisu = 0
                    RedibujaVistaCompleta()
            End Select
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub P2_MouseDown(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try

            ' Outside a pan (state 0) clicks are ignored.
            If MiniVisu <> 0 Then MiniVisualization(e.X, e.Y)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub P2_MouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try

            Select Case MiniVisu
                Case 10
                    ' The preview is drawn straight onto the screen surface, not into Estr.Imagen,
                    ' so the next paint or redraw replaces it.
                    Using G As Graphics = P2.CreateGraphics
                        Estr.DibujarEstructuraDesplazada(G, New PointF(Aux_1, Aux_2), New PointF(e.X, e.Y))
                    End Using
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub P2_Paint(sender As Object, e As PaintEventArgs) Handles P2.Paint
        Try

            ' Imagen stays Nothing until something has been drawn, so early paints leave the box
            ' blank.
            If Estr.Imagen IsNot Nothing Then
                e.Graphics.DrawImage(Estr.Imagen, 0, 0)
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_ZoomTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_ZoomTodo.Click
        ' Each zoom changes the view using the current client size, and the following redraw makes
        ' it visible.
        Estr.ZoomTodo(P2.ClientRectangle.Width, P2.ClientRectangle.Height, False)
        RedibujaVistaCompleta()
    End Sub

    Private Sub TSB_ZoomMas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_ZoomMas.Click
        ' Zooms by a factor of 1.3 per click, and TSB_ZoomMenos reverses it by the same factor.
        Estr.ZoomMas(1.3, P2.ClientRectangle.Width, P2.ClientRectangle.Height)
        RedibujaVistaCompleta()
    End Sub

    Private Sub TSB_ZoomMenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_ZoomMenos.Click
        Estr.ZoomMenos(1.3, P2.ClientRectangle.Width, P2.ClientRectangle.Height)
        RedibujaVistaCompleta()
    End Sub

    Private Sub TSB_Desplazar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Desplazar.Click
        ' Arms the pan, and the redraw clears any leftover preview from an earlier one.
        MiniVisu = 9
        RedibujaVistaCompleta()
    End Sub

    Private Sub TSB_OpcionesDibujo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_OpcionesDibujo.Click
        Estr.MostrarOpcionesDibujo()
    End Sub

    Private Sub TSB_Dibujar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Dibujar.Click
        RedibujaVistaCompleta()
    End Sub

    Private Sub TSB_3D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_3D.Click
        Estr.MostrarPantallaVista3D(P2)
    End Sub

    Private Sub FVistaCompleta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Imprimir.Click
        Try

            ' Pops the print menu relative to TS1, at ten button widths across and a third of the
            ' button height down.
            MITEVEX.Form.Control.__Menu.__PopUp(TS1, CMenuImprimir, TSB_Imprimir.Width * 10, CInt(TSB_Imprimir.Height / 3))

        Catch ex As Exception

            'Aquí cacho el error porque se produce al salir de la opción de imprimir.

        End Try
    End Sub

    Private Sub ImprimirDatosYResultadosNuméricosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirDatosYResultadosNuméricosToolStripMenuItem.Click
        Estr.MostrarPantallaImprimirDatos()
    End Sub

    Private Sub ImprimirGráficoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirGráficoToolStripMenuItem.Click
        Estr.MostrarImpresionGraficos()
    End Sub
End Class
