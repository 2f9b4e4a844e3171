' Wires behaviour into a form's control tree by walking containers recursively and attaching
' shared or instance event handlers to the leaf controls. The handlers convert a typed "." into
' the system decimal separator, turn Enter into Tab, and link a text field to a button that F12
' clicks and whose caption switches between "F12" and "...". Other handlers paint edited fields in
' ColorModificado and raise _HayCambios, select all text on entry, and copy a control's Tag into a
' status label or bar item. Rellenando is the shared switch: while it is True, value changes are
' neither coloured nor flagged. AddHandler never removes an earlier subscription, so calling any
' attach method twice on the same controls makes each handler run twice.
Partial Public Class Form

    Partial Public Class __Eventos

        ''' <summary>
        ''' While True, the colouring handlers (TDatoRojo, ChDatoRojo, RbDatoRojo and the
        ''' SearchLookUpEdit one) leave ForeColor and _HayCambios untouched, so values loaded by
        ''' code are not taken for user edits; the SearchLookUpEdit handler still refreshes its
        ''' tooltip.
        ''' </summary>
        Public Rellenando As Boolean

        ' =======================================================================================================

        Public EtiquetaTag As ToolStripStatusLabel
        ''' <summary>
        ''' Control_Enter writes the entered control's Tag text to this bar item and to EtiquetaTag
        ''' independently; either, both or neither may be set, and a Nothing target is skipped.
        ''' </summary>
        Public BarItemTag As DevExpress.XtraBars.BarItem

        ' Color de los elementos modificados
        ' Entradas o salidas de datos de las casillas de código con corrección de la coma
        Public Shared Function KeyPress_CorrigeComa(e As KeyPressEventArgs) As Boolean
            ' When the separator is ".", nothing is done. Otherwise a typed "." is swallowed
            ' through Handled and the separator is sent as a new keystroke, so with "," typing 3.5
            ' leaves 3,5. The resent keystroke raises KeyPress again, but its character is no
            ' longer ".", so it does not loop.
            Try
                Dim SepDec As String = TallaVik.Extensiones.SYS_SeparadorDecimal
                If SepDec <> "." Then
                    If e.KeyChar = "."c Then
                        ' Quitamos el punto
                        e.Handled = True
                        'Enviarmos una coma que es el separador decimal no numérico
                        System.Windows.Forms.SendKeys.Send(SepDec)
                    End If
                End If
                ' True means no exception, not that a key was replaced; False only comes from the
                ' Catch.
                Return True
            Catch exc As Exception
                Return False
            End Try
        End Function
        ' ----------------------------------------TabConEnter--------------------------------------------------------------------------
        Public Shared Sub Delegado_TabConEnter_KeyPress(sender As Object, e As KeyPressEventArgs)
            Try
                ' Enter is turned into a Tab keystroke, which moves focus to the next control in
                ' tab order; Handled stops the control from also processing the Enter character.
                Select Case e.KeyChar
                    Case ChrW(Keys.Enter)
                        System.Windows.Forms.SendKeys.Send("{TAB}")
                        e.Handled = True
                End Select
            Catch exc As Exception
            End Try
        End Sub

        ' ----------------------------------CorrigeComa--------------------------------------------------------------------------
        Public Shared Sub Delegado_CorrigeComa_KeyPress(sender As Object, e As KeyPressEventArgs)
            ' The Boolean result is discarded, so any failure inside the conversion is silent.
            KeyPress_CorrigeComa(e)
        End Sub
        ''' <summary>
        ''' Para asignar a todos los controles el corrector decimal de coma
        ''' </summary>
        ''' <param name="CC">Control contenedor a analizar</param>
        ''' <param name="SoloTextBoxAlineadosDerecha">Si es true, sólo corrige aquellos Textbox alineados a la derecha</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function KeyPress_CorrigeComa(CC As System.Windows.Forms.Control, Optional SoloTextBoxAlineadosDerecha As Boolean = False) As Boolean
            ' Instance entry point that only forwards to the shared implementation.
            Return __KeyPress_CorrigeComa(CC, SoloTextBoxAlineadosDerecha)
        End Function
        ''' <summary>
        ''' Any child that has children is treated purely as a container and recursed into with the
        ''' filter forced to False. So the right-aligned filter applies only to CC's direct leaf
        ''' children, and every leaf inside a nested panel gets the handler.
        ''' </summary>
        Public Shared Function __KeyPress_CorrigeComa(CC As System.Windows.Forms.Control, Optional SoloTextBoxAlineadosDerecha As Boolean = False) As Boolean
            Dim c As System.Windows.Forms.Control
            Try
                ' Recursivo y a las casillas
                For Each c In CC.Controls
                    If c.HasChildren Then
                        __KeyPress_CorrigeComa(c, False)
                    Else
                        ' With the filter on, a ComboBox never qualifies, because only TextBox and
                        ' MaskedTextBox alignment is checked. Any leaf type not listed below, such
                        ' as a label or button, gets the handler whatever the flag says.
                        If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox OrElse TypeOf c Is MaskedTextBox Then
                            Dim Procesar As Boolean = False
                            If SoloTextBoxAlineadosDerecha Then
                                If (TypeOf c Is TextBox AndAlso CType(c, TextBox).TextAlign = HorizontalAlignment.Right) OrElse (TypeOf c Is MaskedTextBox AndAlso CType(c, MaskedTextBox).TextAlign = HorizontalAlignment.Right) Then
                                    Procesar = True
                                End If
                            Else
                                Procesar = True
                            End If
                            If Procesar Then
                                AddHandler c.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
                            End If
                        ElseIf TypeOf c Is DevExpress.XtraEditors.TextEdit Then
                            If SoloTextBoxAlineadosDerecha Then
                                ' For DevExpress editors, right alignment means HorzAlignment.Far
                                ' in the appearance text options; the same test repeats for
                                ' ButtonEdit and ComboBoxEdit.
                                If CType(c, DevExpress.XtraEditors.TextEdit).Properties.Appearance.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far Then
                                    AddHandler c.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
                                End If
                            Else
                                AddHandler c.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
                            End If
                        ElseIf TypeOf c Is DevExpress.XtraEditors.ButtonEdit Then
                            If SoloTextBoxAlineadosDerecha Then
                                If CType(c, DevExpress.XtraEditors.ButtonEdit).Properties.Appearance.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far Then
                                    AddHandler c.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
                                End If
                            Else
                                AddHandler c.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
                            End If
                        ElseIf TypeOf c Is DevExpress.XtraEditors.ComboBoxEdit Then
                            If SoloTextBoxAlineadosDerecha Then
                                If CType(c, DevExpress.XtraEditors.ComboBoxEdit).Properties.Appearance.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far Then
                                    AddHandler c.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
                                End If
                            Else
                                AddHandler c.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
                            End If
                        Else
                            ' Campo no controlado, atajo
                            AddHandler c.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
                        End If
                    End If
                Next
                ' Handlers attached before an exception stay attached even when False is returned.
                Return True
            Catch exc As Exception
                Return False
            End Try
        End Function

        ' ===================== ¡¡ALT!!+F12 ======================================================

        ' Botones indicados explícitamente para cada casilla (sin retener casillas ya liberadas)
        Private Shared ReadOnly BotonesF12 As New System.Runtime.CompilerServices.ConditionalWeakTable(Of System.Windows.Forms.Control, System.Windows.Forms.Control)

        ''' <summary>
        ''' Registers CtrBoton as the explicit F12 button for CtrTexto, which takes precedence over
        ''' the name convention in DimeBoton. The ConditionalWeakTable does not keep CtrTexto alive,
        ''' so entries disappear with their controls. A Nothing button leaves any earlier mapping in
        ''' place, and the handlers are still attached, relying on name lookup. Each call adds the
        ''' three handlers again, so registering twice makes F12 click twice.
        ''' </summary>
        Public Shared Function ColocarEventosSeleccionarF12(CtrTexto As System.Windows.Forms.Control, CtrBoton As System.Windows.Forms.Control) As Boolean
            ' ************************************************************************************
            ' CtrTexto, es el textbox que recibe los ENTER, LEAVE y KeyDown
            ' CtrBoton, es el botón que recibe F12
            ' ************************************************************************************
            If CtrBoton IsNot Nothing Then
                ' ConditionalWeakTable.Add throws on an existing key, so removing first lets a
                ' second registration replace the button instead of failing.
                BotonesF12.Remove(CtrTexto)
                BotonesF12.Add(CtrTexto, CtrBoton)
            End If
            AddHandler CtrTexto.Enter, AddressOf EntrarEnCasillaSeleccion
            ' The handlers get the button through DimeBoton each time they run: the one passed here, or else by name.
            AddHandler CtrTexto.Leave, AddressOf SalirDeCasillaSeleccion
            AddHandler CtrTexto.KeyDown, AddressOf PulsarF12
            Return True
        End Function
        ''' <summary>
        ''' Coloca los eventos para seleccionar los textos.
        ''' - Cuando entra se selecciona y el botón tiene F-12
        ''' - Cuando sale el botón tiene "..."
        ''' En la pulsación de F-12 en el textbox, se ejecuta un Click en CtrBoton
        ''' </summary>
        ''' <param name="Ctr">Textbox que recibe los eventos (Ctr asociado)</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function ColocarEventosSeleccionarF12(Ctr As System.Windows.Forms.Control) As Boolean
            ' CtrTexto.Enter
            ' CtrTexto.Leave
            ' CtrTexto.KeyDown
            Try
                ' Recursivo y a las casillas
                If Control.EsContenedor(Ctr) Then
                    ' Each child is handled through this same overload, so nested panels are
                    ' walked to any depth.
                    For Each CtrTexto As System.Windows.Forms.Control In Ctr.Controls
                        ColocarEventosSeleccionarF12(CtrTexto)
                    Next
                    Return True
                ElseIf TypeOf Ctr Is TextBox OrElse TypeOf Ctr Is ComboBox OrElse TypeOf Ctr Is MaskedTextBox Then
                    ' Los que son normales
                    Dim CtrBoton As System.Windows.Forms.Control
                    ' Handlers are attached only when a button can be found, either registered or
                    ' by the name convention. A field without one gets no Enter, Leave or F12
                    ' behaviour, including no select-all.
                    CtrBoton = DimeBoton(Ctr)
                    If CtrBoton Is Nothing Then
                        Return True
                    Else
                        AddHandler Ctr.Enter, AddressOf EntrarEnCasillaSeleccion
                        AddHandler Ctr.Leave, AddressOf SalirDeCasillaSeleccion
                        AddHandler Ctr.KeyDown, AddressOf PulsarF12
                    End If
                ElseIf TypeOf Ctr Is DevExpress.XtraEditors.ButtonEdit Then
                    ' No hacemos nada (reservado a búsquedas)
                    Return True
                Else
                    ' Campo no controlado
                    ' Es cuando es una etiqueta.
                    ' No hacemos nada
                End If
                ' ==============================================================================================
                Return True
            Catch exc As Exception
                ' Handlers already attached to earlier siblings remain when an exception ends the
                ' walk.
                Return False
            End Try
        End Function
        ' ------------------------------------------------------------------------------------
        Private Shared Sub EntrarEnCasillaSeleccion(sender As Object, e As EventArgs)
            Dim CtrBoton As System.Windows.Forms.Control
            Try
                ' The caption becomes "F12" only for an enabled button, so a disabled button keeps
                ' whatever text it had while the field has focus.
                CtrBoton = DimeBoton(sender)
                If CtrBoton IsNot Nothing Then
                    If CtrBoton.Enabled Then
                        CtrBoton.Text = "F12"
                    End If
                End If
                ' Only the three WinForms types have their text selected; any other sender just
                ' gets the caption change.
                If TypeOf sender Is TextBox Then
                    Dim c As TextBox
                    c = CType(sender, TextBox)
                    c.SelectAll()
                ElseIf TypeOf sender Is MaskedTextBox Then
                    Dim c As MaskedTextBox
                    c = CType(sender, MaskedTextBox)
                    c.SelectAll()
                ElseIf TypeOf sender Is ComboBox Then
                    Dim c As ComboBox
                    c = CType(sender, ComboBox)
                    c.SelectAll()
                End If
            Catch exc As Exception
                ' Errors are shown through Util.MostrarError instead of propagating out of the
                ' Enter event.
                Util.MostrarError(exc, "")
            End Try
        End Sub

        Private Shared Sub SalirDeCasillaSeleccion(sender As Object, e As EventArgs)
            Dim CtrBoton As System.Windows.Forms.Control
            Try
                ' Unlike Enter, this restores "..." whether or not the button is enabled.
                CtrBoton = DimeBoton(sender)
                If CtrBoton IsNot Nothing Then
                    CtrBoton.Text = "..."
                End If
            Catch exc As Exception
                Util.MostrarError(exc, "")
            End Try
        End Sub

        Private Shared Sub PulsarF12(sender As Object, e As KeyEventArgs)
            Dim CtrBoton As System.Windows.Forms.Control
            Try
                ' Only F12 is acted on; every other key passes through untouched because Handled
                ' is never set.
                Select Case e.KeyCode
                    Case Keys.F12
                        CtrBoton = DimeBoton(sender)
                        If CtrBoton IsNot Nothing Then
                            If CtrBoton.Enabled Then
                                ' Only WinForms Button and DevExpress SimpleButton are clicked;
                                ' any other registered control type shows a message instead.
                                If TypeOf CtrBoton Is Button Then
                                    CType(CtrBoton, Button).PerformClick()
                                ElseIf TypeOf CtrBoton Is DevExpress.XtraEditors.SimpleButton Then
                                    CType(CtrBoton, DevExpress.XtraEditors.SimpleButton).PerformClick()
                                Else
                                    Util.DarMensaje("Control botón?")
                                End If
                            End If
                        End If
                End Select
            Catch exc As Exception
                Util.MostrarError(exc, "")
            End Try
        End Sub
        ''' <summary>
        ''' Resolves a field's button. An entry in BotonesF12 wins; otherwise the button is looked
        ''' up by name in the field's own parent. The name is "B" plus the field name without its
        ''' first character, or without its first two for a ComboBox. Returns Nothing when the
        ''' sender is of another type, has no name or no match exists.
        ''' </summary>
        Private Shared Function DimeBoton(sender As Object) As System.Windows.Forms.Control
            Try
                Dim CtrBoton As System.Windows.Forms.Control = Nothing
                Dim N As String = ""
                Dim Asignado As System.Windows.Forms.Control = Nothing
                ' The registered mapping is checked for any Control, so it also works for controls
                ' outside the three name-convention types.
                If TypeOf sender Is System.Windows.Forms.Control AndAlso BotonesF12.TryGetValue(CType(sender, System.Windows.Forms.Control), Asignado) Then
                    Return Asignado
                End If
                If TypeOf sender Is TextBox Then
                    Dim Ctr As TextBox
                    Ctr = CType(sender, TextBox)
                    If Ctr.Name <> "" Then
                        ' Example: a TextBox named TImporte maps to BImporte. The string indexer
                        ' of ControlCollection yields Nothing when no control has that name, and
                        ' the inner Try absorbs other failures, so a missing button gives Nothing
                        ' silently.
                        N = "B" & Ctr.Name.Substring(1)
                        Try
                            CtrBoton = Ctr.Parent.Controls(N)
                        Catch exc As Exception
                            ' No está
                        End Try
                    End If
                ElseIf TypeOf sender Is ComboBox Then
                    Dim Ctr As ComboBox
                    Ctr = CType(sender, ComboBox)
                    If Ctr.Name <> "" Then
                        ' A one-character name is skipped because Substring(2) would be out of
                        ' range; a two-character name looks for a control named just "B".
                        If Ctr.Name.Length < 2 Then
                        Else
                            ' The ComboBox and MaskedTextBox lookups cast the match to Button. A
                            ' non-Button match goes to the outer Catch, which reports the error
                            ' and returns Nothing; the TextBox lookup returns any control type
                            ' found.
                            N = "B" & Ctr.Name.Substring(2) ' (Nombre = F_PagosDesc)
                            CtrBoton = CType(Ctr.Parent.Controls(N), Button)
                        End If
                    End If
                ElseIf TypeOf sender Is MaskedTextBox Then
                    Dim Ctr As MaskedTextBox
                    Ctr = CType(sender, MaskedTextBox)
                    If Ctr.Name <> "" Then
                        N = "B" & Ctr.Name.Substring(1)
                        CtrBoton = CType(Ctr.Parent.Controls(N), Button)
                    End If
                End If
                Return CtrBoton
            Catch exc As Exception
                Util.MostrarError(exc, "")
                Return Nothing
            End Try
        End Function

        ' ==============================ColocarRojoAlCambiar====================================================================
        Private Sub SearchLookupEdit_Rojo_EditValueChanged(sender As Object, e As EventArgs)
            ' Marks the lookup as edited unless Rellenando is set, then always rebuilds the
            ' tooltip. For example, EditValue 7 with display text Madrid gives "7 - Madrid".
            Try
                Dim CtrLista As DevExpress.XtraEditors.SearchLookUpEdit
                CtrLista = CType(sender, DevExpress.XtraEditors.SearchLookUpEdit)
                If Rellenando = False Then
                    CtrLista.ForeColor = ColorModificado
                    _HayCambios = True
                End If
                If CtrLista.EditValue Is Nothing Then
                    CtrLista.ToolTip = "No se ha seleccionado ningún valor"
                Else
                    CtrLista.ToolTip = CtrLista.EditValue.ToString & " - " & CtrLista.Text
                End If
                CtrLista = Nothing
            Catch exc As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Containers are recursed into with SoloControlesConTag forced to True, whatever the
        ''' caller passed, so the untagged option reaches only CC's direct children. Each handler
        ''' colours the control and sets _HayCambios once it changes while Rellenando is False.
        ''' </summary>
        Public Function ColocarRojoAlCambiar(CC As System.Windows.Forms.Control, Optional SoloControlesConTag As Boolean = True) As Boolean
            ' Detecta los cambios en los objetos y los pone de color rojo.
            ' Ponemos eventos TextChange y CheckedChange según corresponda
            Dim c As System.Windows.Forms.Control
            Try
                For Each c In CC.Controls
                    Dim ColocarEventos As Boolean = True
                    ' The StrDX lookup is recognised by its full type name string, so it is
                    ' matched without a typed reference to it.
                    Dim tipocontrol = c.GetType().ToString
                    If c.HasChildren Then
                        ' These editor types host inner child controls, so they are treated as
                        ' leaves and get their own handler instead of being recursed into.
                        ' SearchLookUpEdit derives from ButtonEdit, which derives from TextEdit,
                        ' so this order, repeated below, keeps each on its most specific branch.
                        If TypeOf c Is DevExpress.XtraEditors.SearchLookUpEdit Then
                        ElseIf TypeOf c Is DevExpress.XtraEditors.ButtonEdit Then
                        ElseIf TypeOf c Is DevExpress.XtraEditors.TextEdit Then
                        ElseIf tipocontrol = "StrDX.StrSearchLookupEdit" Then
                            ' Control del StrDX
                        Else
                            ColocarRojoAlCambiar(c, True)
                            ' The container itself gets no handler; only its descendants were
                            ' wired by the recursive call.
                            ColocarEventos = False
                        End If
                    End If
                    If ColocarEventos Then
                        ' By default only controls carrying a Tag are tracked, so untagged fields
                        ' can change without colouring or flagging the form.
                        If SoloControlesConTag = False OrElse c.Tag IsNot Nothing Then
                            If TypeOf c Is TextBox Then
                                AddHandler c.TextChanged, AddressOf TDatoRojo_TextChanged
                            ElseIf TypeOf c Is MaskedTextBox Then
                                AddHandler c.TextChanged, AddressOf TDatoRojo_TextChanged
                            ElseIf TypeOf c Is ComboBox Then
                                AddHandler c.TextChanged, AddressOf TDatoRojo_TextChanged
                            ElseIf TypeOf c Is CheckBox Then
                                Dim CtrChecked As CheckBox
                                CtrChecked = CType(c, CheckBox)
                                AddHandler CtrChecked.CheckedChanged, AddressOf ChDatoRojo_CheckedChanged
                            ElseIf TypeOf c Is DevExpress.XtraEditors.CheckEdit Then
                                Dim CtrChecked As DevExpress.XtraEditors.CheckEdit
                                CtrChecked = CType(c, DevExpress.XtraEditors.CheckEdit)
                                AddHandler CtrChecked.CheckedChanged, AddressOf ChDatoRojo_CheckedChanged
                            ElseIf TypeOf c Is RadioButton Then
                                Dim CtrChecked As RadioButton
                                CtrChecked = CType(c, RadioButton)
                                AddHandler CtrChecked.CheckedChanged, AddressOf RbDatoRojo_CheckedChanged
                            ElseIf TypeOf c Is DevExpress.XtraEditors.SearchLookUpEdit Then
                                Dim CtrLook As DevExpress.XtraEditors.SearchLookUpEdit
                                CtrLook = CType(c, DevExpress.XtraEditors.SearchLookUpEdit)
                                ' The lookup is watched through EditValueChanged rather than
                                ' TextChanged, so a change of selected key is what counts.
                                AddHandler CtrLook.EditValueChanged, AddressOf SearchLookupEdit_Rojo_EditValueChanged
                            ElseIf TypeOf c Is DevExpress.XtraEditors.ButtonEdit Then
                                AddHandler c.TextChanged, AddressOf TDatoRojo_TextChanged
                            ElseIf TypeOf c Is DevExpress.XtraEditors.TextEdit Then
                                AddHandler c.TextChanged, AddressOf TDatoRojo_TextChanged
                            Else
                                Try
                                    ' Any other leaf, including the StrDX lookup that fell through
                                    ' the checks above, is watched through its TextChanged event.
                                    AddHandler c.TextChanged, AddressOf TDatoRojo_TextChanged
                                Catch exc As Exception
                                    ' No tiene TextChanged
                                End Try
                            End If
                        End If
                    End If
                Next
                Return True
            Catch exc As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Every branch does the same thing. It only ever marks a control as changed; restoring the
        ''' colour is left to ColocarColorNormal, and _HayCambios is never cleared here.
        ''' </summary>
        Private Sub TDatoRojo_TextChanged(sender As Object, e As EventArgs)
            Try
                If Rellenando = False Then
                    If TypeOf sender Is TextBox Then
                        Dim c As TextBox
                        c = CType(sender, TextBox)
                        c.ForeColor = ColorModificado
                        _HayCambios = True
                    ElseIf TypeOf sender Is MaskedTextBox Then
                        Dim c As MaskedTextBox
                        c = CType(sender, MaskedTextBox)
                        c.ForeColor = ColorModificado
                        _HayCambios = True
                    ElseIf TypeOf sender Is ComboBox Then
                        Dim c As ComboBox
                        c = CType(sender, ComboBox)
                        c.ForeColor = ColorModificado
                        _HayCambios = True
                    Else
                        Dim Ctr As System.Windows.Forms.Control
                        Ctr = CType(sender, System.Windows.Forms.Control)
                        Ctr.ForeColor = ColorModificado
                        _HayCambios = True
                    End If
                End If
            Catch exc As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Shared by CheckBox and DevExpress CheckEdit, both reached through the base Control
        ''' ForeColor.
        ''' </summary>
        Private Sub ChDatoRojo_CheckedChanged(sender As Object, e As EventArgs)
            Try
                If Rellenando = False Then
                    Dim Ctr As System.Windows.Forms.Control
                    Ctr = CType(sender, System.Windows.Forms.Control)
                    Ctr.ForeColor = ColorModificado
                    _HayCambios = True
                End If
            Catch exc As Exception
            End Try
        End Sub
        ''' <summary>
        ''' In a radio group, a single click raises CheckedChanged on the button being unchecked as
        ''' well as the one being checked, so both turn ColorModificado.
        ''' </summary>
        Private Sub RbDatoRojo_CheckedChanged(sender As Object, e As EventArgs)
            Try
                If Rellenando = False Then
                    Dim ctr As RadioButton = CType(sender, RadioButton)
                    ctr.ForeColor = ColorModificado
                    _HayCambios = True
                End If
            Catch exc As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Any control with children is only recursed into, so DevExpress editors that host inner
        ''' controls are not reset themselves. Only TextBox, ComboBox, CheckBox and RadioButton
        ''' leaves are restored; MaskedTextBox and other types keep their colour. _HayCambios is not
        ''' cleared.
        ''' </summary>
        Public Function ColocarColorNormal(CC As System.Windows.Forms.Control, Optional SoloControlesConTag As Boolean = True) As Boolean
            Dim c As System.Windows.Forms.Control
            Try
                For Each c In CC.Controls
                    If c.HasChildren Then
                        ColocarColorNormal(c, True)
                    Else
                        If SoloControlesConTag = False OrElse c.Tag IsNot Nothing Then
                            If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox OrElse TypeOf c Is CheckBox OrElse TypeOf c Is RadioButton Then
                                ' Only controls currently in ColorModificado are reset, so a field
                                ' given some other custom colour is left alone.
                                If c.ForeColor = ColorModificado Then
                                    c.ForeColor = Drawing.Color.FromKnownColor(KnownColor.ControlText)
                                End If
                            End If
                        End If
                    End If
                Next
                Return True
            Catch exc As Exception
                Util.MostrarError(exc, "")
                Return False
            End Try
        End Function

        ' 1 ============================== Enter_SelectAll =========================================================================
        ''' <summary>
        ''' Selecciona todo el texto de la casilla Cuando entramos en ella
        ''' </summary>
        ''' <param name="CC">Contenedor</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Enter_SelectAll(CC As System.Windows.Forms.Control) As Boolean
            ' Unlike the other walkers, this tests CC itself, so passing a single field attaches
            ' directly to it, while any control with children, including a hosting editor, is only
            ' descended into.
            Dim c As System.Windows.Forms.Control
            Try
                If CC.HasChildren Then
                    For Each c In CC.Controls
                        Enter_SelectAll(c)
                    Next
                Else
                    If TypeOf CC Is TextBox Then
                        AddHandler CC.Enter, AddressOf TDato_Enter
                    ElseIf TypeOf CC Is DevExpress.XtraEditors.TextEdit Then
                        AddHandler CC.Enter, AddressOf TDato_Enter
                    ElseIf TypeOf CC Is DevExpress.XtraEditors.ButtonEdit Then
                        AddHandler CC.Enter, AddressOf TDato_Enter
                    ElseIf TypeOf CC Is MaskedTextBox Then
                        AddHandler CC.Enter, AddressOf TDato_Enter
                    ElseIf TypeOf CC Is ComboBox Then
                        AddHandler CC.Enter, AddressOf TDato_Enter
                    Else
                        ' No controlada/
                        ' No sucede nada.
                    End If
                End If
                Return True
            Catch exc As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Selection happens only for TextBox, MaskedTextBox and ComboBox, so the DevExpress
        ''' editors given this handler above see no effect from it.
        ''' </summary>
        Private Sub TDato_Enter(sender As Object, e As EventArgs)
            Try
                If TypeOf sender Is TextBox Then
                    Dim Ctr As TextBox
                    Ctr = CType(sender, TextBox)
                    Ctr.SelectAll()
                ElseIf TypeOf sender Is MaskedTextBox Then
                    Dim Ctr As MaskedTextBox
                    Ctr = CType(sender, MaskedTextBox)
                    Ctr.SelectAll()
                ElseIf TypeOf sender Is ComboBox Then
                    Dim Ctr As ComboBox
                    Ctr = CType(sender, ComboBox)
                    Ctr.SelectAll()
                End If
            Catch exc As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Coloca en la barra de estado el texto del control en que entramos
        ''' </summary>
        ''' <param name="CC">Contenedor</param>
        ''' <returns></returns>
        ''' <remarks>Se detendrá en los recursivos</remarks>
        Public Function Enter_ColocaTextoCampo(CC As System.Windows.Forms.Control) As Boolean
            ' Coloca el texto de la casilla en que TE ENCUENTRAS 
            ' (Enter_SelectAll selecciona la casilla en el Enter)
            Dim c As System.Windows.Forms.Control
            Try
                ' Every leaf of any type gets the handler, so labels and buttons that can take
                ' focus also update the status text; containers themselves do not.
                For Each c In CC.Controls
                    If c.HasChildren Then
                        Enter_ColocaTextoCampo(c)
                    Else
                        '  ¡¡¡¡ cualquiera !!!
                        AddHandler c.Enter, AddressOf Control_Enter
                    End If
                Next
                Return True
            Catch exc As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' A control with no Tag blanks the targets, so the text of the previously entered field
        ''' does not linger.
        ''' </summary>
        Private Sub Control_Enter(sender As Object, e As EventArgs)
            Dim C As System.Windows.Forms.Control
            Try
                C = CType(sender, System.Windows.Forms.Control)
                If EtiquetaTag IsNot Nothing Then
                    If C.Tag IsNot Nothing Then
                        EtiquetaTag.Text = C.Tag.ToString
                    Else
                        EtiquetaTag.Text = ""
                    End If
                End If
                If BarItemTag IsNot Nothing Then
                    If C.Tag IsNot Nothing Then
                        BarItemTag.Caption = C.Tag.ToString
                    Else
                        BarItemTag.Caption = ""
                    End If
                End If
            Catch exc As Exception
            End Try
        End Sub

    End Class

End Class
