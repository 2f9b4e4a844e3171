' Computes a prestress state and builds reports for this cross-section form.
' CalcularPresolicitacion runs an elastic calculation on a clone of z_Seccion. It keeps the
' curvature and centroid strain for the selected load sequence in the _Presol_ fields, and it
' finds the subsection that the sequence's loads act on. Two handlers convert between the strain
' typed in TDefPretensado and a percentage of the value in LPretensadoEpsilonY. The other handlers
' switch the tension sign display, open the message log and print the table of principal points.
Option Explicit On
Option Strict On

Imports TallaVik.Extensiones
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Identifies which principal point ImprimirValorPunto prints. The report below uses every
    ''' member except SinDefinir.
    ''' </summary>
    Public Enum PuntosPrincipales As Integer
        SinDefinir = 0
        NMax = 1
        NMin = 2
        NNuloMas = 3
        NNuloMenos = 4
        MyMax = 5
        MyMin = 6
        MzMax = 7
        MzMin = 8
    End Enum


    ''' <summary>
    ''' Resets the fields and labels before any test, so every early exit leaves zero curvature and
    ''' strain, subsection 0 and "(Ninguna)".
    ''' </summary>
    Private Function CalcularPresolicitacion() As Boolean
        Try
            ReDim _Presol_Curvatura(1)
            ReDim _Presol_EpsG(1)
            _Presol_SubseccionAfectada = 0
            LPresolicitacionCurvatura.Text = "0"
            LPresolicitacionEpsG.Text = "0"
            LPresolicitacionSeccionAfectada.Text = "(Ninguna)"
            LPresolicitacionSeccionAfectadaNumero.Text = ""
            ' Index 0 of CoSecuencias means no sequence, and -1 means nothing is selected, so both
            ' exit with the reset values.
            Dim iSecPresol As Integer = CoSecuencias.SelectedIndex
            If iSecPresol <= 0 Then Exit Function

            ' Both array slots refer to the same clone, so CalculoElastico gets a pair without a
            ' second object being built.
            Dim z_Clon_Presolicitacion(1) As ClSeccion
            z_Clon_Presolicitacion(0) = z_Seccion.Clonar
            z_Clon_Presolicitacion(1) = z_Clon_Presolicitacion(0)

            Dim fEpsG(,) As Double = Nothing
            Dim fCurvatura(,) As Double = Nothing
            ClSeccion.CalculoElastico(z_Clon_Presolicitacion, False, "kg/cm2", Nothing, Nothing,
                                      fEpsG, fCurvatura, Nothing, Nothing, 0, 0, 0)

            ' A calculation that produced no strain table leaves the reset values in place.
            If fEpsG Is Nothing Then Exit Function

            ' The result tables are indexed by sequence in their first dimension, with two columns
            ' per sequence. Only column 0 reaches the labels.
            _Presol_Curvatura(0) = fCurvatura(iSecPresol, 0)
            _Presol_Curvatura(1) = fCurvatura(iSecPresol, 1)
            _Presol_EpsG(0) = fEpsG(iSecPresol, 0)
            _Presol_EpsG(1) = fEpsG(iSecPresol, 1)
            LPresolicitacionCurvatura.Text = _Presol_Curvatura(0).ToString
            ' The strain is scaled to per mille: 0.0012 becomes "1.2‰".
            LPresolicitacionEpsG.Text = Format(_Presol_EpsG(0) * 1000, "") & "‰"

            ' The loop starts at 1, so entry 0 of Cargas is never read. With an upper bound of 0
            ' no load is visited, and the subsection stays Nothing.
            Dim iUltimaCarga As Integer = z_Clon_Presolicitacion(0).IncrementosCarga(iSecPresol).Cargas.GetUpperBound(0)
            Dim z_SubseccionAfectada As ClSubseccion = Nothing
            For iCarga As Integer = 1 To iUltimaCarga
                Dim iIdCarga As Integer = z_Clon_Presolicitacion(0).IncrementosCarga(iSecPresol).Cargas(iCarga)
                Dim fCoeficiente As Double = z_Clon_Presolicitacion(0).IncrementosCarga(iSecPresol).Coeficientes(iCarga)
                If iCarga = 1 Then
                    z_SubseccionAfectada = z_Clon_Presolicitacion(0).Cargas(iIdCarga).SeccionAfectada
                Else
                    ' Subsections are compared by reference. A mismatch only warns, once per
                    ' differing load, and keeps the first load's subsection.
                    If z_SubseccionAfectada IsNot z_Clon_Presolicitacion(0).Cargas(iIdCarga).SeccionAfectada Then
                        MsgBox("La secuencia afecta a varias subsecciones diferentes. Presolicitación incorrecta.")
                    End If
                End If
                ' The label is rewritten on every pass. With no loads it keeps "(Ninguna)" while
                ' the number becomes 0.
                If z_SubseccionAfectada Is Nothing Then
                    LPresolicitacionSeccionAfectada.Text = "Sección completa"
                Else
                    LPresolicitacionSeccionAfectada.Text = z_SubseccionAfectada.Nombre
                End If
            Next
            If z_SubseccionAfectada Is Nothing Then
                _Presol_SubseccionAfectada = 0
            Else
                ' ColSubsecciones is walked from 1, and the stored value is that position. The
                ' value 0 means the whole section, and it also results when the subsection is not
                ' found.
                For i As Integer = 1 To z_Clon_Presolicitacion(0).ColSubsecciones.Count
                    If z_Clon_Presolicitacion(0).ColSubsecciones.Item(i) Is z_SubseccionAfectada Then
                        _Presol_SubseccionAfectada = i
                        Exit For
                    End If
                Next
            End If
            LPresolicitacionSeccionAfectadaNumero.Text = _Presol_SubseccionAfectada.ToString
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BCalcularCurvatura_Click(
        sender As Object, e As EventArgs) Handles BCalcularPresolicitacion.Click
        CalcularPresolicitacion()
    End Sub

    Private Sub TDefPretensado_TextChanged(
        sender As Object, e As EventArgs) Handles TDefPretensado.TextChanged
        Try
            ' "..." stays visible whenever an early exit below leaves the percentage uncomputed.
            LPresolicitacionPretensadoPorcentajeEpsy.Text = "..."
            ' Drops the last character of the label text before parsing. An empty label makes
            ' Substring throw, and the Catch shows that error.
            Dim [cStr] As String = LPretensadoEpsilonY.Text.Substring(0, LPretensadoEpsilonY.Text.Length - 1)
            If IsNumeric([cStr]) = False Then Exit Sub
            Dim fpy As Double = [cStr].A_Double(False)
            ' A zero reference value would divide by zero, so the label keeps "...".
            If fpy = 0 Then Exit Sub
            ' For example, a strain of 2 against a reference of 4 gives 50, shown as "(50% de
            ' Ɛy)".
            Dim fPorcentajeEpsY As Double = TDefPretensado.Text.A_Double(False) / fpy * 100
            LPresolicitacionPretensadoPorcentajeEpsy.Text = "(" &
                    Format(fPorcentajeEpsY, "0.####") & "% de Ɛy)"
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Works the other way round: it asks for a percentage and writes reference × percentage / 100
    ''' into TDefPretensado. That triggers TextChanged, which refills this label; 25% of 4 writes 1.
    ''' </summary>
    Private Sub LPresolicitacionPretensadoPorcentajeEpsy_Click(
        sender As Object, e As EventArgs) Handles LPresolicitacionPretensadoPorcentajeEpsy.Click
        Try
            ' Cleared first, so a failed parse or a cancelled input leaves the label empty.
            LPresolicitacionPretensadoPorcentajeEpsy.Text = ""
            Dim [cStr] As String = LPretensadoEpsilonY.Text.Substring(0, LPretensadoEpsilonY.Text.Length - 1)
            If IsNumeric([cStr]) = False Then Exit Sub
            Dim fpy As Double = [cStr].A_Double(False)
            If fpy = 0 Then Exit Sub
            Dim sPorcentaje As String = ""
            If MITEVEX.Util.StrInputBox("Porcentaje de Ɛy", sPorcentaje, True, False, "", False, False, False, False) Then
                Dim fPorcentajeEpsY As Double = sPorcentaje.A_Double(False)
                Me.TDefPretensado.Text = Format(fpy * fPorcentajeEpsY / 100, "")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub

    Private Sub P_I_Click(sender As Object, e As EventArgs) Handles P_I.Click

    End Sub


    ''' <summary>
    ''' Exactly one of the two sign pictures is visible, matching the check state. The form is then
    ''' recalculated with the new convention.
    ''' </summary>
    Private Sub TraccionesPositivasMenuItem_Click(
        sender As Object, e As EventArgs) Handles TraccionesPositivasMenuItem.Click
        Try
            PictSignoTraccionMas.Visible = TraccionesPositivasMenuItem.Checked
            PictSignoTraccionMenos.Visible = Not TraccionesPositivasMenuItem.Checked
            Calcular(True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking either sign picture opens the options drop-down, where the convention is toggled.
    ''' </summary>
    Private Sub PictSignoTraccionMenos_Click(sender As Object, e As EventArgs) _
        Handles PictSignoTraccionMenos.Click, PictSignoTraccionMas.Click
        Try
            TSB_Opciones.ShowDropDown()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VerLogPuntoActualMenuItem_Click(
        sender As Object, e As EventArgs) Handles VerLogPuntoActualMenuItem.Click, TSB_Log.Click
        Try
            ' CALC_GEN fills the message list before the dialog opens. Using disposes the dialog
            ' after it closes.
            Using f As New MITEVEX.FListaMensajes
                CALC_GEN(f)
                f.ShowDialog()
            End Using
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Any change of the check state, on or off, recalculates the form.
    ''' </summary>
    Private Sub ElimininarHormigonTraccionadoMenuItem_CheckedChanged(
        sender As Object, e As EventArgs) Handles ElimininarHormigonTraccionadoMenuItem.CheckedChanged
        Calcular(True)
    End Sub

    ''' <summary>
    ''' Prints the principal points of the current diagram to a text editor. The angle and x texts
    ''' are saved first and restored both after success and in the Catch, so the fields show their
    ''' entry text whatever the report steps did.
    ''' </summary>
    Private Sub TablaDePuntosPrincipalesMenuItem_Click(
          sender As Object, e As EventArgs) Handles TablaDePuntosPrincipalesMenuItem.Click
        Dim sTeta As String = TTeta.Text
        Dim sTx As String = t_x.Text
        Try

            ' Only an angle of 0 is accepted, and only the three diagram types listed below.
            If sTeta.A_Double(False) <> 0 Then
                MsgBox("Para facilitar la interpretación de resultados, sólo disponible " &
                       "para un ángulo 0º de la fibra neutra ")
                Exit Sub
            End If

            Select Case _TipoDiagrama
                Case ELU.TipoDiagrama.NoEsviadoMuy, ELU.TipoDiagrama.NoEsviadoMuz, ELU.TipoDiagrama.Esviado3D
                Case Else
                    MsgBox("No disponible para este tipo de diagrama")
                    Exit Sub
            End Select

            ' The same font is passed to every ImprimirValorPunto call.
            Dim Fo As Font = New Font("Courier New", 7, System.Drawing.FontStyle.Bold)

            Dim EdTexto As New SelraTra.ClassSelraTra
            EdTexto.IniciarEditor()
            Dim snLinea As String
            Dim smLinea As String
            Dim fProf As Double, nArr As Double, nCub As Double, nFis As Double
            _SeccionCalculo.CalculaDistanciasArmaduras_m(0, fProf, nArr, nCub, nFis)
            EdTexto.TituloNombre = "STR    Cálculo a rotura"
            _SeccionCalculo.ImprimirDatosSeccion(EdTexto, 14)

            EdTexto.AgregarLinea("", Nothing)
            EdTexto.AgregarLinea("  PUNTOS PRINCIPALES:", Nothing)
            EdTexto.AgregarLinea("  ———————————————————", Nothing)
            EdTexto.AgregarLinea("", Nothing)
            EdTexto.AgregarLinea("", Nothing)
            ' Each unit column is padded by STR_PonEspacios to a fixed width (7 or 10) so the rows
            ' line up under the header.
            snLinea = "Punto                Giro(º)  prof.g(cm)    " & t_PFN() & "(cm)    " _
                & (t_Nu() & "(" & LNu.Text & ")").STR_PonEspacios(7, True, False) & "  " _
                & (t_Mu() & ",y(" & LMu.Text & ")").STR_PonEspacios(10, True, False) & "  " _
                & (t_Mu() & ",z(" & LMu.Text & ")").STR_PonEspacios(10, True, False)
            smLinea = "                     ———————  ——————————    ————————————    " _
                & (t_Nu() & "(" & LNu.Text & ")").STR_PonEspacios(7, True, False) & " " _
                & (t_Mu() & ",y(" & LMu.Text & ")").STR_PonEspacios(10, True, False) & " " _
                & (t_Mu() & ",z(" & LMu.Text & ")").STR_PonEspacios(10, True, False)
            snLinea &= "   ε,sup        ε,g      ε,inf"
            EdTexto.AgregarLinea(snLinea, Nothing)
            ' Rows print in a fixed order: NMin, then zero axial, then the moment maxima for the
            ' diagram type, then NMax. Esviado3D prints both the y and z maxima.
            ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.NMin, Fo, 0, 0, EdTexto)
            ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.NNuloMas, Fo, 0, 0, EdTexto)
            Select Case _TipoDiagrama
                Case ELU.TipoDiagrama.NoEsviadoMuy
                    ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.MyMax, Fo, 0, 0, EdTexto)
                Case ELU.TipoDiagrama.NoEsviadoMuz
                    ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.MzMax, Fo, 0, 0, EdTexto)
                Case ELU.TipoDiagrama.Esviado3D
                    ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.MyMax, Fo, 0, 0, EdTexto)
                    ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.MzMax, Fo, 0, 0, EdTexto)
            End Select
            ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.NMax, Fo, 0, 0, EdTexto)
            ' The negative-side rows appear only when the absolute-value option is off, and only
            ' for the two uniaxial diagrams.
            If MuyValorAbsolutoMenuItem.Checked = False Then
                Select Case _TipoDiagrama
                    Case ELU.TipoDiagrama.NoEsviadoMuy
                        ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.NNuloMenos, Fo, 0, 0, EdTexto)
                        ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.MyMin, Fo, 0, 0, EdTexto)
                    Case ELU.TipoDiagrama.NoEsviadoMuz
                        ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.NNuloMenos, Fo, 0, 0, EdTexto)
                        ImprimirValorPunto(Nothing, FSolicitacionesNormales.PuntosPrincipales.MzMin, Fo, 0, 0, EdTexto)
                End Select
            End If
            TTeta.Text = sTeta
            t_x.Text = sTx
            ' The editor opens only after the field texts have been restored.
            EdTexto.MostrarEditor("")
        Catch ex As Exception
            TTeta.Text = sTeta
            t_x.Text = sTx
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
