' Builds the structure report for this form and sends it to the printer, the preview or the
' advanced editor, depending on the index passed to Imprimir. The toolbar handlers pass 0 for the
' printer, 3 for the preview and 1 for the editor. Imprimir resets the form-level counters,
' creates a fresh StrPrint and prints each section whose check box is ticked, always in the same
' order. It can add a page break after most sections and finishes by calling IniciaImpresion.
' ChTodos and TNumeroHipo map a hypothesis group number from 0 to 3 to its "all" check box and its
' number list.
Imports TallaVik
Imports EVROLIN
Imports MITEVEX

Partial Public Class FImprimir
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when IniciaImpresion succeeds, and then closes the form. A failed start or
    ''' any exception returns the default False.
    ''' </summary>
    Private Function Imprimir(ByVal Index As Integer) As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Contador_Lin, TB_TIT, Sep and tb are form-level state shared with the section
            ' printers, so they are reset at the start of every run.
            Contador_Lin = 4
            TB_TIT = 0

            Sep = t_sep.Text.A_Integer(False)

            tb = 0

            CargaFuentes()
            ' A new StrPrint is created on each call, so nothing printed in an earlier run carries
            ' over into this one.
            _StrP = New StrPrint.StrPrint()

            Select Case Index
                Case 0, 3 'Vista Previa - Impresora
                    If Index = 0 Then
                        ' Uses the page settings chosen through TSB_Impresora_Click.
                        _StrP.IniciarImpresora(_PSettings)
                    Else
                        _StrP.IniciarVistaPrevia(Nothing)
                    End If
                    ' Only the printer and preview paths draw the page border with the title and
                    ' licence names; the editor path sets its frame and footers through SelraTra
                    ' instead.
                    ImprimirBorde(_StrP, True, True, TTitulo.Text, "", Estr.Sesion.LicenciaNombre, Estr.Sesion.LicenciaEmpresa)
                Case 1 'Editor Avanzado
                    ' Editor mode: the frame, the titles and the three footer texts are set on
                    ' SelraTra rather than drawn into the output.
                    _StrP.IniciarSelraTra()
                    _StrP.SelraTra.ColocarMarco = True
                    _StrP.SelraTra.TituloNombre = TTitulo.Text
                    _StrP.SelraTra.TituloDescripcion = Estr.TituloProyecto & " - " & Estr.TituloEstructura
                    _StrP.SelraTra.PiePaginaIzquierda = "STR Cálculo de estructuras"
                    _StrP.SelraTra.PiePaginaDerecha = "www.empresa.example"
                    _StrP.SelraTra.PiePaginaCentro = "Página #NP#"
            End Select

            If ChEncabezamiento.Checked Then
                Titulo(2)
                Dim sTitulo As String = t_header.Text
                ' Only the printer path offsets the header text box by 6 from TB_TIT.
                If Index = 0 Then
                    Contador_Lin += IMPR_TEXT_BOX(_StrP, sTitulo, TB_TIT + 6)
                Else
                    Contador_Lin += IMPR_TEXT_BOX(_StrP, sTitulo, TB_TIT)
                End If
            Else
                ' With no header, the printer path still prints three empty lines; the other modes
                ' print nothing here.
                If Index = 0 Then
                    IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                    IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                    IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                End If
            End If

            ' Every section after this one follows the same pattern: print it if its box is
            ' ticked, then break the page if _c_var_0 is ticked. ChTiposEstados and _chequeo_17
            ' add no page break.
            If ChCoordenadasNudos.Checked Then
                I_NODES_COOR(Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If ChSecciones.Checked Then
                I_section(Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If ChMateriales.Checked Then
                i_material(Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If ChLAV.Checked Then
                I_L_A_V(Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If ChPropiedadesBarras.Checked Then
                I_BARRAS(Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If ChApoyos.Checked Then
                I_APOYOS(1, Index)
                I_APOYOS(2, Index)
                I_APOYOS(3, Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If ChTiposEstados.Checked Then
                I_TiposEstados(Index)
            End If

            If ChEstados.Checked Then
                ' Load states are numbered from 1 to Count inclusive, so an empty collection
                ' prints nothing.
                For Icarga As Integer = 1 To Estr.ColEstados.Count
                    I_Cargas(Index, Icarga)
                Next
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If ChEnvolventes.Checked Then
                ' The envelope, combination, combination-envelope and tied-node sections are
                ' skipped when their collections are empty, so no page break is added for them
                ' either.
                If Estr.ColEnvol.Count > 0 Then
                    I_ENVOL(Index)
                    If _c_var_0.Checked = True Then NuevaPagina()
                End If
            End If

            If ChCombinaciones.Checked Then
                If Estr.ColCombi.Count > 0 Then
                    I_Combi(Index)
                    If _c_var_0.Checked = True Then NuevaPagina()
                End If
            End If

            If ChEnvolCombinaciones.Checked Then
                If Estr.ColCEnvComb.Count > 0 Then
                    I_ENVC(Index)
                    If _c_var_0.Checked = True Then NuevaPagina()
                End If
            End If

            If ChNudosAgrupados.Checked Then
                If Estr.ColGruposNudosAtados.Count > 0 Then
                    I_NudosAgrupados(Index)
                    If _c_var_0.Checked = True Then NuevaPagina()
                End If
            End If

            Dim sHip As String
            Dim sN As String
            Dim Ncar As Integer
            ' Node movements and bar-end forces use only the group 0 controls: either every state,
            ' or the numbers listed in _TNumeroHipo_0.
            If _chequeo_4.Checked Then
                If _ChHipo_0.Checked Then
                    If _ChTodos_0.Checked Then
                        For Icarga As Integer = 1 To Estr.ColEstados.Count
                            I_MovimientoNudos(Index, Icarga)
                        Next
                    Else
                        sHip = _TNumeroHipo_0.Text
                        ' The loop ends only when sHip becomes empty, so it relies on VCad
                        ' removing the entry it returns. For "1;3" it yields 1 and then 3, and
                        ' each number is printed only if ExisteHipotesis(0, n) accepts it.
                        Do While sHip <> ""
                            sN = VCad(sHip, ";")
                            Ncar = sN.A_Integer(False)
                            If Estr.ExisteHipotesis(0, Ncar) Then
                                I_MovimientoNudos(Index, Ncar)
                            End If
                        Loop
                    End If
                End If
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If _chequeo_5.Checked Then
                If _ChHipo_0.Checked Then

                    If _ChTodos_0.Checked Then
                        For Icarga As Integer = 1 To Estr.ColEstados.Count
                            I_EsfuerzosExtremosBarra(Icarga, Index)
                        Next
                    Else
                        sHip = _TNumeroHipo_0.Text
                        Do While sHip <> ""
                            sN = VCad(sHip, ";")
                            Ncar = sN.A_Integer(False)
                            If Estr.ExisteHipotesis(0, Ncar) Then
                                I_EsfuerzosExtremosBarra(Ncar, Index)
                            End If
                        Loop
                    End If
                End If
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If _chequeo_16.Checked Then
                ' Reactions cover all four hypothesis groups. Each group uses its own "all" box
                ' and number list, and the count of hypotheses comes from DimeNumeroTotalHipotesis
                ' for that group.
                For I0 As Integer = 0 To 3
                    If ChTodos(I0).Checked Then

                        For Icarga As Integer = 1 To Estr.DimeNumeroTotalHipotesis(I0)
                            I_Reacc(I0, Icarga, Index)
                        Next

                    Else

                        sHip = TNumeroHipo(I0).Text
                        Do While sHip <> ""
                            sN = VCad(sHip, ";")
                            Ncar = sN.A_Integer(False)
                            If Estr.ExisteHipotesis(I0, Ncar) Then
                                I_Reacc(I0, Ncar, Index)
                            End If
                        Loop

                    End If
                Next
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If _chequeo_18.Checked Then
                ' Group reactions use the same group loop and number parsing as the plain
                ' reactions above.
                For I0 As Integer = 0 To 3
                    If ChTodos(I0).Checked Then

                        For Icarga As Integer = 1 To Estr.DimeNumeroTotalHipotesis(I0)
                            I_Reacc_Grupo(I0, Icarga, Index)
                        Next

                    Else

                        sHip = TNumeroHipo(I0).Text
                        Do While sHip <> ""
                            sN = VCad(sHip, ";")
                            Ncar = sN.A_Integer(False)
                            If Estr.ExisteHipotesis(I0, Ncar) Then
                                I_Reacc_Grupo(I0, Ncar, Index)
                            End If
                        Loop

                    End If
                Next
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If _chequeo_10.Checked Then
                ' From here on the wait cursor is replaced by the default cursor for the rest of
                ' the run.
                Cursor.Current = Cursors.Default
                I_Ley_Largo_Barras(Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If _chequeo_17.Checked Then
                I_Ley_Luz_Despl(Index)
            End If

            If _chequeo_15.Checked Then
                i_Ley_Actual(Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If

            If _chequeo_14.Checked Then
                I_Linea_Infl(Index)
                If _c_var_0.Checked = True Then NuevaPagina()
            End If
            ' IniciaImpresion fills sError when it fails; that text is then shown in the message
            ' below.
            LInfo.Text = ""
            Dim sError As String = ""
            If _StrP.IniciaImpresion(sError) Then
                Me.Close()
                Return True
            End If
            MsgBox("Error imprimiendo:" & vbCrLf & sError)
        Catch ex As Exception
            MostrarError(ex)
        Finally
            ' Restores the cursor whether printing succeeded, failed or threw an exception.
            Cursor.Current = Cursors.Default
        End Try

    End Function


    ''' <summary>
    ''' Any index outside 0 to 3 returns Nothing; Imprimir only passes 0 to 3.
    ''' </summary>
    Private Function ChTodos(ByVal Index As Integer) As CheckBox

        Select Case Index
            Case 0
                Return _ChTodos_0
            Case 1
                Return _ChTodos_1
            Case 2
                Return _ChTodos_2
            Case 3
                Return _ChTodos_3
        End Select
        Return Nothing

    End Function

    ''' <summary>
    ''' Same mapping as ChTodos, but for the text boxes that hold the semicolon-separated hypothesis
    ''' numbers.
    ''' </summary>
    Private Function TNumeroHipo(ByVal Index As Integer) As TextBox

        Select Case Index
            Case 0
                Return _TNumeroHipo_0
            Case 1
                Return _TNumeroHipo_1
            Case 2
                Return _TNumeroHipo_2
            Case 3
                Return _TNumeroHipo_3
        End Select
        Return Nothing

    End Function

    Private Sub TSB_Cerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_Imprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Imprimir.Click
        Imprimir(0)
    End Sub

    Private Sub TSB_Editor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Editor.Click
        Imprimir(1)
    End Sub

    Private Sub TSB_Lista_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Lista.Click
        Try
            ' When both boxes are ticked, the bar-length list takes precedence over the reactions
            ' list.
            If _chequeo_10.Checked = True Then
                ListaLeyLargoBarras()
            ElseIf _chequeo_16.Checked = True Then
                ListaReacciones()
            Else
                MsgBox("No disponible")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Impresora_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Impresora.Click
        ' The settings edited here are the ones Imprimir(0) passes to IniciarImpresora.
        Impresora.Mostrar(_PSettings)
    End Sub

    Private Sub TSB_VistaPrevia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_VistaPrevia.Click
        Imprimir(3)
    End Sub

    Private Sub BMarcar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BMarcar.Click
        Try
            ' Only the direct children of FrDatos are visited, so check boxes inside nested
            ' containers are not ticked.
            For Each ctr As Control In FrDatos.Controls
                If TypeOf ctr Is CheckBox Then
                    DirectCast(ctr, CheckBox).Checked = True
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
