' Builds the report sections that list model data and results from Estr: influence line values for
' selected members, material properties, node displacements for one load state, node coordinates,
' per-hypothesis result listings and member length, volume and weight with totals. Every section
' picks its labels from the session language, then calls Titulo with 0, 1 and 2 around the title
' block, the column header and the body rows, writing each line through IMPR_LINEA with eight text
' columns, unused ones left empty. Sections close with a blank line so consecutive sections stay
' apart.
Imports SL.Datos
Imports TallaVik
Imports SW.Util

Partial Public Class FImprimir
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prints the influence line for the law selected in Estr.LeyActual, sampling points along each
    ''' selected member; Dev is not used in the body.
    ''' </summary>
    Private Sub I_Linea_Infl(ByVal Dev As Integer)         'Dev=0 ventana,Dev=1 DXF, Dev=2 Impresora
        Try
            Dim TituloL1 As String
            Dim TituloBarra As String
            Dim TituloDisBaseIni As String
            Dim TituloDiagrama As String
            Dim TituloDisBaseX As String
            Dim TituloVALORES As String
            Dim I_D As String()
            Dim ii As Integer
            Dim LBarra As Double

            Dim NPSEC As Integer
            Dim ICONT As Integer
            Dim ValorX As Double
            Dim ValorY As Double
            Dim FROM_POS As Integer
            Dim PASO As Integer

            ReDim I_D(6)
            I_D(1) = "Nx"
            I_D(2) = "Qy"
            I_D(3) = "Qz"
            I_D(4) = "Tx"
            I_D(5) = "My"
            I_D(6) = "Mz"
            Select Case Estr.Sesion.Idioma
                Case Idioma.Ingles
                    I_D(0) = "Deformation shape"
                    TituloL1 = "INFLUENCE LINE"
                    TituloBarra = "Member: "
                    TituloDisBaseIni = "Distance to -ve node: "
                    TituloDiagrama = "Diagram: "
                    TituloDisBaseX = "Section"
                    TituloVALORES = "Value L.I."
                Case Else
                    I_D(0) = "Deformada"
                    TituloL1 = "LINEA DE INFLUENCIA"
                    TituloBarra = "Barra: "
                    TituloDisBaseIni = "Distancia al nudo dorsal: "
                    TituloDiagrama = "Diagrama: "
                    TituloDisBaseX = "Dist.N.D."
                    TituloVALORES = "Valor L.I."
            End Select

            '-----------------------
            ' 1º TITULOS
            '-----------------------

            Titulo(0)
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
            IMPR_LINEA(TB_TIT, Sep, TituloL1, "", "", "", "", "", "", "")
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
            Titulo(2)

            NPSEC = Estr.LeyActual
            IMPR_LINEA(tb, Sep, TituloDiagrama & I_D(NPSEC), "", "", "", "", "", "", "")
            IMPR_LINEA(tb, Sep, TituloBarra & Format(Estr.LI_Barra, ""), "", "", "", "", "", "", "")
            IMPR_LINEA(tb, Sep, TituloDisBaseIni & Format(Estr.LI_Distancia, ""), "", "", "", "", "", "", "")
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

            '----------
            Titulo(1)
            ' The body rows below fill these three columns: member number, distance from the start
            ' node and the influence value.
            IMPR_LINEA(tb, Sep, TituloBarra, TituloDisBaseX, TituloVALORES, "", "", "", "", "")
            Titulo(2)

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' BARRAS
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            For ii = 1 To Estr.ColBarras.Count
                If Estr.ColBarras(ii).Selected Then

                    IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

                    Dim Diagramas As Integer

                    ' Chooses which of the NPI+1 computed points are printed. With 1 only the
                    ' middle index NPI/2 is printed; otherwise the points are spaced PASO apart
                    ' starting at 0, e.g. NPI=20 and 5 points gives PASO=5 and indices
                    ' 0,5,10,15,20.
                    Diagramas = Estr.OpcDib_DiagramaValoresPuntos
                    If Diagramas = 1 Then
                        FROM_POS = CInt(Estr.NPI / 2)
                    Else
                        FROM_POS = 0
                        ' CInt rounds NPI/(Diagramas-1), so when it does not divide evenly the
                        ' spacing drifts: NPI=10 and 4 points gives PASO=3, printing 0,3,6,9.
                        PASO = CInt(Estr.NPI / (Diagramas - 1))
                    End If

                    LBarra = Estr.ColBarras(ii).L

                    For ICONT = 0 To Estr.NPI

                        ' Position along the member for point ICONT, e.g. L=6, NPI=20, ICONT=5
                        ' gives 1.5.
                        ValorX = ICONT * LBarra / Estr.NPI
                        ValorY = Estr.VECT_ZMAX(ii, ICONT)
                        ' FROM_POS is reset for each member before this loop, so every selected
                        ' member prints its own set of sample rows.
                        If ICONT = FROM_POS Then
                            IMPR_LINEA(tb, Sep, Format(ii, ""), Format(ValorX, Estr.Sesion.FmtEsfuerzos), Format(ValorY, Estr.Sesion.FmtEsfuerzos), "", "", "", "", "")
                            FROM_POS += PASO
                        End If

                    Next
                End If

            Next


            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")


        Catch ex As Exception
            ' Any failure stops the section at the current row and is shown through MostrarError.
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every material in the section collection, with its properties converted to the current
    ''' force and length units.
    ''' </summary>
    Private Sub i_material(ByVal Dev As Integer)
        Dim Tit As String
        Dim i As Integer
        Tit = ""

        Select Case Estr.Sesion.Idioma
            Case Idioma.Ingles
                Tit = "MATERIAL PROPERTIES"
            Case Else
                Tit = "PROPIEDADES DE LOS MATERIALES"
        End Select

        Titulo(0)
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        IMPR_LINEA(TB_TIT, Sep, Tit, "", "", "", "", "", "", "")
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        '-------------------
        Titulo(1)
        ' E is in force per length squared and Ro in force per length cubed, matching the unit
        ' arguments passed to M.E and M.Ro below.
        IMPR_LINEA(tb, Sep, "Nº", "E(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & "²)", "Ro(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & "³)", "Mu", "Term", "", "", "")

        Titulo(2)
        For i = 1 To Estr.ColSeccion.Materiales.Count
            Dim M As BelreMex.CMaterial
            M = Estr.ColSeccion.Materiales(i)

            Dim Et As Double
            Dim Ro As Double

            Et = M.E(Estr.Ud_Fza, Estr.Ud_Longitud)
            Ro = M.Ro(Estr.Ud_Fza, Estr.Ud_Longitud)
            ' Rows are numbered by position in the materials collection; E and Ro each get a
            ' format picked from their own magnitude by DimeFormato.
            IMPR_LINEA(tb, Sep, Format(i, ""), Format(Et, BelreMex.EHE08.DimeFormato(Et)), Format(Ro, BelreMex.EHE08.DimeFormato(Ro)), Format(M.Mu, ""), Format(M.Term, ""), "", "", "")
            M = Nothing
        Next

        '-------------------
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Prints the translations and rotations of the nodes for load state Est and returns True
    ''' whenever it finishes.
    ''' </summary>
    Private Function I_MovimientoNudos(ByVal Dev As Integer, ByVal Est As Integer) As Boolean
        ' DESPLAZAMIENTOS DE LOS NUDOS
        Dim I_D() As String
        ReDim I_D(6)
        Dim TB2 As String
        Dim Tit As String
        Dim TITEST As String

        Select Case Estr.Sesion.Idioma
            Case Idioma.Ingles
                Tit = "NODES DISPLACEMENTS"
                TITEST = "Case: "
                TB2 = "Node"
                I_D(1) = "Disp.X"
                I_D(2) = "Disp.Y"
                I_D(3) = "Disp.Z"
                I_D(4) = "Rot.X"
                I_D(5) = "Rot.Y"
                I_D(6) = "Rot.Z"
            Case Else
                Tit = "MOVIMIENTOS DE LOS NUDOS"
                TITEST = "Estado: "
                TB2 = "Nudo"
                I_D(1) = "Movim.X"
                I_D(2) = "Movim.Y"
                I_D(3) = "Movim.Z"
                I_D(4) = "Giro.X"
                I_D(5) = "Giro.Y"
                I_D(6) = "Giro.Z"
        End Select


        ' Translations carry the model length unit, rotations are always in radians.
        I_D(1) = I_D(1) & "(" & Estr.Ud_Longitud & ")"
        I_D(2) = I_D(2) & "(" & Estr.Ud_Longitud & ")"
        I_D(3) = I_D(3) & "(" & Estr.Ud_Longitud & ")"
        I_D(4) = I_D(4) & "(rad)"
        I_D(5) = I_D(5) & "(rad)"
        I_D(6) = I_D(6) & "(rad)"

        Titulo(0)
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        IMPR_LINEA(TB_TIT, 0, Tit & "  " & TITEST & "  " & Est & "  " & Estr.ColEstados(Est).Nombre, "", "", "", "", "", "", "")
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

        ' A state whose efforts come from a file prints only that file name; the node table is
        ' skipped.
        If Estr.ColEstados(Est).ArchivoEsfuerzos <> "" Then
            Titulo(2)
            IMPR_LINEA(tb, Sep, "Archivo:", Estr.ColEstados(Est).ArchivoEsfuerzos, "", "", "", "", "", "")
            Return True
        End If


        Titulo(1)
        Dim TITULO1 As String
        Dim i As Integer
        Dim ii As Integer

        TITULO1 = ""
        ' Orders the header by Estr.OrdG: for output column i the label of every degree of freedom
        ' ii with OrdG(ii)=i is appended, so OrdG(3)=1 puts the Z label first.
        For i = 1 To 6
            For ii = 1 To 6
                If Estr.OrdG(ii) = i Then TITULO1 = TITULO1 & Extensiones.STR_PonEspacios(I_D(ii), Sep, True, False)
            Next
        Next
        IMPR_LINEA(tb, Sep, TB2, TITULO1, "", "", "", "", "", "")

        Titulo(2)
        For i = 1 To Estr.ColNudos.Count
            ' All nodes are printed unless the selection-only box is checked, in which case only
            ' selected nodes are.
            If Me.ChSoloSeleccion.CheckState = CheckState.Unchecked Or Estr.ColNudos(i).Selected Then
                TITULO1 = ""
                ' Values are read from ResCalcMovimiento by degree of freedom, node and state, and
                ' each is padded with Sep into a single text column.
                For ii = 1 To Estr.GDL
                    TITULO1 = TITULO1 & Extensiones.STR_PonEspacios(Format(Estr.ResCalcMovimiento(ii, i, Est), Estr.Sesion.FmtDesplazamientos), Sep, True, False)
                Next
                IMPR_LINEA(tb, Sep, Format(i, ""), TITULO1, "", "", "", "", "", "")
            End If
        Next i

        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

        Return True
    End Function


    ''' <summary>
    ''' Prints X, Y and Z of each node in the length unit, with the same selection-only filter as
    ''' the displacement table.
    ''' </summary>
    Private Sub I_NODES_COOR(ByVal Dev As Integer)
        '            *****************************************
        '                       COORDENADAS  NUDOS
        '            *****************************************
        Dim TituloL1 As String
        Dim TituloL2 As String

        TituloL1 = ""
        TituloL2 = ""

        Select Case Estr.Sesion.Idioma
            Case Idioma.Ingles
                TituloL1 = "NODES CO-ORDINATES"
                TituloL2 = "Nº"
            Case Else
                TituloL1 = "COORDENADAS DE LOS NUDOS"
                TituloL2 = "Nº"
        End Select

        Titulo(0)
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        IMPR_LINEA(TB_TIT, 0, TituloL1, "", "", "", "", "", "", "")
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")


        Titulo(1)
        IMPR_LINEA(tb, Sep, TituloL2, "Coord.X(" & Estr.Ud_Longitud & ")", "Coord.Y(" & Estr.Ud_Longitud & ")", "Coord.Z(" & Estr.Ud_Longitud & ")", "", "", "", "")
        Titulo(2)

        Dim i As Integer

        For i = 1 To Estr.ColNudos.Count
            Dim Nd As CNudo

            Nd = Estr.ColNudos(i)
            If Me.ChSoloSeleccion.Checked = False Or Nd.Selected Then
                IMPR_LINEA(tb, Sep, Format(i, ""), Format(Nd.X, Estr.Sesion.FmtDistancia), Format(Nd.Y, Estr.Sesion.FmtDistancia), Format(Nd.Z, Estr.Sesion.FmtDistancia), "", "", "", "")
            End If

            Nd = Nothing
        Next i
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Drives the per-hypothesis listings, calling imprimir_VAL_ley with 0 for diagrams, 1 for
    ''' movements and 2 for stresses according to which output boxes are checked.
    ''' </summary>
    Private Function I_Ley_Largo_Barras(ByVal Dev As Integer) As Boolean
        Try

            Dim HayDiagrama As Boolean
            Dim HayMov As Boolean

            Dim HayEsf As Boolean
            Dim NH As Integer
            Dim Hips As String
            Dim NumH As String
            Dim NHS As Integer

            Dim i As Integer


            ' The diagram group has six boxes and the movement group three; one checked box is
            ' enough to enable that kind of output.
            HayDiagrama = False
            For i = 1 To 6
                If DimeCheckBoxDiagrama(i).Checked = True Then
                    HayDiagrama = True
                    Exit For
                End If
            Next i

            HayMov = False
            For i = 1 To 3
                If DimeCheckBoxMovimiento(i).Checked = True Then
                    HayMov = True
                    Exit For
                End If
            Next i

            HayEsf = False
            If CTensiones.Checked = True Then HayEsf = True

            ' Four hypothesis groups, 0 to 3; the code reads ch2 and Tx after the call, so
            ' DimeCheckBoxHipotesis must set them for every group.
            For NH = 0 To 3
                Dim ch2 As CheckBox
                Dim Tx As TextBox
                Dim CheckBox As CheckBox

                ch2 = Nothing
                Tx = Nothing
                CheckBox = DimeCheckBoxHipotesis(NH, ch2, Tx)

                If CheckBox.Checked = True Then
                    ' With ch2 checked every hypothesis from 1 to the group total is printed;
                    ' otherwise only the numbers typed in Tx.
                    If ch2.Checked Then
                        Dim iH As Integer

                        For iH = 1 To Estr.DimeNumeroTotalHipotesis(NH)
                            If HayDiagrama Then imprimir_VAL_ley(Dev, NH, iH, 0)
                            If HayMov Then imprimir_VAL_ley(Dev, NH, iH, 1)
                            If HayEsf Then imprimir_VAL_ley(Dev, NH, iH, 2)
                        Next
                    Else

                        Hips = Tx.Text

                        ' The loop ends only when VCad has consumed Hips, taking one field up to
                        ' each ";" per pass.
                        Do While Hips <> ""

                            NumH = VCad(Hips, ";")
                            NHS = Extensiones.A_Integer(NumH, False)

                            ' Typed numbers that do not exist in the group are skipped without a
                            ' message.
                            If Estr.ExisteHipotesis(NH, NHS) Then
                                If HayDiagrama Then imprimir_VAL_ley(Dev, NH, NHS, 0)
                                If HayMov Then imprimir_VAL_ley(Dev, NH, NHS, 1)
                                If HayEsf Then imprimir_VAL_ley(Dev, NH, NHS, 2)
                            End If
                        Loop
                    End If
                End If
            Next

            Return True
        Catch ex As Exception
            ' After an exception the function falls through and returns the default False.
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Prints each member's length, section area, volume and weight, followed by totals over the
    ''' printed members.
    ''' </summary>
    Private Function I_L_A_V(ByVal Dev As Integer) As Boolean
        Try


            Dim TituloL2 As String
            Dim TituloL1 As String
            Dim TituloBarra As String
            Dim NC As Integer
            Dim ic As Integer
            Dim ix As Integer

            'VECTOR LONGITUDES
            Dim area As Double
            Dim densidad As Double
            Dim vLong As Double
            Dim vArea As Double
            Dim vVol As Double

            Dim vLong_Tot As Double
            Dim vArea_Tot As Double
            Dim vVol_Tot As Double


            TituloL2 = ""
            TituloL1 = ""
            TituloBarra = ""

            Select Case Estr.Sesion.Idioma
                Case Idioma.Ingles
                    TituloL1 = "MEMBER LENGHT, AREA & VOLUME"
                    TituloBarra = "Member"
                    TituloL2 = "Weight"
                Case Else
                    TituloL1 = "LONGITUD, AREA Y VOLUMEN DE BARRRAS"
                    TituloBarra = "Barra"
                    TituloL2 = "Peso"

            End Select

            Titulo(0)
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
            IMPR_LINEA(TB_TIT, Sep, TituloL1, "", "", "", "", "", "", "")
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

            Titulo(1)
            IMPR_LINEA(tb, Sep, TituloBarra, "L(" & Estr.Ud_Longitud & ")", "A(" & Estr.Ud_Longitud & "²)", "V(" & Estr.Ud_Longitud & "³)", TituloL2 & "(" & Estr.Ud_Fza & ")", "", "", "")

            Titulo(2)

            For NC = 1 To Estr.ColBarras.Count
                If Me.ChSoloSeleccion.CheckState = CheckState.Unchecked Or Estr.ColBarras(NC).Selected Then
                    vLong = Estr.ColBarras(NC).L

                    ic = Estr.ColBarras(NC).Seccion
                    ' Section and material indices are used only when they fall inside their
                    ' collections.
                    If ic > 0 And ic <= Estr.ColSeccion.Count Then
                        area = Estr.ColSeccion(ic).A
                    End If

                    ix = Estr.ColBarras(NC).Material(Estr)
                    If ix > 0 And ix <= Estr.ColSeccion.Materiales.Count Then
                        densidad = Estr.ColSeccion.Materiales(ix).Ro(Estr.Ud_Fza, Estr.Ud_Longitud)
                    End If
                    ' vArea holds area times length, i.e. the volume, and vVol holds density times
                    ' volume, i.e. the weight: A=0.01, L=5 gives 0.05, and Ro=78.5 gives 3.925.
                    vArea = area * vLong
                    vVol = densidad * vArea
                    ' Member label is its position joined to its name, e.g. "3-B3" for a member
                    ' named B3.
                    IMPR_LINEA(tb, Sep, Format(NC, "") & "-" & Estr.ColBarras(NC).Nombre, Format(vLong, Estr.Sesion.FmtEsfuerzos), Format(area, ""), Format(vArea, Estr.Sesion.FmtEsfuerzos), Format(vVol, Estr.Sesion.FmtEsfuerzos), "", "", "")
                    vLong_Tot += vLong
                    vArea_Tot += vArea
                    vVol_Tot += vVol
                End If

            Next NC

            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
            IMPR_LINEA(tb, Sep, "Total L: ", Format(vLong_Tot, Estr.Sesion.FmtEsfuerzos), Estr.Ud_Longitud & " ", "", "", "", "", "")
            ' Total V prints the summed volumes held in vArea_Tot and Total W the summed weights
            ' in vVol_Tot.
            IMPR_LINEA(tb, Sep, "Total V: ", Format(vArea_Tot, Estr.Sesion.FmtEsfuerzos), Estr.Ud_Longitud & "³", "", "", "", "", "")
            IMPR_LINEA(tb, Sep, "Total W: ", Format(vVol_Tot, Estr.Sesion.FmtEsfuerzos), Estr.Ud_Fza & " ", "", "", "", "", "")
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


End Class
