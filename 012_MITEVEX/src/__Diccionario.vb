' Shows a FrmDiccionario for a dictionary, modally when no parent form is given, otherwise as an
' MDI child of that parent.
Imports EVROLIN

Public Class __Diccionario
	Inherits EVROLIN.__Diccionario

	Public Function W_Mostrar(Optional ByVal FormPadre As System.Windows.Forms.Form = Nothing, Optional db_ As __DB = Nothing) As Boolean
		Return __W_Mostrar(Me, FormPadre, db_)
	End Function

	Public Shared Function __W_Mostrar(Optional diccionarioInicial As __Diccionario = Nothing, Optional ByVal frmPadre As System.Windows.Forms.Form = Nothing, Optional db As __DB = Nothing) As Boolean
		Try
			Dim f As New FrmDiccionario(db, diccionarioInicial) With {.Tag = "Diccionario"}
			' Only the modal path disposes the form, since ShowDialog has returned; the MDI child
			' stays open after Show.
			If frmPadre Is Nothing Then
				f.ShowDialog()
				f.Dispose()
			Else
				f.MdiParent = frmPadre
				f.Show()
			End If
			Return True
		Catch ex As Exception
			Util.MostrarError(ex, "")
			Return False
		End Try
	End Function

End Class
