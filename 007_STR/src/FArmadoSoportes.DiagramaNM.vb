' Opens an axial-force and bending check for one bar of the loaded list view. DiagramaNM gathers
' the list rows whose bar column matches the requested bar and turns each into an axial force and
' two moment magnitudes. It also picks the row with the highest reinforcement order and passes a
' clone of the bar's section to a modal FSolicitacionesNormales dialog. The other handlers keep
' the reinforcement and material controls in step with each other. A help button explains the
' order in which the design material is chosen.
Imports EVROLIN
Imports MITEVEX
Imports JaldaFen
Imports TallaVik

Imports JaldaFen.ELU
Imports JaldaFen.CD

Partial Public Class FArmadoSoportes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wraps a two-dimensional array of AccionesNormales so it can be handled as a single value.
    ''' </summary>
    Public Structure Diag
        Public Diagrama(,) As AccionesNormales
    End Structure

    ''' <summary>
    ''' Captions for the forced concrete and steel materials, which ChForzarMaterial_CheckedChanged
    ''' shows and hides together with LHormigon and LAcero.
    ''' </summary>
    Public WithEvents LLAcero As Label
    Public WithEvents LLHormigon As Label
    Public WithEvents ChForzarMaterial As CheckBox
    Public WithEvents ChIgnorarMatBarra As CheckBox

#Region "DiagramaNxMyMz"
    ''' <summary>
    ''' Copies the load rows of bar Barra into the dialog's z_Acciones and then shows the dialog. A
    ''' bar number of zero or less returns at once without showing anything, and errors go to
    ''' MostrarError instead of being raised.
    ''' </summary>
    Public Function DiagramaNM(Barra As Integer) As Boolean

        Try

            If Barra <= 0 Then Exit Function

            Dim i As Integer
            Dim Cont As Integer = 0
            Using Acc As New FSolicitacionesNormales
            Dim Sec As ClSeccion = Nothing
            Dim AxMx, AxMy, AxMz As Double
            ' Starts far below any real order, so the first numeric order always replaces it. Only
            ' a strictly greater value replaces it after that, so with orders 2, 5, 5 the first
            ' row holding 5 becomes idx.
            Dim MaxOrden As Integer = -999999

            Dim idx, Orden As Integer
            idx = -1
            For i = 0 To LV.Items.Count - 1

                Dim ItB As String = LV.Items(i).SubItems(_ColBarra).Text

                If DimeNumeroBarra(ItB) = Barra Then
                    Cont = Cont + 1
                    ' The first matching row fixes the section for the whole bar and restarts the
                    ' action array. Each later row grows the array by one, so three matching rows
                    ' fill indices 0 to 2.
                    If Cont = 1 Then
                        Dim Itsec As String = LV.Items(i).SubItems(_ColSeccion).Text
                        Dim IdSec As Integer = VCad(Itsec, "-").A_Integer(False)
                        ' The display flags below are set on the section held in Estr and on its
                        ' contour 1, not on the clone made later.
                        Sec = Estr.ColSeccion(IdSec)
                        Sec.MostrarArmado = True
                        ReDim Acc.z_Acciones(0)
                        Sec.ColContornos(1).MostrarArmado = True
                    Else
                        ReDim Preserve Acc.z_Acciones(Cont - 1)
                    End If

                    ' N is stored with its sign flipped, while both moments keep only their
                    ' magnitude. For example, a row with N 120 and My -30 is stored as N -120 and
                    ' M_y 30.
                    AxMx = LV.Items(i).SubItems(_ColN).Text.A_Double(False)
                    AxMy = Math.Abs(LV.Items(i).SubItems(_ColMpy).Text.A_Double(False))
                    AxMz = Math.Abs(LV.Items(i).SubItems(_ColMpz).Text.A_Double(False))

                    Acc.z_Acciones(Cont - 1).N = -AxMx
                    Acc.z_Acciones(Cont - 1).M_y = AxMy
                    Acc.z_Acciones(Cont - 1).M_z = AxMz

                    Dim TxOrden As String = LV.Items(i).SubItems(_ColArmadoOrden).Text
                    If IsNumeric(TxOrden) Then
                        Orden = CInt(TxOrden)
                        If Orden > MaxOrden Then
                            MaxOrden = Orden
                            idx = i
                        End If
                    End If

                End If

            Next

            ' No dialog is shown when no row matched the bar.
            If Cont > 0 Then

                Dim Sol As New ColSecciones(gl_OmitirHA)

                ' The reinforcement and material assigned below are set on this clone, not on Sec.
                Dim Seccion As ClSeccion = Sec.Clonar

                Dim Dimensionar As Boolean = False

                ' Design only runs with the design option selected and a section of contour type
                ' Rectangular. Any other section is checked with the reinforcement and material it
                ' already has.
                If RaArmadoDimensionar.Checked Then
                    If Sec.TipoContorno = ClContorno.TiposContorno.Rectangular Then
                        Dimensionar = True
                        If idx >= 0 Then
                            ' AsignarArmadoLinea runs on the row with the highest order and
                            ' returns an index into ColTipos, whose reinforcement fills the clone.
                            ' When no row has a numeric order, the clone keeps its own
                            ' reinforcement.
                            Dim k As Integer = AsignarArmadoLinea(idx, True, Nothing)
                            Seccion.RellenaDatosArmadura(ColTipos.Item(k))
                        End If
                    End If
                End If

                If Dimensionar Then
                    ' Only a design run replaces the material, using MaterialCalculo with the bar
                    ' number and the original section.
                    Seccion.Material = MaterialCalculo(Dimensionar, Barra, Sec, "")
                End If

                Acc.z_Seccion = Seccion
                ' ShowDialog blocks until the user closes the dialog, after which the Using block
                ' disposes it.
                Acc.ShowDialog()

            End If
            End Using

        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Opens the diagram for the bar of the first selected row; a row with an empty bar column does
    ''' nothing.
    ''' </summary>
    Private Sub TSM_DiagramaNM_Puntos_Click(sender As Object, e As EventArgs) Handles TSM_DiagramaNM_Puntos.Click
        Try

            If LV.SelectedItems.Count > 0 Then
                Dim Idx As Integer = LV.SelectedItems(0).Index
                Dim ItB As String = LV.Items(Idx).SubItems(_ColBarra).Text
                If ItB <> "" Then
                    Call DiagramaNM(DimeNumeroBarra(ItB))
                End If
            End If

        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Sub

#End Region

    Private Sub CerrarMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarMenuItem.Click
        Me.Close()
    End Sub

    Private Sub RaArmadoMantener_CheckedChanged(sender As Object, e As EventArgs) Handles RaArmadoMantener.CheckedChanged
        ' Keeping the existing reinforcement disables the reinforcement types button and hides the
        ' material frame.
        BTiposArmado.Enabled = Not RaArmadoMantener.Checked
        FrMateriales.Visible = Not RaArmadoMantener.Checked
    End Sub

    Private Sub ChForzarMaterial_CheckedChanged(sender As Object, e As EventArgs) Handles ChForzarMaterial.CheckedChanged
        Try
            Dim IsChecked As Boolean = ChForzarMaterial.Checked
            LLHormigon.Visible = IsChecked
            LHormigon.Visible = IsChecked
            LLAcero.Visible = IsChecked
            LAcero.Visible = IsChecked
            ' Forcing a material hides ChIgnorarMatBarra, since the help text gives a forced
            ' material precedence over the bar or section material.
            ChIgnorarMatBarra.Visible = Not IsChecked
        Catch ex As Exception
        End Try
    End Sub


    Private Sub BMaterialAyuda_Click(sender As Object, e As EventArgs) Handles BMaterialAyuda.Click
        Try

            Dim Texto As String

            ' Builds the Spanish help text, covering which material a check uses and the
            ' precedence for the design material, and shows it in a plain message box.
            Texto = "COMPROBACIÓN DE SECCIONES:"
            Texto &= vbCrLf & "·El material para la comprobación será el definido a nivel de contornos/secciones."
            Texto &= vbCrLf & "·(Se ignorará el material asignado a las barras si lo hay)."

            Texto &= vbCrLf & vbCrLf & "DIMENSIONAMIENTO DE SECCIONES:"
            Texto &= vbCrLf & "·Sólo para secciones rectangulares, de hormigón armado."
            Texto &= vbCrLf & "·Para la asignación del material de dimensionamiento, se tomará el material siguiendo los criterios:"
            Texto &= vbCrLf & " 1º) Si está marcado el check de 'Forzar Material': Se usará el material indicado en esta pantalla."
            Texto &= vbCrLf & " 2º) Si está marcado el check de 'Ignorar Material de la barra': se usará el material definido a nivel de contorno/sección."
            Texto &= vbCrLf & " 3º) Material definido a nivel de barra, si es del tipo hormigón armado, y no están marcados los checks anteriores."
            Texto &= vbCrLf & " 4º) Material definido a nivel de contorno/sección, siempre que el material del contorno y la sección coincidan, sean del tipo hormigón armado y no se cumplan las condiciones anteriores."
            Texto &= vbCrLf & " 5º) Si no es hormigón armado, o no es rectangular, se procederá a su COMPROBACIÓN, siempre que haya material definido a nivel de contorno/sección."

            Texto &= vbCrLf & vbCrLf & "PARA MATERIALES DEFINIDOS A NIVEL DE CONTORNOS/SECCIONES:"
            Texto &= vbCrLf & "·Se pueden asignar diferentes materiales en una sección, asignando un material por cada contorno, homogeneizados al material de la sección."
            Texto &= vbCrLf & "·Si una sección no tiene asignado material de homogeneización se ignorarán los materiales de los contornos (aunque tengamos un solo contorno)."
            Texto &= vbCrLf & "·Si un contorno no tiene material, se asigna el de homogeneización (el de la sección)."

            MsgBox(Texto)

        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FrArmado_Enter(sender As Object, e As EventArgs) Handles FrArmado.Enter

    End Sub
End Class
