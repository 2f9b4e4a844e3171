' Keeps project header fields with file open and save prompts, and writes DXF drawing text through
' Visual Basic file-number I/O. StrDXF writes group-code and value pairs, one per line, to the
' file opened by AbrirArchivo. Callers open the file, open a section, emit layers or entities, end
' the section, and finish with FinalizarArchivo, which writes EOF and closes the handle. Entity Y
' values are written as 100 minus the input, so a top-down layout lands in a Y-up drawing.
Imports System.IO
Imports MITEVEX
Imports TallaVik

Public Class RenlaVanProyecto
    Public Property NombreProyecto As String
    Public Property Localizacion As String
    Public Property Fecha As String
    Public Property Empresa As String
    Public Property Autor As String
    ''' <summary>
    ''' Set by LeerArchivo only after File.Exists confirms the path. While it is empty,
    ''' GrabarArchivo prompts for a target.
    ''' </summary>
    Private mvarArchivo As String
    Public Function LeerArchivo(Optional ByVal RutaArchivo As String = "") As Boolean
        Try
            ' An empty argument opens a file prompt filtered to *.strh. A cancelled prompt leaves
            ' the path empty, and nothing is stored.
            If RutaArchivo = "" Then RutaArchivo = Util.FormAbrirArchivo("Archivo RenlaVan", "*.strh", "*.strh", False)
            If RutaArchivo <> "" Then
                If File.Exists(RutaArchivo) Then
                    mvarArchivo = RutaArchivo
                End If
            End If
        Catch ex As System.Exception

        End Try
    End Function
    Public Function GrabarArchivo(Optional ByVal GrabarComo As Boolean = False) As Boolean
        Try
            Dim str As String = ""
            ' The prompt appears only for "save as" or when no path has been stored yet.
            If GrabarComo = True Or mvarArchivo = "" Then str = Util.FormGuardarArchivo("Archivo RenlaVan", "", "*.strh")
            If str <> "" Then

                MsgBox("Archivo grabado")
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Function

End Class

Public Class StrDXF

    ''' <summary>
    ''' Taken from FreeFile and shared by every writer below. It is valid only between AbrirArchivo
    ''' and FinalizarArchivo.
    ''' </summary>
    Public Property NumeroArchivo As Integer
    Public Function AbrirArchivo(ByVal Archivo As String) As Boolean
        Try
            NumeroArchivo = FreeFile()
            ' Output mode creates the file or truncates an existing one.
            FileOpen(NumeroArchivo, Archivo, OpenMode.Output)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    Public Function ImprimirDatos(ByVal Datos As String) As Boolean
        Try
            PrintLine(NumeroArchivo, Datos)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Emits group code 0 "SECTION", then code 2 with the section name, for example "ENTITIES". It
    ''' must be matched by FinalizarSeccion.
    ''' </summary>
    Public Function AbrirSeccion(ByRef Seccion As String) As Boolean
        Try
            PrintLine(NumeroArchivo, "  0")
            PrintLine(NumeroArchivo, "SECTION")
            PrintLine(NumeroArchivo, "  2")
            PrintLine(NumeroArchivo, Seccion)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Writes a LAYER entry: code 2 is the name, code 70 holds flags of 0, code 62 the colour
    ''' number, and code 6 the linetype name. There is no Try here, so write errors reach the
    ''' caller.
    ''' </summary>
    Public Function NuevaCapa(ByRef Nombre As String, ByRef Color As String, ByRef LIN As String) As Boolean
        PrintLine(NumeroArchivo, "  0")
        PrintLine(NumeroArchivo, "LAYER")
        PrintLine(NumeroArchivo, "  2")
        PrintLine(NumeroArchivo, Nombre)
        PrintLine(NumeroArchivo, " 70")
        PrintLine(NumeroArchivo, "    0")
        PrintLine(NumeroArchivo, " 62")
        PrintLine(NumeroArchivo, Color)
        PrintLine(NumeroArchivo, "  6")
        PrintLine(NumeroArchivo, LIN)
        Return True
    End Function
    Public Function FinalizarSeccion() As Boolean
        PrintLine(NumeroArchivo, "  0")
        PrintLine(NumeroArchivo, "ENDSEC")
        Return True
    End Function
    Public Function FinalizarArchivo() As Boolean
        PrintLine(NumeroArchivo, "  0")
        PrintLine(NumeroArchivo, "EOF")
        ' After closing, the file number is released, and later PrintLine calls fail.
        FileClose(NumeroArchivo)
        Return True
    End Function
    ''' <summary>
    ''' Codes 10, 20 and 30 hold the start point, and 11, 21 and 31 hold the end point.
    ''' InvariantCulture keeps a dot decimal separator whatever the user's locale is.
    ''' </summary>
    Public Function DibujarLinea(ByRef CAPA As String, ByRef X1 As Double, ByRef Y1 As Double, ByRef Z1 As Double,
                                 ByRef X2 As Double, ByRef Y2 As Double, ByRef Z2 As Double) As Boolean
        Try
            PrintLine(NumeroArchivo, "  0")
            PrintLine(NumeroArchivo, "LINE")
            PrintLine(NumeroArchivo, "  8")
            PrintLine(NumeroArchivo, CAPA)
            PrintLine(NumeroArchivo, " 10")
            PrintLine(NumeroArchivo, X1.ToString(System.Globalization.CultureInfo.InvariantCulture))
            PrintLine(NumeroArchivo, " 20")
            ' The Y axis is flipped about 100. For example, Y1 = 30 is written as 70.
            PrintLine(NumeroArchivo, (100 - Y1).ToString(System.Globalization.CultureInfo.InvariantCulture))
            PrintLine(NumeroArchivo, " 30")
            PrintLine(NumeroArchivo, Z1.ToString(System.Globalization.CultureInfo.InvariantCulture))
            PrintLine(NumeroArchivo, " 11")
            PrintLine(NumeroArchivo, X2.ToString(System.Globalization.CultureInfo.InvariantCulture))
            PrintLine(NumeroArchivo, " 21")
            PrintLine(NumeroArchivo, (100 - Y2).ToString(System.Globalization.CultureInfo.InvariantCulture))
            PrintLine(NumeroArchivo, " 31")
            PrintLine(NumeroArchivo, Z2.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Catch ex As System.Exception
            MsgBox(ex.ToString())
        End Try
    End Function
    Public Function DibujaTexto(ByVal Capa As String, ByVal X1 As Double, ByVal Y1 As Double, ByVal Z1 As Double,
                                ByVal Texto As String, ByVal AlturaTexto As String) As Boolean
        Try
            PrintLine(NumeroArchivo, "  0")
            PrintLine(NumeroArchivo, "TEXT")
            PrintLine(NumeroArchivo, "  8")
            PrintLine(NumeroArchivo, Capa)
            PrintLine(NumeroArchivo, " 10")
            PrintLine(NumeroArchivo, X1.ToString(System.Globalization.CultureInfo.InvariantCulture))
            PrintLine(NumeroArchivo, " 20")
            ' The insertion point is also lowered by 1.3 times the text height. With Y1 = 10 and
            ' height "2.5", the value is 100 - 10 - 3.25 = 86.75.
            PrintLine(NumeroArchivo, (100 - Y1 - (AlturaTexto.A_Double(False) * 1.3)).ToString(System.Globalization.CultureInfo.InvariantCulture))
            PrintLine(NumeroArchivo, " 30")
            PrintLine(NumeroArchivo, Z1.ToString(System.Globalization.CultureInfo.InvariantCulture))
            PrintLine(NumeroArchivo, " 40")
            ' The height string is written exactly as passed, so it must already use the format
            ' the DXF reader expects.
            PrintLine(NumeroArchivo, AlturaTexto)
            PrintLine(NumeroArchivo, "  1")
            PrintLine(NumeroArchivo, Texto)
        Catch ex As System.Exception
            MsgBox(ex.ToString())
        End Try
    End Function

End Class
