' Holds one load state: its node and bar loads, plus optional results read from an external text
' file. LeeArchivoEsfuerzos must run before the Dime*Archivo accessors, because it sizes and fills
' the three private arrays they read. The file is parsed line by line, and the first character
' picks the line kind. Header lines reset the current element. Coordinate lines select the current
' bar or node by exact coordinate match. Space-led data lines fill forces, deformations or
' reactions for whichever element is currently selected.
Option Strict Off
Option Explicit On

Imports System.IO
Imports StrLib
Imports RenlaVan
Imports JaldaFen
Imports TallaVik
Imports TelreVia
Imports SelraTra
Imports BelreMex
Imports ZalmeLix
Imports StrPrint
Imports SW.Util
Imports SL.Datos

Public Class CEstado
	Private _Estr As ClEstructura
	Private _ColCargasNudo As ColCargasNudo
	Private _ColCargasBarra As ColCargasBarra

    ''' <summary>
    ''' Filled only by LeeArchivoEsfuerzos; indices start at 1, as (bar, DOF or axis, calculation
    ''' point), and reactions use one flat index per node DOF.
    ''' </summary>
    Private EsfArchivo(,,) As Double
    Private DefArchivo(,,) As Double
    Private ReaccArchivo() As Double

    Public Property TipoEstado As String
	Public Property ArchivoEsfuerzos As String

    ''' <summary>
    ''' The getter creates the collection on first read, so it never returns Nothing, even after
    ''' Nothing has been assigned.
    ''' </summary>
    Public Property ColCargasBarra() As ColCargasBarra
		Get
			If _ColCargasBarra Is Nothing Then
				_ColCargasBarra = New ColCargasBarra()
			End If
			ColCargasBarra = _ColCargasBarra
		End Get
		Set(ByVal value As ColCargasBarra)
			_ColCargasBarra = value
		End Set
	End Property

	Public Property ColCargasNudo() As ColCargasNudo
		Get
			If _ColCargasNudo Is Nothing Then
				_ColCargasNudo = New ColCargasNudo()
			End If
			ColCargasNudo = _ColCargasNudo
		End Get
		Set(ByVal value As ColCargasNudo)
			_ColCargasNudo = value
		End Set
	End Property

	Public Property Nombre As String


	''' <summary>
	''' Linear scan of the 1-based collection that stops at the first load in direction Direc. On an
	''' exception the error is shown and the function yields the default False.
	''' </summary>
	Public Function HayCargasNudo(ByRef Direc As Integer) As Boolean
		Try
			Dim i As Integer
            Dim ncn As Integer = ColCargasNudo.Count

            For i = 1 To ncn
                If ColCargasNudo.Item(i).Direccion = Direc Then
                    Return True
                End If
            Next

            Return False
        Catch ex As Exception
			MostrarError(ex)
		End Try
	End Function


    Public Function LeeArchivoEsfuerzos(ByRef Estr As ClEstructura) As Boolean
        Try
            ' With no file name, minimal arrays are allocated and no data is read; the accessors
            ' then return 0 because they check the same property.
            If Me.ArchivoEsfuerzos = "" Then

                ReDim EsfArchivo(1, 1, 1)
                ReDim DefArchivo(1, 1, 1)
                ReDim ReaccArchivo(1)
                Return True

            End If

            ' The third dimension holds NPI+1 points per bar (NPI=10 gives points 1..11). The
            ' reaction index for node n and DOF k is (n-1)*GDL+k, so the top index is GDL*node
            ' count.
            ReDim EsfArchivo(Estr.ColBarras.Count, Estr.GDL, Estr.NPI + 1)
            ReDim DefArchivo(Estr.ColBarras.Count, 3, Estr.NPI + 1)
            ReDim ReaccArchivo(Estr.GDL * Estr.ColNudos.Count)


            Dim sCar As String
            Dim aCarac As String
            Dim NumBarra As Integer
            Dim NumNudo As Integer
            Dim x1 As Double
            Dim y1 As Double
            Dim z1 As Double
            Dim x2 As Double
            Dim y2 As Double
            Dim X As Double
            Dim Y As Double
            Dim Z As Double
            Dim PosLey As Integer

            Dim bX1 As Double
            Dim bY1 As Double
            Dim bZ1 As Double
            Dim bX2 As Double
            Dim bY2 As Double
            Dim bZ2 As Double

            ' Iniciamos valores
            NumBarra = 0
            NumNudo = 0
            PosLey = 0

            Dim i As Integer

			Dim contenido As String
			' CRLF is turned into LF so one split on LF works for both line endings.
			contenido = File.ReadAllText(Me.ArchivoEsfuerzos)
			contenido = contenido.Replace(vbCrLf, vbLf)

			Dim arLineas() As String = contenido.Split(vbLf)

			For Each sLinea As String In arLineas

                If sLinea <> "" Then
                    ' The first character selects the line kind; the rest of the line, trimmed, is
                    ' the content.
                    sCar = Left(sLinea, 1)
                    aCarac = sLinea.Substring(1).Trim
                    Select Case sCar
                        ' Lines starting with C are skipped.
                        Case "C"

                        Case "*" ' Cabecera del archivo. La leemos las variables necesarias.

                            Dim sVar As String = Trim(VCad(aCarac, "="))

                            Select Case sVar
                                ' A new case, member or node block clears the current element and
                                ' the point counter, so the next coordinate lines must locate a
                                ' new element.
                                Case "CASE", "CASE.NAME", "MEMBER", "NODE"
                                    NumBarra = 0
                                    NumNudo = 0
                                    PosLey = 0
                                Case "NPI"
                                    Dim NPI = aCarac.A_Integer()
                                    ' On a mismatch the parse stops and the function returns
                                    ' False; the arrays keep whatever was stored so far.
                                    If NPI <> Estr.NPI Then
                                        MsgBox("El archivo de datos fue generado con un nº de puntos de cálculo por barra diferente al actual. Proceso cancelado." & vbCrLf &
                               "Debe colocar " & aCarac & " puntos de cálculo.")
                                        Exit Function
                                    End If
                            End Select

                        Case ">" ' Lectura de coordenadas de barra

                            ' Coordinate lines are handled only while no element is selected, so
                            ' later lines starting with > in the same block are skipped until a
                            ' header resets the state.
                            If NumBarra = 0 And NumNudo = 0 Then

                                Dim sVar As String = Trim(VCad(aCarac, "="))
                                ' When the local decimal separator is not ".", any local
                                ' separators are removed first and then "." becomes the separator:
                                ' with "," as separator, "1,234.5" becomes "1234,5". Text with no
                                ' "." is left unchanged.
                                If gl_SepDec <> "." Then
                                    If InStr(aCarac, ".") > 0 Then
                                        If InStr(aCarac, gl_SepDec) > 0 Then
                                            aCarac = aCarac.Replace(gl_SepDec, "")
                                        End If
                                        aCarac = aCarac.Replace(".", gl_SepDec)
                                    End If
                                End If
                                Select Case sVar
                                    Case "X1"
                                        bX1 = aCarac.A_Double()
                                    Case "Y1"
                                        bY1 = aCarac.A_Double()
                                    Case "Z1"
                                        bZ1 = aCarac.A_Double()
                                    Case "X2"
                                        bX2 = aCarac.A_Double()
                                    Case "Y2"
                                        bY2 = aCarac.A_Double()
                                    Case "Z2"
                                        bZ2 = aCarac.A_Double()

                                        ' Each bar's end-node coordinates are compared exactly
                                        ' with the file's two points, in either orientation, and
                                        ' the first bar that matches becomes current. The same
                                        ' variables are reused for both ends.
                                        For Bar As Integer = 1 To Estr.ColBarras.Count
                                            With Estr.ColNudos.Item(Estr.ColBarras.Item(Bar).NNeg)
                                                x1 = 0 : y1 = 0
                                                .DimeCoordenadas(X, Y, Z, x1, y1)
                                            End With

                                            With Estr.ColNudos.Item(Estr.ColBarras.Item(Bar).NPos)
                                                x2 = 0 : y2 = 0
                                                .DimeCoordenadas(x1, y1, z1, x2, y2)
                                            End With

                                            If X = bX1 And Y = bY1 And Z = bZ1 Then
                                                If x1 = bX2 And y1 = bY2 And z1 = bZ2 Then
                                                    NumBarra = Bar
                                                    Exit For
                                                End If
                                            Else
                                                If x1 = bX1 And y1 = bY1 And z1 = bZ1 Then
                                                    If X = bX2 And Y = bY2 And Z = bZ2 Then
                                                        NumBarra = Bar
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        Next
                                        ' An unmatched bar leaves the bar number at 0, so its data
                                        ' lines are silently ignored.
                                        If NumBarra = 0 Then
                                            MsgBox("Barra no encontrada: (" & bX1 & ";" & bY1 & ";" & bZ1 & ")-(" & bX2 & ";" & bY2 & ";" & bZ2 & ")")
                                        End If
                                    Case "X"
                                        bX1 = aCarac.A_Double()
                                    Case "Y"
                                        bY1 = aCarac.A_Double()
                                    Case "Z"
                                        bZ1 = aCarac.A_Double()
                                        ' Node lookup reuses the first-point variables and uses
                                        ' exact equality; if no node matches, the node number
                                        ' stays 0 and the reaction lines are ignored.
                                        For NN As Integer = 1 To Estr.ColNudos.Count
                                            With Estr.ColNudos.Item(NN)
                                                x1 = 0 : y1 = 0
                                                .DimeCoordenadas(X, Y, Z, x1, y1)
                                            End With

                                            If X = bX1 And Y = bY1 And Z = bZ1 Then
                                                NumNudo = NN
                                                Exit For
                                            End If
                                        Next
                                    ' The column-title line is accepted with no action, so it does
                                    ' not reach the error branch; it must match this text exactly
                                    ' after trimming.
                                    Case "X                    Nx                    Qy                    Qz                    Tx                    My                    Mz                    Dx                    Dy                    Dz"

                                    Case Else
                                        ' An unknown key only shows a message, and parsing goes
                                        ' on.
                                        MsgBox("Error al leer archivo de datos " & sVar)
                                End Select
                            End If

                        Case " " ' Lectura de esfuerzos en barra o reaciones en nudo
                            If NumBarra > 0 Then

                                ' Each data line for a bar is the next calculation point, starting
                                ' at 1. More than NPI+1 lines overflow the array, and the error
                                ' goes to the handler.
                                PosLey = PosLey + 1

                                For Ley As Integer = 0 To Estr.GDL
                                    Dim sVar As String = VCad(aCarac)
                                    If gl_SepDec <> "." Then
                                        If InStr(sVar, ".") > 0 Then
                                            If InStr(sVar, gl_SepDec) > 0 Then
                                                sVar = sVar.Replace(gl_SepDec, "")
                                            End If
                                            sVar = sVar.Replace(".", gl_SepDec)
                                        End If
                                    End If
                                    Dim Val As Double = sVar.A_Double()

                                    ' Column 0 is the position along the bar and is kept only in
                                    ' X; columns 1..GDL go into the force array under index Ley.
                                    If Ley = 0 Then
                                        X = Val
                                    Else
                                        EsfArchivo(NumBarra, Ley, PosLey) = Val
                                    End If
                                Next

                                ' Deformation columns are read only for global axes whose OrdG
                                ' entry is nonzero, and they are stored under that OrdG value.
                                For i = 1 To 3
                                    If Estr.OrdG(i) <> 0 Then
                                        Dim sVar As String = VCad(aCarac)
                                        If gl_SepDec <> "." Then
                                            If InStr(sVar, ".") > 0 Then
                                                If InStr(sVar, gl_SepDec) > 0 Then
                                                    sVar = sVar.Replace(gl_SepDec, "")
                                                End If
                                                sVar = sVar.Replace(".", gl_SepDec)
                                            End If
                                        End If
                                        Dim Val As Double = sVar.A_Double()
                                        DefArchivo(NumBarra, Estr.OrdG(i), PosLey) = Val
                                    End If
                                Next


                            Else
                                If NumNudo > 0 Then

                                    For Ley As Integer = 1 To Estr.GDL
                                        Dim sVar As String = VCad(aCarac)
                                        If gl_SepDec <> "." Then
                                            If InStr(sVar, ".") > 0 Then
                                                If InStr(sVar, gl_SepDec) > 0 Then
                                                    sVar = sVar.Replace(gl_SepDec, "")
                                                End If
                                                sVar = sVar.Replace(".", gl_SepDec)
                                            End If
                                        End If
                                        Dim Val As Double = sVar.A_Double()
                                        ' Node 2 with GDL=3 puts its values at flat positions 4, 5
                                        ' and 6.
                                        ReaccArchivo((NumNudo - 1) * Estr.GDL + Ley) = Val
                                    Next
                                End If
                            End If
                    End Select
                End If
            Next
            Return True
        Catch ex As Exception
			MostrarError(ex)
		End Try
	End Function


	Public Function DimeDeformadaArchivo(ByRef Estr As ClEstructura, ByVal Ley As Integer, ByVal Barra As Integer, ByVal XCalculo As Double) As Double
		Dim PosLey As Integer 'Nº de punto de cálculo
		If Me.ArchivoEsfuerzos <> "" Then
			' The position is converted to a point index by implicit Double-to-Integer rounding
			' (half to even): with L=5, NPI=10 and XCalculo=2.5 this gives 1+5=6; 0 gives 1 and L
			' gives NPI+1. With no file, the function returns 0.
			PosLey = 1 + XCalculo * Estr.NPI / Estr.ColBarras(Barra).L
			DimeDeformadaArchivo = DefArchivo(Barra, Estr.OrdG(Ley), PosLey)
		End If
	End Function


	Public Function DimeEsfuerzosArchivo(ByRef Estr As ClEstructura, ByVal Ley As Integer, ByVal Barra As Integer, ByVal XCalculo As Double) As Double
		Dim PosLey As Integer 'Nº de punto de cálculo
		If Me.ArchivoEsfuerzos <> "" Then

			PosLey = 1 + XCalculo * Estr.NPI / Estr.ColBarras(Barra).L

            ' The second index is OrdG(Ley), not Ley itself.
            DimeEsfuerzosArchivo = EsfArchivo(Barra, Estr.OrdG(Ley), PosLey)

        End If
	End Function

	''' <summary>
	''' PosGDL is the flat (node-1)*GDL+DOF index built while reading; the function returns 0 when
	''' no file is set.
	''' </summary>
	Public Function DimeReaccionesArchivo(ByRef PosGDL As Integer) As Double
		If Me.ArchivoEsfuerzos <> "" Then
            DimeReaccionesArchivo = ReaccArchivo(PosGDL)
        End If
	End Function

	' devuelve cargas que se han copiado
	Public Function CopiarCargasBarra(ByRef BarraOrigen As Integer, ByRef BarraDestino As Integer) As Integer
		' The loop bound is evaluated once, so loads appended during the loop are not revisited.
		' Each load on BarraOrigen is appended for BarraDestino using the structure given to the
		' constructor, and the count of added loads is returned (two loads on the origin bar give
		' 2). On an exception, loads already added remain and the function returns 0.
		Try
			Dim i As Integer
			Dim iCargasCopiadas As Integer = 0
			Dim oCargaBarra As CCargaBarra

			For i = 1 To ColCargasBarra.Count
				oCargaBarra = _ColCargasBarra.Item(i)
				If oCargaBarra.Barra = BarraOrigen Then
					With oCargaBarra
						_ColCargasBarra.Add(_Estr, BarraDestino, .Direccion, .Tipo, .sV1, .sV2, .sL1, .sL2, .Fpret)
					End With
					iCargasCopiadas = iCargasCopiadas + 1
				End If
				oCargaBarra = Nothing
			Next
			CopiarCargasBarra = iCargasCopiadas
		Catch ex As Exception
			MostrarError(ex)
		End Try
	End Function

	''' <summary>
	''' The structure stored here is passed to each load added by CopiarCargasBarra.
	''' </summary>
	Public Sub New(ByVal Estr As ClEstructura)
		_Estr = Estr
	End Sub
End Class
