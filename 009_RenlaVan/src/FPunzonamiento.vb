Option Strict Off
Option Explicit On

''' <summary>
''' Comprobación a punzonamiento de una losa o zapata sin armadura de punzonamiento (EHE-08 art.
''' 46) con EHE08.ELU.Punzonamiento; el informe sale por EHE08.ELU.Punzonamiento.Imprimir.
''' </summary>
Public Class FPunzonamiento

    ''' <summary>
    ''' Material; si nadie lo asigna se crea un hormigón armado por defecto al cargar.
    ''' </summary>
    Public EHE_Mat As BelreMex.CMaterial

    ''' <summary>
    ''' Set to True only at the end of a successful Calcular. LimpiarResultados clears it, and every
    ''' change to the input data calls LimpiarResultados, so BImprimir recalculates whenever the
    ''' inputs have changed since the last result.
    ''' </summary>
    Private _Calculado As Boolean
    ''' <summary>
    ''' These hold the results of the last calculation for Imprimir: the critical perimeter u1 in m,
    ''' the design and resisting stresses in N/mm², and the resisting force in kN.
    ''' </summary>
    Private _u1_m, _Tsd_Nmm2, _Trd_Nmm2, _Frd_kN As Double

#Region " Procedimientos "

    ''' <summary>
    ''' The situation is read from the combo on each use, so no stored copy can fall out of step
    ''' with it.
    ''' </summary>
    Private ReadOnly Property Situacion() As BelreMex.EHE08.TiposSituacion
        Get
            Return BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion)
        End Get
    End Property

    ''' <summary>I interior, B borde, E esquina: la primera letra del combo.</summary>
    Private ReadOnly Property TipoPilar() As String
        Get
            ' The combo is a DropDownList filled with Interior, Borde and Esquina, so this returns
            ' I, B or E. It returns an empty string while no item is selected.
            Return Microsoft.VisualBasic.Left(CoTipoPilar.Text, 1)
        End Get
    End Property

    Private Sub LimpiarResultados()
        _Calculado = False
        ' This empties the result labels but leaves the colour of LResultado as the last verdict
        ' set it.
        For Each L As Label In New Label() {LU1, LChi, LFsdEf, LTsd, LTrd, LFrd, LCoef, LResultado}
            L.Text = ""
        Next
    End Sub

    Private Sub Calcular()
        Try
            LimpiarResultados()
            Dim d As Double = t_d.Text.A_Double
            Dim Fsd As Double = t_Fsd.Text.A_Double
            Dim Beta As Double = t_Beta.Text.A_Double
            Dim Chi As Double
            ' The perimeter is computed first. A result of zero is treated as bad data and stops
            ' the method before CoeficienteDeSeguridad runs, so _Calculado stays False.
            _u1_m = EHE08.ELU.Punzonamiento.CalculaPerimetroCritico_m(t_a.Text.A_Double, t_b.Text.A_Double, d, TipoPilar)
            If _u1_m = 0 Then
                LResultado.Text = "Datos incorrectos"
                LResultado.ForeColor = Color.Red
                Exit Sub
            End If
            ' The reinforcement ratio typed in is divided by 1000 (5 becomes 0.005). The force
            ' passed is the effective Fsd·β (300 kN at an interior column gives 300 × 1.15 = 345).
            ' Chi and the three result fields are passed for the call to fill and are shown below.
            Dim Coef As Double = EHE08.ELU.Punzonamiento.CoeficienteDeSeguridad(EHE_Mat, Situacion, d, t_Cuantia.Text.A_Double / 1000,
                                                                               t_a.Text.A_Double, t_b.Text.A_Double, TipoPilar, Fsd * Beta,
                                                                               Chi, _Trd_Nmm2, _Frd_kN, _Tsd_Nmm2)
            LU1.Text = Format(_u1_m, "0.000")
            LChi.Text = Format(Chi, "0.000")
            LFsdEf.Text = Format(Fsd * Beta, "0.00")
            LTsd.Text = Format(_Tsd_Nmm2, "0.000")
            LTrd.Text = Format(_Trd_Nmm2, "0.000")
            LFrd.Text = Format(_Frd_kN, "0.00")
            LCoef.Text = Format(Coef, "0.000")
            ' The verdict compares the two stresses, not the coefficient. Equal stresses count as
            ' CUMPLE.
            If _Tsd_Nmm2 <= _Trd_Nmm2 Then
                LResultado.Text = "CUMPLE sin armadura de punzonamiento"
                LResultado.ForeColor = Color.Blue
            Else
                LResultado.Text = "NO CUMPLE: τsd > τrd"
                LResultado.ForeColor = Color.Red
            End If
            _Calculado = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region " Eventos "

    Private Sub FPunzonamiento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' DropDownList keeps Text equal to one of the three items, which TipoPilar relies on.
            CoTipoPilar.DropDownStyle = ComboBoxStyle.DropDownList
            CoTipoPilar.Items.AddRange(New String() {"Interior", "Borde", "Esquina"})
            ' Setting the index fires CoTipoPilar_SelectedIndexChanged, which puts β = 1.15 in
            ' t_Beta. The items must be added before this line.
            CoTipoPilar.SelectedIndex = 0
            BelreMex.EHE08.RellenaComboTiposSituacion(CoSituacion)
            ' Selecting the first situation fires CoSituacion_SelectedIndexChanged while EHE_Mat
            ' may still be Nothing, which is why that handler checks for it.
            If CoSituacion.Items.Count > 0 Then CoSituacion.SelectedIndex = 0
            ' A default reinforced concrete material in kN and m is created only when the caller
            ' has not assigned one.
            If EHE_Mat Is Nothing Then EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
            PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, Situacion)
            LimpiarResultados()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CoTipoPilar_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoTipoPilar.SelectedIndexChanged
        ' β de la EHE-08 (46.3) para cada posición del pilar.
        Select Case TipoPilar
            ' Changing the column position overwrites any β the user typed by hand.
            Case "I" : t_Beta.Text = "1.15"
            Case "B" : t_Beta.Text = "1.4"
            Case "E" : t_Beta.Text = "1.5"
        End Select
        LimpiarResultados()
    End Sub

    Private Sub CoSituacion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoSituacion.SelectedIndexChanged
        If EHE_Mat IsNot Nothing Then PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, Situacion)
        LimpiarResultados()
    End Sub

    Private Sub BCalcular_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCalcular.Click
        Calcular()
    End Sub

    Private Sub BImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BImprimir.Click
        Try
            ' If the first calculation fails, _Calculado is still False and nothing is printed.
            If Not _Calculado Then Calcular()
            If Not _Calculado Then Exit Sub
            ' The reinforcement ratio is divided by 1000 here in the same way as in Calcular, so
            ' the printed data match the computed ones.
            EHE08.ELU.Punzonamiento.Imprimir(t_d.Text.A_Double, t_a.Text.A_Double, t_b.Text.A_Double, CoTipoPilar.Text, _u1_m,
                                             EHE_Mat, Situacion, False, 0, 0, 90, 45, 45, t_Cuantia.Text.A_Double / 1000,
                                             t_Fsd.Text.A_Double, t_Beta.Text.A_Double, _Tsd_Nmm2, _Trd_Nmm2, _Frd_kN)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BHormigon.Click, BAcero.Click
        Try
            ' Both material buttons open the same editor. The shown strengths are then refreshed
            ' and any result is cleared, because it depended on the old material.
            EHE_Mat.MostrarPantallaEditar()
            PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, Situacion)
            LimpiarResultados()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub Datos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_d.KeyPress, t_a.KeyPress, t_b.KeyPress, t_Fsd.KeyPress, t_Beta.KeyPress, t_Cuantia.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub Datos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_d.TextChanged, t_a.TextChanged, t_b.TextChanged, t_Fsd.TextChanged, t_Beta.TextChanged, t_Cuantia.TextChanged
        ' Any edit to a data box invalidates the shown result.
        LimpiarResultados()
    End Sub

#End Region

End Class
