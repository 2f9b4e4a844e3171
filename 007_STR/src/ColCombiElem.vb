''' <summary>
''' Holds the elements of one combination as CCombiElem entries, each identified by its Tipo and
''' Elem pair and carrying a Factor and a Determinante flag. Add inserts a new entry or updates an
''' existing one, so a pair added only through Add is stored at most once. Lookups and removals by
''' 1-based position or by key report failures through MostrarError instead of raising.
''' </summary>
Public Class ColCombiElem
	Implements IEnumerable

	Private mCol As New Collection

	Function Add(ByVal Tipo As Integer, ByVal Elem As Integer, ByVal Factor As Double,
				 ByVal Determinante As Boolean, Optional ByRef sKey As String = "") As CCombiElem

		'create a new object
		Dim objNewMember As CCombiElem

		Try
			' Elem 0 is rejected and Nothing is returned, so zero is never stored as an element
			' number.
			If Elem = 0 Then Return Nothing

			'Si ya existe, asignar los datos y salir
			For i As Integer = 1 To mCol.Count
				With CType(mCol.Item(i), CCombiElem)
					If .Tipo = Tipo And .Elem = Elem Then
						.Factor = Factor
						.Determinante = Determinante
						Add = CType(mCol.Item(i), CCombiElem)
						Exit Function
					End If
				End With
			Next


			objNewMember = New CCombiElem

			'set the properties passed into the method
			objNewMember.Tipo = Tipo
			objNewMember.Elem = Elem
			objNewMember.Factor = Factor
			objNewMember.Determinante = Determinante

			' Reached only for a new pair. A repeated key makes Collection.Add throw, and the call
			' then returns Nothing.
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

	Default Public ReadOnly Property Item(ByVal Index As Integer) As CCombiElem
		Get
			Try
				Item = CType(mCol.Item(Index), CCombiElem)
			Catch ex As Exception
				MITEVEX.Util.MostrarError(ex, "")
				Item = Nothing
			End Try
		End Get
	End Property

	Default Public ReadOnly Property Item(ByVal Key As String) As CCombiElem
		Get
			Try
				Item = CType(mCol.Item(Key), CCombiElem)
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
	''' Each removal shifts later positions down by one, which is why callers such as ColCombi loop
	''' from the end.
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
		MyBase.New()
	End Sub

	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
		GetEnumerator = mCol.GetEnumerator
	End Function

End Class
