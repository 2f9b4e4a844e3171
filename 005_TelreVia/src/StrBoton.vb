' Draws a custom control with a one-pixel outline in the fore color, three rounded corners and a
' square top-right corner, and then places its text according to TextAlign. Changes to text or
' size invalidate the control so the paint routine redraws it.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class StrBoton

    ''' <summary>
    ''' Repaints so the drawn text shows the new value. Any exception here is swallowed.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnTextChanged(e)
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The outline coordinates come from Width and Height, so any resize needs a full repaint.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Try
            MyBase.OnResize(e)
            Me.Invalidate()

        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try

            Dim tBrush As New SolidBrush(Me.ForeColor)
            ' tSize is the diameter of each corner arc, and tHalf (15) is where the straight edges
            ' meet the arcs. On a 100x40 control the bottom edge runs from x=16 to x=84.
            Dim tSize As Integer = 30
            Dim tHalf As Integer = CInt(tSize / 2)
            Dim myPen As New Pen(Me.ForeColor)
            e.Graphics.Clear(Me.BackColor)
            ' Width-1 and Height-1 keep the one-pixel pen inside the client area.
            e.Graphics.DrawLine(myPen, Me.Width - 1, 1, Me.Width - 1, Me.Height - tHalf - 1)
            e.Graphics.DrawArc(myPen, Me.Width - tSize - 1, Me.Height - tSize - 1, tSize, tSize, 0, 90)
            e.Graphics.DrawLine(myPen, tHalf + 1, Me.Height - 1, Me.Width - tHalf - 1, Me.Height - 1)
            e.Graphics.DrawArc(myPen, 0, Me.Height - tSize - 1, tSize, tSize, 90, 90)
            e.Graphics.DrawLine(myPen, 0, tHalf - 2, 0, Me.Height - tHalf - 1)
            e.Graphics.DrawArc(myPen, 0, 0, tSize, tSize, 190, 90)
            e.Graphics.DrawLine(myPen, tHalf, 0, Me.Width - 1, 0)

            If Me.Text <> "" Then
                Dim tWidth As Single = e.Graphics.MeasureString(Me.Text, Me.Font).Width
                Dim tHeight As Single = e.Graphics.MeasureString(Me.Text, Me.Font).Height
                Dim xText As Single
                Dim yText As Single
                ' Centered text is offset by half the spare width, left text is inset 12 pixels,
                ' and right text ends 12 pixels from the edge. With Width 100 and text 40 wide:
                ' center gives 30 and right gives 48.
                Select Case Me.TextAlign
                    Case System.Drawing.ContentAlignment.BottomCenter, System.Drawing.ContentAlignment.MiddleCenter, System.Drawing.ContentAlignment.TopCenter
                        xText = (Me.Width - tWidth) / 2
                    Case System.Drawing.ContentAlignment.BottomLeft, System.Drawing.ContentAlignment.MiddleLeft, System.Drawing.ContentAlignment.TopLeft
                        xText = 12
                    Case Else
                        xText = Me.Width - 12 - tWidth
                End Select
                ' Bottom text sits 4 pixels above the bottom edge, middle text is centered, and
                ' top text starts at y=4.
                Select Case Me.TextAlign
                    Case System.Drawing.ContentAlignment.BottomLeft, System.Drawing.ContentAlignment.BottomCenter, System.Drawing.ContentAlignment.BottomRight
                        yText = (Me.Height - 4) - tHeight
                    Case System.Drawing.ContentAlignment.MiddleLeft, System.Drawing.ContentAlignment.MiddleCenter, System.Drawing.ContentAlignment.MiddleRight
                        yText = (Me.Height - tHeight) / 2
                    Case Else
                        yText = 4
                End Select
                e.Graphics.DrawString(Me.Text, Me.Font, tBrush, xText, yText)
            End If
            tBrush.Dispose()
            myPen.Dispose()

        Catch ex As Exception
            ' Drawing errors are shown in a message box rather than propagated.
            MsgBox(ex.ToString)

        End Try
    End Sub

End Class
