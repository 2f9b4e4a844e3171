''' <summary>
''' Holds nodal loads in a 1-based Collection, each a CCargaNudo with a value, a direction and a
''' node number, created by Add and optionally stored under a key.
''' </summary>
Public Class ColCargasNudo : Implements System.Collections.IEnumerable
    Private mCol As New Collection 'Se necesita para el enumerador
    ''' <summary>
    ''' A duplicate sKey is reported and gives Nothing, with no load added.
    ''' </summary>
    Public Function Add(ByVal Carga As Double, ByVal Direccion As Integer, ByVal Nudo As Integer,
                        Optional ByRef sKey As String = ""
                        ) As CCargaNudo
        Dim C As CCargaNudo
        Try
            'create a new object
            C = New CCargaNudo

            'set the properties passed into the method
            C.Carga = Carga
            C.Direccion = Direccion
            C.Nudo = Nudo
            If Len(sKey) = 0 Then
                mCol.Add(C)
            Else
                mCol.Add(C, sKey)
            End If

            'return the object created
            Return C
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' An index outside 1..Count gives Nothing after the error is reported.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As CCargaNudo
        Get
            Try
                Return mCol.Item(Index)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Get
    End Property
    Default ReadOnly Property Item(ByVal Key As String) As CCargaNudo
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
    ''' Unlike Add and Item, the Remove overloads have no error handler, so an out-of-range index or
    ''' unknown key throws to the caller.
    ''' </summary>
    Public Sub Remove(ByRef Index As Integer)
        mCol.Remove(Index)
    End Sub
    Public Sub Remove(ByRef Key As String)
        mCol.Remove(Key)
    End Sub

    Public Sub New()
    End Sub
End Class
