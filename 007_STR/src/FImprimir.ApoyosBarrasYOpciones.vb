' Writes sections of a structural report and handles the print form's option controls. Covered are
' envelopes of load cases, member end forces for one load case, grouped nodes, supports by type,
' and the member connection table; it also builds the three print fonts. Each report routine
' follows the same order: Titulo(0) before the section title line (TB_TIT), Titulo(1) before the
' column-header line, then Titulo(2) before the data rows, with IMPR_LINEA(0, 0) calls between
' blocks. All routines read the shared Estr model, pad columns to the width in Sep and pass tb as
' the line style. Member and node listings honour the ChSoloSeleccion filter. CargaFuentes
' replaces _FuenteNormal, _FuenteSubTitulo and _FuenteTitulo from the font controls, disposing
' each previous font.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports TallaVik.Extensiones
Imports SW.Util
Partial Public Class FImprimir
    Inherits System.Windows.Forms.Form

    'Imprimir envolventes-----------------------------------------------------------------------------

    Private Sub I_ENVOL(ByVal Dev As Integer)

        Dim n As Integer
        Dim TitHip As String
        Dim TitCombncn As String
        Dim Titulo As String


        ' Idioma 1 gives English labels and any other value gives Spanish. The same rule is used
        ' by every routine here.
        Select Case Estr.Sesion.Idioma
            Case 1
                TitHip = "LOADING CASES ENVELOPE "
                TitCombncn = "LOADING CASES INCLUDED:"
                Titulo = "Envelope: "
            Case Else
                TitHip = "ENVOLVENTES DE ESTADOS "
                TitCombncn = "ESTADOS INCLUIDOS:"
                Titulo = "Envolvente: "
        End Select
        Call Me.Titulo(0)
        Call IMPR_LINEA(0, 0)
        Call IMPR_LINEA(TB_TIT, Sep, TitHip)
        Call IMPR_LINEA(0, 0)

        ' Envelopes are read by 1-based position, and that position is printed beside each
        ' envelope's name.
        For n = 1 To Estr.ColEnvol.Count

            Call Me.Titulo(1)
            Call IMPR_LINEA(tb, Sep, Space(8) & Titulo, Format(n), , Estr.ColEnvol.Item(n).Nombre)

            ' The flag only chooses which pair of explanatory lines is printed; the element list
            ' that follows is the same in both cases.
            If Estr.ColEnvol.Item(n).EstadosNoExcluyentes = True Then
                Call IMPR_LINEA(tb, Sep, Space(8) & "Los estados NO son excluyentes")
                Call IMPR_LINEA(tb, Sep, Space(8) & "(Cada sección se calcula con todos los que den el resultado pésimo)")
            Else
                Call IMPR_LINEA(tb, Sep, Space(8) & "Los estados SON excluyentes")
                Call IMPR_LINEA(tb, Sep, Space(8) & "(Sólo actua el pésimo para cada sección)")
            End If

            Call IMPR_LINEA(tb, Sep, Space(8) & TitCombncn)

            Call Me.Titulo(2)

            ' Each element's Estado number is printed and is also the key into ColEstados to look
            ' up the load case name, so it must exist in that collection.
            For Each elem As CEnvolElem In Estr.ColEnvol.Item(n).ColEnvolElem
                Call IMPR_LINEA(tb, Sep, Format(elem.Estado), , Estr.ColEstados.Item(elem.Estado).Nombre)
            Next
            Call IMPR_LINEA(0, 0)

        Next


    End Sub

    ''' <summary>
    ''' Prints, for load case Est, the active force components at both ends of every listed member.
    ''' Each value is the stored result plus a fixed-end term from ValorEmpLey. The function always
    ''' returns True.
    ''' </summary>
    Private Function I_EsfuerzosExtremosBarra(ByVal Est As Integer, ByVal Dev As Integer) As Boolean
        Dim Tit(6) As String
        Dim i As Integer, j As Integer
        Dim t_Tit As String
        Dim t_TitEst As String
        Dim t_TitNud As String
        Dim t_TitCmb As String
        Dim MasTit As String
        Dim num As Integer
        Dim t_TitNeg As String
        Dim esfuerzo As Double
        Dim EmpLey As Double
        ' Indices 1 to 6 follow the component order Nx, Qy, Qz, Tx, My, Mz, and this order is also
        ' the k passed to Estr(k) and ValorEmpLey below. Units come from the model.
        Tit(1) = "Nx(" & Estr.Ud_Fza & ")"
        Tit(2) = "Qy(" & Estr.Ud_Fza & ")"
        Tit(3) = "Qz(" & Estr.Ud_Fza & ")"
        Tit(4) = "Tx(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"
        Tit(5) = "My(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"
        Tit(6) = "Mz(" & Estr.Ud_Longitud & "·" & Estr.Ud_Fza & ")"

        Select Case Estr.Sesion.Idioma
            Case 1
                t_Tit = "MEMBER FORCES   "
                t_TitEst = "Case: "
                t_TitNud = "Member"
                t_TitCmb = "Combination: "
                t_TitNeg = "Node"
            Case Else
                t_Tit = "ESFUERZOS DE LAS BARRAS  "
                t_TitEst = "Estado: "
                t_TitNud = "Barra"
                t_TitCmb = "Combinación: "
                t_TitNeg = "Nudo"
        End Select

        Call Me.Titulo(0)
        Call IMPR_LINEA(0, 0)
        Call IMPR_LINEA(TB_TIT, Sep, t_Tit, t_TitEst & Format(Est) & "-" & Format(Estr.ColEstados.Item(Est).Nombre))
        Call IMPR_LINEA(0, 0)

        ' When the load case names a forces file, only that file name is printed and the computed
        ' table is skipped.
        If Estr.ColEstados.Item(Est).ArchivoEsfuerzos <> "" Then
            Call Me.Titulo(2)
            Call IMPR_LINEA(tb, Sep, "Archivo:", Estr.ColEstados.Item(Est).ArchivoEsfuerzos)
        Else
            Call Me.Titulo(1)
            MasTit = ""
            ' Estr(j) tells whether component j is active. Only active components get a header
            ' column, each padded to Sep, so header and data columns line up.
            For j = 1 To 6
                If Estr(j) Then
                    MasTit = MasTit & STR_PonEspacios(Tit(j), Sep, True)
                End If
            Next
            Call IMPR_LINEA(tb, Sep, t_TitNud, t_TitNeg, MasTit)

            Call Me.Titulo(2)
            For i = 1 To Estr.ColBarras.Count
                ' Or evaluates both operands. A member is listed when the selection filter is off
                ' or the member is selected.
                If ChSoloSeleccion.CheckState = CheckState.Unchecked Or Estr.ColBarras.Item(i).Selected Then
                    ' Pass 1 is the negative end (NNeg) and pass 2 is the positive end (NPos),
                    ' giving two rows per member.
                    For j = 1 To 2
                        ' num restarts at zero for each end because it indexes the result arrays
                        ' by position among active components only.
                        num = 0
                        If j = 1 Then
                            t_TitNeg = Format(Estr.ColBarras.Item(i).NNeg) & "(Negat.)"
                        Else
                            t_TitNeg = Format(Estr.ColBarras.Item(i).NPos) & "(Posit.)"
                        End If

                        MasTit = ""
                        ' k is the full component index and num is the compacted one. Example:
                        ' with only Nx and Mz active, Mz has k=6 but num=2, so ResCalcEsfuerzo
                        ' gets 2 while ValorEmpLey gets 6.
                        For k As Integer = 1 To 6
                            If Estr(k) Then
                                num = num + 1
                                esfuerzo = Estr.ResCalcEsfuerzo(j, num, i, Est)
                                Select Case j
                                    Case 1
                                        ' At the negative end the fixed-end term is evaluated at
                                        ' distance 0 and its sign is flipped. At the positive end
                                        ' it is evaluated at the member length L and added
                                        ' unchanged.
                                        EmpLey = -Estr.ValorEmpLey(Est, k, i, 0, False)
                                    Case 2
                                        EmpLey = Estr.ValorEmpLey(Est, k, i, Estr.ColBarras.Item(i).L, False)
                                End Select
                                esfuerzo = esfuerzo + EmpLey
                                MasTit = MasTit & STR_PonEspacios(Format(esfuerzo, Estr.Sesion.FmtEsfuerzos), Sep, True)
                            End If
                        Next

                        ' The first column is the member's collection position i, then the end
                        ' node label built above, then the padded values.
                        Call IMPR_LINEA(tb, Sep, Format(i), t_TitNeg, MasTit)
                    Next
                End If
            Next
        End If
        Call IMPR_LINEA(0, 0)
        Call IMPR_LINEA(0, 0)

        Return True

    End Function
    ''' <summary>
    ''' When either font-size box loses focus, text that converts to 0 is reset to "12". Errors
    ''' during the conversion are swallowed.
    ''' </summary>
    Private Sub _c_size_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoAltoLetraNormal.Leave, CoAltoLetraTitulo.Leave
        Try
            With CType(sender, System.Windows.Forms.ComboBox)
                If A_Double(.Text) = 0 Then
                    .Text = "12"
                End If
            End With
        Catch ex As Exception

        End Try
    End Sub
    Private Sub _chequeo_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChEncabezamiento.CheckedChanged
        ' The header text box is shown only while page headers are enabled.
        t_header.Visible = ChEncabezamiento.Checked
    End Sub
    Private Sub _chequeo_17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _chequeo_17.CheckedChanged
        FrFlecha.Visible = _chequeo_17.Checked
    End Sub
    ''' <summary>
    ''' Option 0 also shows or hides FrExtremos. Options 1 to 3 only toggle their number box and
    ''' their "all" check box.
    ''' </summary>
    Private Sub _ChHipo_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChHipo_0.CheckedChanged
        Try
            _TNumeroHipo_0.Visible = _ChHipo_0.Checked
            _ChTodos_0.Visible = _ChHipo_0.Checked
            FrExtremos.Visible = _ChHipo_0.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub _ChHipo_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChHipo_1.CheckedChanged
        Try
            _TNumeroHipo_1.Visible = _ChHipo_1.Checked
            _ChTodos_1.Visible = _ChHipo_1.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub _ChHipo_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChHipo_2.CheckedChanged
        Try
            _TNumeroHipo_2.Visible = _ChHipo_2.Checked
            _ChTodos_2.Visible = _ChHipo_2.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub _ChHipo_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChHipo_3.CheckedChanged
        Try
            _TNumeroHipo_3.Visible = _ChHipo_3.Checked
            _ChTodos_3.Visible = _ChHipo_3.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Ticking "all" disables the number box, since no specific number is then needed. The same
    ''' pattern holds for options 1 to 3.
    ''' </summary>
    Private Sub _ChTodos_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChTodos_0.CheckedChanged
        Try
            _TNumeroHipo_0.Enabled = Not _ChTodos_0.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub _ChTodos_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChTodos_1.CheckedChanged
        Try
            _TNumeroHipo_1.Enabled = Not _ChTodos_1.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub _ChTodos_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChTodos_2.CheckedChanged
        Try
            _TNumeroHipo_2.Enabled = Not _ChTodos_2.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub _ChTodos_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChTodos_3.CheckedChanged
        Try
            _TNumeroHipo_3.Enabled = Not _ChTodos_3.Checked
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    'Imprimir nudos agrupados-------------------------------------
    Private Function I_NudosAgrupados(ByVal Dev As Integer) As Boolean
        Try
            Call Titulo(0)
            Call IMPR_LINEA(0, 0)
            Call IMPR_LINEA(TB_TIT, Sep, "NUDOS AGRUPADOS")

            ' Groups are read from position 0 to Count-1, while nodes inside a group are read from
            ' 1 to Count below. The two collections use different index bases.
            For j As Integer = 0 To Estr.ColGruposNudosAtados.Count - 1
                Call IMPR_LINEA(0, 0)
                Call Titulo(1)
                Call IMPR_LINEA(tb, Sep, "GRUPO", "NOMBRE")
                Call Titulo(2)
                Call IMPR_LINEA(tb, Sep, Format(j), Estr.ColGruposNudosAtados.Item(j).Nombre)
                Call Titulo(1)
                Call IMPR_LINEA(tb, Sep, "GRUPO", "NUDO")
                Call Titulo(2)
                For i As Integer = 1 To Estr.ColGruposNudosAtados.Item(j).ColNudosAtados.Count
                    ' The node's own Numero is printed here, not its position in the group.
                    Call IMPR_LINEA(tb, Sep, Format(j), Format(Estr.ColGruposNudosAtados.Item(j).ColNudosAtados.Item(i).Numero))
                Next
            Next

            Call IMPR_LINEA(0, 0)

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    'Imprimir apoyos-------------------------------------
    Private Sub I_APOYOS(ByVal T_Apoyo As Integer, ByVal Dev As Integer)
        Try
            Dim TitAux(6) As String
            Dim TitFinal As String
            Dim TitApoyo As String = ""
            Dim TitNudo As String
            Dim TNapys As String
            Dim val As String = ""
            Dim i As Integer
            Dim ImpN As Boolean


            TNapys = ""
            TitAux(1) = "DX"
            TitAux(2) = "DY"
            TitAux(3) = "DZ"
            TitAux(4) = "RX"
            TitAux(5) = "RY"
            TitAux(6) = "RZ"

            ' First pass: stop at the first node with any entry of the chosen type. If no node has
            ' one, the routine leaves without printing anything.
            For j As Integer = 1 To Estr.ColNudos.Count
                ' This pass checks all six degrees of freedom regardless of OrdG. If the only
                ' entries lie on inactive ones, the title and header still print but no row does.
                For i = 1 To 6
                    Select Case T_Apoyo
                        Case 1
                            If Estr.ColNudos.Item(j).F(i) = True Then
                                ImpN = True
                                Exit For '(sale del for i)
                            End If
                        Case 2
                            If Estr.ColNudos.Item(j).K(i) <> 0 Then
                                ImpN = True

                                Exit For '(sale del for i)
                            End If
                        Case 3
                            If Estr.ColNudos.Item(j).D(i) <> 0 Then
                                ImpN = True
                                Exit For '(sale del for i)
                            End If
                    End Select
                Next i
                If ImpN = True Then
                    Exit For '(sale del for j)
                End If
            Next j
            If ImpN = False Then
                Exit Sub
            End If

            ' ImpN is reset so the second pass can reuse it as a per-node flag.
            ImpN = False

            Select Case Estr.Sesion.Idioma
                Case 1
                    Select Case T_Apoyo
                        Case 1
                            TitApoyo = "FIXED SUPPORTS"
                        Case 2
                            TitApoyo = "ELASTIC SUPPORTS"
                        Case 3
                            TitApoyo = "FIXED DISPLACEMENT"
                    End Select

                    TitNudo = "Node: "
                Case Else
                    Select Case T_Apoyo
                        Case 1
                            TitApoyo = "APOYOS FIJOS"
                        Case 2
                            TitApoyo = "APOYOS ELASTICOS"
                        Case 3
                            TitApoyo = "DESPLAZAMIENTOS FIJOS"
                    End Select

                    TitNudo = "Nudo: "
            End Select
            Call Titulo(0)
            Call IMPR_LINEA(0, 0)
            Call IMPR_LINEA(TB_TIT, Sep, TitApoyo)
            Call IMPR_LINEA(0, 0)

            Call Titulo(1)
            TitFinal = ""
            ' OrdG(i) <> 0 marks degree of freedom i as active. Only active ones become columns,
            ' labelled from TitAux.
            For i = 1 To 6
                If Estr.OrdG(i) <> 0 Then
                    TitFinal = TitFinal & STR_PonEspacios(TitAux(i), Sep, True)
                End If
            Next
            Call IMPR_LINEA(tb, Sep, TitNudo, TitFinal)
            Call Titulo(2)

            For j As Integer = 1 To Estr.ColNudos.Count

                If ChSoloSeleccion.CheckState = CheckState.Unchecked Or Estr.ColNudos.Item(j).Selected Then
                    ' Per node, ImpN becomes True only if an active degree of freedom carries an
                    ' entry, so nodes without one are not listed.
                    ImpN = False
                    For i = 1 To 6
                        If Estr.OrdG(i) <> 0 Then
                            Select Case T_Apoyo
                                Case 1
                                    If Estr.ColNudos.Item(j).F(i) = True Then
                                        ImpN = True
                                        Exit For '(sale del for i)
                                    End If
                                Case 2
                                    If Estr.ColNudos.Item(j).K(i) <> 0 Then
                                        ImpN = True
                                        Exit For '(sale del for i)
                                    End If
                                Case 3
                                    If Estr.ColNudos.Item(j).D(i) <> 0 Then
                                        ImpN = True
                                        Exit For '(sale del for i)
                                    End If

                            End Select
                        End If
                    Next
                    If ImpN = True Then
                        TitFinal = ""
                        TNapys = ""
                        ' Each active column prints "1" for a fixed restraint, or the K or D
                        ' value, and "-" otherwise. Example: with all six active and F = True on
                        ' DX only, the row reads "1 - - - - -".
                        For i = 1 To 6
                            If Estr.OrdG(i) <> 0 Then
                                Select Case T_Apoyo
                                    Case 1
                                        If Estr.ColNudos.Item(j).F(i) Then
                                            val = "1"
                                        Else
                                            val = "-"
                                        End If
                                    Case 2
                                        If Estr.ColNudos.Item(j).K(i) <> 0 Then
                                            val = Format(Estr.ColNudos.Item(j).K(i))
                                        Else
                                            val = "-"
                                        End If
                                    Case 3
                                        If Estr.ColNudos.Item(j).D(i) <> 0 Then
                                            val = Format(Estr.ColNudos.Item(j).D(i))
                                        Else
                                            val = "-"
                                        End If

                                End Select
                                TNapys = TNapys & STR_PonEspacios(val, Sep, True)
                            End If
                        Next
                        ' The node column shows the collection position j.
                        Call IMPR_LINEA(tb, Sep, Format(j), TNapys)
                    End If
                End If
            Next

            Call IMPR_LINEA(0, 0)
            Call IMPR_LINEA(0, 0)
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub
    'Imprimir barras---------------------------------------------------------
    Private Sub I_BARRAS(ByVal Dev As Integer)
        Try
            Dim TitBarras As String 'Cabecera del listado
            Dim NumBarra As String
            Dim JN1 As String 'Nodo inicial
            Dim JN2 As String 'Nodo final
            Dim VRotula As String 'Todas las rotulas
            Dim TROT As String
            Dim TExc As String
            Dim TSec As String
            Dim TMat As String
            Dim TB1 As String
            Dim TW As String
            Dim i As Integer

            Dim ValText As String
            Dim TBasc As String

            ' ValText lives outside the member loop, so a Rotula value outside 0 to 3 prints the
            ' previous member's pin text.
            ValText = "" : TBasc = ""

            Select Case Estr.Sesion.Idioma
                Case 1
                    TitBarras = "MEMBERS CONNECTION"
                    NumBarra = "Nº"
                    JN1 = "-ve.node"
                    JN2 = "+ve.node"
                    VRotula = "Pins"
                    TROT = "  Distance = "
                    TExc = " from -ve. node:"
                    TW = "Both ends"
                    TSec = "Section"
                    TMat = "Material"
                    TBasc = "Rotation"
                    TB1 = "Tr.width"
                Case Else
                    TitBarras = "TABLA DE CONEXION DE LAS BARRAS"
                    NumBarra = "Nº"
                    JN1 = "N. dorsal"
                    JN2 = "N.frontal"
                    VRotula = "Rótulas"
                    TROT = "  A distancia:"
                    TExc = " del n.dorsal:"
                    TW = "Extremos"
                    TSec = "Sección"
                    TMat = "Material"
                    TBasc = "Giro"
                    TB1 = "Ancho tr."
            End Select
            Call Titulo(0)
            Call IMPR_LINEA(0, 0)
            Call IMPR_LINEA(TB_TIT, Sep, TitBarras)
            Call IMPR_LINEA(0, 0)

            Call Titulo(1)
            Call IMPR_LINEA(tb, Sep, NumBarra, JN1, JN2, TSec, TMat, TBasc, VRotula, TB1 + "(" & Estr.Ud_Longitud & ")")
            Call Titulo(2)
            For i = 1 To Estr.ColBarras.Count
                If ChSoloSeleccion.CheckState = CheckState.Unchecked Or Estr.ColBarras.Item(i).Selected Then

                    With Estr.ColBarras.Item(i)


                        ' Rotula 0 means no pins, 1 a pin at the negative node, 2 at the positive
                        ' node, 3 at both. A nonzero ExcNNeg or ExcNPos replaces the end label
                        ' with that value. Example: Rotula 3 with ExcNNeg=0.5 and ExcNPos=0 prints
                        ' "0.5/0".
                        Select Case .Rotula

                            Case 0
                                ValText = "No"
                            Case 1
                                If .ExcNNeg = 0 Then
                                    ValText = JN1
                                Else
                                    ValText = "ND(" & .ExcNNeg & ")"
                                End If
                            Case 2
                                If .ExcNPos = 0 Then
                                    ValText = JN2
                                Else
                                    ValText = "NF(" & .ExcNPos & ")"
                                End If
                            Case 3
                                If .ExcNNeg = 0 And .ExcNPos = 0 Then
                                    ValText = TW
                                Else
                                    ValText = .ExcNNeg & "/" & .ExcNPos
                                End If
                        End Select

                        ' The first column joins the collection position and the name, for example
                        ' "3-" followed by the name. Its columns must match the eight headers
                        ' printed above.
                        Call IMPR_LINEA(tb, Sep, Format(i) & "-" & Estr.ColBarras.Item(i).Nombre, Format(.NNeg), Format(.NPos), Format(.Seccion), Format(Estr.ColBarras.Item(i)(Estr)), Format(.Incl), ValText, Format(.AnchoTributario))
                    End With
                End If
            Next

            Call IMPR_LINEA(0, 0)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub T_NLP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_NLP.TextChanged
        Try
            ' The lines-per-page value follows every edit of the box. Conversion errors are
            ' ignored, leaving the last good value.
            Num_L_Pag = A_Integer(T_NLP.Text)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub t_sep_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_sep.Leave
        Try
            ' A spacing below 1 is replaced by "1" and the width check is skipped.
            If A_Integer(t_sep.Text) < 1 Then
                t_sep.Text = "1"
                Exit Sub
            End If

            Dim ValSep As Integer = A_Integer(t_sep.Text)
            Dim Longitud_i As Integer = Microsoft.VisualBasic.Len(Estr.Sesion.FmtEsfuerzos)
            Dim Longitud_d As Integer = Microsoft.VisualBasic.Len(Estr.Sesion.FmtDesplazamientos)

            ' The spacing is compared with the character length of the force and displacement
            ' format strings. Example: a format of 8 characters with a spacing of 6 brings up the
            ' warning. The text is left unchanged either way.
            If ValSep < Longitud_i Or ValSep < Longitud_d Then
                MsgBox("El formato de los números tiene una longitud mayor.")
                Exit Sub
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the three print fonts from the form's controls. Normal and subtitle fonts are
    ''' Courier New at the normal size (default 7). The title font uses CoFuenteTitulo (Courier New
    ''' if empty) at the title size (default 10). It returns True, or False after an exception, in
    ''' which case fonts replaced before the failure stay in place.
    ''' </summary>
    Private Function CargaFuentes() As Boolean


        Try

            Dim T_letra As Single = 7

            If IsNumeric(CoAltoLetraNormal.Text) Then
                T_letra = CSng(CoAltoLetraNormal.Text)
            End If

            ' Nothing converts to 0 for this enum, which is FontStyle.Regular, so unchecked boxes
            ' give a plain font and each ticked box ORs in one more style flag.
            Dim Estilo As System.Drawing.FontStyle = Nothing
            If ChNegritaNormal.Checked Then
                Estilo = System.Drawing.FontStyle.Bold
            End If
            If ChCursivaNormal.Checked Then
                Estilo = Estilo Or System.Drawing.FontStyle.Italic
            End If
            If ChSubrayadoNormal.Checked Then
                Estilo = Estilo Or System.Drawing.FontStyle.Underline
            End If

            Dim FuenteAnterior As System.Drawing.Font = _FuenteNormal
            ' A fixed-width family keeps the space-padded columns aligned.
            _FuenteNormal = New System.Drawing.Font("Courier New", T_letra, Estilo)
            ' The old font is disposed only after the new one is assigned. If the constructor
            ' throws, the field still holds the previous, undisposed font.
            If FuenteAnterior IsNot Nothing Then FuenteAnterior.Dispose()


            Estilo = Nothing
            If ChNegritaSubt.Checked Then
                Estilo = System.Drawing.FontStyle.Bold
            End If
            If ChCursivaSubt.Checked Then
                Estilo = Estilo Or System.Drawing.FontStyle.Italic
            End If
            If ChSubrayadoSubt.Checked = True Then
                Estilo = Estilo Or System.Drawing.FontStyle.Underline
            End If

            FuenteAnterior = _FuenteSubTitulo
            ' The subtitle font reuses the normal size in T_letra, so only its style can differ
            ' from the normal font.
            _FuenteSubTitulo = New System.Drawing.Font("Courier New", T_letra, Estilo)
            If FuenteAnterior IsNot Nothing Then FuenteAnterior.Dispose()

            ' The size is reset to the title default before reading the title box, so an invalid
            ' entry there does not carry over the normal size.
            T_letra = 10

            If IsNumeric(CoAltoLetraTitulo.Text) Then
                T_letra = CSng(CoAltoLetraTitulo.Text)
            End If

            Estilo = Nothing
            If ChNegritaTit.Checked Then
                Estilo = System.Drawing.FontStyle.Bold
            End If
            If ChCursivaTit.Checked Then
                Estilo = Estilo Or System.Drawing.FontStyle.Italic
            End If
            If ChSubrayadoTit.Checked Then
                Estilo = Estilo Or System.Drawing.FontStyle.Underline
            End If

            Dim NombreFuente As String = CoFuenteTitulo.Text
            If NombreFuente = "" Then NombreFuente = "Courier New"

            FuenteAnterior = _FuenteTitulo
            _FuenteTitulo = New System.Drawing.Font(NombreFuente, T_letra, Estilo)
            If FuenteAnterior IsNot Nothing Then FuenteAnterior.Dispose()

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try


    End Function

End Class
