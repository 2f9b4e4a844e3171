' Prints the load-state, diagram-value, combination, envelope and state-type sections of a
' structural report as aligned text rows. Each routine reads from the shared Estr model and sends
' every row through IMPR_LINEA, calling Titulo(0), Titulo(1) or Titulo(2) before section titles,
' column headers and body rows. Estr.Sesion.Idioma chooses the fixed labels: 1 gives English text
' and any other value gives Spanish. Column positions come from the form-level values tb, Sep and
' TB_TIT, and data rows pass their values in the same argument order as the header row above them.
#Region "Imports"

Imports System.Math
Imports MITEVEX
Imports TallaVik

#End Region

Partial Public Class FImprimir
    Inherits System.Windows.Forms.Form


#Region "Impr"

    ''' <summary>
    ''' Prints every load of load state Est (an index into Estr.ColEstados). It prints the state
    ''' title and the optional results file first, then node loads, then one block per member load
    ''' type in a fixed order: point, uniform, partial uniform, trapezoidal, thermal, prestress,
    ''' surface, and partial surface. A block appears only if that type has at least one load.
    ''' </summary>
    Private Sub I_Cargas(ByVal Dev As Integer, ByVal Est As Integer)

        Try
            Dim i As Integer
            Dim s1, s2, sNudos, sTit, sNudosC, sLinea, sBarrasC, strDirecc As String
            Dim s_N1, s_Barra, s_NudoI, s_NudoJ As String
            Dim s_Yi, s_Yj, s_x1, s_x2, s_z2 As String
            Dim TB_aux As Integer
            Dim TipoAux As CCargaBarra.TiposCarga

            Dim Lx1 As String
            Dim Lx2 As String
            Dim AuxD1 As Double
            Dim AuxS As String

            ' Only the labels depend on the language; the layout and data below are the same for
            ' both branches.
            Select Case Estr.Sesion.Idioma
                Case 1
                    sNudos = "LOADING    Case: "
                    sNudosC = "LOADS ON NODES"
                    sBarrasC = "Node"
                    s_Barra = "Value"

                    s1 = "Value1"
                    s2 = "Value2"

                    sTit = "UNIFORM LOAD ON MEMBERS"
                    s_N1 = "Member"
                    strDirecc = "Direction"
                    AuxS = "Distance"

                    sLinea = "PUNTUAL LOAD ON MEMBER"


                    s_Yi = "UNIFORM PARTIAL LOAD ON MEMBERS"
                    s_Yj = "TEMPERATURE INCREMENTS"

                    s_NudoJ = "PRESTRESS"
                    s_NudoI = "TRAPEZOIDAL LOADING"

                    s_x1 = "SUPERFICIAL LOAD"
                    s_x2 = "Trib.Width"
                    s_z2 = "SUPERFICIAL PARTIAL LOAD ON MEMBERS"

                Case Else
                    sNudos = "CARGAS     Estado: "
                    sNudosC = "CARGAS EN NUDOS"
                    sBarrasC = "Nudo"
                    s_Barra = "Valor"

                    s1 = "Valor1"
                    s2 = "Valor2"

                    sTit = "CARGAS UNIFORMEMENTE REPARTIDAS EN BARRA"
                    s_N1 = "Barra"
                    strDirecc = "Dirección"
                    AuxS = "Distancia"

                    sLinea = "CARGAS PUNTUALES EN BARRAS"

                    s_Yi = "CARGAS REPARTIDAS PARCIALMENTE"
                    s_Yj = "INCREMENTOS DE TEMPERATURA"

                    s_NudoJ = "PRETENSADO"
                    s_NudoI = "CARGAS REPARTIDAS TRAPECIALES"

                    s_x1 = "CARGAS SUPERFICIALES"
                    s_x2 = "Ancho tr."
                    s_z2 = "CARGAS SUPERFICIALES EN PARTE DE LA BARRA"


            End Select
            ' Partial-load columns are headed L1 and L2 in both languages, with the length unit
            ' appended where they are used.
            Lx1 = "L1"
            Lx2 = "L2"

            Titulo(0)
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

            ' The title line shows the state number, its name and its type, so a caller must pass
            ' an Est that exists in ColEstados.
            IMPR_LINEA(TB_TIT, Sep, sNudos, Format(Est, "") & "  " & Estr.ColEstados(Est).Nombre, "   " & Estr.ColEstados(Est).TipoEstado, "", "", "", "", "")

            ' Takes the label's length away from the offset and floors it at zero. For example, if
            ' tb + Sep is 20, "Nudo" (4 characters) gives 16, and any result of zero or less
            ' becomes 0.
            TB_aux = tb + Sep - Len(sBarrasC)

            If TB_aux > 0 Then
            Else
                TB_aux = 0
            End If

            'noesfuerz
            If Estr.ColEstados(Est).ArchivoEsfuerzos = "" Then
            Else
                ' A non-empty ArchivoEsfuerzos adds a line naming that file. An empty string skips
                ' the line entirely.
                Titulo(2)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(tb, Sep, "Archivo:", Estr.ColEstados(Est).ArchivoEsfuerzos, "", "", "", "", "", "")
            End If

            'noesfuerz

            'cargas nudo
            If Estr.ColEstados(Est).ColCargasNudo.Count > 0 Then

                'TITULO
                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, sNudosC, "", "", "", "", "", "", "")

                IMPR_LINEA(tb, Sep, sBarrasC, s_Barra, strDirecc, "", "", "", "", "")
                Titulo(2)

                'cuerpo
                For i = 1 To Estr.ColEstados(Est).ColCargasNudo.Count

                    ' One row per node load: node number, value, and the direction text from
                    ' DimeTextoDireccion, called here with False, whereas every member-load row
                    ' calls it with True.
                    With Estr.ColEstados(Est).ColCargasNudo.Item(i)
                        IMPR_LINEA(tb, Sep, Format(.Nudo, ""), Format(.Carga, ""), DimeTextoDireccion(.Direccion, False), "", "", "", "", "")
                    End With

                Next i

            End If

            ' TB_aux is worked out again from the member label, so every member-load block title
            ' uses this offset instead of the one derived from the node label.
            If tb + Sep - Len(s_N1) > 0 Then
                TB_aux = tb + Sep - Len(s_N1)
            Else
                TB_aux = 0
            End If

            ' Each member-load block follows the same pattern. HayCargas decides whether to print
            ' the heading, and then the whole ColCargasBarra is scanned and filtered by Tipo. The
            ' collection is therefore walked once for each type that is present, and rows keep
            ' their collection order within a block.
            If Estr.ColEstados(Est).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Puntual) Then
                'TITULO
                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, sLinea, "", "", "", "", "", "", "")
                IMPR_LINEA(tb, Sep, s_N1, s_Barra, strDirecc, AuxS & "(" & Estr.Ud_Longitud & ")", "", "", "", "")

                Titulo(2)
                For i = 1 To Estr.ColEstados(Est).ColCargasBarra.Count

                    If Estr.ColEstados(Est).ColCargasBarra.Item(i).Tipo = CCargaBarra.TiposCarga.Puntual Then
                        With Estr.ColEstados(Est).ColCargasBarra.Item(i)
                            ' The point-load position comes from L1 and is printed under the
                            ' Distance column in length units.
                            IMPR_LINEA(tb, Sep, Format(.Barra, ""), Format(.V1, ""), DimeTextoDireccion(.Direccion, True), Format(.L1, ""), "", "", "", "")
                        End With
                    End If

                Next i
            End If

            If Estr.ColEstados(Est).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Uniforme) Then
                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, sTit, "", "", "", "", "", "", "")

                Titulo(2)
                ' The uniform-load value header carries force per length units, built from Ud_Fza
                ' and Ud_Longitud.
                IMPR_LINEA(tb, Sep, s_N1, s_Barra & "(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & ")", strDirecc, "", "", "", "", "")

                'cuerpo
                For i = 1 To Estr.ColEstados(Est).ColCargasBarra.Count

                    If Estr.ColEstados(Est).ColCargasBarra.Item(i).Tipo = CCargaBarra.TiposCarga.Uniforme Then
                        With Estr.ColEstados(Est).ColCargasBarra.Item(i)
                            IMPR_LINEA(tb, Sep, Format(.Barra, ""), Format(.V1, ""), DimeTextoDireccion(.Direccion, True), "", "", "", "", "")
                        End With
                    End If

                Next i

            End If

            If Estr.ColEstados(Est).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.UniformeEnParte) Then
                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, s_Yi, "", "", "", "", "", "", "")

                Titulo(2)
                ' Partial uniform loads add the L1 and L2 columns, which hold the loaded stretch
                ' limits in length units.
                IMPR_LINEA(tb, Sep, s_N1, s_Barra & "(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & ")", strDirecc, Lx1 & "(" & Estr.Ud_Longitud & ")", Lx2 & "(" & Estr.Ud_Longitud & ")", "", "", "")

                'cuerpo
                For i = 1 To Estr.ColEstados(Est).ColCargasBarra.Count

                    If Estr.ColEstados(Est).ColCargasBarra.Item(i).Tipo = CCargaBarra.TiposCarga.UniformeEnParte Then
                        With Estr.ColEstados(Est).ColCargasBarra.Item(i)
                            IMPR_LINEA(tb, Sep, Format(.Barra, ""), Format(.V1, ""), DimeTextoDireccion(.Direccion, True), Format(.L1, ""), Format(.L2, ""), "", "", "")
                        End With
                    End If

                Next i

            End If

            If Estr.ColEstados(Est).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Trapecial) Then

                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, s_NudoI, "", "", "", "", "", "", "")

                Titulo(2)
                ' Trapezoidal loads use V1 and V2 as the two intensities, then the direction, then
                ' L1 and L2, in that column order.
                IMPR_LINEA(tb, Sep, s_N1, s1 & "(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & ")", s2 & "(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & ")", strDirecc, Lx1 & "(" & Estr.Ud_Longitud & ")", Lx2 & "(" & Estr.Ud_Longitud & ")", "", "")

                'cuerpo
                For i = 1 To Estr.ColEstados(Est).ColCargasBarra.Count

                    If Estr.ColEstados(Est).ColCargasBarra.Item(i).Tipo = CCargaBarra.TiposCarga.Trapecial Then
                        With Estr.ColEstados(Est).ColCargasBarra.Item(i)
                            IMPR_LINEA(tb, Sep, Format(.Barra, ""), Format(.V1, ""), Format(.V2, ""), DimeTextoDireccion(.Direccion, True), Format(.L1, ""), Format(.L2, ""), "", "")
                        End With
                    End If

                Next i

            End If

            If Estr.ColEstados(Est).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Termica) Then

                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, s_Yj, "", "", "", "", "", "", "")

                Titulo(2)
                ' Thermal rows print only the member and V1, with no unit and no direction.
                IMPR_LINEA(tb, Sep, s_N1, s_Barra, "", "", "", "", "", "")

                'cuerpo
                For i = 1 To Estr.ColEstados(Est).ColCargasBarra.Count

                    If Estr.ColEstados(Est).ColCargasBarra.Item(i).Tipo = CCargaBarra.TiposCarga.Termica Then
                        With Estr.ColEstados(Est).ColCargasBarra.Item(i)
                            IMPR_LINEA(tb, Sep, Format(.Barra, ""), Format(.V1, ""), "", "", "", "", "", "")
                        End With
                    End If

                Next i

            End If

            If Estr.ColEstados(Est).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Pretensado) Then

                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, s_NudoJ, "", "", "", "", "", "", "")

                Titulo(2)
                ' The prestress header labels X1, Z1, X2 and Z2 line up with the fields L1, L2, V1
                ' and V2 in the rows below. The force comes from Fpret, not V1, and the four
                ' coordinates use FmtDistancia.
                IMPR_LINEA(tb, Sep, s_N1, s_Barra & "(" & Estr.Ud_Fza & ")", "X1" & "(" & Estr.Ud_Longitud & ")", "Z1" & "(" & Estr.Ud_Longitud & ")", "X2" & "(" & Estr.Ud_Longitud & ")", "Z2" & "(" & Estr.Ud_Longitud & ")", "", "")

                'cuerpo
                For i = 1 To Estr.ColEstados(Est).ColCargasBarra.Count

                    If (Estr.ColEstados(Est).ColCargasBarra.Item(i).Tipo = CCargaBarra.TiposCarga.Pretensado) Then
                        With Estr.ColEstados(Est).ColCargasBarra.Item(i)
                            IMPR_LINEA(tb, Sep, _
                                       Format(.Barra, ""), Format(.Fpret, ""), Format(.L1, Estr.Sesion.FmtDistancia), Format(.L2, Estr.Sesion.FmtDistancia), Format(.V1, Estr.Sesion.FmtDistancia), Format(.V2, Estr.Sesion.FmtDistancia), "", "")
                        End With
                    End If

                Next i

            End If

            If Estr.ColEstados(Est).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Superficial) Then

                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, s_x1, "", "", "", "", "", "", "")

                Titulo(2)
                ' Surface loads are given per area, and the Total column turns them into a line
                ' load by multiplying by the member's tributary width.
                IMPR_LINEA(tb, Sep, s_N1, s_Barra & "(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & "²)", strDirecc, s_x2 & "(" & Estr.Ud_Longitud & ")", "Total" & "(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & ")", "", "", "")

                'cuerpo
                For i = 1 To Estr.ColEstados(Est).ColCargasBarra.Count

                    TipoAux = Estr.ColEstados(Est).ColCargasBarra.Item(i).Tipo

                    If TipoAux = CCargaBarra.TiposCarga.Superficial Then

                        ' The tributary width is read from ColBarras using the load's Barra
                        ' number, so every surface load must point to an existing member.
                        AuxD1 = Estr.ColBarras(Estr.ColEstados(Est).ColCargasBarra.Item(i).Barra).AnchoTributario


                        With Estr.ColEstados(Est).ColCargasBarra.Item(i)
                            ' Total is AuxD1 * V1. For example, a surface load of 2 on a member
                            ' with tributary width 3 prints a Total of 6 in force per length.
                            IMPR_LINEA(tb, Sep, Format(.Barra, ""), Format(.V1, ""), DimeTextoDireccion(.Direccion, True), Format(AuxD1, ""), Format(AuxD1 * .V1, ""), "", "", "")
                        End With
                    End If
                Next i

            End If

            If Estr.ColEstados(Est).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.SuperficialEnParte) Then

                Titulo(1)
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
                IMPR_LINEA(TB_aux, Sep, s_z2, "", "", "", "", "", "", "")

                Titulo(2)
                IMPR_LINEA(tb, Sep, s_N1, s_Barra & "(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & "²)", strDirecc, Lx1 & "(" & Estr.Ud_Longitud & ")", Lx2 & "(" & Estr.Ud_Longitud & ")", s_x2 & "(" & Estr.Ud_Longitud & ")", "Total" & "(" & Estr.Ud_Fza & "/" & Estr.Ud_Longitud & ")", "")

                'cuerpo
                For i = 1 To Estr.ColEstados(Est).ColCargasBarra.Count

                    TipoAux = Estr.ColEstados(Est).ColCargasBarra.Item(i).Tipo

                    If TipoAux = CCargaBarra.TiposCarga.SuperficialEnParte Then

                        ' The partial surface block works like the full one and adds the L1 and L2
                        ' limits before the width and total columns.
                        AuxD1 = Estr.ColBarras(Estr.ColEstados(Est).ColCargasBarra.Item(i).Barra).AnchoTributario

                        With Estr.ColEstados(Est).ColCargasBarra.Item(i)
                            IMPR_LINEA(tb, Sep, Format(.Barra, ""), Format(.V1, ""), DimeTextoDireccion(.Direccion, True), Format(.L1, ""), Format(.L2, ""), Format(AuxD1, ""), Format(AuxD1 * .V1, ""), "")
                        End With
                    End If
                Next i

            End If

        Catch ex As Exception
            ' Any exception shows an error and ends the routine, and the blocks already printed
            ' stay in the output.
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Prints sampled values of the current diagram along each member for the results held in the
    ''' Estr.VECT_* arrays. It shows one column for each enabled LEY_* flag and roughly Npi points
    ''' per member.
    ''' </summary>
    Private Sub i_Ley_Actual(ByVal Dev As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim sForm As String
        Dim strEfz As String = ""
        Dim sTitulo As String
        Dim Tit As String = ""
        Dim Npi As Integer
        Dim StrVal As String
        Dim d As Double
        Dim Nom As String = ""
        Dim StrH As String

        ' Phases 301 to 306 use the force format and phase 310 uses the displacement format. Any
        ' other phase shows a message and prints nothing.
        If Fase >= 301 And Fase <= 306 Then
            sForm = Estr.Sesion.FmtEsfuerzos
        ElseIf Fase = 310 Then
            strEfz = "Desp."
            sForm = Estr.Sesion.FmtDesplazamientos
        Else
            MsgBox("Diagrama no disponible")
            Exit Sub
        End If

        ' Sets the column prefix for force phases. Phase 310 is not listed here, so it keeps the
        ' "Desp." set above.
        Select Case Fase
            Case 301
                strEfz = "N"
            Case 302, 303
                strEfz = "Q"
            Case 304
                strEfz = "T"
            Case 305, 306
                strEfz = "M"
        End Select

        Select Case Estr.Sesion.Idioma
            Case 1
                sTitulo = "DIAGRAM VALUES "
            Case Else
                sTitulo = "VALORES DEL DIAGRAMA   "
        End Select

        ' Clamping to 2 keeps Npi - 1 at least 1, so the step calculation further down never
        ' divides by zero.
        Npi = Estr.OpcDib_DiagramaValoresPuntos
        If Npi < 2 Then Npi = 2

        Titulo(0)
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        IMPR_LINEA(TB_TIT, Sep, sTitulo, "", "", "", "", "", "", "")
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")


        Titulo(1)
        ' The returned text goes in the third column and Nom goes in the first.
        StrH = Estr.DimeNombreHipotesis(Estr.HipotesisActualTipo, Estr.HipotesisActualNumero, Nom)

        IMPR_LINEA(tb, Sep, Nom, "", StrH, "", "", "", "", "")
        IMPR_LINEA(tb, Sep, "", "", "", "", "", "", "", "")

        Titulo(1)
        ' Header cells are appended in the same flag order (x, y, z, each max then min) as the
        ' value cells in the loop, which keeps every value under its heading.
        If Estr.LEY_XMAX Then Tit &= Extensiones.STR_PonEspacios(strEfz & "x max", Sep, True, False)
        If Estr.LEY_XMIN Then Tit &= Extensiones.STR_PonEspacios(strEfz & "x min", Sep, True, False)

        If Estr.LEY_YMAX Then Tit &= Extensiones.STR_PonEspacios(strEfz & "y max", Sep, True, False)
        If Estr.LEY_YMIN Then Tit &= Extensiones.STR_PonEspacios(strEfz & "y min", Sep, True, False)

        If Estr.LEY_ZMAX Then Tit &= Extensiones.STR_PonEspacios(strEfz & "z max", Sep, True, False)
        If Estr.LEY_ZMIN Then Tit &= Extensiones.STR_PonEspacios(strEfz & "z min", Sep, True, False)

        IMPR_LINEA(tb, Sep, "BARRA", "x(" & Estr.Ud_Longitud & ")", Tit, "", "", "", "", "")

        Titulo(2)

        For i = 1 To Estr.ColBarras.Count

            ' When the check box is unchecked, every member is printed. When it is checked, only
            ' members with Selected = True are printed.
            If ChSoloSeleccion.CheckState = System.Windows.Forms.CheckState.Unchecked Or (ChSoloSeleccion.CheckState = System.Windows.Forms.CheckState.Checked And Estr.ColBarras(i).Selected = True) Then
                ' The step is NPI/(Npi - 1) rounded by CInt and kept at least 1, so about Npi evenly
                ' spaced points are printed per member. With NPI = 20 and Npi = 5 the step is 5 and j
                ' takes 0, 5, 10, 15, 20, which covers both ends.
                For j = 0 To Estr.NPI Step Max(1, CInt(Estr.NPI / (Npi - 1)))
                    ' Tit is cleared at the start of each sample point, because the header text
                    ' was also built in Tit.
                    Tit = ""
                    If Estr.LEY_XMAX Then Tit &= Extensiones.STR_PonEspacios(Format(Estr.VECT_XMAX(i, j), sForm), Sep, True, False)
                    If Estr.LEY_XMIN Then Tit &= Extensiones.STR_PonEspacios(Format(Estr.VECT_XMIN(i, j), sForm), Sep, True, False)

                    If Estr.LEY_YMAX Then Tit &= Extensiones.STR_PonEspacios(Format(Estr.VECT_YMAX(i, j), sForm), Sep, True, False)
                    If Estr.LEY_YMIN Then Tit &= Extensiones.STR_PonEspacios(Format(Estr.VECT_YMIN(i, j), sForm), Sep, True, False)

                    If Estr.LEY_ZMAX Then Tit &= Extensiones.STR_PonEspacios(Format(Estr.VECT_ZMAX(i, j), sForm), Sep, True, False)
                    If Estr.LEY_ZMIN Then Tit &= Extensiones.STR_PonEspacios(Format(Estr.VECT_ZMIN(i, j), sForm), Sep, True, False)

                    ' Turns the sample index into a distance along the member. For example, L = 6
                    ' with NPI = 20 and j = 5 gives 1.5.
                    d = j * Estr.ColBarras(i).L / Estr.NPI
                    StrVal = Format(i, "")
                    ' The member label is its index, followed by "-" and its name when the name is
                    ' not empty.
                    If Estr.ColBarras(i).Nombre <> "" Then StrVal &= "-" & Estr.ColBarras(i).Nombre
                    IMPR_LINEA(tb, Sep, StrVal, Format(d, "0.0000"), Tit, "", "", "", "", "")
                Next j
                ' A blank line separates one member's block of points from the next.
                IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
            End If
        Next i

        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

    End Sub

    ''' <summary>
    ''' Lists each combination with a header line, then its load-state elements, then its envelope
    ''' elements if it has any.
    ''' </summary>
    Private Sub I_Combi(ByVal Dev As Integer)
        Dim i1 As Integer
        Dim i2 As Integer
        Dim TituloTipo As String
        Dim Tit As String
        Dim Tit1 As String
        Dim Tit2 As String
        Dim Tit3 As String
        Dim CombiDeterm As String

        Select Case Estr.Sesion.Idioma
            Case 1
                Tit = "LOADING COMBINATIONS "
                TituloTipo = "CASE"
                Tit1 = "FACTOR"
                Tit2 = "Combination "
                Tit3 = "Envelope"
            Case Else
                Tit = "COMBINACIONES DE CARGAS     "
                TituloTipo = "ESTADO"
                Tit1 = "FACTOR"
                Tit2 = "Combinación "
                Tit3 = "Envolvente"
        End Select

        Titulo(0)
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        IMPR_LINEA(TB_TIT, Sep, Tit, "", "", "", "", "", "", "")
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

        'cuerpo
        For i1 = 1 To Estr.ColCombi.Count
            Titulo(1)
            ' The combination number and name go on one line, shifted right by Sep - 2 spaces.
            IMPR_LINEA(tb, Sep, Space(Sep - 2) & Tit2 & "  " & Format(i1, ""), "", Estr.ColCombi.Item(i1).Nombre, "", "", "", "", "")
            IMPR_LINEA(tb, Sep, "Nº", TituloTipo, "Nombre", "Determinante", "C.Mayorac.", "Chi", "Coef.Comb." & "", "")

            Titulo(2)
            For i2 = 1 To Estr.ColCombi.Item(i1).ColCombiElem.Count
                With Estr.ColCombi.Item(i1).ColCombiElem.Item(i2)
                    ' Elements with Tipo 0 are load states looked up in ColEstados, and elements
                    ' whose factor is zero are left out.
                    If .Tipo = 0 And .Factor <> 0 Then
                        If .Determinante Then
                            CombiDeterm = "Si"
                        Else
                            CombiDeterm = "_"
                        End If
                        ' The first column repeats the combination number, not the element index.
                        ' "Si" marks a determinant element and "_" marks any other.
                        IMPR_LINEA(tb, Sep, Format(i1, ""), Format(.Elem, ""), Estr.ColEstados(.Elem).Nombre, CombiDeterm, Format(.Factor, ""), Format(.Chi, ""), Format(.FactorCombinacion, ""), "")
                    End If
                End With
            Next i2

            'envolventes
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
            ' The second pass keeps only Tipo 1 elements, looks their names up in ColEnvol and
            ' again skips zero factors. It runs only when TieneEnvolventes is true.
            If Estr.ColCombi(i1).TieneEnvolventes Then
                Titulo(1)
                IMPR_LINEA(tb, Sep, "Nº", Tit3, "Nombre", "Determinante", "C.Mayorac.", "Chi", "Coef.Comb." & "", "")
                Titulo(2)

                For i2 = 1 To Estr.ColCombi.Item(i1).ColCombiElem.Count
                    With Estr.ColCombi.Item(i1).ColCombiElem.Item(i2)
                        If .Tipo = 1 And .Factor <> 0 Then
                            If .Determinante Then
                                CombiDeterm = "Si"
                            Else
                                CombiDeterm = "_"
                            End If
                            IMPR_LINEA(tb, Sep, Format(i1, ""), Format(.Elem, ""), Estr.ColEnvol(.Elem).Nombre, CombiDeterm, Format(.Factor, ""), Format(.Chi, ""), Format(.FactorCombinacion, ""), "")
                        End If
                    End With
                Next i2
            End If

            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        Next i1

    End Sub

    ''' <summary>
    ''' For each envelope of combinations, prints its number and name, then one row for each
    ''' included combination.
    ''' </summary>
    Private Sub I_ENVC(ByVal Dev As Integer)
        Dim i1 As Integer
        Dim i2 As Integer
        Dim Tit As String
        Dim Tit1 As String
        Dim Tit2 As String

        Select Case Estr.Sesion.Idioma
            Case 1
                Tit = "ENVOLVENTES DE COMBINACIONES "
                Tit1 = "LOADING COMBINATIONS INCLUDED:"
                Tit2 = "Envolvente:"
            Case Else
                Tit = "ENVOLVENTES DE COMBINACIONES "
                Tit1 = "COMBINACIONES INCLUIDAS:"
                Tit2 = "Envolvente:"
        End Select

        Titulo(0)
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        IMPR_LINEA(TB_TIT, Sep, Tit, "", "", "", "", "", "", "")
        IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

        For i1 = 1 To Estr.ColCEnvComb.Count
            Titulo(1)
            IMPR_LINEA(tb, Sep, Tit2, Format(i1, ""), "", Estr.ColCEnvComb.Item(i1).Nombre, "", "", "", "")

            IMPR_LINEA(tb, Sep, Tit1, "", "", "", "", "", "", "")

            Titulo(2)

            For i2 = 1 To Estr.ColCEnvComb.Item(i1).ColCEnvCombElem.Count
                With Estr.ColCEnvComb.Item(i1).ColCEnvCombElem.Item(i2)
                    ' Each element's Combi is an index into ColCombi, so every element must point
                    ' to an existing combination.
                    IMPR_LINEA(tb, Sep, Format(.Combi, ""), "", Estr.ColCombi.Item(.Combi).Nombre, "", "", "", "", "")
                End With
            Next i2
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
        Next i1
    End Sub

    ''' <summary>
    ''' Lists every state type with its code, name, type and the three Chi values.
    ''' </summary>
    Private Function I_TiposEstados(ByVal Dev As Integer) As Boolean
        Try
            Dim i As Integer
            Dim TE As ClTipoEstado

            Titulo(0)
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")
            IMPR_LINEA(TB_TIT, Sep, "TIPOS DE ESTADOS", "", "", "", "", "", "", "")
            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

            'titulo
            Titulo(1)
            ' The Space(8) prefix is applied to both the header and each row, so codes stay under
            ' their heading.
            IMPR_LINEA(tb, Sep, Space(8) & "Código", "Nombre", "Tipo", "Chi0", "Chi1", "Chi2", "", "")
            Titulo(2)

            'cuerpo
            For i = 1 To Estr.ColTiposEstado.Count
                TE = Estr.ColTiposEstado.Item(i)
                IMPR_LINEA(tb, Sep, Space(8) & TE.Codigo, TE.Nombre, Format(TE.Tipo, ""), Format(TE.Chi0, ""), Format(TE.Chi1, ""), Format(TE.Chi2, ""), "", "")
            Next

            IMPR_LINEA(0, 0, "", "", "", "", "", "", "", "")

            Return True

        Catch ex As Exception
            ' After an error is shown, the function reaches its end without a Return and so gives
            ' False, while a normal run gives True.
            Util.MostrarError(ex, "")
        End Try

    End Function


#End Region

End Class
