' This partial form class drives the contour editor's reinforcement and material settings, working
' on the shared z_Contorno, z_Materiales and _Iniciado state. The by-coordinate bar grid is filled
' from z_Contorno.ColArmaduras when the perimeter tab is selected or the checkbox changes. Each
' cell edit or row deletion writes the grid back into that collection and repaints PContorno.
' Material choices set the contour's main material and the material to subtract, toggle the
' reduced-section controls, and re-list the vertices.
Imports EVROLIN.Datos
Imports SW.Util
Imports TelreVia
Imports TallaVik.Extensiones
Imports BelreMex
Imports StrPrint
Imports JaldaFen.Secciones
Imports JaldaFen.Secciones.ClContorno

Partial Public Class FContorno
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The grid is rebuilt only while the checkbox is checked: columns are recreated and rows
    ''' cleared, then one row is added per bar. The collection is 1-based, so Ar runs from 1 to
    ''' Count, while the grid row index comes from Rows.Add.
    ''' </summary>
    Private Function ListaArmadoPorCoordenadas() As Boolean
        Try
            If ChArmaduraPorCoordenadas.Checked Then
                CrearColumnas()
                StrGr.StrGr.Rows.Clear()
                Dim RowIndex As Integer = 0
                With z_Contorno.ColArmaduras
                    For Ar = 1 To .Count
                        RowIndex = StrGr.StrGr.Rows.Add()
                        StrGr.StrGr(0, RowIndex).Value = .Item(Ar).As_cm2
                        StrGr.StrGr(1, RowIndex).Value = .Item(Ar).uc
                        StrGr.StrGr(2, RowIndex).Value = .Item(Ar).vc
                    Next
                End With
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Both lists are refreshed each time the perimeter tab is opened, so the grid shows the
    ''' current collection rather than stale rows.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            If TabControl1.SelectedTab Is TabArmadoPerimetral Then
                ListaArmadoPerimetral()
                ListaArmadoPorCoordenadas()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handles both picking from the list and typing, so the diameter follows free text as
    ''' well; ColocaRec runs after every change.
    ''' </summary>
    Private Sub CoDiametro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoDiametro.SelectedIndexChanged, CoDiametro.TextChanged
        z_Contorno.ArmaduraPerimetralDiametro_mm = CoDiametro.Text.A_Double
        ColocaRec()
    End Sub

    Private Sub ChArmaduraPorCoordenadas_CheckedChanged(sender As Object, e As EventArgs) Handles ChArmaduraPorCoordenadas.CheckedChanged
        Try
            GrArmaduraPorCoordenadas.Visible = ChArmaduraPorCoordenadas.Checked
            z_Contorno.HayArmadoPorCoordenadas = ChArmaduraPorCoordenadas.Checked
            ListaArmadoPorCoordenadas()
            PContorno.Invalidate()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Function AsignaArmado() As Boolean
        Try
            ' The last grid row is left out, which with user-added rows enabled is the empty
            ' new-row line.
            Dim NumArmaduras As Integer = StrGr.StrGr.RowCount - 1
            With z_Contorno.ColArmaduras
                ' Surplus bars are removed from the end. For example, 5 bars and 3 data rows
                ' remove items 5 and then 4.
                Do While .Count > NumArmaduras
                    .Remove(.Count)
                Loop
                z_Contorno.ColArmaduras.CrearArmaduras(NumArmaduras)
                For I = 0 To NumArmaduras - 1
                    Dim Area_cm2 As Double = StrGr.StrGr.ValorD(0, I)
                    Dim uc As Double = StrGr.StrGr.ValorD(1, I)
                    Dim vc As Double = StrGr.StrGr.ValorD(2, I)
                    z_Contorno.ColArmaduras.Item(I + 1).AsignarCoordenadas(uc, vc, Area_cm2, z_Contorno.sistema)
                Next
            End With
            PContorno.Invalidate()
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub StrGr_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles StrGr.CellEndEdit
        AsignaArmado()
    End Sub

    ''' <summary>
    ''' VisibleChanged is handled too, so hiding the checkbox turns centring off. The origin is
    ''' centred only when the box is both visible and checked, and the increment boxes are editable
    ''' only otherwise.
    ''' </summary>
    Private Sub ChCentrado_CheckedChanged(sender As Object, e As EventArgs) Handles ChCentrado.CheckedChanged, ChCentrado.VisibleChanged
        Try
            If _Iniciado Then
                Dim EditarIncrementos As Boolean
                If ChCentrado.Visible And ChCentrado.Checked Then
                    EditarIncrementos = False
                    z_Contorno.CentrarOrigen = True
                Else
                    EditarIncrementos = True
                    z_Contorno.CentrarOrigen = False
                End If
                TIncremento_u.Enabled = EditarIncrementos
                TIncremento_v.Enabled = EditarIncrementos
                ' The TD0 text handler is reused to recompute with the new centring setting.
                If _Iniciado Then _TD_0_TextChanged(TD0, Nothing)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A material is assigned only when the combo text, after VCad, is numeric. It is taken by
    ''' SelectedIndex, so z_Materiales must be in the same order as the combo items.
    ''' </summary>
    Private Sub CoMaterial_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoMaterial.SelectedIndexChanged
        Try
            Dim item As String = CoMaterial.Text
            item = VCad(item, "")
            If IsNumeric(item) Then
                z_Contorno.Material = z_Materiales(CoMaterial.SelectedIndex)
                ChReducidas.Visible = True
                TSL_MaterialDescontar.Visible = True
                CoMaterialDescontar.Visible = True
            Else
                z_Contorno.Material = Nothing
                ChReducidas.Visible = False
                TSL_MaterialDescontar.Visible = False
                CoMaterialDescontar.Visible = False
            End If
            ListaVertices()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Excel_Click(sender As Object, e As EventArgs) Handles TSB_Excel.Click
        Try

            ' The section properties are recalculated and the form closes only when contour
            ' generation returns True.
            If z_Seccion.PantallaGenerarContornos(z_Materiales) Then
                z_Seccion.CalcularPropiedades()
                Me.Close()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ChReducidas_CheckedChanged(sender As Object, e As EventArgs) Handles ChReducidas.CheckedChanged
        If _Iniciado Then ListaVertices()
    End Sub

    ''' <summary>
    ''' This mirrors the main-material logic but only sets MaterialDescontar. Any exception is
    ''' ignored without a message.
    ''' </summary>
    Private Sub CoMaterialDescontar_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
            Dim item As String = CoMaterialDescontar.Text
            item = VCad(item, "")
            If IsNumeric(item) Then
                z_Contorno.MaterialDescontar = z_Materiales(CoMaterialDescontar.SelectedIndex)
            Else
                z_Contorno.MaterialDescontar = Nothing
            End If
            ListaVertices()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub StrGr_Load(sender As Object, e As EventArgs) Handles StrGr.Load

    End Sub

    ''' <summary>
    ''' After the user deletes a row, the collection is rebuilt from the remaining rows, so the bar
    ''' numbering closes up.
    ''' </summary>
    Private Sub StrGr_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles StrGr.UserDeletedRow
        Try
            AsignaArmado()
        Catch ex As Exception
        End Try

    End Sub
End Class
