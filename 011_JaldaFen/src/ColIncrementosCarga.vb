' Keeps an ordered, 1-based list of ClIncrementoCarga items in a VB Collection for XML
' serialization, enumeration and display. Fill methods show each item as its position followed by
' its Nombre. Swap and BorrarCarga leave the list itself unchanged and rewrite the load numbers
' stored in each item's Cargas array.
Imports System.Windows.Forms

''' <summary>
''' Registers ClIncrementoCarga with XmlSerializer so the collection's elements are written and read
''' as that type.
''' </summary>
<System.Xml.Serialization.XmlInclude(GetType(ClIncrementoCarga))>
Public Class ColIncrementosCarga
	Implements IEnumerable
	Private mCol As Collection
	''' <summary>
	''' Forma que pide el serializador XML (Exportar XML de las secciones).
	''' </summary>
	Public Sub Add(ByVal Elemento As Object)
	    mCol.Add(Elemento)
	End Sub

	''' <summary>
	''' A Clave already in use makes Collection.Add throw; Before and After place the item relative
	''' to an existing position or key.
	''' </summary>
	Public Sub Add(ByVal Carga As ClIncrementoCarga, Optional ByVal Clave As String = Nothing, _
		Optional ByVal Before As Object = Nothing, Optional ByVal After As Object = Nothing)
		mCol.Add(Carga, Clave, Before, After)
	End Sub

    ''' <summary>
    ''' An Integer argument reads by position (1 to Count) and a String reads by key.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As ClIncrementoCarga
        Get
            Item = CType(mCol(vntIndexKey), ClIncrementoCarga)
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
    ''' Removing by position shifts later items down, so the numbers shown by the fill methods
    ''' change.
    ''' </summary>
    Public Sub Remove(ByRef vntIndex As Integer)
		mCol.Remove(vntIndex)
	End Sub

	Public Sub Remove(ByRef vntKey As String)
		mCol.Remove(vntKey)
	End Sub

	Public Sub New()
		MyBase.New()
		Try
			mCol = New Collection
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub

	Public Sub Clear()
		Try
			mCol.Clear()
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Sub

	''' <summary>
	''' Returns False after showing the error if any step throws.
	''' </summary>
	Public Function RellenaCombo(CoCarga As ToolStripComboBox) As Boolean
		Try
			RellenaCombo = False
			Dim strNombre As String
			CoCarga.Items.Clear()
			For n As Integer = 1 To Count
				strNombre = n.ToString & " " & Item(n).Nombre
				CoCarga.Items.Add(strNombre)
			Next
			RellenaCombo = True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	Public Function RellenaLista(CoCarga As ListBox) As Boolean
		Try
			RellenaLista = False
			Dim strNombre As String
			CoCarga.Items.Clear()
			For n As Integer = 1 To Count
				strNombre = n.ToString & " " & Item(n).Nombre
				CoCarga.Items.Add(strNombre)
			Next
			RellenaLista = True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	Public Function RellenaLista(CoCarga As CheckedListBox) As Boolean
		Try
			RellenaLista = False
			Dim strNombre As String
			CoCarga.Items.Clear()
			For n As Integer = 1 To Count
				strNombre = n.ToString & " " & Item(n).Nombre
				CoCarga.Items.Add(strNombre)
			Next
			RellenaLista = True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	Public Function RellenaLV(ByRef LV As ListView) As Boolean
		Try
			Dim I As ListViewItem
			LV.Items.Clear()
			' Columns are built only when the ListView has none, so refilling it does not
			' duplicate headers.
			If LV.Columns.Count = 0 Then
				CrearColumnas(LV)
			End If
			For n As Integer = 1 To Count
				With Item(n)
					I = New ListViewItem
					I.Text = n.ToString
					' Tag keeps the 1-based position so a selected row maps back to Item(n).
					I.Tag = n
					I.SubItems.Add(.Nombre)
                    I.SubItems.Add(.ListaCargas)
					LV.Items.Add(I)
				End With
			Next
			RellenaLV = True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	Private Function CrearColumnas(ByRef LV As ListView) As Boolean
		Try
			LV.Columns.Add("Orden", 50)
			LV.Columns.Add("Nombre", 110)
			LV.Columns.Add("Cargas", 200)
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	Public Function Swap(Indice1 As Integer, Indice2 As Integer) As Boolean
		Try
			For n As Integer = 1 To Count
				For m As Integer = 1 To Item(n).Cargas.GetUpperBound(0)
					' For Indice1=2 and Indice2=5, Cargas {x,2,5,3} becomes {x,5,2,3}. The ElseIf
					' stops a value just set to Indice2 from being switched back in the same pass.
					' Element 0 is not visited.
					If Item(n).Cargas(m) = Indice1 Then
						Item(n).Cargas(m) = Indice2
					ElseIf Item(n).Cargas(m) = Indice2 Then
						Item(n).Cargas(m) = Indice1
					End If
				Next
			Next
			Swap = True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

	Public Function BorrarCarga(Indice As Integer) As Boolean
		Try
			For n As Integer = 1 To Count
				For m As Integer = 1 To Item(n).Cargas.GetUpperBound(0)
					If Item(n).Cargas(m) = Indice Then
						' Matching references become 0, and other load numbers are left unchanged.
						Item(n).Cargas(m) = 0
					End If
				Next
			Next
			BorrarCarga = True
		Catch ex As Exception
			MITEVEX.Util.MostrarError(ex, "")
		End Try
	End Function

End Class
