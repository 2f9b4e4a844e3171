' Converts a complete structure model into the sectioned plain-text STR format and writes it to
' disk in one step. Grabar builds all of the text in memory first. The text holds a commented
' header, then keyword sections that start with "*" lines and have "C" or ">" column-title lines.
' Rows are padded to the shared width Longit, and blank lines separate the blocks. The node,
' section, member, support and state-type blocks come from GrabarNudos, GrabarSecciones,
' GrabarBarras, GrabarApoyos and ColTiposEstado.ContenidoArchivo; their returned strings are
' appended in that fixed order between the references and the loads. Cases, envelopes,
' combinations and groups are numbered by their position in their collections, and each later row
' repeats that number. The text is saved only after it is complete, and only a successful save
' updates the model's file name and clears its change flag.
Imports TallaVik.Extensiones

Partial Public Class ClEstructura

    Partial Public Class Archivo

#Region "Funciones Privadas"

        ''' <summary>
        ''' Returns True only when GrabarTexto reports success. A failed model check, an empty file
        ''' name, a failed write or any exception gives False. Because the file is written once at
        ''' the very end, an exception while building the text means this method writes nothing at
        ''' all.
        ''' </summary>
        Shared Function Grabar(Estr As ClEstructura, Optional NombreArchivo As String = "") As Boolean
            ' Graba en línea con el formato STR, en el nombre indicado
            ' Devuelve TRUE si ha conseguido grabar el archivo

            Try

                ' The model check runs before anything else. If it fails, the method returns False
                ' before the file name is checked, before the cursor changes and before any text
                ' is built.
                If Estr.ComprobarClave(True) = False Then Return False

                Dim IndiceEnvoElem As IEnumerator(Of CEnvolElem)
                Dim Cadena1 As String
                Dim Linea As String
                Dim i, m As Integer
                Dim Carga As Double
                Dim Termino As String
                Dim TerminoEnvol As String = ""
                Dim TieneEnvolvente As Boolean = False
                Dim TieneArchivo As Boolean = False
                Dim Longit As Integer
                Dim OpePDelta As String
                Dim io,Plan As String
                Dim oPlanTrab As ClPlanoTrabajo
                Dim oEstado As CEstado
                Dim h As String
                Dim k As Integer
                Dim DimInicio As Double
                Dim oCarga As CCargaBarra
                Dim DimFinal As Double
                Dim Factor As Double

                ' Longit is the column width for every padded field. Data rows are a leading space
                ' followed by cells of Longit characters joined by single spaces. Title lines pad
                ' each title to Longit + 1 after a one-character marker, so both line kinds give
                ' 22-character columns with the value 21, and titles sit over their values.
                Longit = 21

                ' The empty-name case shows a message and returns False. The wait cursor has not
                ' been set yet at this point.
                If NombreArchivo = "" Then
                    MsgBox("No se ha indicado el nombre del archivo")
                    Return False
                End If

                ' The Finally block restores the default cursor. Every exit after this point,
                ' including exceptions and the False paths, puts the normal cursor back.
                Cursor.Current = Cursors.WaitCursor

                ' The text starts with a line break, so the saved file begins with an empty line.
                ' Each ImprimeLinea call adds one line to this growing text, so the order of the
                ' calls below is the order of the file.
                Cadena1 = vbCrLf
                ' Lines that start with C are comment lines. They carry a banner, the save date in
                ' day/month/year form, and the session licence and activation data.
                ImprimeLinea(Cadena1, "C     STR STRUCTURAL ANALYSIS")
                ImprimeLinea(Cadena1, "C     www.structuralsoftware.example")
                ImprimeLinea(Cadena1, "C     Date    " & Format(Now, "dd/MM/yyyy"))
                ImprimeLinea(Cadena1, "C     Licence " & Estr.Sesion.LicenciaEmpresa)
                ImprimeLinea(Cadena1, "C             " & Estr.Sesion.LicenciaNombre)
                ImprimeLinea(Cadena1, "C     Activation " & Estr.Sesion.Activacion.ToString)
                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STR.VERSION")
                ImprimeLinea(Cadena1, "    " & My.Application.Info.Version.ToString.Replace(".", "-"))
                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* PROJECT.NAME")
                ' The four title lines are always written in the order project, structure, author,
                ' date, each indented four spaces, even when they are empty.
                ImprimeLinea(Cadena1, "    " & Estr.TituloProyecto)
                ImprimeLinea(Cadena1, "    " & Estr.TituloEstructura)
                ImprimeLinea(Cadena1, "    " & Estr.TituloAutor)
                ImprimeLinea(Cadena1, "    " & Estr.TituloFecha)
                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STRUCTURE.DOF")
                ImprimeLinea(Cadena1, "C   X    Y    Z   GX   GY   GZ")

                ' The six global degree-of-freedom values, in X, Y, Z, GX, GY, GZ order, go on one
                ' line. Each is padded to five characters to sit under the titles on the C line
                ' above.
                Termino = ""
                For i = 1 To 6
                    Termino = Termino & STR_PonEspacios(Format(Estr.OrdG(i), ""), 5, True)
                Next
                ImprimeLinea(Cadena1, Termino)

                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STRUCTURE.RELEASES")
                ImprimeLinea(Cadena1, "C  Nx   Qy   Qz   Tx   My   Mz")
                Termino = ""
                For i = 1 To 6
                    ' The release flags are Booleans. In Visual Basic CInt(True) is -1, so
                    ' Math.Abs turns True into 1 and False into 0. With releases on Nx and Mz
                    ' only, the cells read 1 0 0 0 0 1.
                    Termino = Termino & STR_PonEspacios(Format(Math.Abs(CInt(Estr.OrdL(i))), ""), 5, True)
                Next
                ImprimeLinea(Cadena1, Termino)

                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STRUCTURE.SHEAR_DEFORMATION")
                ' The shear-deformation flag uses the same Boolean-to-0/1 conversion, written with
                ' the "0" format.
                ImprimeLinea(Cadena1, "    " & Format(Math.Abs(CInt(Estr.UsarDefCortante)), "0"))

                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STRUCTURE.FORCE_UNIT")
                ' The force and length units are written exactly as stored in the model, with no
                ' conversion.
                ImprimeLinea(Cadena1, "    " & Estr.Ud_Fza)

                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STRUCTURE.LENGHT_UNIT")
                ImprimeLinea(Cadena1, "    " & Estr.Ud_Longitud)

                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STRUCTURE.N_MEMBER_DIVISIONS")
                ' Each scalar setting gets its own keyword section, with its value on the next
                ' line after four spaces of indent.
                ImprimeLinea(Cadena1, "    " & CStr(Estr.NPI))

                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STRUCTURE.PDELTA_TOLERANCE")
                ImprimeLinea(Cadena1, "    " & CStr(Estr.Tolerancia2Orden))

                ImprimeLinea(Cadena1, "")
                ImprimeLinea(Cadena1, "* STRUCTURE.PDELTA_MAX_ITERATIONS")
                ImprimeLinea(Cadena1, "    " & CStr(Estr.MaxIteraciones2Orden))

                ImprimeLinea(Cadena1, "")

                ' *****************
                ' PARÁMETROS
                ' *****************
                If Estr.Parametros IsNot Nothing Then
                    ' The parameters section is left out entirely, keyword line included, when the
                    ' collection is Nothing or empty. This collection is indexed from 0, unlike
                    ' the 1-based state, envelope and combination collections below.
                    If Estr.Parametros.Count > 0 Then
                        ImprimeLinea(Cadena1, "* PARAMETERS")
                        ' This title line begins with C instead of ">" and pads each title to
                        ' Longit + 1, so it lines up with the space-led data rows.
                        ImprimeLinea(Cadena1, "C" & STR_PonEspacios("PARAMETER", Longit + 1, True) & STR_PonEspacios("VALUE", Longit + 1, True))
                        For i = 0 To Estr.Parametros.Count - 1
                            With Estr.Parametros(i)
                                ' Each row holds the parameter name and its expression text as
                                ' stored. The expression is not evaluated here.
                                ImprimeLinea(Cadena1, " " _
                                             & STR_PonEspacios(.Parametro, Longit, True) & " " _
                                             & STR_PonEspacios(.Expresion, Longit, True))
                            End With
                        Next
                        ImprimeLinea(Cadena1, "")
                    End If
                End If

                ' *****************
                ' REFERENCIAS
                ' *****************
                If Estr.ColEjes.Count > 0 Then
                    ' The references section appears only when ColEjes has entries. ColEjes is
                    ' walked from index 0.
                    ImprimeLinea(Cadena1, "* REFERENCES")
                    ImprimeLinea(Cadena1, "C" & STR_PonEspacios("NAME", Longit, True) & " " _
                                             & STR_PonEspacios("PLANE", Longit, True) & " " _
                                             & STR_PonEspacios("ALL", Longit, True) & " " _
                                             & STR_PonEspacios("H_MIN", Longit, True) & " " _
                                             & STR_PonEspacios("H_MAX", Longit, True) & " " _
                                             & STR_PonEspacios("V1", Longit, True) & " " _
                                             & STR_PonEspacios("W1", Longit, True) & " " _
                                             & STR_PonEspacios("V2", Longit, True) & " " _
                                             & STR_PonEspacios("W2", Longit, True))

                    For i = 0 To Estr.ColEjes.Count - 1
                        With Estr.ColEjes(i)
                            ImprimeLinea(Cadena1, " " _
                                         & STR_PonEspacios(.Nombre, Longit, True) & " " _
                                         & STR_PonEspacios(.Plano, Longit, True) & " " _
                                         & STR_PonEspacios(Format(Math.Abs(CInt(.Todo)), ""), Longit, True) & " " _
                                         & STR_PonEspacios(Format(.Desde, ""), Longit, True) & " " _
                                         & STR_PonEspacios(Format(.Hasta, ""), Longit, True) & " " _
                                         & STR_PonEspacios(Format(.V1, ""), Longit, True) & " " _
                                         & STR_PonEspacios(Format(.W1, ""), Longit, True) & " " _
                                         & STR_PonEspacios(Format(.V2, ""), Longit, True) & " " _
                                         & STR_PonEspacios(Format(.W2, ""), Longit, True))
                        End With
                    Next

                    ImprimeLinea(Cadena1, "")
                End If

                ' *****************
                ' NUDOS
                ' *****************
                Cadena1 &= GrabarNudos(Estr, Longit)

                ' *****************
                ' SECCIONES
                ' *****************
                Cadena1 &= GrabarSecciones(Estr, Longit)

                ' *****************
                ' BARRAS
                ' *****************
                Cadena1 &= GrabarBarras(Estr, Longit)

                ' *****************
                ' APOYOS
                ' *****************
                Cadena1 &= GrabarApoyos(Estr, Longit)

                ' *****************
                ' TIPOS DE ESTADO y SUS COEFICIENTES DE SEGURIDAD
                ' *****************
                Cadena1 &= Estr.ColTiposEstado.ContenidoArchivo(Longit)

                ' *****************
                ' ESTADOS
                ' *****************
                If Estr.ColEstados.Count > 0 Then
                    ' The loads section needs at least one state. Each case is numbered by its
                    ' position i, starting at 1, and that same number tags every node and member
                    ' load row of the case further down.
                    ImprimeLinea(Cadena1, "* LOADS")
                    Termino = ""
                    ' The scan stops at the first state that names a results file. If any state
                    ' does, the fourth title becomes FILE and every case row carries its own file
                    ' name, which may be empty. Otherwise Termino stays empty and that column is
                    ' blank.
                    For i = 1 To Estr.ColEstados.Count
                        If Estr.ColEstados(i).ArchivoEsfuerzos <> "" Then
                            TieneArchivo = True
                            Termino = "FILE"
                            Exit For
                        End If
                    Next
                    ImprimeLinea(Cadena1, ">" _
                                 & STR_PonEspacios("CASE", Longit, True) & " " _
                                 & STR_PonEspacios("NAME", Longit, True) & " " _
                                 & STR_PonEspacios("TYPE", Longit, True) & " " _
                                 & STR_PonEspacios(Termino, Longit, True))
                    For i = 1 To Estr.ColEstados.Count
                        ' TieneArchivo is read again at the end: any state with a file name keeps
                        ' the results section from being written.
                        If TieneArchivo = True Then
                            Termino = Estr.ColEstados(i).ArchivoEsfuerzos
                        End If
                        ' Spaces in case names become underscores, so "Dead load" is written as
                        ' "Dead_load" and stays one field in the space-separated row.
                        io = Estr.ColEstados(i).Nombre
                        io = io.Replace(" ", "_")
                        OpePDelta = Estr.ColEstados(i).TipoEstado
                        ' An empty state type is written as "_", so the TYPE column is never
                        ' blank.
                        If OpePDelta = "" Then
                            OpePDelta = "_"
                        End If
                        ImprimeLinea(Cadena1, " " _
                                     & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                     & STR_PonEspacios(io, Longit, True) & " " _
                                     & STR_PonEspacios(OpePDelta, Longit, True) & " " _
                                     & STR_PonEspacios(Termino, Longit, True))
                    Next i

                    ImprimeLinea(Cadena1, "")
                    ' For each case, node loads come first, then up to seven kinds of member load.
                    ' Each kind is a separate block with its own ">" title line, and a block
                    ' appears only when the case has loads of that kind.
                    For i = 1 To Estr.ColEstados.Count
                        ' Node loads are grouped by direction. Directions 1 to 6 map to PX, PY,
                        ' PZ, MX, MY and MZ, and a direction with no loads gets no block.
                        For m = 1 To 6
                            h = ""
                            Select Case m
                                Case 1 : h = "PX "
                                Case 2 : h = "PY "
                                Case 3 : h = "PZ "
                                Case 4 : h = "MX "
                                Case 5 : h = "MY "
                                Case 6 : h = "MZ "
                            End Select
                            If Estr.ColEstados(i).HayCargasNudo(m) Then

                                ImprimeLinea(Cadena1, ">" _
                                             & STR_PonEspacios("CASE ", Longit + 1, True) _
                                             & STR_PonEspacios(h, Longit + 1, True) _
                                             & STR_PonEspacios("NODE ", Longit + 1, True))
                                ' The full node-load list is scanned once for each direction, and
                                ' only loads whose Direccion equals m are written. A case with
                                ' loads in PZ and MX therefore gives two blocks. The rows carry no
                                ' direction of their own; the block title h supplies it.
                                For k = 1 To Estr.ColEstados(i).ColCargasNudo.Count
                                    With Estr.ColEstados(i).ColCargasNudo(k)
                                        If .Direccion = m Then
                                            ImprimeLinea(Cadena1, " " _
                                                         & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                         & STR_PonEspacios(Format(.Carga, ""), Longit, True) & " " _
                                                         & STR_PonEspacios(Format(.Nudo, ""), Longit, True))
                                        End If
                                    End With
                                Next k
                            End If
                        Next m

                        ' *****************
                        ' CARGAS EN BARRAS
                        ' *****************

                        ' CARGAS PUNTUALES
                        ' ----------------
                        If Estr.ColEstados(i).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Puntual) Then
                            ' A point-load row holds the magnitude, the member, the direction and
                            ' the distance. Magnitudes and positions are written as expression
                            ' text through Expresion, while member and direction are plain
                            ' numbers.
                            ImprimeLinea(Cadena1, ">" _
                                         & STR_PonEspacios("CASE ", Longit + 1, True) _
                                         & STR_PonEspacios("P-LOAD ", Longit + 1, True) _
                                         & STR_PonEspacios("MEMBER ", Longit + 1, True) _
                                         & STR_PonEspacios("DIRECTION ", Longit + 1, True) _
                                         & STR_PonEspacios("DISTANCE ", Longit + 1, True))
                            ' As with node loads, the whole member-load list of the case is
                            ' scanned once for each kind and filtered by Tipo. Within a kind,
                            ' loads keep their collection order.
                            For k = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                                With Estr.ColEstados(i).ColCargasBarra(k)
                                    If (.Tipo = CCargaBarra.TiposCarga.Puntual) Then
                                        ImprimeLinea(Cadena1, " " _
                                                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV1), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Barra, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Direccion, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL1), Longit, True))
                                    End If
                                End With
                            Next k
                        End If

                        ' CARGAS UNIFORMES
                        ' ----------------
                        If Estr.ColEstados(i).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Uniforme) Then
                            ' Full-span uniform loads have no positions, so the row ends at the
                            ' direction.
                            ImprimeLinea(Cadena1, ">" _
                                         & STR_PonEspacios("CASE ", Longit + 1, True) _
                                         & STR_PonEspacios("SPAN-LOAD ", Longit + 1, True) _
                                         & STR_PonEspacios("MEMBER ", Longit + 1, True) _
                                         & STR_PonEspacios("DIRECTION ", Longit + 1, True))
                            For k = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                                With Estr.ColEstados(i).ColCargasBarra(k)
                                    If (.Tipo = CCargaBarra.TiposCarga.Uniforme) Then
                                        ImprimeLinea(Cadena1, " " _
                                                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV1), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Barra, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Direccion, ""), Longit, True))
                                    End If
                                End With
                            Next k
                        End If

                        ' CARGAS UNIFORMES EN PARTE DE BARRA
                        ' ----------------------------------
                        If Estr.ColEstados(i).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.UniformeEnParte) Then
                            ' Uniform loads on part of a member add the start and end positions
                            ' sL1 and sL2 after the direction.
                            ImprimeLinea(Cadena1, ">" _
                                         & STR_PonEspacios("CASE ", Longit + 1, True) _
                                         & STR_PonEspacios("SPAN-LOAD2 ", Longit + 1, True) _
                                         & STR_PonEspacios("MEMBER ", Longit + 1, True) _
                                         & STR_PonEspacios("DIRECTION ", Longit + 1, True) _
                                         & STR_PonEspacios("L1 ", Longit + 1, True) _
                                         & STR_PonEspacios("L2 ", Longit + 1, True))
                            For k = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                                With Estr.ColEstados(i).ColCargasBarra(k)
                                    If (.Tipo = CCargaBarra.TiposCarga.UniformeEnParte) Then
                                        ImprimeLinea(Cadena1, " " _
                                                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV1), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Barra, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Direccion, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL1), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL2), Longit, True))
                                    End If
                                End With
                            Next k
                        End If

                        ' CARGAS TRAPEZOIDALES
                        ' --------------------
                        If Estr.ColEstados(i).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Trapecial) Then
                            ' Trapezoidal loads carry two intensities, sV1 and sV2, before the
                            ' member number, then the direction and the positions sL1 and sL2.
                            ImprimeLinea(Cadena1, ">" _
                                         & STR_PonEspacios("CASE ", Longit + 1, True) _
                                         & STR_PonEspacios("TRAP_LOAD1 ", Longit + 1, True) _
                                         & STR_PonEspacios("TRAP_LOAD2 ", Longit + 1, True) _
                                         & STR_PonEspacios("MEMBER ", Longit + 1, True) _
                                         & STR_PonEspacios("DIRECTION ", Longit + 1, True) _
                                         & STR_PonEspacios("L1 ", Longit + 1, True) _
                                         & STR_PonEspacios("L2 ", Longit + 1, True))
                            For k = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                                With Estr.ColEstados(i).ColCargasBarra(k)
                                    If (.Tipo = CCargaBarra.TiposCarga.Trapecial) Then
                                        ImprimeLinea(Cadena1, " " _
                                                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV1), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV2), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Barra, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Direccion, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL1), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL2), Longit, True))
                                    End If
                                End With
                            Next k
                        End If

                        ' CARGAS TÉRMICAS
                        ' ---------------
                        If Estr.ColEstados(i).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Termica) Then
                            ' Thermal rows hold only the value and the member, with no direction
                            ' column.
                            ImprimeLinea(Cadena1, ">" _
                                         & STR_PonEspacios("CASE ", Longit + 1, True) _
                                         & STR_PonEspacios("TEMP ", Longit + 1, True) _
                                         & STR_PonEspacios("MEMBER ", Longit + 1, True))
                            For k = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                                With Estr.ColEstados(i).ColCargasBarra(k)
                                    If (.Tipo = CCargaBarra.TiposCarga.Termica) Then
                                        ImprimeLinea(Cadena1, " " _
                                                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV1), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Barra, ""), Longit, True))
                                    End If
                                End With
                            Next k
                        End If

                        ' CARGAS PRETENSADO
                        ' -----------------
                        If Estr.ColEstados(i).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Pretensado) Then
                            ' Prestress rows put Fpret, converted by PA_Texto, under PRESTRESS,
                            ' then the member number. They then write sL1, sL2, sV1 and sV2 in
                            ' that order under the titles X1, Z1, X2 and Z2.
                            ImprimeLinea(Cadena1, ">" _
                                         & STR_PonEspacios("CASE ", Longit + 1, True) _
                                         & STR_PonEspacios("PRESTRESS ", Longit + 1, True) _
                                         & STR_PonEspacios("MEMBER ", Longit + 1, True) _
                                         & STR_PonEspacios("X1 ", Longit + 1, True) _
                                         & STR_PonEspacios("Z1 ", Longit + 1, True) _
                                         & STR_PonEspacios("X2 ", Longit + 1, True) _
                                         & STR_PonEspacios("Z2 ", Longit + 1, True))
                            For k = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                                With Estr.ColEstados(i).ColCargasBarra(k)
                                    If (.Tipo = CCargaBarra.TiposCarga.Pretensado) Then
                                        ImprimeLinea(Cadena1, " " _
                                                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(EVROLIN.Datos.PA_Texto(.Fpret), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Barra, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL1), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL2), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV1), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV2), Longit, True))
                                    End If
                                End With
                            Next k
                        End If

                        ' CARGAS SUPERFICIALES
                        ' --------------------
                        If Estr.ColEstados(i).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.Superficial) Then
                            ' Surface loads use the same four-column layout as full-span uniform
                            ' loads.
                            ImprimeLinea(Cadena1, ">" _
                                         & STR_PonEspacios("CASE ", Longit + 1, True) _
                                         & STR_PonEspacios("SUP-LOAD ", Longit + 1, True) _
                                         & STR_PonEspacios("MEMBER ", Longit + 1, True) _
                                         & STR_PonEspacios("DIRECTION ", Longit + 1, True))
                            For k = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                                With Estr.ColEstados(i).ColCargasBarra(k)
                                    If (.Tipo = CCargaBarra.TiposCarga.Superficial) Then
                                        ImprimeLinea(Cadena1, " " _
                                                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV1), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Barra, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Direccion, ""), Longit, True))
                                    End If
                                End With
                            Next k
                        End If

                        ' CARGAS SUPERFICIALES EN PARTE DE BARRA
                        ' -------------------------------------
                        If Estr.ColEstados(i).ColCargasBarra.HayCargas(CCargaBarra.TiposCarga.SuperficialEnParte) Then
                            ' Surface loads on part of a member use the same layout as partial
                            ' uniform loads, ending with sL1 and sL2.
                            ImprimeLinea(Cadena1, ">" _
                                         & STR_PonEspacios("CASE ", Longit + 1, True) _
                                         & STR_PonEspacios("SUP-LOAD2 ", Longit + 1, True) _
                                         & STR_PonEspacios("MEMBER ", Longit + 1, True) _
                                         & STR_PonEspacios("DIRECTION ", Longit + 1, True) _
                                         & STR_PonEspacios("L1 ", Longit + 1, True) _
                                         & STR_PonEspacios("L2 ", Longit + 1, True))
                            For k = 1 To Estr.ColEstados(i).ColCargasBarra.Count
                                With Estr.ColEstados(i).ColCargasBarra(k)
                                    If (.Tipo = CCargaBarra.TiposCarga.SuperficialEnParte) Then
                                        ImprimeLinea(Cadena1, " " _
                                                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sV1), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Barra, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Format(.Direccion, ""), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL1), Longit, True) & " " _
                                                             & STR_PonEspacios(Expresion(.sL2), Longit, True))
                                    End If
                                End With
                            Next k
                        End If

                    Next i
                    ' One blank line closes the loads section after all cases. Between the blocks
                    ' of a single case there are no blank lines.
                    ImprimeLinea(Cadena1, "")

                End If

                ' *****************
                ' ENVOLVENTES DE ESTADOS
                ' *****************

                If Estr.ColEnvol.Count > 0 Then

                    ' The envelope section has two blocks. The first lists each envelope by its
                    ' position number with its name; the second lists its member cases under the
                    ' same numbers.
                    ImprimeLinea(Cadena1, "* CASES.ENVELOPES")
                    ImprimeLinea(Cadena1, ">" _
                             & STR_PonEspacios("ENVOL ", Longit + 1, True) _
                             & STR_PonEspacios("NAME ", Longit + 1, True) _
                             & STR_PonEspacios("TYPE ", Longit + 1, True))
                    For i = 1 To Estr.ColEnvol.Count
                        io = Estr.ColEnvol(i).Nombre
                        io = io.Replace(" ", "_")
                        ' Envelope names get spaces replaced by underscores, as case names do. The
                        ' EstadosNoExcluyentes flag is written as 0/1.
                        ImprimeLinea(Cadena1, " " _
                                 & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                 & STR_PonEspacios(io, Longit, True) & " " _
                                 & STR_PonEspacios(Format(Math.Abs(CInt(Estr.ColEnvol(i).EstadosNoExcluyentes)), ""), Longit, True))
                    Next i
                    ImprimeLinea(Cadena1, "")

                    ' Each membership row holds the envelope number, the case taken from the
                    ' element's Estado, and a fixed INCLUDE value of -1. Every element is written;
                    ' none are filtered out.
                    ImprimeLinea(Cadena1, ">" _
                                     & STR_PonEspacios("ENVOL ", Longit + 1, True) _
                                     & STR_PonEspacios("CASE ", Longit + 1, True) _
                                     & STR_PonEspacios("INCLUDE ", Longit + 1, True))
                    For i = 1 To Estr.ColEnvol.Count
                        For Each oEnvoElem As CEnvolElem In Estr.ColEnvol(i).ColEnvolElem
                            ImprimeLinea(Cadena1, " " _
                                 & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                 & STR_PonEspacios(Format(oEnvoElem.Estado, ""), Longit, True) & " " _
                                 & STR_PonEspacios("-1", Longit, True))
                        Next

                        ' A blank line follows each envelope's members, so an envelope with no
                        ' elements still adds one empty line.
                        ImprimeLinea(Cadena1, "")

                    Next i

                End If

                ' *****************
                ' COMBINACIONES
                ' *****************

                OpePDelta = STR_PonEspacios("PDELTA", Longit, True)

                ' On entry to this block, OpePDelta holds the padded PDELTA title used as the last
                ' heading. It is then reused for each row's type code.
                If Estr.ColCombi.Count > 0 Then

                    ImprimeLinea(Cadena1, "* COMBINATIONS")
                    ImprimeLinea(Cadena1, ">" _
                                & STR_PonEspacios("COMBI", Longit, True) & " " _
                                & STR_PonEspacios("NAME", Longit, True) & " " _
                                & STR_PonEspacios("DIM_COLUMNS", Longit, True) & " " _
                                & STR_PonEspacios("DIM_FOUNDATION", Longit, True) & " " _
                                & STR_PonEspacios("TYPE", Longit, True) & " " _
                                & OpePDelta)

                    For i = 1 To Estr.ColCombi.Count
                        io = Estr.ColCombi(i).Nombre
                        OpePDelta = Estr.ColCombi(i).TipoCombinacion
                        ' Type codes are cut to five characters, so "ELU-PERSISTENT" becomes
                        ' "ELU-P". Single-letter codes and the short forms in the list pass
                        ' through unchanged.
                        If Len(OpePDelta) > 5 Then
                            OpePDelta = Left(OpePDelta, 5)
                        End If

                        ' Recognised codes are kept as they are. Empty or "-" becomes "-". Any
                        ' other code shows a message with the full stored type and is written as
                        ' "-", so the save goes on. After this Select, OpePDelta is never empty.
                        Select Case OpePDelta

                            Case "P", "T", "A", "S", _
                                 "ELU-P", "ELU-T", "ELU-A", "ELU-S", "ELS-P", "ELS-F", "ELS-C"

                            Case "", "-"
                                OpePDelta = "-"

                            Case Else
                                MsgBox("Tipo de combinación incorrecto: " & Estr.ColCombi(i).TipoCombinacion)
                                OpePDelta = "-"

                        End Select

                        ' Combination names get spaces replaced by underscores. An empty name
                        ' becomes "C" plus the position, so the third unnamed combination is
                        ' written as C3.
                        io = io.Replace(" ", "_")
                        If io = "" Then
                            io = "C" & i.ToString
                        End If

                        ' DimSoportes and DimZapatas are written as 0/1 cells. Each string carries
                        ' its own leading space as the separator from the previous cell.
                        Dim sDimSoportes As String = " " & STR_PonEspacios(Math.Abs(CInt(Estr.ColCombi(i).DimSoportes)).ToString, Longit, True)
                        Dim sDimZapatas As String = " " & STR_PonEspacios(Math.Abs(CInt(Estr.ColCombi(i).DimZapatas)).ToString, Longit, True)

                        Linea = " " _
                             & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                             & STR_PonEspacios(io, Longit, True) & sDimSoportes & sDimZapatas & " " _
                             & STR_PonEspacios(OpePDelta, Longit, True)
                        ' OpePDelta is non-empty after the Select, so this test passes on every
                        ' row. CalcularSegundoOrden is appended as a 0/1 cell under the PDELTA
                        ' title.
                        If OpePDelta <> "" Then
                            Linea &= " " _
                                & STR_PonEspacios(Format(Math.Abs(CInt(Estr.ColCombi(i).CalcularSegundoOrden)), ""), Longit, True)
                        End If

                        ImprimeLinea(Cadena1, Linea)


                    Next i


                    ' A second pass over the combinations writes their members. Each combination
                    ' gets a case block, then an envelope block, and each block has its title line
                    ' even when it has no rows.
                    For i = 1 To Estr.ColCombi.Count
                        ImprimeLinea(Cadena1, "")
                        ImprimeLinea(Cadena1, ">" _
                                     & STR_PonEspacios("COMBI ", Longit + 1, True) _
                                     & STR_PonEspacios("CASE ", Longit + 1, True) _
                                     & STR_PonEspacios("COEF ", Longit + 1, True) _
                                     & STR_PonEspacios("MAIN ", Longit + 1, True))
                        For j = 1 To Estr.ColCombi(i).ColCombiElem.Count
                            Dim oCombiElem As CCombiElem = Estr.ColCombi(i).ColCombiElem(j)
                            ' Elements of Tipo 0 refer to cases. Elements with a zero Factor are
                            ' left out. The MAIN cell is Determinante written as 0/1.
                            If oCombiElem.Tipo = 0 And oCombiElem.Factor <> 0 Then  ' --> Caso
                                ImprimeLinea(Cadena1, " " _
                                     & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                     & STR_PonEspacios(Format(oCombiElem.Elem, ""), Longit, True) & " " _
                                     & STR_PonEspacios(Format(oCombiElem.Factor, ""), Longit, True) & " " _
                                     & STR_PonEspacios(Format(Math.Abs(CInt(oCombiElem.Determinante)), ""), Longit, True))
                            End If
                        Next j

                        ImprimeLinea(Cadena1, "")
                        ImprimeLinea(Cadena1, ">" _
                                     & STR_PonEspacios("COMBI ", Longit + 1, True) _
                                     & STR_PonEspacios("ENVOL ", Longit + 1, True) _
                                     & STR_PonEspacios("COEF ", Longit + 1, True) _
                                     & STR_PonEspacios("MAIN ", Longit + 1, True))
                        For j = 1 To Estr.ColCombi(i).ColCombiElem.Count
                            Dim oCombiElem As CCombiElem = Estr.ColCombi(i).ColCombiElem(j)
                            ' Elements of Tipo 1 refer to envelopes and follow the same rules:
                            ' zero factors are skipped and Determinante is written as 0/1.
                            If oCombiElem.Tipo = 1 And oCombiElem.Factor <> 0 Then      ' Envolvente 
                                ImprimeLinea(Cadena1, " " _
                                     & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                     & STR_PonEspacios(Format(oCombiElem.Elem, ""), Longit, True) & " " _
                                     & STR_PonEspacios(Format(oCombiElem.Factor, ""), Longit, True) & " " _
                                     & STR_PonEspacios(Format(Math.Abs(CInt(oCombiElem.Determinante)), ""), Longit, True))
                            End If
                        Next j
                    Next i

                End If

                ' *****************
                ' COMBINACIÓN DE ENVOLVENTES
                ' *****************
                If Estr.ColCEnvComb.Count > 0 Then

                    ' Envelopes of combinations are written first as a numbered name list. Then
                    ' comes each one's list of combinations, taken from Combi, with a fixed
                    ' INCLUDE value of -1.
                    ImprimeLinea(Cadena1, "* COMBI.ENVELOPES")
                    ImprimeLinea(Cadena1, ">" _
                             & STR_PonEspacios("ENV_CO ", Longit + 1, True) _
                             & STR_PonEspacios("NAME ", Longit + 1, True))
                    For i = 1 To Estr.ColCEnvComb.Count
                        With Estr.ColCEnvComb(i)
                            ImprimeLinea(Cadena1, " " _
                                     & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                     & STR_PonEspacios(.Nombre, Longit, True))
                        End With
                    Next i

                    ImprimeLinea(Cadena1, "")
                    ImprimeLinea(Cadena1, ">" _
                                 & STR_PonEspacios("ENV_CO ", Longit + 1, True) _
                                 & STR_PonEspacios("COMBI ", Longit + 1, True) _
                                 & STR_PonEspacios("INCLUDE ", Longit + 1, True))
                    For i = 1 To Estr.ColCEnvComb.Count
                        For j = 1 To Estr.ColCEnvComb(i).ColCEnvCombElem.Count
                            With Estr.ColCEnvComb(i).ColCEnvCombElem(j)
                                ImprimeLinea(Cadena1, " " _
                                     & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                     & STR_PonEspacios(Format(.Combi, ""), Longit, True) & " " _
                                     & STR_PonEspacios("-1", Longit, True))
                            End With
                        Next j
                        ' Each envelope of combinations ends with its own blank line, as load-case
                        ' envelopes do.
                        ImprimeLinea(Cadena1, "")
                    Next i

                End If

                ' *****************
                ' PLANOS DE TRABAJO
                ' *****************
                If Estr.ColPlanosTrabajo.Count > 0 Then
                    ' In work-area rows, the name and plane are padded with the third argument
                    ' False, unlike the other padded cells in this method. The start and end
                    ' coordinates are turned into text through CStr.
                    ImprimeLinea(Cadena1, "* WORK_AREA")
                    ImprimeLinea(Cadena1, ">" _
                                 & STR_PonEspacios("NAME ", Longit + 1, True) _
                                 & STR_PonEspacios("PLANE ", Longit + 1, True) _
                                 & STR_PonEspacios("INI_COORD ", Longit + 1, True) _
                                 & STR_PonEspacios("FINAL_COORD ", Longit + 1, True))
                    For i = 1 To Estr.ColPlanosTrabajo.Count
                        oPlanTrab = Estr.ColPlanosTrabajo(i)
                        ImprimeLinea(Cadena1, " " _
                                     & STR_PonEspacios(oPlanTrab.Nombre, Longit, False) & " " _
                                     & STR_PonEspacios(oPlanTrab.Plano, Longit, False) & " " _
                                     & STR_PonEspacios(CStr(oPlanTrab.CoordInicial), Longit, True) & " " _
                                     & STR_PonEspacios(CStr(oPlanTrab.CoordFinal), Longit, True) & " ")
                    Next i
                    ImprimeLinea(Cadena1, "")
                End If

                ' *****************
                ' GRUPOS
                ' *****************

                If Estr.ColGrupos.Count > 0 Then

                    ' Groups are numbered by position from 1. A name list comes first, then one
                    ' row per member giving its type code and number.
                    ImprimeLinea(Cadena1, "* GROUPS")
                    ImprimeLinea(Cadena1, ">" & STR_PonEspacios("GROUP ", Longit + 1, True) _
                                              & STR_PonEspacios("NAME ", Longit + 1, True))
                    For i = 1 To Estr.ColGrupos.Count
                        ImprimeLinea(Cadena1, " " _
                                & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                & STR_PonEspacios(Estr.ColGrupos(i).Nombre, Longit, True))
                    Next i
                    ImprimeLinea(Cadena1, "")
                    ImprimeLinea(Cadena1, ">" & STR_PonEspacios("GROUP ", Longit + 1, True) _
                                              & STR_PonEspacios("TIPO ", Longit + 1, True) _
                                              & STR_PonEspacios("NUMERO ", Longit + 1, True))
                    For i = 1 To Estr.ColGrupos.Count
                        For j = 1 To Estr.ColGrupos(i).ColElemGrupo.Count
                            ImprimeLinea(Cadena1, " " _
                                         & STR_PonEspacios(Format(i, ""), Longit, True) & " " _
                                         & STR_PonEspacios(CStr(Estr.ColGrupos(i).ColElemGrupo(j).Tipo), Longit, True) & " " _
                                         & STR_PonEspacios(CStr(Estr.ColGrupos(i).ColElemGrupo(j).Numero), Longit, True))

                        Next j
                    Next i
                End If

                ' *****************
                ' GRUPOS DE NUDOS ATADOS
                ' *****************

                If Estr.ColGruposNudosAtados.Count > 0 Then

                    ' The tied-node groups are indexed from 0 but written as i + 1, so the first
                    ' group is number 1 in both the name block and the node block, which keeps the
                    ' two consistent. Each group's node list is itself walked from 1.
                    ImprimeLinea(Cadena1, "* TIED_NODES")
                    ImprimeLinea(Cadena1, ">" & STR_PonEspacios("GROUP ", Longit + 1, True) _
                                              & STR_PonEspacios("NAME ", Longit + 1, True))
                    For i = 0 To Estr.ColGruposNudosAtados.Count - 1
                        ImprimeLinea(Cadena1, " " _
                                & STR_PonEspacios(Format(i + 1, ""), Longit, True) & " " _
                                & STR_PonEspacios(Estr.ColGruposNudosAtados(i).Nombre, Longit, True))
                    Next i
                    ImprimeLinea(Cadena1, "")
                    ImprimeLinea(Cadena1, ">" & STR_PonEspacios("GROUP ", Longit + 1, True) _
                                              & STR_PonEspacios("NODE ", Longit + 1, True))
                    For i = 0 To Estr.ColGruposNudosAtados.Count - 1
                        For j = 1 To Estr.ColGruposNudosAtados(i).ColNudosAtados.Count
                            ImprimeLinea(Cadena1, " " _
                                         & STR_PonEspacios(Format(i + 1, ""), Longit, True) & " " _
                                         & STR_PonEspacios(CStr(Estr.ColGruposNudosAtados(i).ColNudosAtados(j).Numero), Longit, True))

                        Next j
                    Next i
                    ImprimeLinea(Cadena1, "")
                End If

                ' *****************
                ' RESULTADOS DE FASE 2
                ' *****************

                If TieneEnvolvente And Estr.EstaCalculada And Not (ModGlobal.Fase = FaseSTR.Fase309_LineaInfluencia) And Not TieneArchivo And Not Estr.HayCombinacionesPDelta() Then

                    ' Results are written only when all conditions hold: TieneEnvolvente, a
                    ' calculated structure, a phase other than the influence-line phase, no case
                    ' with a results file, and no P-delta combinations. The values are unlabelled,
                    ' one per line after five spaces, so a reader must loop in exactly the same
                    ' order.
                    ImprimeLinea(Cadena1, "* RESULTS")

                    ' Displacements are ordered by case, then node, then degree of freedom 1 to
                    ' GDL. Two cases, four nodes and GDL 3 give 24 lines.
                    For i = 1 To Estr.ColEstados.Count
                        For j = 1 To Estr.ColNudos.Count
                            For k = 1 To Estr.GDL
                                ImprimeLinea(Cadena1, "     " _
                                             & Estr.MovimMatr(k, j, i))
                            Next k
                        Next j
                    Next i

                    ' Member forces are written only for the active local components, those where
                    ' OrdL is True. m counts them to give the compacted second index into
                    ' EsfueMatr, and each active component writes the entries with first index 1
                    ' and then 2. With components 1, 2 and 6 active, m takes the values 1 to 3,
                    ' giving 6 lines per member per case.
                    For i = 1 To Estr.ColEstados.Count
                        For j = 1 To Estr.ColBarras.Count
                            m = 0
                            For k = 1 To 6
                                If Estr.OrdL(k) = True Then
                                    m = m + 1
                                    ImprimeLinea(Cadena1, "     " _
                                       & Estr.EsfueMatr(1, m, j, i))
                                    ImprimeLinea(Cadena1, "     " _
                                       & Estr.EsfueMatr(2, m, j, i))
                                End If
                            Next k
                        Next j
                    Next i

                    ' m is reused to hold the reaction count per case, the node count times GDL.
                    ' Ten nodes with GDL 3 give 30 lines per case.
                    m = Estr.ColNudos.Count * Estr.GDL
                    For i = 1 To Estr.ColEstados.Count
                        For j = 1 To m
                            ImprimeLinea(Cadena1, "     " _
                                         & Estr.ReaccMatr(j, i))
                        Next j
                    Next i

                End If

                ' The whole text is written in one call. Only on success are the file name stored
                ' and HayCambios cleared. On failure the function reaches its end and returns the
                ' default Boolean False, without showing a message here.
                If EVROLIN.Sistema.Archivo.GrabarTexto(NombreArchivo, Cadena1) Then
                    Estr.NombreArchivo = NombreArchivo
                    Estr.HayCambios = False
                    Return True
                End If

            Catch ex As Exception
                ' Any exception while building or writing the text is shown here, and the function
                ' then returns the default False.
                MITEVEX.Util.MostrarError(ex)
            Finally
                ' This always runs, so the cursor is reset even on the early empty-name return.
                Cursor.Current = Cursors.Default

            End Try

        End Function

#End Region

    End Class

End Class
