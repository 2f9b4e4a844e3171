<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPreferencias
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tabla = New System.Windows.Forms.TableLayoutPanel()
        Me.CoUdFuerza = New System.Windows.Forms.ComboBox()
        Me.CoUdLongitud = New System.Windows.Forms.ComboBox()
        Me.TFmtEsfuerzos = New System.Windows.Forms.TextBox()
        Me.TFmtDesplazamientos = New System.Windows.Forms.TextBox()
        Me.TFmtDistancia = New System.Windows.Forms.TextBox()
        Me.TNPuntos = New System.Windows.Forms.TextBox()
        Me.CoIdioma = New System.Windows.Forms.ComboBox()
        Me.LColorLey_N = New System.Windows.Forms.Label()
        Me.LColorLey_Q = New System.Windows.Forms.Label()
        Me.LColorLey_M = New System.Windows.Forms.Label()
        Me.LColorLey_T = New System.Windows.Forms.Label()
        Me.LColorLeyDeformada = New System.Windows.Forms.Label()
        Me.LColorLey_LI = New System.Windows.Forms.Label()
        Me.LColorCargasSuperficiales = New System.Windows.Forms.Label()
        Me.BFuente = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.Tabla.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tabla
        '
        Me.Tabla.ColumnCount = 2
        Me.Tabla.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 190.0!))
        Me.Tabla.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tabla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabla.Padding = New System.Windows.Forms.Padding(8)
        Me.Tabla.Name = "Tabla"
        Me.Fila("Unidad de fuerza", Me.CoUdFuerza)
        Me.Fila("Unidad de longitud", Me.CoUdLongitud)
        Me.Fila("Formato de esfuerzos", Me.TFmtEsfuerzos)
        Me.Fila("Formato de desplazamientos", Me.TFmtDesplazamientos)
        Me.Fila("Formato de distancias", Me.TFmtDistancia)
        Me.Fila("Puntos de interpolación", Me.TNPuntos)
        Me.Fila("Idioma", Me.CoIdioma)
        Me.Fila("Color ley de axiles", Me.LColorLey_N)
        Me.Fila("Color ley de cortantes", Me.LColorLey_Q)
        Me.Fila("Color ley de flectores", Me.LColorLey_M)
        Me.Fila("Color ley de torsores", Me.LColorLey_T)
        Me.Fila("Color deformada", Me.LColorLeyDeformada)
        Me.Fila("Color línea de influencia", Me.LColorLey_LI)
        Me.Fila("Color cargas superficiales", Me.LColorCargasSuperficiales)
        Me.Fila("Fuente", Me.BFuente)
        Me.Tabla.Controls.Add(Me.BAceptar)
        Me.Tabla.Controls.Add(Me.BCancelar)
        '
        'CoUdFuerza, CoUdLongitud, CoIdioma
        '
        Me.CoUdFuerza.Items.AddRange(New Object() {"N", "kN", "kp", "t"})
        Me.CoUdLongitud.Items.AddRange(New Object() {"mm", "cm", "m"})
        Me.CoIdioma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoIdioma.Items.AddRange(New Object() {"Español", "Inglés"})
        '
        'BFuente
        '
        Me.BFuente.Text = "..."
        Me.BFuente.AutoSize = True
        '
        'BAceptar
        '
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.Image = My.Resources.Resources.Aceptar_16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Size = New System.Drawing.Size(100, 26)
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.Image = My.Resources.Resources.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Size = New System.Drawing.Size(100, 26)
        '
        'FPreferencias
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(380, 540)
        Me.Controls.Add(Me.Tabla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FPreferencias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferencias"
        Me.Tabla.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>Añade a la tabla una fila con su etiqueta y el control que edita el valor.</summary>
    Private Sub Fila(ByVal Texto As String, ByVal Control As System.Windows.Forms.Control)
        Dim L As New System.Windows.Forms.Label With {.Text = Texto, .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left}
        Control.Width = 150
        If TypeOf Control Is System.Windows.Forms.Label Then
            Control.Height = 20
            CType(Control, System.Windows.Forms.Label).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Control.Cursor = System.Windows.Forms.Cursors.Hand
        End If
        Me.Tabla.Controls.Add(L)
        Me.Tabla.Controls.Add(Control)
    End Sub

    Friend WithEvents Tabla As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CoUdFuerza As System.Windows.Forms.ComboBox
    Friend WithEvents CoUdLongitud As System.Windows.Forms.ComboBox
    Friend WithEvents TFmtEsfuerzos As System.Windows.Forms.TextBox
    Friend WithEvents TFmtDesplazamientos As System.Windows.Forms.TextBox
    Friend WithEvents TFmtDistancia As System.Windows.Forms.TextBox
    Friend WithEvents TNPuntos As System.Windows.Forms.TextBox
    Friend WithEvents CoIdioma As System.Windows.Forms.ComboBox
    Friend WithEvents LColorLey_N As System.Windows.Forms.Label
    Friend WithEvents LColorLey_Q As System.Windows.Forms.Label
    Friend WithEvents LColorLey_M As System.Windows.Forms.Label
    Friend WithEvents LColorLey_T As System.Windows.Forms.Label
    Friend WithEvents LColorLeyDeformada As System.Windows.Forms.Label
    Friend WithEvents LColorLey_LI As System.Windows.Forms.Label
    Friend WithEvents LColorCargasSuperficiales As System.Windows.Forms.Label
    Friend WithEvents BFuente As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
