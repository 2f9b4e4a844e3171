''' <summary>
''' Holds the estados (CEstado) of a structure and keeps other collections consistent when an
''' estado, barra or nudo is deleted. Remove clears references to the estado from envolventes and
''' combinations before taking it out of the list. BorrarCargasBarra and BorrarCargasNudo drop the
''' entries on a deleted barra or nudo in every estado and move higher numbers down by one.
''' CopiarCargasBarra passes the copy request to each estado and adds up the counts they return.
''' </summary>
Public Class ColEstados
	Implements IEnumerable

	Private mCol As New Collection

	Public Function BorrarCargasBarra(ByRef Estr As ClEstructura, ByVal Barra As Integer) As Boolean
		Try
			Dim NumEst As Integer = Estr.ColEstados.Count
			For i As Integer = 1 To NumEst
				With Estr.ColEstados.Item(i).ColCargasBarra
					' Runs backwards so removals do not skip entries. For example, deleting barra
					' 4 removes entries on 4 and moves 5 and 7 to 4 and 6. An exception is
					' reported and the function then returns the default False.
					For j As Integer = .Count To 1 Step -1
						With .Item(j)
							Select Case .Barra
								Case Barra
									Estr.ColEstados.Item(i).ColCargasBarra.Remove(j)
								Case Is > Barra
									'Renumerar
									.Barra -= 1
							End Select
						End With
					Next
				End With
			Next
			Return True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	''' <summary>
	''' There is no Try here, so exceptions reach the caller. HayCambios is set only when an entry
	''' is actually removed; renumbering alone leaves it unchanged.
	''' </summary>
	Public Function BorrarCargasNudo(ByRef Estr As ClEstructura, ByVal Nudo As Integer) As Boolean
		Dim NumEst As Integer = Estr.ColEstados.Count
		For i As Integer = 1 To NumEst
			With Estr.ColEstados.Item(i).ColCargasNudo
				For j As Integer = .Count To 1 Step -1
					With .Item(j)
						Select Case .Nudo
							Case Nudo
								Estr.ColEstados.Item(i).ColCargasNudo.Remove(j)
								Estr.HayCambios = True
							Case Is > Nudo
								'Renumerar
								.Nudo -= 1
						End Select
					End With
				Next
			End With
		Next
		Return True
	End Function

	''' <summary>
	''' Each CEstado is built with a reference to Estr. There is no Try, so the exception for a
	''' duplicate key goes to the caller.
	''' </summary>
	Function Add(ByVal Estr As ClEstructura, ByVal Nombre As String, Optional ByRef sKey As String = "") As CEstado

		'create a new object
		Dim objNewMember As New CEstado(Estr)

		'set the properties passed into the method
		objNewMember.Nombre = Nombre

		If Len(sKey) = 0 Then
			mCol.Add(objNewMember)
		Else
			mCol.Add(objNewMember, sKey)
		End If

		'return the object created
		Return objNewMember

	End Function

	Default Public ReadOnly Property Item(ByVal Index As Integer) As CEstado
		Get
			Try
				Item = CType(mCol.Item(Index), CEstado)
			Catch ex As Exception
				MITEVEX.Util.MostrarError(ex, "")
				Item = Nothing
			End Try
		End Get
	End Property

	Default Public ReadOnly Property Item(ByVal Key As String) As CEstado
		Get
			Try
				Item = CType(mCol.Item(Key), CEstado)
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
	''' Index is 1-based. Both cleanups run before mCol.Remove, so the renumbered references line up
	''' with the positions left afterwards.
	''' </summary>
	Public Sub Remove(ByRef Index As Integer, ByRef Estr As ClEstructura)
		Estr.HayCambios = True
		Estr.ColEnvol.BorrarEstado(Estr, Index)
		Estr.ColCombi.BorrarEstado(Estr, Index)
		mCol.Remove(Index)
	End Sub


	Public Sub New()
		MyBase.New()
	End Sub

	'Copiar las cargas de la Barra Origen a Barra Destino, en todos los estados
	Public Function CopiarCargasBarra(ByRef BarraOrigen As Integer, ByRef BarraDestino As Integer) As Integer
		Try
			Dim N As Integer = 0
			For i As Integer = 1 To mCol.Count
				N += Item(i).CopiarCargasBarra(BarraOrigen, BarraDestino)
			Next
			Return N
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function
End Class
