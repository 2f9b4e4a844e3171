<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FAcero
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' La disposición va en código (una rejilla de etiqueta, caja y unidad por fila), sin .resx.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.Tabla = New System.Windows.Forms.TableLayoutPanel()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.CoFyk = New System.Windows.Forms.ComboBox()
        Me.T_Gs = New System.Windows.Forms.TextBox()
        Me.T_GsAccidental = New System.Windows.Forms.TextBox()
        Me.t_Es_Nmm2 = New System.Windows.Forms.TextBox()
        Me.Temax = New System.Windows.Forms.TextBox()
        Me.CoefFmax = New System.Windows.Forms.TextBox()
        Me.TMu = New System.Windows.Forms.TextBox()
        Me.TTerm = New System.Windows.Forms.TextBox()
        Me.TRo_kgm3 = New System.Windows.Forms.TextBox()
        Me.l_fyd = New System.Windows.Forms.Label()
        Me.l_fydAccidental = New System.Windows.Forms.Label()
        Me.l_ey = New System.Windows.Forms.Label()
        Me.LDenominacion = New System.Windows.Forms.Label()
        Me.RaDiagramaAceroElastoplastico = New System.Windows.Forms.RadioButton()
        Me.RaDiagramaAceroRigidoPlastico = New System.Windows.Forms.RadioButton()
        Me.LColor = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.Tabla.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.TSB_Aceptar.Image = Global.BelreMex.My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Text = "&Aceptar"
        Me.TSB_Cancelar.Image = Global.BelreMex.My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'Tabla
        '
        Me.Tabla.ColumnCount = 3
        Me.Tabla.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 190.0!))
        Me.Tabla.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.Tabla.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.Tabla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabla.Name = "Tabla"
        Me.Tabla.Padding = New System.Windows.Forms.Padding(6)
        AgregarFila("Identificador ID", Me.TId, "")
        AgregarFila("Nombre", Me.TNombre, "")
        AgregarFila("Tipo", Me.LTipo, "")
        AgregarFila("Designación", Me.LDenominacion, "")
        AgregarFila("Límite elástico característico fyk", Me.CoFyk, "N/mm²")
        AgregarFila("γs persistente / transitoria", Me.T_Gs, "")
        AgregarFila("γs accidental", Me.T_GsAccidental, "")
        AgregarFila("fyd persistente / transitoria", Me.l_fyd, "N/mm²")
        AgregarFila("fyd accidental", Me.l_fydAccidental, "N/mm²")
        AgregarFila("Módulo de elasticidad Es", Me.t_Es_Nmm2, "N/mm²")
        AgregarFila("Deformación elástica εy", Me.l_ey, "‰")
        AgregarFila("Deformación de rotura εmax", Me.Temax, "%")
        AgregarFila("Relación fmax / fy", Me.CoefFmax, "")
        AgregarFila("Diagrama", Me.RaDiagramaAceroElastoplastico, "")
        AgregarFila("", Me.RaDiagramaAceroRigidoPlastico, "")
        AgregarFila("Coeficiente de Poisson μ", Me.TMu, "")
        AgregarFila("Dilatación térmica α", Me.TTerm, "1/ºC")
        AgregarFila("Densidad ρ", Me.TRo_kgm3, "kg/m³")
        AgregarFila("Color de relleno", Me.LColor, "")
        Me.CoFyk.Items.AddRange(New Object() {"235", "275", "355", "400", "500", "1674", "1860"})
        Me.RaDiagramaAceroElastoplastico.Text = "Bilineal, elastoplástico"
        Me.RaDiagramaAceroRigidoPlastico.Text = "Rígido plástico"
        Me.LColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LColor.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'FAcero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 560)
        Me.Controls.Add(Me.Tabla)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAcero"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Acero"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tabla.ResumeLayout(False)
        Me.Tabla.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary> Añade una fila a la rejilla: etiqueta, control y unidad </summary>
    Private Sub AgregarFila(Texto As String, Control As System.Windows.Forms.Control, Unidad As String)
        Dim Fila As Integer = Me.Tabla.RowCount
        Me.Tabla.RowCount = Fila + 1
        Me.Tabla.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label() With {.Text = Texto, .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left}, 0, Fila)
        Control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabla.Controls.Add(Control, 1, Fila)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label() With {.Text = Unidad, .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left}, 2, Fila)
    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tabla As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents LTipo As System.Windows.Forms.Label
    Friend WithEvents LDenominacion As System.Windows.Forms.Label
    Friend WithEvents CoFyk As System.Windows.Forms.ComboBox
    Friend WithEvents T_Gs As System.Windows.Forms.TextBox
    Friend WithEvents T_GsAccidental As System.Windows.Forms.TextBox
    Friend WithEvents t_Es_Nmm2 As System.Windows.Forms.TextBox
    Friend WithEvents Temax As System.Windows.Forms.TextBox
    Friend WithEvents CoefFmax As System.Windows.Forms.TextBox
    Friend WithEvents TMu As System.Windows.Forms.TextBox
    Friend WithEvents TTerm As System.Windows.Forms.TextBox
    Friend WithEvents TRo_kgm3 As System.Windows.Forms.TextBox
    Friend WithEvents l_fyd As System.Windows.Forms.Label
    Friend WithEvents l_fydAccidental As System.Windows.Forms.Label
    Friend WithEvents l_ey As System.Windows.Forms.Label
    Friend WithEvents RaDiagramaAceroElastoplastico As System.Windows.Forms.RadioButton
    Friend WithEvents RaDiagramaAceroRigidoPlastico As System.Windows.Forms.RadioButton
    Friend WithEvents LColor As System.Windows.Forms.Label
End Class
