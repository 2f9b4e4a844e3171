' Exports the support reactions of the structure held in Estr to a text file the user chooses.
' BAceptar_Click checks the destination path and calls ExportarResultados. That method writes a
' header of "* " lines. Then, for each of four hypothesis types whose checkbox is ticked, it
' appends one block per hypothesis, built by ExportarReaccionesHipotesis. Each block has one row
' for every bar of type "P" that has a supported end node, giving its section sizes, its sizes
' along the global axes and that node's reactions for six degrees of freedom. The per-type
' CheckedChanged handlers only show or hide the controls that pick which hypotheses are exported.
#Region "Imports"
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports JaldaFen
Imports EVROLIN

Imports TallaVik
#End Region

Partial Public Class FExportarResultados
    Inherits System.Windows.Forms.Form


#Region "Declaraciones"

    ''' <summary>
    ''' Every exported value comes from here, and the export methods use it without checking it, so
    ''' the caller must assign it before the user presses Aceptar.
    ''' </summary>
    Public Estr As STR.ClEstructura

    ''' <summary>
    ''' Kept in a field so the helper that adds select-all on focus and Enter-as-Tab stays
    ''' referenced for the form's lifetime.
    ''' </summary>
    Private WithEvents _Eventos As MITEVEX.Form.__Eventos

#End Region

#Region "Eventos del formulario"

    Private Sub FExportarResultados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Failures while wiring the keyboard helpers are swallowed, so the form still opens
        ' without them.
        Try
            _Eventos = New MITEVEX.Form.__Eventos
            _Eventos.Enter_SelectAll(Me)
            _Eventos.KeyDown_TabConEnter(Me)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub BAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BAceptar.Click
        Try
            Dim Archivo As String = TArchivo.Text

            ' An empty path stops with a message, and an existing file is overwritten only after
            ' the user answers Yes.
            If (Archivo <> "") Then

                If IO.File.Exists(Archivo) = True Then
                    If (MsgBox("El archivo destino ya existe. ¿Desea sobreescribirlo? Se perderían todos los datos que contiene.", vbYesNo) = vbNo) Then
                        Exit Sub
                    End If
                End If
            Else
                MsgBox("Indique el archivo")
                Exit Sub
            End If

            ' The form closes only after a successful write. On False the user has already seen a
            ' message or error and can change the selection and try again.
            If ExportarResultados(Archivo) = True Then
                MsgBox("Archivo generado:" & vbCrLf & Archivo)
                Me.Close()
            Else
                Exit Sub
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the file was written. When ChReacciones is unchecked, when
    ''' GrabarTexto does not report success, or after an exception is shown, the function ends
    ''' without a Return and yields the Boolean default False.
    ''' </summary>
    Private Function ExportarResultados(Archivo As String) As Boolean

        Try
            If ChReacciones.CheckState = CheckState.Unchecked Then

                MsgBox("No hay resultados marcados")
            Else
                ' Header lines are prefixed with "*". ExportarReaccionesHipotesis prefixes its
                ' metadata and column-header lines with ">" and leaves data rows unprefixed.
                Dim Texto As String = "* NOMBRE_PROYECTO=" & Estr.TituloProyecto
                Texto = Texto & vbCrLf &
                "* NOMBRE_ESTRUCTURA=" & Estr.TituloEstructura
                Texto = Texto & vbCrLf &
                "* NOMBRE_SITUACION=" & Estr.TituloSituacion
                Texto = Texto & vbCrLf &
                "* NOMBRE_AUTOR=" & Estr.TituloAutor
                Texto = Texto & vbCrLf &
                "* FECHA=" & Format(Now, "dd/MM/yyyy HH:mm")

                Texto = Texto & vbCrLf

                Texto = Texto & vbCrLf & "* REACCIONES"

                Dim i As Integer

                ' The index i selects both the control set (_ChHipo_i, _ChTodos_i, _TNumeroHipo_i)
                ' and the hypothesis type passed to Estr, so the four rows of controls must stay
                ' in the same order as the types.
                For i = 0 To 3
                    Dim chTodos As CheckBox = Nothing
                    Dim TNumHip As TextBox = Nothing
                    Dim chHipo As CheckBox = Nothing

                    Select Case i
                        Case 0
                            chTodos = Me._ChTodos_0
                            TNumHip = Me._TNumeroHipo_0
                            chHipo = Me._ChHipo_0
                        Case 1
                            chTodos = Me._ChTodos_1
                            TNumHip = Me._TNumeroHipo_1
                            chHipo = Me._ChHipo_1
                        Case 2
                            chTodos = Me._ChTodos_2
                            TNumHip = Me._TNumeroHipo_2
                            chHipo = Me._ChHipo_2
                        Case 3
                            chTodos = Me._ChTodos_3
                            TNumHip = Me._TNumeroHipo_3
                            chHipo = Me._ChHipo_3
                    End Select

                    ' Unticked types add nothing. If no type is ticked, the file still gets the
                    ' header and the "* REACCIONES" line.
                    If Not chHipo.Checked Then Continue For

                    ' With "all" ticked, every hypothesis from 1 to the total for this type is
                    ' exported in order, and a total of 0 adds no blocks.
                    If chTodos.Checked Then
                        Dim numero As Integer = Estr.DimeNumeroTotalHipotesis(i)

                        For n = 1 To numero
                            Texto = Texto & ExportarReaccionesHipotesis(i, n)
                        Next
                    Else
                        Dim ts As String = TNumHip.Text
                        Dim Cad As String = VCad(ts, ";")
                        Dim numero As Integer = Cad.A_Integer(False)
                        ' A single typed hypothesis number is exported only if it lies between 1
                        ' and the total for this type. Values such as 0 or total+1 are skipped
                        ' without any message.
                        If numero > 0 And numero <= Estr.DimeNumeroTotalHipotesis(i) Then
                            Texto = Texto & ExportarReaccionesHipotesis(i, numero)
                        End If
                    End If

                Next i

                ' The whole text is built in memory and written in one call, and only a True
                ' result from GrabarTexto counts as a completed export.
                If EVROLIN.Sistema.Archivo.GrabarTexto(Archivo, Texto, False, Nothing) Then

                    Return True

                End If
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Builds one block: four metadata lines, a column header, then one row per exported bar. Each
    ''' piece starts with vbCrLf, so blocks join directly onto the preceding text. On error it shows
    ''' the error and returns "", so only this hypothesis is left out.
    ''' </summary>
    Private Function ExportarReaccionesHipotesis(TipoHipotesis As Integer, NumeroHipotesis As Integer) As String
        Try
            Dim TextoTLHipo As String = ""
            Dim TextoTCHipo As String

            Dim NombreHipo As String = ""
            ' HIPOTESIS takes whatever NombreHipo holds after this call, and HIPOTESIS_NOMBRE
            ' takes the returned name.
            Dim NombreTHipo As String = Estr.DimeNombreHipotesis(TipoHipotesis, NumeroHipotesis, NombreHipo)

            ' Only SITUACION hypotheses have a combination type, looked up in ColCombi by the
            ' hypothesis number. Other types write an empty HIPOTESIS_TIPO.
            If TipoHipotesis = TipoHipotesisEsfuerzo.SITUACION Then

                Dim TipoComb As String = Estr.ColCombi.Item(NumeroHipotesis).TipoCombinacion

                ' The combination type is cut to five characters, so "ABCDEFG" becomes "ABCDE",
                ' and a lone "-" is then written as empty.
                If VB.Len(TipoComb) > 5 Then
                    TipoComb = Microsoft.VisualBasic.Left(TipoComb, 5)
                End If

                If TipoComb = "-" Then
                    TipoComb = ""
                End If

                TextoTCHipo = TipoComb
            Else
                TextoTCHipo = ""
            End If


            TextoTLHipo = TextoTLHipo & vbCrLf & ">"
            TextoTLHipo = TextoTLHipo & " HIPOTESIS = " & NombreHipo
            TextoTLHipo = TextoTLHipo & vbCrLf & ">"
            TextoTLHipo = TextoTLHipo & " HIPOTESIS_NUMERO = " & NumeroHipotesis
            TextoTLHipo = TextoTLHipo & vbCrLf & ">"
            TextoTLHipo = TextoTLHipo & " HIPOTESIS_NOMBRE = " & NombreTHipo
            TextoTLHipo = TextoTLHipo & vbCrLf & ">"
            TextoTLHipo = TextoTLHipo & " HIPOTESIS_TIPO = " & TextoTCHipo

            ' The header has 7 descriptive columns and 12 reaction columns: a MAX/MIN pair for
            ' each of the six degrees of freedom, matching the GL loop below.
            TextoTLHipo = TextoTLHipo & vbCrLf & ">" &
                "  NUMERO_BARRA   NOMBRE_BARRA    ANCHO_PILAR    CANTO_PILAR     PILAR_GL_X     PILAR_GL_Y    NUMERO_NUDO         VX_MAX         VX_MIN         VY_MAX         VY_MIN         VZ_MAX         VZ_MIN         MX_MAX         MX_MIN         MY_MAX         MY_MIN         MZ_MAX         MZ_MIN"

            Dim nb As Integer
            Dim NBar As Integer

            For nb = 1 To Estr.ColBarras.Count
                NBar = nb
                ' Only bars of type "P" produce rows; all other bars are skipped whatever their
                ' supports.
                If Estr.ColBarras(NBar).Tipo = "P" Then
                    Dim naux As Integer = Estr.ColBarras.Item(nb).NNeg
                    Dim NPos As Integer = Estr.ColBarras.Item(nb).NPos
                    Dim NudoCom As Integer = 0

                    ' The reaction node is the NNeg end if it is supported, otherwise the NPos
                    ' end. If both are supported, the user is warned for that bar on every
                    ' hypothesis exported and NNeg is used. If neither is supported, the bar gets
                    ' no row.
                    If Estr.Nudo_EstaApoyado(naux) Then
                        NudoCom = naux
                        If Estr.Nudo_EstaApoyado(NPos) Then
                            MsgBox("ojo. En la barra " & nb & " están apoyados los dos nudos. Sólo se pondrán las reacciones del nudo " & naux)
                        End If
                    ElseIf Estr.Nudo_EstaApoyado(NPos) Then
                        NudoCom = NPos
                    End If

                    If NudoCom > 0 Then
                        Dim Linea As String = STR_PonEspacios(Format(nb, ""), 15, True, False)

                        Dim NombreBarra As String = Estr.ColBarras(nb).Nombre

                        ' An empty bar name is written as "-" so that column is never blank.
                        If (NombreBarra = "") Then
                            NombreBarra = "-"
                        End If

                        ' The name gets one leading space and width 14, so it takes the same 15
                        ' characters as every other field.
                        Linea = Linea &
                        " " & _
                        STR_PonEspacios(Format(NombreBarra, ""), 14, True, False)

                        Dim indSec As Integer = Estr.ColBarras.Item(nb).Seccion
                        Dim Ancho As Double = 0
                        Dim Canto As Double = 0


                        ' A section index of 0 or less leaves width and depth at 0, and then the
                        ' global sizes below stay 0 as well.
                        If indSec > 0 Then
                            Dim cabAux As Double = Estr.ColSeccion(indSec).AnchoMax(0, 0, 0)
                            Dim cantoAux As Double = Estr.ColSeccion(indSec).CantoMax(0, 0, 0)
                            Ancho = cabAux
                            Canto = cantoAux
                        End If

                        Linea = Linea & STR_PonEspacios(Format(Ancho, Estr.Sesion.FmtDistancia), 15, True, False)
                        Linea = Linea & STR_PonEspacios(Format(Canto, Estr.Sesion.FmtDistancia), 15, True, False)

                        Dim PGL_x As Double

                        Dim PGL_y As Double

                        PGL_x = 0
                        PGL_y = 0

                        ' Global sizes are set only for vertical bars with both sizes positive.
                        ' When cos(Incl) is within 0.00001 of ±1 (Incl 0 or π radians), width goes
                        ' to X and depth to Y. When cos(Incl) is within 0.00001 of 0 (±π/2), they
                        ' swap. Any other inclination leaves both at 0.
                        If (Estr.Barra_EsVertical(nb) And Ancho > 0 And Canto > 0) Then
                            If Math.Abs(Math.Abs(Math.Cos(Estr.ColBarras.Item(nb).Incl)) - 1) < 0.00001 Then
                                PGL_y = Canto
                                PGL_x = Ancho
                            ElseIf Math.Abs(Math.Cos(Estr.ColBarras.Item(nb).Incl)) < 0.00001 Then
                                PGL_y = Ancho
                                PGL_x = Canto
                            End If
                        End If

                        Linea = Linea & STR_PonEspacios(Format(PGL_x, Estr.Sesion.FmtDistancia), 15, True, False)
                        Linea = Linea & STR_PonEspacios(Format(PGL_y, Estr.Sesion.FmtDistancia), 15, True, False)


                        Linea = Linea &
                        STR_PonEspacios(Format(NudoCom, ""), 15, True, False)

                        ' OrdG(GL) gives each degree of freedom its offset within the node's block
                        ' of GDL entries, and a zero skips CalcReaccion so both columns stay 0.
                        ' Example: NudoCom 3, GDL 6, OrdG(2)=2 gives ordIni = (3-1)*6+2 = 14.
                        For GL = 1 To 6

                            Dim Axil As Double = 0
                            Dim Cort As Double = 0
                            If (Estr.OrdG(GL) <> 0) Then
                                Dim ordIni As Integer = (NudoCom - 1) * Estr.GDL + Estr.OrdG(GL)
                                ' Axil and Cort are handed to CalcReaccion, and whatever they hold
                                ' afterwards is written as this degree's column pair in the
                                ' session's force format.
                                Estr.CalcReaccion(ordIni, TipoHipotesis, NumeroHipotesis, Axil, Cort)
                            End If
                            Linea = Linea & _
                           STR_PonEspacios(Format(Axil, Estr.Sesion.FmtEsfuerzos), 15, True, False)
                            Linea = Linea & _
                           STR_PonEspacios(Format(Cort, Estr.Sesion.FmtEsfuerzos), 15, True, False)

                        Next GL
                        TextoTLHipo = TextoTLHipo & vbCrLf & Linea
                    End If
                End If
            Next nb

            Return TextoTLHipo

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    Private Sub BArchivo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BArchivo.Click
        Try
            ' A cancelled dialog returns "", which leaves any path already in TArchivo unchanged.
            Dim Nombre As String = MITEVEX.Util.FormGuardarArchivo("Archivo destino", "*.txt", "Archivos de texto|*.txt")

            If Nombre <> "" Then
                Me.TArchivo.Text = Nombre
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without writing anything.
    ''' </summary>
    Private Sub BCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The number box and "all" checkbox for type 0 are visible only while the type is ticked; the
    ''' three handlers below do the same for types 1 to 3.
    ''' </summary>
    Private Sub _ChHipo_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChHipo_0.CheckedChanged
        Try
            Me._TNumeroHipo_0.Visible = Me._ChHipo_0.Checked
            Me._ChTodos_0.Visible = Me._ChHipo_0.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub _ChHipo_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChHipo_1.CheckedChanged
        Try
            Me._TNumeroHipo_1.Visible = Me._ChHipo_1.Checked
            Me._ChTodos_1.Visible = Me._ChHipo_1.Checked
        Catch ex As Exception
        End Try
    End Sub


    Private Sub _ChHipo_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChHipo_2.CheckedChanged
        Try
            Me._TNumeroHipo_2.Visible = Me._ChHipo_2.Checked
            Me._ChTodos_2.Visible = Me._ChHipo_2.Checked
        Catch ex As Exception
        End Try
    End Sub


    Private Sub _ChHipo_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ChHipo_3.CheckedChanged
        Try
            Me._TNumeroHipo_3.Visible = Me._ChHipo_3.Checked
            Me._ChTodos_3.Visible = Me._ChHipo_3.Checked
        Catch ex As Exception
        End Try
    End Sub


#End Region

End Class
