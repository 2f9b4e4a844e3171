' Multiplies three section properties of each section selected in the main form's list by
' coefficients typed in the dialog, then closes it with OK; Cancel, or Escape, closes it with
' Cancel. The caller must set FormularioPrincipal first, since accepting reads that form's list
' and section collection.
Option Strict Off
Option Explicit On

Imports SW.Util

Imports TallaVik


Public Class FOperar
	
    ''' <summary>
    ''' If this is still Nothing when accepting, the error is caught and shown in a message box.
    ''' </summary>
    Public FormularioPrincipal As FJaldaFen
	
	Private Sub BAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BAceptar.Click
		
		PulsarAceptar()
		
	End Sub
	
	Private Function PulsarAceptar() As Boolean
		
        Dim I As Integer
		
		Try
			
			' Each value is multiplied in place, so C = 2 turns an I1 of 150 into 300, and 1
			' leaves it as it was.
			Dim C As Double = TCoefIy.Text.A_Double(False)
			Dim Cz As Double = TCoefIz.Text.A_Double(False)
			Dim Cx As Double = TCoefJx.Text.A_Double(False)
			
			For Each L As ListViewItem In FormularioPrincipal.LVSecc.SelectedItems
				' The item's text is used as the key into ColSecc, so the list text must match the
				' collection's keys.
				I = L.Text.A_Integer(False)
				
				FormularioPrincipal.ColSecc.Item(I).NoCalcular = True
				FormularioPrincipal.ColSecc.Item(I).I1 = FormularioPrincipal.ColSecc.Item(I).I1 * C
				FormularioPrincipal.ColSecc.Item(I).I2 = FormularioPrincipal.ColSecc.Item(I).I2 * Cz
				FormularioPrincipal.ColSecc.Item(I).J = FormularioPrincipal.ColSecc.Item(I).J * Cx
				
            Next
			
			' Reached only after every selected section is updated. An error partway leaves
			' earlier sections already scaled and the dialog open.
			DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()
			
			Return True
			
		Catch ex As Exception
			
			MsgBox(ex.ToString)
			
		End Try
		
	End Function
	
	Private Sub TCoefIy_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TCoefJx.KeyDown, TCoefIz.KeyDown, TCoefIy.KeyDown
		
        Try
            If eventArgs.KeyCode = Keys.Return Then
                ' Return acts like Tab and moves to the next field. Setting Handled keeps the key
                ' from being processed further.
                SendKeys.Send("{TAB}")
                eventArgs.Handled = True
            End If
        Catch ex As Exception
		End Try
		
	End Sub
	
	Private Sub TCoefIy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TCoefJx.KeyPress, TCoefIz.KeyPress, TCoefIy.KeyPress
		
        Try
            MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(eventArgs)
        Catch ex As Exception
		End Try
		
	End Sub
	
	
	Private Sub TCoefIy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TCoefJx.Enter, TCoefIz.Enter, TCoefIy.Enter
		
		Try
			
			Dim Registro As System.Windows.Forms.TextBox = CType(eventSender, System.Windows.Forms.TextBox)
			' Selecting all on entry lets a typed value replace the old one.
			Registro.SelectAll()
			
		Catch ex As Exception
			
		End Try
		
	End Sub
	
	Private Sub BCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCancelar.Click
		
		PulsarCancelar()
		
	End Sub
	
	Private Function PulsarCancelar() As Boolean
		
		Try
			
			DialogResult = System.Windows.Forms.DialogResult.Cancel
			Me.Close()
			
			Return True
			
		Catch ex As Exception
			
			MostrarError(ex, "")
			
		End Try
		
	End Function
	
    Private Sub FOperar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F3 and Escape do the same as the two buttons.
            Select Case e.KeyCode
                Case Keys.F3 : PulsarAceptar()
                Case Keys.Escape : PulsarCancelar()
            End Select

        Catch ex As Exception
        End Try
    End Sub
End Class
