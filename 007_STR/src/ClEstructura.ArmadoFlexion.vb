' Builds and saves a plain-text report of bending design forces for the selected bars of a
' structure, under its current load hypothesis. CrearArchivoArmadoFLX first chains selected bars
' that are aligned and joined end to end into groups. It then writes a header and a member table
' whose column and crossing-beam names come from DimePilares. Next comes a table of maximum and
' minimum moment and shear at NPI + 1 evenly spaced points per member, and last the group
' membership list. The text goes to the given path, and only if that write succeeds is the section
' data saved with the same path.
Imports TallaVik
Imports SL.Sistema.Archivo
Imports SW.Util

Partial Public Class ClEstructura


    Partial Public Class Archivo

        ''' <summary>
        ''' Returns True only when the text file was written; an empty path, a failed write or any
        ''' exception (reported through MostrarError) leaves the default False. The wait cursor set
        ''' below is restored in Finally on every exit from the Try.
        ''' </summary>
        Public Shared Function CrearArchivoArmadoFLX(Estr As ClEstructura, Archivo As String) As Boolean
            Try
                If Archivo = "" Then MsgBox("No se ha definido el nombre del archivo") : Exit Function
                Cursor.Current = Cursors.WaitCursor

                Dim lngCMar = 0, lngOL = 0, lngNL = 0, lngca = 0
                Dim Iaux As Integer, Jaux As Integer, Ic As Integer
                Dim TxtL = "", sL = ""
                Dim sMmax As Double, sMmin As Double
                Dim sQmax As Double, sQmin As Double
                Dim sX As Double, sLC As Double
                Dim TipoC = 0, NumC = 0
                ' Hypothesis type and number are read once, so every point of the force table uses
                ' the same load case.
                TipoC = Estr.HipotesisActualTipo
                NumC = Estr.HipotesisActualNumero

                'Nueva lógica si hay nudos alineados
                Dim VectNGrupo(Estr.ColBarras.Count) As Integer
                ' Sized with upper bound Count so they can be indexed from 1: VectNGrupo maps a
                ' bar to its group number (0 means ungrouped), VectNNud maps a group to its member
                ' count, and Mt(group, position) holds the bar index at each link of the chain.
                Dim VectNNud(Estr.ColBarras.Count) As Integer
                Dim Mt(Estr.ColBarras.Count, Estr.ColBarras.Count) As Integer
                ' lngNL is the slot of the group being tried; it advances only when a chain of two
                ' or more bars is found.
                lngNL = 1
                For Ic = 1 To Estr.ColBarras.Count
                    If Estr.ColBarras(Ic).Selected Then
                        lngCMar = lngCMar + 1
                        ' A bar already taken into a group as a later link does not start a chain
                        ' of its own.
                        If VectNGrupo(Ic) = 0 Then
                            Jaux = Estr.ColBarras(Ic).NPos
                            lngOL = 1
                            ' The scan starts at Ic and only moves forward in index order, so
                            ' links are found only in increasing index order. Example: selected
                            ' aligned bars 1 (nodes 1-2), 2 (2-3) and 3 (3-4) give Mt(1,1..3) = 1,
                            ' 2, 3 and VectNNud(1) = 3.
                            For Iaux = Ic To Estr.ColBarras.Count
                                If Estr.ColBarras(Iaux).Selected Then
                                    If Estr.ColBarras.EstanAlineadas(Estr, Ic, Iaux) Then
                                        If Jaux = Estr.ColBarras(Iaux).NNeg Then
                                            lngOL = lngOL + 1
                                            ' Jaux moves to the far end of each accepted bar, so
                                            ' the next link must start at that node.
                                            Jaux = Estr.ColBarras(Iaux).NPos
                                            VectNGrupo(Ic) = lngNL
                                            VectNGrupo(Iaux) = lngNL
                                            Mt(lngNL, 1) = Ic
                                            Mt(lngNL, lngOL) = Iaux
                                        End If
                                    End If
                                End If
                            Next Iaux
                            ' A lone bar stores 1 here, but lngNL does not advance, so the next
                            ' attempt reuses and overwrites that slot.
                            VectNNud(lngNL) = lngOL
                            If lngOL > 1 Then lngNL = lngNL + 1
                        End If
                        lngca = lngca + 1
                    End If
                Next Ic
                ' After the loop lngNL sits on the slot after the last real group, so stepping
                ' back gives the group count; with no chains it becomes 0.
                If Not VectNNud(lngNL) > 1 Then lngNL = lngNL - 1
                ' A single group holding just one bar is reported as no groups.
                If lngNL = 1 And VectNNud(1) = 1 Then lngNL = 0

                Dim Txt As String = ""
                ImprimeLinea(Txt, "* STR-BENDING DESIGN FORCES", False)
                ' NPI divisions of a member give NPI + 1 sampling points, matching the loop of the
                ' force table below.
                ImprimeLinea(Txt, "> N_POINTS = " + Format(Estr.NPI + 1, ""), False)
                ImprimeLinea(Txt, "> N_GROUPS = " + Format(lngNL, ""), False)
                ' lngca counts every selected bar, grouped or not.
                ImprimeLinea(Txt, "> N_MEMBERS = " + Format(lngca, ""), False)
                ImprimeLinea(Txt, ">       MEMBER               L           NODE1           NODE2         SECTION    NAME           P1             P2             P3             P4             V1             V2   ", False)
                For i = 1 To Estr.ColBarras.Count
                    If Estr.ColBarras(i).Selected Then
                        TxtL = Format(i, "")
                        TxtL = TxtL.STR_PonEspacios(14, True, False)
                        TxtL = TxtL + Format(Estr.ColBarras(i).L, Estr.Sesion.FmtDistancia).STR_PonEspacios(15, True, False) + " "
                        TxtL = TxtL + Format(Estr.ColBarras(i).NNeg, "").STR_PonEspacios(15, True, False) + " "
                        TxtL = TxtL + Format(Estr.ColBarras(i).NPos, "").STR_PonEspacios(15, True, False) + " "
                        TxtL = TxtL + Format(Estr.ColBarras(i).Seccion, "").STR_PonEspacios(15, True, False) + " "
                        Dim Txtel = Format(Estr.ColBarras(i).Nombre, "")
                        ' A blank name becomes "-" and spaces become underscores, so each field
                        ' stays one token without blanks inside the row.
                        If Trim(Txtel) = "" Then Txtel = "-"
                        Txtel = Txtel.Replace(" ", "_")
                        TxtL = TxtL + "   " + Txtel.STR_PonEspacios(11, False, False) + " "

                        Dim P1 = "", P2 = "", P3 = "", P4 = "", V1 = "", V2 = ""
                        ' DimePilares clears the six names and fills them by reference, giving "-"
                        ' for any end with no matching bar.
                        DimePilares(Estr, i, P1, P2, P3, P4, V1, V2)
                        P1 = P1.Replace(" ", "_")
                        P2 = P2.Replace(" ", "_")
                        P3 = P3.Replace(" ", "_")
                        P4 = P4.Replace(" ", "_")
                        V1 = V1.Replace(" ", "_")
                        V2 = V2.Replace(" ", "_")
                        TxtL = TxtL + "   " + P1.STR_PonEspacios(11, False, False) + " "
                        TxtL = TxtL + "   " + P2.STR_PonEspacios(11, False, False) + " "
                        TxtL = TxtL + "   " + P3.STR_PonEspacios(11, False, False) + " "
                        TxtL = TxtL + "   " + P4.STR_PonEspacios(11, False, False) + " "

                        TxtL = TxtL + "   " + V1.STR_PonEspacios(11, False, False) + " "
                        TxtL = TxtL + "   " + V2.STR_PonEspacios(11, False, False) + " "

                        ImprimeLinea(Txt, TxtL, False)
                    End If
                Next i

                ImprimeLinea(Txt, "", False)
                ImprimeLinea(Txt, ">       MEMBER               X            MMAX            MMIN            QMAX            QMIN", False)
                Dim contN As Integer
                For i = 1 To Estr.ColBarras.Count
                    If Estr.ColBarras(i).Selected Then
                        ' Step between sampling points; for example L = 6 and NPI = 4 give points
                        ' at 0, 1.5, 3, 4.5 and 6.
                        sLC = Estr.ColBarras(i).L / Estr.NPI
                        sX = 0
                        TxtL = Format(i, "").STR_PonEspacios(14, True, False) + " "
                        For contN = 1 To Estr.NPI + 1
                            ' Shear max and min are always computed at sX. Moments come from the
                            ' redistributed arrays when MomentosRedistribuidos is set, indexed
                            ' from 0 by point, and otherwise are computed at sX as in-plane
                            ' bending.
                            Estr.DimeValorEsfuerzoPunto(sQmax, sQmin, TipoC, NumC, TiposCalculo.Cortante, i, sX, 0, 0, False, 0, 0, "", "")
                            If Estr.MomentosRedistribuidos Then
                                sMmax = Estr.VECT_ZMAX(i, contN - 1)
                                sMmin = Estr.VECT_ZMIN(i, contN - 1)
                            Else
                                Estr.DimeValorEsfuerzoPunto(sMmax, sMmin, TipoC, NumC, TiposCalculo.FlexionPlano, i, sX, 0, 0, False, 0, 0, "", "")
                            End If
                            sL = TxtL + Format(sX, Estr.Sesion.FmtDistancia).STR_PonEspacios(15, True, False) + " "
                            sL = sL + Format(sMmax, "").STR_PonEspacios(15, True, False) + " "
                            sL = sL + Format(sMmin, "").STR_PonEspacios(15, True, False) + " "
                            sL = sL + Format(sQmax, "").STR_PonEspacios(15, True, False) + " "
                            sL = sL + Format(sQmin, "").STR_PonEspacios(15, True, False)
                            ImprimeLinea(Txt, sL, False)
                            ' sX advances only after the row is written, so the first row is at
                            ' the start of the member and the last at NPI * sLC = L.
                            sX = sLC * contN
                        Next contN
                    End If

                Next i
                ImprimeLinea(Txt, "", False)
                ImprimeLinea(Txt, ">        GROUP          MEMBER", False)
                Dim contG As Integer, contM As Integer
                ' One row per member of each group, in chain order; with lngNL = 0 only the header
                ' line is written.
                For contG = 1 To lngNL
                    TxtL = Format(contG, "").STR_PonEspacios(14, True, False) + " "
                    For contM = 1 To VectNNud(contG)
                        ImprimeLinea(Txt, TxtL + Format(Mt(contG, contM), "").STR_PonEspacios(15, True, False), False)
                    Next
                Next


                ' Sections are saved only after the text is written; if GrabarTexto reports
                ' failure, no message is shown and the function returns False.
                If GrabarTexto(Archivo, Txt, False, Nothing) Then
                    Estr.ColSeccion.GrabarSecciones(Archivo, True)
                    DarMensaje("OK")
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            Finally
                Cursor.Current = Cursors.Default
            End Try
        End Function


        ''' <summary>
        ''' Finds the names of bars meeting either end of bar Ib. Vertical bars become columns: P1
        ''' and P3 at the NNeg end, P2 and P4 at the NPos end. Non-vertical bars not aligned with Ib
        ''' become V1 at the NNeg end or V2 at the NPos end. When several bars fit the same slot,
        ''' the one with the highest index wins, since later matches overwrite earlier ones.
        ''' </summary>
        Private Shared Function DimePilares(ByRef Estr As ClEstructura, Ib As Integer, ByRef P1 As String, ByRef P2 As String, ByRef P3 As String, ByRef P4 As String, ByRef V1 As String, ByRef V2 As String) As Boolean
            Try
                Dim Iaux = Estr.ColBarras(Ib).NNeg
                Dim Jaux = Estr.ColBarras(Ib).NPos
                ' Reset first, so names found for a previous bar cannot carry over into this one.
                P1 = "" : P2 = "" : P3 = "" : P4 = "" : V1 = "" : V2 = ""

                For I = 1 To Estr.ColBarras.Count
                    If I <> Ib Then
                        If Estr.ColBarras(I).NNeg = Iaux Or Estr.ColBarras(I).NPos = Iaux Or Estr.ColBarras(I).NNeg = Jaux Or Estr.ColBarras(I).NPos = Jaux Then
                            'Existe una biga t'enim que es vertical, que passi per I o J
                            If Estr.Barra_EsVertical(I) Then
                                'la que es vertical, serà el pilar
                                If Estr.ColBarras(I).NNeg = Iaux Then
                                    ' The Z comparison tells on which side of the shared node the
                                    ' column lies: P1 and P2 take a column reaching above the
                                    ' node, P3 and P4 one reaching below. Example: NNeg = Iaux
                                    ' with Z(NNeg) = 3 and Z(NPos) = 0 means the column hangs
                                    ' below the NNeg end of Ib, so it goes to P3.
                                    If Estr.ColNudos(Estr.ColBarras(I).NNeg).Z > Estr.ColNudos(Estr.ColBarras(I).NPos).Z Then
                                        P3 = Estr.ColBarras(I).Nombre
                                    Else
                                        P1 = Estr.ColBarras(I).Nombre
                                    End If
                                ElseIf Estr.ColBarras(I).NPos = Iaux Then
                                    If Estr.ColNudos(Estr.ColBarras(I).NNeg).Z > Estr.ColNudos(Estr.ColBarras(I).NPos).Z Then
                                        P1 = Estr.ColBarras(I).Nombre
                                    Else
                                        P3 = Estr.ColBarras(I).Nombre
                                    End If
                                ElseIf Estr.ColBarras(I).NNeg = Jaux Then
                                    If Estr.ColNudos(Estr.ColBarras(I).NNeg).Z > Estr.ColNudos(Estr.ColBarras(I).NPos).Z Then
                                        P4 = Estr.ColBarras(I).Nombre
                                    Else
                                        P2 = Estr.ColBarras(I).Nombre
                                    End If
                                ElseIf Estr.ColBarras(I).NPos = Jaux Then
                                    If Estr.ColNudos(Estr.ColBarras(I).NNeg).Z > Estr.ColNudos(Estr.ColBarras(I).NPos).Z Then
                                        P2 = Estr.ColBarras(I).Nombre
                                    Else
                                        P4 = Estr.ColBarras(I).Nombre
                                    End If
                                End If
                            Else
                                ' An aligned bar continues the same line as Ib, so it is not taken
                                ' as a crossing beam.
                                If Estr.ColBarras.EstanAlineadas(Estr, Ib, I) Then Continue For
                                'Estan desalineats
                                If Estr.ColBarras(I).NNeg = Iaux Or Estr.ColBarras(I).NPos = Iaux Then
                                    ' Only bars touching an end reach here, so anything not at the
                                    ' NNeg end touches the NPos end and goes to V2.
                                    V1 = Estr.ColBarras(I).Nombre
                                Else
                                    V2 = Estr.ColBarras(I).Nombre
                                End If
                            End If
                        End If
                    End If
                Next
                ' Empty slots become "-", so the report row always gets six tokens.
                If P1 = "" Then P1 = "-"
                If P2 = "" Then P2 = "-"
                If P3 = "" Then P3 = "-"
                If P4 = "" Then P4 = "-"
                If V1 = "" Then V1 = "-"
                If V2 = "" Then V2 = "-"

            Catch ex As Exception
                ' On an exception the strings keep whatever was set so far, and the "-" defaults
                ' are not applied.
                MostrarError(ex, "")
            End Try
        End Function


    End Class

    ''' <summary>
    ''' Explicit values 0 to 4 fix the integer behind each member, so stored or compared numbers
    ''' keep their meaning.
    ''' </summary>
    Public Enum TiposGdl
        Articulada2D = 0
        Articulada3D = 1
        Reticulada2D = 2
        Reticulada3D = 3
        Emparrillado = 4
    End Enum


End Class
