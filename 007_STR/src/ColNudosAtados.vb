''' <summary>
''' Holds CNudoAtado entries, each carrying a node number (Numero), in a 1-based Collection that can
''' be reached by position or by optional string key. ColNudos.Swap and ColNudos.Remove rewrite or
''' drop these numbers when nodes change. Lookup and removal errors are reported through
''' MITEVEX.Util.MostrarError instead of being raised, so a bad index or key gives Nothing or leaves
''' the collection unchanged.
''' </summary>
Public Class ColNudosAtados
    Implements System.Collections.IEnumerable

    Dim mCol As Collection

    ''' <summary>
    ''' Creates an entry for node Numero and returns it; a duplicate key is reported and gives
    ''' Nothing.
    ''' </summary>
    Public Function Add(ByVal Numero As Integer, Optional ByRef sKey As String = "") As CNudoAtado
        Try
            Dim objnewmember As CNudoAtado
            objnewmember = New CNudoAtado
            objnewmember.Numero = Numero
            If Len(sKey) = 0 Then
                mCol.Add(objnewmember)
            Else
                mCol.Add(objnewmember, sKey)
            End If
            Return objnewmember
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function


    Default Public ReadOnly Property Item(ByVal Index As Integer) As CNudoAtado
        Get
            Try
                Item = CType(mCol.Item(Index), CNudoAtado)
            Catch ex As Exception
                Call MITEVEX.Util.MostrarError(ex)
                Return Nothing
            End Try
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Key As String) As CNudoAtado
        Get
            Try
                Item = CType(mCol.Item(Key), CNudoAtado)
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
    ''' Removing shifts later entries down, so callers that remove in a loop walk backwards.
    ''' </summary>
    Public Sub Remove(ByRef Index As Integer)
        Try
            mCol.Remove(Index)
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Public Sub Remove(ByRef Key As String)
        Try
            mCol.Remove(Key)
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Public Sub New()
        mCol = New Collection
    End Sub

End Class
