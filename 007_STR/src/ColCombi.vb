''' <summary>
''' Holds the structure's combinations (CCombi) in a 1-based VB Collection that can be read by
''' position or by an optional string key. Add, Item and Remove report exceptions through
''' MITEVEX.Util.MostrarError instead of raising them. Add and Item return Nothing when that
''' happens. Remove, BorrarEnvol and BorrarEstado keep numeric references consistent. Entries that
''' point at the deleted combination, envolvente or estado are dropped, and higher numbers move down
''' by one. They do this before the referenced item leaves its own collection.
''' </summary>
Public Class ColCombi
	Implements IEnumerable

	Private mCol As New Collection

	Function Add(ByVal Nombre As String, ByVal DimVigas As Boolean, ByVal DimSoportes As Boolean, Optional ByRef sKey As String = "") As CCombi

		'create a new object
		Dim objNewMember As CCombi

		Try
			objNewMember = New CCombi

			'set the properties passed into the method
			objNewMember.Nombre = Nombre
			objNewMember.DimSoportes = DimSoportes
			objNewMember.DimVigas = DimVigas

			' An empty key stores the combination by position only. A repeated key makes
			' Collection.Add throw, so the catch reports it and Add returns Nothing.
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
	''' Positions start at 1. An out-of-range index is reported and yields Nothing.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As CCombi
		Get
			Try
				Item = CType(mCol.Item(Index), CCombi)
			Catch ex As Exception
				MITEVEX.Util.MostrarError(ex, "")
				Item = Nothing
			End Try
		End Get
	End Property

	Default Public ReadOnly Property Item(ByVal Key As String) As CCombi
		Get
			Try
				Item = CType(mCol.Item(Key), CCombi)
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
	''' Index is the 1-based position of the combination being deleted. HayCambios is set first, so
	''' the structure is marked as changed even if a later step fails.
	''' </summary>
	Public Sub Remove(ByVal Index As Integer, ByRef Estr As ClEstructura)
		Try
			Estr.HayCambios = True

			'Borrar el nº de combi de las envolventes
			Dim LNE As Integer = Estr.ColCEnvComb.Count
			For H As Integer = 1 To LNE
				With Estr.ColCEnvComb(H).ColCEnvCombElem
					' Walks backwards so that Remove(i) does not shift entries not yet visited.
					' For example, deleting combination 2 turns references 1, 2 and 4 into 1,
					' removed and 3.
					For i As Integer = .Count To 1 Step -1
						With .Item(i)
							Select Case .Combi
								Case Index 'Lo quito
									Estr.ColCEnvComb(H).ColCEnvCombElem.Remove(i)
								Case Is > Index
									.Combi -= 1
							End Select
						End With
					Next
				End With
			Next
			' Removed last, so the renumbered references match the positions left after this call.
			mCol.Remove(Index)

		Catch exc As Exception
			MITEVEX.Util.MostrarError(exc, "")
		End Try
	End Sub


	Public Sub New()
		MyBase.New()
	End Sub


	Public Sub BorrarEnvol(ByRef Estr As ClEstructura, ByVal Envolvente As Integer)
		Try
			Dim NComb As Integer = Me.Count
			For H As Integer = 1 To NComb
				With Estr.ColCombi.Item(H).ColCombiElem
					For i As Integer = .Count To 1 Step -1
						With .Item(i)
							' Only Tipo 1 entries are treated as envolvente references. For
							' example, deleting envolvente 3 removes Elem 3 and turns Elem 5 into
							' 4.
							If .Tipo = 1 Then
								Select Case .Elem
									Case Envolvente
										Estr.ColCombi.Item(H).ColCombiElem.Remove(i)
									Case Is > Envolvente
										.Elem -= 1
								End Select
							End If
						End With
					Next i
				End With
			Next H
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Public Sub BorrarEstado(ByRef Estr As ClEstructura, ByVal Estado As Integer)
		Try
			Dim NComb As Integer = Me.Count
			For H As Integer = 1 To NComb
				With Estr.ColCombi.Item(H).ColCombiElem
					For i As Integer = .Count To 1 Step -1
						With .Item(i)
							' Same rule as BorrarEnvol but applied to Tipo 0 entries. Entries of
							' other types keep their numbers.
							If .Tipo = 0 Then
								Select Case .Elem
									Case Estado
										Estr.ColCombi.Item(H).ColCombiElem.Remove(i)
									Case Is > Estado
										.Elem -= 1
								End Select
							End If
						End With
					Next i
				End With
			Next H
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

End Class
