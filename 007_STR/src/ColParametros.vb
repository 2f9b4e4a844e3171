''' <summary>
''' Stores parameters in a VB Collection, either by key or by position. Add never stores the object
''' it is given: it builds a new CParametro, fills it through CopiaParametro and returns that copy,
''' so the caller's object stays separate from the stored one. The indexers and the enumerator read
''' that same collection, and CaracteristicasCopiar numbers the entries from 1 in enumeration order.
''' </summary>
Public Class ColParametros
    Implements IEnumerable

    Dim mCol As New Collection
    Public Function Add(ByRef Parametro As CParametro, Optional ByRef sKey As String = "") As CParametro
        Dim NuevoParametro As CParametro = New CParametro
        CopiaParametro(Parametro, NuevoParametro)
        ' An empty key stores the entry without a key. A key that is already in the Collection
        ' makes Add throw.
        If Len(sKey) = 0 Then mCol.Add(NuevoParametro) Else mCol.Add(NuevoParametro, sKey)
        Return NuevoParametro
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As CParametro
        Get
            Try
                ' Collection positions start at 1, so Item(0) or a position past Count falls into
                ' the catch, which shows the error and returns Nothing.
                Return mCol.Item(Index)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Key As String) As CParametro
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
            Count = mCol.Count
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        GetEnumerator = mCol.GetEnumerator
    End Function

    Public Sub Remove(ByRef Index As Integer)
        mCol.Remove(Index)
    End Sub

    Public Function CaracteristicasCopiar() As Dictionary(Of String, Object)
        Dim ListaCaracts As New Dictionary(Of String, Object)

        ListaCaracts.Add("COMENTARIO", "Parámetros")

        Dim Numero As Integer = 0
        For Each Parametro In Me
            Numero += 1
            Parametro.Caracteristicas.Add(ListaCaracts, Numero)
        Next
        Return ListaCaracts
    End Function

    Public Function CopiaParametro(ByRef ParamOrigen As CParametro, ByRef ParamDestino As CParametro) As Boolean
        ParamDestino.Parametro = ParamOrigen.Parametro
        ' Assigning through the Expresion setter swaps the system decimal separator for a point
        ' again.
        ParamDestino.Expresion = ParamOrigen.Expresion

        Return True
    End Function
End Class
