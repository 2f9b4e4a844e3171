' Sizes or checks a collection of footings, builds one representative footing per footing type,
' and loads and saves the general footing parameters as a tagged text file. Dimensionar_ runs each
' footing's own sizing with one shared message list and then, by default, calls CalcularTipos.
' CalcularTipos gets the distinct type names from DimeTiposZapatas and builds, for each type, a
' clone that also carries the load cases of the other footings of that type. ArchivoGrabarDatos
' writes "- Key=Value" lines between <EHE_08.ZAPATAS> tags with "." as the decimal separator, and
' ArchivoLeer parses that layout back using gl_SepDec. The constructor sets the default material,
' coefficients and minimum sizes that these methods start from.
Imports SW.Util
Imports EVROLIN
Imports SL.Datos
Imports TallaVik

Partial Public Class EHE08

    Partial Public Class Zapatas

#Region "Declaraciones"

#End Region


        ''' <summary>
        ''' Dimensiona o comprueba todas las zapatas
        ''' </summary>
        ''' <param name="ReiniciarDimensiones">Si el valor pasado es true, ignora las dimensiones y recalcula la zapata como si fuera nueva. Si es false, usa las dimensiones de  la zapata como punto de partida</param>
        ''' <param name="OmitirCalcularTipos">Si es true omite la llamada a CalcularTipos - Por defecto es false</param>
        ''' <returns></returns>
        Public Function Dimensionar_(ReiniciarDimensiones As Boolean, Optional OmitirCalcularTipos As Boolean = False) As Boolean
            ' Any exception is reported through MostrarError, and the function then returns its
            ' default value of False.
            Try
                ' Both counters start at zero, so an empty collection reports "0 zapatas
                ' dimensionadas" with no failures and returns True.
                Dim ConErrores As Integer
                Dim ConDimensiones As Integer

                ' One message list is passed to every footing's Dimensionar call, so all their
                ' messages end up in the single dialog shown at the end.
                Dim Miz As MITEVEX.FListaMensajes = New MITEVEX.FListaMensajes
                Dim Resultado As Boolean

                ' Zapata.Dimensionar reinicia todas las zapatas: solo la primera llamada lo pide, para
                ' que no vuelvan al mínimo las ya dimensionadas.
                For n As Integer = 1 To Zapatas.Count
                    ' With three footings and ReiniciarDimensiones True, the flags passed are
                    ' True, False, False. With ReiniciarDimensiones False, all three get False.
                    If Zapatas(n).Dimensionar(Me, ReiniciarDimensiones And n = 1, Miz) Then
                        ConDimensiones += 1
                    Else
                        ConErrores += 1
                    End If
                Next
                ' The result becomes True only when no footing failed. One failure among ten
                ' footings returns False even though nine were sized.
                Resultado = False
                Miz.NuevaLinea(ConDimensiones.ToString + " zapatas dimensionadas", False)
                ' The note about the starting dimensions is added only when at least one footing
                ' was sized.
                If ConDimensiones > 0 Then
                    Miz.NuevaLinea("", False)
                    If ReiniciarDimensiones Then
                        Miz.NuevaLinea("(Zapatas reducidas al mínimo antes de dimensionar)", False)
                    Else
                        Miz.NuevaLinea("(Se han tomado como dimensiones mínimas las dimensiones existentes)", False)
                    End If
                End If
                If ConErrores <> 0 Then
                    Miz.NuevaLinea("", False)
                    Miz.NuevaLinea(ConErrores.ToString + " fallos *******", False)
                Else
                    Resultado = True
                End If

                ' Types are rebuilt after the loop so the clones start from the newly sized
                ' footings; this runs even when some footings failed.
                If Not OmitirCalcularTipos Then CalcularTipos()

                ' The dialog is modal, so the method returns only after the user closes it, and
                ' the form is disposed right after.
                Miz.ShowDialog()
                Miz.Dispose()
                Return Resultado

            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function


#Region "Tipos de zapatas"

        ''' <summary>
        ''' Devuelve los diferentes tipos de zapatas (a partir del índice 1)
        ''' </summary>
        ''' <returns></returns>
        Public Function DimeTiposZapatas() As String()
            Try
                Dim Cuenta As Integer = 0
                ' Element 0 is a placeholder so real types start at index 1. With no typed
                ' footings the result is a one-element array whose upper bound is 0, so loops from
                ' 1 do nothing.
                Dim Tipos(0) As String
                For a As Integer = 1 To Zapatas.Count
                    Dim Tipo As String = Zapatas(a).TipoZapata
                    ' Footings with an empty type name are left out of the type list.
                    If Tipo <> "" Then
                        Dim Existe As Boolean = False
                        ' This is a linear, case-insensitive search over the types found so far.
                        ' "A1" and "a1" count as one type, and the spelling of the first footing
                        ' met is the one kept.
                        For b As Integer = 1 To Tipos.GetUpperBound(0)
                            If Tipo.ToUpper = Tipos(b).ToUpper Then
                                Existe = True
                                Exit For
                            End If
                        Next
                        If Not Existe Then
                            Cuenta += 1
                            ' The array grows by one element for each new type, and ReDim Preserve
                            ' keeps the entries already stored.
                            ReDim Preserve Tipos(Cuenta)
                            Tipos(Cuenta) = Tipo
                        End If
                    End If
                Next
                Return Tipos
            Catch ex As Exception
                MostrarError(ex)
                ' Returning Nothing on error is handled by CalcularTipos, which checks for it
                ' before looping.
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Calcula los tipos de zapatas. Lee cada una de las zapatas e identifica los diferentes tipos. Después crea un nuevo set de zapatas igualando hipótesis y pilares
        ''' </summary>
        ''' <returns></returns>
        Public Function CalcularTipos() As Boolean
            Try
                ' Old type footings are removed from the last index down, so each removal does not
                ' shift the indexes still to visit. The collection is then replaced by a new one.
                If _TiposZapatas IsNot Nothing Then
                    For i = _TiposZapatas.Count To 1 Step -1
                        _TiposZapatas.Remove(i)
                    Next
                End If
                _TiposZapatas = New ColZapatas

                Dim tipos() As String
                ' Index 0 of the returned array is unused, so the loop below runs from 1 to the
                ' upper bound.
                tipos = DimeTiposZapatas()

                If tipos IsNot Nothing Then

                    Dim Zap1 As Zapata
                    Dim Zap2 As Zapata
                    Dim Tipo As String
                    For a As Integer = 1 To tipos.GetUpperBound(0)
                        Tipo = tipos(a)
                        Zap1 = Nothing
                        Dim Numero As Integer = 0
                        ' This finds the first footing of this type in collection order. Its index
                        ' is kept in Numero so that footing is skipped when the load cases are
                        ' merged below.
                        For b As Integer = 1 To Zapatas.Count
                            Zap2 = Zapatas(b)
                            If Zap2.TipoZapata.ToUpper = Tipo.ToUpper Then
                                Zap1 = Zap2
                                Numero = b
                                Exit For
                            End If
                        Next
                        If Zap1 IsNot Nothing Then

                            ' The representative is a clone of that first footing, renamed to the
                            ' type name, with the node numbers of its columns set to 0.
                            Dim ZapT As Zapata = Zap1.Clonar
                            ZapT.Nombre = Tipo

                            For b As Integer = 1 To ZapT.PilaresZapata.Count
                                ZapT.PilaresZapata(b).Nudo = 0
                            Next

                            ' The first footing's column count is used for every merged load case.
                            ' The per-column copy reads indexes 1 to this count from the other
                            ' footings' load cases, so footings of one type are expected to have
                            ' the same number of columns.
                            Dim Pilares As Integer = ZapT.PilaresZapata.Count

                            Dim Hips As Integer
                            Dim Hips2 As Integer
                            Dim Hip2 As Zapata.HipotesisZapata
                            Dim Hip3 As Zapata.HipotesisZapata
                            Dim mensaje As String
                            For b As Integer = 1 To Zapatas.Count
                                ' Every other footing of the same type, matched
                                ' case-insensitively, contributes all its load cases. If footings
                                ' 2, 5 and 7 share a type, footing 2 is cloned and the cases of 5
                                ' and 7 are appended; with three cases each, six are added.
                                If Zapatas(b).TipoZapata.ToUpper = Tipo.ToUpper And b <> Numero Then
                                    Hips = Zapatas(b).Hipotesis.Count
                                    For Hips2 = 1 To Hips
                                        Hip2 = Zapatas(b).Hipotesis(Hips2)
                                        ' Each case is added with the source case's name and type
                                        ' and sized for Pilares columns. Its wall values,
                                        ' surcharges and per-column values are then copied field
                                        ' by field.
                                        Hip3 = ZapT.Hipotesis.Add(Hip2.Nombre, Hip2.Tipo, Pilares, mensaje)

                                        Hip3.Muro_MU = Hip2.Muro_MU
                                        Hip3.Muro_MV = Hip2.Muro_MV
                                        Hip3.Muro_N = Hip2.Muro_N
                                        Hip3.Muro_QU = Hip2.Muro_QU
                                        Hip3.Muro_QV = Hip2.Muro_QV

                                        Hip3.Nombre = Hip2.Nombre
                                        Hip3.SC_Dcha = Hip2.SC_Dcha
                                        Hip3.SC_Izda = Hip2.SC_Izda
                                        Hip3.SC_TierrasSolera = Hip2.SC_TierrasSolera


                                        Hip3.SCL_Dcha = Hip2.SCL_Dcha
                                        Hip3.SCL_Izda = Hip2.SCL_Izda

                                        Hip3.Tipo = Hip2.Tipo

                                        ' Column values are copied by index, so column k of the
                                        ' source case goes to column k of the clone's case.
                                        For Pil2 As Integer = 1 To Pilares
                                            Hip3.Pilar_MU(Pil2) = Hip2.Pilar_MU(Pil2)
                                            Hip3.Pilar_MV(Pil2) = Hip2.Pilar_MV(Pil2)
                                            Hip3.Pilar_N(Pil2) = Hip2.Pilar_N(Pil2)
                                            Hip3.Pilar_QU(Pil2) = Hip2.Pilar_QU(Pil2)
                                            Hip3.Pilar_QV(Pil2) = Hip2.Pilar_QV(Pil2)
                                        Next
                                        Hip2 = Nothing
                                    Next
                                End If
                            Next
                            ' The clone is stored first, then sized with the two-argument
                            ' Dimensionar, which takes no message list, and only then calculated,
                            ' so Calcular works on the sized clone.
                            _TiposZapatas.Add(ZapT)
                            ZapT.Dimensionar(Me)
                            ZapT.Calcular(Me)
                        End If
                    Next
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

#End Region


        ''' <summary>
        ''' Calcula la zapata indicada de forma independiente
        ''' </summary>
        ''' <param name="Numero"></param>
        ''' <returns></returns>
        Public Function Calcular(Numero As Integer) As Boolean
            Try
                ' Numero is a 1-based index into Zapatas. An index out of range raises an
                ' exception, which MostrarError shows, and the function then returns False.
                Return Zapatas(Numero).Calcular(Me)
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function


#Region "Lectura de archivos"

        ''' <summary>
        ''' Archivo is ByRef, so when it is empty the path chosen in the open dialog is passed back
        ''' to the caller. The function returns True only when the opening tag was found; a
        ''' cancelled dialog, a missing file or a file without the tag give False.
        ''' </summary>
        Public Function ArchivoLeer(Optional ByRef Archivo As String = "") As Boolean
            Try
                If Archivo = "" Then Archivo = FormAbrirArchivo("Archivo de zapatas", , "Zapatas (*.zap)|*.zap")
                If Archivo <> "" Then
                    If System.IO.File.Exists(Archivo) Then
                        Dim DatosTodos As String = System.IO.File.ReadAllText(Archivo)
                        ' CRLF line ends are turned into LF before splitting, so files with either
                        ' line-end style split the same way.
                        DatosTodos = DatosTodos.Replace(vbCrLf, vbLf)
                        Dim Datos() As String = DatosTodos.Split(CChar(vbLf))
                        Dim Leyendo As Boolean = False
                        Dim LeyendoMaterial As Boolean = False
                        ' Lines before <EHE_08.ZAPATAS> are ignored, blank lines are skipped, and
                        ' reading stops at the closing tag.
                        For CC As Integer = 0 To Datos.GetUpperBound(0)
                            Dim CadenaOri As String = Datos(CC).Trim
                            If CadenaOri.Trim <> "" Then
                                If Not Leyendo Then
                                    Select Case CadenaOri.Trim
                                        Case "<EHE_08.ZAPATAS>"
                                            Leyendo = True
                                    End Select
                                Else
                                    Select Case CadenaOri.Trim
                                        Case "</EHE_08.ZAPATAS>"
                                            Exit For
                                        Case "<EHE_08.MATERIAL>"
                                            ' The material block is handed to Leer_EHE_HA together
                                            ' with the whole line array and the current index CC.
                                            EHE_Mat.Leer_EHE_HA(Datos, CC, 0)
                                        Case Else
                                            If LeyendoMaterial Then
                                                If CadenaOri.Trim = "</EHE_08.MATERIAL>" Then LeyendoMaterial = False
                                            Else

                                                Dim Cadena As String = CadenaOri
                                                ' ArchivoGrabarDatos writes each line as "-
                                                ' Key=Value". The leading dash is removed from the
                                                ' key below so that it matches the Select Case
                                                ' labels.
                                                Dim Propiedad As String = VCad(Cadena, "=")
                                                If Propiedad <> "" Then
                                                    If Propiedad.Substring(0, 1) = "-" Then
                                                        Propiedad = Propiedad.Substring(1).Trim
                                                    End If

                                                    ' The file always stores "." as the decimal
                                                    ' separator, so it is turned back into the local
                                                    ' separator before A_Double parses the value. The
                                                    ' project fields ("Proyect..." keys) are text saved
                                                    ' as typed, so they keep their points.
                                                    If gl_SepDec <> "." And Not Propiedad.StartsWith("Proyect") Then Cadena = Cadena.Replace(".", gl_SepDec)

                                                    ' Keys are matched exactly and are case-sensitive,
                                                    ' and unknown keys are ignored. Both
                                                    ' "ProyectoNombre" and "ProyectNombre" fill the
                                                    ' project name.
                                                    Select Case Propiedad
                                                        Case "ProyectoCodigo"
                                                            ProyectoCodigo = (Cadena)
                                                        Case "ProyectoNombre", "ProyectNombre"
                                                            ProyectoNombre = (Cadena)
                                                        Case "ProyectoSituacion"
                                                            ProyectoSituacion = (Cadena)
                                                        Case "ProyectoFecha"
                                                            ProyectoFecha = (Cadena)
                                                        Case "ProyectoAutor"
                                                            ProyectoAutor = (Cadena)
                                                        Case "LargoMin(m)"
                                                            LargoMin_m = Cadena.A_Double
                                                        Case "AnchoMin(m)"
                                                            AnchoMin_m = Cadena.A_Double
                                                        Case "CantoMin(m)"
                                                            CantoMin_m = Cadena.A_Double
                                                        Case "ArmadoPasos"
                                                            ' ArmadoPasos is kept as trimmed text, while the
                                                            ' numeric keys are parsed with A_Double after the
                                                            ' decimal separator has been converted.
                                                            ArmadoPasos = Cadena.Trim
                                                        Case "DensidadTerreno(kN/m3)"
                                                            DensidadTerreno_kN_m3 = Cadena.A_Double
                                                        Case "Kah"
                                                            Kah = Cadena.A_Double
                                                        Case "CoefRozamiento"
                                                            CoefRozamiento = Cadena.A_Double
                                                        Case "TensionAdm(kg/cm2)"
                                                            TensionAdm_kg_cm2 = Cadena.A_Double
                                                        Case "EspesorTierras(m)"
                                                            EspesorTierras_m = Cadena.A_Double
                                                        Case "EspesorSolera(m)"
                                                            EspesorSolera_m = Cadena.A_Double

                                                        Case "CoefVuelcoMay"
                                                            CoefVuelcoMay = Cadena.A_Double
                                                        Case "CoefVuelcoMayS"
                                                            CoefVuelcoMayS = Cadena.A_Double
                                                        Case "CoefVuelcoMin"
                                                            CoefVuelcoMin = Cadena.A_Double
                                                        Case "CoefVuelcoMinS"
                                                            CoefVuelcoMinS = Cadena.A_Double
                                                        Case "CoefDeslizaMay"
                                                            CoefDeslizaMay = Cadena.A_Double
                                                        Case "CoefDeslizaMayS"
                                                            CoefDeslizaMayS = Cadena.A_Double
                                                        Case "CoefDeslizaMin"
                                                            CoefDeslizaMin = Cadena.A_Double
                                                        Case "CoefDeslizaMinS"
                                                            CoefDeslizaMinS = Cadena.A_Double
                                                        Case "CoefArmadoMay"
                                                            CoefArmadoMay = Cadena.A_Double
                                                        Case "CoefArmadoMayS"
                                                            CoefArmadoMayS = Cadena.A_Double

                                                    End Select
                                                End If
                                            End If
                                    End Select
                                End If
                            End If
                        Next
                        ' Reaching this point means the file was read; the result tells whether
                        ' the opening tag was present.
                        Return Leyendo
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

#End Region

#Region "Grabación de archivos"

        Public Function ArchivoGrabar(Optional Archivo As String = "", Optional Preguntar As Boolean = False) As Boolean
            Try

                ' A save dialog is shown when no path is given or when Preguntar is True. If the
                ' dialog is cancelled the path stays empty, nothing is written, and False is
                ' returned.
                If Archivo = "" Or Preguntar Then Archivo = FormGuardarArchivo("Archivo de zapatas", , "Zapatas (*.zap)|*.zap")
                If Archivo <> "" Then
                    Dim Datos As String = ArchivoGrabarDatos()
                    ' The result is whatever GrabarTexto reports for writing the whole text.
                    Return (Sistema.Archivo.GrabarTexto(Archivo, Datos))
                End If

            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Builds the complete file text that ArchivoLeer parses. Reading is done by key, so the
        ''' order of the parameter lines is free, but each key must match a label in ArchivoLeer. An
        ''' error gives "".
        ''' </summary>
        Public Function ArchivoGrabarDatos() As String
            Try
                ' The opening tag must be on its own line, because ArchivoLeer compares each
                ' trimmed line against it exactly.
                Dim Datos As String = "<EHE_08.ZAPATAS>"
                Datos += vbCrLf
                Datos += vbCrLf + "- ProyectoCodigo=" + ProyectoCodigo
                Datos += vbCrLf + "- ProyectoNombre=" + ProyectoNombre
                Datos += vbCrLf + "- ProyectoSituacion=" + ProyectoSituacion
                Datos += vbCrLf + "- ProyectoFecha=" + ProyectoFecha
                Datos += vbCrLf + "- ProyectoAutor=" + ProyectoAutor
                ' The project fields are text and are written as typed: the change of decimal
                ' separator at the end starts after them.
                Dim FinTextos As Integer = Datos.Length

                Datos += vbCrLf + "- LargoMin(m)=" + LargoMin_m.ToString
                Datos += vbCrLf + "- AnchoMin(m)=" + AnchoMin_m.ToString
                Datos += vbCrLf + "- CantoMin(m)=" + CantoMin_m.ToString
                Datos += vbCrLf + "- ArmadoPasos=" + ArmadoPasos
                Datos += vbCrLf + "- CoefRozamiento=" + CoefRozamiento.ToString
                Datos += vbCrLf + "- DensidadTerreno(kN/m3)=" + DensidadTerreno_kN_m3.ToString
                Datos += vbCrLf + "- Kah=" + Kah.ToString
                Datos += vbCrLf + "- TensionAdm(kg/cm2)=" + TensionAdm_kg_cm2.ToString
                Datos += vbCrLf + "- EspesorTierras(m)=" + EspesorTierras_m.ToString
                Datos += vbCrLf + "- EspesorSolera(m)=" + EspesorSolera_m.ToString

                Datos += vbCrLf + "- CoefVuelcoMay=" + CoefVuelcoMay.ToString
                Datos += vbCrLf + "- CoefVuelcoMayS=" + CoefVuelcoMayS.ToString
                Datos += vbCrLf + "- CoefVuelcoMin=" + CoefVuelcoMin.ToString
                Datos += vbCrLf + "- CoefVuelcoMinS=" + CoefVuelcoMinS.ToString
                Datos += vbCrLf + "- CoefDeslizaMay=" + CoefDeslizaMay.ToString
                Datos += vbCrLf + "- CoefDeslizaMayS=" + CoefDeslizaMayS.ToString
                Datos += vbCrLf + "- CoefDeslizaMin=" + CoefDeslizaMin.ToString
                Datos += vbCrLf + "- CoefDeslizaMinS=" + CoefDeslizaMinS.ToString
                Datos += vbCrLf + "- CoefArmadoMay=" + CoefArmadoMay.ToString
                Datos += vbCrLf + "- CoefArmadoMayS=" + CoefArmadoMayS.ToString

                ' El material va en el bloque que ArchivoLeer pasa a Leer_EHE_HA: hormigón y acero pasivo.
                Datos += vbCrLf + "<EHE_08.MATERIAL>"
                ' Concrete and passive steel each add the lines produced by their own Grabar
                ' method inside the material tags.
                Datos += vbCrLf + _EHE_Mat.Hormigon.Grabar
                Datos += vbCrLf + _EHE_Mat.AceroPasivo.Grabar
                Datos += vbCrLf + "</EHE_08.MATERIAL>"

                Datos += vbCrLf + "</EHE_08.ZAPATAS>"

                ' Every gl_SepDec after the project fields becomes ".", so the file always uses a point
                ' as the decimal separator, whatever the regional settings. ArchivoLeer reverses this.
                ' With gl_SepDec = "," a Kah of 0,333 is written as 0.333. The replacement covers
                ' the rest of the text, including ArmadoPasos and the material block.
                If gl_SepDec <> "." Then Datos = Datos.Substring(0, FinTextos) + Datos.Substring(FinTextos).Replace(gl_SepDec, ".")
                Return Datos
            Catch ex As Exception
                MostrarError(ex)
                Return ""
            End Try
        End Function


#End Region

#Region "Pantallas"
        ''' <summary>
        ''' Muestra la pantalla del listado de zapatas
        ''' </summary>
        ''' <returns></returns>
        Public Function PantallaLista() As Boolean
            Try
                ' The list form gets this object through z_Zap and is shown modally; True is
                ' returned once it closes.
                Dim Miz As New FZapatasLista
                Miz.z_Zap = Me
                Miz.ShowDialog()
                Return True
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Muestra  la pantalla de parámetros
        ''' </summary>
        ''' <param name="FormPadre">Formulario 'padre'. Si no se indica se mostrará como diálogo</param>
        ''' <returns></returns>
        Public Function PantallaParametros(Optional ByRef FormPadre As Windows.Forms.Form = Nothing) As Boolean
            Try

                ' Without a parent the form is modal. With a parent it becomes an MDI child and
                ' the method returns at once. The form's Tag is set to "PG" before it is shown.
                Dim MyK As New FZapatasParametros
                MyK.Z_Zap = Me
                MyK.Tag = "PG"
                If FormPadre Is Nothing Then
                    MyK.ShowDialog()
                Else
                    MyK.MdiParent = FormPadre
                    MyK.Show()
                End If


            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

#End Region


        Public Sub New()

            Try
                _Zapatas = New ColZapatas

                ' The default material is reinforced concrete in kN and m under EHE08, with fck 25
                ' N/mm2, exposure IIa and a manually fixed cover of 50 mm plus a 10 mm margin.
                _EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.EHE08)
                _EHE_Mat.Hormigon.fck_Nmm2 = 25
                _EHE_Mat.Hormigon.AmbClaseGeneral = BelreMex.EHE08.Hormigon.TiposAmbiente.IIa
                _EHE_Mat.Hormigon.FijarRecubrimientoManualmente = True
                _EHE_Mat.Hormigon.RecMinimo_mm = 50
                _EHE_Mat.Hormigon.RecMargen_mm = 10

                _CoefRozamiento = 0.6
                _Kah = 0.333

                ' These coefficient defaults stay in effect until ArchivoLeer finds the matching
                ' key; a file that lacks a key leaves its default unchanged.
                _CoefVuelcoMay = 1.8
                _CoefVuelcoMayS = 1.2
                _CoefVuelcoMin = 0.9
                _CoefVuelcoMinS = 0.9
                _CoefDeslizaMay = 1.5
                _CoefDeslizaMayS = 1.1
                _CoefDeslizaMin = 0.9
                _CoefDeslizaMinS = 0.9
                _CoefArmadoMay = 1.5
                _CoefArmadoMayS = 1


                ' Minimum plan sizes are 1 m by 1 m with a 0.5 m depth, all in metres, as the
                ' "(m)" file keys show.
                _LargoMin_m = 1
                _AnchoMin_m = 1
                _CantoMin_m = 0.5

                ' _LargoCanto is neither written by ArchivoGrabarDatos nor read by ArchivoLeer, so
                ' it always starts at 4 whatever file is loaded.
                _LargoCanto = 4


                _EspesorSolera_m = 0.2
                _EspesorTierras_m = 0.2

                _DensidadTerreno_kN_m3 = 18
                ' Reading ArmadoPasos from the user settings has its own Try, so a failure there
                ' is ignored silently and leaves the field unchanged without showing an error.
                Try
                    _ArmadoPasos = My.Settings.ZapatasArmadoPasos
                Catch ex As Exception

                End Try

            Catch ex As Exception
                MostrarError(ex)
            End Try

        End Sub
    End Class

End Class
