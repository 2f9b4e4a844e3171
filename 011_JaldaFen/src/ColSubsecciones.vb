' Keeps subsections in a Visual Basic Collection, looked up and removed by 1-based position or
' string key, and supports For Each through the collection's enumerator. The XmlInclude attribute
' and the untyped Add overload let the XML serializer rebuild the list one element at a time.
Imports MITEVEX

<System.Xml.Serialization.XmlInclude(GetType(ClSubseccion))>
Public Class ColSubsecciones
    Implements System.Collections.IEnumerable
    Private mCol As Collection
    ''' <summary>
    ''' Forma que pide el serializador XML (Exportar XML de las secciones).
    ''' </summary>
    Public Sub Add(ByVal Elemento As Object)
        mCol.Add(Elemento)
    End Sub
    ''' <summary>
    ''' Key, Before and After go to Collection.Add unchanged, so Before and After must name an
    ''' existing position or key, and a duplicate key raises an error.
    ''' </summary>
    Public Sub Add(ByVal Subseccion As ClSubseccion, Optional ByVal Clave As String = Nothing, Optional ByVal Before As Object = Nothing, Optional ByVal After As Object = Nothing)
        mCol.Add(Subseccion, Clave, Before, After)
    End Sub
    Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As ClSubseccion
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
End Class
