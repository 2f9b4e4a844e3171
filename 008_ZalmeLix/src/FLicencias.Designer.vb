<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLicencias
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FLicencias))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrUsuario = New System.Windows.Forms.GroupBox()
        Me.LEmail = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LContacto = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LEmpresa = New System.Windows.Forms.Label()
        Me.LCif = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabLicencias = New System.Windows.Forms.TabPage()
        Me.LPrograma = New System.Windows.Forms.Label()
        Me.BCopiarListaEnUso = New System.Windows.Forms.Button()
        Me.BRehacerListaEnUso = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LvEnUso = New System.Windows.Forms.ListView()
        Me.ColEquipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColNLicenciasEquipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColFechaAlta = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColFechaActualizacion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColFechaBaja = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColVersionPrograma = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LVContratadas = New System.Windows.Forms.ListView()
        Me.ColPrograma = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColVersion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColFechaLimite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColNLicencias = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BCopiarListaAsignadas = New System.Windows.Forms.Button()
        Me.BRehacerListaAsignadas = New System.Windows.Forms.Button()
        Me.TabRegistrarEstacion = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BAnularRegistroOtroEquipo = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BAnularRegistroEquipo = New System.Windows.Forms.Button()
        Me.GrDatosEquipo = New System.Windows.Forms.GroupBox()
        Me.TVersionEquipo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.LLAplicacion = New System.Windows.Forms.Label()
        Me.LNombreEquipo = New System.Windows.Forms.Label()
        Me.CoAplicacion = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LCodigoEquipo = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GrRegistrarPuestos = New System.Windows.Forms.GroupBox()
        Me.BActualizar = New System.Windows.Forms.Button()
        Me.BComprobar = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TNLicenciasEquipo = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BRegistrarEquipo = New System.Windows.Forms.Button()
        Me.TabPanelDeControl = New System.Windows.Forms.TabPage()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.TContacto = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BCambiarEmail = New System.Windows.Forms.Button()
        Me.TEMail = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GrCambioDeClave = New System.Windows.Forms.GroupBox()
        Me.BPasswordCambiar = New System.Windows.Forms.Button()
        Me.TPasswordRepetir = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TPasswordNueva = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TPasswordAnterior = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabAsignarLicencias = New System.Windows.Forms.TabPage()
        Me.TabAsignar = New System.Windows.Forms.TabControl()
        Me.TabNuevoUsuario = New System.Windows.Forms.TabPage()
        Me.BGrabarNuevoUsuario = New System.Windows.Forms.Button()
        Me.TNuevoCif = New System.Windows.Forms.TextBox()
        Me.TNuevoEmail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TNuevoClave = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TNuevoContacto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TNuevoEmpresa = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabGrabarLicencias = New System.Windows.Forms.TabPage()
        Me.LYaExiste = New System.Windows.Forms.Label()
        Me.CoPrograma = New System.Windows.Forms.ComboBox()
        Me.BCargarClientes = New System.Windows.Forms.Button()
        Me.BAsignarLicencias = New System.Windows.Forms.Button()
        Me.TNLicencias = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TFechaLimite = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TVersion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CoCliente = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BCambiarContratadas = New System.Windows.Forms.Button()
        Me.BCambiarAsignadas = New System.Windows.Forms.Button()
        Me.GrUsuario.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabLicencias.SuspendLayout()
        Me.TabRegistrarEstacion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrDatosEquipo.SuspendLayout()
        Me.GrRegistrarPuestos.SuspendLayout()
        Me.TabPanelDeControl.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.GrCambioDeClave.SuspendLayout()
        Me.TabAsignarLicencias.SuspendLayout()
        Me.TabAsignar.SuspendLayout()
        Me.TabNuevoUsuario.SuspendLayout()
        Me.TabGrabarLicencias.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Usuario"
        '
        'GrUsuario
        '
        Me.GrUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrUsuario.Controls.Add(Me.LEmail)
        Me.GrUsuario.Controls.Add(Me.Label13)
        Me.GrUsuario.Controls.Add(Me.LContacto)
        Me.GrUsuario.Controls.Add(Me.Label12)
        Me.GrUsuario.Controls.Add(Me.LEmpresa)
        Me.GrUsuario.Controls.Add(Me.LCif)
        Me.GrUsuario.Controls.Add(Me.Label1)
        Me.GrUsuario.Location = New System.Drawing.Point(12, 12)
        Me.GrUsuario.Name = "GrUsuario"
        Me.GrUsuario.Size = New System.Drawing.Size(736, 96)
        Me.GrUsuario.TabIndex = 4
        Me.GrUsuario.TabStop = False
        Me.GrUsuario.Text = "Usuario y aplicación"
        '
        'LEmail
        '
        Me.LEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEmail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEmail.Location = New System.Drawing.Point(66, 67)
        Me.LEmail.Name = "LEmail"
        Me.LEmail.Size = New System.Drawing.Size(650, 21)
        Me.LEmail.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "E-mail"
        '
        'LContacto
        '
        Me.LContacto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LContacto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContacto.Location = New System.Drawing.Point(66, 43)
        Me.LContacto.Name = "LContacto"
        Me.LContacto.Size = New System.Drawing.Size(650, 21)
        Me.LContacto.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Contacto"
        '
        'LEmpresa
        '
        Me.LEmpresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEmpresa.Location = New System.Drawing.Point(179, 19)
        Me.LEmpresa.Name = "LEmpresa"
        Me.LEmpresa.Size = New System.Drawing.Size(537, 21)
        Me.LEmpresa.TabIndex = 5
        '
        'LCif
        '
        Me.LCif.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCif.Location = New System.Drawing.Point(66, 19)
        Me.LCif.Name = "LCif"
        Me.LCif.Size = New System.Drawing.Size(107, 21)
        Me.LCif.TabIndex = 4
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabLicencias)
        Me.TabC.Controls.Add(Me.TabRegistrarEstacion)
        Me.TabC.Controls.Add(Me.TabPanelDeControl)
        Me.TabC.Controls.Add(Me.TabAsignarLicencias)
        Me.TabC.Location = New System.Drawing.Point(12, 114)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(740, 409)
        Me.TabC.TabIndex = 5
        '
        'TabLicencias
        '
        Me.TabLicencias.Controls.Add(Me.BCambiarAsignadas)
        Me.TabLicencias.Controls.Add(Me.BCambiarContratadas)
        Me.TabLicencias.Controls.Add(Me.LPrograma)
        Me.TabLicencias.Controls.Add(Me.BCopiarListaEnUso)
        Me.TabLicencias.Controls.Add(Me.BRehacerListaEnUso)
        Me.TabLicencias.Controls.Add(Me.Label19)
        Me.TabLicencias.Controls.Add(Me.LvEnUso)
        Me.TabLicencias.Controls.Add(Me.Label18)
        Me.TabLicencias.Controls.Add(Me.LVContratadas)
        Me.TabLicencias.Controls.Add(Me.BCopiarListaAsignadas)
        Me.TabLicencias.Controls.Add(Me.BRehacerListaAsignadas)
        Me.TabLicencias.Location = New System.Drawing.Point(4, 22)
        Me.TabLicencias.Name = "TabLicencias"
        Me.TabLicencias.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLicencias.Size = New System.Drawing.Size(732, 383)
        Me.TabLicencias.TabIndex = 0
        Me.TabLicencias.Text = "Licencias disponibles"
        Me.TabLicencias.UseVisualStyleBackColor = True
        '
        'LPrograma
        '
        Me.LPrograma.AutoSize = True
        Me.LPrograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPrograma.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPrograma.Location = New System.Drawing.Point(246, 158)
        Me.LPrograma.Name = "LPrograma"
        Me.LPrograma.Size = New System.Drawing.Size(19, 13)
        Me.LPrograma.TabIndex = 27
        Me.LPrograma.Text = "..."
        '
        'BCopiarListaEnUso
        '
        Me.BCopiarListaEnUso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCopiarListaEnUso.Image = My.Resources.Resources.CopyHS
        Me.BCopiarListaEnUso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCopiarListaEnUso.Location = New System.Drawing.Point(637, 150)
        Me.BCopiarListaEnUso.Name = "BCopiarListaEnUso"
        Me.BCopiarListaEnUso.Size = New System.Drawing.Size(89, 29)
        Me.BCopiarListaEnUso.TabIndex = 26
        Me.BCopiarListaEnUso.Text = "Copiar lista"
        Me.BCopiarListaEnUso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCopiarListaEnUso.UseVisualStyleBackColor = True
        '
        'BRehacerListaEnUso
        '
        Me.BRehacerListaEnUso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRehacerListaEnUso.Image = My.Resources.Resources.RehacerLista_16
        Me.BRehacerListaEnUso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRehacerListaEnUso.Location = New System.Drawing.Point(529, 150)
        Me.BRehacerListaEnUso.Name = "BRehacerListaEnUso"
        Me.BRehacerListaEnUso.Size = New System.Drawing.Size(102, 29)
        Me.BRehacerListaEnUso.TabIndex = 25
        Me.BRehacerListaEnUso.Text = "Rehacer lista"
        Me.BRehacerListaEnUso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BRehacerListaEnUso.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label19.Location = New System.Drawing.Point(13, 158)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(217, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "LICENCIAS ASIGNADAS A EQUIPOS"
        '
        'LvEnUso
        '
        Me.LvEnUso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvEnUso.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColEquipo, Me.ColNombre, Me.ColNLicenciasEquipo, Me.ColFechaAlta, Me.ColFechaActualizacion, Me.ColFechaBaja, Me.ColVersionPrograma})
        Me.LvEnUso.FullRowSelect = True
        Me.LvEnUso.GridLines = True
        Me.LvEnUso.HideSelection = False
        Me.LvEnUso.Location = New System.Drawing.Point(6, 182)
        Me.LvEnUso.Name = "LvEnUso"
        Me.LvEnUso.Size = New System.Drawing.Size(720, 195)
        Me.LvEnUso.TabIndex = 23
        Me.LvEnUso.UseCompatibleStateImageBehavior = False
        Me.LvEnUso.View = System.Windows.Forms.View.Details
        '
        'ColEquipo
        '
        Me.ColEquipo.Text = "Código de equipo"
        Me.ColEquipo.Width = 127
        '
        'ColNombre
        '
        Me.ColNombre.Text = "Nombre de equipo"
        Me.ColNombre.Width = 120
        '
        'ColNLicenciasEquipo
        '
        Me.ColNLicenciasEquipo.Text = "Nº licencias"
        Me.ColNLicenciasEquipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColNLicenciasEquipo.Width = 79
        '
        'ColFechaAlta
        '
        Me.ColFechaAlta.Text = "Fecha alta"
        Me.ColFechaAlta.Width = 93
        '
        'ColFechaActualizacion
        '
        Me.ColFechaActualizacion.Text = "Fecha actualización"
        Me.ColFechaActualizacion.Width = 117
        '
        'ColFechaBaja
        '
        Me.ColFechaBaja.Text = "Fecha baja"
        Me.ColFechaBaja.Width = 93
        '
        'ColVersionPrograma
        '
        Me.ColVersionPrograma.Text = "Versión"
        Me.ColVersionPrograma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColVersionPrograma.Width = 59
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(13, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(167, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "LICENCIAS CONTRATADAS"
        '
        'LVContratadas
        '
        Me.LVContratadas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVContratadas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColPrograma, Me.ColVersion, Me.ColFechaLimite, Me.ColNLicencias})
        Me.LVContratadas.FullRowSelect = True
        Me.LVContratadas.GridLines = True
        Me.LVContratadas.HideSelection = False
        Me.LVContratadas.Location = New System.Drawing.Point(6, 41)
        Me.LVContratadas.MultiSelect = False
        Me.LVContratadas.Name = "LVContratadas"
        Me.LVContratadas.Size = New System.Drawing.Size(720, 106)
        Me.LVContratadas.TabIndex = 21
        Me.LVContratadas.UseCompatibleStateImageBehavior = False
        Me.LVContratadas.View = System.Windows.Forms.View.Details
        '
        'ColPrograma
        '
        Me.ColPrograma.Text = "Programa"
        Me.ColPrograma.Width = 116
        '
        'ColVersion
        '
        Me.ColVersion.Text = "Versión"
        Me.ColVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColVersion.Width = 90
        '
        'ColFechaLimite
        '
        Me.ColFechaLimite.Text = "Fecha límite"
        Me.ColFechaLimite.Width = 104
        '
        'ColNLicencias
        '
        Me.ColNLicencias.Text = "Nº licencias"
        Me.ColNLicencias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColNLicencias.Width = 104
        '
        'BCopiarListaAsignadas
        '
        Me.BCopiarListaAsignadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCopiarListaAsignadas.Image = My.Resources.Resources.CopyHS
        Me.BCopiarListaAsignadas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCopiarListaAsignadas.Location = New System.Drawing.Point(637, 9)
        Me.BCopiarListaAsignadas.Name = "BCopiarListaAsignadas"
        Me.BCopiarListaAsignadas.Size = New System.Drawing.Size(89, 29)
        Me.BCopiarListaAsignadas.TabIndex = 20
        Me.BCopiarListaAsignadas.Text = "Copiar lista"
        Me.BCopiarListaAsignadas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCopiarListaAsignadas.UseVisualStyleBackColor = True
        '
        'BRehacerListaAsignadas
        '
        Me.BRehacerListaAsignadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRehacerListaAsignadas.Image = My.Resources.Resources.RehacerLista_16
        Me.BRehacerListaAsignadas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRehacerListaAsignadas.Location = New System.Drawing.Point(529, 9)
        Me.BRehacerListaAsignadas.Name = "BRehacerListaAsignadas"
        Me.BRehacerListaAsignadas.Size = New System.Drawing.Size(102, 29)
        Me.BRehacerListaAsignadas.TabIndex = 19
        Me.BRehacerListaAsignadas.Text = "Rehacer lista"
        Me.BRehacerListaAsignadas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BRehacerListaAsignadas.UseVisualStyleBackColor = True
        '
        'TabRegistrarEstacion
        '
        Me.TabRegistrarEstacion.Controls.Add(Me.GroupBox1)
        Me.TabRegistrarEstacion.Controls.Add(Me.GrDatosEquipo)
        Me.TabRegistrarEstacion.Controls.Add(Me.GrRegistrarPuestos)
        Me.TabRegistrarEstacion.Location = New System.Drawing.Point(4, 22)
        Me.TabRegistrarEstacion.Name = "TabRegistrarEstacion"
        Me.TabRegistrarEstacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRegistrarEstacion.Size = New System.Drawing.Size(732, 383)
        Me.TabRegistrarEstacion.TabIndex = 1
        Me.TabRegistrarEstacion.Text = "Registrar puesto de trabajo"
        Me.TabRegistrarEstacion.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BAnularRegistroOtroEquipo)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.BAnularRegistroEquipo)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 255)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(720, 122)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Liberar licencias asignada a este equipo"
        '
        'BAnularRegistroOtroEquipo
        '
        Me.BAnularRegistroOtroEquipo.Location = New System.Drawing.Point(25, 34)
        Me.BAnularRegistroOtroEquipo.Name = "BAnularRegistroOtroEquipo"
        Me.BAnularRegistroOtroEquipo.Size = New System.Drawing.Size(230, 36)
        Me.BAnularRegistroOtroEquipo.TabIndex = 4
        Me.BAnularRegistroOtroEquipo.Text = "ANULAR REGISTRO DE OTRO EQUIPO"
        Me.BAnularRegistroOtroEquipo.UseVisualStyleBackColor = True
        Me.BAnularRegistroOtroEquipo.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label20.Location = New System.Drawing.Point(285, 91)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(284, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "La licencia quedará liberada para ser usada en otro puesto"
        '
        'BAnularRegistroEquipo
        '
        Me.BAnularRegistroEquipo.Location = New System.Drawing.Point(276, 34)
        Me.BAnularRegistroEquipo.Name = "BAnularRegistroEquipo"
        Me.BAnularRegistroEquipo.Size = New System.Drawing.Size(408, 36)
        Me.BAnularRegistroEquipo.TabIndex = 1
        Me.BAnularRegistroEquipo.Text = "ANULAR REGISTRO DE ESTE EQUIPO PARA LA APLICACION INDICADA"
        Me.BAnularRegistroEquipo.UseVisualStyleBackColor = True
        '
        'GrDatosEquipo
        '
        Me.GrDatosEquipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatosEquipo.Controls.Add(Me.TVersionEquipo)
        Me.GrDatosEquipo.Controls.Add(Me.Label27)
        Me.GrDatosEquipo.Controls.Add(Me.BCopiar)
        Me.GrDatosEquipo.Controls.Add(Me.LLAplicacion)
        Me.GrDatosEquipo.Controls.Add(Me.LNombreEquipo)
        Me.GrDatosEquipo.Controls.Add(Me.CoAplicacion)
        Me.GrDatosEquipo.Controls.Add(Me.Label23)
        Me.GrDatosEquipo.Controls.Add(Me.LCodigoEquipo)
        Me.GrDatosEquipo.Controls.Add(Me.Label21)
        Me.GrDatosEquipo.Location = New System.Drawing.Point(6, 6)
        Me.GrDatosEquipo.Name = "GrDatosEquipo"
        Me.GrDatosEquipo.Size = New System.Drawing.Size(720, 81)
        Me.GrDatosEquipo.TabIndex = 1
        Me.GrDatosEquipo.TabStop = False
        Me.GrDatosEquipo.Text = "Datos del equipo y aplicación"
        '
        'TVersionEquipo
        '
        Me.TVersionEquipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVersionEquipo.Location = New System.Drawing.Point(558, 49)
        Me.TVersionEquipo.Name = "TVersionEquipo"
        Me.TVersionEquipo.Size = New System.Drawing.Size(137, 20)
        Me.TVersionEquipo.TabIndex = 22
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(496, 52)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Versión"
        '
        'BCopiar
        '
        Me.BCopiar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCopiar.Image = My.Resources.Resources.CopyHS
        Me.BCopiar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCopiar.Location = New System.Drawing.Point(365, 22)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.Size = New System.Drawing.Size(25, 21)
        Me.BCopiar.TabIndex = 21
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BCopiar, "Copiar el código al portapapeles")
        Me.BCopiar.UseVisualStyleBackColor = True
        '
        'LLAplicacion
        '
        Me.LLAplicacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LLAplicacion.AutoSize = True
        Me.LLAplicacion.Location = New System.Drawing.Point(496, 26)
        Me.LLAplicacion.Name = "LLAplicacion"
        Me.LLAplicacion.Size = New System.Drawing.Size(56, 13)
        Me.LLAplicacion.TabIndex = 5
        Me.LLAplicacion.Text = "Aplicación"
        '
        'LNombreEquipo
        '
        Me.LNombreEquipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreEquipo.Location = New System.Drawing.Point(141, 48)
        Me.LNombreEquipo.Name = "LNombreEquipo"
        Me.LNombreEquipo.Size = New System.Drawing.Size(249, 21)
        Me.LNombreEquipo.TabIndex = 8
        Me.LNombreEquipo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CoAplicacion
        '
        Me.CoAplicacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoAplicacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAplicacion.FormattingEnabled = True
        Me.CoAplicacion.Location = New System.Drawing.Point(558, 22)
        Me.CoAplicacion.Name = "CoAplicacion"
        Me.CoAplicacion.Size = New System.Drawing.Size(137, 21)
        Me.CoAplicacion.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(22, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(94, 13)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Nombre de equipo"
        '
        'LCodigoEquipo
        '
        Me.LCodigoEquipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodigoEquipo.Location = New System.Drawing.Point(141, 22)
        Me.LCodigoEquipo.Name = "LCodigoEquipo"
        Me.LCodigoEquipo.Size = New System.Drawing.Size(218, 21)
        Me.LCodigoEquipo.TabIndex = 6
        Me.LCodigoEquipo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(22, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 13)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Código de este equipo"
        '
        'GrRegistrarPuestos
        '
        Me.GrRegistrarPuestos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrRegistrarPuestos.Controls.Add(Me.BActualizar)
        Me.GrRegistrarPuestos.Controls.Add(Me.BComprobar)
        Me.GrRegistrarPuestos.Controls.Add(Me.Label26)
        Me.GrRegistrarPuestos.Controls.Add(Me.TNLicenciasEquipo)
        Me.GrRegistrarPuestos.Controls.Add(Me.Label25)
        Me.GrRegistrarPuestos.Controls.Add(Me.Label24)
        Me.GrRegistrarPuestos.Controls.Add(Me.Label22)
        Me.GrRegistrarPuestos.Controls.Add(Me.BRegistrarEquipo)
        Me.GrRegistrarPuestos.Location = New System.Drawing.Point(6, 93)
        Me.GrRegistrarPuestos.Name = "GrRegistrarPuestos"
        Me.GrRegistrarPuestos.Size = New System.Drawing.Size(720, 156)
        Me.GrRegistrarPuestos.TabIndex = 0
        Me.GrRegistrarPuestos.TabStop = False
        Me.GrRegistrarPuestos.Text = "Registrar este equipo"
        '
        'BActualizar
        '
        Me.BActualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BActualizar.Location = New System.Drawing.Point(580, 118)
        Me.BActualizar.Name = "BActualizar"
        Me.BActualizar.Size = New System.Drawing.Size(126, 21)
        Me.BActualizar.TabIndex = 24
        Me.BActualizar.Text = "Actualizar licencia"
        Me.BActualizar.UseVisualStyleBackColor = True
        '
        'BComprobar
        '
        Me.BComprobar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BComprobar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BComprobar.Location = New System.Drawing.Point(443, 118)
        Me.BComprobar.Name = "BComprobar"
        Me.BComprobar.Size = New System.Drawing.Size(126, 21)
        Me.BComprobar.TabIndex = 23
        Me.BComprobar.Text = "Comprobar registro"
        Me.BComprobar.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label26.Location = New System.Drawing.Point(42, 60)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(213, 79)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "(Sólo debe indicar más de una licencia, para equipos con Terminal Server que vaya" & _
    "n a usarse por varios usuarios simultaneamente)"
        '
        'TNLicenciasEquipo
        '
        Me.TNLicenciasEquipo.Location = New System.Drawing.Point(111, 31)
        Me.TNLicenciasEquipo.Name = "TNLicenciasEquipo"
        Me.TNLicenciasEquipo.Size = New System.Drawing.Size(48, 20)
        Me.TNLicenciasEquipo.TabIndex = 17
        Me.TNLicenciasEquipo.Text = "1"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(42, 34)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 13)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Nº licencias"
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label24.Location = New System.Drawing.Point(273, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(437, 55)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "Si necesita cambiar el nombre del equipo, anule antes el registro del equipo, des" & _
    "de esta misma aplicación"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label22.Location = New System.Drawing.Point(273, 76)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(296, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "No cambie el nombre de equipo una vez registrado el puesto."
        '
        'BRegistrarEquipo
        '
        Me.BRegistrarEquipo.Location = New System.Drawing.Point(276, 28)
        Me.BRegistrarEquipo.Name = "BRegistrarEquipo"
        Me.BRegistrarEquipo.Size = New System.Drawing.Size(408, 36)
        Me.BRegistrarEquipo.TabIndex = 0
        Me.BRegistrarEquipo.Text = "REGISTRAR ESTE EQUIPO PARA LA APLICACIÓN Y VERSION INDICADA"
        Me.BRegistrarEquipo.UseVisualStyleBackColor = True
        '
        'TabPanelDeControl
        '
        Me.TabPanelDeControl.Controls.Add(Me.GrDatos)
        Me.TabPanelDeControl.Controls.Add(Me.GrCambioDeClave)
        Me.TabPanelDeControl.Location = New System.Drawing.Point(4, 22)
        Me.TabPanelDeControl.Name = "TabPanelDeControl"
        Me.TabPanelDeControl.Size = New System.Drawing.Size(732, 383)
        Me.TabPanelDeControl.TabIndex = 3
        Me.TabPanelDeControl.Text = "Panel de control"
        Me.TabPanelDeControl.UseVisualStyleBackColor = True
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.TContacto)
        Me.GrDatos.Controls.Add(Me.Label28)
        Me.GrDatos.Controls.Add(Me.TEmpresa)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Controls.Add(Me.BCambiarEmail)
        Me.GrDatos.Controls.Add(Me.TEMail)
        Me.GrDatos.Controls.Add(Me.Label29)
        Me.GrDatos.Location = New System.Drawing.Point(17, 136)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(695, 159)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.TabStop = False
        Me.GrDatos.Text = "Actualizar otros datos"
        '
        'TContacto
        '
        Me.TContacto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TContacto.Location = New System.Drawing.Point(130, 57)
        Me.TContacto.MaxLength = 30
        Me.TContacto.Name = "TContacto"
        Me.TContacto.Size = New System.Drawing.Size(549, 20)
        Me.TContacto.TabIndex = 10
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(26, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 13)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "Contacto"
        '
        'TEmpresa
        '
        Me.TEmpresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEmpresa.Location = New System.Drawing.Point(130, 31)
        Me.TEmpresa.MaxLength = 30
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.Size = New System.Drawing.Size(549, 20)
        Me.TEmpresa.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Empresa"
        '
        'BCambiarEmail
        '
        Me.BCambiarEmail.Location = New System.Drawing.Point(312, 118)
        Me.BCambiarEmail.Name = "BCambiarEmail"
        Me.BCambiarEmail.Size = New System.Drawing.Size(168, 31)
        Me.BCambiarEmail.TabIndex = 6
        Me.BCambiarEmail.Text = "Actualizar datos"
        Me.BCambiarEmail.UseVisualStyleBackColor = True
        '
        'TEMail
        '
        Me.TEMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEMail.Location = New System.Drawing.Point(130, 83)
        Me.TEMail.MaxLength = 30
        Me.TEMail.Name = "TEMail"
        Me.TEMail.Size = New System.Drawing.Size(549, 20)
        Me.TEMail.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(26, 86)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Email"
        '
        'GrCambioDeClave
        '
        Me.GrCambioDeClave.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCambioDeClave.Controls.Add(Me.BPasswordCambiar)
        Me.GrCambioDeClave.Controls.Add(Me.TPasswordRepetir)
        Me.GrCambioDeClave.Controls.Add(Me.Label10)
        Me.GrCambioDeClave.Controls.Add(Me.TPasswordNueva)
        Me.GrCambioDeClave.Controls.Add(Me.Label9)
        Me.GrCambioDeClave.Controls.Add(Me.TPasswordAnterior)
        Me.GrCambioDeClave.Controls.Add(Me.Label8)
        Me.GrCambioDeClave.Location = New System.Drawing.Point(16, 14)
        Me.GrCambioDeClave.Name = "GrCambioDeClave"
        Me.GrCambioDeClave.Size = New System.Drawing.Size(695, 116)
        Me.GrCambioDeClave.TabIndex = 0
        Me.GrCambioDeClave.TabStop = False
        Me.GrCambioDeClave.Text = "Cambio de clave"
        '
        'BPasswordCambiar
        '
        Me.BPasswordCambiar.Location = New System.Drawing.Point(313, 70)
        Me.BPasswordCambiar.Name = "BPasswordCambiar"
        Me.BPasswordCambiar.Size = New System.Drawing.Size(168, 31)
        Me.BPasswordCambiar.TabIndex = 6
        Me.BPasswordCambiar.Text = "Cambiar contraseña"
        Me.BPasswordCambiar.UseVisualStyleBackColor = True
        '
        'TPasswordRepetir
        '
        Me.TPasswordRepetir.Location = New System.Drawing.Point(131, 81)
        Me.TPasswordRepetir.Name = "TPasswordRepetir"
        Me.TPasswordRepetir.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8362)
        Me.TPasswordRepetir.Size = New System.Drawing.Size(130, 20)
        Me.TPasswordRepetir.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Repetir contraseña"
        '
        'TPasswordNueva
        '
        Me.TPasswordNueva.Location = New System.Drawing.Point(131, 55)
        Me.TPasswordNueva.Name = "TPasswordNueva"
        Me.TPasswordNueva.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8362)
        Me.TPasswordNueva.Size = New System.Drawing.Size(130, 20)
        Me.TPasswordNueva.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(26, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Nueva contraseña"
        '
        'TPasswordAnterior
        '
        Me.TPasswordAnterior.Location = New System.Drawing.Point(131, 29)
        Me.TPasswordAnterior.Name = "TPasswordAnterior"
        Me.TPasswordAnterior.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8362)
        Me.TPasswordAnterior.Size = New System.Drawing.Size(130, 20)
        Me.TPasswordAnterior.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(26, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Contraseña anterior"
        '
        'TabAsignarLicencias
        '
        Me.TabAsignarLicencias.Controls.Add(Me.TabAsignar)
        Me.TabAsignarLicencias.Location = New System.Drawing.Point(4, 22)
        Me.TabAsignarLicencias.Name = "TabAsignarLicencias"
        Me.TabAsignarLicencias.Size = New System.Drawing.Size(732, 383)
        Me.TabAsignarLicencias.TabIndex = 2
        Me.TabAsignarLicencias.Text = "Asignar licencias"
        Me.TabAsignarLicencias.UseVisualStyleBackColor = True
        '
        'TabAsignar
        '
        Me.TabAsignar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabAsignar.Controls.Add(Me.TabNuevoUsuario)
        Me.TabAsignar.Controls.Add(Me.TabGrabarLicencias)
        Me.TabAsignar.Location = New System.Drawing.Point(16, 15)
        Me.TabAsignar.Name = "TabAsignar"
        Me.TabAsignar.SelectedIndex = 0
        Me.TabAsignar.Size = New System.Drawing.Size(696, 347)
        Me.TabAsignar.TabIndex = 16
        '
        'TabNuevoUsuario
        '
        Me.TabNuevoUsuario.Controls.Add(Me.BGrabarNuevoUsuario)
        Me.TabNuevoUsuario.Controls.Add(Me.TNuevoCif)
        Me.TabNuevoUsuario.Controls.Add(Me.TNuevoEmail)
        Me.TabNuevoUsuario.Controls.Add(Me.Label3)
        Me.TabNuevoUsuario.Controls.Add(Me.TNuevoClave)
        Me.TabNuevoUsuario.Controls.Add(Me.Label4)
        Me.TabNuevoUsuario.Controls.Add(Me.TNuevoContacto)
        Me.TabNuevoUsuario.Controls.Add(Me.Label5)
        Me.TabNuevoUsuario.Controls.Add(Me.TNuevoEmpresa)
        Me.TabNuevoUsuario.Controls.Add(Me.Label6)
        Me.TabNuevoUsuario.Controls.Add(Me.Label7)
        Me.TabNuevoUsuario.Location = New System.Drawing.Point(4, 22)
        Me.TabNuevoUsuario.Name = "TabNuevoUsuario"
        Me.TabNuevoUsuario.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNuevoUsuario.Size = New System.Drawing.Size(688, 321)
        Me.TabNuevoUsuario.TabIndex = 0
        Me.TabNuevoUsuario.Text = "Nuevo usuario"
        Me.TabNuevoUsuario.UseVisualStyleBackColor = True
        '
        'BGrabarNuevoUsuario
        '
        Me.BGrabarNuevoUsuario.Location = New System.Drawing.Point(96, 161)
        Me.BGrabarNuevoUsuario.Name = "BGrabarNuevoUsuario"
        Me.BGrabarNuevoUsuario.Size = New System.Drawing.Size(243, 27)
        Me.BGrabarNuevoUsuario.TabIndex = 16
        Me.BGrabarNuevoUsuario.Text = "Grabar nuevo usuario"
        Me.BGrabarNuevoUsuario.UseVisualStyleBackColor = True
        '
        'TNuevoCif
        '
        Me.TNuevoCif.Location = New System.Drawing.Point(96, 20)
        Me.TNuevoCif.Name = "TNuevoCif"
        Me.TNuevoCif.Size = New System.Drawing.Size(243, 20)
        Me.TNuevoCif.TabIndex = 11
        '
        'TNuevoEmail
        '
        Me.TNuevoEmail.Location = New System.Drawing.Point(96, 123)
        Me.TNuevoEmail.Name = "TNuevoEmail"
        Me.TNuevoEmail.Size = New System.Drawing.Size(243, 20)
        Me.TNuevoEmail.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Cif"
        '
        'TNuevoClave
        '
        Me.TNuevoClave.Location = New System.Drawing.Point(96, 97)
        Me.TNuevoClave.Name = "TNuevoClave"
        Me.TNuevoClave.Size = New System.Drawing.Size(243, 20)
        Me.TNuevoClave.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Empresa"
        '
        'TNuevoContacto
        '
        Me.TNuevoContacto.Location = New System.Drawing.Point(96, 71)
        Me.TNuevoContacto.Name = "TNuevoContacto"
        Me.TNuevoContacto.Size = New System.Drawing.Size(243, 20)
        Me.TNuevoContacto.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Contacto"
        '
        'TNuevoEmpresa
        '
        Me.TNuevoEmpresa.Location = New System.Drawing.Point(96, 45)
        Me.TNuevoEmpresa.Name = "TNuevoEmpresa"
        Me.TNuevoEmpresa.Size = New System.Drawing.Size(243, 20)
        Me.TNuevoEmpresa.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Clave"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Email"
        '
        'TabGrabarLicencias
        '
        Me.TabGrabarLicencias.Controls.Add(Me.LYaExiste)
        Me.TabGrabarLicencias.Controls.Add(Me.CoPrograma)
        Me.TabGrabarLicencias.Controls.Add(Me.BCargarClientes)
        Me.TabGrabarLicencias.Controls.Add(Me.BAsignarLicencias)
        Me.TabGrabarLicencias.Controls.Add(Me.TNLicencias)
        Me.TabGrabarLicencias.Controls.Add(Me.Label17)
        Me.TabGrabarLicencias.Controls.Add(Me.TFechaLimite)
        Me.TabGrabarLicencias.Controls.Add(Me.Label16)
        Me.TabGrabarLicencias.Controls.Add(Me.TVersion)
        Me.TabGrabarLicencias.Controls.Add(Me.Label15)
        Me.TabGrabarLicencias.Controls.Add(Me.Label14)
        Me.TabGrabarLicencias.Controls.Add(Me.Label11)
        Me.TabGrabarLicencias.Controls.Add(Me.CoCliente)
        Me.TabGrabarLicencias.Location = New System.Drawing.Point(4, 22)
        Me.TabGrabarLicencias.Name = "TabGrabarLicencias"
        Me.TabGrabarLicencias.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGrabarLicencias.Size = New System.Drawing.Size(688, 321)
        Me.TabGrabarLicencias.TabIndex = 1
        Me.TabGrabarLicencias.Text = "Licencias"
        Me.TabGrabarLicencias.UseVisualStyleBackColor = True
        '
        'LYaExiste
        '
        Me.LYaExiste.AutoSize = True
        Me.LYaExiste.Location = New System.Drawing.Point(250, 172)
        Me.LYaExiste.Name = "LYaExiste"
        Me.LYaExiste.Size = New System.Drawing.Size(76, 13)
        Me.LYaExiste.TabIndex = 20
        Me.LYaExiste.Text = "* YA EXISTE *"
        Me.LYaExiste.Visible = False
        '
        'CoPrograma
        '
        Me.CoPrograma.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoPrograma.FormattingEnabled = True
        Me.CoPrograma.Location = New System.Drawing.Point(79, 49)
        Me.CoPrograma.Name = "CoPrograma"
        Me.CoPrograma.Size = New System.Drawing.Size(165, 22)
        Me.CoPrograma.TabIndex = 19
        '
        'BCargarClientes
        '
        Me.BCargarClientes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCargarClientes.Image = My.Resources.Resources.RehacerLista_16
        Me.BCargarClientes.Location = New System.Drawing.Point(639, 12)
        Me.BCargarClientes.Name = "BCargarClientes"
        Me.BCargarClientes.Size = New System.Drawing.Size(43, 29)
        Me.BCargarClientes.TabIndex = 18
        Me.BCargarClientes.UseVisualStyleBackColor = True
        '
        'BAsignarLicencias
        '
        Me.BAsignarLicencias.Location = New System.Drawing.Point(79, 165)
        Me.BAsignarLicencias.Name = "BAsignarLicencias"
        Me.BAsignarLicencias.Size = New System.Drawing.Size(165, 27)
        Me.BAsignarLicencias.TabIndex = 17
        Me.BAsignarLicencias.Text = "Asignar licencias"
        Me.BAsignarLicencias.UseVisualStyleBackColor = True
        '
        'TNLicencias
        '
        Me.TNLicencias.Location = New System.Drawing.Point(79, 129)
        Me.TNLicencias.Name = "TNLicencias"
        Me.TNLicencias.Size = New System.Drawing.Size(165, 20)
        Me.TNLicencias.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(63, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Nº licencias"
        '
        'TFechaLimite
        '
        Me.TFechaLimite.Location = New System.Drawing.Point(79, 103)
        Me.TFechaLimite.Name = "TFechaLimite"
        Me.TFechaLimite.Size = New System.Drawing.Size(165, 20)
        Me.TFechaLimite.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Fecha límite"
        '
        'TVersion
        '
        Me.TVersion.Location = New System.Drawing.Point(79, 77)
        Me.TVersion.Name = "TVersion"
        Me.TVersion.Size = New System.Drawing.Size(165, 20)
        Me.TVersion.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Hasta versión"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Programa"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Cliente"
        '
        'CoCliente
        '
        Me.CoCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoCliente.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoCliente.FormattingEnabled = True
        Me.CoCliente.Location = New System.Drawing.Point(79, 17)
        Me.CoCliente.Name = "CoCliente"
        Me.CoCliente.Size = New System.Drawing.Size(554, 22)
        Me.CoCliente.TabIndex = 6
        '
        'BCambiarContratadas
        '
        Me.BCambiarContratadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCambiarContratadas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCambiarContratadas.Location = New System.Drawing.Point(352, 9)
        Me.BCambiarContratadas.Name = "BCambiarContratadas"
        Me.BCambiarContratadas.Size = New System.Drawing.Size(102, 29)
        Me.BCambiarContratadas.TabIndex = 29
        Me.BCambiarContratadas.Text = "Modificar"
        Me.BCambiarContratadas.UseVisualStyleBackColor = True
        Me.BCambiarContratadas.Visible = False
        '
        'BCambiarAsignadas
        '
        Me.BCambiarAsignadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCambiarAsignadas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCambiarAsignadas.Location = New System.Drawing.Point(352, 150)
        Me.BCambiarAsignadas.Name = "BCambiarAsignadas"
        Me.BCambiarAsignadas.Size = New System.Drawing.Size(102, 29)
        Me.BCambiarAsignadas.TabIndex = 30
        Me.BCambiarAsignadas.Text = "Modificar"
        Me.BCambiarAsignadas.UseVisualStyleBackColor = True
        Me.BCambiarAsignadas.Visible = False
        '
        'FLicencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(764, 535)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.GrUsuario)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FLicencias"
        Me.Text = "Licencias"
        Me.GrUsuario.ResumeLayout(False)
        Me.GrUsuario.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabLicencias.ResumeLayout(False)
        Me.TabLicencias.PerformLayout()
        Me.TabRegistrarEstacion.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrDatosEquipo.ResumeLayout(False)
        Me.GrDatosEquipo.PerformLayout()
        Me.GrRegistrarPuestos.ResumeLayout(False)
        Me.GrRegistrarPuestos.PerformLayout()
        Me.TabPanelDeControl.ResumeLayout(False)
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GrCambioDeClave.ResumeLayout(False)
        Me.GrCambioDeClave.PerformLayout()
        Me.TabAsignarLicencias.ResumeLayout(False)
        Me.TabAsignar.ResumeLayout(False)
        Me.TabNuevoUsuario.ResumeLayout(False)
        Me.TabNuevoUsuario.PerformLayout()
        Me.TabGrabarLicencias.ResumeLayout(False)
        Me.TabGrabarLicencias.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GrUsuario As System.Windows.Forms.GroupBox
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabLicencias As System.Windows.Forms.TabPage
    Friend WithEvents TabRegistrarEstacion As System.Windows.Forms.TabPage
    Friend WithEvents TabAsignarLicencias As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TNuevoEmail As System.Windows.Forms.TextBox
    Friend WithEvents TNuevoClave As System.Windows.Forms.TextBox
    Friend WithEvents TNuevoContacto As System.Windows.Forms.TextBox
    Friend WithEvents TNuevoEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents TNuevoCif As System.Windows.Forms.TextBox
    Friend WithEvents TabAsignar As System.Windows.Forms.TabControl
    Friend WithEvents TabNuevoUsuario As System.Windows.Forms.TabPage
    Friend WithEvents TabGrabarLicencias As System.Windows.Forms.TabPage
    Friend WithEvents BGrabarNuevoUsuario As System.Windows.Forms.Button
    Friend WithEvents LEmpresa As System.Windows.Forms.Label
    Friend WithEvents LCif As System.Windows.Forms.Label
    Friend WithEvents TabPanelDeControl As System.Windows.Forms.TabPage
    Friend WithEvents GrCambioDeClave As System.Windows.Forms.GroupBox
    Friend WithEvents BPasswordCambiar As System.Windows.Forms.Button
    Friend WithEvents TPasswordRepetir As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TPasswordNueva As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TPasswordAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LEmail As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LContacto As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CoCliente As System.Windows.Forms.ComboBox
    Friend WithEvents TFechaLimite As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BAsignarLicencias As System.Windows.Forms.Button
    Friend WithEvents TNLicencias As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BCargarClientes As System.Windows.Forms.Button
    Friend WithEvents CoPrograma As System.Windows.Forms.ComboBox
    Friend WithEvents LYaExiste As System.Windows.Forms.Label
    Friend WithEvents BCopiarListaAsignadas As System.Windows.Forms.Button
    Friend WithEvents BRehacerListaAsignadas As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LVContratadas As System.Windows.Forms.ListView
    Friend WithEvents ColPrograma As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColFechaLimite As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColNLicencias As System.Windows.Forms.ColumnHeader
    Friend WithEvents BCopiarListaEnUso As System.Windows.Forms.Button
    Friend WithEvents BRehacerListaEnUso As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LvEnUso As System.Windows.Forms.ListView
    Friend WithEvents ColEquipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColNombre As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColNLicenciasEquipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColFechaAlta As System.Windows.Forms.ColumnHeader
    Friend WithEvents GrDatosEquipo As System.Windows.Forms.GroupBox
    Friend WithEvents LNombreEquipo As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LCodigoEquipo As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GrRegistrarPuestos As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BAnularRegistroEquipo As System.Windows.Forms.Button
    Friend WithEvents BRegistrarEquipo As System.Windows.Forms.Button
    Friend WithEvents LLAplicacion As System.Windows.Forms.Label
    Friend WithEvents CoAplicacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TNLicenciasEquipo As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ColFechaActualizacion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColFechaBaja As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents BCopiar As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColVersionPrograma As System.Windows.Forms.ColumnHeader
    Friend WithEvents LPrograma As System.Windows.Forms.Label
    Friend WithEvents TVersionEquipo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents BComprobar As System.Windows.Forms.Button
    Friend WithEvents BActualizar As System.Windows.Forms.Button
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents BCambiarEmail As System.Windows.Forms.Button
    Friend WithEvents TEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TContacto As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BAnularRegistroOtroEquipo As System.Windows.Forms.Button
    Friend WithEvents BCambiarContratadas As System.Windows.Forms.Button
    Friend WithEvents BCambiarAsignadas As System.Windows.Forms.Button
End Class
