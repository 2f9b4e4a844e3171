''' <summary>
''' Stores ClGrupoNudosAtados objects, each created from a name, in a 1-based VB Collection that can
''' be read or trimmed by position or by an optional string key. Add, Item and Remove catch
''' exceptions and report them through MITEVEX.Util.MostrarError. On failure they return Nothing or
''' leave the collection as it was instead of raising.
''' </summary>
Public Class ColGruposNudosAtadosddddddd
	Implements IEnumerable

	Private mCol As New Collection

	Function Add(ByVal Nombre As String, Optional ByRef sKey As String = "") As ClGrupoNudosAtados

		'create a new object
		Dim objNewMember As ClGrupoNudosAtados

		Try
			objNewMember = New ClGrupoNudosAtados

			'set the properties passed into the method
			objNewMember.Nombre = Nombre

			' An empty key stores the object by position only. A repeated key makes Collection.Add
			' throw, so Add returns Nothing.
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

	''' <summary>
	''' Positions start at 1. Outside that range the error is reported and Nothing is returned.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As ClGrupoNudosAtados
		Get
			Try
				Item = CType(mCol.Item(Index), ClGrupoNudosAtados)
			Catch ex As Exception
				MITEVEX.Util.MostrarError(ex, "")
				Item = Nothing
			End Try
		End Get
	End Property

	Default Public ReadOnly Property Item(ByVal Key As String) As ClGrupoNudosAtados
		Get
			Try
				Item = CType(mCol.Item(Key), ClGrupoNudosAtados)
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
	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
		GetEnumerator = mCol.GetEnumerator
	End Function


	''' <summary>
	''' Later positions shift down by one after a removal, so callers deleting several objects by
	''' index go from the end.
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

End Class
