' Event handlers for a form that studies a section under axial force and bending. Most handlers
' read the shared section `z_Seccion` and the concrete code `z_NormaHormigon`, then either open a
' dialog (buckling, minimum reinforcement, cracked inertia) or push values into the form's text
' boxes and call `Calcular` or `CALC_GEN` to recompute. The "principal point" menu items send a
' target to `ColocarPuntoPrincipal`. That method asks `CalcularPuntoPrincipal` for the best point
' in the two-dimensional `Diagrama` grid and writes that point's neutral-fibre depth and angle
' back into `t_x` and `TTeta`. The remaining handlers relabel results per code, and pan, zoom or
' rescale the section drawing through `_VistaSeccion` and the curvature factors.
Imports BelreMex
Imports SelraTra.Editor
Imports TelreVia
Imports TallaVik.Extensiones

Partial Public Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

    Private Sub BPandeo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPandeo.Click
        Try

            ' The buckling dialog is offered only for reinforced concrete; a missing material is
            ' rejected the same way as any other type.
            If z_Seccion.Material Is Nothing OrElse z_Seccion.Material.Tipo <> CMaterial.TipoMaterial.mt_HormigonArmado Then MsgBox("Opción sólo válida para material tipo 'Hormigón Armado'") : Exit Sub

            If StrGr.StrGr.CurrentRow Is Nothing Then MsgBox("Seleccione antes la fila") : Exit Sub
            ' The row index is read before `AsignarAcciones` runs, so the row chosen is the one
            ' that was current when the button was pressed.
            Dim pFils As Integer = StrGr.StrGr.CurrentRow.Index
            AsignarAcciones()
            If pFils < 0 Then MsgBox("Seleccione la fila") : Exit Sub
            ' Column 0 of the grid holds the design axial force and column 1 the design moment for
            ' that row.
            Dim Nd As Double = StrGr.StrGr.ValorD(0, pFils)
            Dim Md As Double = StrGr.StrGr.ValorD(1, pFils)

            Dim P As New EHE_Pandeo
            ' The depth label is divided by 100 and rounded to two decimals through `Format`
            ' before being parsed back, e.g. 45 becomes 0.45.
            Dim z_Lo As Double = Format(LCantoTotal.Text.A_Double(False) / 100, "0.00").A_Double(False)
            Dim e_0 As Double
            ' The eccentricity is computed only for a positive axial force. Otherwise it stays 0,
            ' which also avoids dividing by zero when Nd is 0. Example: Md = 20, Nd = 100 gives
            ' e_0 = 0.2.
            If Nd > 0 Then
                e_0 = Md / Nd
            End If
            P.ey = z_Seccion.Material.AceroPasivo.ey(z_Situacion)
            ' The same eccentricity is passed for both ends. The design concrete strength is
            ' multiplied by 1000 and divided by `gl_g` before it is handed over.
            P.AsignaVariables(z_Seccion.A, z_Seccion.I1, z_Lo, 0, 0, e_0, e_0, z_Seccion.Material.E_Tm2, z_Seccion.Material.Hormigon.fcd_Nmm2(z_Situacion) * 1000 / gl_g)
            P.MostrarPantalla()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each tab decides on entry which of its controls apply to the current material and code. Any
    ''' exception here is swallowed, so a tab still opens even if the section is incomplete.
    ''' </summary>
    Private Sub TabC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabC.SelectedIndexChanged
        Try
            Select Case TabC.SelectedIndex
                Case 0
                    ' Minimum-reinforcement tools are shown only for reinforced concrete, and are
                    ' hidden again under ACI 318S-11.
                    If z_Seccion.Material Is Nothing OrElse z_Seccion.Material.Tipo <> CMaterial.TipoMaterial.mt_HormigonArmado Then
                        BAsMinima.Visible = False
                        LTipoElemento.Visible = False
                    Else
                        If z_NormaHormigon = CMaterial.Normativas.ACI_318S_11 Then
                            BAsMinima.Visible = False
                            LTipoElemento.Visible = False
                        Else
                            BAsMinima.Visible = True
                            LTipoElemento.Visible = True
                        End If
                    End If
                Case 1 'Pandeo
                    If z_Seccion.Material Is Nothing OrElse z_Seccion.Material.Tipo <> CMaterial.TipoMaterial.mt_HormigonArmado Then
                        BPandeo.Visible = False
                    Else
                        ' Buckling is offered only when the code is EHE-08.
                        If z_NormaHormigon = CMaterial.Normativas.EHE_08_11 Then
                            BPandeo.Visible = True
                        Else
                            BPandeo.Visible = False
                        End If
                    End If
                Case 3 ' Pretensado
                    Dim i_sub As Integer = CoSubseccion.SelectedIndex
                    ' With no subsection selected the index is -1, so the first subsection is used
                    ' instead.
                    If i_sub < 0 Then i_sub = 0

                    Dim Mat As CMaterial = Nothing
                    ' `HayMaterial` fills `Mat` through its ByRef argument; the prestress group is
                    ' usable only if that subsection has prestressed concrete.
                    If z_Seccion.HayMaterial(i_sub, CMaterial.TipoMaterial.mt_HormigonPretensado, Mat) Then
                        GrPresolicitacionPretensado.Enabled = True
                        GrPresolicitacionPretensado.Visible = True
                        ' The yield strain is shown in per mil with six decimals, e.g. 0.002 shows
                        ' as 2.000000‰. The prestress handler is then run by hand so the dependent
                        ' values refresh.
                        LPretensadoEpsilonY.Text = Format(Mat.ey("T", ChResistenciasCaracteristicas.Checked) * 1000, "0.000000") & "‰"
                        TDefPretensado_TextChanged(Nothing, Nothing)
                    Else
                        GrPresolicitacionPretensado.Enabled = False
                        GrPresolicitacionPretensado.Visible = False
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BAsMinima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAsMinima.Click
        Try
            ' `CInt` throws on a non-numeric domain label; the Catch below reports it.
            Dim pDom As Integer = CInt(LDominio.Text)
            Dim pTipoAsMin As String = ""
            ' Domain 1 maps to "T", domains 2 to 4 to "F" and domain 5 to "C"; any other domain
            ' leaves an empty type string.
            Select Case pDom
                Case 1 ' Tracción Simple 
                    pTipoAsMin = "T"
                Case 2, 3, 4 'Flexotracción y Flexocompresión
                    pTipoAsMin = "F"

                Case 5  'Compresión
                    pTipoAsMin = "C"
            End Select
            Dim pTipoEl = _TipoElemento
            ' The element type is copied back and its label refreshed only when the dialog returns
            ' True, so a cancelled dialog keeps the previous type.
            If EHE08.ArmaduraMinima.MostrarPantalla(z_Seccion, pTipoAsMin, z_Seccion.Material, pTipoEl) Then
                _TipoElemento = pTipoEl
                LTipoElemento.Text = BelreMex.EHE08.Elementos.DimeNombre(_TipoElemento)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub CalcularInerciaFisuradaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcularInerciaFisuradaMenuItem.Click
        Try
            ' The dialog gets the section, its material and the current element type, and is shown
            ' modally.
            Dim P As New FInerciaFisurada
            P.z_Seccion = z_Seccion
            P.EHE_Mat = z_Seccion.Material
            P.z_TipoElemento = _TipoElemento

            P.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub CoSubseccion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoSubseccion.SelectedIndexChanged
        Try
            ' The section is switched before recalculating, so `Calcular` works on the newly
            ' selected subsection. Errors from either call are silently ignored.
            CambiaSeccion()
            Calcular(True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BPuntosPrincipales_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BPuntosPrincipales.MouseDown
        MITEVEX.Form.Control.__Menu.__PopUp(BPuntosPrincipales, PuntosPrincipalesMenu, -1, -1)
    End Sub

    Private Sub PP_TraccionSimpleMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PP_TraccionSimpleMenuItem.Click
        ColocarPuntoPrincipal(PuntosPrincipales.NMin)
    End Sub

    ''' <summary>
    ''' Places the form at a principal point of the diagram. It resets `_Nu_Raton`, fetches the
    ''' matching deformation plane and writes that plane's neutral-fibre depth (×100) and angle into
    ''' the inputs. For the two pure-bending targets it then refines the depth until the axial force
    ''' reads zero.
    ''' </summary>
    Private Function ColocarPuntoPrincipal(ByVal Punto As PuntosPrincipales) As Boolean
        Dim pPl As ClPlanoDeformacion

        Try
            _Nu_Raton = 0
            Dim w_Punto = Punto
            Dim pVar1_Diagrama As Integer = 0
            Dim pVar2_Diagrama As Integer = 0

            pPl = CalcularPuntoPrincipal(w_Punto, pVar1_Diagrama, pVar2_Diagrama)

            If pPl IsNot Nothing Then
                RaXfn.Checked = True
                Try
                    ' The slider takes an Integer; a value outside its range throws and is
                    ' ignored, while the text boxes below are still filled.
                    SC_Xfn.Value = CInt(pPl.X_FN * 100)
                Catch ex As Exception
                End Try
                Dim TTeta_Grad As Double = pPl.TetaGrados
                ' The angle is brought into the open range -360 to 360 without changing its
                ' direction, e.g. 725 becomes 5 and -400 becomes -40; exactly 360 or -360 becomes
                ' 0.
                Do While TTeta_Grad >= 360
                    TTeta_Grad -= 360
                Loop
                Do While TTeta_Grad <= -360
                    TTeta_Grad += 360
                Loop
                TTeta.Text = Format(TTeta_Grad, "0.####")

                t_x.Text = Format(pPl.X_FN * 100, "0.####")

                Select Case Punto
                    Case PuntosPrincipales.NNuloMas, PuntosPrincipales.NNuloMenos 'De flexion simple
                        'El paso minimo (la xu) = 1/16 del canto
                        Dim Paso As Double = LCantoTotal.Text.A_Double(False) / 16
                        'Buscar la posición para N=0
                        For I As Integer = 1 To 1000
                            ' Each pass edits `t_x` and then reads the axial force back from
                            ' `P_Nu`, so the search depends on that text being recomputed whenever
                            ' `t_x` changes.
                            Dim vX As Double = t_x.Text.A_Double(False)
                            Dim vN As Double = P_Nu.Text.A_Double(False)
                            Dim ValoAbsolutoInicial As Double = System.Math.Abs(vN)
                            ' The search stops once |N| is below 0.001 or after 1000 passes,
                            ' whichever comes first.
                            If ValoAbsolutoInicial < 0.001 Then Exit For
                            t_x.Text = Format(vX + Paso)
                            Dim vNFinal As Double = P_Nu.Text.A_Double(False)
                            ' If |N| shrank, the step is halved in the same direction. If it did
                            ' not, the direction flips. When the sign of N is unchanged the
                            ' flipped step grows by 1.5, otherwise it is halved. Example with a 40
                            ' depth: step 2.5; N 50 to 30 gives step 1.25; N 50 to 60 gives step
                            ' -3.75; N 50 to -70 gives step -1.25.
                            If System.Math.Abs(vNFinal) < ValoAbsolutoInicial Then
                                Paso = Paso / 2
                            Else
                                Paso = -Paso
                                If (vN > 0 And vNFinal > 0) Or (vN < 0 And vNFinal < 0) Then
                                    Paso = Paso * 1.5     ' La estamos Sobrepasando
                                Else
                                    Paso = Paso / 2
                                End If
                            End If
                        Next
                End Select
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Scans every cell of `Diagrama` and returns the deformation plane of the cell that best fits
    ''' `Punto`, with its indices in the ByRef arguments. An empty grid, or an error (which is also
    ''' reported), returns Nothing and leaves the indices untouched.
    ''' </summary>
    Private Function CalcularPuntoPrincipal(ByVal Punto As PuntosPrincipales, Optional ByRef Var1_Diagrama As Integer = 0, Optional ByRef Var2_Diagrama As Integer = 0) As ClPlanoDeformacion
        Dim pPl As ClPlanoDeformacion

        Try
            pPl = Nothing
            Dim pSup_1 As Integer = CInt(Diagrama.GetUpperBound(0))
            Dim pSup_2 As Integer = CInt(Diagrama.GetUpperBound(1))
            ' Extremes start at ±1e17, so the first cell normally wins and later cells replace it
            ' only if strictly better; on ties the earliest cell in row-major order is kept.
            Dim MaxN As Double = -1.0E+17
            Dim MinN As Double = 1.0E+17
            Dim MaxM As Double = -1.0E+17
            Dim MinM As Double = 1.0E+17
            Dim MaxMy As Double = -1.0E+17
            Dim MinMy As Double = 1.0E+17
            Dim MaxMz As Double = -1.0E+17
            Dim MinMz As Double = 1.0E+17
            Dim Ok As Boolean
            For pI1 As Integer = 0 To pSup_1
                For pI2 As Integer = 0 To pSup_2
                    Ok = False
                    Dim pN As Double = Diagrama(pI1, pI2).N
                    Dim pM_CoY As Double = Diagrama(pI1, pI2).M
                    Dim M_y As Double = Diagrama(pI1, pI2).M_y
                    Dim M_z As Double = Diagrama(pI1, pI2).M_z
                    ' For the two non-skew diagram types the in-plane moment is taken from M_y or
                    ' M_z; for any other type the cell's own M is kept.
                    Select Case _TipoDiagrama
                        Case ELU.TipoDiagrama.NoEsviadoMuy
                            pM_CoY = M_y
                        Case ELU.TipoDiagrama.NoEsviadoMuz
                            pM_CoY = M_z
                    End Select
                    Select Case Punto
                        Case PuntosPrincipales.NMax
                            If pN > MaxN Then
                                Ok = True
                                MaxN = pN
                            End If
                        Case PuntosPrincipales.NMin
                            If pN < MinN Then
                                Ok = True
                                MinN = pN
                            End If
                        Case PuntosPrincipales.NNuloMas
                            ' The zero-force targets reuse `MinN` to track the smallest |N| among
                            ' cells whose moment has the requested sign. A moment of exactly 0
                            ' counts as positive.
                            If pM_CoY >= 0 Then
                                If Math.Abs(pN) < MinN Then
                                    MinN = Math.Abs(pN)
                                    Ok = True
                                End If
                            End If
                        Case PuntosPrincipales.NNuloMenos
                            If pM_CoY < 0 Then
                                If Math.Abs(pN) < MinN Then
                                    MinN = Math.Abs(pN)
                                    Ok = True
                                End If
                            End If
                        Case PuntosPrincipales.MyMax
                            If M_y > MaxMy Then
                                Ok = True
                                MaxMy = M_y
                            End If
                        Case PuntosPrincipales.MyMin
                            If M_y < MinMy Then
                                Ok = True
                                MinMy = M_y
                            End If
                        Case PuntosPrincipales.MzMax
                            If M_z > MaxMz Then
                                Ok = True
                                MaxMz = M_z
                            End If
                        Case PuntosPrincipales.MzMin
                            If M_z < MinMz Then
                                Ok = True
                                MinMz = M_z
                            End If
                    End Select
                    ' Setting `Ok` on a strictly better cell overwrites the result, so after the
                    ' scan the result holds the last improvement found.
                    If Ok Then
                        pPl = Diagrama(pI1, pI2).Pld_m
                        Var1_Diagrama = pI1
                        Var2_Diagrama = pI2
                    End If
                Next pI2
            Next pI1
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            pPl = Nothing
        End Try
        Return pPl
    End Function

    Private Sub PP_CompresionSimpleMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PP_CompresionSimpleMenuItem.Click
        ColocarPuntoPrincipal(PuntosPrincipales.NMax)
    End Sub

    Private Sub PP_MaximaFlexionPositivaMyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PP_MaximaFlexionPositivaMyMenuItem.Click
        ColocarPuntoPrincipal(PuntosPrincipales.MyMax)
    End Sub

    Private Sub PP_MaximaFlexionNegativaMyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PP_MaximaFlexionNegativaMyMenuItem.Click
        ColocarPuntoPrincipal(PuntosPrincipales.MyMin)
    End Sub

    Private Sub PP_FlexionSimpleMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PP_FlexionSimpleMenuItem.Click
        ColocarPuntoPrincipal(PuntosPrincipales.NNuloMas)
    End Sub

    Private Sub PP_FlexionSimpleNegMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PP_FlexionSimpleNegMenuItem.Click
        ColocarPuntoPrincipal(PuntosPrincipales.NNuloMenos)
    End Sub

    Private Sub BPuntosPrincipales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPuntosPrincipales.Click

    End Sub

    Private Sub MuyValorAbsolutoMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuyValorAbsolutoMenuItem.CheckedChanged
        Try
            ' When moments are taken in absolute value, the negative-moment menu entries are
            ' hidden because they would duplicate the positive ones.
            PP_FlexionSimpleNegMenuItem.Visible = Not MuyValorAbsolutoMenuItem.Checked
            PP_MaximaFlexionNegativaMyMenuItem.Visible = Not MuyValorAbsolutoMenuItem.Checked
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MuzValorAbsolutoMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuzValorAbsolutoMenuItem.CheckedChanged
        Try
            PP_MaximaFlexionNegativaMzMenuItem.Visible = Not MuzValorAbsolutoMenuItem.Checked
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PP_MaximaFlexionPositivaMzMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PP_MaximaFlexionPositivaMzMenuItem.Click
        ColocarPuntoPrincipal(PuntosPrincipales.MzMax)
    End Sub

    Private Sub PP_MaximaFlexionNegativaMzMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PP_MaximaFlexionNegativaMzMenuItem.Click
        ColocarPuntoPrincipal(PuntosPrincipales.MzMin)
    End Sub

    Private Sub VerDiagramaAciConPhiMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerDiagramaAciConPhiMenuItem.Click
        P_I.Invalidate()
    End Sub

    Private Sub VerDiagramaSinPhiMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerDiagramaSinPhiMenuItem.Click
        P_I.Invalidate()
    End Sub

    Private Sub P_As_Total_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P_As_Total.TextChanged
        Try
            ' The reinforcement ratio is shown as a percentage of the concrete area, e.g. 12 over
            ' 1200 gives 1.00. With zero area both labels are blanked to avoid dividing by zero.
            Dim aA As Double = z_Seccion.Ac_cm2
            Dim aAs As Double = P_As_Total.Text.A_Double(False)
            If aA = 0 Then
                LCuantia.Text = ""
                LCoefMax.Text = ""
            Else
                LCuantia.Text = Format((aAs / aA) * 100, "0.00##")
                If z_NormaHormigon = CMaterial.Normativas.ACI_318S_11 Then
                    With z_Seccion
                        Dim Fc = .Material.HormigonAci.fc_Nmm2
                        Dim fy = .Material.AceroPasivo.fyk_Nmm2
                        ' Areas in cm² are multiplied by 100 to get mm² and multiplied by
                        ' strengths in N/mm², then divided by 1000, so the result is in kN if
                        ' those units hold. Example: fc 25, fy 420, Ac 1200, As 12 gives 0.68 ×
                        ' (2,970,000 + 504,000) / 1000 = 2362.32. This overwrites any value typed
                        ' into `LCoefMax`.
                        Dim AsMax = 0.68 * (Fc * (aA - aAs) * 100 + fy * aAs * 100) / 1000
                        LCoefMax.Text = Format(AsMax, "0.00")
                    End With
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BalanceoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceoMenuItem.Click
        Try
            With z_Seccion
                Dim ecu = .Material.HormigonAci.ecu
                Dim Epsilon_y = .Material.AceroPasivo.ey()
                Dim h = Ld.Text.A_Double(False)
                ' The balanced neutral-axis depth follows from similar strain triangles, e.g. ecu
                ' 0.003, ey 0.0021 and h 50 give 0.15 / 0.0051 ≈ 29.41. It is written to `t_x`
                ' with depth mode selected.
                Dim xu_max = ecu * h / (ecu + Epsilon_y)
                RaXfn.Checked = True
                t_x.Text = Format(xu_max)
            End With
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LCuantia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LCuantia.TextChanged
        Try

            If z_NormaHormigon = CMaterial.Normativas.ACI_318S_11 Then
                Dim p As Double = LCuantia.Text.A_Double(False)
                ' Under ACI the ratio turns red outside 1 to 8 percent, with both bounds allowed.
                ' Other codes leave the colour as it was.
                If p < 1 Or p > 8 Then
                    LCuantia.ForeColor = Color.Red
                Else
                    LCuantia.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Texto del resultado de Mu
    ''' </summary>
    Private Function t_Mu() As String
        ' The label helpers below return ACI symbols under ACI 318S-11 and the usual European
        ' symbols for every other code.
        Select Case z_NormaHormigon
            Case CMaterial.Normativas.ACI_318S_11
                Return "Mn"
            Case Else
                Return "Mu"
        End Select
    End Function

    Private Function t_Nu() As String
        Select Case z_NormaHormigon
            Case CMaterial.Normativas.ACI_318S_11
                Return "Pn"
            Case Else
                Return "Nu"
        End Select
    End Function

    Private Function t_Md() As String
        Select Case z_NormaHormigon
            Case CMaterial.Normativas.ACI_318S_11
                Return "Mu"
            Case Else
                Return "Md"
        End Select
    End Function

    Private Function t_Nd() As String
        Select Case z_NormaHormigon
            Case CMaterial.Normativas.ACI_318S_11
                Return "Pu"
            Case Else
                Return "Nd"
        End Select
    End Function
    Private Function t_PFN() As String
        Select Case z_NormaHormigon
            Case CMaterial.Normativas.ACI_318S_11
                ' The leading spaces keep this label three characters wide, like "pfn".
                Return "  c"
            Case Else
                Return "pfn"
        End Select
    End Function

    Private Sub LCoefMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LCoefMax.Click
        Try
            Dim pTexto As String
            pTexto = LCoefMax.Text
            ' The box is replaced only when the input dialog confirms; a later change to the total
            ' steel under ACI recomputes and overwrites it.
            If MITEVEX.Util.StrInputBox(LLCoefMax.Text, pTexto, True, False, "", False, False, False, False) Then LCoefMax.Text = pTexto
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChResistenciasCaracteristicas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChResistenciasCaracteristicas.CheckedChanged
        ' The characteristic-versus-design strength choice changes material strengths, so the
        ' whole section is recalculated.
        Calcular(True)
    End Sub


    Private Sub BDefinirAcciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDefinirAcciones.Click
        z_Seccion.PantallaEsfuerzos()
        ' After the forces are edited, the sequence combo is rebuilt so it lists the current load
        ' data.
        RellenaComboSecuencias()
    End Sub

    Private Sub PictSeccionCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictSeccionCopiar.Click
        Try
            ' The bitmap matches the picture box size and is cleared to white. The section is
            ' drawn with the current view, so the copy keeps the on-screen zoom and pan.
            ' The bitmap is not disposed: the clipboard may keep it and hand it out on a paste.
            Dim pB As New Bitmap(PictSeccion.Width, PictSeccion.Height)
            Using pG As Graphics = Graphics.FromImage(pB)
                pG.Clear(Color.White)
                DibujarSeccion(pG, _VistaSeccion)
            End Using
            Clipboard.SetImage(pB)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub TSB_SeccionVerCurvatura_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionVerCurvatura.CheckedChanged
        Try
            Dim Vs As Boolean = TSB_SeccionVerCurvatura.Checked
            ' The curvature scale and spacing tools are shown only while the curvature view is on.
            TSB_SeccionCurvaturaMenos.Visible = Vs
            TSB_SeccionCurvaturaMas.Visible = Vs
            TSB_SeccionCurvSeparacionMas.Visible = Vs
            TSB_SeccionCurvSeparacionMenos.Visible = Vs
            LSeparacion.Visible = Vs
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves three view toggles; each only needs a repaint because drawing reads the
    ''' button states.
    ''' </summary>
    Private Sub TSB_SeccionVerG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionVerG.Click, TSB_SeccionVerCurvatura.Click, TSB_SeccionVerFN.Click
        PictSeccion.Invalidate()
    End Sub

    Private Sub TSB_SeccionCentrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionCentrar.Click
        ' Clearing the stored view drops the current zoom and pan before repainting.
        _VistaSeccion = Nothing
        PictSeccion.Invalidate()
    End Sub

    Private Sub TSB_SeccionZoomMas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionZoomMas.Click
        Try
            ' A missing view makes this throw; the error is ignored here, while zoom-out below
            ' reports it.
            _VistaSeccion.ZoomMas(PictSeccion.DisplayRectangle, 10)
            PictSeccion.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_SeccionZoomMenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionZoomMenos.Click
        Try
            _VistaSeccion.ZoomMenos(PictSeccion.DisplayRectangle, 10)
            PictSeccion.Invalidate()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TSB_SeccionCurvaturaMas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionCurvaturaMas.Click
        ' Scaling by 1.1 and dividing by 1.1 are inverse steps, e.g. 1 becomes 1.1 and then 1.21
        ' after two presses.
        _CoefCurvatura *= 1.1
        PictSeccion.Invalidate()
    End Sub

    Private Sub TSB_SeccionCurvaturaMenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionCurvaturaMenos.Click
        _CoefCurvatura /= 1.1
        PictSeccion.Invalidate()
    End Sub

    Private Sub PictSeccion_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictSeccion.MouseMove
        Try
            If TSB_SeccionMano.Checked Then
                If _MoviendoSeccion Then
                    ' The new origin is always the origin saved at the press plus the total mouse
                    ' offset since the press, so moves do not build on each other. Example: press
                    ' at (100, 50) with origin (200, 300); the mouse at (130, 40) gives origin
                    ' (230, 290).
                    Dim pIncX As Integer = e.X - _OrigenSeccion.X
                    Dim pIncY = e.Y - _OrigenSeccion.Y
                    _VistaSeccion.XsOrigen = _X_O_IniSeccion + pIncX
                    _VistaSeccion.YsOrigen = _Z_O_IniSeccion + pIncY
                    PictSeccion.Invalidate()
                End If
            Else
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictSeccion_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictSeccion.MouseUp
        Try
            If TSB_SeccionMano.Checked Then
                If _MoviendoSeccion Then
                    Dim pIncX As Integer = e.X - _OrigenSeccion.X
                    Dim pIncY = e.Y - _OrigenSeccion.Y
                    _VistaSeccion.XsOrigen = _X_O_IniSeccion + pIncX
                    _VistaSeccion.YsOrigen = _Z_O_IniSeccion + pIncY
                    ' Release applies the final offset and ends the drag, so later moves no longer
                    ' pan.
                    _MoviendoSeccion = False
                    PictSeccion.Invalidate()
                End If
            Else
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_SeccionCurvSeparacionMas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionCurvSeparacionMas.Click
        ' The spacing factor steps the same way as the curvature factor, ×1.1 or ÷1.1 per press.
        _CoefCurvaturaSep *= 1.1
        PictSeccion.Invalidate()
    End Sub

    Private Sub TSB_SeccionCurvSeparacionMenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SeccionCurvSeparacionMenos.Click
        _CoefCurvaturaSep /= 1.1
        PictSeccion.Invalidate()
    End Sub

    Private Sub ChCurvaturaUltima_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChCurvaturaUltima.CheckedChanged
        Try
            ' With ultimate curvature selected the curvature is not typed, so its box is disabled
            ' and the result labels switch to ultimate symbols.
            TCurvatura.Enabled = Not ChCurvaturaUltima.Checked

            If ChCurvaturaUltima.Checked Then
                If z_NormaHormigon = CMaterial.Normativas.ACI_318S_11 Then
                    LP_Nu.Text = "Pn"
                    LP_Muy.Text = "Mn.y"
                    LP_Muz.Text = "Mn.z"
                Else
                    LP_Nu.Text = "Nu"
                    LP_Muy.Text = "Mu,y"
                    LP_Muz.Text = "Mu,z"
                End If
            Else
                LP_Nu.Text = "N"
                LP_Muy.Text = "My"
                LP_Muz.Text = "Mz"
            End If
            ' `CALC_GEN` is called with Nothing after each label change so the shown values match
            ' the new mode.
            CALC_GEN(Nothing)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub CoTipoDibujo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoTipoDibujo.Click
    End Sub

    Private Sub TCurvatura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCurvatura.TextChanged
        Try
            Dim Vs As Boolean = False
            ' This is skipped in ultimate-curvature mode; the group then falls back to the short
            ' height.
            If Not ChCurvaturaUltima.Checked Then
                Dim Curv As Double = TCurvatura.Text.A_Double(False)
                ' Only a zero curvature opens the taller group and enables the strain input
                ' `TEpsG`; any other value collapses the group to 57.
                If Curv = 0 Then
                    GrCurvatura.Height = 83
                    TEpsG.Enabled = True
                    Vs = True
                End If
                CALC_GEN(Nothing)
            End If
            If Vs = False Then GrCurvatura.Height = 57
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TEpsG_TextChanged(sender As Object, e As EventArgs) Handles TEpsG.TextChanged
        ' Each edit of the strain triggers a full recompute through `CALC_GEN`.
        CALC_GEN(Nothing)
    End Sub

    Private Sub MuyValorAbsolutoMenuItem_Click(sender As Object, e As EventArgs) Handles MuyValorAbsolutoMenuItem.Click _
        , MuzValorAbsolutoMenuItem.Click
        ' The absolute-value options change which moments are compared, so both menu items trigger
        ' a recalculation.
        Calcular(True)
    End Sub

    ''' <summary>
    ''' This also runs on visibility and enable changes, so the tensile-strain fields follow the
    ''' checkbox whenever it is disabled or re-enabled.
    ''' </summary>
    Private Sub ChLimitarDefTraccionHormigon_CheckedChanged(sender As Object, e As EventArgs) Handles ChLimitarDefTraccionHormigon.CheckedChanged _
            , ChLimitarDefTraccionHormigon.VisibleChanged, ChLimitarDefTraccionHormigon.EnabledChanged
        Try
            Dim Visible As Boolean = False
            ' The strain fields are shown only when the checkbox is both enabled and checked.
            If ChLimitarDefTraccionHormigon.Enabled And ChLimitarDefTraccionHormigon.Checked Then Visible = True
            TDefTraccionHormigon.Visible = Visible
            LDefTraccionHormigon.Visible = Visible
        Catch ex As Exception

        End Try
    End Sub

End Class
