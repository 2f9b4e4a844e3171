' Holds named work planes (ClPlanoTrabajo), each with a plane identifier and a start and end
' coordinate, in a 1-based Collection that can be reached by position or by optional string key.
' Item reports lookup errors and returns Nothing, while Add and Remove let errors propagate to the
' caller.
Option Strict Off
Option Explicit On
Public Class ColPlanosTrabajo
    Implements System.Collections.IEnumerable

    Dim mCol As Collection

    ''' <summary>
    ''' Builds the plane from its arguments and appends it; a duplicate sKey makes the Collection
    ''' throw to the caller, because there is no handler here.
    ''' </summary>
    Public Function Add(ByVal Nombre As String, ByVal Plano As String, ByVal CoordInicial As Double, ByVal CoordFinal As Double, Optional ByRef sKey As String = "") As ClPlanoTrabajo
        'create a new object
        Dim objNewMember As New ClPlanoTrabajo

        'set the properties passed into the method
        objNewMember.Nombre = Nombre
        objNewMember.Plano = Plano
        objNewMember.CoordInicial = CoordInicial
        objNewMember.CoordFinal = CoordFinal

        If Len(sKey) = 0 Then
            mCol.Add(objNewMember)
        Else
            mCol.Add(objNewMember, sKey)
        End If

        'return the object created
        Add = objNewMember
    End Function


    Default Public ReadOnly Property Item(ByVal Index As Integer) As ClPlanoTrabajo
        Get
            Try
                Item = CType(mCol.Item(Index), ClPlanoTrabajo)
            Catch ex As Exception
                Call MITEVEX.Util.MostrarError(ex)
                Return Nothing
            End Try
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Key As String) As ClPlanoTrabajo
        Get
            Try
                Item = CType(mCol.Item(Key), ClPlanoTrabajo)
            Catch ex As Exception
                Call MITEVEX.Util.MostrarError(ex)
                Return Nothing
            End Try
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Count = mCol.Count
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        GetEnumerator = mCol.GetEnumerator
    End Function

    ''' <summary>
    ''' Unlike Item, an invalid index raises here rather than being reported.
    ''' </summary>
    Public Sub Remove(ByRef Index As Integer)
        mCol.Remove(Index)
    End Sub

    Public Sub New()
        mCol = New Collection
    End Sub

End Class
