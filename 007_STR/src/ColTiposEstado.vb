' Holds a keyed list of state-type records (code, name, type and three CHI values) and saves or
' loads them as a fixed-width text section headed "* CASES_TYPES". Add builds each record and
' stores it, optionally under a key, while the Item and Remove overloads reach a record by 1-based
' Collection position or by key. ContenidoArchivo renders the section, GrabarArchivo hands that
' text to GrabarTexto, and LeerArchivo clears the list and rebuilds it from a file in the same
' layout. CHI values are written with "." as the decimal point whatever gl_SepDec is, and
' converted back on reading. Errors are reported through MostrarError rather than thrown.
Imports System.Runtime.InteropServices
Imports SL.Datos
Imports SL.Sistema
Imports SL.Sistema.Archivo
Imports SW.Util
Imports TallaVik.Extensiones
Imports StrLib.ModGlobal

Public Class ColTiposEstado
    Implements IEnumerable

    ''' <summary>
    ''' Visual Basic Collection, so positions run from 1 to Count and keys must be unique.
    ''' </summary>
    Private mCol As Collection

    ''' <summary>
    ''' Builds a ClTipoEstado from the arguments and stores it; on any failure, such as a key
    ''' already in use, the error is shown and Nothing is returned, so the caller must check the
    ''' result.
    ''' </summary>
    Public Function Add(ByVal Codigo As String, ByVal Nombre As String, ByVal Chi0 As Double, ByRef Chi1 As Double, ByVal Chi2 As Double, ByVal Tipo As ClTipoEstado.TiposEstado, Optional ByRef sKey As String = "") As ClTipoEstado
        ' Create a new object
        Dim objNewMember As ClTipoEstado

        Try
            objNewMember = New ClTipoEstado

            ' Set the properties passed into the method
            objNewMember.Codigo = Codigo
            objNewMember.Nombre = Nombre
            objNewMember.Chi0 = Chi0
            objNewMember.Chi1 = Chi1
            objNewMember.Chi2 = Chi2
            objNewMember.Tipo = Tipo

            ' An empty key adds the item by position only, so it can later be found by index but
            ' not by key.
            If Len(sKey) = 0 Then
                mCol.Add(objNewMember)
            Else
                mCol.Add(objNewMember, sKey)
            End If

            ' Return the object created
            Add = objNewMember
        Catch e As Exception
            MostrarError(e, "")
            Add = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Index is 1-based; an index outside 1..Count shows an error and returns Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As ClTipoEstado

        Get
            Try
                Item = CType(mCol.Item(Index), ClTipoEstado)
            Catch e As Exception
                MostrarError(e, "")
                Item = Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' An unknown key shows an error and returns Nothing instead of raising.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Key As String) As ClTipoEstado

        Get
            Try
                Item = CType(mCol.Item(Key), ClTipoEstado)
            Catch e As Exception
                MostrarError(e, "")
                Item = Nothing
            End Try
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        'Used when you want to know the number of elements in the collection

        Get
            Count = mCol.Count()
        End Get
    End Property

    ''' <summary>
    ''' Lets For Each walk the records in insertion order, which ContenidoArchivo relies on.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        GetEnumerator = mCol.GetEnumerator
    End Function

    ''' <summary>
    ''' Removing by position shifts every later item down by one.
    ''' </summary>
    Public Sub Remove(ByVal Index As Integer)
        ' Used when removing an element from the collection.
        ' Requires either the index or the key to the collection, 
        ' thus the two declarations.

        Try
            mCol.Remove(Index)
        Catch e As Exception
            MostrarError(e, "")
        End Try
    End Sub

    Public Sub Remove(ByVal Key As String)
        Try
            mCol.Remove(Key)
        Catch e As Exception
            MostrarError(e, "")
        End Try
    End Sub

    ''' <summary>
    ''' If creating the collection fails, mCol stays Nothing, which GrabarArchivo checks for.
    ''' </summary>
    Public Sub New()
        Try
            mCol = New Collection
        Catch e As Exception
            MostrarError(e, "")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Returns True without writing anything when the list is empty; otherwise the success of
    ''' GrabarTexto decides the result.
    ''' </summary>
    Public Function GrabarArchivo(ByVal Archivo As String, Optional ByVal Anexar As Boolean = True, Optional ByVal Espaciamiento As Integer = 0) As Boolean
        Try
            If mCol Is Nothing Then Return False
            If Count > 0 Then
                Dim tex As String = ContenidoArchivo(Espaciamiento)
                Return GrabarTexto(Archivo, tex, Anexar, Nothing)
            Else
                Return True
            End If
        Catch e As Exception
            MostrarError(e, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the section as one string: a blank line, the "* CASES_TYPES" header, a "&gt;" line of
    ''' column names, then one space-prefixed row per record, all columns padded to width Esp.
    ''' </summary>
    Public Function ContenidoArchivo(ByVal Espaciamiento As Integer) As String
        ' Devuelve una cadena con el contenido.

        Dim Esp As Integer
        Dim Txt As String

        Try
            Esp = Espaciamiento
            ' Widths below 3 fall back to 21, so the default 0 gives 21-wide columns.
            If Esp < 3 Then Esp = 21
            Txt = vbCrLf & "* CASES_TYPES"
            Txt += vbCrLf & ">" & STR_PonEspacios("TYPE", Esp, True, False) & " " & STR_PonEspacios("NAME", Esp, True, False) & " " _
                  & STR_PonEspacios("DEF", Esp, True, False) & " " & STR_PonEspacios("CHI0", Esp, True, False) & " " _
                  & STR_PonEspacios("CHI1", Esp, True, False) & " " & STR_PonEspacios("CHI2", Esp, True, False)


            For Each Uni As ClTipoEstado In Me
                With Uni
                    Dim c0 As String = Format(.Chi0)
                    Dim c1 As String = Format(.Chi1)
                    Dim c2 As String = Format(.Chi2)
                    ' With gl_SepDec "," a value formatted as "0,25" first loses any "." and then
                    ' becomes "0.25", so files keep "." as the decimal point.
                    If gl_SepDec <> "." Then
                        c0 = c0.Replace(".", "")
                        c0 = c0.Replace(gl_SepDec, ".")
                        c1 = c1.Replace(".", "")
                        c1 = c1.Replace(gl_SepDec, ".")
                        c2 = c2.Replace(".", "")
                        c2 = c2.Replace(gl_SepDec, ".")
                    End If
                    ' The DEF column holds the enum's integer value, which LeerArchivo turns back
                    ' through ClTipoEstado.DimeTipo.
                    Txt += vbCrLf & " " & STR_PonEspacios(.Codigo, Esp, True, False) & " " & STR_PonEspacios(.Nombre, Esp, True, False) & " " & STR_PonEspacios(CInt(.Tipo).ToString, Esp, True, False) & " " _
                                   & STR_PonEspacios(c0, Esp, True, False) & " " _
                                   & STR_PonEspacios(c1, Esp, True, False) & " " _
                                   & STR_PonEspacios(c2, Esp, True, False)
                End With
            Next
            Txt += vbCrLf
            Return Txt
        Catch e As Exception
            MostrarError(e, "")
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the file exists and is read without an exception; a missing file
    ''' still leaves the list emptied and returns False.
    ''' </summary>
    Public Function LeerArchivo(ByVal Archivo As String) As Boolean

        Dim Cab As Boolean
        Dim Lin() As String
        Dim Rst As String
        Dim Col As String
        Dim i As Integer
        Dim Num As Integer
        Dim Cd As String = ""
        Dim Nm As String = ""
        Dim v0 As Double
        Dim v1 As Double
        Dim v2 As Double
        Dim Tipo As ClTipoEstado.TiposEstado

        Try
            ' Column names go in Lin(1) to Lin(20); index 0 is unused.
            ReDim Lin(20)
            Num = Count
            ' Removes from the end so each remaining index stays valid while the list shrinks.
            For i = Num To 1 Step -1
                Remove(i)
            Next
            If System.IO.File.Exists(Archivo) Then
                Dim Texto As String = System.IO.File.ReadAllText(Archivo)
                Dim l() As String
                ' Splitting on CR leaves the LF at the start of the next piece, which the Trim
                ' below removes.
                l = Texto.Split(Chr(13))

                For Each lx As String In l
                    lx = lx.Trim
                    If lx = "" Then
                        'Línea blanco
                    Else
                        ' The first character picks the line kind: "*" for a section header, ">"
                        ' for column names, anything else for data.
                        Col = lx.Substring(0, 1)
                        If Col = "*" Then
                            ' Linea de Cabecera
                            Num = 0
                            lx = lx.Substring(1).Trim
                            If UCase(lx) = "CASES_TYPES" Then
                                Cab = True
                            Else
                                Cab = False
                            End If
                        ElseIf Col = ">" Then
                            ' Linea de variables.
                            If Cab Then
                                lx = Trim(Right(lx, Len(lx) - 1))
                                Num = 0
                                ' The loop ends only when VCad has consumed lx down to an empty
                                ' string, one column name per pass.
                                While lx <> ""
                                    Num += 1
                                    Lin(Num) = VCad(lx, "")
                                End While
                            End If
                        Else
                            If Cab Then
                                lx = Trim(lx)
                                ' Cd and Nm are reset for each row, but v0, v1, v2 and Tipo are
                                ' not, so a row whose header lacks a CHI or DEF column keeps the
                                ' previous row's value.
                                If Num > 0 Then
                                    'Campos de datos
                                    Cd = ""
                                    Nm = ""
                                    For i = 1 To Num
                                        Rst = VCad(lx, "")

                                        If gl_SepDec <> "." AndAlso UCase(Lin(i)).StartsWith("CHI") Then
                                            ' This reverses the write step and applies only to
                                            ' the numeric CHI fields, so codes and names keep
                                            ' their text as written.
                                            Rst = Rst.Replace(".", gl_SepDec)
                                        End If
                                        Select Case UCase(Lin(i))
                                            Case "TYPE"
                                                Cd = Rst
                                            Case "NAME"
                                                Nm = Rst
                                            Case "DEF"
                                                Tipo = ClTipoEstado.DimeTipo(Rst)
                                            Case "CHI0"
                                                v0 = Rst.A_Double(False)
                                            Case "CHI1"
                                                v1 = Rst.A_Double(False)
                                            Case "CHI2"
                                                v2 = Rst.A_Double(False)
                                            ' An unexpected column name is shown to the user, and
                                            ' its value is dropped.
                                            Case Else
                                                MsgBox("Error cabecera " & Lin(i) & "?")
                                        End Select
                                    Next
                                    ' The code is also the key, so a repeated code makes Add fail
                                    ' and that row is skipped after the error is shown.
                                    Add(Cd, Nm, v0, v1, v2, Tipo, Cd)
                                End If
                            End If

                        End If
                    End If
                Next
                ' Reached only when the file exists and every line has been processed without an
                ' exception.
                LeerArchivo = True
            End If
        Catch e As Exception
            MostrarError(e, "")
        End Try
    End Function

End Class
