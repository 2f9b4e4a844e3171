''' <summary>
''' Editor de una sección: nombre, familia y material; contornos (nuevo, editar, borrar,
''' generar), subsecciones y cargas; dibujo y propiedades. Se edita la sección que pasa el
''' llamador (z_Seccion); los contornos se editan en FContorno.
''' </summary>
Public Class FSeccion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The section is edited in place: material and contour changes are written to it at once, so
    ''' Cancel does not undo them; only name and family wait for Aceptar. Load creates a new one
    ''' when the caller passes Nothing.
    ''' </summary>
    Public z_Seccion As ClSeccion
    ''' <summary>
    ''' Materials are indexed from 1, which matches the combo, where index 0 is the blank line and
    ''' index n is material n.
    ''' </summary>
    Public z_Materiales As BelreMex.ColMateriales
    ''' <summary>
    ''' Blank family names are skipped when the combo is filled; the combo keeps its default
    ''' editable style, so a family not in the list can be typed.
    ''' </summary>
    Public z_Familias As String()
    ''' <summary> No se acepta una sección sin contornos </summary>
    Public GeometriaObligatoria As Boolean
    ''' <summary> Los contornos se abren en la pestaña de armado </summary>
    Public EditarArmado As Boolean

    Private WithEvents ToolStrip1 As New ToolStrip
    Private WithEvents TSB_Aceptar As New ToolStripButton("(F3) &Aceptar")
    Private WithEvents TSB_Cancelar As New ToolStripButton("&Cancelar")
    Private WithEvents TSB_NuevoContorno As New ToolStripButton("&Nuevo contorno")
    Private WithEvents TSB_EditarContorno As New ToolStripButton("&Editar")
    Private WithEvents TSB_BorrarContorno As New ToolStripButton("&Borrar")
    Private WithEvents TSB_GenerarContornos As New ToolStripButton("&Generar contornos")
    Private WithEvents TSB_Subsecciones As New ToolStripSplitButton("&Subsecciones")
    Private WithEvents NuevaSubseccionMenuItem As New ToolStripMenuItem("Nueva subsección")
    Private WithEvents EditarSubseccionMenuItem As New ToolStripMenuItem("Editar subsección")
    Private WithEvents BorrarSubseccionMenuItem As New ToolStripMenuItem("Borrar subsección")
    Private WithEvents TSB_Cargas As New ToolStripButton("Ca&rgas")
    Private WithEvents TSB_Materiales As New ToolStripButton("&Materiales")

    Private PanelDatos As New Panel With {.Dock = DockStyle.Left, .Width = 330}
    Private TNombre As New TextBox With {.Location = New Point(80, 8), .Width = 240}
    Private CoFamilia As New ComboBox With {.Location = New Point(80, 34), .Width = 240}
    Private WithEvents CoMaterial As New ComboBox With {.Location = New Point(80, 60), .Width = 240, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private LUnidades As New Label With {.Location = New Point(8, 88), .AutoSize = True}
    Private WithEvents LVContornos As New ListView With {.Location = New Point(8, 110), .Size = New Size(312, 190), .View = View.Details, .FullRowSelect = True, .HideSelection = False, .MultiSelect = False}
    Private LSubsecciones As New Label With {.Text = "Subsecciones", .Location = New Point(8, 306), .AutoSize = True}
    Private WithEvents LBSubsecciones As New ListBox With {.Location = New Point(8, 324), .Size = New Size(312, 70)}
    Private LPropiedades As New Label With {.Location = New Point(8, 400), .Size = New Size(312, 120)}
    Private WithEvents PDibujo As New PictureBox With {.Dock = DockStyle.Fill, .BackColor = Color.White}

    Public Sub New()
        Me.Text = "Sección"
        Me.ClientSize = New Size(820, 560)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.KeyPreview = True
        TSB_Subsecciones.DropDownItems.AddRange(New ToolStripItem() {NuevaSubseccionMenuItem, EditarSubseccionMenuItem, BorrarSubseccionMenuItem})
        ToolStrip1.Items.AddRange(New ToolStripItem() {TSB_Aceptar, TSB_Cancelar, New ToolStripSeparator, TSB_NuevoContorno, TSB_EditarContorno, TSB_BorrarContorno,
                                                       TSB_GenerarContornos, New ToolStripSeparator, TSB_Subsecciones, TSB_Cargas, TSB_Materiales})
        LVContornos.Columns.Add("No", 36)
        LVContornos.Columns.Add("Nombre", 100)
        LVContornos.Columns.Add("Tipo", 80)
        LVContornos.Columns.Add("Material", 90)
        PanelDatos.Controls.AddRange(New Control() {New Label With {.Text = "Nombre", .Location = New Point(8, 11), .AutoSize = True}, TNombre,
                                                    New Label With {.Text = "Familia", .Location = New Point(8, 37), .AutoSize = True}, CoFamilia,
                                                    New Label With {.Text = "Material", .Location = New Point(8, 63), .AutoSize = True}, CoMaterial,
                                                    LUnidades, LVContornos, LSubsecciones, LBSubsecciones, LPropiedades})
        Me.Controls.Add(PDibujo)
        Me.Controls.Add(PanelDatos)
        Me.Controls.Add(ToolStrip1)
    End Sub

    Private Sub FSeccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' From here on the form works on a non-null section; the other handlers do not check
            ' for Nothing, except the paint and material handlers.
            If z_Seccion Is Nothing Then z_Seccion = New ClSeccion
            TNombre.Text = z_Seccion.Nombre
            If z_Familias IsNot Nothing Then
                For Each F As String In z_Familias
                    If F <> "" Then CoFamilia.Items.Add(F)
                Next
            End If
            ' Setting Text rather than SelectedIndex keeps a family that is not among z_Familias.
            CoFamilia.Text = z_Seccion.Familia
            RellenaMateriales()
            Rellenar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary> Línea en blanco y "n - Nombre" de cada material: el índice es el material </summary>
    Private Sub RellenaMateriales()
        CoMaterial.Items.Clear()
        ' With no material collection the combo holds just the blank line, and the change handler
        ' exits at once, so the section's material is left untouched.
        If z_Materiales Is Nothing Then
            CoMaterial.Items.Add("")
            CoMaterial.SelectedIndex = 0
            Exit Sub
        End If
        z_Materiales.RellenaCombo(CoMaterial, True)
        CoMaterial.SelectedIndex = 0
        For I As Integer = 1 To z_Materiales.Count
            If z_Materiales(I) Is z_Seccion.Material Then CoMaterial.SelectedIndex = I
        Next
    End Sub

    ''' <summary> Listas de contornos y subsecciones, propiedades y dibujo </summary>
    Private Sub Rellenar()
        Try
            ' The selected row is remembered across the rebuild and reselected only if it still
            ' exists. For example, with three contours and the third selected (index 2), deleting
            ' it leaves two rows, so 2 is not below 2 and nothing is selected.
            Dim Sel As Integer = If(LVContornos.SelectedIndices.Count > 0, LVContornos.SelectedIndices(0), -1)
            LVContornos.Items.Clear()
            ' Contours are numbered from 1; list row I - 1 shows contour I, which is why
            ' ContornoSeleccionado adds 1.
            For I As Integer = 1 To z_Seccion.ColContornos.Count
                With z_Seccion.ColContornos(I)
                    Dim It As New ListViewItem(I.ToString)
                    It.SubItems.Add(.Nombre)
                    It.SubItems.Add(.NombreTipo)
                    It.SubItems.Add(If(.Material Is Nothing, "", .Material.Nombre))
                    LVContornos.Items.Add(It)
                End With
            Next
            If Sel >= 0 And Sel < LVContornos.Items.Count Then LVContornos.Items(Sel).Selected = True
            LBSubsecciones.Items.Clear()
            For I As Integer = 1 To z_Seccion.ColSubsecciones.Count
                ' Subsections use the same numbering: list index 0 is subsection 1, matching the
                ' +1 used when editing or deleting.
                LBSubsecciones.Items.Add(I & " - " & z_Seccion.ColSubsecciones(I).Nombre)
            Next
            LUnidades.Text = "Unidades: " & z_Seccion.UdLon
            LPropiedades.Text = z_Seccion.DatosSeccion()
            ' Invalidate makes PDibujo repaint through PDibujo_Paint, which draws the current
            ' section.
            PDibujo.Invalidate()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub PDibujo_Paint(sender As Object, e As PaintEventArgs) Handles PDibujo.Paint
        Try
            ' Nothing is drawn without contours, and any drawing error is ignored so it cannot
            ' raise a message on every repaint.
            If z_Seccion Is Nothing OrElse z_Seccion.ColContornos.Count = 0 Then Exit Sub
            z_Seccion.Dibuja(e.Graphics, PDibujo.Width, PDibujo.Height, True, True, 0, True)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PDibujo_Resize(sender As Object, e As EventArgs) Handles PDibujo.Resize
        ' Dibuja is given the box's width and height, so a resize needs a full repaint to rescale
        ' the drawing.
        PDibujo.Invalidate()
    End Sub

    Private Sub CoMaterial_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoMaterial.SelectedIndexChanged
        If z_Seccion Is Nothing Or z_Materiales Is Nothing Then Exit Sub
        ' Index 0 (the blank line) and -1 clear the material; index n takes material n. Properties
        ' are recalculated before Rellenar, so the data shown uses the new material.
        If CoMaterial.SelectedIndex <= 0 Then
            z_Seccion.Material = Nothing
        Else
            z_Seccion.Material = z_Materiales(CoMaterial.SelectedIndex)
        End If
        z_Seccion.CalcularPropiedades()
        Rellenar()
    End Sub

#Region "Contornos"
    ''' <summary>
    ''' Returns the 1-based number of the selected contour, or 0 when no row is selected; callers
    ''' treat 0 as no selection.
    ''' </summary>
    Private Function ContornoSeleccionado() As Integer
        If LVContornos.SelectedIndices.Count = 0 Then Return 0
        Return LVContornos.SelectedIndices(0) + 1
    End Function
    Private Sub TSB_NuevoContorno_Click(sender As Object, e As EventArgs) Handles TSB_NuevoContorno.Click
        ' The list is refreshed only when the contour dialog reports a change by returning True.
        If z_Seccion.PantallaNuevoContorno(z_Seccion, z_Materiales) Then Rellenar()
    End Sub
    ''' <summary>
    ''' The toolbar button and a double-click on the list share this handler; with nothing selected
    ''' it only shows a message.
    ''' </summary>
    Private Sub EditarContorno() Handles TSB_EditarContorno.Click, LVContornos.DoubleClick
        Dim C As Integer = ContornoSeleccionado()
        If C = 0 Then
            MsgBox("Seleccione el contorno")
            Exit Sub
        End If
        If z_Seccion.PantallaEditarContorno(C, z_Materiales, EditarArmado) Then Rellenar()
    End Sub
    Private Sub TSB_BorrarContorno_Click(sender As Object, e As EventArgs) Handles TSB_BorrarContorno.Click
        Dim C As Integer = ContornoSeleccionado()
        If C = 0 Then Exit Sub
        If MsgBox("¿Borrar el contorno " & C & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Removal is by 1-based number, and properties are recalculated before the refresh so
            ' LPropiedades and the drawing reflect the removal.
            z_Seccion.ColContornos.Remove(C)
            z_Seccion.CalcularPropiedades()
            Rellenar()
        End If
    End Sub
    Private Sub TSB_GenerarContornos_Click(sender As Object, e As EventArgs) Handles TSB_GenerarContornos.Click
        ' As with new contours, the refresh happens only on a True result.
        If z_Seccion.PantallaGenerarContornos(z_Materiales) Then Rellenar()
    End Sub
#End Region

#Region "Subsecciones, cargas y materiales"
    ''' <summary>
    ''' Clicking the split button's main part also creates a subsection; the lists are refreshed
    ''' whatever the dialog's outcome.
    ''' </summary>
    Private Sub NuevaSubseccionMenuItem_Click(sender As Object, e As EventArgs) Handles NuevaSubseccionMenuItem.Click, TSB_Subsecciones.ButtonClick
        z_Seccion.PantallaNuevaSubseccion()
        Rellenar()
    End Sub
    Private Sub EditarSubseccion() Handles EditarSubseccionMenuItem.Click, LBSubsecciones.DoubleClick
        If LBSubsecciones.SelectedIndex < 0 Then
            MsgBox("Seleccione la subsección")
            Exit Sub
        End If
        ' SelectedIndex + 1 converts the list position to the 1-based subsection number.
        z_Seccion.PantallaEditarSubseccion(LBSubsecciones.SelectedIndex + 1)
        Rellenar()
    End Sub
    Private Sub BorrarSubseccionMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarSubseccionMenuItem.Click
        If LBSubsecciones.SelectedIndex < 0 Then Exit Sub
        If MsgBox("¿Borrar la subsección seleccionada?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            z_Seccion.BorrarSubseccion(LBSubsecciones.SelectedIndex + 1)
            Rellenar()
        End If
    End Sub
    Private Sub TSB_Cargas_Click(sender As Object, e As EventArgs) Handles TSB_Cargas.Click
        ' No refresh follows, so nothing shown on this form is updated after the loads dialog.
        z_Seccion.PantallaEsfuerzos()
    End Sub
    Private Sub TSB_Materiales_Click(sender As Object, e As EventArgs) Handles TSB_Materiales.Click
        ' The button does nothing without a material collection. After the dialog the combo is
        ' rebuilt and the lists refreshed, so renamed, added or removed materials appear.
        If z_Materiales Is Nothing Then Exit Sub
        z_Materiales.MostrarPantallaDefinirMateriales(Nothing)
        RellenaMateriales()
        Rellenar()
    End Sub
#End Region

#Region "Aceptar / Cancelar"
    Private Sub FSeccion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview, set in New, lets F3 and Escape reach the form while a child control has
        ' focus.
        Select Case e.KeyCode
            Case Keys.F3 : PulsarAceptar()
            Case Keys.Escape : PulsarCancelar()
        End Select
    End Sub
    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub
    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub
    ''' <summary>
    ''' Returns True only after accepting; a failed check or an error returns the default False and
    ''' leaves the form open. Both checks run before anything is written, so a rejected Aceptar
    ''' changes neither name nor family.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            If TNombre.Text.Trim = "" Then
                MsgBox("Introduzca el nombre de la sección")
                TNombre.Focus()
                Exit Function
            End If
            ' The caller sets GeometriaObligatoria; when it is False, a section with no contours
            ' can be accepted.
            If GeometriaObligatoria And z_Seccion.ColContornos.Count = 0 Then
                MsgBox("Defina la geometría de la sección")
                Exit Function
            End If
            z_Seccion.Nombre = TNombre.Text.Trim
            z_Seccion.Familia = CoFamilia.Text.Trim
            ' Properties are recalculated before closing so the caller gets them up to date with
            ' the final contours and material.
            z_Seccion.CalcularPropiedades()
            DialogResult = DialogResult.OK
            Close()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function PulsarCancelar() As Boolean
        ' Cancel only sets the result and closes; it does not restore z_Seccion.
        DialogResult = DialogResult.Cancel
        Close()
        Return True
    End Function
#End Region
End Class
