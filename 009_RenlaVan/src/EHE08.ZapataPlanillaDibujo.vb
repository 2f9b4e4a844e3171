' Fills a text drawing template for one footing and writes the result out as a DXF file, and also
' draws the footing in a 3D view. GeneraPlanilla gets the template path from DimePlantilla and
' replaces each "$$Name$" marker with project, geometry, material, pillar, reinforcement and
' bearing values. It then evaluates the "@@Opera:" and "@@Calcula:" expressions left in the text,
' so marker substitution has to finish before those expressions are read. The output file name
' joins the configured folder, the current date and the footing name, and the outcome is reported
' through the message list passed in. DibujaZapata3D projects the outline, wall, pillars, axes
' and, for a valid load case, the soil stress diagram through the given view.
Option Strict Off
Option Explicit On
Imports BelreMex
Imports BelreMex.EHE08
Imports JaldaFen
Imports TallaVik
Imports SL.Dibujo

Partial Public Class EHE08

    Partial Public Class Zapata

        ''' <summary>
        ''' Returns True only when the file is written. An empty template path, a refused overwrite,
        ''' a failed write or any exception caught below leaves the default False. Zap supplies the
        ''' project data, design factor, bar-spacing steps and fallback bearing value, while the
        ''' footing itself supplies geometry and results.
        ''' </summary>
        Public Function GeneraPlanilla(Zap As Zapatas, ByRef FLog As MITEVEX.FListaMensajes) As Boolean
            Try

                ' DimePlantilla also receives FLog, so it can log why no template is available. An
                ' empty path ends the method here, returning False.
                Dim RutaPlantilla As String = DimePlantilla(FLog)
                If RutaPlantilla = "" Then
                    Exit Function
                End If

                Dim Texto As String
                Texto = System.IO.File.ReadAllText(RutaPlantilla)

                ' Every marker ends with "$", so a shorter marker such as "$$Canto$" can't match
                ' inside "$$Canto_m$" or "$$CantoUtil$". The order of these replacements therefore
                ' doesn't matter.
                With Zap
                    Texto = Texto.Replace("$$ProyectoCodigo$", .ProyectoCodigo)
                    Texto = Texto.Replace("$$ProyectoNombre$", .ProyectoNombre)
                    Texto = Texto.Replace("$$ProyectoSituacion$", .ProyectoSituacion)
                    Texto = Texto.Replace("$$ProyectoFecha$", .ProyectoFecha)
                    Texto = Texto.Replace("$$ProyectoAutor$", .ProyectoAutor)
                End With


                Texto = Texto.Replace("$$Nombre$", Me.Nombre)


                ' Markers without "_m" take values multiplied by 100 and rounded to whole numbers.
                ' The "_m" variants below take the raw values with up to six decimals. For
                ' example, a Canto of 0.75 gives "75" here and "0.75" for $$Canto_m$.
                Texto = Texto.Replace("$$Canto$", Format(Me.Canto * 100, "0"))
                Texto = Texto.Replace("$$CantoUtil$", Format(Me.CantoUtil * 100, "0"))
                Texto = Texto.Replace("$$HCaliz$", Format(Me.ProfundidadCaliz_m * 100, "0"))
                ' HCalizEmp is the cup depth less 0.05, and HLosaInf is Canto minus the cup depth.
                ' With Canto 0.8 and a depth of 0.5, these give "45" and "30".
                Texto = Texto.Replace("$$HCalizEmp$", Format((Me.ProfundidadCaliz_m - 0.05) * 100, "0"))
                Texto = Texto.Replace("$$HLosaInf$", Format((Me.Canto - Me.ProfundidadCaliz_m) * 100, "0"))


                Dim Largo As Double
                Dim Ancho As Double
                With Me.GeometriaPlanta
                    ' Largo takes AnchoMax and Ancho takes CantoMax of the plan geometry. The same
                    ' two values feed both the centimetre markers and the "_m" markers.
                    Largo = .AnchoMax()
                    Ancho = .CantoMax()

                End With

                Texto = Texto.Replace("$$Largo$", Format(Largo * 100, "0"))
                Texto = Texto.Replace("$$Ancho$", Format(Ancho * 100, "0"))


                Dim TipoCalizTXT As String = ""
                ' A connection type not listed here leaves $$TipoConexion$ replaced by an empty
                ' string.
                Select Case Me.TipoConexion
                    Case TipoDeConexion.InSitu
                        TipoCalizTXT = "In situ"
                    Case TipoDeConexion.CalizInterior
                        TipoCalizTXT = "Cáliz interior"
                    Case TipoDeConexion.CalizExterior
                        TipoCalizTXT = "Cáliz exterior"
                    Case TipoDeConexion.Vainas
                        TipoCalizTXT = "Vainas"
                End Select

                Texto = Texto.Replace("$$TipoConexion$", TipoCalizTXT)


                Texto = Texto.Replace("$$Canto_m$", Format(Me.Canto, "0.######"))
                Texto = Texto.Replace("$$CantoUtil_m$", Format(Me.CantoUtil, "0.######"))
                Texto = Texto.Replace("$$HCaliz_m$", Format(Me.ProfundidadCaliz_m, "0.######"))
                Texto = Texto.Replace("$$HCalizEmp_m$", Format(Me.ProfundidadCaliz_m - 0.05, "0.######"))
                Texto = Texto.Replace("$$HLosaInf_m$", Format(Me.Canto - Me.ProfundidadCaliz_m, "0.######"))


                Texto = Texto.Replace("$$Largo_m$", Format(Largo, "0.######"))
                Texto = Texto.Replace("$$Ancho_m$", Format(Ancho, "0.######"))

                ' Only the first contour and its first four vertices, indexed from 1, go into the
                ' U1..V4 markers, each both in centimetres and in raw form.
                With Me.GeometriaPlanta.ColContornos(1)
                    Texto = Texto.Replace("$$U1$", Format(.ColVertices(1).U * 100, "0"))
                    Texto = Texto.Replace("$$V1$", Format(.ColVertices(1).V * 100, "0"))

                    Texto = Texto.Replace("$$U2$", Format(.ColVertices(2).U * 100, "0"))
                    Texto = Texto.Replace("$$V2$", Format(.ColVertices(2).V * 100, "0"))

                    Texto = Texto.Replace("$$U3$", Format(.ColVertices(3).U * 100, "0"))
                    Texto = Texto.Replace("$$V3$", Format(.ColVertices(3).V * 100, "0"))

                    Texto = Texto.Replace("$$U4$", Format(.ColVertices(4).U * 100, "0"))
                    Texto = Texto.Replace("$$V4$", Format(.ColVertices(4).V * 100, "0"))

                    Texto = Texto.Replace("$$U1_m$", Format(.ColVertices(1).U, "0.######"))
                    Texto = Texto.Replace("$$V1_m$", Format(.ColVertices(1).V, "0.######"))

                    Texto = Texto.Replace("$$U2_m$", Format(.ColVertices(2).U, "0.######"))
                    Texto = Texto.Replace("$$V2_m$", Format(.ColVertices(2).V, "0.######"))

                    Texto = Texto.Replace("$$U3_m$", Format(.ColVertices(3).U, "0.######"))
                    Texto = Texto.Replace("$$V3_m$", Format(.ColVertices(3).V, "0.######"))

                    Texto = Texto.Replace("$$U4_m$", Format(.ColVertices(4).U, "0.######"))
                    Texto = Texto.Replace("$$V4_m$", Format(.ColVertices(4).V, "0.######"))

                End With

                ' The accidental-situation markers call the same members with
                ' TiposSituacion.Accidental, while the plain markers call them with no situation
                ' argument.
                With EHE_Mat
                    Texto = Texto.Replace("$$GammaC$", .Hormigon.GammaC.ToString)
                    Texto = Texto.Replace("$$GammaS$", .AceroPasivo.GammaS.ToString)
                    Texto = Texto.Replace("$$GammaC_Acc$", .Hormigon.GammaC(TiposSituacion.Accidental).ToString)
                    Texto = Texto.Replace("$$GammaS_Acc$", .AceroPasivo.GammaS(TiposSituacion.Accidental).ToString)

                    Texto = Texto.Replace("$$fck$", .Hormigon.fck_Nmm2.ToString)
                    Texto = Texto.Replace("$$fcd$", .Hormigon.fcd_Nmm2.ToString)
                    Texto = Texto.Replace("$$fcd_Acc$", .Hormigon.fcd_Nmm2(TiposSituacion.Accidental).ToString)
                    Texto = Texto.Replace("$$fyk$", .AceroPasivo.fyk_Nmm2.ToString)
                    Texto = Texto.Replace("$$fyd$", .AceroPasivo.fyd_Nmm2.ToString)
                    Texto = Texto.Replace("$$fyd_Acc$", .AceroPasivo.fyd_Nmm2(TiposSituacion.Accidental).ToString)
                    Dim ControlTXT As String = ""
                    ' Any execution control level other than Intenso or Normal leaves $$Control$
                    ' empty.
                    Select Case .Hormigon.ControlEjecucion
                        Case Hormigon.TiposControlEjecucion.Intenso
                            ControlTXT = "Intenso"
                        Case Hormigon.TiposControlEjecucion.Normal
                            ControlTXT = "Normal"
                    End Select
                    Texto = Texto.Replace("$$Control$", ControlTXT)


                    Texto = Texto.Replace("$$Hormigon$", .Hormigon.Denominacion)
                    Texto = Texto.Replace("$$Acero$", .AceroPasivo.Denominacion())

                    Texto = Texto.Replace("$$RecMinimo_mm$", .Hormigon.RecMinimo_mm.ToString)
                    Texto = Texto.Replace("$$RecNominal_mm$", .Hormigon.RecNominal_mm.ToString)

                    Texto = Texto.Replace("$$AmbClaseGeneral$", .Hormigon.AmbClaseGeneralTexto)
                    Texto = Texto.Replace("$$AmbClaseEspecifica$", .Hormigon.AmbClaseEspecificaTexto)

                    Texto = Texto.Replace("$$Consistencia$", .Hormigon.Consistencia.ToString)
                    Texto = Texto.Replace("$$TMArido$", .Hormigon.TMArido.ToString)
                End With

                ' $$GammaF$ comes from the footing set's CoefArmadoMay, not from the material
                ' object.
                Texto = Texto.Replace("$$GammaF$", Zap.CoefArmadoMay.ToString)

                ' Only the pillar returned by PilaresZapata.Item(1) feeds these markers. With no
                ' pillars, every pillar marker becomes "N/D" in the Else branch.
                If Me.PilaresZapata.Count > 0 Then
                    Dim LargoPilar As Double = Me.PilaresZapata.Item(1).LargoU
                    Dim AnchoPilar As Double = Me.PilaresZapata.Item(1).AnchoV
                    Dim U As Double = Me.PilaresZapata.Item(1).U
                    Dim V As Double = Me.PilaresZapata.Item(1).V

                    ' The cup plan adds 0.2 to each pillar side, so a 0.4 by 0.3 pillar gives "60"
                    ' and "50".
                    Texto = Texto.Replace("$$LCaliz$", Format((LargoPilar + 0.2) * 100, "0"))
                    Texto = Texto.Replace("$$ACaliz$", Format((AnchoPilar + 0.2) * 100, "0"))
                    Texto = Texto.Replace("$$LPilar$", Format(LargoPilar * 100, "0"))
                    Texto = Texto.Replace("$$APilar$", Format(AnchoPilar * 100, "0"))
                    Texto = Texto.Replace("$$UPilar$", Format(U * 100, "0"))
                    Texto = Texto.Replace("$$VPilar$", Format(V * 100, "0"))

                    Dim U1, U2, V1, V2 As Double
                    ' Limites fills U1, U2, V1 and V2 with the bounds of the first contour, which
                    ' the clearance sums below use.
                    Me.GeometriaPlanta.ColContornos(1).Limites(U1, U2, V1, V2)

                    Dim L1, L2, A1, A2 As Double
                    ' L1 and L2 are the distances along U from the pillar faces to the lower and
                    ' upper bounds, and A1 and A2 are the same along V. For bounds 0 to 2, U = 1
                    ' and LargoPilar = 0.4, L1 = 1 - 0 - 0.2 = 0.8 and L2 = 2 - 1 - 0.2 = 0.8,
                    ' both written as "80".
                    L1 = U - U1 - LargoPilar / 2
                    L2 = U2 - U - LargoPilar / 2
                    A1 = V - V1 - AnchoPilar / 2
                    A2 = V2 - V - AnchoPilar / 2

                    Texto = Texto.Replace("$$L1$", Format(L1 * 100, "0"))
                    Texto = Texto.Replace("$$L2$", Format(L2 * 100, "0"))
                    Texto = Texto.Replace("$$A1$", Format(A1 * 100, "0"))
                    Texto = Texto.Replace("$$A2$", Format(A2 * 100, "0"))

                    ' The "C" variants subtract 0.1 from each distance, so an L1 of 0.8 becomes
                    ' "70".
                    Texto = Texto.Replace("$$L1C$", Format((L1 - 0.1) * 100, "0"))
                    Texto = Texto.Replace("$$L2C$", Format((L2 - 0.1) * 100, "0"))
                    Texto = Texto.Replace("$$A1C$", Format((A1 - 0.1) * 100, "0"))
                    Texto = Texto.Replace("$$A2C$", Format((A2 - 0.1) * 100, "0"))

                    Texto = Texto.Replace("$$L1_m$", Format(L1, "0.######"))
                    Texto = Texto.Replace("$$L2_m$", Format(L2, "0.######"))
                    Texto = Texto.Replace("$$A1_m$", Format(A1, "0.######"))
                    Texto = Texto.Replace("$$A2_m$", Format(A2, "0.######"))

                    Texto = Texto.Replace("$$L1C_m$", Format(L1 - 0.1, "0.######"))
                    Texto = Texto.Replace("$$L2C_m$", Format(L2 - 0.1, "0.######"))
                    Texto = Texto.Replace("$$A1C_m$", Format(A1 - 0.1, "0.######"))
                    Texto = Texto.Replace("$$A2C_m$", Format(A2 - 0.1, "0.######"))

                    Texto = Texto.Replace("$$LCaliz_m$", Format(LargoPilar + 0.2, "0.######"))
                    Texto = Texto.Replace("$$ACaliz_m$", Format(AnchoPilar + 0.2, "0.######"))
                    Texto = Texto.Replace("$$LPilar_m$", Format(LargoPilar, "0.######"))
                    Texto = Texto.Replace("$$APilar_m$", Format(AnchoPilar, "0.######"))
                    Texto = Texto.Replace("$$UPilar_m$", Format(Me.PilaresZapata.Item(1).U, "0.######"))
                    Texto = Texto.Replace("$$VPilar_m$", Format(Me.PilaresZapata.Item(1).V, "0.######"))

                    ' $$Pilar$ joins the pillar name with its plan size in centimetres, for
                    ' example "P1 (40x30)".
                    Texto = Texto.Replace("$$Pilar$", Me.PilaresZapata.Item(1).Nombre &
                                          " (" & Format(LargoPilar * 100, "0") & "x" & Format(AnchoPilar * 100, "0") & ")")
                    Texto = Texto.Replace("$$NombrePilar$", Me.PilaresZapata.Item(1).Nombre)
                Else

                    ' This list has to cover the same markers as the branch above; any marker left
                    ' out stays in the output text exactly as written.
                    Texto = Texto.Replace("$$LCaliz$", "N/D")
                    Texto = Texto.Replace("$$ACaliz$", "N/D")
                    Texto = Texto.Replace("$$LPilar$", "N/D")
                    Texto = Texto.Replace("$$APilar$", "N/D")
                    Texto = Texto.Replace("$$LCaliz_m$", "N/D")
                    Texto = Texto.Replace("$$ACaliz_m$", "N/D")
                    Texto = Texto.Replace("$$LPilar_m$", "N/D")
                    Texto = Texto.Replace("$$APilar_m$", "N/D")
                    Texto = Texto.Replace("$$Pilar$", "N/D")
                    Texto = Texto.Replace("$$UPilar$", "N/D")
                    Texto = Texto.Replace("$$VPilar$", "N/D")
                    Texto = Texto.Replace("$$L1$", "N/D")
                    Texto = Texto.Replace("$$L2$", "N/D")
                    Texto = Texto.Replace("$$A1$", "N/D")
                    Texto = Texto.Replace("$$A2$", "N/D")
                    Texto = Texto.Replace("$$L1C$", "N/D")
                    Texto = Texto.Replace("$$L2C$", "N/D")
                    Texto = Texto.Replace("$$A1C$", "N/D")
                    Texto = Texto.Replace("$$A2C$", "N/D")
                    Texto = Texto.Replace("$$L1_m$", "N/D")
                    Texto = Texto.Replace("$$L2_m$", "N/D")
                    Texto = Texto.Replace("$$A1_m$", "N/D")
                    Texto = Texto.Replace("$$A2_m$", "N/D")
                    Texto = Texto.Replace("$$L1C_m$", "N/D")
                    Texto = Texto.Replace("$$L2C_m$", "N/D")
                    Texto = Texto.Replace("$$A1C_m$", "N/D")
                    Texto = Texto.Replace("$$A2C_m$", "N/D")
                    Texto = Texto.Replace("$$UPilar_m$", "N/D")
                    Texto = Texto.Replace("$$VPilar_m$", "N/D")
                    Texto = Texto.Replace("$$NombrePilar$", "N/D")

                End If

                ' A zero bar count writes "NO", which also keeps the division by the count below
                ' from running.
                If Me.Res_NumeroRedondosInf = 0 Then
                    Texto = Texto.Replace("$$MallaInf$", "NO")
                    Texto = Texto.Replace("$$MallaInfN$", "NO")
                Else
                    ' Joins "#", the bar count, the diameter and "pml", so 5 bars of 12 mm give
                    ' "#5%%C12pml".
                    Texto = Texto.Replace("$$MallaInf$", "#" & Me.Res_NumeroRedondosInf.ToString & "%%C" &
                                      Me.DiametroInf_mm & "pml")
                    ' Passes the spacing 100 / count (20 for 5 bars) to SeparacionArmadura along
                    ' with the set's ArmadoPasos, and places the text it returns after "a".
                    Texto = Texto.Replace("$$MallaInfN$", "#%%C" & Me.DiametroInf_mm & "a" &
                                      EHE08.SeparacionArmadura(100 / Me.Res_NumeroRedondosInf, Zap.ArmadoPasos))
                End If
                If Me.Res_NumeroRedondosSup = 0 Then
                    Texto = Texto.Replace("$$MallaSup$", "NO")
                    Texto = Texto.Replace("$$MallaSupN$", "NO")
                Else
                    Texto = Texto.Replace("$$MallaSup$", "#" & Me.Res_NumeroRedondosSup.ToString & "%%C" &
                                          Me.DiametroSup_mm & "pml")
                    Texto = Texto.Replace("$$MallaSupN$", "#%%C" & Me.DiametroSup_mm & "a" &
                                          EHE08.SeparacionArmadura(100 / Me.Res_NumeroRedondosSup, Zap.ArmadoPasos))
                End If


                ' Cup stirrups and reinforcement are filled in only for the two cup connection
                ' types. For in situ or sleeves, the $$CercosCaliz...$ and $$CalizArm...$ markers
                ' are left untouched in the text.
                If Me.TipoConexion = TipoDeConexion.CalizExterior Or Me.TipoConexion = TipoDeConexion.CalizInterior Then
                    Texto = Texto.Replace("$$CercosCalizSup$", Me.Res_Caliz_CercosSup_N.ToString & "c%%C" & Me.Res_Caliz_CercosSup_D.ToString)
                    Select Case Me.TipoConexion
                        Case TipoDeConexion.CalizExterior
                            ' For an exterior cup, the bottom stirrups reuse the top stirrup count
                            ' and diameter. An interior cup instead writes the diameter and
                            ' spacing from the Inf results.
                            Texto = Texto.Replace("$$CercosCalizInf$", Me.Res_Caliz_CercosSup_N.ToString & "c%%C" & Me.Res_Caliz_CercosSup_D.ToString)
                        Case TipoDeConexion.CalizInterior
                            Texto = Texto.Replace("$$CercosCalizInf$", "%%C" & Me.Res_Caliz_CercosInf_D.ToString & "a" & Me.Res_Caliz_CercosInf_S.ToString)
                    End Select

                    Texto = Texto.Replace("$$CalizArmVert$",
                                    Me.Res_Caliz_ArmVertical_N & "%%C" & Me.Res_Caliz_ArmVertical_D)


                    'Armadura
                    Dim ArmCalizSup As String = ""
                    ' Picks the bar set from Res_Caliz_F3. Below 500 it is 2+2 of 12, below 1500
                    ' it is 3+3 of 16, and otherwise 4+4 using the larger of the top stirrup
                    ' diameter and 16. A value of 1000 gives "3+3%%C16"; 2000 with a 20 stirrup
                    ' diameter gives "4+4%%C20".
                    Select Case Me.Res_Caliz_F3
                        Case Is < 500
                            ArmCalizSup = "2+2%%C12"
                        Case Is < 1500
                            ArmCalizSup = "3+3%%C16"
                        Case Else
                            ArmCalizSup = "4+4%%C" & Math.Max(Me.Res_Caliz_CercosSup_D, 16).ToString
                    End Select

                    ' The text built in ArmCalizSup goes into the $$CalizArmInf$ marker.
                    Texto = Texto.Replace("$$CalizArmInf$", ArmCalizSup)
                End If


                Dim TAdm As Double = Me.TensionAdm_kg_cm2
                ' A zero bearing value on the footing falls back to the value on the footing set.
                If TAdm = 0 Then TAdm = Zap.TensionAdm_kg_cm2

                ' $$TAdm$ and $$TAdm_MPa$ receive the same converted value, TAdm times gl_g over
                ' 100 with up to two decimals. $$TAdm_kgcm2$ keeps the value as stored.
                Texto = Texto.Replace("$$TAdm$", Format(TAdm * gl_g / 100, "0.##"))
                Texto = Texto.Replace("$$TAdm_MPa$", Format(TAdm * gl_g / 100, "0.##"))
                Texto = Texto.Replace("$$TAdm_kgcm2$", Format(TAdm, "0.##"))


                ' Each pass takes the text between "@@Opera:" and the next "@", converts it with
                ' A_Double, and replaces every copy of that exact marker, so the loop ends once no
                ' "@@Opera:" is left. If the captured text contains a line break, the loop stops
                ' and that marker and any later ones stay unevaluated.
                Do While InStr(Texto, "@@Opera:") > 0
                    Dim TextoExpresion = Extensiones.STR_TextoEntreTexto(Texto, "@@Opera:", "@")
                    If InStr(TextoExpresion, vbCrLf) > 0 Then Exit Do
                    Dim VResultado As Double = TextoExpresion.A_Double()
                    Texto = Texto.Replace("@@Opera:" & TextoExpresion & "@", Format(VResultado, "0.####"))
                Loop


                Do While InStr(Texto, "@@Calcula:") > 0
                    Dim TextoExpresion = Extensiones.STR_TextoEntreTexto(Texto, "@@Calcula:", "@")
                    Dim TextoExpresion_Buf As String = TextoExpresion

                    If InStr(TextoExpresion_Buf, vbCrLf) > 0 Then Exit Do

                    ' The part VCad returns for ":" sets the output format. A leading "F" uses the
                    ' custom format after it. A number gives that many decimals, so "3" becomes
                    ' "0.000", and "0" or less becomes "0". Anything else stops the loop, leaving
                    ' the remaining markers in place.
                    Dim Formato As String = EVROLIN.Datos.VCad(TextoExpresion_Buf, ":")
                    Dim FormatoNumerico As String = ""
                    If Formato <> "" AndAlso Formato.Substring(0, 1) = "F" Then
                        FormatoNumerico = Formato.Substring(1)
                    Else
                        If IsNumeric(Formato) Then
                            Dim NumDecimales As Integer = Formato
                            If NumDecimales > 0 Then
                                FormatoNumerico = "0." & StrDup(NumDecimales, "0")
                            Else
                                FormatoNumerico = "0"
                            End If
                        Else
                            Exit Do
                        End If
                    End If

                    ' The value is evaluated from TextoExpresion_Buf, while the marker removed
                    ' below is rebuilt from TextoExpresion, the text exactly as captured between
                    ' the delimiters.
                    Dim VResultado As String = Format(TextoExpresion_Buf.A_Double(), FormatoNumerico)

                    Texto = Texto.Replace("@@Calcula:" & TextoExpresion & "@", VResultado)
                Loop


                ' Builds "<folder>\<yyyyMMdd>-<Nombre>.dxf". An empty setting falls back to "C:\",
                ' and a missing trailing backslash is appended, so "X:\Out" and "X:\Out\" give the
                ' same file.
                Dim RutaPlanillas As String = My.Settings.ZapatasRutaPlanillas

                If RutaPlanillas = "" Then
                    RutaPlanillas = "C:\"
                End If
                ' RutaPlanillas can't be empty here, so taking Substring of its last character
                ' stays in range.
                If RutaPlanillas.Substring(RutaPlanillas.Length - 1) <> "\" Then RutaPlanillas &= "\"

                RutaPlanillas &= Format(Now, "yyyyMMdd") & "-" & Me.Nombre & ".dxf"


                ' An existing file is overwritten only after the user confirms. Answering No logs
                ' the path and returns False without writing.
                If System.IO.File.Exists(RutaPlanillas) Then
                    If MsgBox("El archivo " & RutaPlanillas & " ya existe. ¿Lo sobreescribo?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        FLog.NuevaLinea("Ya existía " & RutaPlanillas)
                        GeneraPlanilla = False
                        Exit Function
                    End If

                End If

                ' Only a successful GrabarTexto returns True. A failed write is logged, and the
                ' method falls through to return False.
                If EVROLIN.Sistema.Archivo.GrabarTexto(RutaPlanillas, Texto) Then
                    FLog.NuevaLinea("Archivo generado " & RutaPlanillas)
                    Return True
                Else
                    FLog.NuevaLinea("Error grabando " & RutaPlanillas)
                End If

            Catch ex As Exception
                ' Exceptions anywhere above are shown to the user, FLog gets no entry for them,
                ' and the method returns False.
                MITEVEX.Util.MostrarError(ex)
            End Try

        End Function

        ''' <summary>
        ''' Forwards to the three-argument overload with Nothing and False. An exception there is
        ''' swallowed, and this method returns False.
        ''' </summary>
        Public Function DibujarPlanta(Superficie As Graphics) As Boolean
            Try
                Return DibujarPlanta(Superficie, Nothing, False)

            Catch ex As Exception

            End Try

        End Function


        ''' <summary>
        ''' Draws into Superficie through Vista's world-to-screen transform. Hipotesis selects the
        ''' load case for the stress diagram (0 draws none), EscTension scales stress to height,
        ''' VerValores labels each stress, and VerEjes adds the U and V axes. Returns False when
        ''' there is no view or on an exception.
        ''' </summary>
        Public Function DibujaZapata3D(Superficie As Graphics, Vista As EVROLIN.Dibujo.__Vista, Optional Hipotesis As Integer = 0,
                              Optional EscTension As Double = 1, Optional VerValores As Boolean = False,
                              Optional VerEjes As Boolean = False) As Boolean
            Try
                ' The Using blocks dispose the pen and, further down, the font on every exit,
                ' including the early Return False.
                Using pEjes As New Pen(Color.Black, 0)
                If Vista Is Nothing Then
                    Return False
                End If

                'Dibujamos el contorno de la SupEstudio
                Me.GeometriaPlanta.Dibuja3D(Superficie, Vista, pEjes, 0, Me.Canto)

                'Dibujamos la proyección del muro, si hay
                If Me.HayMuro Then


                    ' The four wall corners are projected at height 0, and a line joins each "i"
                    ' corner to its "s" corner at both wall ends.
                    Dim U1, V1 As Single
                    Vista.Tr_W3D_SCREEN(Me.CoordenadaMuro1i.X, Me.CoordenadaMuro1i.Y, 0, U1, V1)
                    Dim U2, V2 As Single
                    Vista.Tr_W3D_SCREEN(Me.CoordenadaMuro2i.X, Me.CoordenadaMuro2i.Y, 0, U2, V2)

                    Dim U1s, V1s As Single
                    Vista.Tr_W3D_SCREEN(Me.CoordenadaMuro1s.X, Me.CoordenadaMuro1s.Y, 0, U1s, V1s)
                    Dim U2s, V2s As Single
                    Vista.Tr_W3D_SCREEN(Me.CoordenadaMuro2s.X, Me.CoordenadaMuro2s.Y, 0, U2s, V2s)

                    DibujaLinea(Superficie, pEjes, U1, V1, U1s, V1s)
                    DibujaLinea(Superficie, pEjes, U2, V2, U2s, V2s)

                    ' Each corner then gets a stroke of three quarters of Canto, scaled by both Z
                    ' factors and passed to DibujaLineaR as a -prof offset. With Canto 0.8, the
                    ' stroke is 0.6 times those scales.
                    Dim prof As Double = Me.Canto * 3 / 4 * Vista.EscalaZ * Vista.escalaZ3D
                    DibujaLineaR(Superficie, pEjes, U1, V1, 0, -prof)
                    DibujaLineaR(Superficie, pEjes, U1s, V1s, 0, -prof)

                    DibujaLineaR(Superficie, pEjes, U2, V2, 0, -prof)
                    DibujaLineaR(Superficie, pEjes, U2s, V2s, 0, -prof)

                End If

                'Dibujamos la proyección del pilar / cáliz
                For Each Cid As Integer In Me.PilaresZapata.Keys
                    ' Each pillar is drawn as a rectangle at height 0 centred on its U and V. A
                    ' 0.4 long pillar at U = 1 spans U from 0.8 to 1.2.
                    Dim PP As Zapata.PilarZapata = Me.PilaresZapata.Item(Cid)

                    Dim hl As Double = PP.LargoU / 2
                    Dim ha As Double = PP.AnchoV / 2

                    Dim VerticesSup(3) As PointF

                    Vista.Tr_W3D_SCREEN(PP.U - hl, PP.V - ha, 0, VerticesSup(0).X, VerticesSup(0).Y)
                    Vista.Tr_W3D_SCREEN(PP.U + hl, PP.V - ha, 0, VerticesSup(1).X, VerticesSup(1).Y)
                    Vista.Tr_W3D_SCREEN(PP.U + hl, PP.V + ha, 0, VerticesSup(2).X, VerticesSup(2).Y)
                    Vista.Tr_W3D_SCREEN(PP.U - hl, PP.V + ha, 0, VerticesSup(3).X, VerticesSup(3).Y)

                    Superficie.DrawPolygon(pEjes, VerticesSup)

                Next


                Using fuente As Font = New Font("Courier New", 7, FontStyle.Regular)

                If VerEjes Then


                    ' The axis arrows run from the projected origin to the projections of (1,0,0)
                    ' and (0,1,0), one world unit long, with the arrow size tied to EscalaX.
                    Dim U0, V0 As Single
                    Vista.Tr_W3D_SCREEN(0, 0, 0, U0, V0)
                    Dim Ux, Vx As Single
                    Vista.Tr_W3D_SCREEN(1, 0, 0, Ux, Vx)
                    Using pU As New Pen(Color.Blue, 0)
                    DibujaFlecha(Superficie, pU, U0, V0, Ux, Vx, 7 * Vista.EscalaX / 120, "U", fuente)
                    Dim Uy, Vy As Single
                    Vista.Tr_W3D_SCREEN(0, 1, 0, Uy, Vy)
                    DibujaFlecha(Superficie, pU, U0, V0, Uy, Vy, 7 * Vista.EscalaX / 120, "V", fuente)
                    End Using
                End If


                'Dibujamos la ley de tensiones
                If Hipotesis > 0 And Hipotesis <= Me.Hipotesis.Count And EscTension > 0 Then
                    ' Draws only for a load case in 1..Count with a positive scale. When _Res_Ok
                    ' is false for that case, a message asking for a larger footing is shown
                    ' instead.
                    If _Res_Ok(Hipotesis) Then

                        ' N counts vertices across all contours of the load case's plan, so
                        ' Res_Tension_kg_cm2(Hipotesis, N) must list stresses in the same
                        ' contour-then-vertex order.
                        Dim N As Integer = 0
                        Using pT As New Pen(Color.Red, 0)
                        Dim Xc, Yc, xo, yo As Single

                        For k As Integer = 1 To Me._GeometriaPlantaT(Hipotesis).ColContornos.Count
                            Dim primerpunto = True
                            For m As Integer = 1 To Me._GeometriaPlantaT(Hipotesis).ColContornos.Item(k).ColVertices.Count
                                N += 1
                                Dim punto = Me._GeometriaPlantaT(Hipotesis).ColContornos.Item(k).ColVertices.Item(m).punto
                                Dim Tens As Double = Me.Res_Tension_kg_cm2(Hipotesis, N)
                                ' The stress is plotted as a height above Canto. With EscTension
                                ' 0.1, a stress of 2 and Canto 0.8, Z is 1.0, and a vertical line
                                ' joins the vertex at Canto to that point.
                                Dim Z As Double = EscTension * Tens + _Canto
                                Dim U0, V0 As Single
                                Vista.Tr_W3D_SCREEN(punto.X, punto.Y, _Canto, U0, V0)
                                Dim U1, V1 As Single
                                Vista.Tr_W3D_SCREEN(punto.X, punto.Y, Z, U1, V1)

                                DibujaLinea(Superficie, pT, U0, V0, U1, V1)
                                If VerValores Then
                                    DibujaTexto(Superficie, Brushes.Red, fuente, Format(Tens, "0.##"), U1, V1)
                                End If

                                ' Xc and Yc keep the first point of the current loop, and each
                                ' later point is joined to the previous one. A vertex with radio >
                                ' 0 closes back to that first point and starts a new loop at the
                                ' next vertex.
                                If primerpunto Then
                                    Xc = U1
                                    Yc = V1
                                    primerpunto = False
                                Else
                                    DibujaLinea(Superficie, pT, xo, yo, U1, V1)
                                    If Me._GeometriaPlantaT(Hipotesis).ColContornos.Item(k).ColVertices.Item(m).radio > 0 Then
                                        DibujaLinea(Superficie, pT, U1, V1, Xc, Yc)
                                        primerpunto = True
                                    End If
                                End If

                                xo = U1
                                yo = V1


                            Next
                            ' After each contour, the last point is joined back to the stored loop
                            ' start.
                            DibujaLinea(Superficie, pT, xo, yo, Xc, Yc)

                        Next
                        End Using

                    Else
                        DibujaTexto(Superficie, Brushes.Red, fuente, "Imposible calcular ley de tensiones." & vbCrLf &
                "Aumente la zapata", 20, 40)
                    End If

                End If

                ' Reached after all drawing, so the case that shows the stress message also
                ' returns True.
                Return True
                End Using
                End Using

            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex)
            End Try

        End Function

    End Class

End Class
