''' <summary>
''' Holds the members of a group as CElemGrupo entries, each a Tipo plus a Numero, in a 1-based VB
''' Collection with optional string keys. Add does no duplicate check, so the same Tipo and Numero
''' pair can be stored twice. ColGrupos swaps and renumbers these Numero values in place.
''' </summary>
Public Class ColElemGrupo
	Implements IEnumerable

	Private mCol As New Collection

	Function Add(ByVal Tipo As Integer, ByVal Numero As Integer, Optional ByRef sKey As String = "") As CElemGrupo

		'create a new object
		Dim objNewMember As CElemGrupo

		Try
			objNewMember = New CElemGrupo

			'set the properties passed into the method
			objNewMember.Tipo = Tipo
			objNewMember.Numero = Numero

			' An empty key stores the entry by position only. A repeated key makes Collection.Add
			' throw, so the error is reported and Add returns Nothing.
			If Len(sKey) = 0 Then
				mCol.Add(objNewMember)
			Else
				mCol.Add(objNewMember, sKey)
			End If

			'return the object created
			Add = objNewMember
			objNewMember = Nothing

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
			Add = Nothing
		End Try

	End Function

	Default Public ReadOnly Property Item(ByVal Index As Integer) As CElemGrupo
		Get
			Try
				Item = CType(mCol.Item(Index), CElemGrupo)
			Catch ex As Exception
				MITEVEX.Util.MostrarError(ex, "")
				Item = Nothing
			End Try
		End Get
	End Property

	Default Public ReadOnly Property Item(ByVal Key As String) As CElemGrupo
		Get
			Try
				Item = CType(mCol.Item(Key), CElemGrupo)
			Catch ex As Exception
				MITEVEX.Util.MostrarError(ex, "")
				Item = Nothing
			End Try
		End Get
	End Property

	Public ReadOnly Property Count() As Integer
		Get
			Count = mCol.Count()
		End Get
	End Property

	''' <summary>
	''' Positions are 1-based and shift down by one after each removal.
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
		MyBase.New()
	End Sub

	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
		GetEnumerator = mCol.GetEnumerator
	End Function
End Class
