''' <summary>
''' Holds CPilarTipoArmado definitions in a 1-based VB Collection. Add builds each one from its bar
''' and size-range values and can store it under a key. Lookups by position or key report failures
''' through MITEVEX.Util.MostrarError and return Nothing instead of throwing, so callers get Nothing
''' for a missing item.
''' </summary>
Public Class ColPilarTipoArmado
    Implements IEnumerable

    Private mCol As Collection

    Public Function Add(Nombre As String, Orden As Integer, n_Redondos_cara_superior As Integer, _
                        n_Redondos_cara_lateral As Integer, Diametro_redondos As Double, Incremento_As_Esquinas As Double,
                        Ancho_minimo As Double, Ancho_maximo As Double, Canto_minimo As Double, _
                        Canto_maximo As Double, RecMecanico As Double, Optional ByRef sKey As String = "") As CPilarTipoArmado

        Dim objNewMember As CPilarTipoArmado
        objNewMember = New CPilarTipoArmado


        With objNewMember
            .Nombre = Nombre
            .Orden = Orden
            .n_Redondos_cara_superior = n_Redondos_cara_superior
            .n_Redondos_cara_lateral = n_Redondos_cara_lateral
            .Diametro_redondos = Diametro_redondos
            .Incremento_As_Esquinas = Incremento_As_Esquinas
            .Ancho_minimo = Ancho_minimo
            .Ancho_maximo = Ancho_maximo
            .Canto_minimo = Canto_minimo
            .Canto_maximo = Canto_maximo
            .RecMecanico = RecMecanico
        End With

        ' An empty sKey stores the item without a key, so it can only be reached by position. A
        ' key already in use makes Collection.Add throw, and Add does not catch that.
        If Len(sKey) = 0 Then
            mCol.Add(objNewMember)
        Else
            mCol.Add(objNewMember, sKey)
        End If

        'devolver el objeto creado
        Add = objNewMember
        ' Only the local variable is cleared; the object stays in the collection and is returned
        ' to the caller.
        objNewMember = Nothing

    End Function

    Default Public ReadOnly Property Item(Index As Integer) As CPilarTipoArmado
        Get
            Try
                ' A position outside 1 to Count is caught here and yields Nothing.
                Item = CType(mCol(Index), CPilarTipoArmado)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Item = Nothing
            End Try
        End Get
    End Property

    Default Public ReadOnly Property Item(Key As String) As CPilarTipoArmado
        Get
            Try
                Item = CType(mCol(Key), CPilarTipoArmado)
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Item = Nothing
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
    ''' Removes by position only. Later items move down one place, so a saved position beyond Index
    ''' no longer points to the same item.
    ''' </summary>
    Public Sub Remove(ByRef Index As Integer)
        mCol.Remove(Index)
    End Sub

    Public Sub New()
        MyBase.New()
        mCol = New Collection
    End Sub

End Class
