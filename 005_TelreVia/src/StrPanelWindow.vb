' Builds a titled window from a title label above a front panel and exposes their colours, font
' and text as properties of the control. Grosor and TituloAltura have no fields of their own: they
' are read back from PanelFrontal.Left and PanelFrontal.Top. Setting either one recomputes both
' children's positions and sizes from the control's current size. The Paint handler repeats the
' panel's background as a filled rectangle behind its bounds.
Imports System.ComponentModel

Public Class StrPanelWindow

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    <Category("Apariencia"),
         Description("Texto del Titulo"), RefreshProperties(RefreshProperties.Repaint)> Public Property TituloTexto As String
        Get
            Return LabelTitulo.Text
        End Get
        Set(value As String)
            LabelTitulo.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Overrides the control's ForeColor so that it reads and writes only the title label's text
    ''' colour.
    ''' </summary>
    <Category("Apariencia"),
     Description("Color de texto del titulo"), RefreshProperties(RefreshProperties.Repaint)> Public Overrides Property ForeColor As Color
        Get
            Return LabelTitulo.ForeColor
        End Get
        Set(value As Color)
            LabelTitulo.ForeColor = value
        End Set
    End Property

    <Category("Apariencia"),
     Description("Color de fondo")> Public Property ColorPanel As Color
        Get
            Return PanelFrontal.BackColor
        End Get
        Set(value As Color)
            PanelFrontal.BackColor = value
        End Set
    End Property

    <Category("Apariencia"),
 Description("Color de fondo del título"), RefreshProperties(RefreshProperties.Repaint)> Public Property TituloColorFondo As Color
        Get
            Return LabelTitulo.BackColor
        End Get
        Set(value As Color)
            LabelTitulo.BackColor = value
        End Set
    End Property

    Public Property TextAlign As ContentAlignment
        Get
            Return LabelTitulo.TextAlign
        End Get
        Set(value As ContentAlignment)
            LabelTitulo.TextAlign = value
        End Set
    End Property

    <Category("Apariencia"),
         Description("Fuente del titulo"), RefreshProperties(RefreshProperties.Repaint)> Public Property TituloFuente As System.Drawing.Font
        Get
            Return LabelTitulo.Font
        End Get
        Set(value As System.Drawing.Font)
            LabelTitulo.Font = value
        End Set
    End Property

    ''' <summary>
    ''' Border width, stored as the front panel's left offset. Setting it lays out both children
    ''' inside a frame of that width. With Width 300, Height 200, TituloAltura 30 and Grosor 4, the
    ''' label is placed at (4, 4) sized 292 x 26 and the panel at (4, 30) sized 292 x 166.
    ''' </summary>
    <Category("Apariencia"), RefreshProperties(RefreshProperties.Repaint)> Public Property Grosor() As Integer
        Get
            Return PanelFrontal.Left
        End Get
        Set(ByVal Value As Integer)
            PanelFrontal.Left = Value
            LabelTitulo.Left = Value
            PanelFrontal.Width = Width - Value * 2
            LabelTitulo.Width = PanelFrontal.Width
            PanelFrontal.Height = Height - PanelFrontal.Top - Value
            LabelTitulo.Top = Value
            ' Uses the panel's current Top, so the label ends where the panel begins.
            LabelTitulo.Height = TituloAltura - Value
            Invalidate()
        End Set
    End Property

    <Category("Apariencia"), RefreshProperties(RefreshProperties.Repaint)> Public Property TituloAltura() As Integer
        Get
            Return PanelFrontal.Top
        End Get
        Set(ByVal Value As Integer)
            PanelFrontal.Top = Value
            ' Saves the current width and runs the Grosor setter again, so the heights that depend
            ' on the new Top are recomputed.
            Dim Numero As Integer = Grosor
            Grosor = 0
            Grosor = Numero
        End Set
    End Property

    ''' <summary>
    ''' Fills the front panel's bounds on this control's own surface with the panel's back colour.
    ''' </summary>
    Private Sub StrPanelWindow_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            Using Pincel As New SolidBrush(PanelFrontal.BackColor)
                e.Graphics.FillRectangle(Pincel, PanelFrontal.Left, PanelFrontal.Top, PanelFrontal.Width, PanelFrontal.Height)
            End Using
        Catch ex As Exception

        End Try

    End Sub

End Class
