' Holds the vertices of a section outline in a Visual Basic Collection and derives their bounding
' rectangle in either the local uc/vc coordinates or the transformed U/V coordinates. Vertices can
' be added directly or created from local coordinates and a coordinate system, and the list can be
' reset to a given number of vertices at the origin. The XmlInclude attribute and the untyped Add
' let the XML serializer refill it.
Imports MITEVEX

<System.Xml.Serialization.XmlInclude(GetType(__Vertice))>
Public Class ColVertices
    Implements System.Collections.IEnumerable
    Private mCol As Collection
    ''' <summary>
    ''' Forma que pide el serializador XML (Exportar XML de las secciones).
    ''' </summary>
    Public Sub Add(ByVal Elemento As Object)
        mCol.Add(Elemento)
    End Sub
    ''' <summary>
    ''' Unlike Collection.Add, Before and After are vertex objects, and Indice turns them into
    ''' 1-based positions before insertion.
    ''' </summary>
    Public Sub Add(ByVal Vertice As __Vertice, Optional ByVal Clave As String = Nothing, Optional ByVal Before As __Vertice = Nothing, Optional ByVal After As __Vertice = Nothing)
        mCol.Add(Vertice, Clave, Indice(Before), Indice(After))
    End Sub
    ''' <summary>
    ''' Matches a vertex by reference, not by coordinates, so an equal copy is not found. Nothing
    ''' maps to Nothing, so Collection treats that neighbour as absent, and a vertex not in the list
    ''' raises ArgumentException.
    ''' </summary>
    Private Function Indice(ByVal Vertice As __Vertice) As Object
        If Vertice Is Nothing Then Return Nothing
        For i As Integer = 1 To mCol.Count
            If mCol(i) Is Vertice Then Return i
        Next
        Throw New ArgumentException("Vertice", "Vertice")
    End Function
    Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As __Vertice
        Get
            Return mCol(vntIndexKey)
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return mCol.Count
        End Get
    End Property
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        'para permitir que se use el bucle For Each
        Return (mCol.GetEnumerator)
    End Function
    Public Sub Remove(ByRef vntIndex As Integer)
        mCol.Remove(vntIndex)
    End Sub
    Public Sub Remove(ByRef vntKey As String)
        mCol.Remove(vntKey)
    End Sub
    Sub New()
        Try
            mCol = New Collection
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Public Sub Clear()
        Try
            mCol.Clear()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Computes the bounding box in local coordinates, and when TipoCircular is set each vertex
    ''' counts as a circle of its absolute radius. The first vertex seeds all four limits, so no
    ''' start value is needed: vertices (0,0) and (4,2) with radius -1 give uc from -1 to 5 and vc
    ''' from -1 to 3. An empty list sets all four limits to zero and falls through to the default
    ''' False, as does an error.
    ''' </summary>
    Public Function Limites_c(ByRef uc_max As Double, ByRef uc_min As Double, ByRef vc_max As Double, ByRef vc_min As Double, ByVal TipoCircular As Boolean) As Boolean
        Try
            If Count > 0 Then
                Dim contador As Integer = 0
                For Each vertice As __Vertice In Me
                    With vertice

                        contador += 1
                        Dim Radio As Double = Math.Abs(.radio)
                        If TipoCircular = False Then
                            Radio = 0
                        End If
                        If contador = 1 Then
                            uc_max = (.uc + Radio)
                            uc_min = (.uc - Radio)
                            vc_max = (.vc + Radio)
                            vc_min = (.vc - Radio)
                        Else
                            uc_max = Math.Max(uc_max, .uc + Radio)
                            uc_min = Math.Min(uc_min, .uc - Radio)
                            vc_max = Math.Max(vc_max, .vc + Radio)
                            vc_min = Math.Min(vc_min, .vc - Radio)
                        End If
                    End With
                Next
                Return True
            Else
                uc_max = 0
                uc_min = 0
                vc_max = 0
                vc_min = 0
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Gives the same bounding box as Limites_c, but over the transformed U and V coordinates,
    ''' which depend on the system used when each vertex was placed.
    ''' </summary>
    Public Function Limites(ByRef U_max As Double, ByRef U_min As Double, ByRef V_max As Double, ByRef V_min As Double, ByVal TipoCircular As Boolean) As Boolean
        Try
            If Count > 0 Then
                Dim contador As Integer = 0
                For Each vertice As __Vertice In Me
                    With vertice

                        contador = contador + 1
                        Dim Radio As Double = Math.Abs(.radio)
                        If TipoCircular = False Then
                            Radio = 0
                        End If
                        If contador = 1 Then
                            U_max = (.U + Radio)
                            U_min = (.U - Radio)
                            V_max = (.V + Radio)
                            V_min = (.V - Radio)
                        Else
                            U_max = Math.Max(U_max, .U + Radio)
                            U_min = Math.Min(U_min, .U - Radio)
                            V_max = Math.Max(V_max, .V + Radio)
                            V_min = Math.Min(V_min, .V - Radio)
                        End If
                    End With
                Next
                Return True
            Else
                U_max = 0
                U_min = 0
                V_max = 0
                V_min = 0
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Places a vertex at local coordinates, computes its U and V through the given system, and
    ''' returns it. After an error is shown it returns Nothing.
    ''' </summary>
    Public Function Nuevo(uc As Double, vc As Double, Radio As Double, sistema As __Sistema2D, Optional Clave As String = "") As __Vertice
        Try
            Dim Vertice As New __Vertice(uc, vc, Radio, sistema)
            Me.Add(Vertice)
            Return Vertice
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Leaves the list untouched when it already has the requested count, so the existing
    ''' coordinates are kept. Otherwise it rebuilds the list with vertices at the origin, radius
    ''' zero and U, V equal to uc, vc. A zero or negative count leaves the list empty.
    ''' </summary>
    Public Function CrearVertices(NumeroVertices As Integer) As Boolean
        Try
            If Count = NumeroVertices Then
                Return True
            End If
            Clear()
            For v As Integer = 1 To NumeroVertices
                Add(New __Vertice(0, 0, 0))
            Next
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
End Class
