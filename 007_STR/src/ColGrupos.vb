''' <summary>
''' Holds named groups (CGrupo), each owning a ColElemGrupo list of Tipo and Numero references.
''' IntercambiarElementos and BorrarNumeroElem keep those references in step when elements elsewhere
''' are swapped or deleted. Both walk every group and change only entries of the given Tipo. Add,
''' Item and Count work like the sibling collections, except that Add and Remove let exceptions
''' reach the caller.
''' </summary>
Public Class ColGrupos
	Implements IEnumerable

	Private mCol As New Collection

	Public Function IntercambiarElementos(ByVal Tipo As Integer, ByVal Elemento1 As Integer, ByVal Elemento2 As Integer) As Boolean
		Try
			Dim NGr As Integer = Me.Count
			For i As Integer = 1 To NGr
				With Me.Item(i).ColElemGrupo
					For j As Integer = .Count To 1 Step -1
						With .Item(j)
							' Select Case applies only one branch per entry, so swapping 3 and 5
							' turns 3 into 5 and 5 into 3 without the second case undoing the
							' first. The function returns True, or the default False after a
							' reported error.
							If .Tipo = Tipo Then
								Select Case .Numero
									Case Elemento1
										.Numero = Elemento2
									Case Elemento2
										.Numero = Elemento1
								End Select
							End If
						End With
					Next
				End With
			Next
			Return True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function


	Public Function BorrarNumeroElem(ByVal Tipo As Integer, ByVal Numero As Integer) As Boolean
		Dim NGr As Integer = Me.Count
		For i As Integer = 1 To NGr
			With Me.Item(i).ColElemGrupo
				For j As Integer = .Count To 1 Step -1
					With .Item(j)
						If .Tipo = Tipo Then
							' Numbers below the deleted one stay as they are and higher ones drop
							' by one. For example, deleting 4 maps 2, 4 and 6 to 2, removed and 5.
							' The backward loop keeps Remove(j) from shifting entries not yet
							' visited.
							Select Case .Numero
								Case Numero
									Me.Item(i).ColElemGrupo.Remove(j)
								Case Is < Numero
								Case Else
									'Renumerar
									.Numero -= 1
							End Select
						End If
					End With
				Next
			End With
		Next
		Return True
	End Function

	Function Add(ByVal Nombre As String, ByVal Tipo As Integer, Optional ByRef sKey As String = "") As CGrupo

		'create a new object
		Dim objNewMember As New CGrupo

		'set the properties passed into the method
		objNewMember.Nombre = Nombre
		objNewMember.Tipo = Tipo
		' Each new group gets an empty member list, so callers can add to it at once without
		' checking for Nothing.
		objNewMember.ColElemGrupo = New ColElemGrupo

		If Len(sKey) = 0 Then
			mCol.Add(objNewMember)
		Else
			mCol.Add(objNewMember, sKey)
		End If

		'return the object created
		Return objNewMember

	End Function

	Default Public ReadOnly Property Item(ByVal Index As Integer) As CGrupo
		Get
			Try
				Item = CType(mCol.Item(Index), CGrupo)
			Catch ex As Exception
				MITEVEX.Util.MostrarError(ex, "")
				Item = Nothing
			End Try
		End Get
	End Property

	Default Public ReadOnly Property Item(ByVal Key As String) As CGrupo
		Get
			Try
				Item = CType(mCol.Item(Key), CGrupo)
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
	''' There is no Try here, so an invalid position raises to the caller.
	''' </summary>
	Public Sub Remove(ByVal Index As Integer)
		mCol.Remove(Index)
	End Sub

	Public Sub New()
		MyBase.New()
	End Sub

	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
		GetEnumerator = mCol.GetEnumerator
	End Function
End Class
