''' <summary>
''' Holds a group's type, name and element collection; the collection is created on first read, so
''' its getter never returns Nothing.
''' </summary>
Public Class CGrupo
	Private _ColElemGrupo As ColElemGrupo

	Public Property ColElemGrupo() As ColElemGrupo
		Get
			If _ColElemGrupo Is Nothing Then
				_ColElemGrupo = New ColElemGrupo
			End If
			ColElemGrupo = _ColElemGrupo
		End Get
		Set(ByVal value As ColElemGrupo)
			_ColElemGrupo = value
		End Set
	End Property

	Public Property Tipo As Integer

	Public Property Nombre As String

End Class
