' Shared helpers for the application's forms and structural calculations. They check a file's
' version against the running assembly, start files or an external program, print multi-line text
' line by line, format numbers, clamp text-box input to a range, do 2D line geometry, work out
' section properties for stresses and fill toolbar combo boxes with load cases. Most routines
' catch their own exceptions, show them through MostrarError and then return the default of their
' type (False, 0, an empty date or Nothing). DimeValoresPuntoLeyActual calls PropCalcTensiones in
' its stress branch.
Imports System.Runtime.InteropServices.RuntimeEnvironment
Imports TallaVik

Module ModSubs

    ''' <summary>
    ''' ANSI entry point of the Windows shell call. API_Ejecutar uses it with the "Open" verb so the
    ''' file opens in the program associated with its type.
    ''' </summary>
    Private Declare Function ShellExecute _
    Lib "shell32.dll" _
    Alias "ShellExecuteA" ( _
    ByVal hwnd As Int32, _
    ByVal lpOperation As String, _
    ByVal lpFile As String, _
    ByVal lpParameters As String, _
    ByVal lpDirectory As String, _
    ByVal nShowCmd As Int32) As Int32

    'Constantes de la API que indica el modo de activar la aplicación
    Public Const SW_NORMAL As Short = 1

    'Comprueba que el archivo abierto tenga la misma versión que el programa
    Public Function ComprobarVersion(ByVal Version As String,
                                     Optional ByRef ArchivoEsAnterior As Boolean = False,
                                     Optional ByRef ArchivoEsPosterior As Boolean = False) As Boolean
        Try

            Dim VersionPrograma As String = My.Application.Info.Version.ToString
            If VersionPrograma = Version Then Return True 'Si las versiones son las mismas no se comprueba nada
            Dim Msg = vbCrLf & "Versión archivo:" & Version & vbCrLf &
                      "Versión programa:" & VersionPrograma
            Msg = Msg & vbCrLf & "*** COMPRUEBE QUE LOS DATOS SEAN CORRECTOS ***"

            ' Components are compared as numbers, position by position, and the first differing
            ' component decides. The loop runs over the program's components, so a file with fewer
            ' components falls into the Else branch and is reported as older.
            Dim vPrograma() As String = VersionPrograma.Split(".")
            Dim vArchivo() As String = Version.Split(".")
            ' Components are compared by Val, so "10" counts as greater than "9". Example: with
            ' program 2.3.1 and file 2.4, 2 equals 2 and then 3 is less than 4, so the file is
            ' flagged as newer. With file 2.3, two components match, then the file runs out and
            ' the Else branch reports it as older.
            For i = 0 To vPrograma.GetUpperBound(0)
                'Notación antigua x.y.z.alfa
                'Notación Nueva ddmmaa.z.alfa
                If vArchivo.GetUpperBound(0) >= i AndAlso vPrograma(i) = vArchivo(i) Then
                    'continuar

                ElseIf vArchivo.GetUpperBound(0) >= i AndAlso Val(vPrograma(i)) < Val(vArchivo(i)) Then
                    MsgBox("El archivo es de una versión superior a la que está ejecutando" & Msg)
                    ArchivoEsPosterior = True
                    ' The first differing component returns at once, so only one message is shown
                    ' and only one of the two ByRef flags is set.
                    Return True
                Else
                    MsgBox("El archivo es de una versión inferior a la que está ejecutando" & Msg)
                    ArchivoEsAnterior = True
                    Return True
                End If
            Next
            ' Reached only when every program component matches and the file has extra trailing
            ' components. In that case both flags stay False.
            Return True
        Catch ex As Exception
            ' After an exception the function returns False. Every other path returns True.
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Public Function API_Ejecutar(ByRef hwnd As Integer, ByRef Archivo As String) As Integer
        Try
            ' The result is ShellExecute's return code. By the Win32 convention, a value above 32
            ' means success.
            Return ShellExecute(hwnd, "Open", Archivo, 0, 0, SW_NORMAL)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Public Function IMPR_TEXT_BOX(ByRef StrP As StrPrint.StrPrint, ByVal Texto As String, Optional ByVal Tabulacion As Integer = 0) As Integer
        Try
            'IMPR_TEXT_BOX (StrP, TextBox1.Text, 3) : Imprime el contenido del textbox1 con tres espacios delante de cada línea
            'Tambien permite imprimir varios textBox con un único tipo de letra en el mismo formato
            Dim i, n As Integer
            Dim C As Integer
            ' Turning each CR+LF pair into a single LF leaves one separator per line break, so
            ' splitting does not yield an empty piece between CR and LF.
            Texto = Texto.Replace(vbCrLf, Chr(10)) 'formato con saltos de línea  = Chr(13) + Chr(10) (retorno de carro + salto de línea) = vbcrlf
            'Altro garantizar previsión de ciclaje inifinito en supuesto que quede algún Chr(13) suelto.
            i = InStr(Texto, Chr(13))
            n = InStr(Texto, Chr(10))
            ' C is the position of the first CR or LF. When only one of them occurs, the other
            ' InStr gives 0, so the sum is the position that was found.
            If i <> 0 And n <> 0 Then C = Math.Min(i, n) Else C = i + n
            Select Case C
                Case 0 'no hay retornos de carro
                Case Else
                    Dim S1 As String
                    Dim S2 As String
                    ' Splits at the first break and recurses on both sides, adding up the lines
                    ' drawn. Example: "a" & LF & "b" draws "a", then "b", and returns 2. Exit
                    ' Function keeps the unsplit text from being drawn as well.
                    S1 = Left$(Texto, C - 1)
                    S2 = Right(Texto, Len(Texto) - C)
                    IMPR_TEXT_BOX = IMPR_TEXT_BOX + IMPR_TEXT_BOX(StrP, S1, Tabulacion)
                    IMPR_TEXT_BOX = IMPR_TEXT_BOX + IMPR_TEXT_BOX(StrP, S2, Tabulacion)
                    Exit Function
            End Select
            ' Each line is drawn with Tabulacion leading spaces. Without a printer object nothing
            ' is drawn and the line is not counted, so the result can be 0.
            If Not StrP Is Nothing Then
                StrP.DibujaTexto("N", Space(Tabulacion) & Texto)
                IMPR_TEXT_BOX = IMPR_TEXT_BOX + 1
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Public Sub EjecutarRenlaVan(ByVal RutaRenlaVan As String, Optional ByRef ArchivoArmado As String = "")
        Try
            Dim Parametros As String
            If ArchivoArmado <> "" Then Parametros = ArchivoArmado Else Parametros = ""
            ' An empty path defaults to RenlaVan.exe in the application's own folder.
            If RutaRenlaVan = "" Then RutaRenlaVan = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "RenlaVan.exe")
            If System.IO.File.Exists(RutaRenlaVan) Then
                ' Both the program path and its argument are quoted so that paths with spaces
                ' arrive as single arguments. An empty file name is passed as an empty quoted
                ' argument.
                Dim Respuesta As Integer = Shell("""" & RutaRenlaVan & """ """ & Parametros & """", AppWinStyle.NormalFocus)
            Else
                MsgBox("Archivo no encontrado" & vbCrLf & RutaRenlaVan)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    'Le pasa el texto de la dirección de la ley (según global y local) a partir del entero
    Public Function DimeTextoDireccion(ByRef Direccion As Integer, ByVal EsLocal As Boolean) As String
        ' With EsLocal, numbers 1 to 6 are local directions and 7 to 12 are global ones. Without
        ' it, only the six global ones exist, numbered 1 to 6. Any other number falls through to
        ' the empty string, so 7 gives "X global" only when EsLocal is True.
        If EsLocal Then
            Select Case Direccion
                Case 1 : Return "x local"
                Case 2 : Return "y local"
                Case 3 : Return "z local"
                Case 4 : Return "gx local"
                Case 5 : Return "gy local"
                Case 6 : Return "gz local"
                Case 7 : Return "X global"
                Case 8 : Return "Y global"
                Case 9 : Return "Z global"
                Case 10 : Return "GX global"
                Case 11 : Return "GY global"
                Case 12 : Return "GZ global"
            End Select
        Else
            Select Case Direccion
                Case 1 : Return "X global"
                Case 2 : Return "Y global"
                Case 3 : Return "Z global"
                Case 4 : Return "GX global"
                Case 5 : Return "GY global"
                Case 6 : Return "GZ global"
            End Select
        End If
        Return ""
    End Function


    Function PPI(ByVal Valor As Double, ByVal Sep As Integer) As String
        'Inicializan Valores
        Try
            ' Format with an empty pattern gives the general form of the number. The text is
            ' reformatted only when it is longer than Sep characters.
            Dim T As String = Format(Valor, "")
            If Len(T) > Sep Then
                ' An E in the text means scientific notation, which keeps Sep−7 decimals before
                ' the exponent. Otherwise Sep−3 decimals are kept. Example: 3.14159265 with Sep 6
                ' uses the pattern "0.000" and gives "3.142".
                If InStr(T.ToUpper, "E") > 0 Then
                    T = Format(Valor, "0." & StrDup(Sep - 7, "0") & "E+00")
                Else
                    T = Format(Valor, "0." & StrDup(Sep - 3, "0"))
                End If
            End If
            Return T
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    Public Function Ajustar_Rango(ByRef T_Box As TextBox, ByVal VMin As Integer, ByVal VMax As Integer) As Boolean
        'Ajusta el valor del texbox para que esté dentro del rango dado
        Try
            Dim Valor As Double

            ' The text is read with A_Double and compared after CInt, which rounds halves to even.
            ' Example: with VMin 1 and VMax 10, "12" is rewritten as "10" and returns False.
            Valor = Extensiones.A_Double(Format(T_Box.Text, ""), False)
            Select Case CInt(Valor)
                Case Is < VMin
                    T_Box.Text = Format(VMin, "")
                    Return False
                Case Is > VMax
                    T_Box.Text = Format(VMax, "")
                    Return False
            End Select

            ' A fractional value inside the range is replaced by its rounded integer but still
            ' counts as in range. For example, "3.6" becomes "4" and returns True.
            If Valor - CInt(Valor) <> 0 Then T_Box.Text = Format(CInt(Valor), "")
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Public Function Ajustar_Rango(ByRef T_Box As TextBox, ByVal VMin As Double, ByVal VMax As Double) As Boolean
        'Ajusta el valor del texbox para que esté dentro del rango dado
        Try
            Dim Valor As Double

            Valor = Extensiones.A_Double(Format(T_Box.Text, ""), False)
            ' Unlike the Integer overload, this version compares the Double directly, so a
            ' fraction within the range is left as typed. The overload is chosen by the type of
            ' the bounds passed in.
            Select Case Valor
                Case Is < VMin
                    T_Box.Text = Format(VMin, "")
                    Return False
                Case Is > VMax
                    T_Box.Text = Format(VMax, "")
                    Return False
            End Select

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Function PropCalcTensiones(ByRef Seccion As JaldaFen.ClSeccion, ByVal Fibra As Integer,
                               ByRef Canto As Double, ByRef Ysup As Double, ByRef Yinf As Double,
                               ByRef ASecc As Double, ByRef ISecc As Double) As Boolean
        Try
            ' Fibra 0 returns False without setting any output.
            If Fibra = 0 Then Exit Function
            With Seccion
                Select Case Fibra
                    ' Fibras 1 and 2 take the section's depth with VG and I1, while 3 and 4 take
                    ' its width with UG and I2. Ysup and Yinf are then measured from that
                    ' reference.
                    Case 1, 2 : Canto = .CantoMax(Ysup, Yinf)       'altura de la sección
                    Case 3, 4 : Canto = .AnchoMax(Ysup, Yinf)       'ancho de la sección
                End Select
                If Canto > 0 Then 'hay calculo
                    Dim Vg As Double
                    Select Case Fibra 'para el segundo grado, el canto, la inercia y el área es el de la sección
                        Case 1, 2 : Vg = .VG : ISecc = .I1
                        Case 3, 4 : Vg = .UG : ISecc = .I2
                    End Select
                    ' Example: extremes of 10 and 0 with Vg 4 give Ysup 6 and Yinf 4.
                    Ysup = Ysup - Vg
                    Yinf = Vg - Yinf
                    ASecc = .A
                    ' Succeeds only when both area and inertia are positive. A Canto of 0 returns
                    ' False.
                    If ASecc > 0 And ISecc > 0 Then Return True
                End If
            End With

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ' Comprueba si el ordenador actual tiene licencia para ejecutar el programa
    Public Function CumpleFechasLicencia(ByVal FechaLimite As Date) As Boolean
        Try

            Dim ClaseEditor As New SelraTra.ClassSelraTra
            ' The limit is compared with the date returned by DimeLaUltimaFechaDelPC, not with the
            ' current clock. The license passes only when that date is strictly earlier than
            ' FechaLimite.
            Dim UltimaFechaPC As Date = ClaseEditor.DimeLaUltimaFechaDelPC

            'Si el PC no tiene fecha de licencia siempre que tenga una licencia vigente puede funcionar
            If FechaLimite = DateTime.FromOADate(0) Then Return True

            'Comprueba si la licencia está caducada (sólo si hay conexión a Internet)
            If UltimaFechaPC < FechaLimite Then Return True Else Return False

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Public Function DimeUltimaFechaPc() As Date
        Try

            Dim ClaseEditor As New SelraTra.ClassSelraTra
            Dim UltimaFechaPc As Date = ClaseEditor.DimeLaUltimaFechaDelPC
            ClaseEditor = Nothing
            Return UltimaFechaPc

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Function DimeValoresPuntoLeyActual(ByRef Estr As ClEstructura, ByVal Barra As Integer, ByVal XCalc As Double,
                                       ByRef RespVMax As Double, ByRef RespVMin As Double, ByRef RespFormato As String,
                                       Optional ByRef ListaEstadosMax As String = "", Optional ByRef ListaEstadosMin As String = "") As Boolean

        Try
            ' Barra counts from 1. A value of 0 or one above the bar count returns False and
            ' leaves the outputs untouched. An X beyond the bar length L is clamped to L.
            If Barra = 0 Or Barra > Estr.ColBarras.Count Then Exit Function
            Dim X As Double = XCalc, Formato As String
            Dim L As Double = Estr.ColBarras(Barra).L
            If X > L Then X = L
            Dim Tipo As Integer = Estr.HipotesisActualTipo
            Dim Num As Integer = Estr.HipotesisActualNumero
            ' A current hypothesis number of 0 returns False before the cursor is changed.
            If Num = 0 Then Exit Function
            ' The outputs are written only at the end, so any path that returns early leaves the
            ' caller's values as they were.
            Cursor.Current = Cursors.WaitCursor

            Dim VMax As Double
            Dim VMin As Double
            ' The branch follows the value of Fase: 301 to 306 read the force law, 310 reads the
            ' deformed shape and 307 reads the stresses. Any other value restores the cursor and
            ' returns False.
            Select Case Fase
                Case 301 To 306   'Se obtiene de la ley de esfuerzos
                    Call Estr.DimeValorEsfuerzoPuntoLeyActual(VMax, VMin, Barra, X, ListaEstadosMax, ListaEstadosMin)
                    Formato = Estr.Sesion.FmtDistancia

                Case 310
                    Dim VVMax(3) As Double
                    Dim VVMin(3) As Double
                    Dim Iyy As Double = Estr.Barra_Inercia(Barra, 5)
                    Dim Izz As Double = Estr.Barra_Inercia(Barra, 6)
                    Call Estr.DimeValorMovimientoPunto(VVMax, VVMin, Estr.LeyDeformadaDireccion, Tipo, Num, 0, Barra, X, Iyy, Izz, False)
                    ' The movement call fills the arrays, and the entry at LeyDeformadaDireccion
                    ' is the one returned.
                    VMax = VVMax(Estr.LeyDeformadaDireccion)
                    VMin = VVMin(Estr.LeyDeformadaDireccion)
                    Formato = Estr.Sesion.FmtEsfuerzos

                Case 307
                    Dim Fibra As Integer = Estr.LeyTensionesFibra
                    Dim Canto, Ysup, Yinf, ASecc, ISecc As Double
                    ' If the section properties cannot be obtained, VMax and VMin stay at 0. These
                    ' zeros are still returned together with True.
                    If PropCalcTensiones(Estr.ColSeccion(Estr.ColBarras(Barra).Seccion), Fibra, Canto, Ysup, Yinf, ASecc, ISecc) Then
                        Call ModDiagramas.LeyTensionesX(Estr, VMax, VMin, Tipo, Num, Fibra, Barra, X, Canto, Ysup, Yinf, ASecc, ISecc)
                    End If
                    Formato = Estr.Sesion.FmtEsfuerzos

                Case Else
                    Cursor.Current = Cursors.Default
                    Exit Function

            End Select

            RespVMax = VMax
            RespVMin = VMin
            RespFormato = Formato

            Cursor.Current = Cursors.Default
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Function DimeInterseccionDosRectas2D(ByVal X1R1 As Double, ByVal Y1R1 As Double, ByVal X2R1 As Double, ByVal Y2R1 As Double,
                                         ByVal X1R2 As Double, ByVal Y1R2 As Double, ByVal X2R2 As Double, ByVal Y2R2 As Double,
                                         ByRef RespXp As Double, ByRef RespYp As Double) As Boolean
        'f(x) =  y1+m1(x-x1)        f(x) = y2+m2(x-x2)            y1+m1(x-x1) = y2+m2(x-x2) = f(xp)
        Try
            Dim m1, m2 As Double
            Dim Br1, Br2 As Boolean
            ' Each line whose two X values are equal is flagged as vertical in Br1 or Br2. If both
            ' lines are vertical, the function returns False.
            If X2R1 - X1R1 = 0 Then
                If X2R2 - X1R2 = 0 Then Exit Function
                Br1 = True : m1 = 999999999
            Else
                m1 = (Y2R1 - Y1R1) / (X2R1 - X1R1)
            End If
            If X2R2 - X1R2 = 0 Then Br2 = True : m2 = 999999999 Else m2 = (Y2R2 - Y1R2) / (X2R2 - X1R2)
            ' Parallel lines (equal slopes) return False with the outputs untouched.
            If m1 = m2 Then Exit Function
            ' With one vertical line, the intersection X is that line's X, and Y comes from the
            ' other line's equation. Example: R1 from (2,0) to (2,5) and R2 from (0,0) to (4,4)
            ' meet at (2,2).
            If Br1 Then
                RespXp = X1R1
                RespYp = Y1R2 + m2 * (RespXp - X1R2)
            ElseIf Br2 Then
                RespXp = X1R2
                RespYp = Y1R1 + m1 * (RespXp - X1R1)
            Else
                'm1(x-x1)+y1 = m2(x-x2)+y2 == (y1-y2-m2x2+m1x1) = x(m1-m2)    ;     (y1 + m1(Xp - x1)) = (y2 + m2(Xp-x2))
                RespXp = (Y1R2 - Y1R1 - m2 * X1R2 + m1 * X1R1) / (m1 - m2)
                ' Either line's equation gives the same Y, and the second one is used when m1 is
                ' 0. Example: R1 from (0,0) to (2,2) and R2 from (0,2) to (2,0) give Xp 1 and Yp
                ' 1.
                If m1 = 0 Then
                    RespYp = Y1R2 + m2 * (RespXp - X1R2)
                Else
                    RespYp = Y1R1 + m1 * (RespXp - X1R1)
                End If
            End If
            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Function DimeDistancia_PuntoARecta2D(ByVal Xp As Double, ByVal Yp As Double, ByVal X1r As Double, ByVal Y1r As Double,
                                         ByVal X2r As Double, ByVal Y2r As Double) As Double
        Try
            Dim Alfa, Xc, Yc As Double
            ' A vertical line's distance is the horizontal gap. Otherwise the vertical gap between
            ' the point and the line at the same X is scaled by cos(atan m). Example: the line
            ' through (0,0) and (1,1) with the point (0,2) gives a gap of 2 and a distance of
            ' about 1.414.
            If X1r = X2r Then
                Return Math.Abs(X1r - Xp)
            Else
                Xc = Xp
                Dim m As Double = (Y2r - Y1r) / (X2r - X1r)
                Alfa = Math.Atan(m)
                Yc = Y1r + m * (Xp - X1r)
                Return Math.Abs(Math.Cos(Alfa) * (Yp - Yc))
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Idioma 1 gives English captions, and any other value gives Spanish ones. The fifth item is
    ''' empty, and SelectedIndex 4 selects it, so no type is chosen after filling.
    ''' </summary>
    Public Sub Rellena_Tipos(ByRef C_TIPO As ToolStripComboBox, Optional ByVal Idioma As Integer = 0)
        Try
            With C_TIPO
                .Items.Clear()
                Select Case Idioma
                    Case 1
                        .Items.Add("Load Case")
                        .Items.Add("Cases Envelope")
                        .Items.Add("Combination")
                        .Items.Add("Combi. Envelope")
                        .Items.Add("")
                    Case Else
                        .Items.Add("Estado")
                        .Items.Add("Envolvente Estados")
                        .Items.Add("Combinación")
                        .Items.Add("Envolvente Combinaciones")
                        .Items.Add("")
                End Select
                .SelectedIndex = 4
            End With
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Public Sub Rellena_Estados(ByRef Estr As ClEstructura, ByVal Tipo As Integer, ByRef CoEstado As ToolStripComboBox, Optional ByVal Est_actual As Integer = 0)
        Try
            With CoEstado
                Dim I As Integer
                .Items.Clear()
                .Items.Add("") 'estado de ninguna hipoteis en paralelo a la relación estados-hipótesis
                Select Case Tipo
                    Case TipoHipotesis.PP : For I = 1 To Estr.ColEstados.Count : .Items.Add(CStr(I) & " - " & Estr.ColEstados(I).Nombre) : Next I
                    Case TipoHipotesis.Envolvente : For I = 1 To Estr.ColEnvol.Count : .Items.Add(CStr(I) & " - " & Estr.ColEnvol(I).Nombre) : Next I
                    Case TipoHipotesis.Combinacion : For I = 1 To Estr.ColCombi.Count : .Items.Add(CStr(I) & " - " & Estr.ColCombi(I).Nombre) : Next I
                    Case TipoHipotesis.EnvolventeCombinacion : For I = 1 To Estr.ColCEnvComb.Count : .Items.Add(CStr(I) & " - " & Estr.ColCEnvComb(I).Nombre) : Next I
                    ' Case 4 adds nothing, so only the blank remains.
                    Case 4
                End Select
                ' An Est_actual above Items.Count leaves the selection unchanged.
                If Est_actual <= .Items.Count Then .SelectedIndex = Est_actual
            End With
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
End Module
