' Writes a structural model out as text tables (nodes, sections, materials, members and supports)
' and writes one load case's results to a file. Each Grabar function returns its own block, opened
' by a "*" title line and a ">" heading row, or "" when its collection is empty, so a caller can
' join the blocks. Rows are built by passing the growing string to ImprimeLinea one line at a
' time, with fields padded by STR_PonEspacios. ExportarEsfuerzos samples member forces and
' displacements at NPI+1 points per member, adds reactions of supported nodes, and saves
' everything in a single write. Any exception is shown through MITEVEX.Util.MostrarError, and the
' function then returns "" or False.
Imports TallaVik
Imports STR.General
Imports STR.Nudo
Imports STR.Barra

Partial Public Class ClEstructura
    Partial Public Class Archivo
        ''' <summary>
        ''' Node table, numbered by 1-based position in ColNudos rather than by any stored id.
        ''' Coordinates go through Expresion(ExprX/Y/Z), so the stored expressions are written, not
        ''' the evaluated X/Y/Z. The heading fields use width Esp+1 so they line up over data
        ''' fields, which are a space plus an Esp-wide field. With no nodes the result is "" and no
        ''' "* NODES" title appears.
        ''' </summary>
        Private Shared Function GrabarNudos(ByRef Estr As ClEstructura, Esp As Integer) As String    ' 18-08-2022
            Try
                If Estr.ColNudos.Count > 0 Then
                    Dim sfich As String = vbCrLf & "* NODES"
                    ImprimeLinea(sfich, ">" & STR_PonEspacios("NODE ", Esp + 1) & STR_PonEspacios("X ", Esp + 1) & STR_PonEspacios("Y ", Esp + 1) & STR_PonEspacios("Z", Esp))
                    For i As Integer = 1 To Estr.ColNudos.Count
                        With Estr.ColNudos.Item(i)
                            ImprimeLinea(sfich, " " & STR_PonEspacios(Format(i, ""), Esp) & " " & STR_PonEspacios(Expresion(.ExprX), Esp) & " " & STR_PonEspacios(Expresion(.ExprY), Esp) & " " & STR_PonEspacios(Expresion(.ExprZ), Esp) & " ", True)
                        End With
                    Next i
                    sfich = sfich & vbCrLf
                    Return sfich
                End If
                Return ""
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex)
            End Try
            Return ""
        End Function
        Private Shared Function GrabarSecciones(ByRef Estr As ClEstructura, Esp As Integer) As String
            Try
                If Esp < 5 Then Esp = 21
                If Estr.ColSeccion.Count > 0 Then
                    ' The section collection formats its own table; this method only adds a
                    ' closing line break and turns an empty collection into "".
                    Dim sfich As String = Estr.ColSeccion.GrabarSeccionesContenido(False)
                    sfich = sfich & vbCrLf
                    Return sfich
                End If
                Return ""
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex)
            End Try
            Return ""
        End Function
        Private Shared Function GrabarMateriales(ByRef Estr As ClEstructura, Esp As Integer) As String
            Try
                ' Materials are held by the section collection, so an empty material list gives ""
                ' even when sections exist.
                If Estr.ColSeccion.Materiales.Count > 0 Then
                    Return Estr.ColSeccion.Materiales.TextoGrabarMateriales(Esp, True)
                End If
                Return ""
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex)
            End Try
            Return ""
        End Function

        Private Shared Function GrabarBarras(ByRef Estr As ClEstructura, Esp As Integer) As String ' 17-07-2024
            Try
                Dim SiExcNeg As Boolean
                ' Esp of 3 or less falls back to a 21-wide field; for example Esp=2 gives
                ' 21-character columns.
                If Esp <= 3 Then Esp = 21
                Dim sl As String
                ' Pre-scan that decides, once for the whole table, whether the NN_EXC and PN_EXC
                ' columns appear. One member with Rotula > 0 and any nonzero ExcNNeg or ExcNPos is
                ' enough. If only member 3 has Rotula=1 and ExcNPos=0.2, every row gets both
                ' columns, zeros included. A member with eccentricities but Rotula=0 does not
                ' trigger them.
                For i As Integer = 1 To Estr.ColBarras.Count
                    If Estr.ColBarras.Item(i).Rotula > 0 AndAlso (Estr.ColBarras.Item(i).ExcNNeg <> 0 Or Estr.ColBarras.Item(i).ExcNPos <> 0) Then SiExcNeg = True
                Next i
                If Estr.ColBarras.Count > 0 Then
                    Dim sfich As String = vbCrLf & "* MEMBERS"
                    ' The heading order must match the field order of the data rows built below.
                    ' Adding or moving a column means changing both places and the SiExcNeg test
                    ' in both.
                    sl = ">" & STR_PonEspacios("MEMBER ", Esp + 1) & STR_PonEspacios("FROM ", Esp + 1) & STR_PonEspacios("TO ", Esp + 1) & STR_PonEspacios("SECTION ", Esp + 1) & STR_PonEspacios("MATERIAL ", Esp + 1)
                    sl = sl & STR_PonEspacios("PIN ", Esp + 1)
                    sl = sl & STR_PonEspacios("INCL ", Esp + 1)
                    sl = sl & STR_PonEspacios("TRIB_WIDTH ", Esp + 1)
                    sl = sl & STR_PonEspacios("NAME ", Esp + 1)
                    sl = sl & STR_PonEspacios("TYPE ", Esp + 1)
                    sl = sl & STR_PonEspacios("BETAY ", Esp + 1)
                    sl = sl & STR_PonEspacios("BETAZ ", Esp + 1)
                    If SiExcNeg Then
                        sl = sl & STR_PonEspacios("NN_EXC ", Esp + 1)
                        sl = sl & STR_PonEspacios("PN_EXC ", Esp + 1)
                    End If
                    sl = sl & STR_PonEspacios("KR_I ", Esp + 1)
                    ImprimeLinea(sfich, sl)
                    For i As Integer = 1 To Estr.ColBarras.Count
                        With Estr.ColBarras.Item(i)
                            ' FROM and TO are the NNeg and NPos node indices. SECTION and MATERIAL
                            ' are written as their stored values, so they refer to the positions
                            ' in the tables written by the other Grabar functions.
                            sl = " " & STR_PonEspacios(Format(i, ""), Esp) & " " & STR_PonEspacios(Format(.NNeg, ""), Esp) & " " & STR_PonEspacios(Format(.NPos, ""), Esp) & " " & STR_PonEspacios(Format(.Seccion, ""), Esp) & " " & STR_PonEspacios(Format(.Mate, ""), Esp) & " "
                            sl = sl & STR_PonEspacios(Format(.Rotula, ""), Esp) & " "
                            sl = sl & STR_PonEspacios(Format(.Incl, ""), Esp) & " "
                            sl = sl & STR_PonEspacios(Format(.AnchoTributario, ""), Esp) & " "
                            ' A blank name is written as "-" so the row still has a token in that
                            ' column. The name is trimmed for the test, but Tipo below is not, so
                            ' a Tipo made only of spaces is written as it is.
                            If Trim(.Nombre) <> "" Then sl = sl & STR_PonEspacios(Format(.Nombre, ""), Esp) & " " Else sl = sl & STR_PonEspacios("-", Esp) & " "
                            If .Tipo <> "" Then sl = sl & STR_PonEspacios(Format(.Tipo, ""), Esp) & " " Else sl = sl & STR_PonEspacios("-", Esp) & " "
                            sl = sl & STR_PonEspacios(Format(.Betay, ""), Esp) & " "
                            sl = sl & STR_PonEspacios(Format(.Betaz, ""), Esp) & " "
                            If SiExcNeg Then
                                sl = sl & STR_PonEspacios(Format(.ExcNNeg, ""), Esp) & " "
                                sl = sl & STR_PonEspacios(Format(.ExcNPos, ""), Esp) & " "
                            End If
                            sl = sl & STR_PonEspacios(Format(.K_I, ""), Esp) & " "
                            ImprimeLinea(sfich, sl)
                        End With
                    Next i
                    sfich = sfich & vbCrLf
                    Return sfich
                End If
                Return ""
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex)
            End Try
            Return ""
        End Function
        ''' <summary>
        ''' Up to three blocks share one heading line: fixed restraints, springs and prescribed
        ''' displacements. Each block's title and heading are printed only before its first
        ''' qualifying node, so a block with no qualifying node leaves no trace.
        ''' </summary>
        Private Shared Function GrabarApoyos(ByRef Estr As ClEstructura, Esp As Integer) As String ' 18-08-2022
            Try
                Dim sl As String
                Dim sfich As String = ""
                Dim Cabecera As String = "C                 Node                     X                     Y                     Z                    Gx                    Gy                    Gz"
                Dim SiImprimeCabecera = True
                'Restricciones Fijas
                For i As Integer = 1 To Estr.ColNudos.Count
                    sl = " " & STR_PonEspacios(Format(i, "")) & " "
                    Dim sifij As Boolean = False
                    ' Six degrees of freedom per node: a fixed one is written as "1" and a free
                    ' one as "#". Only nodes with at least one fixed degree of freedom are listed.
                    For ig As Integer = 1 To 6
                        If Not Estr.ColNudos.Item(i).F(ig) Then
                            sl = sl & STR_PonEspacios("#") & " "
                        Else
                            sl = sl & STR_PonEspacios("1") & " "
                            sifij = True
                        End If
                    Next
                    If sifij Then
                        If SiImprimeCabecera Then
                            ImprimeLinea(sfich, "* FIXED.SUPPORTS")
                            ImprimeLinea(sfich, Cabecera)
                            SiImprimeCabecera = False
                        End If
                        ImprimeLinea(sfich, sl)
                    End If
                Next
                'Restricciones Elásticas
                SiImprimeCabecera = True
                For i As Integer = 1 To Estr.ColNudos.Count
                    sl = STR_PonEspacios(Format(i, "")) & " "
                    Dim SiRes As Boolean = False
                    For ig As Integer = 1 To 6
                        ' Spring stiffnesses are kept as expressions. A node is listed when any of
                        ' its six texts differs from "0". For example "0","0","k1","0","0","0" is
                        ' listed, and so would be "0.0", since the test compares text.
                        Dim s As String = Expresion(Estr.ColNudos.Item(i).sK(ig))
                        sl = sl & STR_PonEspacios(s) & " "
                        If s <> "0" Then SiRes = True
                    Next
                    If SiRes Then
                        If SiImprimeCabecera Then
                            ImprimeLinea(sfich, "* ELASTIC.SUPPORTS")
                            ImprimeLinea(sfich, Cabecera)
                            SiImprimeCabecera = False
                        End If
                        ImprimeLinea(sfich, sl)
                    End If
                Next
                'Aproximaciones
                SiImprimeCabecera = True
                For i As Integer = 1 To Estr.ColNudos.Count
                    sl = STR_PonEspacios(Format(i, "")) & " "
                    Dim si As Boolean = False
                    For ig As Integer = 1 To 6
                        ' A zero D(ig) means no prescribed displacement and is written as a
                        ' literal "  #  " rather than as a padded field. Any nonzero value marks
                        ' the node for listing.
                        If Estr.ColNudos.Item(i).D(ig) = 0 Then
                            sl = sl & "  #  "
                        Else
                            sl = sl & STR_PonEspacios(Format(Estr.ColNudos.Item(i).D(ig), "")) & " "
                            si = True
                        End If
                    Next
                    If si Then
                        If SiImprimeCabecera Then
                            ImprimeLinea(sfich, "* FIXED.DISPL.SUPPORTS")
                            ImprimeLinea(sfich, Cabecera)
                            SiImprimeCabecera = False
                        End If
                        ImprimeLinea(sfich, sl)
                    End If
                Next
                ' A final empty line is added whether or not any block was written.
                ImprimeLinea(sfich, "")
                Return sfich
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex)
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Returns True only when GrabarTexto reports success. A cancelled confirmation exits with
        ''' the Boolean default False, before anything is written.
        ''' </summary>
        Public Shared Function ExportarEsfuerzos(Estr As ClEstructura, Archivo As String, Estado As Integer, Optional ByRef LInfo As ToolStripStatusLabel = Nothing) As Boolean ' 26-05-2025
            Try
                Dim l As Double, dz As Double, sInfo As String, pos As Double
                Dim idy As Integer
                Dim csal As Double, fsal As Double, s As String
                Dim Despl(3) As Double, Esf(3) As Double
                Dim SiInfo As Boolean
                Dim sInfoIni As String = ""
                Dim sInfoFin As String = ""
                ' A member selection limits which members are exported. Nodes for reactions are
                ' filtered by their own selection further down, independently of this prompt.
                If Estr.ColBarras.Hay_seleccion Then
                    If MsgBox("Se exportarán sólo los esfuerzos de las barras seleccionadas y reacciones de los nudos seleccionados", vbOKCancel) = vbCancel Then MsgBox("Cancelado") : Exit Function
                End If
                ' The optional status label shows progress as "j/total". Its text is saved here
                ' and put back after the loops.
                If LInfo Is Nothing Then
                    SiInfo = False
                Else
                    SiInfo = True
                    sInfoIni = LInfo.Text
                    sInfoFin = "/" & Estr.ColBarras.Count
                End If
                ' The wait cursor is reset in the Finally block, so it is reset on error and on
                ' success alike.
                Cursor.Current = Cursors.WaitCursor
                Dim sfich As String = "* CASE = " & Estado
                ImprimeLinea(sfich, "* CASE.NAME = " & Estr.ColEstados(Estado).Nombre)
                ImprimeLinea(sfich, "* NPI = " & Estr.NPI)
                For j As Integer = 1 To Estr.ColBarras.Count  ' Barras
                    If SiInfo Then LInfo.Text = j & sInfoFin
                    If Not Estr.ColBarras.Hay_seleccion OrElse Estr.ColBarras.Item(j).Selected Then
                        l = Estr.ColBarras.Item(j).L
                        ImprimeLinea(sfich, "* MEMBER = " & j)
                        ImprimeLinea(sfich, "> X1 = " & Estr.ColNudos.Item(Estr.ColBarras.Item(j).NNeg).X)
                        ImprimeLinea(sfich, "> Y1 = " & Estr.ColNudos.Item(Estr.ColBarras.Item(j).NNeg).Y)
                        ImprimeLinea(sfich, "> Z1 = " & Estr.ColNudos.Item(Estr.ColBarras.Item(j).NNeg).Z)
                        ImprimeLinea(sfich, "> X2 = " & Estr.ColNudos.Item(Estr.ColBarras.Item(j).NPos).X)
                        ImprimeLinea(sfich, "> Y2 = " & Estr.ColNudos.Item(Estr.ColBarras.Item(j).NPos).Y)
                        ImprimeLinea(sfich, "> Z2 = " & Estr.ColNudos.Item(Estr.ColBarras.Item(j).NPos).Z)
                        ' Force columns follow OrdL and displacement columns follow nonzero OrdG.
                        ' The data loops below test the same conditions, so headings and values
                        ' stay aligned.
                        sInfo = ">" & STR_PonEspacios("X", 21) & " "
                        For v As Integer = 1 To 6
                            If Estr.OrdL(v) Then
                                Select Case v
                                    Case 1 : sInfo = sInfo & STR_PonEspacios("Nx", 21) & " "
                                    Case 2 : sInfo = sInfo & STR_PonEspacios("Qy", 21) & " "
                                    Case 3 : sInfo = sInfo & STR_PonEspacios("Qz", 21) & " "
                                    Case 4 : sInfo = sInfo & STR_PonEspacios("Tx", 21) & " "
                                    Case 5 : sInfo = sInfo & STR_PonEspacios("My", 21) & " "
                                    Case 6 : sInfo = sInfo & STR_PonEspacios("Mz", 21) & " "
                                End Select
                            End If
                        Next
                        For v As Integer = 1 To 3
                            If Estr.OrdG(v) <> 0 Then
                                Select Case v
                                    Case 1 : sInfo = sInfo & STR_PonEspacios("Dx", 21) & " "
                                    Case 2 : sInfo = sInfo & STR_PonEspacios("Dy", 21) & " "
                                    Case 3 : sInfo = sInfo & STR_PonEspacios("Dz", 21) & " "
                                End Select
                            End If
                        Next
                        ImprimeLinea(sfich, sInfo)
                        For i = 0 To Estr.NPI
                            ' Sampling positions are evenly spaced from 0 to L. For NPI=4 and L=6
                            ' they are 0, 1.5, 3, 4.5 and 6, which gives NPI+1 rows per member.
                            l = i / (Estr.NPI) * (Estr.ColBarras.Item(j).L)
                            ' A leading space, as CEstado.LeeArchivoEsfuerzos reads data lines, and then
                            ' the 21-wide field under ">" plus the X heading.
                            sInfo = " " & STR_PonEspacios(Format(l, Estr.Sesion.FmtDistancia), 21) & " "
                            For v As Integer = 1 To 6
                                If Estr.OrdL(v) Then
                                    ' The force component v at distance l along member j for case
                                    ' Estado is read back from dz.
                                    Estr.DimeValorEsfuerzoPunto(dz, pos, 0, Estado, v, j, l, 0, 0, 0, 0, 0)
                                    sInfo = sInfo & STR_PonEspacios(Format(dz, Estr.Sesion.FmtEsfuerzos), 21) & " "
                                End If
                            Next
                            'поиск и присвоение значений перемещений
                            Estr.DimeValorMovimientoPunto(Despl, Esf, 0, 0, Estado, 0, j, l, Estr.Barra_Inercia(j, 5), Estr.Barra_Inercia(j, 6), False)
                            ' Only indices 1 to 3 of Despl are used, matching the Dx, Dy and Dz
                            ' headings.
                            For v As Integer = 1 To 3
                                If Estr.OrdG(v) <> 0 Then sInfo = sInfo & STR_PonEspacios(Format(Despl(v), Estr.Sesion.FmtDesplazamientos), 21) & " "
                            Next
                            ImprimeLinea(sfich, sInfo)
                        Next i
                    End If
                Next

                'Reacciones
                Dim cont As Integer
                For j As Integer = 1 To Estr.ColNudos.Count  ' Nudos. En el caso de nudos temporales está mal
                    If Not Estr.ColNudos.Hay_seleccion OrElse Estr.ColNudos.Item(j).Selected Then
                        ' Reactions are written only for nodes with at least one support.
                        If Estr.Nudo_EstaApoyado(j) Then
                            cont += 1
                            If SiInfo Then LInfo.Text = "R.Nudo " & cont
                            ImprimeLinea(sfich, "* NODE = " & j)
                            ImprimeLinea(sfich, "> X = " & Estr.ColNudos.Item(j).X)
                            ImprimeLinea(sfich, "> Y = " & Estr.ColNudos.Item(j).Y)
                            ImprimeLinea(sfich, "> Z = " & Estr.ColNudos.Item(j).Z)
                            sInfo = ">"
                            For v As Integer = 1 To 6
                                ' Reaction columns use the same OrdL selection as the member
                                ' forces, so Rx..Wz appear exactly where Nx..Mz did.
                                If Estr.OrdL(v) <> 0 Then
                                    Select Case v
                                        Case 1 : sInfo = sInfo & STR_PonEspacios("Rx", 21) & " "
                                        Case 2 : sInfo = sInfo & STR_PonEspacios("Ry", 21) & " "
                                        Case 3 : sInfo = sInfo & STR_PonEspacios("Rz", 21) & " "
                                        Case 4 : sInfo = sInfo & STR_PonEspacios("Wx", 21) & " "
                                        Case 5 : sInfo = sInfo & STR_PonEspacios("Wy", 21) & " "
                                        Case 6 : sInfo = sInfo & STR_PonEspacios("Wz", 21) & " "
                                    End Select
                                End If
                            Next
                            ImprimeLinea(sfich, sInfo)

                            sInfo = " "
                            For v As Integer = 1 To 6
                                If Estr.OrdL(v) <> 0 Then
                                    ' Global degree-of-freedom index: node offset times GDL plus
                                    ' the local position in OrdG. For example, with GDL=6, node 3
                                    ' and OrdG(v)=2, idy = 2*6+2 = 14.
                                    idy = (j - 1) * Estr.GDL + Estr.OrdG(v)
                                    ' The reaction value is read from fsal. csal is not used in
                                    ' the output.
                                    Estr.CalcReaccion(idy, 0, Estado, fsal, csal)
                                    sInfo = sInfo & STR_PonEspacios(Format(fsal, Estr.Sesion.FmtEsfuerzos), 21) & " "
                                End If
                            Next
                            ImprimeLinea(sfich, sInfo)
                        End If
                    End If
                Next

                If SiInfo Then LInfo.Text = sInfoIni

                ' The whole text is built in memory first and written in one call, so a failure
                ' earlier in the method leaves no partial file from this run.
                Dim SiOk = EVROLIN.Sistema.Archivo.GrabarTexto(Archivo, sfich)
                If SiOk Then Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex)
            Finally
                Cursor.Current = Cursors.Default
            End Try
            Return False
        End Function
    End Class
End Class
