''' <summary>
''' Holds a name and a ColNudosAtados collection. The collection getter creates an empty one
''' whenever the field is Nothing, so reading the property never returns Nothing, even after it was
''' set to Nothing.
''' </summary>
Public Class ClGrupoNudosAtados

    Private mvarNombre As String
    Private mvarColNudosAtados As ColNudosAtados

    Public Property ColNudosAtados As ColNudosAtados
        Get
            If mvarColNudosAtados Is Nothing Then
                mvarColNudosAtados = New ColNudosAtados
            End If
            ColNudosAtados = mvarColNudosAtados
        End Get
        Set(value As ColNudosAtados)
            mvarColNudosAtados = value
        End Set
    End Property

    Public Property Nombre As String
        Get
            Nombre = mvarNombre
        End Get
        Set(value As String)
            mvarNombre = value
        End Set
    End Property


End Class
