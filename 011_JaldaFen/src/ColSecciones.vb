' Keeps an ordered, 1-based list of ClSeccion cross-sections together with a shared material list
' and the length and force units, and turns them to and from a column-based text format.
' GrabarSeccionesContenido writes the materials first, then a '* SECTIONS' block of tables, each
' opened by a '>' header line. LeerContenido reads the same tables back by matching each data
' token to the header column in the same position. Copiar and Pegar pass that text through a
' temporary file and the clipboard, and reading always adds after the sections already present.
' The other members fill WinForms lists, combos and trees, and open dialogs that edit items of the
' list.
Imports System.Windows.Forms
Imports JaldaFen.ClSeccion
Imports TallaVik.Extensiones
Imports EVROLIN.Datos

''' <summary>
''' Declares ClSeccion as a known type so that XmlSerializer can handle the items this enumerable
''' class yields from GetEnumerator.
''' </summary>
<System.Xml.Serialization.XmlInclude(GetType(ClSeccion))>
Public Class ColSecciones
    Implements System.Collections.IEnumerable
    ''' <summary>
    ''' VB Collection, indexed from 1 and optionally keyed; a section's position here is the section
    ''' number written to files and shown in lists and combos.
    ''' </summary>
    Dim mCol As New Collection
    ''' <summary>
    ''' Per-axis sign factors; the SignoX and SignoY setters only accept +1 or -1, so these never
    ''' hold any other value.
    ''' </summary>
    Dim mvarSignoX As Integer = 1 'CORD.POR SECCION
    Dim mvarSignoY As Integer = 1 'CORD.POR SECCION
    ''' <summary>
    ''' Axis letters, defaulting to "U" and "V"; the setters accept any string.
    ''' </summary>
    Dim mvarLetraX As String = "U" 'CORD.POR SECCION
    Dim mvarLetraY As String = "V" 'CORD.POR SECCION

    ''' <summary>
    ''' Shared material list; sections and contours are written with their material's Orden number
    ''' and read back by looking up that number in this same list.
    ''' </summary>
    Property Materiales As BelreMex.ColMateriales = New BelreMex.ColMateriales

    ''' <summary>
    ''' Linear search by Id in collection order; Numero is ByRef and ends as the 1-based position of
    ''' the match. With Ids {"A","B"}, searching "B" gives Numero 2. With no match it returns
    ''' Nothing and Numero equals Count, which is 0 for an empty list.
    ''' </summary>
    Public Function DimeSeccion(ByVal SeccionId As String, Optional ByRef Numero As Integer = 0) As ClSeccion

        Numero = 0
        For Each itm As ClSeccion In Me
            Numero += 1
            If itm.Id = SeccionId Then
                Return itm
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Builds a list of the distinct non-empty families of all sections, compared without regard to
    ''' case, on every read of the property.
    ''' </summary>
    ReadOnly Property Familias As String()
        Get
            ' Slot 0 always holds "", so the result is never empty and always begins with a blank
            ' entry; RellenaFamilias shows that blank after its "(All)" line.
            Dim Listado(0) As String
            Listado(0) = ""

            For Each Seccion As ClSeccion In Me
                Dim Familia As String = Seccion.Familia
                If Familia <> "" Then
                    Dim Encontrado As Boolean = False
                    For Each fam In Listado
                        ' Case-insensitive match, so the first spelling met is kept: families
                        ' "Vigas", "VIGAS", "Pilares" give {"", "Vigas", "Pilares"}.
                        If fam.ToUpper = Familia.ToUpper Then Encontrado = True
                    Next
                    If Encontrado = False Then
                        ' The array grows by one slot for each new family, and the family goes in
                        ' the new last slot.
                        Dim Dim1 As Integer = Listado.GetUpperBound(0) + 1
                        ReDim Preserve Listado(Dim1)
                        Listado(Dim1) = Familia
                    End If
                End If
            Next

            Return Listado
        End Get
    End Property

    Dim _UdFzaDiagrama As String
    ''' <summary>
    ''' Force unit for diagrams; a valid value is stored and at once copied to every section through
    ''' UdFzaAplicar.
    ''' </summary>
    Property UdFzaDiagrama As String
        Get
            Return _UdFzaDiagrama
        End Get
        Set(value As String)
            Select Case value
                ' The match is case-sensitive: "kN", "KN", "T" and "Ton" pass, while "kn" or ""
                ' only show a message and leave the previous unit in place.
                Case "T", "Ton", "KN", "kN"
                    _UdFzaDiagrama = value
                    UdFzaAplicar()
                Case Else
                    MsgBox("La ud de fza en los diagrama debe ser T o kN")
            End Select
        End Set
    End Property

    Property UdLon As String

    ''' <summary>
    ''' Copies the collection's force unit to each section in order; any exception is swallowed, so
    ''' a section that fails stops the loop with no message.
    ''' </summary>
    Function UdFzaAplicar() As Boolean
        Try
            For Each Sec As ClSeccion In Me
                Sec.UdFzaDiagrama = UdFzaDiagrama
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Copies the collection's visual length unit to each section; as in UdFzaAplicar, errors are
    ''' swallowed.
    ''' </summary>
    Function UdLonVisAplicar() As Boolean
        Try
            For Each Sec As ClSeccion In Me
                Sec.UdLonVis = UdLonVis
            Next
        Catch ex As Exception
        End Try
    End Function

    Dim _UdLonVis As String
    ''' <summary>
    ''' Visual length unit with a fallback: _UdLon is the backing field of the auto-property UdLon.
    ''' With UdLon "m" and nothing set here, the getter gives "m"; after setting "cm" it gives "cm";
    ''' setting "" or Nothing brings back "m".
    ''' </summary>
    Property UdLonVis As String
        Get
            If _UdLonVis = "" Then
                Return _UdLon
            Else
                Return _UdLonVis
            End If
        End Get
        Set(value As String)
            _UdLonVis = value
        End Set
    End Property

    Property LetraY As String
        Get
            Return mvarLetraY
        End Get
        Set(value As String)
            mvarLetraY = value
        End Set
    End Property

    Property LetraX As String
        Get
            Return mvarLetraX
        End Get
        Set(value As String)
            mvarLetraX = value
        End Set
    End Property

    ''' <summary>
    ''' Only +1 or -1 is stored; any other value shows a message and keeps the previous sign.
    ''' </summary>
    Property SignoY As Integer
        Get
            Return mvarSignoY
        End Get
        Set(value As Integer)
            Select Case value
                Case 1, -1
                    mvarSignoY = value
                Case Else
                    MsgBox("SignoY incorrecto")
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Same rule as SignoY: only +1 or -1 is stored, and any other value shows a message and keeps
    ''' the old sign.
    ''' </summary>
    Property SignoX As Integer
        Get
            Return mvarSignoX
        End Get
        Set(value As Integer)
            Select Case value
                Case 1, -1
                    mvarSignoX = value
                Case Else
                    MsgBox("SignoX incorrecto")
            End Select
        End Set
    End Property


    ''' <summary>
    ''' Default property: vntIndexKey is either a 1-based Integer position or the string key given
    ''' to Add(sKey); an out-of-range position or unknown key raises from Collection.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As ClSeccion
        Get
            Item = mCol.Item(vntIndexKey)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Count = mCol.Count()
        End Get
    End Property

    ''' <summary>
    ''' For Each over this class walks mCol in position order, which is the order every loop here
    ''' relies on.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        GetEnumerator = mCol.GetEnumerator
    End Function

    ''' <summary>
    ''' Opens the FJaldaFen window on the whole collection, with FormPadre as MDI parent when given.
    ''' </summary>
    Public Sub PantallaTodos(Optional ByRef Modo As Short = 0, Optional FormPadre As Form = Nothing)
        Try
            Dim Sec As New FJaldaFen

            Sec.Tag = "Secciones"
            Sec.ColSecc = Me
            ' Records each section's current position in OrdenInicial before the form opens.
            For i = 1 To Count
                Item(i).OrdenInicial = i
            Next

            If FormPadre IsNot Nothing Then Sec.MdiParent = FormPadre
            ' Modo 1 opens the form modally; any other value, including the default 0, opens it
            ' modelessly.
            Select Case Modo
                Case 1
                    Sec.ShowDialog()
                Case Else
                    Sec.Show()
            End Select

        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every section after a Yes/No prompt; returns True only when the user agreed, and
    ''' False for an empty list or a No, without asking when empty.
    ''' </summary>
    Public Function BorrarTodas() As Boolean
        Try
            If Count > 0 Then
                If MsgBox("¿Borro las secciones actuales?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim i As Integer
                    ' Removes from the last position down, since removing by position shifts later
                    ' items down and a forward loop would skip half of them.
                    For i = Count To 1 Step -1
                        Remove(i)
                    Next
                    Return True
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Appends an existing section without a key; unlike Add(sKey) it does not copy the
    ''' collection's units onto it.
    ''' </summary>
    Public Sub Add(ByRef Seccion As ClSeccion)
        mCol.Add(Seccion)
    End Sub

    ''' <summary>
    ''' Forma que pide el serializador XML (Exportar XML) en una colección enumerable.
    ''' </summary>
    Public Sub Add(ByVal Seccion As Object)
        mCol.Add(Seccion)
    End Sub

    ''' <summary>
    ''' Creates a new empty section, appends it, gives it the collection's units and returns it.
    ''' </summary>
    Public Function Add(Optional ByVal sKey As String = "") As ClSeccion
        ' crear un nuevo objeto 
        Dim objNewMember As ClSeccion
        objNewMember = New ClSeccion()


        ' An empty key adds the item unkeyed; a key already in use makes Collection raise, in
        ' which case nothing is added and no units are copied.
        If Len(sKey) = 0 Then
            mCol.Add(objNewMember)
        Else
            mCol.Add(objNewMember, sKey)
        End If

        ' devolver el objeto creado 
        objNewMember.UdFzaDiagrama = UdFzaDiagrama
        objNewMember.UdLon = UdLon
        objNewMember.UdLonVis = UdLonVis
        Add = objNewMember
        objNewMember = Nothing

    End Function

    ''' <summary>
    ''' Adds a section through Add() and gives it one rectangular contour of the given depth and
    ''' width, in the section's own length unit.
    ''' </summary>
    Function NuevaSeccionRectangular(ByVal Canto As Double, ByVal Ancho As Double) As ClSeccion
        Try
            Dim Sec As ClSeccion = Add()
            Sec.ColContornos.Add("-", False,
                                 ClContorno.TiposContorno.Rectangular, Canto, Ancho,
                                 0, 0, 0, 0, Nothing, Sec.UdLon, Nothing, "")
            Return Sec
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Removing by position shifts every later section down one place, so stored positions above
    ''' vntIndex change.
    ''' </summary>
    Public Sub Remove(ByRef vntIndex As Integer)
        mCol.Remove(vntIndex)
    End Sub

    ''' <summary>
    ''' Removes by the string key given to Add(sKey); an unknown key raises from Collection.
    ''' </summary>
    Public Sub Remove(ByRef vntKey As String)
        mCol.Remove(vntKey)
    End Sub

    ''' <summary>
    ''' Exchanges the sections at positions s1 and s2 by cloning: Sec0 becomes a clone of section
    ''' s2, Sec2 a clone of s1, Sec1 a clone of Sec0, then each clone replaces the item at the other
    ''' position. The collection then holds new clone objects, not the instances that were there
    ''' before.
    ''' </summary>
    Public Sub SwapSeccion(ByRef s1 As Integer, ByRef s2 As Integer)
        Try
            Dim Sec1 As ClSeccion = Item(s1)
            Dim Sec2 As ClSeccion = Item(s2)
            ' Sec0 is created only because CopiaSeccion rejects a Nothing destination; the object
            ' is replaced by the clone straight away.
            Dim Sec0 As New ClSeccion

            CopiaSeccion(Sec2, Sec0)
            CopiaSeccion(Sec1, Sec2)
            CopiaSeccion(Sec0, Sec1)

            ' The third argument of Collection.Add is Before, so the clone goes in at s1, the old
            ' item moves to s1+1 and is then removed. With s1=2, the new item sits at 2 and the
            ' old one is taken from 3.
            mCol.Add(Sec1, , s1)
            mCol.Remove(s1 + 1)
            mCol.Add(Sec2, , s2)
            mCol.Remove(s2 + 1)

            Sec1 = Nothing
            Sec2 = Nothing
            Sec0 = Nothing

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both arguments are ByRef: SeccDestino is reassigned to a new clone of SeccOrigen, and the
    ''' object it pointed to before is left unchanged. A Nothing argument shows a message and
    ''' returns False; otherwise the result is True when Clonar gives an object.
    ''' </summary>
    Public Shared Function CopiaSeccion(ByRef SeccOrigen As ClSeccion, ByRef SeccDestino As ClSeccion) As Boolean
        Try
            If SeccDestino Is Nothing OrElse SeccOrigen Is Nothing Then MsgBox("No se ha definido la sección") : Return False
            SeccDestino = SeccOrigen.Clonar

            If SeccDestino IsNot Nothing Then Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Clears the ListView and adds the 14 columns whose order LV_RellenaLista follows when it adds
    ''' the item text and 13 subitems of each row.
    ''' </summary>
    Public Function EncabezamientosLV(ByRef LV As ListView) As Boolean
        Try
            LV.Items.Clear()
            LV.Columns.Clear()


            LV.Columns.Add("Número", 100, HorizontalAlignment.Left)
            LV.Columns.Add("Nombre", 100, HorizontalAlignment.Left)
            LV.Columns.Add("A", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Iy", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Iz", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Jx", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Tipo", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Ancho", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Canto", 100, HorizontalAlignment.Right)
            LV.Columns.Add("iy", 100, HorizontalAlignment.Right)
            LV.Columns.Add("iz", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Wy", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Wz", 100, HorizontalAlignment.Right)
            LV.Columns.Add("K ar", 50, HorizontalAlignment.Right)

            Return True

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Rebuilds one row per section, with the position as the item text and the remaining 13
    ''' columns in the order set by EncabezamientosLV.
    ''' </summary>
    Public Function LV_RellenaLista(ByRef LV As ListView) As Boolean
        Try
            ' The selection is kept by row index, not by section, so after a reorder the same row
            ' number is selected again.
            Dim IndiceSeleccionado As Integer = -1
            If LV.SelectedItems.Count > 0 Then
                IndiceSeleccionado = LV.SelectedItems.Item(0).Index
            End If

            LV.Items.Clear()
            Dim C As Integer = Me.Count
            For i = 1 To C
                Dim s As ClSeccion = Me.Item(i)
                Dim LVI As New ListViewItem(Format(i))
                LVI.SubItems.Add(s.Nombre)
                LVI.SubItems.Add(s.sA)
                LVI.SubItems.Add(s.sI1)
                LVI.SubItems.Add(s.sI2)
                LVI.SubItems.Add(Format(s.sJ))

                ' Types not listed below keep their enum name as the cell text.
                Dim sTipo As String = s.TipoContorno.ToString
                Select Case s.TipoContorno
                    Case ClContorno.TiposContorno.SinDefinir : sTipo = "Sin geometría"
                    Case ClContorno.TiposContorno.I : sTipo = "I"
                    Case ClContorno.TiposContorno.T : sTipo = "T"
                    Case ClContorno.TiposContorno.T_invertida : sTipo = "T invertida"
                    Case ClContorno.TiposContorno.C : sTipo = "C"
                    Case ClContorno.TiposContorno.C_doble : sTipo = "C doble"
                    Case ClContorno.TiposContorno.U : sTipo = "U"
                    Case ClContorno.TiposContorno.n : sTipo = "U invertida"
                    Case ClContorno.TiposContorno.L : sTipo = "L"
                    Case ClContorno.TiposContorno.L_doble : sTipo = "L doble"
                    Case ClContorno.TiposContorno.L_invertida : sTipo = "L invertida"
                    Case ClContorno.TiposContorno.L_invertida_doble : sTipo = "L inv. doble"
                    Case ClContorno.TiposContorno.Cajon : sTipo = "Cajón rect."
                    Case ClContorno.TiposContorno.Tuberia : sTipo = "Tubería circ."
                    Case ClContorno.TiposContorno.Rectangular : sTipo = "Rectangular"
                    Case ClContorno.TiposContorno.Circular : sTipo = "Circular"
                    Case ClContorno.TiposContorno.PorCoordenadas : sTipo = "Contornos"
                End Select

                LVI.SubItems.Add(sTipo)
                Dim BH As Double
                BH = s.AnchoMax()
                ' A zero width leaves the cell blank instead of showing a formatted zero.
                If BH <> 0 Then
                    LVI.SubItems.Add(s.sAnchoMax())
                Else
                    LVI.SubItems.Add("")
                End If

                Dim HB As Double
                HB = s.CantoMax()
                If HB <> 0 Then
                    LVI.SubItems.Add(s.sCantoMax())
                Else
                    LVI.SubItems.Add("")
                End If


                ' The radius-of-gyration columns are filled only for a positive area; otherwise
                ' both stay blank.
                If s.A > 0 Then
                    LVI.SubItems.Add(s.sig1)
                    LVI.SubItems.Add(s.sig2)
                Else
                    LVI.SubItems.Add("")
                    LVI.SubItems.Add("")
                End If

                ' The section-modulus columns are filled only when the maximum depth is positive.
                If HB > 0 Then
                    LVI.SubItems.Add(s.sw1)
                    LVI.SubItems.Add(s.sw2)
                Else
                    LVI.SubItems.Add("")
                    LVI.SubItems.Add("")
                End If


                LVI.SubItems.Add(Format(s.Kar))

                LV.Items.Add(LVI)
                s = Nothing
            Next

            ' The old row is selected again only if it still exists; with 5 rows and row 6
            ' selected before, nothing ends up selected.
            If IndiceSeleccionado >= 0 Then
                If LV.Items.Count - 1 >= IndiceSeleccionado Then
                    LV.Items(IndiceSeleccionado).Selected = True
                End If
            End If


            Return True

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Appends Linea to Contenido after a CRLF and rewrites the number format for the file. With
    ''' gl_SepDec "," the data line " 1.234,5" becomes " 1234,5" and then " 1234.5".
    ''' </summary>
    Private Sub ImprimeLinea(ByRef Contenido As String, ByVal Linea As String, Optional ByVal DejarPunto As Boolean = False)
        Try
            If gl_SepDec <> "." Then
                ' Header lines starting with "*" or ">" keep their dots; in data lines dots are
                ' removed unless DejarPunto is set.
                If Left(Linea, 1) <> "*" And Left(Linea, 1) <> ">" Then 'No transformamos puntos en las instrucciones
                    If DejarPunto = False Then Linea = Linea.Replace(".", "")
                End If
                Linea = Linea.Replace(gl_SepDec, ".")
            End If

            Contenido &= vbCrLf & Linea
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the text in the current format and writes it to Archivo through GrabarTexto, passing
    ''' MantenerDatos along.
    ''' </summary>
    Public Sub GrabarSecciones(ByRef Archivo As String, Optional ByVal MantenerDatos As Boolean = False)
        Try
            Dim Contenido As String = GrabarSeccionesContenido(False)
            EVROLIN.Sistema.Archivo.GrabarTexto(Archivo, Contenido, MantenerDatos)


        Catch ex As Exception
            ' The cursor is reset before the error box so the user is not left with a wait cursor.
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Gives section number Seccion the Id only if no other section already has it. With Ids
    ''' {"A","", "B"}, asking for "B" on section 2 returns False and sets section 2's Id to "-";
    ''' asking for "C" stores it and returns True.
    ''' </summary>
    Function AsignarId(Seccion As Integer, Id As String) As Boolean
        Dim C As Integer = Count
        For i = 1 To C
            If i = Seccion Then
            Else
                If Item(i).Id = Id Then
                    If Item(Seccion).Id = "" Then Item(Seccion).Id = "-"
                    Return False
                End If
            End If
        Next
        Item(Seccion).Id = Id
        Return True
    End Function
    ''' <summary>
    ''' Replaces every empty Id with "-" so the ID column of the file never has an empty field.
    ''' </summary>
    Function ComprobarId() As Boolean
        Dim C As Integer = Count
        For i = 1 To C
            If Item(i).Id = "" Then Item(i).Id = "-"
        Next
    End Function

    ''' <summary>
    ''' Builds the whole file text: materials first, then the section table, then either the old
    ''' layout or the current layout of contour, vertex, reinforcement, subsection, load and
    ''' sequence tables. Returns "" when there are no sections or on error.
    ''' </summary>
    Public Function GrabarSeccionesContenido(Optional ByVal FormatoAntiguo As Boolean = False) As String

        Try

            'Ver si hay alguna sección
            If Me.Count = 0 Then Return ""

            Dim Contenido As String
            ' Every field, material fields included, goes through STR_PonEspacios with this one
            ' width D.
            Dim D As Integer = 21

            'Grabar materiales previamente
            'ordenar materiales
            Me.Materiales.ReasignarOrden()
            Contenido = Materiales.TextoGrabarMateriales(D, FormatoAntiguo)
            Contenido &= vbCrLf


            ' This marker is what sets CabeceraSecciones in LeerContenido; tables under any other
            ' "*" heading are skipped by that reader.
            ImprimeLinea(Contenido, "* SECTIONS")
            Dim X As String
            ' Column names here must be the names LeerContenido's Select Case knows, since the
            ' reader maps values only by the header column at the same position.
            X = ">" & STR_PonEspacios("SECTION", D)
            X &= " " & STR_PonEspacios("ID", D)
            X &= " " & STR_PonEspacios("A", D)
            X &= " " & STR_PonEspacios("I1", D)
            X &= " " & STR_PonEspacios("I2", D)
            X &= " " & STR_PonEspacios("J", D)
            X &= " " & STR_PonEspacios("UD_L", D)   'Ud longitud
            X &= " " & STR_PonEspacios("UD_LV", D)  'Ud longitud (ventana)
            X &= " " & STR_PonEspacios("UD_FZA", D) 'Ud fza
            X &= " " & STR_PonEspacios("MATERIAL", D)
            X &= " " & STR_PonEspacios("K", D)
            X &= " " & STR_PonEspacios("NO_CALC", D)
            X &= " " & STR_PonEspacios("NAME", D)
            X &= " " & STR_PonEspacios("FAMILY", D)
            ImprimeLinea(Contenido, X)

            ' Empty Ids become "-" before the table is written.
            ComprobarId()
            Dim C As Integer = Me.Count
            For i = 1 To C
                Dim S As ClSeccion = Me.Item(i)

                ' Contour Orden numbers are refreshed here because the subsection table later in
                ' this same save lists contours by Orden.
                S.ColContornos.AsignaOrden()

                ' The section number written is the position; the reader adds its count of
                ' existing sections to it.
                X = " " & STR_PonEspacios(Format(i), D)
                If S.Id = "" Then S.Id = "-"
                X &= " " & STR_PonEspacios(S.Id, D)
                X &= " " & STR_PonEspacios(Format(S.A), D)
                X &= " " & STR_PonEspacios(Format(S.I1), D)
                X &= " " & STR_PonEspacios(Format(S.I2), D)
                X &= " " & STR_PonEspacios(Format(S.J), D)
                ' An empty length unit is set to "m" on the section itself, not only in the text.
                If S.UdLon = "" Then S.UdLon = "m"
                X &= " " & STR_PonEspacios(Format(S.UdLon), D)

                Dim UdLonVis As String = S.UdLonVis
                ' "-" stands for an empty visual unit; the UD_LV reader turns "-" back into "".
                If Trim(UdLonVis) = "" Then UdLonVis = "-"
                X &= " " & STR_PonEspacios(Format(UdLonVis), D)
                X &= " " & STR_PonEspacios(Format(S.UdFzaDiagrama), D)

                Dim OrdenMaterial As Integer = 0
                ' A section without material writes 0, which the reader ignores because it only
                ' assigns values greater than 0.
                If S.Material IsNot Nothing Then OrdenMaterial = S.Material.Orden
                X &= " " & STR_PonEspacios(OrdenMaterial.ToString, D)

                X &= " " & STR_PonEspacios(Format(S.Kar), D)

                ' CInt(True) is -1 in VB, so Math.Abs turns True into 1 and False into 0.
                X &= " " & STR_PonEspacios(Math.Abs(CInt(S.NoCalcular)), D)
                Dim NombreSec As String = S.Nombre
                If NombreSec Is Nothing Then NombreSec = ""
                ' Spaces become "_" and an empty name becomes "-" so the name reads back as one
                ' token and the column is never empty.
                NombreSec = NombreSec.Replace(" ", "_")
                If NombreSec = "" Then NombreSec = "-"
                X &= " " & STR_PonEspacios(NombreSec, D)
                Dim Familia As String = S.Familia
                ' An empty family is written as "_", which the FAMILY reader turns back into "".
                If Familia = "" Then Familia = "_"
                Familia = Familia.Replace(" ", "_")
                X &= " " & STR_PonEspacios(Familia, D)

                ImprimeLinea(Contenido, X)
                S = Nothing
            Next

            'Contornos, Subsecciones, Cargas e Incrementos de carga
            ImprimeLinea(Contenido, "")

            ' The old layout writes one shape row per section plus the vertices of polygon
            ' sections, and writes no subsections, loads or sequences.
            If FormatoAntiguo Then


                'Contornos en formato antiguo
                Dim El As Boolean = False
                For i = 1 To Count
                    Dim s As ClSeccion = Me.Item(i)

                    ' Sections without geometry write no shape row.
                    Select Case s.TipoContorno
                        Case ClContorno.TiposContorno.SinDefinir

                        Case Else

                            ' El makes the shape header appear only once, before the first section
                            ' that has geometry.
                            If El = False Then
                                X = ">" & STR_PonEspacios("SECTION", D)
                                X &= " " & STR_PonEspacios("SECT.TYPE", D)
                                X &= " " & STR_PonEspacios("D1", D)
                                X &= " " & STR_PonEspacios("D2", D)
                                X &= " " & STR_PonEspacios("D3", D)
                                X &= " " & STR_PonEspacios("D4", D)
                                X &= " " & STR_PonEspacios("D5", D)
                                X &= " " & STR_PonEspacios("D6", D)
                                ImprimeLinea(Contenido, X)
                                El = True
                            End If

                            X = STR_PonEspacios(Format(i), D)
                            X &= " " & STR_PonEspacios(Format(s.TipoContorno), D)
                            For n = 1 To 6
                                ' Only the six dimensions of the first contour are written in this
                                ' layout.
                                X &= " " & STR_PonEspacios(Format(s.ColContornos(1).D(n)), D)
                            Next

                            ImprimeLinea(Contenido, X)

                    End Select

                    s = Nothing
                Next

                'Contornos poligonales
                El = False
                ' Polygon vertices: each vertex gets its own line that repeats the section,
                ' contour and circular-flag prefix, with U, V and radius.
                For i = 1 To Count
                    Select Case Item(i).TipoContorno

                        Case ClContorno.TiposContorno.PorCoordenadas
                            For c = 1 To Item(i).ColContornos.Count
                                If El = False Then
                                    ImprimeLinea(Contenido, "")
                                    X = ">" & STR_PonEspacios("SECTION", D)
                                    X &= " " & STR_PonEspacios("CONTOUR", D)
                                    X &= " " & STR_PonEspacios("CONT.TYPE", D)
                                    X &= " " & STR_PonEspacios("X", D)
                                    X &= " " & STR_PonEspacios("Y", D)
                                    X &= " " & STR_PonEspacios("RADIUS", D)

                                    ImprimeLinea(Contenido, X)
                                    El = True
                                End If

                                X = STR_PonEspacios(Format(i), D)
                                X &= " " & STR_PonEspacios(Format(c), D)
                                X &= " " & STR_PonEspacios(Format(Math.Abs(CInt(Item(i).ColContornos(c).Circular))), D)
                                X &= " "

                                With Item(i).ColContornos(c)
                                    For v = 1 To .ColVertices.Count
                                        Dim Y = STR_PonEspacios(Format(.ColVertices(v).U), D)
                                        Y &= " " & STR_PonEspacios(Format(.ColVertices(v).V), D)
                                        Y &= " " & STR_PonEspacios(Format(.ColVertices(v).radio), D)

                                        ImprimeLinea(Contenido, X & Y)
                                    Next
                                End With
                            Next
                    End Select
                Next

            Else
                'Formato actual

                'Contornos
                For i = 1 To Count
                    ' Current layout: one row per contour, with the header written again before
                    ' the first contour of each section because c restarts at 1.
                    For c = 1 To Item(i).ColContornos.Count
                        With Item(i).ColContornos(c)

                            Dim NombreContorno As String = .Nombre
                            If NombreContorno Is Nothing Then NombreContorno = ""
                            NombreContorno = NombreContorno.Replace(" ", "_")
                            If NombreContorno = "" Then NombreContorno = "-"


                            If c = 1 Then
                                X = ">" & STR_PonEspacios("SECTION", D)
                                X &= " " & STR_PonEspacios("CONTOUR", D)
                                X &= " " & STR_PonEspacios("CONT.MATERIAL", D)
                                X &= " " & STR_PonEspacios("CONT.MAT.EXT", D)
                                X &= " " & STR_PonEspacios("CONTOUR.TYPE", D)
                                X &= " " & STR_PonEspacios("UC", D)
                                X &= " " & STR_PonEspacios("VC", D)
                                X &= " " & STR_PonEspacios("TETA", D)
                                X &= " " & STR_PonEspacios("D1", D)
                                X &= " " & STR_PonEspacios("D2", D)
                                X &= " " & STR_PonEspacios("D3", D)
                                X &= " " & STR_PonEspacios("D4", D)
                                X &= " " & STR_PonEspacios("D5", D)
                                X &= " " & STR_PonEspacios("D6", D)
                                X &= " " & STR_PonEspacios("INC_U", D)
                                X &= " " & STR_PonEspacios("INC_V", D)
                                X &= " " & STR_PonEspacios("SIGN", D)
                                X &= " " & STR_PonEspacios("CONT.NAME", D)
                                X &= " " & STR_PonEspacios("EDGE.REINFORCE", D)
                                X &= " " & STR_PonEspacios("ER.DIAMETER_MM", D)
                                X &= " " & STR_PonEspacios("ER.COATING_CM", D)

                                X &= " " & STR_PonEspacios("COORD.REINFORCE", D)
                                ImprimeLinea(Contenido, X)
                            End If

                            Select Case .TipoContorno
                                ' Contours without geometry write only section, contour, material
                                ' and name.
                                Case ClContorno.TiposContorno.SinDefinir
                                    X = " " & STR_PonEspacios(Format(i), D)
                                    X &= " " & STR_PonEspacios(Format(c), D)
                                    Dim OrdenMaterial As Integer = 0
                                    If .Material IsNot Nothing Then OrdenMaterial = .Material.Orden
                                    X &= " " & STR_PonEspacios(Format(OrdenMaterial), D)
                                    X &= " " & STR_PonEspacios(NombreContorno, D)

                                    ImprimeLinea(Contenido, X)

                                Case Else
                                    X = " " & STR_PonEspacios(Format(i), D)
                                    X &= " " & STR_PonEspacios(Format(c), D)
                                    Dim OrdenMaterial As Integer = 0
                                    If .Material IsNot Nothing Then OrdenMaterial = .Material.Orden
                                    X &= " " & STR_PonEspacios(Format(OrdenMaterial), D)
                                    OrdenMaterial = 0
                                    If .MaterialDescontar IsNot Nothing Then OrdenMaterial = .MaterialDescontar.Orden
                                    X &= " " & STR_PonEspacios(Format(OrdenMaterial), D)
                                    X &= " " & STR_PonEspacios(Format(.TipoContorno), D)
                                    ' Origin and rotation come from the contour's sistema and are
                                    ' read back through the UC, VC and TETA columns.
                                    X &= " " & STR_PonEspacios(Format(.sistema.X_Origen), D)
                                    X &= " " & STR_PonEspacios(Format(.sistema.Y_Origen), D)
                                    X &= " " & STR_PonEspacios(Format(.sistema.giroGrados), D)
                                    For n = 1 To 6
                                        X &= " " & STR_PonEspacios(Format(.D(n)), D)
                                    Next
                                    X &= " " & STR_PonEspacios(Format(.Incremento_u), D)
                                    X &= " " & STR_PonEspacios(Format(.Incremento_v), D)
                                    X &= " " & STR_PonEspacios(CInt(.Signo).ToString, D)
                                    X &= " " & STR_PonEspacios(NombreContorno, D)
                                    ' Boolean flags are written as 0 or 1 through the same CInt
                                    ' and Math.Abs step as NO_CALC.
                                    X &= " " & STR_PonEspacios(Math.Abs(CInt(.HayArmadoPerimetral)).ToString, D)
                                    X &= " " & STR_PonEspacios(Format(.ArmaduraPerimetralDiametro_mm), D)
                                    X &= " " & STR_PonEspacios(Format(.ArmaduraPerimetralRecubrimientoMecanico_cm), D)
                                    X &= " " & STR_PonEspacios(Math.Abs(CInt(.HayArmadoPorCoordenadas)).ToString, D)

                                    ImprimeLinea(Contenido, X)

                            End Select


                        End With
                    Next c
                Next i

                'Contornos con coordenadas X Y e Incremento u v de cada contorno
                Dim El2 As Boolean = False
                ' Vertex table: El2 is set outside the section loop, so its header appears once
                ' for the whole file. Rows go out for polygon contours and for contours with edge
                ' reinforcement, using uc and vc.
                For i = 1 To Count
                    For c = 1 To Item(i).ColContornos.Count
                        With Item(i).ColContornos(c)

                            If .TipoContorno = ClContorno.TiposContorno.PorCoordenadas Or .HayArmadoPerimetral Then

                                If El2 = False Then
                                    ImprimeLinea(Contenido, "")
                                    X = ">" & STR_PonEspacios("SECTION", D)
                                    X &= " " & STR_PonEspacios("CONTOUR", D)
                                    X &= " " & STR_PonEspacios("CONT.TYPE", D)
                                    X &= " " & STR_PonEspacios("X", D)
                                    X &= " " & STR_PonEspacios("Y", D)
                                    X &= " " & STR_PonEspacios("RADIUS", D)
                                    X &= " " & STR_PonEspacios("BARS", D)
                                    ImprimeLinea(Contenido, X)
                                    El2 = True
                                End If

                                X = " " & STR_PonEspacios(Format(i), D)
                                X &= " " & STR_PonEspacios(Format(c), D)
                                X &= " " & STR_PonEspacios(Format(Math.Abs(CInt(Item(i).ColContornos(c).Circular))), D)

                                For v = 1 To .ColVertices.Count
                                    Dim Y As String = " " & STR_PonEspacios(Format(.ColVertices(v).uc), D)
                                    Y &= " " & STR_PonEspacios(Format(.ColVertices(v).vc), D)
                                    Y &= " " & STR_PonEspacios(Format(.ColVertices(v).radio), D)
                                    ' The bar count per vertex is read back through the BARS
                                    ' column onto the same vertex number.
                                    Y &= " " & STR_PonEspacios(Format(.ColVertices(v).numeroRedondosArmadoPerimetral), D)


                                    ImprimeLinea(Contenido, X & Y)
                                Next
                            End If
                        End With
                    Next

                    'Armaduras
                    Dim ElArm As Boolean = False
                    For c = 1 To Item(i).ColContornos.Count
                        With Item(i).ColContornos(c)

                            ' Bars are written only when placement by coordinates is on and at
                            ' least one bar exists.
                            If .HayArmadoPorCoordenadas And .ColArmaduras.Count > 0 Then
                                If ElArm = False Then
                                    ImprimeLinea(Contenido, "")
                                    X = ">" & STR_PonEspacios("SECTION", D)
                                    X &= " " & STR_PonEspacios("CONTOUR", D)
                                    X &= " " & STR_PonEspacios("X", D)
                                    X &= " " & STR_PonEspacios("Y", D)
                                    X &= " " & STR_PonEspacios("AS_CM2", D)
                                    ImprimeLinea(Contenido, X)
                                    ElArm = True
                                End If

                                X = " " & STR_PonEspacios(Format(i), D)
                                X &= " " & STR_PonEspacios(Format(c), D)

                                For a As Integer = 1 To .ColArmaduras.Count
                                    Dim Y As String = " " & STR_PonEspacios(Format(.ColArmaduras(a).uc), D)
                                    Y &= " " & STR_PonEspacios(Format(.ColArmaduras(a).vc), D)
                                    Y &= " " & STR_PonEspacios(Format(.ColArmaduras(a).As_cm2), D)
                                    ImprimeLinea(Contenido, X & Y)
                                Next

                            End If 'Hay armadura
                        End With 'Contorno
                    Next
                Next
                'Subsecciones
                For s = 1 To Count
                    ' The subsection header is written before the first subsection of each
                    ' section.
                    For ss = 1 To Me.Item(s).ColSubsecciones.Count
                        With Me.Item(s).ColSubsecciones(ss)

                            If ss = 1 Then
                                ImprimeLinea(Contenido, "")
                                X = ">" & STR_PonEspacios("SECTION", D)
                                X &= " " & STR_PonEspacios("SUBSECTION", D)
                                X &= " " & STR_PonEspacios("SUBS.NAME", D)
                                X &= " " & STR_PonEspacios("CONTOURS", D)
                                ImprimeLinea(Contenido, X)

                            End If
                            X = " " & STR_PonEspacios(Format(s), D)
                            X &= " " & STR_PonEspacios(Format(ss), D)

                            Dim Nombre As String = .Nombre
                            If Nombre = "" Then Nombre = "-"

                            Nombre = Nombre.Replace(" ", "_")
                            X &= " " & STR_PonEspacios(Nombre, D)
                            ' Contours are joined as "-" followed by each Orden, so contours with
                            ' Orden 1 and 3 give "-1-3"; the reader splits on "-" and skips the
                            ' empty first piece.
                            Dim Cont As String = ""
                            For c = 1 To Me.Item(s).ColSubsecciones(ss).ColContornos.Count
                                Cont &= "-" & Me.Item(s).ColSubsecciones(ss).ColContornos(c).Orden.ToString
                            Next
                            X &= " " & STR_PonEspacios(Cont, D)

                            ImprimeLinea(Contenido, X)


                        End With
                    Next
                Next

                'Cargas e incrementos de carga
                If HayAcciones() = True Then
                    For s = 1 To Count
                        For a As Integer = 1 To Me.Item(s).Cargas.Count
                            If a = 1 Then
                                ImprimeLinea(Contenido, "")
                                X = ">" & STR_PonEspacios("SECTION", D)
                                X &= " " & STR_PonEspacios("LOAD", D)
                                X &= " " & STR_PonEspacios("LOAD.NAME", D)
                                X &= " " & STR_PonEspacios("LOAD.TYPE", D)
                                X &= " " & STR_PonEspacios("LOAD.VALUE", D)
                                X &= " " & STR_PonEspacios("LOAD.DEPTH", D)
                                X &= " " & STR_PonEspacios("APPLIED", D)
                                X &= " " & STR_PonEspacios("AFFECTED", D)
                                X &= " " & STR_PonEspacios("DURATION", D)
                                X &= " " & STR_PonEspacios("PRESTR_RELA", D)
                                X &= " " & STR_PonEspacios("PRESTR_ALFA", D)


                                ImprimeLinea(Contenido, X)

                            End If

                            X = " " & STR_PonEspacios(Format(s), D)
                            X &= " " & STR_PonEspacios(Format(a), D)
                            With Me.Item(s).Cargas(a)
                                Dim TR As String = .Nombre

                                If TR Is Nothing Then TR = ""

                                TR = TR.Replace(" ", "_")
                                If TR = "" Then TR = "-"

                                X &= " " & STR_PonEspacios(TR, D, False)

                                Dim TesmSt As String
                                ' Prestressing is written as "Pretesado" or "Postesado"; any other
                                ' type is written as its enum name, which the LOAD.TYPE reader
                                ' matches in upper case.
                                Select Case .TipoEsfuerzo
                                    Case ClCarga.TiposEsfuerzos.Pretensado
                                        Select Case .TipoPretensado
                                            Case ClCarga.TiposPretensado.Pretesado
                                                TesmSt = "Pretesado"
                                            Case Else
                                                TesmSt = "Postesado"
                                        End Select
                                    Case Else
                                        TesmSt = .TipoEsfuerzo.ToString

                                End Select
                                X &= " " & STR_PonEspacios(TesmSt, D)
                                X &= " " & STR_PonEspacios(.ValorAccion.ToString, D)
                                X &= " " & STR_PonEspacios(.ProfAccion_m.ToString, D)
                                ' Subsection references are written as positions from
                                ' OrdenSubseccion; the reader looks those positions up in
                                ' ColSubsecciones, which is why the subsection table comes first.
                                Dim Act As Integer = Me.Item(s).OrdenSubseccion(.ActuaSobre)
                                X &= " " & STR_PonEspacios(Act.ToString, D)
                                Dim AfeS As Integer = Me.Item(s).OrdenSubseccion(.SeccionAfectada)
                                X &= " " & STR_PonEspacios(AfeS.ToString, D)
                                X &= " " & STR_PonEspacios(.DuracionCarga.ToString, D)
                                X &= " " & STR_PonEspacios(.Pret_PorcRelajacion.ToString, D)
                                X &= " " & STR_PonEspacios(.Pret_AlfaGrados.ToString, D)

                            End With
                            ImprimeLinea(Contenido, X)

                        Next
                    Next

                    'Incrementos de carga
                    For s = 1 To Count
                        ' Sequences are written per section, each listing its loads through
                        ' ListaCargas, which the SEQ.LOADS reader parses.
                        For Ic = 1 To Me.Item(s).IncrementosCarga.Count
                            With Me.Item(s).IncrementosCarga(Ic)
                                If Ic = 1 Then
                                    ImprimeLinea(Contenido, "")
                                    Dim X2 As String

                                    X2 = ">" & STR_PonEspacios("SECTION", D)
                                    X2 &= " " & STR_PonEspacios("SEQUENCE", D)
                                    X2 &= " " & STR_PonEspacios("SEQ.NAME", D)
                                    X2 &= " " & STR_PonEspacios("SEQ.LOADS", D)

                                    ImprimeLinea(Contenido, X2)

                                End If

                                X = " " & STR_PonEspacios(Format(s), D)
                                X &= " " & STR_PonEspacios(Format(Ic), D)

                                Dim IncN As String = .Nombre

                                If IncN = "" Then IncN = "-"
                                IncN = IncN.Replace(" ", "_")

                                X &= " " & STR_PonEspacios(IncN, D)
                                X &= " " & STR_PonEspacios(.ListaCargas, D)

                                ImprimeLinea(Contenido, X)

                            End With
                        Next
                    Next
                End If
            End If

            ' Assigning to the function name sets the result that returns when the Try ends
            ' normally.
            GrabarSeccionesContenido = Contenido


        Catch ex As Exception
            ' On error the message is shown and "" is returned, so GrabarSecciones then writes an
            ' empty text.
            MITEVEX.Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns True at the first section with loads and False otherwise; GrabarSeccionesContenido
    ''' uses it to decide whether to write the load tables.
    ''' </summary>
    Function HayAcciones() As Boolean
        Try
            For Each Se As ClSeccion In Me
                If Se.Cargas.Count > 0 Then Return True
            Next
            Return False

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds a section at the end, names it "(NombreSeccion)", optionally gives it material number
    ''' NumMaterial, and edits it in a modal FSeccion. Returns its position.
    ''' </summary>
    Public Function PantallaNuevo(Optional ByVal MostrarArmado As Boolean = False, Optional ByVal GeometriaObligatoria As Boolean = False, Optional ByVal PantallaEditarArmado As Boolean = False, Optional ByVal NumMaterial As Integer = 0) As Integer
        'Devuelve el número de elemento creado
        Try
            Add()
            Dim Elemento = Count
            ' NumMaterial is a 1-based position in Materiales; 0 or less leaves the section
            ' without material.
            If NumMaterial > 0 Then
                Me.Item(Elemento).Material = Materiales.Item(NumMaterial)
            End If
            Me.Item(Elemento).Nombre = "(NombreSeccion)"
            Me.Item(Elemento).MostrarArmado = MostrarArmado
            Dim Ef As New FSeccion
            Ef.z_Materiales = Materiales
            Ef.z_Seccion = Me.Item(Elemento)
            Ef.GeometriaObligatoria = GeometriaObligatoria
            Ef.EditarArmado = PantallaEditarArmado
            Ef.ShowDialog()
            Ef.Dispose()

            Return Elemento
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Edits section number Elemento in a modal FSeccion, passing the current family list and the
    ''' shared materials.
    ''' </summary>
    Public Function PantallaEditar(Optional ByRef Elemento As Integer = 0, Optional ByVal MostrarArmado As Boolean = False, Optional ByVal GeometriaObligatoria As Boolean = False, Optional ByVal PantallaEditarArmado As Boolean = False) As Boolean
        Try
            Dim Ef As New FSeccion

            ' A position of 0 or past the end, including the default, adds a new section; Elemento
            ' is ByRef and so gets the new position, and reinforcement editing is turned off for
            ' it.
            If Elemento <= 0 Or Elemento > Me.Count Then
                Add()
                Elemento = Count
                Me.Item(Elemento).Nombre = "(NombreSeccion)"
                PantallaEditarArmado = False
            End If
            Ef.z_Familias = Familias
            Ef.z_Materiales = Materiales
            Me.Item(Elemento).MostrarArmado = MostrarArmado
            Ef.z_Seccion = Me.Item(Elemento)
            Ef.GeometriaObligatoria = GeometriaObligatoria
            Ef.EditarArmado = PantallaEditarArmado
            Ef.ShowDialog()
            Ef.Dispose()

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Reads the whole file and parses it with LeerContenido; a missing file raises an exception
    ''' instead of returning.
    ''' </summary>
    Function LeerArchivo(ByRef Archivo As String) As Boolean
        If IO.File.Exists(Archivo) Then
            Dim Contenido As String = IO.File.ReadAllText(Archivo)
            LeerContenido(Contenido)
        Else
            Throw New Exception("No existe el archivo: " & Archivo)
        End If
    End Function

    ''' <summary>
    ''' Parses the text line by line into sections, appending after those already present. Column
    ''' names from the last '&gt;' line say what each token means, and the section and contour
    ''' numbers met earlier in a line say where later columns in that line are stored.
    ''' </summary>
    Function LeerContenido(ByRef Contenido As String) As Boolean
        Try
            Dim Parametros(2) As String
            Dim Val As String
            Dim Valor As Double
            Dim CabeceraSecciones As Boolean
            Dim Seccion As Integer
            Dim SeccionAnterior As Integer
            Dim Val2 As Integer 'Contorno
            Dim SS As Integer 'Subsección
            Dim NumCarga As Integer
            Dim NumIncremento As Integer
            Dim NumVertice As Integer
            Dim Forma As Boolean

            ' Materials are read from the same text only when the list is empty; otherwise
            ' material numbers in the text are looked up in the existing list.
            If Materiales.Count = 0 Then Materiales.LeerContenidoArchivo(Contenido)

            ' Section numbers in the text are shifted by this count, so reading appends instead of
            ' overwriting.
            Dim SeccionesPrevias As Integer = Count

            ' CRLF is turned into LF so each line can be split off with a single separator.
            Contenido = Contenido.Replace(vbCrLf, vbLf)
            Do While Contenido <> ""
                Dim X As Double = 0
                Dim Y As Double = 0

                Dim L As String
                ' VCad takes the text up to the LF and shortens Contenido, which is what lets the
                ' Do While end once every line has been taken.
                L = VCad(Contenido, vbLf)
                L = Trim(L)
                Dim L2 As String = L
                ' Data lines go to the local number format. With gl_SepDec ",", the token "1.5"
                ' becomes "1,5"; any "," already present is removed first.
                If Left(L, 1) <> "*" And Left(L, 1) <> ">" Then 'No transformamos puntos en las instrucciones
                    If gl_SepDec <> "." Then
                        L2 = L2.Replace(gl_SepDec, "")
                        L2 = L2.Replace(".", gl_SepDec)
                    End If
                End If

                If L2 <> "" Then
                    Select Case Left(L2, 1)
                        ' Lines starting with "<" are ignored.
                        Case "<"
                        ' A "*" line starts a block; only SECTIONS or SECCIONES turns
                        ' CabeceraSecciones on, and every other block, such as materials, is
                        ' ignored here.
                        Case "*" 'Cabecera
                            L2 = UCase(L2)
                            L2 = Right(L2, Len(L2) - 1)
                            L2 = Trim(L2)
                            If L2 <> "SECTIONS" And L2 <> "SECCIONES" Then
                                CabeceraSecciones = False
                            Else
                                CabeceraSecciones = True
                            End If
                        ' A '>' line replaces the column list. Names go in Parametros from index 1
                        ' in upper case, and ReDim keeps at least two slots, so a one-column
                        ' header leaves slot 2 as Nothing.
                        Case ">"
                            L2 = UCase(L2)
                            If CabeceraSecciones = True Then
                                L2 = Right(L2, Len(L2) - 1)
                                L2 = Trim(L2)
                                Dim NumParam As Integer = 0
                                ReDim Parametros(2)

                                While L2 <> ""
                                    NumParam += 1
                                    If NumParam > Parametros.GetUpperBound(0) Then ReDim Preserve Parametros(NumParam)
                                    Parametros(NumParam) = VCad(L2, "")
                                End While
                            End If 'Cabecera sección
                        Case Else
                            If CabeceraSecciones = True Then
                                ' For each column one token is taken from both L2, the converted
                                ' line, and L, the raw line, so the two stay in step.
                                For j As Integer = 1 To Parametros.GetUpperBound(0)
                                    Val = VCad(L2, "")
                                    Dim Ins As String
                                    Ins = VCad(L, "")
                                    Select Case Parametros(j)
                                        Case "FORMAT_A"
                                            If Ins = "-" Then Ins = ""
                                        Case "FORMAT_I"
                                            If Ins = "-" Then Ins = ""
                                        Case "FORMAT_D"
                                            If Ins = "-" Then Ins = ""

                                        ' A section number is offset by SeccionesPrevias: with 3
                                        ' sections already present, section 1 in the text becomes
                                        ' position 4. Missing sections up to that position are
                                        ' created at once.
                                        Case "SECTION", "SECCION"
                                            Valor = A_Double(Val)
                                            SeccionAnterior = Seccion
                                            Seccion = CInt(Valor) + SeccionesPrevias
                                            While Seccion > Me.Count
                                                Me.Add()
                                                ' Sections created here are marked NoCalcular until
                                                ' a NO_CALC column sets the real value.
                                                Me.Item(Me.Count).NoCalcular = True
                                            End While
                                        Case "MATERIAL"
                                            Valor = A_Double(Val)
                                            ' Only material numbers above 0 are looked up; 0 means
                                            ' no material.
                                            If CInt(Valor) > 0 And Seccion > 0 Then
                                                Me.Item(Seccion).Material = Materiales.Item(CInt(Valor))
                                            End If
                                        Case "CONT.MATERIAL"
                                            Valor = A_Double(Val)
                                            If CInt(Valor) > 0 And Seccion > 0 Then
                                                ' Contour columns use Val2, the contour number set
                                                ' by the CONTOUR column earlier in the same or a
                                                ' previous line.
                                                Me.Item(Seccion).ColContornos(Val2).Material = Materiales.Item(CInt(Valor))
                                            End If
                                        Case "CONT.MAT.EXT"
                                            Valor = A_Double(Val)
                                            If CInt(Valor) > 0 And Seccion > 0 Then
                                                Me.Item(Seccion).ColContornos(Val2).MaterialDescontar = Materiales.Item(CInt(Valor))
                                            End If
                                        Case "A"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).A = Valor
                                        Case "K"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).Kar = Valor

                                        Case "IY", "I1"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).I1 = Valor
                                        ' IZ, I2 and IX all fill I2, while IY and I1 fill I1, so
                                        ' both naming schemes load the same way.
                                        Case "IZ", "I2", "IX"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).I2 = Valor
                                        Case "J", "JX", "JZ"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).J = Valor

                                        Case "UD_L", "L_UNIT"
                                            If Val <> "" Then
                                                If Seccion > 0 Then Me.Item(Seccion).UdLon = Val
                                            End If
                                        Case "UD_LV"
                                            If Val <> "" Then
                                                ' "-" is the placeholder for an empty visual unit
                                                ' and is stored as "".
                                                If Val = "-" Then Val = ""
                                                If Seccion > 0 Then
                                                    Me.Item(Seccion).UdLonVis = Val
                                                End If
                                            End If
                                        Case "UD_FZA"
                                            If Val <> "" Then
                                                If Val = "-" Then Val = ""
                                                If Seccion > 0 Then
                                                    ' This sets the section's own force unit; after the
                                                    ' loop every section gets the first section's force
                                                    ' unit.
                                                    Me.Item(Seccion).UdFzaDiagrama = Val
                                                End If
                                            End If
                                        Case "ID"
                                            If Seccion > 0 Then Me.Item(Seccion).Id = Val
                                        Case "NAME", "NOMBRE"
                                            If Seccion > 0 Then Me.Item(Seccion).Nombre = Val
                                        Case "FAMILY", "FAMILIA"
                                            If Seccion > 0 Then
                                                ' "_" is the placeholder for no family.
                                                If Val = "_" Then Val = ""
                                                Me.Item(Seccion).Familia = Val
                                            End If
                                        Case "CONT.NAME", "CONT.NOMBRE"
                                            If Seccion > 0 Then Me.Item(Seccion).ColContornos(Val2).Nombre = Val

                                        Case "EDGE.REINFORCE", "ARMADO.PERIMETRAL"
                                            If Seccion > 0 Then Me.Item(Seccion).ColContornos(Val2).HayArmadoPerimetral = A_Integer(Val)


                                        Case "ER.DIAMETER_MM", "AP.DIAMETRO_MM"
                                            If Seccion > 0 Then Me.Item(Seccion).ColContornos(Val2).ArmaduraPerimetralDiametro_mm = A_Double(Val)
                                        Case "ER.COATING_CM", "AP.RECUBRIMIENTO_CM"
                                            If Seccion > 0 Then Me.Item(Seccion).ColContornos(Val2).ArmaduraPerimetralRecubrimientoMecanico_cm = A_Double(Val)

                                        Case "COORD.REINFORCE", "ARMADO.COORDENADAS"
                                            If Seccion > 0 Then
                                                With Me.Item(Seccion).ColContornos(Val2)
                                                    .HayArmadoPorCoordenadas = A_Integer(Val)
                                                    ' Reinforcement is shown when either edge or
                                                    ' coordinate reinforcement is on.
                                                    .MostrarArmado = .HayArmadoPorCoordenadas Or .HayArmadoPerimetral
                                                End With
                                            End If

                                        Case "UD"
                                            If Seccion > 0 Then
                                                If Val <> "-" Then
                                                    Me.Item(Seccion).UdLon = Val
                                                End If
                                            End If

                                        ' The old layout sets Forma, which stays True for the rest
                                        ' of this call, and makes sure contour 1 exists before its
                                        ' type is set.
                                        Case "SECT.TYPE", "SECC.TIPO"
                                            Forma = True
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then
                                                If Me.Item(Seccion).ColContornos.Count = 0 Then Me.Item(Seccion).ColContornos.Add("-", False, ClContorno.TiposContorno.SinDefinir, 0, 0, 0, 0, 0, 0, Nothing, Me.Item(Seccion).UdLon, Nothing, "")
                                                Me.Item(Seccion).ColContornos(1).TipoContorno = Val

                                            End If
                                        Case "CONTOUR.TYPE", "CONTORNO.TIPO"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 And Val2 > 0 Then Me.Item(Seccion).ColContornos(Val2).TipoContorno = Val
                                        Case "D1"
                                            Valor = A_Double(Val)
                                            ' In the old layout D1 to D6 go to contour 1;
                                            ' otherwise they go to contour Val2.
                                            If Seccion > 0 Then If Forma = True Then Me.Item(Seccion).ColContornos(1).D(1) = Valor Else Me.Item(Seccion).ColContornos(Val2).D(1) = Valor
                                        Case "D2"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then If Forma = True Then Me.Item(Seccion).ColContornos(1).D(2) = Valor Else Me.Item(Seccion).ColContornos(Val2).D(2) = Valor
                                        Case "D3"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then If Forma = True Then Me.Item(Seccion).ColContornos(1).D(3) = Valor Else Me.Item(Seccion).ColContornos(Val2).D(3) = Valor
                                        Case "D4"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then If Forma = True Then Me.Item(Seccion).ColContornos(1).D(4) = Valor Else Me.Item(Seccion).ColContornos(Val2).D(4) = Valor
                                        Case "D5"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then If Forma = True Then Me.Item(Seccion).ColContornos(1).D(5) = Valor Else Me.Item(Seccion).ColContornos(Val2).D(5) = Valor
                                        Case "D6"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then If Forma = True Then Me.Item(Seccion).ColContornos(1).D(6) = Valor Else Me.Item(Seccion).ColContornos(Val2).D(6) = Valor
                                        Case "INC_U"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then
                                                ' INC_U, INC_V and SIGN in an old-layout read only
                                                ' show a message and store nothing.
                                                If Forma = True Then
                                                    MsgBox("El formato es de una versión posterior de JaldaFen (INC_U)")
                                                Else
                                                    Me.Item(Seccion).ColContornos(Val2).Incremento_u = Valor
                                                End If
                                            End If
                                        Case "INC_V"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then
                                                If Forma = True Then
                                                    MsgBox("El formato es de una versión posterior de JaldaFen (INC_V)")
                                                Else
                                                    Me.Item(Seccion).ColContornos(Val2).Incremento_v = Valor
                                                End If
                                            End If
                                        Case "SIGN"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then
                                                If Forma = True Then
                                                    MsgBox("El formato es de una versión posterior de JaldaFen (INC_V)")
                                                Else
                                                    ' Codes 1 and 2 give Macizo and Hueco; 0 and any
                                                    ' other value give SegunCoordenadas.
                                                    If Valor = 0 Then
                                                        Me.Item(Seccion).ColContornos(Val2).Signo = ClContorno.Signos.SegunCoordenadas
                                                    ElseIf Valor = 1 Then
                                                        Me.Item(Seccion).ColContornos(Val2).Signo = ClContorno.Signos.Macizo
                                                    ElseIf Valor = 2 Then
                                                        Me.Item(Seccion).ColContornos(Val2).Signo = ClContorno.Signos.Hueco
                                                    Else
                                                        Me.Item(Seccion).ColContornos(Val2).Signo = ClContorno.Signos.SegunCoordenadas
                                                    End If
                                                End If
                                            End If
                                        Case "UC", "Uc" 'Coordenadas del origen del contorno
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).ColContornos(Val2).U_Origen = Valor
                                        Case "VC", "Vc"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).ColContornos(Val2).V_Origen = Valor
                                        Case "TETA"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).ColContornos(Val2).giroGrados = Valor

                                        ' Any non-zero value means the section is not calculated.
                                        Case "NO_CALC"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then Me.Item(Seccion).NoCalcular = (CInt(Valor) <> 0)

                                        ' Sets the current contour and adds empty contours until
                                        ' it exists; a number of 0 or less, or no section yet,
                                        ' resets the vertex counter.
                                        Case "CONTOUR", "CONTORNO"
                                            Dim vTemp As Integer = Val2
                                            Valor = A_Double(Val)
                                            Val2 = CInt(Valor)
                                            If Seccion > 0 And Val2 > 0 Then
                                                While Me.Item(Seccion).ColContornos.Count < Valor
                                                    Me.Item(Seccion).ColContornos.Add("", False, ClContorno.TiposContorno.SinDefinir, 0, 0, 0, 0, 0, 0, Nothing, Me.Item(Seccion).UdLon, Nothing, "")
                                                End While
                                                ' The vertex counter restarts only when section or
                                                ' contour change: three rows for contour (1,2) count
                                                ' vertices 1, 2, 3, and a row for (1,3) starts again
                                                ' at 0.
                                                If SeccionAnterior <> Seccion Or vTemp <> Val2 Then NumVertice = 0
                                            Else
                                                NumVertice = 0
                                            End If

                                        ' Adds empty sequences until number NumIncremento exists.
                                        Case "SEQUENCE" 'Incrementos de carga
                                            Valor = A_Double(Val)
                                            NumIncremento = CInt(Valor)
                                            If Seccion > 0 And NumIncremento > 0 Then
                                                While Me.Item(Seccion).IncrementosCarga.Count < NumIncremento
                                                    Me.Item(Seccion).IncrementosCarga.Add(New ClIncrementoCarga)
                                                End While

                                            End If

                                        Case "SEQ.NAME"
                                            If Seccion > 0 And NumIncremento > 0 Then
                                                Me.Item(Seccion).IncrementosCarga(NumIncremento).Nombre = Val
                                            End If

                                        ' Parses a sequence's load list into load numbers,
                                        ' coefficients and omitted loads. Terms are split on "+"
                                        ' when any "+" is present, otherwise on "-".
                                        Case "SEQ.LOADS"
                                            Dim Omit(0) As Integer
                                            Dim NumOmitidas As Integer = 0
                                            Dim VCombi() As String
                                            If InStr(Val, "+") > 0 Then
                                                VCombi = Val.Split("+"c)
                                            Else
                                                ' "-" becomes "~" and "~~" becomes "~-", so a double
                                                ' dash keeps a minus on the next number: "1-2--3"
                                                ' gives {"1","2","-3"}.
                                                Val = Val.Replace("-", "~")
                                                Val = Val.Replace("~~", "~-")
                                                VCombi = Val.Split("~"c)
                                            End If
                                            ' Both arrays are one longer than the number of terms;
                                            ' term k goes to index k+1 and index 0 stays 0.
                                            Dim Combi(VCombi.GetUpperBound(0) + 1) As Integer 'Está ampliado
                                            Dim dc(Combi.GetUpperBound(0)) As Double
                                            For Cmb = 0 To VCombi.GetUpperBound(0)
                                                Dim CmStr As String = VCombi(Cmb).Trim
                                                If CmStr <> "" Then
                                                    Dim Omitir As Boolean = False
                                                    ' A term in parentheses is kept but also listed in
                                                    ' Omit: "1+(2)" gives loads {0,1,2} and Omit {0,2}.
                                                    If CmStr.Substring(0, 1) = "(" And CmStr.Substring(CmStr.Length - 1) = ")" Then
                                                        CmStr = CmStr.Substring(1)
                                                        CmStr = CmStr.Substring(0, CmStr.Length - 1)
                                                        Omitir = True
                                                    End If 'Omitir carga
                                                    Dim Coef As Double = 1
                                                    ' A "coef*load" term gives its coefficient:
                                                    ' "1.35*[2]" stores load 2 with coefficient 1.35;
                                                    ' without "*" the coefficient is 1.
                                                    If InStr(CmStr, "*") <> 0 Then
                                                        Dim Cm2Str As String = VCad(CmStr, "*")
                                                        Coef = A_Double(Cm2Str)
                                                    End If
                                                    CmStr = CmStr.Trim

                                                    'Quitamos corchetes
                                                    If CmStr <> "" Then
                                                        ' Square brackets around the load number are
                                                        ' removed.
                                                        If CmStr.Substring(0, 1) = "[" And CmStr.Substring(CmStr.Length - 1) = "]" Then
                                                            CmStr = CmStr.Substring(1)
                                                            CmStr = CmStr.Substring(0, CmStr.Length - 1)
                                                        End If 'tiene corchetes

                                                        ' Only numeric terms are stored; any other term
                                                        ' leaves 0 in both arrays at its index.
                                                        If IsNumeric(CmStr) Then
                                                            Combi(Cmb + 1) = CmStr
                                                            If Omitir Then
                                                                NumOmitidas += 1
                                                                ReDim Preserve Omit(NumOmitidas)
                                                                Omit(NumOmitidas) = CmStr
                                                            End If
                                                            dc(Cmb + 1) = Coef
                                                        End If
                                                    End If
                                                End If
                                            Next

                                            Me.Item(Seccion).IncrementosCarga(NumIncremento).Cargas = Combi
                                            Me.Item(Seccion).IncrementosCarga(NumIncremento).Coeficientes = dc
                                            Me.Item(Seccion).IncrementosCarga(NumIncremento).Omitir = Omit

                                        ' Adds empty loads until number NumCarga exists; the LOAD
                                        ' columns after it use that number.
                                        Case "LOAD"
                                            Valor = A_Double(Val)
                                            NumCarga = CInt(Valor)
                                            If Seccion > 0 And NumCarga > 0 Then
                                                While Me.Item(Seccion).Cargas.Count < NumCarga
                                                    Me.Item(Seccion).Cargas.Add(New ClCarga)
                                                End While
                                            End If
                                        Case "LOAD.NAME"
                                            If Seccion > 0 And NumCarga > 0 Then
                                                Me.Item(Seccion).Cargas(NumCarga).Nombre = Val
                                            End If
                                        Case "LOAD.TYPE"
                                            If Seccion > 0 And NumCarga > 0 Then
                                                ' Type names are compared in upper case; an unknown
                                                ' name shows a message and leaves the type as it
                                                ' was.
                                                Select Case Val.ToUpper
                                                    Case "PRETENSADO", "POSTESADO", "PRETESADO"
                                                        Me.Item(Seccion).Cargas(NumCarga).TipoEsfuerzo = ClCarga.TiposEsfuerzos.Pretensado
                                                        If Val.ToUpper = "PRETESADO" Then
                                                            Me.Item(Seccion).Cargas(NumCarga).TipoPretensado = ClCarga.TiposPretensado.Pretesado
                                                        Else
                                                            Me.Item(Seccion).Cargas(NumCarga).TipoPretensado = ClCarga.TiposPretensado.Postesado
                                                        End If

                                                    Case "AXIL"
                                                        Me.Item(Seccion).Cargas(NumCarga).TipoEsfuerzo = ClCarga.TiposEsfuerzos.Axil
                                                    Case "FLECTOR"
                                                        Me.Item(Seccion).Cargas(NumCarga).TipoEsfuerzo = ClCarga.TiposEsfuerzos.Flector
                                                    Case "RETRACCION"
                                                        Me.Item(Seccion).Cargas(NumCarga).TipoEsfuerzo = ClCarga.TiposEsfuerzos.Retraccion
                                                    Case "TERMICO"
                                                        Me.Item(Seccion).Cargas(NumCarga).TipoEsfuerzo = ClCarga.TiposEsfuerzos.Termico
                                                    Case Else
                                                        MsgBox("Tipo de carga incorrecto: " & Val)
                                                End Select
                                            End If
                                        Case "LOAD.VALUE"
                                            If Seccion > 0 And NumCarga > 0 Then Me.Item(Seccion).Cargas(NumCarga).ValorAccion = A_Double(Val)
                                        Case "LOAD.DEPTH"
                                            If Seccion > 0 And NumCarga > 0 Then Me.Item(Seccion).Cargas(NumCarga).ProfAccion_m = A_Double(Val)
                                        Case "APPLIED"
                                            ' APPLIED and AFFECTED look up subsections by
                                            ' position, so the subsection table must have been
                                            ' read earlier.
                                            If Seccion > 0 And NumCarga > 0 And IsNumeric(Val) Then
                                                If CInt(Val) > 0 Then Me.Item(Seccion).Cargas(NumCarga).ActuaSobre = Me.Item(Seccion).ColSubsecciones(CInt(Val))
                                            End If
                                        Case "AFFECTED"
                                            If Seccion > 0 And NumCarga > 0 And IsNumeric(Val) Then
                                                If CInt(Val) > 0 Then Me.Item(Seccion).Cargas(NumCarga).SeccionAfectada = Me.Item(Seccion).ColSubsecciones(CInt(Val))
                                            End If
                                        Case "DURATION"
                                            'Tipo de duración
                                            If Seccion > 0 And NumCarga > 0 Then
                                                ' Any unknown duration, including an empty one,
                                                ' becomes SC.
                                                Select Case Val.ToUpper
                                                    Case "CP"
                                                        Me.Item(Seccion).Cargas(NumCarga).DuracionCarga = ClCarga.Duraciones.CP
                                                    Case "CP_TIPO2", "CP2"
                                                        Me.Item(Seccion).Cargas(NumCarga).DuracionCarga = ClCarga.Duraciones.CP2
                                                    Case "SCI"
                                                        Me.Item(Seccion).Cargas(NumCarga).DuracionCarga = ClCarga.Duraciones.SCi
                                                    Case "SCF"
                                                        Me.Item(Seccion).Cargas(NumCarga).DuracionCarga = ClCarga.Duraciones.SCf
                                                    Case Else
                                                        Me.Item(Seccion).Cargas(NumCarga).DuracionCarga = ClCarga.Duraciones.SC
                                                End Select
                                            End If
                                        Case "PRESTR_RELA"
                                            If Seccion > 0 And NumCarga > 0 Then
                                                Me.Item(Seccion).Cargas(NumCarga).Pret_PorcRelajacion = A_Double(Val)
                                            End If

                                        Case "PRESTR_ALFA"
                                            If Seccion > 0 And NumCarga > 0 Then
                                                Me.Item(Seccion).Cargas(NumCarga).Pret_AlfaGrados = A_Double(Val)
                                            End If

                                        ' Adds empty subsections until number SS exists.
                                        Case "SUBSECTION"
                                            Valor = A_Double(Val)
                                            SS = CInt(Valor)
                                            If Seccion > 0 And SS > 0 Then
                                                While Me.Item(Seccion).ColSubsecciones.Count < Valor
                                                    Me.Item(Seccion).ColSubsecciones.Add(New ClSubseccion)
                                                End While
                                            End If
                                        Case "SUBS.NAME"
                                            If Seccion > 0 And SS > 0 Then
                                                Me.Item(Seccion).ColSubsecciones(SS).Nombre = Val
                                            End If
                                        Case "CONTOURS"
                                            ' "-1-3" splits into {"", "1", "3"}; the empty piece
                                            ' fails IsNumeric, and the subsection gets the same
                                            ' contour objects as positions 1 and 3 of its section.
                                            Dim A() As String = Val.Split("-"c)
                                            If Seccion > 0 Then
                                                For C = 0 To A.GetUpperBound(0)
                                                    If IsNumeric(A(C)) Then
                                                        Me.Item(Seccion).ColSubsecciones(SS).ColContornos.Add(Me.Item(Seccion).ColContornos(CInt(A(C))))
                                                    End If
                                                Next
                                            End If

                                        ' Any non-zero value marks the contour as circular.
                                        Case "CONT.TYPE", "CONT.TIPO"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then
                                                Me.Item(Seccion).ColContornos(Val2).Circular = (CInt(Valor) <> 0)
                                            End If
                                        ' X and Y are reset at the start of every line and kept
                                        ' until the RADIUS or AS_CM2 column of the same line uses
                                        ' them.
                                        Case "X"
                                            Valor = A_Double(Val)
                                            X = Valor
                                        Case "Y"
                                            Valor = A_Double(Val)
                                            Y = Valor
                                        Case "RADIOUS", "RADIO", "RADIUS"
                                            Valor = A_Double(Val)
                                            'Add point.
                                            If Seccion > 0 Then
                                                With Me.Item(Seccion).ColContornos(Val2)
                                                    ' A RADIUS value adds a vertex only to polygon
                                                    ' contours; other contours just count NumVertice, so
                                                    ' BARS reaches a vertex they already have.
                                                    If .TipoContorno = ClContorno.TiposContorno.PorCoordenadas Then
                                                        .ColVertices.Nuevo(X, Y, Valor, .sistema)
                                                        NumVertice = .ColVertices.Count
                                                    Else
                                                        NumVertice += 1
                                                    End If
                                                End With
                                            End If

                                        Case "BARS", "BARRAS"
                                            Valor = A_Double(Val)
                                            If Seccion > 0 Then
                                                With Me.Item(Seccion).ColContornos(Val2)
                                                    ' BARS sets the bar count on the vertex counted by
                                                    ' the RADIUS column of the same line.
                                                    .ColVertices(NumVertice).numeroRedondosArmadoPerimetral = CInt(Valor)
                                                End With
                                            End If

                                        Case "AS_CM2"
                                            Valor = A_Double(Val)
                                            ' A bar with zero area is skipped.
                                            If Valor <> 0 Then
                                                If Seccion > 0 And Val2 > 0 Then
                                                    With Me.Item(Seccion).ColContornos(Val2)
                                                        .ColArmaduras.Add(New CArmado(X, Y, Valor, .sistema))
                                                    End With
                                                End If
                                            End If

                                        ' Empty or Nothing column names, such as the spare header
                                        ' slot, are skipped.
                                        Case ""

                                        Case Else
                                            ' An unknown column shows a message, and reading goes
                                            ' on with the next column.
                                            MsgBox("Título no entendido:" & Parametros(j))

                                    End Select

                                Next

                            End If   'CabeceraSecciones=True
                    End Select

                End If

            Loop


            'Ponemos misma fza y longitud a todas las secciones
            If Me.Count > 0 Then
                ' The collection's units come from the first section; UdFzaDiagrama goes through
                ' its setter, which copies it to all sections, or keeps the old unit if the value
                ' is not accepted.
                UdLon = Me.Item(1).UdLon
                UdLonVis = Me.Item(1).UdLonVis
                UdFzaDiagrama = Me.Item(1).UdFzaDiagrama
            End If

            'Pasamos ids de materiales y contornos a los objetos
            For s = 1 To Count
                ' Material and contour order numbers are refreshed after reading so later saves
                ' and subsection lists use current numbers.
                Materiales.ReasignarOrden()
                Me.Item(s).ColContornos.AsignaOrden()
            Next

            'Calculamos todas las propiedades
            Calcular(TiposCalculo.Compresion, 0)

        Catch ex As Exception
            ' On error the message is shown; lines read before the failure stay applied.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Writes all sections to a fixed temp file in the user's local app data folder, puts that file
    ''' on the clipboard and deletes it.
    ''' </summary>
    Sub Copiar()
        Try
            ' The same file name is used by Copiar and Pegar, so each call overwrites it.
            Dim arc As String = Application.LocalUserAppDataPath & "\$$$tempfile.sec"
            Me.GrabarSecciones(arc)
            PasaArchivoAPortapapeles(arc)
            IO.File.Delete(arc)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a toolbar combo with "number - name". With the blank first line on, combo index 3 is
    ''' section 3; without it, index 3 is section 4.
    ''' </summary>
    Public Function RellenaCombo(ByRef Combo As ToolStripComboBox, Optional ByVal PonerLineaEnBlanco As Boolean = False) As Boolean
        Try
            Combo.Items.Clear()
            If PonerLineaEnBlanco = True Then Combo.Items.Add("")
            For i = 1 To Count
                Combo.Items.Add(i & " - " & Item(i).Nombre)
            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Same as the toolbar overload, for a normal ComboBox.
    ''' </summary>
    Public Function RellenaCombo(ByRef Combo As ComboBox, Optional ByVal PonerLineaEnBlanco As Boolean = False) As Boolean
        Try
            Combo.Items.Clear()
            If PonerLineaEnBlanco = True Then Combo.Items.Add("")
            For i = 1 To Count
                Combo.Items.Add(i & " - " & Item(i).Nombre)
            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Writes the clipboard to the temp file and reads it, so pasted sections are appended after
    ''' the existing ones and then deleted from disk.
    ''' </summary>
    Sub Pegar()
        Try
            Dim arc As String = Application.LocalUserAppDataPath & "\$$$tempfile.sec"
            PasaPortapapelesAArchivo(arc)
            Me.LeerArchivo(arc)
            IO.File.Delete(arc)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs CalcularPropiedades on every section in order; an exception stops the loop, shows the
    ''' error and returns False.
    ''' </summary>
    Function Calcular(TipoCalculo As TiposCalculo, TipoAccion As Integer) As Boolean
        Try
            For Each S As ClSeccion In Me
                S.CalcularPropiedades(TipoCalculo, TipoAccion)
            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sets the material options, then the default units through the properties; setting "kN" also
    ''' runs UdFzaAplicar, which has nothing to update in the still empty list.
    ''' </summary>
    Public Sub New(MaterialesOmitirHA As Boolean)
        MyBase.New()

        Try
            Materiales.VerResistencia = True
            Materiales.OmitirHA = MaterialesOmitirHA
            UdFzaDiagrama = "kN"
            UdLon = "m"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows FImportar with Accion set to 1 and returns whatever Accion holds when the dialog
    ''' closes.
    ''' </summary>
    Function SeleccionarElemento() As Integer
        Try
            Dim F As New FImportar
            F.Accion = 1
            F.ShowDialog()
            SeleccionarElemento = F.Accion
            F.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Prints section NumeroSeccion only when it is between 1 and Count; other numbers do nothing.
    ''' </summary>
    Sub Imprime(NumeroSeccion As Integer, Optional ByRef PSettings As System.Drawing.Printing.PrinterSettings = Nothing)
        Try
            If NumeroSeccion > 0 And NumeroSeccion <= Me.Count Then
                Me.Item(NumeroSeccion).Imprime(PSettings)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the list with "(All)" under English UI cultures or "(Todas)" otherwise, followed by
    ''' Familias, whose first entry is the blank "".
    ''' </summary>
    Public Function RellenaFamilias(ByRef Lista As ListBox) As Boolean
        Try
            Dim L As String() = Me.Familias
            Lista.Items.Clear()
            ' Like "en*" matches culture names such as "en" and "en-US".
            If System.Globalization.CultureInfo.CurrentUICulture.ToString() Like "en*" Then
                Lista.Items.Add("(All)")
            Else
                Lista.Items.Add("(Todas)")
            End If
            For Each F In L
                Lista.Items.Add(F)
            Next


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills a checkbox tree with the sections of one family, or all of them, and optionally their
    ''' subsections as child nodes.
    ''' </summary>
    Public Function RellenaSecciones(TV As TreeView, Optional IncluirSubsecciones As Boolean = False, Optional Familia As String = "") As Boolean
        Try
            ' "(All)", "(Todas)" and "" all mean no filter; family matching is case-insensitive
            ' through ToUpper on both sides.
            If Familia = "(All)" Or Familia = "(Todas)" Then Familia = ""
            Familia = Familia.ToUpper
            TV.Nodes.Clear()
            TV.CheckBoxes = True
            Dim NumNodosB As Integer = 0
            For Each S As ClSeccion In Me
                Dim SeccionFamilia As String
                If S.Familia Is Nothing Then
                    SeccionFamilia = ""
                Else
                    SeccionFamilia = S.Familia.ToUpper
                End If

                If Familia = "" OrElse SeccionFamilia = Familia Then
                    ' Nodes are numbered only among those shown, so with a filter the tag is the
                    ' row number in the tree, not the section's position.
                    NumNodosB += 1
                    Dim Par As New TreeNode
                    Par.Text = NumNodosB.ToString & "-" & S.Id & "-" & S.Nombre
                    Par.Tag = NumNodosB.ToString
                    If IncluirSubsecciones = True Then
                        For i = 1 To S.ColSubsecciones.Count
                            Dim Nodo2 As TreeNode = Par.Nodes.Add(i.ToString & "-" & S.ColSubsecciones(i).Nombre)
                            ' Subsection tags have the form "node.subsection", for example "2.1".
                            Nodo2.Tag = NumNodosB.ToString & "." & i.ToString
                        Next
                    End If
                    TV.Nodes.Add(Par) 'Sección
                End If

            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Opens FSeleccionarSecciones on this collection and returns its z_Seleccion on OK, otherwise
    ''' "".
    ''' </summary>
    Public Function PantallaSeleccionarSecciones(Optional IncluirSubsecciones As Boolean = False) As String
        Try
            Dim FTab As New FSeleccionarSecciones
            FTab.z_ColSecciones = Me
            FTab.z_IncluirSubsecciones = IncluirSubsecciones
            If FTab.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return FTab.z_Seleccion
            Else
                Return ""
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Sets each section's Orden to its current position.
    ''' </summary>
    Public Function AsignaOrden() As Boolean
        Try
            For i = 1 To Count
                Item(i).Orden = i
            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
End Class
