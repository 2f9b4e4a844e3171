' Lets the user edit reinforcement limits for pillars (As min/max, P min/max, minimum and maximum
' spacing, and a spacing-by-diameter value) and keeps them in a KEY=value text file in the
' application folder. On load the form fills its public fields from that file, or from built-in
' defaults, and copies them into the text boxes. On close it parses the boxes back into the fields
' and rewrites the file from the box texts. z_EsAci has to be set before the form loads, since
' Load reads it once to decide whether the P inputs are shown.
Option Explicit On

Imports VB = Microsoft.VisualBasic


Imports SW.Util
Imports SW.Form
Imports SL.Imports_Excel
Imports EVROLIN.Datos
Imports SL.Matematicas
Imports SL.DB
Imports SL.Secciones
Imports TallaVik

Public Class FPilaresArmadoParametros

    'Ventana de parametros armado para pilares

    Public AsMinimo As Double
    Public AsMaximo As Double
    Public z_SepMinima As Double
    Public z_SepMaxima As Double
    ''' <summary>
    ''' When True, the P inputs are hidden at load and PMin/PMax are forced to 0 on close.
    ''' </summary>
    Public z_EsAci As Boolean
    Public SepMinDiam As Double 'N1
    Public PMin As Double
    Public PMax As Double

    Private _Eventos As MITEVEX.Form.__Eventos

    Private Sub BCerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCerrar.Click

        ' The fields are refreshed from the boxes here, but GrabarParametros writes the box texts,
        ' not these fields.
        AsMinimo = TAsMinimo.Text.A_Double(False)
        AsMaximo = TAsMaximo.Text.A_Double(False)
        z_SepMinima = TSepMinima.Text.A_Double(False)
        z_SepMaxima = TSepMaxima.Text.A_Double(False)
        SepMinDiam = TSepMinDiam.Text.A_Double(False)

        ' Only the fields are zeroed in this mode; the file still receives whatever the hidden
        ' TPMin/TPMax boxes hold.
        If z_EsAci = True Then
            PMax = 0
            PMin = 0
        Else
            PMax = TPMax.Text.A_Double(False)
            PMin = TPMin.Text.A_Double(False)
        End If

        ' The result is not checked, so the form closes even when saving fails; the error has
        ' already been shown by GrabarParametros.
        GrabarParametros()

        Me.Close()

    End Sub

    Private Sub FPilaresArmadoParametros_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try

            _Eventos = New MITEVEX.Form.__Eventos
            _Eventos.Enter_SelectAll(Me)
            _Eventos.KeyPress_CorrigeComa(Me, False)
            _Eventos.KeyDown_TabConEnter(Me)

            If z_EsAci Then
                TPMin.Visible = False
                TPMax.Visible = False
                LPmin.Visible = False
                LPMax.Visible = False
                LLPMin.Visible = False
                LLPMax.Visible = False
            End If

            ' False comes back both when the file is missing and when reading threw, and in either
            ' case every field takes these defaults. If the file exists but lacks a key, that
            ' field keeps the value it had before Load.
            If Not LeerParametrosArmado() Then
                AsMinimo = 4
                AsMaximo = 0
                z_SepMinima = 4
                SepMinDiam = 1
                z_SepMaxima = 25
                PMin = 0.1
                PMax = 1
            End If

            'Unidades
            TAsMinimo.Text = AsMinimo
            TAsMaximo.Text = AsMaximo
            TSepMinima.Text = z_SepMinima
            TSepMaxima.Text = z_SepMaxima
            TSepMinDiam.Text = SepMinDiam
            TPMin.Text = PMin
            TPMax.Text = PMax

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Writes seven KEY=value lines, always with "." as the decimal mark, so the file does not
    ''' depend on gl_SepDec. Returns True only after every line is written and the file is closed;
    ''' otherwise it shows the error and the function ends with the default False.
    ''' </summary>
    Private Function GrabarParametros() As Boolean

        Dim nFile As Integer = 0

        Try

            Dim f_tmp As String = My.Application.Info.DirectoryPath & "\ParametrosArmadoPilares.ini"

            nFile = FreeFile()

            FileOpen(nFile, f_tmp, OpenMode.Output)

            Dim t_tmp As String

            t_tmp = TAsMinimo.Text
            ' When gl_SepDec is not ".", dots are taken as group marks and dropped, then gl_SepDec
            ' becomes the dot. With "," the text "1.234,5" turns into "1234,5" and then "1234.5".
            If gl_SepDec <> "." Then
                t_tmp = t_tmp.Replace(".", "")
                t_tmp = t_tmp.Replace(gl_SepDec, ".")
            End If
            PrintLine(nFile, "AS_MIN=" & t_tmp)

            t_tmp = TAsMaximo.Text
            If gl_SepDec <> "." Then
                t_tmp = t_tmp.Replace(".", "")
                t_tmp = t_tmp.Replace(gl_SepDec, ".")
            End If
            PrintLine(nFile, "AS_MAX=" & t_tmp)

            t_tmp = TPMin.Text
            If gl_SepDec <> "." Then
                t_tmp = t_tmp.Replace(".", "")
                t_tmp = t_tmp.Replace(gl_SepDec, ".")
            End If
            PrintLine(nFile, "P_MIN=" & t_tmp)

            t_tmp = TPMax.Text
            If gl_SepDec <> "." Then
                t_tmp = t_tmp.Replace(".", "")
                t_tmp = t_tmp.Replace(gl_SepDec, ".")
            End If
            PrintLine(nFile, "P_MAX=" & t_tmp)

            t_tmp = TSepMinima.Text
            If gl_SepDec <> "." Then
                t_tmp = t_tmp.Replace(".", "")
                t_tmp = t_tmp.Replace(gl_SepDec, ".")
            End If
            PrintLine(nFile, "SEP_MIN=" & t_tmp)

            t_tmp = TSepMaxima.Text
            If gl_SepDec <> "." Then
                t_tmp = t_tmp.Replace(".", "")
                t_tmp = t_tmp.Replace(gl_SepDec, ".")
            End If
            PrintLine(nFile, "SEP_MAX=" & t_tmp)

            t_tmp = TSepMinDiam.Text
            If gl_SepDec <> "." Then
                t_tmp = t_tmp.Replace(".", "")
                t_tmp = t_tmp.Replace(gl_SepDec, ".")
            End If
            PrintLine(nFile, "SEP_MIN_DIAM=" & t_tmp)

            FileClose(nFile)

            Return True

        Catch ex As Exception
            ' nFile stays 0 until FreeFile succeeds, so the handle is closed only when one was
            ' obtained.
            If nFile <> 0 Then FileClose(nFile)
            MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Each line whose key matches one of the seven names sets its field, and other keys are
    ''' ignored. Returns False when the file does not exist or any exception occurs.
    ''' </summary>
    Public Function LeerParametrosArmado() As Boolean
        Try

            Dim f_tmp As String = My.Application.Info.DirectoryPath & "\ParametrosArmadoPilares.ini"

            If Not System.IO.File.Exists(f_tmp) Then Return False

            Dim t_tmp As String
            Dim t_cad As String
            Dim m_val As Double
            Dim t_lin() As String

            t_tmp = System.IO.File.ReadAllText(f_tmp)
            ' Turning CRLF into LF lets one LF split handle files with either line ending.
            t_tmp = t_tmp.Replace(vbCrLf, vbLf)
            t_lin = t_tmp.Split(vbLf)

            For Each t_tmp In t_lin
                t_tmp = t_tmp.Trim
                t_cad = VCad(t_tmp, "=")
                ' This reverses the save conversion: "1234.5" becomes "1234,5" when gl_SepDec is
                ' ",", so the numeric conversion below sees the active separator.
                If gl_SepDec <> "." Then t_tmp = t_tmp.Replace(".", gl_SepDec)

                m_val = t_tmp.A_Double(False)

                Select Case t_cad
                    Case "AS_MIN"
                        AsMinimo = m_val
                    Case "AS_MAX"
                        AsMaximo = m_val
                    Case "P_MIN"
                        PMin = m_val
                    Case "P_MAX"
                        PMax = m_val
                    Case "SEP_MIN"
                        z_SepMinima = m_val
                    Case "SEP_MAX"
                        z_SepMaxima = m_val
                    Case "SEP_MIN_DIAM"
                        SepMinDiam = m_val
                End Select
            Next
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

End Class
