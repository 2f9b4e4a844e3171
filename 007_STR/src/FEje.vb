' A dialog edits one axis held in a caller-supplied list of CEje objects: Indice0 selects the item
' to edit, and a negative value means a new axis is appended. On load, the axis fields are copied
' into the controls. The plane radio buttons relabel the range and coordinate captions to match
' the chosen plane. PulsarAceptar is reached from the accept button or F3. It validates the input,
' writes the values back into the list and closes the form.
Imports TallaVik
Public Class FEje

#Region "Variables"
    ''' <summary>
    ''' List shared with the caller, who must assign it before the form loads; accepting either
    ''' appends to it or modifies one of its items.
    ''' </summary>
    Public ColeccEjes As List(Of CEje)
    ''' <summary>
    ''' A negative value means create a new axis; otherwise it is the zero-based position in
    ''' ColeccEjes of the axis being edited.
    ''' </summary>
    Public Indice0 As Integer

#End Region

#Region "Eventos Form"

    Private Sub FEje_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' F3 takes the same accept path as the BAceptar button.
                Case Keys.F3
                    PulsarAceptar()
                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FEje_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' 0) Inicio
            '-----------
            If Indice0 < 0 Then Exit Sub
            ' 1) Datos
            '----------
            Dim uEje As CEje = ColeccEjes.Item(Indice0)
            Me.TNombre.Text = uEje.Nombre
            ' Only the exact strings XY, XZ and YZ check a radio here; any other value leaves the
            ' plane unset from this code, and accepting would then ask for a plane.
            Select Case uEje.Plano
                Case "XY"
                    Me._OPlano_0.Checked = True
                Case "XZ"
                    Me._OPlano_1.Checked = True
                Case "YZ"
                    Me._OPlano_2.Checked = True
                Case Else
            End Select
            ' Assigning Checked raises ChTodo_CheckedChanged, so the range frame's visibility
            ' follows the stored flag.
            Me.ChTodo.Checked = uEje.Todo
            Me.THmin.Text = Format(uEje.Desde, "")
            Me.THmax.Text = Format(uEje.Hasta, "")
            Me.TV1.Text = Format(uEje.V1, "")
            Me.TV2.Text = Format(uEje.V2, "")
            Me.TW1.Text = Format(uEje.W1, "")
            Me.TW2.Text = Format(uEje.W2, "")
            uEje = Nothing
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChTodo_CheckedChanged(sender As Object, e As EventArgs) Handles ChTodo.CheckedChanged
        ' When the axis covers the whole space, the height range is hidden, and PulsarAceptar
        ' stores 0 for both limits instead of reading the boxes.
        FrEspacio.Visible = Not ChTodo.Checked
    End Sub

    ''' <summary>
    ''' With the XY plane, the range runs along Z and the two points are given in X and Y; this
    ''' handler does not test Checked, so it also runs when the button is cleared.
    ''' </summary>
    Private Sub _OPlano_0_CheckedChanged(sender As Object, e As EventArgs) Handles _OPlano_0.CheckedChanged
        Try
            LH1.Text = "Z mínima"
            LH2.Text = "Z máxima"
            LV1.Text = "X1"
            LW1.Text = "Y1"
            LV2.Text = "X2"
            LW2.Text = "Y2"
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub _OPlano_1_CheckedChanged(sender As Object, e As EventArgs) Handles _OPlano_1.CheckedChanged
        Try
            LH1.Text = "Y mínima"
            LH2.Text = "Y máxima"
            LV1.Text = "X1"
            LW1.Text = "Z1"
            LV2.Text = "X2"
            LW2.Text = "Z2"
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub _OPlano_2_CheckedChanged(sender As Object, e As EventArgs) Handles _OPlano_2.CheckedChanged
        Try
            LH1.Text = "X mínima"
            LH2.Text = "X máxima"
            LV1.Text = "Y1"
            LW1.Text = "Z1"
            LV2.Text = "Y2"
            LW2.Text = "Z2"
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Enter on any plane option moves focus onward, as in the text boxes.
    ''' </summary>
    Private Sub _OPlano_0_KeyDown(sender As Object, e As KeyEventArgs) Handles _OPlano_0.KeyDown, _OPlano_1.KeyDown, _OPlano_2.KeyDown
        Call MITEVEX.Form.__Eventos.KeyDown_TabConEnter(e)
    End Sub

    Private Sub THmin_Enter(sender As Object, e As EventArgs) Handles THmin.Enter, THmax.Enter, TV1.Enter, TV2.Enter, TW1.Enter, TW2.Enter, TNombre.Enter
        Try
            ' Selecting all on focus lets typing replace the whole value.
            Dim tb As TextBox = CType(sender, TextBox)
            tb.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub THmax_KeyDown(sender As Object, e As KeyEventArgs) Handles THmin.KeyDown, THmax.KeyDown, TV1.KeyDown, TV2.KeyDown, TW1.KeyDown, TW2.KeyDown, TNombre.KeyDown
        Call MITEVEX.Form.__Eventos.KeyDown_TabConEnter(e)
    End Sub

    ''' <summary>
    ''' Only the numeric boxes get this key filter; TNombre is left out.
    ''' </summary>
    Private Sub THmax_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles THmin.KeyPress, THmax.KeyPress, TV1.KeyPress, TV2.KeyPress, TW1.KeyPress, TW2.KeyPress
        Call MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Each validation failure shows a message and exits, leaving the form open for correction; the
    ''' list is only touched once every check passes.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            Dim uRadio As RadioButton = Nothing
            ' 1) Nombre
            '-----------
            Dim sNombre As String = Trim(Me.TNombre.Text)
            If sNombre = "" Then
                MsgBox("Nombre incorrecto")
                Exit Function
            End If
            ' 2) Plano
            '-----------
            Dim iPlano As Integer
            If Me._OPlano_0.Checked Then
                iPlano = 0
                uRadio = Me._OPlano_0
            ElseIf Me._OPlano_1.Checked Then
                iPlano = 1
                uRadio = Me._OPlano_1
            ElseIf Me._OPlano_2.Checked Then
                iPlano = 2
                uRadio = Me._OPlano_2
            Else
                MsgBox("Seleccione el plano en el que se encuentra el eje")
                Exit Function
            End If
            ' 3) Espacio 3D
            '----------------
            Dim dDesde As Double
            Dim dHasta As Double
            Dim bTodo As Boolean
            If Me.ChTodo.Checked Then
                dDesde = 0
                dHasta = 0
                bTodo = True
            Else
                ' The text is read as a double through the A_Double extension; these values are
                ' used only when the range applies.
                dDesde = Me.THmin.Text.A_Double(False)
                dHasta = Me.THmax.Text.A_Double(False)
                bTodo = False
            End If
            ' 4) Guardar 
            '-------------
            If Indice0 < 0 Then
                Dim uNew As New CEje
                uNew.Nombre = sNombre
                ' The stored plane is the radio's caption text, so Load can select the button
                ' again only if the captions read XY, XZ or YZ.
                uNew.Plano = uRadio.Text
                uNew.Desde = dDesde
                uNew.Hasta = dHasta
                uNew.Todo = bTodo
                uNew.V1 = Me.TV1.Text.A_Double(False)
                uNew.V2 = Me.TV2.Text.A_Double(False)
                uNew.W1 = Me.TW1.Text.A_Double(False)
                uNew.W2 = Me.TW2.Text.A_Double(False)
                ColeccEjes.Add(uNew)
            Else
                ' The existing list entry is changed in place, and no replacement item is
                ' inserted.
                Dim uEje As CEje = ColeccEjes.Item(Indice0)
                uEje.Nombre = sNombre
                uEje.Plano = uRadio.Text
                uEje.Desde = dDesde
                uEje.Hasta = dHasta
                uEje.Todo = bTodo
                uEje.V1 = Me.TV1.Text.A_Double(False)
                uEje.V2 = Me.TV2.Text.A_Double(False)
                uEje.W1 = Me.TW1.Text.A_Double(False)
                uEje.W2 = Me.TW2.Text.A_Double(False)
                uEje = Nothing
            End If
            ' 5) Cerrar Formulario
            '-----------------------
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

#End Region

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

End Class
