''' <summary>
''' Holds the bar loads of one load state in a 1-based Collection. Add builds a CCargaBarra tied to
''' the ClEstructura and stores its bar number, direction, type and pretension, keeping its four
''' values as text, optionally under a key. Items are read by position or key, and HayCargas scans
''' for a load type. Errors are reported through MITEVEX.Util.MostrarError and give Nothing or False
''' rather than an exception.
''' </summary>
Public Class ColCargasBarra : Implements System.Collections.IEnumerable
    Private mCol As New Collection 'Se necesita para el enumerador
    ''' <summary>
    ''' V1, V2, L1 and L2 are kept as strings in sV1, sV2, sL1 and sL2. Barra is the bar's position
    ''' in ColBarras, which ColBarras.Swap rewrites when two bars are exchanged.
    ''' </summary>
    Public Function Add(ByRef Estr As ClEstructura, ByVal Barra As Integer, ByRef Direccion As Integer, ByVal Tipo As CCargaBarra.TiposCarga, ByVal V1 As String, ByVal V2 As String, ByVal L1 As String, ByVal L2 As String, Optional ByVal Fpret As Double = 0, Optional ByRef sKey As String = "") As CCargaBarra
        Dim Carga As CCargaBarra
        Try
            'create a new object
            Carga = New CCargaBarra(Estr)

            'set the properties passed into the method
            Carga.Barra = Barra
            Carga.Direccion = Direccion
            Carga.Tipo = Tipo
            Carga.sV1 = V1
            Carga.sV2 = V2
            Carga.sL1 = L1
            Carga.sL2 = L2
            Carga.Fpret = Fpret

            If Len(sKey) = 0 Then
                mCol.Add(Carga)
            Else
                mCol.Add(Carga, sKey)
            End If

            'return the object created
            Return Carga
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    Default Public ReadOnly Property Item(ByVal Index As Integer) As CCargaBarra
        Get
            Try
                Return mCol.Item(Index)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Get
    End Property
    Default ReadOnly Property Item(ByVal Key As String) As CCargaBarra
        Get
            Try
                Return mCol.Item(Key)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return mCol.Count
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return mCol.GetEnumerator
    End Function
    ''' <summary>
    ''' A failed removal, such as an index outside 1..Count, is reported and leaves the collection
    ''' unchanged.
    ''' </summary>
    Public Sub Remove(ByRef Index As Integer)
        Try
            mCol.Remove(Index)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub
    Public Sub Remove(ByRef Key As String)
        Try
            mCol.Remove(Key)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Returns True at the first load of the given type; returns False when there is none,
    ''' including an empty collection, or after an error.
    ''' </summary>
    Public Function HayCargas(Tipo As CCargaBarra.TiposCarga) As Boolean
        Try
            Dim i As Integer
            For i = 1 To Count
                If Me(i).Tipo = Tipo Then Return True
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

End Class
