''' <summary>
''' Holds the envolventes (CEnvol) in a 1-based VB Collection with optional keys, and reports errors
''' through MostrarError instead of raising. Remove first strips or renumbers references to the
''' envolvente in every combination through ColCombi.BorrarEnvol, and only then deletes it.
''' BorrarEstado is called by ColEstados.Remove to apply the same drop-or-decrement rule to the
''' Estado numbers in each envolvente's ColEnvolElem list.
''' </summary>
Public Class ColEnvol
	Implements IEnumerable

	Private mCol As New Collection

	Function Add(ByVal Nombre As String, ByVal DimVigas As Boolean, ByVal DimSoportes As Boolean, Optional ByRef sKey As String = "") As CEnvol

		'create a new object
		Dim objNewMember As CEnvol

		Try
			objNewMember = New CEnvol

			'set the properties passed into the method
			objNewMember.Nombre = Nombre
			objNewMember.DimVigas = DimVigas
			objNewMember.DimSoportes = DimSoportes

			' An empty key stores the envolvente by position only. A duplicate key throws inside
			' Collection.Add and Add returns Nothing.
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

	Default Public ReadOnly Property Item(ByVal Index As Integer) As CEnvol
		Get
			Try
				Item = CType(mCol.Item(Index), CEnvol)
			Catch ex As Exception
				MITEVEX.Util.MostrarError(ex, "")
				Item = Nothing
			End Try
		End Get
	End Property

	Default Public ReadOnly Property Item(ByVal Key As String) As CEnvol
		Get
			Try
				Item = CType(mCol.Item(Key), CEnvol)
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
	''' Combination references are cleaned before mCol.Remove, so their numbers match the positions
	''' left afterwards. Removing first would leave them pointing at shifted envolventes.
	''' </summary>
	Public Sub Remove(ByVal Index As Integer, ByRef Estr As ClEstructura)
		Try
			'Borrar la envolvente de las combinaciones
			Estr.ColCombi.BorrarEnvol(Estr, Index)
			Estr.HayCambios = True
			mCol.Remove(Index)
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
		GetEnumerator = mCol.GetEnumerator
	End Function


	Public Sub New()
		MyBase.New()
	End Sub


	Public Sub BorrarEstado(ByRef Estr As ClEstructura, ByVal Estado As Integer)
		Try
			Dim NEnv As Integer = Estr.ColEnvol.Count
			For i As Integer = 1 To NEnv
				With Estr.ColEnvol(i).ColEnvolElem
					' Walks positions from .Count - 1 down to 0 so a removal does not shift
					' entries still to be visited. For example, deleting estado 2 maps Estado
					' values 1, 2 and 3 to 1, removed and 2.
					For j As Integer = .Count - 1 To 0 Step -1
						With .Item(j)
							Select Case .Estado
								Case Estado
									Estr.ColEnvol(i).ColEnvolElem.Remove(Estr.ColEnvol(i).ColEnvolElem(j))
								Case Is > Estado
									.Estado -= 1
							End Select
						End With
					Next
				End With
			Next

		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

End Class
