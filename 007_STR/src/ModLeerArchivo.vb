' Loads a structural model from a line-based text file into a ClEstructura. LeerArchivoAscii reads
' the whole file and passes each row through LeeLinea to adjust decimal separators. A row starting
' with "*" names the current section, which LeerComando stores in ActEsf. A row starting with ">"
' lists that section's column names, which LeerComposicion stores in Compo and Max_Compo. Any
' other non-blank row that does not start with "C" is data, sent to the reader for the current
' section. Section and columns persist until the next header, and the readers take fields in
' column order. Derived data is built after the loop.
Imports System.IO
Imports TallaVik
Imports SL.Datos

Module ModLeerArchivo
   ''' <summary>
   ''' The sections a file can contain. LeerComando maps each header text to one member, and the
   ''' main loop's Select picks the row reader from it. Nada is set for unknown headers, so rows
   ''' under such a header match no case and are dropped. Resultados ends reading altogether.
   ''' </summary>
   Public Enum ParteArchivo
         Nada
         Version
         Proyecto
         TipoEstructura
         GradosLibertad
         EsfuerzosResistentes
         Nudos
         Barras
         ApoyosFijos
         ApoyosElasticos
         ApoyosDespla
         TiposEstados
         Acciones
         Combinaciones
         EnvolEstados
         EnvolCombi
         Secciones
         Materiales
         MaterialesUdFuerza
         MaterialesUdLongitud
         Grupos
         DefCortante
         UdFza
         UdLong
         NPI
         AreaTrabajo
         Ejes
         NudosAtados
         PDeltaTolerancia
         PDeltaIteraciones
         Resultados
         Parametros
   End Enum

   Public Function LeerArchivoAscii(ByRef Estr As ClEstructura,
                           Optional ByRef LInfo1 As ToolStripStatusLabel = Nothing,
                           Optional ByRef LInfo2 As ToolStripStatusLabel = Nothing) As Boolean

      ' ActEsf holds the section of the last "*" header. It starts at Nada, the enum's zero value,
      ' so data rows before any header are ignored.
      Dim ActEsf As ParteArchivo
      ' Number of valid names in Compo for the current table. Entries past it may be left over
      ' from a longer earlier header, but no reader loops beyond Max_Compo.
      Dim Max_Compo As Integer
      ' Column names are stored from index 1. LeerComposicion enlarges the array when a header
      ' holds more than 20.
      Dim Compo(20) As String 'dimensionado con 20 pero en 2009 ya hay mas de 20 en cargas
      Dim tipo_estr As Integer
      ' Gdl also serves as a format flag for LeerApoyos. It is 0 when no structure header has been
      ' read, 1 after a legacy STRUCTURE.TYPE value and 2 after STRUCTURE.DOF. Only 1 makes
      ' support rows follow the OrdG numbering.
      Dim Gdl As Integer
      Dim TipoEstrAntiguo As Integer
      Dim i As Integer, j As Integer, k As Integer
      Dim numero_lineas = 0
      Dim TipoDeComando As String
      Dim NumSec As Integer
      ' Counts rows under PROJECT.NAME, so the first five fill TituloProyecto, TituloEstructura,
      ' TituloAutor, TituloSituacion and TituloFecha in that order. Later rows only advance the
      ' counter.
      Dim pProyect As Integer
      ' The 1-based combination or envelope number a row refers to. It is kept between rows, and
      ' within a NAME table the columns after the number column write to the entry it selects.
      Dim NumCargas As Integer
      Dim NumNodosAtados As Integer
      Dim CoefF As Double, CoefM As Double
      Dim vers As String = ""

      Try

         numero_lineas = 0

         ' A missing file is reported and False is returned before the cursor changes or anything
         ' in Estr is filled. The Finally block still runs.
         If Not File.Exists(Estr.NombreArchivo) Then
            MsgBox("Archivo no encontrado" + vbCrLf + Estr.NombreArchivo)
            Return False
         End If

         Cursor.Current = Cursors.WaitCursor

         'Leo las secciones primero así, cuando se lee la de si las Barras puedo coger el 
         'Material de la seccion en vez de ponerle uno por defecto
         Estr.ColSeccion.LeerArchivo(Estr.NombreArchivo)

         ' Sections were already loaded from this same file by ColSeccion.LeerArchivo, so the loop
         ' skips the SECTIONS rows and members can take a section's material. The text is read
         ' whole and CRLF pairs become LF before splitting on LF, so both line-ending styles give
         ' the same rows.
         Dim texto As String = File.ReadAllText(Estr.NombreArchivo)

         'quitar los enter de la linea char a char (evita problemas de CRLF y LF)
         texto = texto.Replace(vbCrLf, vbLf) 'las cambio todas a LF

         Dim lineas As String() = texto.Split(Chr(10))
         ' Each row goes through LeeLinea first, so decimal points in data rows are already
         ' converted to gl_SepDec when the readers parse them. numero_lineas counts every row,
         ' blanks and comments included.
         For Each Linea As String In lineas

            Linea = LeeLinea(Linea)

            numero_lineas = numero_lineas + 1

            Linea = Linea.Replace(vbTab, "  ")  'tabulador

            Dim Primer_Car As String
            ' Only the very first character is tested. A row indented with spaces is therefore
            ' treated as data even if its text then starts with "*" or ">". Tabs were turned into
            ' two spaces just above.
            If Len(Trim(Linea)) > 0 Then
               Primer_Car = Linea.Substring(0, 1)
            Else
               Primer_Car = ""
            End If

            Select Case Primer_Car
               ' Rows whose first character is an upper-case "C" are comments, and blank or
               ' all-space rows are skipped as well.
               Case "C", ""
                  Continue For

               Case "*" 'es un encabezado
                  ' LeerComando sets ActEsf through its ByRef parameter. Once the RESULTS header
                  ' is seen, nothing after it is read.
                  LeerComando(Linea, ActEsf, LInfo1)
                  If ActEsf = ParteArchivo.Resultados Then Exit For
                  Continue For

               Case ">"
                  ' The SECTIONS header row is not parsed, because ColSeccion.LeerArchivo already
                  ' read that table. Compo keeps the previous table's columns while the Secciones
                  ' rows are skipped below.
                  If Not ActEsf = ParteArchivo.Secciones Then
                     LeerComposicion(Linea, ActEsf, Max_Compo, Compo)
                  End If
                  Continue For

               Case Else 'dato "normal"

                  ' Spaces are trimmed so that the first field sits at the start of the row when
                  ' the readers begin taking fields.
                  Linea = Trim(Linea)
                  Select Case ActEsf
                     Case ParteArchivo.Version
                        ' Dashes in the version text become dots. The value is only checked by
                        ' ComprobarVersion after the whole file has been read.
                        vers = Linea.Trim.Replace("-", ".")

                     Case ParteArchivo.Proyecto
                        Select Case pProyect
                           Case 0
                              Estr.TituloProyecto = Linea
                           Case 1
                              Estr.TituloEstructura = Linea
                           Case 2
                              Estr.TituloAutor = Linea
                           Case 3
                              Estr.TituloSituacion = Linea
                           Case 4
                              Estr.TituloFecha = Linea
                        End Select
                        pProyect = pProyect + 1

                     Case ParteArchivo.TipoEstructura
                        ' Legacy files give a single structure type from 1 to 5 instead of the
                        ' STRUCTURE.DOF and STRUCTURE.RELEASES sections. This branch converts it
                        ' into GDL, OrdG (the global number of each of the six components) and
                        ' OrdL flags. For example, type 3 gives GDL 3, numbers components 1, 3 and
                        ' 5 as 1, 2 and 3, and flags those three in OrdL.
                        tipo_estr = VCad(Linea, "").A_Integer
                        Select Case tipo_estr
                           Case 1 To 5 ' comprobamos que sea una unica cifra de 1 a 5 para que no confunda las materiales
                              Gdl = 1
                              TipoEstrAntiguo = tipo_estr
                              Cursor.Current = Cursors.Default
                              MsgBox("El archivo es de una versión anterior de STR. La próxima vez que sea grabado se grabará con el formato de la nueva versión.")
                              Cursor.Current = Cursors.WaitCursor

                              ' Both arrays are cleared first because each case below sets only
                              ' the components it uses; the others must stay at 0 and False.
                              For j = 1 To 6 'inicializo variables
                                 Estr.OrdG(j) = 0
                                 Estr.OrdL(j) = False
                              Next
                              Select Case TipoEstrAntiguo
                                 Case 1  ' Viga 2gdl.G1=1;G3=3
                                    Estr.GDL = 2
                                    Estr.OrdG(1) = 1
                                    Estr.OrdG(3) = 2
                                    Estr.OrdL(1) = True
                                 Case 2
                                    Estr.GDL = 3
                                    Estr.OrdG(1) = 1
                                    Estr.OrdG(2) = 2
                                    Estr.OrdG(3) = 3
                                    Estr.OrdL(1) = True
                                 Case 3
                                    Estr.GDL = 3
                                    Estr.OrdG(1) = 1
                                    Estr.OrdG(3) = 2
                                    Estr.OrdG(5) = 3
                                    Estr.OrdL(1) = True
                                    Estr.OrdL(3) = True
                                    Estr.OrdL(5) = True
                                 Case 4  ' Porticos 3D
                                    Estr.GDL = 6
                                    For n = 1 To 6
                                       Estr.OrdG(n) = n
                                       Estr.OrdL(n) = True
                                    Next n
                                 Case 5 ' Porticos 2D plano x-y
                                    Estr.GDL = 3
                                    Estr.OrdG(3) = 1
                                    Estr.OrdG(4) = 2
                                    Estr.OrdG(5) = 3
                                    Estr.OrdL(3) = True
                                    Estr.OrdL(4) = True
                                    Estr.OrdL(5) = True
                              End Select
                           ' Any other type value stops the whole read with False. Whatever has
                           ' already been stored in Estr is left in place.
                           Case Else
                              MsgBox("El tipo de estructura debe ser un numero de 1 a 5. " &
                                     "No puedo seguir leyendo el archivo.")
                              Return False
                        End Select

                     Case ParteArchivo.GradosLibertad
                        ' New-format row with six integers, one per component. Each nonzero value
                        ' is that component's global number and also counts toward GDL, so "1 2 0
                        ' 0 0 3" gives GDL 3. Setting Gdl to 2 tells LeerApoyos to read six values
                        ' per support row.
                        Estr.GDL = 0
                        Gdl = 2
                        For ng = 1 To 6 ' numerado global
                           Dim NumGdlGlobal As Integer = VCad(Linea, "").A_Integer
                           Estr.OrdG(ng) = NumGdlGlobal
                           If NumGdlGlobal Then Estr.GDL += 1
                        Next

                     Case ParteArchivo.EsfuerzosResistentes
                        ' Six integers; any nonzero value sets OrdL for that component, and zero
                        ' clears it.
                        For n = 1 To 6
                           Dim r = VCad(Linea, "").A_Integer
                           Estr.OrdL(n) = If(r, True, False)
                        Next

                     Case ParteArchivo.DefCortante
                        'Si es 1 Usará la deformación por cortante
                        Estr.UsarDefCortante = If(Linea.A_Integer, True, False)

                     Case ParteArchivo.UdFza
                        Estr.Ud_Fza = Trim(Linea)
                     Case ParteArchivo.UdLong
                        Estr.Ud_Longitud = Trim(Linea)
                     Case ParteArchivo.NPI
                        Estr.NPI = Trim(Linea).A_Integer

                     Case ParteArchivo.Parametros
                        ' Parameters are stored as a name plus expression text. The node
                        ' coordinates read below are evaluated against this list only after the
                        ' whole file has been read.
                        LeerParametro(Estr, Linea)

                     Case ParteArchivo.Nudos
                        'leemos las coordenadas de los nudos
                        LeerCoordNudos(Estr, Linea, Compo, Max_Compo, LInfo2)

                     Case ParteArchivo.Barras
                        'leemos la conexión de las barras
                        LeerConexionBarras(Estr, Linea, Compo, Max_Compo, LInfo2)

                     Case ParteArchivo.ApoyosFijos
                        ' Only the fixed-support section updates the status label. Gdl and
                        ' TipoEstrAntiguo are passed so that LeerApoyos knows whether the rows use
                        ' the legacy numbering.
                        If Not LInfo1 Is Nothing Then LInfo1.Text = "Reading Supports"
                        LeerApoyos(Estr, Linea, 0, Gdl, TipoEstrAntiguo)

                     Case ParteArchivo.ApoyosElasticos 'elasticos
                        LeerApoyos(Estr, Linea, 1, Gdl, TipoEstrAntiguo)

                     Case ParteArchivo.ApoyosDespla 'desplazados
                        LeerApoyos(Estr, Linea, 2, Gdl, TipoEstrAntiguo)

                     Case ParteArchivo.Acciones
                        'leemos los estados
                        If Compo(2) = "NAME" Then
                           ' The LOADS section holds two kinds of table. When the second column is
                           ' NAME, rows define load cases; otherwise rows are loads assigned to
                           ' cases. A new ">" header inside the section switches between the two.
                           LeerEstado(Estr, Linea, Compo, Max_Compo, LInfo2)
                        Else
                           LeerCarga(Estr, Linea, Compo, Max_Compo)
                        End If

                     Case ParteArchivo.Secciones
                        'Las Leo antes (tenerlo en cuenta a la hora de escribir archivos)

                     Case ParteArchivo.Materiales

                     Case ParteArchivo.Combinaciones
                        ' Combination tables come in the same two shapes. A NAME second column
                        ' defines combinations, while a CASE or ENVOL second column makes each row
                        ' add one element to a combination.
                        Select Case Compo(2)
                           Case "NAME"
                              For l = 1 To Max_Compo
                                 Select Case Compo(l)
                                    Case "COMBI"
                                       NumCargas = VCad(Linea, "").A_Integer
                                       ' A number above the current count adds exactly one blank
                                       ' combination and points NumCargas at it. A larger jump
                                       ' also shows a message, and the row still fills the newly
                                       ' added entry. For example, with 2 combinations, a row
                                       ' numbered 5 creates and fills entry 3.
                                       If NumCargas > Estr.ColCombi.Count Then
                                          If NumCargas > Estr.ColCombi.Count + 1 Then
                                             MsgBox("Error leyendo combinaciones")
                                          End If
                                          Estr.ColCombi.Add("", False, False, "")
                                          NumCargas = Estr.ColCombi.Count
                                       End If
                                    Case "NAME"
                                       Estr.ColCombi(NumCargas).Nombre = VCad(Linea, "")
                                    Case "DIM_COLUMNS"
                                       Estr.ColCombi(NumCargas).DimSoportes = VCad(Linea, "").A_Integer
                                    Case "DIM_FOUNDATION"
                                       Estr.ColCombi(NumCargas).DimZapatas = VCad(Linea, "").A_Integer
                                    Case "TYPE"
                                       Estr.ColCombi(NumCargas).TipoCombinacion = VCad(Linea, "")
                                       Select Case Estr.ColCombi(NumCargas).TipoCombinacion
                                          ' Single-letter types get the "ELU-" prefix, so "P"
                                          ' becomes "ELU-P". Any other text is kept exactly as
                                          ' read.
                                          Case "P", "T", "A", "S"
                                             Estr.ColCombi(NumCargas).TipoCombinacion = "ELU-" + Estr.ColCombi(NumCargas).TipoCombinacion
                                       End Select
                                    Case "PDELTA"
                                       ' Any nonzero value turns on second-order calculation for
                                       ' this combination.
                                       Estr.ColCombi(NumCargas).CalcularSegundoOrden = If(VCad(Linea, "").A_Double = 0, False, True)
                                 End Select
                              Next l

                           Case "CASE", "ENVOL"
                              NumCargas = VCad(Linea, "").A_Integer
                              If NumCargas > Estr.ColCombi.Count Then
                                 If NumCargas > Estr.ColCombi.Count + 1 Then
                                    MsgBox("Error leyendo combinaciones")
                                 End If
                                 Estr.ColCombi.Add("", False, False, "")
                                 NumCargas = Estr.ColCombi.Count
                              End If
                              ' k is the element kind passed to ColCombiElem.Add: 0 for a CASE
                              ' table and 1 for an ENVOL table. After the combination number, the
                              ' row must give the case or envelope number, the coefficient and a
                              ' P-delta flag, in that order.
                              If Compo(2) = "CASE" Then
                                 k = 0
                              Else
                                 k = 1
                              End If
                              Dim CodEstado = VCad(Linea, "").A_Integer
                              Dim Coef = VCad(Linea, "").A_Double
                              Dim bPDelta As Boolean = If(VCad(Linea, "").A_Integer, True, False)
                              Estr.ColCombi(NumCargas).ColCombiElem.Add(k, CodEstado, Coef, bPDelta, "")
                        End Select

                     Case ParteArchivo.EnvolEstados
                        ' With a NAME column, rows define envelopes. Otherwise each row gives the
                        ' envelope number, a case number and a flag, and the case is added to the
                        ' envelope only when the flag is nonzero.
                        If Compo(2) = "NAME" Then
                           For l = 1 To Max_Compo
                              Select Case Compo(l)
                                 Case "ENVOL"
                                    NumCargas = VCad(Linea, "").A_Integer
                                    If NumCargas > Estr.ColEnvol.Count Then
                                       Estr.ColEnvol.Add("", False, False, "")
                                    End If
                                 Case "NAME"
                                    Estr.ColEnvol(NumCargas).Nombre = VCad(Linea, "")
                                 Case "TYPE"
                                    ' TYPE is taken from whatever remains of the row, so it must
                                    ' be the last column. A nonzero value sets
                                    ' EstadosNoExcluyentes.
                                    Estr.ColEnvol(NumCargas).EstadosNoExcluyentes = If(Linea.A_Double = 0, False, True)
                              End Select
                           Next l
                        Else
                           NumCargas = VCad(Linea, "").A_Integer
                           If NumCargas > Estr.ColEnvol.Count Then
                              Estr.ColEnvol.Add("", False, False, "")
                           End If
                           Dim ne As Integer = VCad(Linea, "").A_Integer
                           If VCad(Linea, "").A_Double <> 0 Then
                              Dim Elem As New CEnvolElem
                              Elem.Estado = ne
                              Estr.ColEnvol(NumCargas).ColEnvolElem.Add(Elem)
                           End If
                        End If

                     Case ParteArchivo.EnvolCombi
                        If Compo(2) = "NAME" Then
                           For l = 1 To Max_Compo
                              Select Case Compo(l)
                                 Case "ENV_CO"
                                    NumCargas = VCad(Linea, "").A_Integer
                                    If NumCargas > Estr.ColCEnvComb.Count Then
                                       Estr.ColCEnvComb.Add("", False, False, "")
                                    End If
                                 Case "NAME"
                                    ' NAME takes the rest of the row with its spaces, so it must
                                    ' be the last column.
                                    Estr.ColCEnvComb(NumCargas).Nombre = Linea
                              End Select
                           Next l
                        Else
                           ' Element rows give the envelope number, a combination number and a
                           ' flag. The combination is added only when the flag is nonzero.
                           ' Numbering gaps get the same one-step growth and message as
                           ' combinations.
                           NumCargas = VCad(Linea, "").A_Integer
                           If NumCargas > Estr.ColCEnvComb.Count Then
                              If NumCargas > Estr.ColCEnvComb.Count + 1 Then
                                 MsgBox("ERROR leyendo numeración de envolventes de combinaciones")
                              End If
                              Estr.ColCEnvComb.Add("", False, False, "")
                              NumCargas = Estr.ColCEnvComb.Count
                           End If
                           Dim ne As Integer = VCad(Linea, "").A_Integer
                           If Not VCad(Linea, "").A_Double = 0 Then
                              Estr.ColCEnvComb(NumCargas).ColCEnvCombElem.Add(ne, "")
                           End If
                        End If

                     Case ParteArchivo.Grupos
                        LeerGrupo(Estr, Linea, Compo, Max_Compo)

                     Case ParteArchivo.NudosAtados
                        LeerGrupoNudosAtados(Estr, Linea, Compo, Max_Compo)

                     Case ParteArchivo.AreaTrabajo
                        ' Work-area rows give two text fields and then two numbers. The collection
                        ' key is the second field followed by the first.
                        Dim Arch = Trim(VCad(Linea, ""))
                        Dim Pln = Trim(VCad(Linea, ""))
                        Dim x = VCad(Linea, "").A_Double
                        Dim y = VCad(Linea, "").A_Double
                        Estr.ColPlanosTrabajo.Add(Arch, Pln, x, y, Pln + Arch)

                     Case ParteArchivo.Ejes
                        ' Reference-axis rows must give their fields in this order: name, plane,
                        ' whole/part flag (nonzero means whole), first and last coordinate, then
                        ' V1, W1, V2 and W2.
                        Dim Nombre = Trim(VCad(Linea, ""))
                        Dim Plano = Trim(VCad(Linea, ""))
                        Dim Todo As Boolean = Trim(VCad(Linea, "")).A_Double <> 0  ' Mostrar entero o partes
                        Dim Desde = Trim(VCad(Linea, "")).A_Double        ' Primer coordenada
                        Dim Hasta = Trim(VCad(Linea, "")).A_Double        ' Ultima coordenada
                        Dim V1 = Trim(VCad(Linea, "")).A_Double
                        Dim W1 = Trim(VCad(Linea, "")).A_Double
                        Dim V2 = Trim(VCad(Linea, "")).A_Double
                        Dim W2 = Trim(VCad(Linea, "")).A_Double
                        Dim e As New CEje
                        e.Nombre = Nombre
                        e.Plano = Plano
                        e.Desde = Desde
                        e.Hasta = Hasta
                        e.Todo = Todo
                        e.V1 = V1
                        e.V2 = V2
                        e.W1 = W1
                        e.W2 = W2
                        Estr.ColEjes.Add(e)

                     Case ParteArchivo.TiposEstados
                        LeerTiposEstados(Estr, Linea, Compo, Max_Compo)

                     Case ParteArchivo.PDeltaTolerancia
                        ' One value per row. A later row in the same section overwrites an earlier
                        ' one.
                        Estr.Tolerancia2Orden = Trim(Linea).A_Double

                     Case ParteArchivo.PDeltaIteraciones
                        Estr.MaxIteraciones2Orden = Trim(Linea).A_Integer
                  End Select

            End Select
         Next

         'COMPROBAR QUE LA VERSION SEA CORRECTA
         ModSubs.ComprobarVersion(vers, False, False)
         ' These steps run only when the loop finishes without an early return or exception. The
         ' fixed 3D view defaults below replace whatever the view held before: scales 1, 0.5 and
         ' 1, Alfa3D 0 and Beta3D π/4 (45 degrees).
         Estr.ColocaChis()
         Estr.VA.escalaX3D = 1
         Estr.VA.escalaY3D = 0.5
         Estr.VA.escalaZ3D = 1
         Estr.VA.Alfa3D = 0
         Estr.VA.Beta3D = Math.PI / 4

         ' Node coordinates were stored as text while reading. They are evaluated here, once the
         ' parameter list is complete and no matter where the PARAMETERS section appeared in the
         ' file.
         Estr.ColNudos.EvaluarCoodenadas(Estr.Parametros, Estr.VA)

         'Calculo las alineaciones de barras:
         Estr.ColBarras.CalcularAlineaciones(Estr)

         ' A zero EscalaX gets 200; a nonzero value is kept.
         If Estr.VA.EscalaX = 0 Then
            Estr.VA.EscalaX = 200
         End If

         ' Marks the freshly loaded model as unchanged.
         Estr.HayCambios = False

         Return True

      Catch ex As Exception
         ' The error is shown and control leaves the Try without a Return, so the function yields
         ' Boolean's default, False.
         MITEVEX.Util.MostrarError(ex, "")
      Finally
         ' The wait cursor is reset on success, on failure and on the early return for a missing
         ' file.
         Cursor.Current = Cursors.Default
      End Try

   End Function

   ''' <summary>
   ''' Splits a PARAMETERS row into its first field (the name) and the rest of the row, which
   ''' becomes the expression text unchanged. Blank rows, or rows whose first field is empty, add
   ''' nothing. Estr.Parametros is created on the first parameter.
   ''' </summary>
   Private Sub LeerParametro(ByRef Estr As ClEstructura, ByVal Linea As String)

      Try
         If Linea <> "" Then
            Linea = Linea.Trim
            If Linea <> "" Then
               Dim p As String = VCad(Linea, "")
               If p <> "" Then
                  Dim param As New CParametro()
                  param.Parametro = p
                  param.Expresion = Linea
                  If Estr.Parametros Is Nothing Then Estr.Parametros = New List(Of CParametro)
                  Estr.Parametros.Add(param)
               End If
            End If
         End If
      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Builds one node from a NODES row by matching each name in Compo to the next field. X, Y and Z
   ''' are kept as text and stay empty when their column is absent. The NODE number is expected to
   ''' equal the count plus 1. Any other number only shows a message, and the node is still appended
   ''' at the next position.
   ''' </summary>
   Private Sub LeerCoordNudos(ByRef Estr As ClEstructura, ByVal Linea As String, ByVal Compo() As String,
                              ByVal Max_Compo As Integer, Optional ByRef LInfo As ToolStripStatusLabel = Nothing)

      Try
         Dim num As Integer, x As String, y As String, z As String = ""
         x = ""
         y = ""
         z = ""

         For i = 1 To Max_Compo
            Select Case Compo(i)
               Case "NODE"
                  num = VCad(Linea, "").A_Integer
                  If LInfo IsNot Nothing Then LInfo.Text = Format(num)
                  If Not num = Estr.ColNudos.Count + 1 Then
                     MsgBox("La numeración de nudos no es correcta")
                  End If
               Case "X"
                  x = VCad(Linea, "")
               Case "Y"
                  y = VCad(Linea, "")
               Case "Z"
                  z = VCad(Linea, "")
            End Select
         Next i

         Estr.ColNudos.Add(x, y, z, Estr, "", 0)

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Reads one CASES_TYPES row. The TYPE field is passed both as the first argument and as the
   ''' last (key) argument to ColTiposEstado.Add. DEF text is converted by ClTipoEstado.DimeTipo,
   ''' and absent CHI columns give 0. Returns True after adding; if anything throws, the error is
   ''' shown and the default False is returned.
   ''' </summary>
   Private Function LeerTiposEstados(ByRef Estr As ClEstructura, ByVal Linea As String, ByVal Compo() As String,
                              ByVal Max_Compo As Integer) As Boolean


      Try
         Dim name As String = "", nomtipo As String = ""
         Dim chi0 As Double, chi1 As Double, chi2 As Double
         Dim Tipo As ClTipoEstado.TiposEstado

         For i = 1 To Max_Compo
            Select Case Compo(i)
               Case "TYPE"
                  name = VCad(Linea, "")
               Case "NAME"
                  nomtipo = VCad(Linea, "")
               Case "DEF"
                  Dim t = VCad(Linea, "")
                  Tipo = ClTipoEstado.DimeTipo(t)
               Case "CHI0"
                  chi0 = VCad(Linea, "").A_Double
               Case "CHI1"
                  chi1 = VCad(Linea, "").A_Double
               Case "CHI2"
                  chi2 = VCad(Linea, "").A_Double
            End Select
         Next i

         Estr.ColTiposEstado.Add(name, nomtipo, chi0, chi1, chi2, Tipo, name)

         Return True

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Function

   ''' <summary>
   ''' Reads one row of a loads table. Each column in Compo takes the next field, so a column with
   ''' no matching case consumes nothing and shifts the fields after it. A row can hold nodal
   ''' components and one member load. The member load is added after all columns are read, plus a
   ''' prestress load when that column appears.
   ''' </summary>
   Private Sub LeerCarga(ByRef Estr As ClEstructura, ByVal Linea As String, ByVal Compo() As String,
                         ByVal Max_Compo As Integer)

      Dim bPrint As Boolean
      Dim EP As Integer
      Dim Lin As Integer
      Dim r As Integer
      Dim TipoCarga As CCargaBarra.TiposCarga
      Try
         Dim Valor As Double
         Dim Componente As Integer
         Dim l1 As Integer
         Dim Nombre As String = ""
         Dim Nombre2 As String = ""
         Dim Dist As String = ""
         Dim L1s As String = ""
         Dim L2s As String = ""
         Dim X1s As String = ""
         Dim X2s As String = ""
         Dim Z1s As String = ""
         Dim Z2s As String = ""

         For i = 1 To Max_Compo
            Select Case Compo(i)
               Case "CASE"
                  EP = VCad(Linea, "").A_Integer
                  If EP > Estr.ColEstados.Count Then
                     ' Missing cases are created up to EP, so loads may refer to a case number
                     ' before that case's definition row.
                     While EP > Estr.ColEstados.Count
                        Estr.ColEstados.Add(Estr, "", "")
                     End While
                  End If
                  Componente = 0
               Case "PX"
                  Valor = VCad(Linea, "").A_Double
                  ' PX, PY and PZ add components 1 to 3, and MX, MY and MZ add components 4 to 6.
                  ' Each one adds a separate nodal load to the case.
                  Estr.ColEstados(EP).ColCargasNudo.Add(Valor, 1, 0, "")
                  Componente = 1
               Case "PY"
                  Valor = VCad(Linea, "").A_Double
                  Estr.ColEstados(EP).ColCargasNudo.Add(Valor, 2, 0, "")
                  Componente = 2
               Case "PZ"
                  Valor = VCad(Linea, "").A_Double
                  Estr.ColEstados(EP).ColCargasNudo.Add(Valor, 3, 0, "")
                  Componente = 3
               Case "MX"
                  Valor = VCad(Linea, "").A_Double
                  Estr.ColEstados(EP).ColCargasNudo.Add(Valor, 4, 0, "")
                  Componente = 4
               Case "MY"
                  Valor = VCad(Linea, "").A_Double
                  Estr.ColEstados(EP).ColCargasNudo.Add(Valor, 5, 0, "")
                  Componente = 5
               Case "MZ"
                  Valor = VCad(Linea, "").A_Double
                  Estr.ColEstados(EP).ColCargasNudo.Add(Valor, 6, 0, "")
                  Componente = 6
               Case "NODE"
                  ' NODE sets the node of the last nodal load in the case, so it must follow the
                  ' component column. If a row has several components, only the last one gets the
                  ' node.
                  l1 = Estr.ColEstados(EP).ColCargasNudo.Count
                  Estr.ColEstados(EP).ColCargasNudo(l1).Nudo = VCad(Linea, "").A_Integer

               ' Each load-type column stores its text in Nombre and fixes TipoCarga. If a row had
               ' several such columns, the last one would win.
               Case "P-LOAD"
                  Nombre = VCad(Linea, "")
                  TipoCarga = CCargaBarra.TiposCarga.Puntual
               Case "SPAN-LOAD"
                  Nombre = VCad(Linea, "")
                  TipoCarga = CCargaBarra.TiposCarga.Uniforme
               Case "SUP-LOAD"
                  Nombre = VCad(Linea, "")
                  TipoCarga = CCargaBarra.TiposCarga.Superficial
               Case "SUP-LOAD2"
                  Nombre = VCad(Linea, "")
                  TipoCarga = CCargaBarra.TiposCarga.SuperficialEnParte
               Case "SPAN-LOAD2"
                  Nombre = VCad(Linea, "")
                  TipoCarga = CCargaBarra.TiposCarga.UniformeEnParte
               Case "TEMP"
                  Nombre = VCad(Linea, "")
                  TipoCarga = CCargaBarra.TiposCarga.Termica
               Case "PRESTRESS"
                  ' The PRESTRESS field is kept in Nombre and is passed as a number
                  ' (Nombre.A_Double) in the prestress load added after the loop.
                  bPrint = True 'lo utilizo para avisar de que es pretensado
                  Nombre = VCad(Linea, "")
               Case "TRAP_LOAD1"
                  Nombre = VCad(Linea, "")
                  TipoCarga = CCargaBarra.TiposCarga.Trapecial
               Case "TRAP_LOAD2"
                  Nombre2 = VCad(Linea, "")

               Case "MEMBER"
                  Lin = VCad(Linea, "").A_Integer
               Case "DISTANCE"
                  Dist = VCad(Linea, "")
               Case "DIRECTION"
                  r = VCad(Linea, "").A_Integer
               Case "L1"
                  L1s = VCad(Linea, "")
               Case "L2"
                  L2s = VCad(Linea, "")
               Case "X1"
                  X1s = VCad(Linea, "")
               Case "X2"
                  X2s = VCad(Linea, "")
               Case "Z1"
                  Z1s = VCad(Linea, "")
               Case "Z2"
                  Z2s = VCad(Linea, "")
            End Select
         Next i

         ' The load type decides which extra texts are passed. Point loads get DISTANCE, partial
         ' and trapezoidal loads get L1 and L2, trapezoidal loads also get TRAP_LOAD2 as a second
         ' value, and the rest get empty strings. Every type receives the member Lin and the
         ' direction r.
         Select Case TipoCarga
            Case CCargaBarra.TiposCarga.Puntual
               Estr.ColEstados(EP).ColCargasBarra.Add(Estr, Lin, r, CCargaBarra.TiposCarga.Puntual, Nombre, "", Dist, "", 0, "")
            Case CCargaBarra.TiposCarga.Uniforme
               Estr.ColEstados(EP).ColCargasBarra.Add(Estr, Lin, r, CCargaBarra.TiposCarga.Uniforme, Nombre, "", "", "", 0, "")
            Case CCargaBarra.TiposCarga.UniformeEnParte
               Estr.ColEstados(EP).ColCargasBarra.Add(Estr, Lin, r, CCargaBarra.TiposCarga.UniformeEnParte, Nombre, "", L1s, L2s, 0, "")
            Case CCargaBarra.TiposCarga.Termica
               Estr.ColEstados(EP).ColCargasBarra.Add(Estr, Lin, r, CCargaBarra.TiposCarga.Termica, Nombre, "", "", "", 0, "")
            Case CCargaBarra.TiposCarga.Trapecial
               Estr.ColEstados(EP).ColCargasBarra.Add(Estr, Lin, r, CCargaBarra.TiposCarga.Trapecial, Nombre, Nombre2, L1s, L2s, 0, "")
            Case CCargaBarra.TiposCarga.Superficial
               Estr.ColEstados(EP).ColCargasBarra.Add(Estr, Lin, r, CCargaBarra.TiposCarga.Superficial, Nombre, "", "", "", 0, "")
            Case CCargaBarra.TiposCarga.SuperficialEnParte
               Estr.ColEstados(EP).ColCargasBarra.Add(Estr, Lin, r, CCargaBarra.TiposCarga.SuperficialEnParte, Nombre, "", L1s, L2s, 0, "")
         End Select

         If bPrint Then
            ' The prestress load uses direction 0 and passes the X2, Z2, X1 and Z1 texts in that
            ' order.
            Estr.ColEstados(EP).ColCargasBarra.Add(Estr, Lin, 0, CCargaBarra.TiposCarga.Pretensado, X2s, Z2s, X1s, Z1s, Nombre.A_Double, "")
         End If

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Maps the text after "*" (trimmed, exact and case-sensitive) to a section. Both spellings of
   ''' the envelope headers lead to the same section. An unknown header shows a message and sets
   ''' Nada, so its rows are ignored. Some sections also update the status label.
   ''' </summary>
   Private Sub LeerComando(ByVal Linea As String, ByRef Parte As ParteArchivo, Optional ByRef LInfo As ToolStripStatusLabel = Nothing)

      Try
         Dim Resp As String = ""

         Linea = Linea.Substring(1).Trim

         Select Case Linea
            Case "STR.VERSION"
               Parte = ParteArchivo.Version

            Case "PROJECT.NAME"
               Parte = ParteArchivo.Proyecto

            Case "STRUCTURE.TYPE"
               Parte = ParteArchivo.TipoEstructura

            Case "PARAMETERS"
               Parte = ParteArchivo.Parametros

            Case "NODES"
               Parte = ParteArchivo.Nudos
               Resp = "Reading Nodes"

            Case "MEMBERS"
               Parte = ParteArchivo.Barras
               Resp = "Reading Members"

            Case "FIXED.SUPPORTS"
               Parte = ParteArchivo.ApoyosFijos

            Case "ELASTIC.SUPPORTS"
               Parte = ParteArchivo.ApoyosElasticos

            Case "FIXED.DISPL.SUPPORTS"
               Parte = ParteArchivo.ApoyosDespla

            Case "LOADS"
               Parte = ParteArchivo.Acciones
               Resp = "Reading Loading Cases"

            Case "SECTIONS"
               Parte = ParteArchivo.Secciones
               Resp = "Reading Sections"

            Case "MATERIALS"
               Parte = ParteArchivo.Materiales
               Resp = "Reading Materials"

            Case "MATERIALS.FORCE_UNIT"
               Parte = ParteArchivo.MaterialesUdFuerza

            Case "MATERIALS.LENGHT_UNIT"
               Parte = ParteArchivo.MaterialesUdLongitud

            Case "COMBINATIONS"
               Parte = ParteArchivo.Combinaciones
               Resp = "Reading Combinations"

            Case "ENVOLVENTES", "CASES.ENVELOPES"
               Parte = ParteArchivo.EnvolEstados
               Resp = "Reading Envelopes"

            Case "COMBI_ENVOL", "COMBI.ENVELOPES"
               Parte = ParteArchivo.EnvolCombi

            Case "RESULTS"
               Parte = ParteArchivo.Resultados
               Resp = "Reading Results"

            Case "GROUPS"
               Parte = ParteArchivo.Grupos
               Resp = "Reading Groups"

            Case "STRUCTURE.DOF"
               Parte = ParteArchivo.GradosLibertad

            Case "STRUCTURE.RELEASES"
               Parte = ParteArchivo.EsfuerzosResistentes

            Case "STRUCTURE.SHEAR_DEFORMATION"
               Parte = ParteArchivo.DefCortante

            Case "STRUCTURE.FORCE_UNIT"
               Parte = ParteArchivo.UdFza

            Case "STRUCTURE.LENGHT_UNIT"
               Parte = ParteArchivo.UdLong

            Case "STRUCTURE.N_MEMBER_DIVISIONS"
               Parte = ParteArchivo.NPI

            Case "WORK_AREA"
               Parte = ParteArchivo.AreaTrabajo

            Case "REFERENCES"
               Parte = ParteArchivo.Ejes

            Case "TIED_NODES"
               Parte = ParteArchivo.NudosAtados

            Case "CASES_TYPES"
               Parte = ParteArchivo.TiposEstados

            Case "STRUCTURE.PDELTA_TOLERANCE"
               Parte = ParteArchivo.PDeltaTolerancia

            Case "STRUCTURE.PDELTA_MAX_ITERATIONS"
               Parte = ParteArchivo.PDeltaIteraciones

            Case Else
               Dim Lin = " - " & Linea & "  ?????. "
               MsgBox("LINEA: " & Lin + " Será ignorado.")
               Parte = ParteArchivo.Nada
         End Select

         If Not Resp = "" Then
            If Not LInfo Is Nothing Then LInfo.Text = Resp
         End If

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Turns a "&gt;" row into column names, upper-cased and stored in Compo from index 1, and sets
   ''' Max_Compo to how many there are. Only table sections are parsed. Support and unit sections
   ''' have positional rows, so for them Compo is left as it was.
   ''' </summary>
   Private Sub LeerComposicion(ByVal Linea As String, ByVal Parte As ParteArchivo,
                               ByRef Max_Compo As Integer, ByRef Compo() As String)

      Dim Lin As String

      Dim i As Integer

      Try
         If Linea = "" Then
            MsgBox("Linea de comnados '>' incorrecta. Parte:" + Parte.ToString)
            Exit Sub
         End If

         Linea = Linea.Substring(1).Trim

         Select Case Parte
            Case ParteArchivo.Nudos, ParteArchivo.Barras, ParteArchivo.TiposEstados,
                 ParteArchivo.Acciones, ParteArchivo.Combinaciones,
                 ParteArchivo.EnvolEstados, ParteArchivo.EnvolCombi,
                 ParteArchivo.Secciones, ParteArchivo.Materiales, ParteArchivo.Grupos,
                 ParteArchivo.NudosAtados

               'los item separados por espacios (uno o mas)

               i = 1
               Do
                  Lin = VCad(Linea, "")
                  If Lin = "" Then Exit Do
                  Lin = UCase(Lin)

                  ' The known names serve only to warn about unknown ones. Every name, known or
                  ' not, is stored, and a reader with no case for a name takes no field for it.
                  Select Case Lin
                     Case "NODE", "X", "Y", "Z"

                     Case "MEMBER", "FROM", "TO", "SECTION", "MATERIAL", "PIN", "INCL", "NOMBRE", "NAME", "KR_I"

                     Case "A", "I1", "I2", "J", "IY", "IZ", "JX"

                     Case "E", "RO", "MU", "TERM", "G"

                     Case "CASE", "PX", "PY", "PZ", "MX", "MY", "MZ"

                     Case "P-LOAD", "SPAN-LOAD", "DISTANCE", "DIRECTION"

                     Case "COMBI", "COEF", "PDELTA"

                     Case "ENVOL", "INCLUDE"

                     Case "ENV_CO"

                     Case "SPAN-LOAD2", "L1", "L2"

                     Case "TEMP", "FILE"

                     Case "PRESTRESS", "X1", "Z1", "X2", "Z2"

                     Case "TRAP_LOAD1", "TRAP_LOAD2", "SUP-LOAD", "SUP-LOAD2"

                     Case "GROUP", "NUMERO", "TIPO"

                     Case "TRIB_WIDTH", "TYPE", "BETAY", "BETAZ", "NN_EXC", "PN_EXC"

                     Case "DIM_COLUMNS", "DIM_FOUNDATION"

                     Case "PLANE", "INI_COORD", "FINAL_COORD", "ID"

                     Case "H_MIN", "H_MAX", "ALL", "V1", "W1", "V2", "W2"

                     Case "DEF", "CHI0", "CHI1", "CHI2", "MAIN"

                     Case "F", "GAMMA", "J1", "J2", "COLOR", "T-C", "FC", "FT", "EPS_U_T", "EPS_U_C", "GAMMA_ACC"

                     Case Else
                        Dim lin2 = "   : " & Lin
                        MsgBox("Error leyendo linea " & lin2)
                  End Select
                  ' Compo grows one slot at a time once a header is longer than the array. Because
                  ' Compo is ByRef, the enlarged array replaces the caller's, so later headers
                  ' reuse the larger size.
                  If i > UBound(Compo) Then ReDim Preserve Compo(i)
                  Compo(i) = Lin
                  Max_Compo = i
                  i = i + 1
               Loop

            Case ParteArchivo.ApoyosFijos
            Case ParteArchivo.ApoyosElasticos
            Case ParteArchivo.ApoyosDespla
            Case ParteArchivo.MaterialesUdFuerza

            Case ParteArchivo.MaterialesUdLongitud

         End Select

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Builds one member from a MEMBERS row. Absent numeric columns give 0, except KrI, which
   ''' defaults to 1. A "-" in NAME or TYPE means empty. Member numbers are expected to run
   ''' consecutively from 1; a mismatch only shows a message, and the member is still appended.
   ''' </summary>
   Private Sub LeerConexionBarras(ByRef Estr As ClEstructura, ByVal Linea As String, ByVal Compo() As String,
                                  ByVal Max_Compo As Integer, Optional ByRef LInfo As ToolStripStatusLabel = Nothing)

      Dim i As Integer, num As Integer
      Dim NudoI As Integer, NudoJ As Integer, NumSeccion As Integer, NumMaterial As Integer, Articulacion As Integer
      Dim Inclinacion As Double, AnchoTributario As Double
      Dim NombreBarra As String = "", TipoBarra As String = ""
      Dim BetaY As Double, BetaZ As Double
      Dim KrI As Double = 1
      Dim ExcNN As Double, ExcPN As Double

      Try
         For i = 1 To Max_Compo
            Select Case Compo(i)
               Case "MEMBER"
                  num = VCad(Linea, "").A_Integer
                  If LInfo IsNot Nothing Then LInfo.Text = Format(num)
                  If Not num = Estr.ColBarras.Count + 1 Then
                     MsgBox("La numeración de las barras no es correcta.")
                  End If
               Case "FROM"
                  NudoI = VCad(Linea, "").A_Integer
               Case "TO"
                  NudoJ = VCad(Linea, "").A_Integer
               Case "SECTION"
                  NumSeccion = VCad(Linea, "").A_Integer
               Case "MATERIAL"
                  NumMaterial = VCad(Linea, "").A_Integer
               Case "PIN"
                  Articulacion = VCad(Linea, "").A_Integer
               Case "INCL"
                  Inclinacion = VCad(Linea, "").A_Double
               Case "TRIB_WIDTH"
                  AnchoTributario = VCad(Linea, "").A_Double
               Case "NAME"
                  NombreBarra = VCad(Linea, "")
                  If NombreBarra = "-" Then NombreBarra = ""   'hay tablas viejas con guion en vez de espacio en blanco
               Case "TYPE"
                  TipoBarra = VCad(Linea, "")
                  If TipoBarra = "-" Then TipoBarra = ""   'hay tablas viejas con guion en vez de espacio en blanco
               Case "BETAY"
                  BetaY = VCad(Linea, "").A_Double
               Case "BETAZ"
                  BetaZ = VCad(Linea, "").A_Double
               Case "NN_EXC"
                  ExcNN = VCad(Linea, "").A_Double
               Case "PN_EXC"
                  ExcPN = VCad(Linea, "").A_Double
               Case "KR_I"
                  KrI = VCad(Linea, "").A_Double
            End Select
         Next i

         Estr.ColBarras.Add(NudoI, NudoJ, NumSeccion, NumMaterial, Articulacion, Inclinacion, AnchoTributario, NombreBarra, TipoBarra,
                            BetaY, BetaZ, ExcNN, ExcPN, KrI, "")

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Reads TIED_NODES rows. GROUP is 1-based in the file and turned into the 0-based index Num, so
   ''' group 2 is index 1. A NAME column takes the rest of the row as the name and appends a group,
   ''' warning when Num is not the next index. A NODE value above 0 adds that node to group Num.
   ''' </summary>
   Private Sub LeerGrupoNudosAtados(ByRef Estr As ClEstructura, ByVal Linea As String, ByVal Compo() As String,
                                    ByVal Max_Compo As Integer)

      Dim Num As Integer, nATADOS As Integer

      Try
         For i = 1 To Max_Compo
            Select Case Compo(i)
               Case "GROUP"
                  Num = VCad(Linea, "").A_Integer - 1  'La numeración de los grupos empieza en 1 pero en el vector es como si empezara en 0.
               Case "NAME"
                  If Num = Estr.ColGruposNudosAtados.Count Then
                  Else
                     MsgBox("Compruebe la numeración de los grupos")
                  End If
                  Dim n As New ClGrupoNudosAtados
                  n.Nombre = Linea
                  Estr.ColGruposNudosAtados.Add(n)
               Case "NODE"
                  nATADOS = VCad(Linea, "").A_Integer
            End Select
         Next i

         If nATADOS > 0 Then
            Estr.ColGruposNudosAtados(Num).ColNudosAtados.Add(nATADOS, "")
         End If

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Reads GROUPS rows, where GROUP is 1-based. A row with a NAME column appends a group named
   ''' with the rest of the row and adds no element. Other rows add the TIPO and NUMERO pair to
   ''' group gr, which must already exist.
   ''' </summary>
   Private Sub LeerGrupo(ByRef Estr As ClEstructura, ByVal Linea As String, ByVal Compo() As String,
                         ByVal Max_Compo As Integer)

      Dim gr As Integer, tipo As Integer, numer As Integer, bNombre As Boolean

      Try
         For i = 1 To Max_Compo
            Select Case Compo(i)
               Case "GROUP"
                  gr = VCad(Linea, "").A_Integer
               Case "NAME"
                  If gr = Estr.ColGrupos.Count + 1 Then
                  Else
                     MsgBox("Compruebe la nuemración de los grupos")
                  End If
                  Estr.ColGrupos.Add(Linea, 0, "")
                  bNombre = True
               Case "TIPO"
                  tipo = VCad(Linea, "").A_Integer
               Case "NUMERO"
                  numer = VCad(Linea, "").A_Integer
            End Select
         Next i

         If Not bNombre Then Estr.ColGrupos(gr).ColElemGrupo.Add(tipo, numer, "")

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Defines load cases. CASE creates any missing cases up to its number, so rows may come in any
   ''' order. A case number of 0 only shows a message. NAME and TYPE are trimmed. FILE takes the
   ''' rest of the row with commas turned back into dots, undoing LeeLinea when the separator is a
   ''' comma.
   ''' </summary>
   Private Sub LeerEstado(ByRef Estr As ClEstructura, ByVal Linea As String, ByVal Compo() As String,
                          ByVal Max_Compo As Integer,
                          Optional ByRef LInfo As ToolStripStatusLabel = Nothing)

      Dim Num As Integer

      Try
         For i = 1 To Max_Compo

            Select Case Compo(i)
               Case "CASE"
                  Num = VCad(Linea, "").A_Integer
                  While Num > Estr.ColEstados.Count
                     Estr.ColEstados.Add(Estr, "", "")
                  End While
                  If Not Num = 0 Then
                     If Not LInfo Is Nothing Then LInfo.Text = Format(Num)
                  Else
                     MsgBox("El nº del estado no puede ser cero.")
                  End If

               Case "NAME"
                  Estr.ColEstados(Num).Nombre = Trim(VCad(Linea, ""))

               Case "TYPE"
                  Estr.ColEstados(Num).TipoEstado = Trim(VCad(Linea, ""))

               Case "FILE"
                  Linea = Linea.Replace(",", ".")
                  Estr.ColEstados(Num).ArchivoEsfuerzos = Trim(Linea)
            End Select
         Next

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' The first field is the node number; then come component values. Tipo 0 sets F(j) for nonzero
   ''' values, Tipo 1 stores the text in sK(j) unless it is empty or "0", and Tipo 2 stores nonzero
   ''' numbers in D(j). Zero values never clear an earlier setting. Version receives the caller's
   ''' Gdl flag.
   ''' </summary>
   Private Sub LeerApoyos(ByRef Estr As ClEstructura, ByVal Linea As String, ByVal Tipo As Integer, ByVal Version As Integer,
                          ByVal TipoEstr As Integer)

      'Tipo, 0 (indeterminado) , 1 (elástico) , 2 (desplazado).
      Dim j As Integer, i As Integer
      Dim txt As String, num As Integer

      Try
         num = VCad(Linea, "").A_Integer

         ' Legacy layout: the row gives GDL values in global order, and value i goes to the
         ' component j whose OrdG(j) equals i. With legacy type 3, the row "7 1 0 1" fixes
         ' components 1 and 5 of node 7, and component 3 gets the 0.
         If Version = 1 Then
            For i = 1 To Estr.GDL
               For j = 1 To 6
                  If Estr.OrdG(j) = i Then
                     txt = VCad(Linea, "")
                     Select Case Tipo
                        Case 0
                           If Not txt.A_Double = 0 Then Estr.ColNudos(num).F(j) = True
                        Case 1
                           If Not txt = "" And Not txt = "0" Then Estr.ColNudos(num).sK(j) = txt
                        Case 2
                           Dim d = txt.A_Double
                           If Not d = 0 Then Estr.ColNudos(num).D(j) = d
                     End Select
                  End If
               Next j
            Next
         Else
            ' Every other layout gives six values, one per component from 1 to 6, regardless of
            ' GDL.
            For j = 1 To 6
               txt = VCad(Linea, "")
               Select Case Tipo
                  Case 0
                     If Not txt.A_Double = 0 Then Estr.ColNudos(num).F(j) = True
                  Case 1
                     If Not txt = "" And Not txt = "0" Then Estr.ColNudos(num).sK(j) = txt
                  Case 2
                     Dim d = txt.A_Double
                     If Not d = 0 Then Estr.ColNudos(num).D(j) = d
               End Select
            Next j
         End If

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Makes numbers in data rows match gl_SepDec. Header and comment rows, which start with "*" or
   ''' "C", are returned unchanged, and so is an empty row.
   ''' </summary>
   Function LeeLinea(ByVal Linea As String) As String

      Try
         If Linea <> "" Then
            Select Case Linea.Substring(0, 1)
               Case "*", "C"  'es un encabezado o una reseña
               Case Else
                  ' When the separator is not ".", each gl_SepDec character is deleted first, and
                  ' then each "." becomes gl_SepDec. With ",", the row "12 3.5 1,0" becomes "12
                  ' 3.5 10" and then "12 3,5 10". Text fields are converted too.
                  If gl_SepDec <> "." Then
                     Linea = Linea.Replace(gl_SepDec, "")
                     Linea = Linea.Replace(".", gl_SepDec)
                  End If
            End Select
         End If

         Return Linea

      Catch ex As Exception
         MITEVEX.Util.MostrarError(ex, "")
         ' On error an empty string is returned, which the main loop skips as a blank row.
         Return ""
      End Try


   End Function

End Module
