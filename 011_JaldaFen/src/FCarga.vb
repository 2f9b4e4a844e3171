''' <summary>
''' Definición de una carga de la sección (FCargas): nombre, tipo de esfuerzo, duración, valor,
''' profundidad de aplicación, pretensado y subsecciones. Con z_Carga se edita esa carga; sin
''' ella se crea una nueva, que el llamador añade al aceptar.
''' </summary>
Public Class FCarga
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only to give a new load a default name: with z_Orden = 3 and no z_Carga, the name box
    ''' shows "Carga 3".
    ''' </summary>
    Public z_Orden As Integer
    ''' <summary>
    ''' Supplies the subsection list for both subsection combos. When it is Nothing, only "Total" is
    ''' offered and both subsection references are saved as Nothing.
    ''' </summary>
    Public z_Seccion As ClSeccion
    ''' <summary>
    ''' On input, the load to edit. After Aceptar it holds the edited or newly created load, so the
    ''' caller reads this field once the dialog returns OK.
    ''' </summary>
    Public z_Carga As ClCarga

    Private Tabla As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(8)}
    Private TNombre As New TextBox
    Private CoTipoEsfuerzo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private CoDuracion As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private WithEvents TValor As New TextBox
    Private WithEvents TProf As New TextBox
    Private CoTipoPretensado As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private WithEvents TRelajacion As New TextBox
    Private WithEvents TAlfa As New TextBox
    Private CoActuaSobre As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private CoSeccionAfectada As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    ''' <summary>
    ''' Unlike BCancelar, this button has no DialogResult, so the dialog stays open until
    ''' BAceptar_Click has checked the name.
    ''' </summary>
    Private WithEvents BAceptar As New Button With {.Text = "&Aceptar"}
    Private WithEvents BCancelar As New Button With {.Text = "&Cancelar", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "Carga"
        Me.ClientSize = New Size(380, 350)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Tabla.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 170))
        Tabla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        AgregarFila("Nombre", TNombre)
        AgregarFila("Tipo de esfuerzo", CoTipoEsfuerzo)
        AgregarFila("Duración", CoDuracion)
        AgregarFila("Valor de la acción", TValor)
        AgregarFila("Profundidad de aplicación (m)", TProf)
        AgregarFila("Pretensado", CoTipoPretensado)
        AgregarFila("Relajación (%)", TRelajacion)
        AgregarFila("Ángulo α (º)", TAlfa)
        AgregarFila("Actúa sobre", CoActuaSobre)
        AgregarFila("Sección afectada", CoSeccionAfectada)
        Dim Botones As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Bottom, .Height = 36}
        Botones.Controls.Add(BCancelar)
        Botones.Controls.Add(BAceptar)
        Me.Controls.Add(Tabla)
        Me.Controls.Add(Botones)
        Me.AcceptButton = BAceptar
        Me.CancelButton = BCancelar
    End Sub

    Private Sub AgregarFila(Texto As String, Control As Control)
        ' Each call appends one fixed 28-pixel row, with the label in column 0 and the filled
        ' control in column 1, so the order of the calls in New is the order of the rows on
        ' screen.
        Dim Fila As Integer = Tabla.RowCount
        Tabla.RowCount = Fila + 1
        Tabla.RowStyles.Add(New RowStyle(SizeType.Absolute, 28))
        Tabla.Controls.Add(New Label With {.Text = Texto, .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, Fila)
        Control.Dock = DockStyle.Fill
        Tabla.Controls.Add(Control, 1, Fila)
    End Sub

    ''' <summary> El índice de cada combo de tipo es el valor de su enumeración en ClCarga </summary>
    Private Sub FCarga_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Items are added in enum declaration order, and the casts in Load and BAceptar_Click
            ' treat the item position as the enum value.
            CoTipoEsfuerzo.Items.AddRange([Enum].GetNames(GetType(ClCarga.TiposEsfuerzos)))
            CoDuracion.Items.AddRange([Enum].GetNames(GetType(ClCarga.Duraciones)))
            CoTipoPretensado.Items.AddRange([Enum].GetNames(GetType(ClCarga.TiposPretensado)))
            For Each Co As ComboBox In {CoActuaSobre, CoSeccionAfectada}
                Co.Items.Add("Total")
                If z_Seccion IsNot Nothing Then
                    For I As Integer = 1 To z_Seccion.ColSubsecciones.Count
                        Co.Items.Add(z_Seccion.ColSubsecciones(I).Nombre)
                    Next
                End If
            Next
            ' Used only to fill the controls. A new ClCarga made here is not kept, and z_Carga is
            ' left untouched until Aceptar.
            Dim C As ClCarga = If(z_Carga, New ClCarga With {.Nombre = "Carga " & z_Orden})
            TNombre.Text = C.Nombre
            CoTipoEsfuerzo.SelectedIndex = CInt(C.TipoEsfuerzo)
            CoDuracion.SelectedIndex = CInt(C.DuracionCarga)
            CoTipoPretensado.SelectedIndex = CInt(C.TipoPretensado)
            TValor.Text = Format(C.ValorAccion, "")
            TProf.Text = Format(C.ProfAccion_m, "")
            TRelajacion.Text = Format(C.Pret_PorcRelajacion, "")
            TAlfa.Text = Format(C.Pret_AlfaGrados, "")
            CoActuaSobre.SelectedIndex = IndiceSubseccion(C.ActuaSobre)
            CoSeccionAfectada.SelectedIndex = IndiceSubseccion(C.SeccionAfectada)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary> 0 (Total) si no hay subsección </summary>
    Private Function IndiceSubseccion(S As ClSubseccion) As Integer
        ' Matching is by object identity, not by name. A subsection that is not in this section's
        ' collection shows as "Total" (0).
        If S Is Nothing OrElse z_Seccion Is Nothing Then Return 0
        For I As Integer = 1 To z_Seccion.ColSubsecciones.Count
            If z_Seccion.ColSubsecciones(I) Is S Then Return I
        Next
        Return 0
    End Function
    Private Function DimeSubseccion(Indice As Integer) As ClSubseccion
        ' Index 0 ("Total") and -1 (no selection) both give Nothing, which is the inverse of
        ' IndiceSubseccion.
        If Indice <= 0 OrElse z_Seccion Is Nothing Then Return Nothing
        Return z_Seccion.ColSubsecciones(Indice)
    End Function

    Private Sub Numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TValor.KeyPress, TProf.KeyPress, TRelajacion.KeyPress, TAlfa.KeyPress
        ' All four numeric boxes share this key handler.
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            ' Only the name is validated. On failure the dialog stays open and nothing is written.
            If TNombre.Text.Trim = "" Then
                MsgBox("Introduzca el nombre de la carga")
                Exit Sub
            End If
            ' An existing load is changed in place, so the caller's object receives the new values
            ' directly, and a new one is created only here.
            If z_Carga Is Nothing Then z_Carga = New ClCarga
            With z_Carga
                .Nombre = TNombre.Text.Trim
                ' The selected position is cast straight to the enum, as filled in Load.
                .TipoEsfuerzo = CType(CoTipoEsfuerzo.SelectedIndex, ClCarga.TiposEsfuerzos)
                .DuracionCarga = CType(CoDuracion.SelectedIndex, ClCarga.Duraciones)
                .TipoPretensado = CType(CoTipoPretensado.SelectedIndex, ClCarga.TiposPretensado)
                .ValorAccion = TallaVik.Extensiones.A_Double(TValor.Text, False)
                .ProfAccion_m = TallaVik.Extensiones.A_Double(TProf.Text, False)
                .Pret_PorcRelajacion = TallaVik.Extensiones.A_Double(TRelajacion.Text, False)
                .Pret_AlfaGrados = TallaVik.Extensiones.A_Double(TAlfa.Text, False)
                .ActuaSobre = DimeSubseccion(CoActuaSobre.SelectedIndex)
                .SeccionAfectada = DimeSubseccion(CoSeccionAfectada.SelectedIndex)
            End With
            ' The caller uses OK to know it should add a newly created load.
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            ' The dialog stays open, and any properties assigned before the failure keep their new
            ' values on z_Carga.
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
