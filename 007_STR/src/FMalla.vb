''' <summary>
''' Malla del plano de trabajo (Estr.Sesion.Malla): pasos, origen, tamaño del punto, límites y si se
''' muestra y alinea el puntero (ClMalla).
''' </summary>
Public Class FMalla

    ''' <summary>
    ''' Must be set before the form is shown, because Load and BAceptar both read and write
    ''' Estr.Sesion.Malla directly.
    ''' </summary>
    Public Estr As ClEstructura

    ''' <summary>
    ''' Copies each current grid setting into its box, so opening and accepting without edits stores
    ''' the same values back.
    ''' </summary>
    Private Sub FMalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            With Estr.Sesion.Malla
                TPasoX.Text = Format(.PasoX) : TPasoY.Text = Format(.PasoY) : TPasoZ.Text = Format(.PasoZ)
                TOrigenX.Text = Format(.OrigenX) : TOrigenY.Text = Format(.OrigenY) : TOrigenZ.Text = Format(.OrigenZ)
                TTamaPunto.Text = Format(.TamaPunto)
                ChDimAuto.Checked = .GridDimAuto
                TGridMin1.Text = Format(.GridMin1) : TGridMax1.Text = Format(.GridMax1)
                TGridMin2.Text = Format(.GridMin2) : TGridMax2.Text = Format(.GridMax2)
                ChMostrar.Checked = .Mostrar
                ChAlinear.Checked = .Alinear
            End With
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            ' The three steps are checked before anything is written, so a refused entry leaves
            ' the grid untouched. For example, steps 1, 0 and 2 show the message and store
            ' nothing. Origins, point size and limits get no range check here.
            If TPasoX.Text.A_Double(False) <= 0 Or TPasoY.Text.A_Double(False) <= 0 Or TPasoZ.Text.A_Double(False) <= 0 Then
                MsgBox("Los pasos de la malla deben ser mayores que 0")
                Exit Sub
            End If
            With Estr.Sesion.Malla
                .PasoX = TPasoX.Text.A_Double(False) : .PasoY = TPasoY.Text.A_Double(False) : .PasoZ = TPasoZ.Text.A_Double(False)
                .OrigenX = TOrigenX.Text.A_Double(False) : .OrigenY = TOrigenY.Text.A_Double(False) : .OrigenZ = TOrigenZ.Text.A_Double(False)
                ' TamaPunto is a Single, so the converted Double is narrowed.
                .TamaPunto = CSng(TTamaPunto.Text.A_Double(False))
                .GridDimAuto = ChDimAuto.Checked
                .GridMin1 = TGridMin1.Text.A_Double(False) : .GridMax1 = TGridMax1.Text.A_Double(False)
                .GridMin2 = TGridMin2.Text.A_Double(False) : .GridMax2 = TGridMax2.Text.A_Double(False)
                .Mostrar = ChMostrar.Checked
                .Alinear = ChAlinear.Checked
            End With
            ' Only the accept path sets OK, so the caller can tell accepting from closing.
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without writing to the grid, so every edit in the boxes is discarded.
    ''' </summary>
    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Close()
    End Sub

End Class
