''' <summary>
''' Buckling-parameter dialog. When the form loads, it copies its public fields into radio buttons,
''' a label and a check box, and each change handler writes the user's choice back into the matching
''' field. The close button just closes the form.
''' </summary>
Public Class FPandeoParametros
    Public FactorArmadoBeta As Double
    Public Epsilon As Double
    Public Traslacional As Boolean
    Public AplicarExcMinima As Boolean
    Private Sub BCerrar_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub ChExcMinima_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles ChExcMinima.CheckStateChanged
        AplicarExcMinima = ChExcMinima.Checked
    End Sub

    'Inicializa ventana
    Private Sub FPandeoParametros_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        'Beta
        Select Case FactorArmadoBeta
            ' Values 1, 3 and 2 each select their own option; any other value, e.g. 1.25, falls to
            ' ODispo_2, the 1.5 option.
            Case 1.0#
                ODispo_0.Checked = True
            Case 3.0#
                ODispo_1.Checked = True
            Case 2.0#
                ODispo_3.Checked = True
            Case Else
                ODispo_2.Checked = True
        End Select
        ' The label shows the incoming value as it is, even when it matched none of the options.
        LBeta.text = Format(FactorArmadoBeta)

        'Efectos de fluencia
        Select Case Epsilon
            ' This is an exact Double comparison: only 0.0045 selects OFluen_1, and every other
            ' value selects the 0.0035 option.
            Case 0.0045
                OFluen_1.Checked = True
            Case Else
                OFluen_0.Checked = True
        End Select

        'Longitud pandeo
        Select Case Traslacional
            Case True
                o_tras_1.Checked = True
            Case Else
                o_tras_0.Checked = True
        End Select
        If AplicarExcMinima Then
            ChExcMinima.Checked = True
        Else
            ChExcMinima.Checked = False
        End If
    End Sub
    'Cambia beta
    Private Sub ODispo_0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ODispo_0.CheckedChanged, ODispo_1.CheckedChanged, ODispo_2.CheckedChanged, ODispo_3.CheckedChanged
        Try

            If ODispo_0.Checked = True Then
                LBeta.Text = (Format(1))
            ElseIf ODispo_1.Checked = True Then
                LBeta.Text = (Format(3))
            ElseIf ODispo_2.Checked Then
                LBeta.Text = (Format(1.5))
            ElseIf ODispo_3.Checked Then
                LBeta.Text = (Format(2))
            End If

            ' The field is parsed back from the label text rather than set from a literal, so beta
            ' follows what the label shows, e.g. ODispo_2 gives "1.5" and then 1.5.
            FactorArmadoBeta = TallaVik.Extensiones.A_Double(LBeta.Text, False)
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Both buttons raise this handler, so one switch runs it twice; the result depends only on
    ''' OFluen_0.
    ''' </summary>
    Private Sub OFluen_0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OFluen_0.CheckedChanged, OFluen_1.CheckedChanged
        Try

            If OFluen_0.Checked = True Then
                Epsilon = 0.0035
            Else
                Epsilon = 0.0045
            End If
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Only o_tras_0 raises this; when it loses its check the event still fires and sets
    ''' Traslacional to True.
    ''' </summary>
    Private Sub o_tras_0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles o_tras_0.CheckedChanged
        Try
            If o_tras_0.Checked Then
                Traslacional = False
            Else
                Traslacional = True
            End If
        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
