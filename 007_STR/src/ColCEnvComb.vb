''' <summary>
''' Two wrappers over a 1-based Collection: ColCEnvComb holds CEnvComb objects with a name and two
''' dimensioning flags, and ColCEnvCombElem holds CEnvCombElem objects that each carry one
''' combination number. Both create the object in Add, optionally store it under a string key, and
''' expose it by position, by key or by enumeration. Errors are reported through
''' MITEVEX.Util.MostrarError instead of thrown, and Add and Item return Nothing when they fail.
''' </summary>
Public Class ColCEnvComb : Implements System.Collections.IEnumerable
    Private mCol As New Collection 'Se necesita para el enumerador
    ''' <summary>
    ''' Returns the new object so the caller can set more properties. A duplicate sKey makes
    ''' Collection.Add fail, which is reported and gives Nothing, with nothing added.
    ''' </summary>
    Public Function Add(ByVal Nombre As String, ByVal DimVigas As Boolean, ByVal DimSoportes As Boolean, Optional ByRef sKey As String = "") As CEnvComb
        Dim C As CEnvComb
        Try
            'create a new object
            C = New CEnvComb

            'set the properties passed into the method
            C.DimSoportes = DimSoportes
            C.DimVigas = DimVigas
            C.Nombre = Nombre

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
    ''' Position is 1-based; an out-of-range value gives Nothing after the error is reported.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As CEnvComb
        Get
            Try
                Return mCol.Item(Index)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Get
    End Property
    ''' <summary>
    ''' An unknown key gives Nothing after the error is reported.
    ''' </summary>
    Default ReadOnly Property Item(ByVal Key As String) As CEnvComb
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
    ''' Removing by position shifts later entries down one place; a failed removal is reported and
    ''' leaves the collection unchanged.
    ''' </summary>
    Public Sub Remove(ByVal Index As Integer)
        Try
            mCol.Remove(Index)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Public Sub Remove(ByVal Key As String)
        Try
            mCol.Remove(Key)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Public Sub New()
    End Sub

End Class

''' <summary>
''' Same pattern as ColCEnvComb, holding one combination number per entry.
''' </summary>
Public Class ColCEnvCombElem : Implements System.Collections.IEnumerable
    Private mCol As New Collection 'Se necesita para el enumerador
    ''' <summary>
    ''' An empty sKey adds the entry without a key, so it can then only be reached by position or
    ''' enumeration.
    ''' </summary>
    Public Function Add(ByVal Combi As Integer,
        Optional ByRef sKey As String = ""
    ) As CEnvCombElem
        Dim C As CEnvCombElem
        Try
            'create a new object
            C = New CEnvCombElem

            'set the properties passed into the method
            C.Combi = Combi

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
    Default Public ReadOnly Property Item(ByVal Index As Integer) As CEnvCombElem
        Get
            Try
                Return mCol.Item(Index)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Get
    End Property
    Default ReadOnly Property Item(ByVal Key As String) As CEnvCombElem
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

    ''' <summary>
    ''' Index and Key are passed ByRef but are not modified.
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
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return mCol.GetEnumerator
    End Function
End Class
