' Keeps the structure's materials as a 1-based collection of CMaterial and moves them between
' memory, dialogs and a plain-text section format. TextoGrabarMateriales writes unit sections and
' a '* MATERIALS' table with a '>' header and one row per material, each row followed by the
' HORMIGON or ACERO blocks of its sub-objects. LeerContenidoArchivo reads that layout back,
' pairing row values with header names by position and handing each block to the material of the
' row before it. Force and length units live here and reach the materials through the unit setters
' and Calcular.
Imports TallaVik.Extensiones

Public Class ColMateriales
    Implements IEnumerable

    ''' <summary>
    ''' Underlying VB Collection. Its indices start at 1, which is why Item, Remove, ReasignarOrden
    ''' and the write loop all count from 1 to Count.
    ''' </summary>
    Private mCol As Collection
    ''' <summary>
    ''' Units start as kN and m. Reading a file overwrites these fields directly, without the
    ''' property setters, so materials already held keep their previous units until Calcular or a
    ''' setter pushes the new ones.
    ''' </summary>
    Private _UdFuerza As String = "kN"
    Private _UdLongitud As String = "m"

    Property OmitirHA As Boolean

    Property VerResistencia As Boolean = True

    ''' <summary>
    ''' Setting a unit also rewrites it on every material currently held, so each material's unit
    ''' matches the collection's. Materials added later take whatever units they are given when
    ''' constructed.
    ''' </summary>
    Property UdFuerza As String
        Get
            Return _UdFuerza
        End Get
        Set(value As String)
            _UdFuerza = value
            For Each Material As CMaterial In Me
                Material.UdFuerza = value
            Next
        End Set
    End Property
    Property UdLongitud As String
        Get
            Return _UdLongitud
        End Get
        Set(value As String)
            _UdLongitud = value
            For Each Material As CMaterial In Me
                Material.UdLongitud = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Renumbers Orden to match current positions. For example, after item 2 of 4 is removed, the
    ''' former items 3 and 4 get Orden 2 and 3.
    ''' </summary>
    Public Function ReasignarOrden() As Boolean
        Try
            For I = 1 To Me.Count
                Item(I).Orden = I
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Entries read 'index - name', e.g. '3 - Steel'. With PonerLineaEnBlanco the blank entry sits
    ''' at position 0, so the combo index equals the material index. Without it, the combo index is
    ''' the material index minus one.
    ''' </summary>
    Public Function RellenaCombo(ByRef Combo As ToolStripComboBox, Optional ByVal PonerLineaEnBlanco As Boolean = False) As Boolean
        Try
            Combo.Items.Clear()
            If PonerLineaEnBlanco = True Then Combo.Items.Add("")
            For I As Integer = 1 To Count
                Combo.Items.Add(CStr(I) & " - " & Item(I).Nombre)
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Fills a standard ComboBox the same way as the ToolStripComboBox overload. Both must stay in
    ''' step so that combo indices map to materials identically.
    ''' </summary>
    Public Function RellenaCombo(ByRef Combo As ComboBox, Optional ByVal PonerLineaEnBlanco As Boolean = False) As Boolean
        Try
            Combo.Items.Clear()
            If PonerLineaEnBlanco = True Then Combo.Items.Add("")
            For I As Integer = 1 To Count
                Combo.Items.Add(CStr(I) & " - " & Item(I).Nombre)
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds the text that LeerContenidoArchivo parses. Returns an empty string when there are no
    ''' materials or when writing fails. Separacion is the width handed to STR_PonEspacios for every
    ''' header name and value. FormatoStr2000 drops the unit sections and every column after NAME.
    ''' </summary>
    Public Function TextoGrabarMateriales(ByVal Optional Separacion As Integer = 22, ByVal Optional FormatoStr2000 As Boolean = False) As String
        Try
            If Count > 0 Then
                Dim Contenido As String = ""
                ' Unit sections come before the MATERIALS table. On reading, this means _UdFuerza
                ' and _UdLongitud are already set when row values are converted to N/mm2 and
                ' kg/m3.
                If Not FormatoStr2000 Then
                    If _UdFuerza <> "" Then
                        Contenido &= vbCrLf & "* MATERIALS.FORCE_UNIT"
                        Contenido &= vbCrLf & " " & _UdFuerza
                        Contenido &= vbCrLf
                    End If
                    If _UdLongitud <> "" Then
                        Contenido &= vbCrLf & "* MATERIALS.LENGHT_UNIT"
                        Contenido &= vbCrLf & " " & _UdLongitud
                        Contenido &= vbCrLf
                    End If
                End If

                Contenido &= vbCrLf & "* MATERIALS"
                ' Header names and row values are appended in the same order. The reader pairs
                ' each value with the header name at the same position after splitting on single
                ' spaces, so reordering one list without the other moves values into the wrong
                ' properties.
                Dim CadenaCabecera As String = ">" & TallaVik.Extensiones.STR_PonEspacios(" MATERIAL", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" E", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" RO", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" MU", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" TERM", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" G", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" NAME", Separacion, True, False)
                ' With FormatoStr2000 the header stops at NAME. The row-building If below cuts the
                ' rows at the same column, so header and rows keep the same number of fields.
                If Not FormatoStr2000 Then CadenaCabecera &=
                                                       TallaVik.Extensiones.STR_PonEspacios(" ID", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" TYPE", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" T-C", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" FC", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" FT", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" GAMMA", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" GAMMA_ACC", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" EPS_U_T", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" EPS_U_C", Separacion, True, False) &
                                                       TallaVik.Extensiones.STR_PonEspacios(" COLOR", Separacion, True, False)

                ' Grabado starts True so that the header comes before the first row. It is set
                ' again after any material that writes a block, so that row's successor gets a
                ' fresh header. A row of a type with no block leaves it False, and the next row
                ' follows without a header.
                Dim Grabado As Boolean = True
                For I As Integer = 1 To Count
                    If Grabado = True Then
                        ImprimeLinea(Contenido, CadenaCabecera)
                        Grabado = False
                    End If
                    Dim Material As CMaterial = Item(I)
                    'grabaMaterial
                    Dim nombreMaterial As String = Format(Material.Nombre.Trim, "")
                    nombreMaterial = nombreMaterial.Replace(" ", "_")
                    If nombreMaterial = "" Then nombreMaterial = "_"
                    ' The first column is the position I, not Orden. The reader checks that these
                    ' numbers run 1, 2, 3 in order.
                    Dim Texto As String = " " & TallaVik.Extensiones.STR_PonEspacios(" " & Format(I, ""), Separacion, True, False) &
                                                TallaVik.Extensiones.STR_PonEspacios(" " & Format(Material.E_ud, ""), Separacion, True, False) &
                                                TallaVik.Extensiones.STR_PonEspacios(" " & Format(Material.Ro_ud, ""), Separacion, True, False) &
                                                TallaVik.Extensiones.STR_PonEspacios(" " & Format(Material.Mu, ""), Separacion, True, False) &
                                                TallaVik.Extensiones.STR_PonEspacios(" " & Format(Material.Term, ""), Separacion, True, False) &
                                                TallaVik.Extensiones.STR_PonEspacios(" " & Format(Material.G_ud, ""), Separacion, True, False) &
                                                TallaVik.Extensiones.STR_PonEspacios(" " & nombreMaterial, Separacion, True, False)
                    If Not FormatoStr2000 Then
                        ' Writing also changes the material's Id in memory. An empty Id takes the
                        ' written name, and an unnamed material gets '_' plus its position, so the
                        ' third one becomes '_3'. Spaces in an existing Id are replaced so it
                        ' stays one token.
                        If Material.Id = "" Then
                            Material.Id = nombreMaterial.Replace(" ", "_")
                            If Material.Id = "_" Then Material.Id = "_" & Format(I, "")
                        Else
                            Material.Id = Material.Id.Replace(" ", "_")
                        End If
                        Texto &= TallaVik.Extensiones.STR_PonEspacios(" " & Material.Id, Separacion, True, False)

                        Dim StrTipo As String
                        ' These type words must match the TYPE cases in LeerContenidoArchivo. Any
                        ' type not listed here is written as OTRO and read back as Otro.
                        Select Case Material.Tipo
                            Case CMaterial.TipoMaterial.Hormigon
                                StrTipo = "HORMIGON"
                            Case CMaterial.TipoMaterial.HormigonArmado
                                StrTipo = "HORMIGON_ARMADO"
                            Case CMaterial.TipoMaterial.HormigonPretensado
                                StrTipo = "HORMIGON_PRETENSADO"
                            Case CMaterial.TipoMaterial.Acero
                                StrTipo = "ACERO"
                            Case CMaterial.TipoMaterial.ArmaduraPasiva
                                StrTipo = "ARMADURA_PASIVA"
                            Case CMaterial.TipoMaterial.ArmaduraActiva
                                StrTipo = "ARMADURA_ACTIVA"
                            Case Else
                                StrTipo = "OTRO"
                        End Select
                        Texto &= TallaVik.Extensiones.STR_PonEspacios(" " & StrTipo, Separacion, True, False)

                        'T=C
                        Dim Txt_TC As String = ""
                        If Material.Traccion Then
                            Txt_TC = "T"
                        Else
                            Txt_TC = "-"
                        End If
                        If Material.TIgualC Then
                            Txt_TC &= "="
                        Else
                            Txt_TC &= "-"
                        End If
                        If Material.Compresion Then
                            Txt_TC &= "C"
                        Else
                            Txt_TC &= "-"
                        End If
                        Texto &= TallaVik.Extensiones.STR_PonEspacios(" " & Txt_TC, Separacion, True, False)

                        ' These values are concatenated without Format, so they carry the current
                        ' culture's decimal separator. ImprimeLinea then turns that separator into
                        ' a point.
                        Texto &= STR_PonEspacios(" " & Material.FC_Ud, Separacion, True, False)
                        Texto &= STR_PonEspacios(" " & Material.FT_Ud, Separacion, True, False)
                        Texto &= STR_PonEspacios(" " & Material.CoefMinoracion, Separacion, True, False)
                        Texto &= STR_PonEspacios(" " & Material.CoefMinoracionAcc, Separacion, True, False)
                        Texto &= STR_PonEspacios(" " & Material.Eps_u_T, Separacion, True, False)
                        Texto &= STR_PonEspacios(" " & Material.Eps_u_C, Separacion, True, False)
                        ' Color.ToString gives text such as 'Color [Red]' or 'Color [A=255, R=220,
                        ' G=230, B=130]'. Removing the prefix and brackets and replacing spaces
                        ' yields 'Red' or 'A=255,_R=220,_G=230,_B=130', a single token the reader
                        ' splits again.
                        Dim Color As String = Material.ColorRelleno.ToString
                        Color = Color.Replace("Color ", "")
                        Color = Color.Replace(" ", "_")
                        Color = Color.Replace("[", "")
                        Color = Color.Replace("]", "")
                        Texto &= STR_PonEspacios(" " & Color, Separacion, True, False)
                    End If
                    ' DejarPunto keeps the points in names and Ids, which ImprimeLinea would
                    ' otherwise strip from a data row under a comma locale.
                    ImprimeLinea(Contenido, Texto, True)

                    ' Blocks are appended straight to Contenido without ImprimeLinea, so their
                    ' separators are whatever each Grabar produces. A type with no case here
                    ' writes no block and leaves Grabado False.
                    Select Case Material.Tipo
                        Case CMaterial.TipoMaterial.Hormigon
                            ' The concrete block comes from HormigonAci when the code is Aci08 and
                            ' from Hormigon for any other code. This mirrors the two concrete
                            ' closing tags the reader distinguishes.
                            Select Case Material.Norma
                                Case CMaterial.Normativas.Aci08
                                    Contenido &= vbCrLf & Material.HormigonAci.Grabar
                                Case Else
                                    Contenido &= vbCrLf & Material.Hormigon.Grabar
                            End Select
                            Grabado = True
                        Case CMaterial.TipoMaterial.HormigonArmado
                            Select Case Material.Norma
                                Case CMaterial.Normativas.Aci08
                                    Contenido &= vbCrLf & Material.HormigonAci.Grabar
                                Case Else
                                    Contenido &= vbCrLf & Material.Hormigon.Grabar
                            End Select
                            Contenido &= vbCrLf & Material.AceroPasivo.Grabar
                            Grabado = True
                        Case CMaterial.TipoMaterial.HormigonPretensado
                            ' Hormigón, acero pasivo y acero activo, en el orden en que se leen.
                            Select Case Material.Norma
                                Case CMaterial.Normativas.Aci08
                                    Contenido &= vbCrLf & Material.HormigonAci.Grabar
                                Case Else
                                    Contenido &= vbCrLf & Material.Hormigon.Grabar
                            End Select
                            Contenido &= vbCrLf & Material.AceroPasivo.Grabar
                            Contenido &= vbCrLf & Material.AceroActivo.Grabar
                            Grabado = True
                        Case CMaterial.TipoMaterial.Acero
                            Contenido &= vbCrLf & Material.AE.Grabar
                            Grabado = True
                        Case CMaterial.TipoMaterial.ArmaduraActiva
                            Contenido &= vbCrLf & Material.AceroActivo.Grabar
                            Grabado = True
                        Case CMaterial.TipoMaterial.ArmaduraPasiva
                            Contenido &= vbCrLf & Material.AceroPasivo.Grabar
                            Grabado = True
                    End Select
                    Material = Nothing
                Next
                ' Ends the section with one more line break.
                ImprimeLinea(Contenido, "")
                Return Contenido
            Else
                Return ""
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Appends one line to Contenido after a line break. Contenido is ByRef, so the caller's text
    ''' grows in place.
    ''' </summary>
    Private Sub ImprimeLinea(ByRef Contenido As String, ByVal Linea As String, Optional ByVal DejarPunto As Boolean = False)
        Try
            ' The file always uses a point as decimal separator. With a comma locale, data
            ' lines first lose their points, taken as group separators, then the comma becomes
            ' a point: "21.000,5" turns into "21000,5" and then "21000.5". Lines starting with
            ' "*" or ">" keep their points, so tags such as "* MATERIALS.FORCE_UNIT" survive, and
            ' so do the material rows, sent with DejarPunto, whose names and Ids may hold points.
            If gl_SepDec <> "." Then 'no tiene punto
                If Left(Linea, 1) <> "*" And Left(Linea, 1) <> ">" Then
                    If Not DejarPunto Then Linea = Linea.Replace(".", "")
                End If
                Linea = Linea.Replace(gl_SepDec, ".") 'ponemos punto, sea formato estructura o info
            End If
            Contenido &= vbCrLf & Linea
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Linear search by exact Id that returns the first match, so with duplicate Ids the later
    ''' materials are never returned. Returns Nothing when no Id matches.
    ''' </summary>
    Public Function DimeMaterial(ByVal MaterialId As String) As CMaterial
        For Each mat As CMaterial In Me
            If mat.Id = MaterialId Then Return mat
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Appends an existing material, under sKey when one is given. A key already in use makes
    ''' Collection.Add throw; the error is reported and the function returns False.
    ''' </summary>
    Public Function Add(ByVal Material As CMaterial, Optional ByRef sKey As String = "") As Boolean
        Try
            If Len(sKey) = 0 Then
                mCol.Add(Material)
            Else
                mCol.Add(Material, sKey)
            End If
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shows FUds with the current units. On OK the new units go through the property setters, so
    ''' every held material is updated at once. Cancel returns False and changes nothing.
    ''' </summary>
    Public Function PantallaCambiarUnidades() As Boolean
        Try
            Using Frm As New FUds
            Frm.z_UdFza = UdFuerza
            Frm.z_UdLong = UdLongitud
            Dim Rp = Frm.ShowDialog()
            If Rp = Windows.Forms.DialogResult.OK Then
                UdFuerza = Frm.z_UdFza
                UdLongitud = Frm.z_UdLong
                Return True
            End If
            End Using
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Pushes the collection's units into each material before calling its own Calcular, so every
    ''' result uses the same units. The first exception stops the loop, is reported, and the
    ''' function returns False.
    ''' </summary>
    Public Function Calcular() As Boolean
        Try
            For Each Mat As CMaterial In Me
                Mat.UdFuerza = UdFuerza
                Mat.UdLongitud = UdLongitud
                Mat.Calcular()
            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds, converts, computes and appends a material in one call, then returns it, or returns
    ''' Nothing after reporting an error. With EGF_Nmm2__Ro_kgm3 False, E, G, FC and FT are taken in
    ''' UdFza per UdLong squared and Ro per UdLong cubed, then converted. Mu and Term are stored as
    ''' given in both cases.
    ''' </summary>
    Public Function Add(ByVal TipoMat As CMaterial.TipoMaterial, ByVal UdFza As String, ByVal UdLong As String, ByVal Nombre As String,
                        ByVal Normativa As CMaterial.Normativas,
                        ByVal EGF_Nmm2__Ro_kgm3 As Boolean, ByVal E As Double, ByVal Ro As Double, ByVal Mu As Double, ByVal Term As Double, ByVal G As Double,
                        ByVal ColorRelleno As Color, ByVal Traccion As Boolean, ByVal Compresion As Boolean, ByVal TIgualC As Boolean, ByVal FC As Double, ByVal FT As Double, ByVal CoefMinoracion As Double, ByVal CoefMinoracionAcc As Double,
                        Optional ByRef sKey As String = "") As CMaterial

        Try
            Dim Material As New CMaterial(TipoMat, UdFza, UdLong, Normativa)
            With Material
                .Nombre = Nombre
                .Mu = Mu
                .Term = Term
                Dim vE, vG, vRo, vFC, vFT As Double
                If EGF_Nmm2__Ro_kgm3 Then
                    'datos en N/mm2 y en kg/m3
                    vE = E
                    vG = G
                    vRo = Ro
                    vFC = FC
                    vFT = FT
                Else
                    ' The source unit is built as text. With UdFza 'kN' and UdLong 'm' it is
                    ' 'kN/m2' for the stresses and 'kN/m3' for the density.
                    vE = EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, E, UdFza & "/" & UdLong & "2", "N/mm2")
                    vG = EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, G, UdFza & "/" & UdLong & "2", "N/mm2")
                    vRo = EHE08.CalculaUnidades(EHE08.TiposUnidades.Densidad, Ro, UdFza & "/" & UdLong & "3", "kg/m3")
                    vFC = EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, FC, UdFza & "/" & UdLong & "2", "N/mm2")
                    vFT = EHE08.CalculaUnidades(EHE08.TiposUnidades.Tension, FT, UdFza & "/" & UdLong & "2", "N/mm2")
                End If
                .E_Nmm2 = vE
                .G_Nmm2 = vG
                .Ro_kgm3 = vRo

                .ColorRelleno = ColorRelleno
                .Traccion = Traccion
                .Compresion = Compresion
                .TIgualC = TIgualC
                .FC_Nmm2 = vFC
                .FT_Nmm2 = vFT
                .CoefMinoracion = CoefMinoracion
                .CoefMinoracionAcc = CoefMinoracionAcc
                ' Calcular runs only after every property is set, so derived values come from the
                ' converted inputs. Anything a caller sets afterwards, such as the reader's Id and
                ' strains, lands on an already computed material.
                .Calcular()
            End With
            If Len(sKey) = 0 Then
                mCol.Add(Material)
            Else
                mCol.Add(Material, sKey)
            End If
            Add = Material
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Add = Nothing
        End Try


    End Function


    ''' <summary>
    ''' Access is 1-based. An index outside 1..Count shows a message naming the index and returns
    ''' Nothing instead of throwing, so callers must check for Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As CMaterial
        Get
            Try
                If mCol.Count >= Index And Index > 0 Then
                    Item = CType(mCol(Index), CMaterial)
                Else
                    MsgBox(My.Resources.UserMsg.NoExisteElMaterial & ": " & Index)
                    Item = Nothing
                End If
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Item = Nothing
            End Try

        End Get
    End Property
    ''' <summary>
    ''' Lookup by the key given to Add. An unknown key makes the Collection throw; the error is
    ''' reported and the property returns Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Key As String) As CMaterial
        Get
            Try
                Item = CType(mCol.Item(Key), CMaterial)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Item = Nothing
            End Try

        End Get
    End Property


    Public ReadOnly Property Count() As Integer
        Get
            Count = mCol.Count()
        End Get
    End Property

    ''' <summary>
    ''' Hands out the underlying Collection's enumerator. The For Each loops over Me in this class
    ''' walk the materials through it.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        GetEnumerator = mCol.GetEnumerator
    End Function

    ''' <summary>
    ''' Index must be in 1..Count; out-of-range values show a message and return False. Orden is not
    ''' renumbered here; ReasignarOrden does that.
    ''' </summary>
    Public Function Remove(ByVal Index As Integer) As Boolean
        Try
            Select Case Index
                Case Is <= 0
                    MsgBox(My.Resources.UserMsg.NoExisteElMaterial & ": " & Index)
                    Return False
                Case Is > Count
                    MsgBox(My.Resources.UserMsg.NoExisteElMaterial & ": " & Index)
                    Return False
                Case Else
                    mCol.Remove(Index)
                    Return True
            End Select
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Every member reaches mCol without checking for Nothing, so the Collection is created here
    ''' before anything else can run.
    ''' </summary>
    Public Sub New()
        mCol = New Collection
    End Sub

    ''' <summary>
    ''' Without a parent form, FMateriales opens modally and is disposed when closed. With a parent
    ''' it opens as an MDI child tagged 'Materiales' and the call returns at once, while the form
    ''' keeps editing this same collection. Errors return False with no message.
    ''' </summary>
    Public Function MostrarPantallaDefinirMateriales(Optional ByVal FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
        Try
            If FormPadre Is Nothing Then
                Using Frm As New FMateriales
                    Frm.z_Materiales = Me
                    Frm.ShowDialog()
                    Return True
                End Using
            Else
                ' This form is not in a Using block because it must outlive the call as an MDI
                ' child.
                Dim Frm As New FMateriales
                Frm.Tag = "Materiales"
                Frm.z_Materiales = Me
                Frm.MdiParent = FormPadre
                Frm.Show()
                Return True
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reuses FMateriales in selection mode: editing tools hidden, selection tools shown, and the
    ''' list's multiselect set as requested. Returns the form's z_Seleccion on OK, and an empty
    ''' string on cancel or error, so empty means nothing was chosen.
    ''' </summary>
    Public Function MostrarPantallaSeleccionarMateriales(Optional ByVal Multiseleccion As Boolean = False) As String
        Try
            Using Frm As New FMateriales
                Frm.z_Materiales = Me
                Frm.TS_Editar.Visible = False
                Frm.TS_Seleccionar.Visible = True
                Frm.LV.MultiSelect = Multiseleccion
                If Multiseleccion Then
                    Frm.Text = My.Resources.UserMsg.SeleccioneMateriales
                Else
                    Frm.Text = My.Resources.UserMsg.SeleccioneMateriales
                End If
                Dim Rp = Frm.ShowDialog
                If Rp = Windows.Forms.DialogResult.OK Then
                    Return Frm.z_Seleccion
                Else
                    Return ""
                End If
            End Using

        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the result of parsing the file's text. A missing file or a read error gives False,
    ''' with the reason in RespError.
    ''' </summary>
    Public Function LeerArchivo(ByVal Archivo As String, Optional ByRef RespError As String = "") As Boolean
        Try
            RespError = ""
            If IO.File.Exists(Archivo) Then
                Dim Str As String = IO.File.ReadAllText(Archivo)
                Return LeerContenidoArchivo(Str, RespError)
            Else
                RespError = My.Resources.UserMsg.ArchivoNoEncontrado & " " & Archivo
            End If
        Catch ex As Exception
            RespError = ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Parses the layout written by TextoGrabarMateriales and appends the materials to this
    ''' collection, keeping any already there. It runs line by line: TipoDato tracks the current '*'
    ''' section, Sp holds the latest header names, and LeyendoMaterial switches to collecting block
    ''' lines until their closing tag. Numbering problems are gathered in RespError, yet the result
    ''' is still True.
    ''' </summary>
    Public Function LeerContenidoArchivo(ByVal Contenido As String, Optional ByRef RespError As String = "") As Boolean
        Try
            RespError = ""

            Dim Sp() As String = Nothing
            Dim SpUds() As String = Nothing
            Dim TipoDato As String = ""

            Dim NumNudos As Integer

            Dim LeerMateriales As Boolean = False
            ' Numbering is checked only when starting from an empty collection. Otherwise the
            ' file's numbers start at 1 while the new materials land after the existing ones.
            If Me.Count = 0 Then LeerMateriales = True

            'variables acero
            Dim LeyendoMaterial As Boolean = False
            ' The material of the most recent row; the blocks after a row belong to it.
            ' AceroPasivoLeido separates the first ACERO block of a HormigonPretensado row from
            ' the second.
            Dim UltimoMaterialLeido As CMaterial = Nothing
            Dim AceroPasivoLeido As Boolean = False

            Dim SPMaterial() As String = Nothing

            ' Lines are split on LF alone, so CRLF pairs are reduced first. The loop ends only
            ' when Contenido is empty, so each VCad call must shorten it.
            Contenido = Contenido.Replace(vbCrLf, vbLf)
            While Contenido <> ""
                Dim Linea As String = EVROLIN.Datos.VCad(Contenido, vbLf)
                ' Empty lines are skipped in both modes, so blank lines inside a block never reach
                ' SPMaterial.
                If Linea <> "" Then
                    ' In block mode every line, including the closing tag, is stored after the
                    ' opening tag at index 0. The buffer has room for indices 0 to 100.
                    If LeyendoMaterial Then
                        NumNudos += 1
                        'insertar la linea en el spmateiral y añadir 1 al num nudos
                        SPMaterial(NumNudos) = Linea
                        Select Case Linea.Trim 'puede estar vacia si es un bloque
                            ' An ACI closing tag sets the code to Aci08. If the material has no
                            ' ACI concrete yet, one is created and the EHE Hormigon is dropped,
                            ' leaving a single concrete object for Grabar to choose.
                            Case "</HORMIGON_ACI08>" 'repartirlo con normativa  < o >
                                UltimoMaterialLeido.Norma = CMaterial.Normativas.Aci08
                                If UltimoMaterialLeido.HormigonAci Is Nothing Then UltimoMaterialLeido.HormigonAci = New ACI08.Hormigon : UltimoMaterialLeido.Hormigon = Nothing
                                UltimoMaterialLeido.HormigonAci.Leer(SPMaterial, 0, 0)
                                LeyendoMaterial = False
                            ' A plain concrete closing tag fills Hormigon and sets the code to
                            ' Ehe08.
                            Case "</HORMIGON>" 'repartirlo con normativa  < o >
                                UltimoMaterialLeido.Norma = CMaterial.Normativas.Ehe08
                                UltimoMaterialLeido.Hormigon.Leer(SPMaterial, 0, 0)
                                LeyendoMaterial = False
                            ' All steels share one tag, so the target is chosen by the type of the
                            ' last row. Acero fills AE, HormigonArmado and ArmaduraPasiva fill
                            ' AceroPasivo, and ArmaduraActiva fills AceroActivo. A block after a
                            ' row of any other type is collected but read into nothing.
                            Case "</ACERO>" 'repartirlo con normativa  < o >
                                Select Case UltimoMaterialLeido.Tipo
                                    Case CMaterial.TipoMaterial.Acero
                                        UltimoMaterialLeido.AE.Leer(SPMaterial, 0, 0)
                                    Case CMaterial.TipoMaterial.HormigonArmado, CMaterial.TipoMaterial.ArmaduraPasiva
                                        UltimoMaterialLeido.AceroPasivo.Leer(SPMaterial, 0, 0)
                                    Case CMaterial.TipoMaterial.ArmaduraActiva
                                        UltimoMaterialLeido.AceroActivo.Leer(SPMaterial, 0, 0)
                                    ' El hormigón pretensado lleva primero el acero pasivo y luego el activo.
                                    Case CMaterial.TipoMaterial.HormigonPretensado
                                        If AceroPasivoLeido Then
                                            UltimoMaterialLeido.AceroActivo.Leer(SPMaterial, 0, 0)
                                        Else
                                            UltimoMaterialLeido.AceroPasivo.Leer(SPMaterial, 0, 0)
                                            AceroPasivoLeido = True
                                        End If
                                End Select
                                LeyendoMaterial = False
                        End Select

                    Else
                        'repartir en sp lineas
                        Select Case Linea.Trim
                            ' An opening tag starts a new block buffer. The opening line sits at
                            ' index 0, and NumNudos counts the lines stored after it.
                            Case "<HORMIGON>", "<ACERO>", "<HORMIGON_ACI08>"
                                LeyendoMaterial = True
                                ReDim SPMaterial(100)
                                NumNudos = 0
                                SPMaterial(0) = Linea
                            Case Else
                                ' The two unit tags also contain 'MATERIALS', so they must be
                                ' tested before the plain table tag. Any other '*' line clears
                                ' TipoDato, and the lines under it are ignored until a known tag
                                ' appears.
                                If Linea.Substring(0, 1) = "*" Then 'Tipo Dato
                                    If InStr(Linea, "MATERIALS.FORCE_UNIT") Then
                                        TipoDato = "UF"
                                    ElseIf InStr(Linea, "MATERIALS.LENGHT_UNIT") Then
                                        TipoDato = "UL"
                                    ElseIf InStr(Linea, "MATERIALS") Then
                                        TipoDato = "MT"
                                    Else
                                        TipoDato = ""
                                    End If
                                Else
                                    Select Case TipoDato
                                        Case "UF"
                                            ' Unit values are trimmed because written unit lines
                                            ' carry a leading space.
                                            _UdFuerza = Linea.Trim
                                        Case "UL"
                                            _UdLongitud = Linea.Trim
                                        Case "MT"
                                            ' Inside the table, a line starting with 'C' is a
                                            ' comment and one starting with '>' is a header.
                                            ' Written rows begin with a space, so they reach the
                                            ' data branch. Rows met before any header are skipped
                                            ' because Sp is still Nothing.
                                            Select Case Linea.Substring(0, 1)
                                                Case "C"
                                                    'comentario no hacemos nada
                                                Case ">" 'Cabecera
                                                    ' Drops the '>' and collapses the spaces, so '>
                                                    ' MATERIAL   E   RO' splits into MATERIAL, E and RO,
                                                    ' one name per column.
                                                    Linea = Linea.Substring(1)
                                                    Linea = ArreglaLinea(Linea)
                                                    Sp = Linea.Split(CType(" ", Char()))
                                                Case Else
                                                    Linea = ArreglaLinea(Linea)
                                                    SpUds = Linea.Split(CType(" ", Char()))
                                                    If Not Sp Is Nothing Then
                                                        ' These are the defaults for columns the header
                                                        ' lacks: zero for numbers, an empty name and Id,
                                                        ' type Otro and code SinDefinir. A table written
                                                        ' with FormatoStr2000, which stops at NAME,
                                                        ' therefore still loads.
                                                        Dim e As Double = 0 'E
                                                        Dim f As Double = 0 'Ro
                                                        Dim g As Double = 0 'Mu
                                                        Dim h As Double = 0 'Term
                                                        Dim i As Double = 0 'G
                                                        Dim Nombre As String = ""
                                                        Dim StrId As String = ""
                                                        Dim TipoMaterial As CMaterial.TipoMaterial = CMaterial.TipoMaterial.Otro
                                                        Dim CoefMinoracion As Double = 0
                                                        Dim CoefMinoracionAcc As Double = 0
                                                        Dim EpsUltTracAcero As Double = 0
                                                        Dim EpsUltTCompAcero As Double = 0
                                                        Dim ColorRelleno As Color
                                                        Dim Traccion, Compresion, TIgualC As Boolean
                                                        Dim Normativa As CMaterial.Normativas = CMaterial.Normativas.SinDefinir
                                                        Dim fC As Double = 0
                                                        Dim fT As Double = 0
                                                        Dim ll As Integer = Sp.GetUpperBound(0)
                                                        For J = 0 To ll
                                                            ' Header names are matched without regard to case,
                                                            ' and unknown names are skipped. CODE and F are
                                                            ' accepted even though the writer emits neither.
                                                            Select Case Sp(J).Trim.ToUpper
                                                                Case "MATERIAL"
                                                                    ' Rows must be numbered consecutively from 1. If the
                                                                    ' second row read says 3, IdMat - 1 is 2 while Count
                                                                    ' is 1, and a message is queued.
                                                                    Dim IdMat As Integer = A_Integer(SpUds(J), False)
                                                                    If (IdMat - 1) <> Me.Count Then
                                                                        If LeerMateriales Then RespError &= "Materiales mal numerados" & vbCrLf
                                                                    End If
                                                                Case "E"
                                                                    ' The file stores points. Turning them into
                                                                    ' gl_SepDec before A_Double mirrors ImprimeLinea, so
                                                                    ' '21000.5' becomes '21000,5' when the separator is
                                                                    ' a comma.
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    e = A_Double(SpUds(J), False)
                                                                Case "RO"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    f = A_Double(SpUds(J), False)
                                                                Case "MU"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    g = A_Double(SpUds(J), False)
                                                                Case "TERM"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    h = A_Double(SpUds(J), False)
                                                                Case "G"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    i = A_Double(SpUds(J), False)
                                                                Case "NAME"
                                                                    ' '_' is the writer's mark for an empty name and
                                                                    ' becomes empty again. Underscores that stand for
                                                                    ' spaces are kept, so 'Hormigon_base' keeps its
                                                                    ' underscore.
                                                                    Nombre = If(SpUds(J) = "_", "", SpUds(J))
                                                                Case "ID"
                                                                    StrId = SpUds(J)
                                                                    ' An Id of '_' is cleared the same way, while Ids
                                                                    ' such as '_3' are kept.
                                                                    If StrId = "_" Then StrId = ""
                                                                Case "TYPE"
                                                                    ' Both the underscored words the writer uses and the
                                                                    ' same words without underscores are accepted.
                                                                    ' Anything else, including OTRO, leaves the type as
                                                                    ' Otro.
                                                                    Select Case SpUds(J).ToUpper
                                                                        Case "HORMIGON", "HORMIGÓN"
                                                                            TipoMaterial = CMaterial.TipoMaterial.Hormigon
                                                                        Case "HORMIGON_ARMADO", "HORMIGONARMADO"
                                                                            TipoMaterial = CMaterial.TipoMaterial.HormigonArmado
                                                                        Case "HORMIGON_PRETENSADO", "HORMIGONPRETENSADO"
                                                                            TipoMaterial = CMaterial.TipoMaterial.HormigonPretensado
                                                                        Case "ACERO"
                                                                            TipoMaterial = CMaterial.TipoMaterial.Acero
                                                                        Case "ARMADURA_ACTIVA", "ARMADURAACTIVA"
                                                                            TipoMaterial = CMaterial.TipoMaterial.ArmaduraActiva
                                                                        Case "ARMADURA_PASIVA", "ARMADURAPASIVA"
                                                                            TipoMaterial = CMaterial.TipoMaterial.ArmaduraPasiva
                                                                        Case Else

                                                                    End Select
                                                                Case "EPS_U_T"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    EpsUltTracAcero = A_Double(SpUds(J), False)
                                                                Case "EPS_U_C"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    EpsUltTCompAcero = A_Double(SpUds(J), False)
                                                                Case "COLOR"
                                                                    ' A token containing 'A=' is split at 'R=', 'G=' and
                                                                    ' 'B=' into four parts, and the colour is set only
                                                                    ' when all four are numeric. Any other token has its
                                                                    ' underscores turned back into spaces and is passed
                                                                    ' to Color.FromName.
                                                                    If SpUds(J) <> "" Then
                                                                        Dim StrC As String = SpUds(J)
                                                                        StrC = StrC.Replace("_", " ")
                                                                        If InStr(StrC, "A=") Then
                                                                            StrC = StrC.Replace("A=", "")
                                                                            'ahora estará 0 R=220 G=230 B=130, lo pasamos a color 
                                                                            Dim vA As String = EVROLIN.Datos.VCad(StrC, "R=")
                                                                            Dim vR As String = EVROLIN.Datos.VCad(StrC, "G=")
                                                                            Dim vG As String = EVROLIN.Datos.VCad(StrC, "B=")
                                                                            Dim vB As String = EVROLIN.Datos.VCad(StrC, "")
                                                                            If IsNumeric(vA) AndAlso IsNumeric(vR) AndAlso IsNumeric(vG) AndAlso IsNumeric(vB) Then
                                                                                ColorRelleno = Color.FromArgb(CInt(vA), CInt(vR), CInt(vG), CInt(vB))
                                                                            End If
                                                                        Else
                                                                            ColorRelleno = Color.FromName(StrC)
                                                                        End If
                                                                    End If
                                                                Case "F", "FC"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    fC = A_Double(SpUds(J), False)
                                                                Case "FT"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    fT = A_Double(SpUds(J), False)
                                                                Case "T-C"
                                                                    ' Flags are found anywhere in the token, with T and
                                                                    ' C matched in either case. 'T-C' gives Traccion and
                                                                    ' Compresion without TIgualC, and '-=C' gives
                                                                    ' TIgualC and Compresion only. An empty token leaves
                                                                    ' the three flags as they are.
                                                                    If SpUds(J) <> "" Then
                                                                        If InStr(SpUds(J), "=") > 0 Then TIgualC = True Else TIgualC = False
                                                                        If InStr(SpUds(J).ToUpper, "T") > 0 Then Traccion = True Else Traccion = False
                                                                        If InStr(SpUds(J).ToUpper, "C") > 0 Then Compresion = True Else Compresion = False
                                                                    End If
                                                                Case "GAMMA"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    CoefMinoracion = A_Double(SpUds(J), False)
                                                                Case "GAMMA_ACC"
                                                                    If gl_SepDec <> "." Then SpUds(J) = SpUds(J).Replace(".", gl_SepDec)
                                                                    CoefMinoracionAcc = A_Double(SpUds(J), False)
                                                                Case "CODE"
                                                                    Select Case SpUds(J).ToUpper
                                                                        Case "EHE08"
                                                                            Normativa = CMaterial.Normativas.Ehe08
                                                                        Case "ACI08"
                                                                            Normativa = CMaterial.Normativas.Aci08
                                                                        Case Else

                                                                    End Select

                                                            End Select
                                                        Next

                                                        ' Passing False tells Add the values are in the
                                                        ' file's units, meaning _UdFuerza and _UdLongitud as
                                                        ' read from the unit sections, so they are converted
                                                        ' to N/mm2 and kg/m3.
                                                        UltimoMaterialLeido = Add(TipoMaterial, _UdFuerza, _UdLongitud, Nombre, Normativa, False, e, f, g, h, i, ColorRelleno, Traccion, Compresion, TIgualC,
                                                         fC, fT, CoefMinoracion, CoefMinoracionAcc)
                                                        ' Id and the ultimate strains are set after Add, and
                                                        ' so after the material's Calcular. AceroPasivoLeido
                                                        ' is reset so that a new HormigonPretensado row
                                                        ' starts again with its passive steel.
                                                        UltimoMaterialLeido.Id = StrId
                                                        AceroPasivoLeido = False
                                                        UltimoMaterialLeido.Eps_u_C = EpsUltTCompAcero
                                                        UltimoMaterialLeido.Eps_u_T = EpsUltTracAcero

                                                    End If
                                            End Select

                                    End Select
                                End If
                        End Select

                    End If
                End If

            End While
            ' Numbering messages are shown together in one box; they do not change the True
            ' result.
            If RespError <> "" Then MsgBox(RespError)
            Return True
        Catch ex As Exception
            RespError = ex.ToString
        End Try

    End Function

    ''' <summary>
    ''' Prepares a line for splitting on single spaces. It trims the line, turns each tab into two
    ''' spaces, then halves runs of spaces until none remain, so ' 1&lt;tab&gt;&lt;tab&gt;2   3'
    ''' becomes '1 2 3'.
    ''' </summary>
    Private Function ArreglaLinea(ByVal Linea As String) As String
        Try
            Linea = Linea.Trim
            Linea = Linea.Replace(vbTab, "  ")
            Do While InStr(Linea, "  ") > 0
                Linea = Linea.Replace("  ", " ")
            Loop
            Return Linea
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Muestra la pantalala para crear un nuevo material
    ''' </summary>
    Public Function MostrarPantallaNuevoMaterial(ByVal Tipo As CMaterial.TipoMaterial, ByVal Normativa As CMaterial.Normativas) As CMaterial
        Try
            ' A SinDefinir type makes the user choose one. If the choice is cancelled and the type
            ' is still SinDefinir, it falls back to Hormigon.
            If Tipo = CMaterial.TipoMaterial.SinDefinir Then
                Tipo = CMaterial.MostrarPantallaSeleccionarTipoMaterial()
                If Tipo = CMaterial.TipoMaterial.SinDefinir Then
                    Tipo = CMaterial.TipoMaterial.Hormigon
                End If
            End If
            ' The draft material uses the collection's units and the given code, and is edited on
            ' its own. On OK only a clone is added and returned, so the edited instance never
            ' enters the collection. Any other dialog result returns Nothing.
            Dim Mat As New CMaterial(Tipo, UdFuerza, UdLongitud, Normativa)
            Dim Rp = Mat.MostrarPantallaEditar()
            Select Case Rp
                Case DialogResult.OK
                    Dim NMat = Mat.Clonar
                    Add(NMat)
                    Return NMat
                Case Else
                    Return Nothing
            End Select


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shows FLicencia modally and reports any error with its full text in a message box.
    ''' </summary>
    Public Function MostrarPantallaLicencia() As Boolean
        Try
            Dim Frm As New FLicencia
            Frm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


End Class
