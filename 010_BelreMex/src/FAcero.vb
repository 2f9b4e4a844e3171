Imports TallaVik

''' <summary>
''' Editor de los aceros: estructural (AE), armadura pasiva y armadura activa. Se edita un clon;
''' z_Acero solo recibe los cambios al aceptar (CMaterial.Copiar).
''' </summary>
Public Class FAcero

    ''' <summary>
    ''' Material the caller hands in and reads back. It changes only through CMaterial.Copiar on
    ''' accept. If it is still Nothing at load, a blank EHE-08 structural steel material is created
    ''' in its place.
    ''' </summary>
    Public z_Acero As CMaterial
    ''' <summary>
    ''' Working clone taken at load. Every control change is written here, so cancelling leaves
    ''' z_Acero untouched.
    ''' </summary>
    Private _Acero As CMaterial
    ''' <summary>
    ''' True while the load fills the controls, so the change handlers that fire meanwhile do not
    ''' push half-filled values into the clone.
    ''' </summary>
    Private _Cargando As Boolean

    ''' <summary> El objeto de acero del material según su tipo </summary>
    Private Shared Function DimeAcero(M As CMaterial) As EHE08.Acero
        ' Picks the steel object that matches the material type and creates it when missing, so
        ' callers never get Nothing. For example, a passive reinforcement material without
        ' AceroPasivo gets a new one, while Acero or any other type falls to AE. The material
        ' passed in is modified.
        Select Case M.Tipo
            Case CMaterial.TipoMaterial.ArmaduraActiva
                If M.AceroActivo Is Nothing Then M.AceroActivo = New EHE08.AceroActivo
                Return M.AceroActivo
            Case CMaterial.TipoMaterial.ArmaduraPasiva
                If M.AceroPasivo Is Nothing Then M.AceroPasivo = New EHE08.AceroPasivo
                Return M.AceroPasivo
            Case Else
                If M.AE Is Nothing Then M.AE = New EHE08.AceroE
                Return M.AE
        End Select
    End Function

    Private Sub FAcero_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If z_Acero Is Nothing Then z_Acero = New CMaterial(CMaterial.TipoMaterial.Acero, "", "", CMaterial.Normativas.Ehe08)
            ' Called on the original before cloning, so any steel object it creates already exists
            ' in the material the clone is taken from.
            Dim A As EHE08.Acero = DimeAcero(z_Acero)
            _Acero = z_Acero.Clonar
            ' Set after the clone exists and before any control is filled; RellenarMaterial
            ' returns False until it is cleared.
            _Cargando = True
            Me.Text = z_Acero.TipoTexto
            LTipo.Text = z_Acero.TipoTexto
            TId.Text = z_Acero.Id
            TNombre.Text = z_Acero.Nombre
            CoFyk.Text = Format(A.fyk_Nmm2, "")
            T_Gs.Text = Format(A.GammaS_Persistente, "")
            T_GsAccidental.Text = Format(A.GammaS_Accidental, "")
            t_Es_Nmm2.Text = Format(A.Es_Nmm2, "")
            ' EpsMax is a strain, and the box shows it in percent: 0.01 displays as 1, and
            ' RellenarMaterial divides by 100 on the way back.
            Temax.Text = Format(A.EpsMax * 100, "")
            CoefFmax.Text = Format(A.CoefFmaxFy, "0.000")
            RaDiagramaAceroRigidoPlastico.Checked = (A.Diagrama = EHE08.Acero.Diagramas.RigidoPlastico)
            RaDiagramaAceroElastoplastico.Checked = Not RaDiagramaAceroRigidoPlastico.Checked
            TMu.Text = Format(z_Acero.Mu, "")
            TTerm.Text = Format(z_Acero.Term, "")
            ' Un acero nuevo no tiene densidad: 7850 kg/m³.
            TRo_kgm3.Text = Format(If(z_Acero.Ro_kgm3 = 0, 7850, z_Acero.Ro_kgm3), "")
            LColor.BackColor = z_Acero.ColorRelleno
            _Cargando = False
            ' One explicit pass after loading copies the displayed values into the clone and fills
            ' the fyd, εy and designation labels.
            RellenarMaterial()
        Catch ex As Exception
            ' Cleared here too, so a failed load does not leave every later edit ignored.
            _Cargando = False
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Pasa los controles al clon: al acero y, como valores del material, E = Es, fc = ft = fyk,
    ''' coeficientes de minoración = γs y G de E y μ. Muestra fyd, εy y la designación.
    ''' </summary>
    Private Function RellenarMaterial() As Boolean
        Try
            ' Returns False without touching anything while loading or before the clone exists. If
            ' an exception occurs, it is shown and the function also ends with False.
            If _Cargando Or _Acero Is Nothing Then Return False
            Dim A As EHE08.Acero = DimeAcero(_Acero)
            A.fyk_Nmm2 = CoFyk.Text.A_Double
            A.GammaS_Persistente = T_Gs.Text.A_Double
            A.GammaS_Accidental = T_GsAccidental.Text.A_Double
            A.Es_Nmm2 = t_Es_Nmm2.Text.A_Double
            A.EpsMax = Temax.Text.A_Double / 100
            A.CoefFmaxFy = CoefFmax.Text.A_Double
            A.Diagrama = If(RaDiagramaAceroRigidoPlastico.Checked, EHE08.Acero.Diagramas.RigidoPlastico, EHE08.Acero.Diagramas.ElastoPlastico)
            With _Acero
                ' Spaces in the ID become underscores, so "B 500 S" is stored as "B_500_S".
                .Id = TId.Text.Replace(" ", "_")
                .Nombre = TNombre.Text
                .Mu = TMu.Text.A_Double
                .Term = TTerm.Text.A_Double
                .Ro_kgm3 = TRo_kgm3.Text.A_Double
                .E_Nmm2 = A.Es_Nmm2
                ' G is worked out from the E that was just set from Es, so it must stay below that
                ' assignment.
                .G_Nmm2 = .CalcularG_Nmm2(False)
                .FC_Nmm2 = A.fyk_Nmm2
                .FT_Nmm2 = A.fyk_Nmm2
                .CoefMinoracion = A.GammaS_Persistente
                .CoefMinoracionAcc = A.GammaS_Accidental
                .ColorRelleno = LColor.BackColor
            End With
            LDenominacion.Text = A.Denominacion
            l_fyd.Text = Format(A.fyd_Nmm2(EHE08.TiposSituacion.Persistente), "0.00")
            l_fydAccidental.Text = Format(A.fyd_Nmm2(EHE08.TiposSituacion.Accidental), "0.00")
            ' εy is shown per mil: a strain of 0.002 displays as 2.000.
            l_ey.Text = Format(A.ey(EHE08.TiposSituacion.Persistente) * 1000, "0.000")
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Only the rigid-plastic radio is wired here. Picking the elastoplastic option unchecks it
    ''' when both share a group, which raises its CheckedChanged and refreshes the clone.
    ''' </summary>
    Private Sub Datos_Changed(sender As Object, e As EventArgs) Handles TId.TextChanged, TNombre.TextChanged, CoFyk.TextChanged, T_Gs.TextChanged,
            T_GsAccidental.TextChanged, t_Es_Nmm2.TextChanged, Temax.TextChanged, CoefFmax.TextChanged, TMu.TextChanged, TTerm.TextChanged,
            TRo_kgm3.TextChanged, RaDiagramaAceroRigidoPlastico.CheckedChanged
        RellenarMaterial()
    End Sub
    Private Sub Numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CoFyk.KeyPress, T_Gs.KeyPress, T_GsAccidental.KeyPress,
            t_Es_Nmm2.KeyPress, Temax.KeyPress, CoefFmax.KeyPress, TMu.KeyPress, TTerm.KeyPress, TRo_kgm3.KeyPress
        ' Shared by all numeric boxes, so decimal input goes through KeyPress_CorrigeComa the same
        ' way in each.
        KeyPress_CorrigeComa(e)
    End Sub

    Private Sub LColor_Click(sender As Object, e As EventArgs) Handles LColor.Click
        Using D As New ColorDialog
            D.Color = LColor.BackColor
            If D.ShowDialog = DialogResult.OK Then
                LColor.BackColor = D.Color
                ' The colour is not a text box covered by Datos_Changed, so the clone is refreshed
                ' here after a new colour is picked.
                RellenarMaterial()
            End If
        End Using
    End Sub

    ''' <summary> Como en los hormigones, el ID es obligatorio </summary>
    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        Try
            ' InputBox returns an empty string on cancel, which the next check treats as no ID.
            If TId.Text = "" Then TId.Text = InputBox("Identificador único del material. ID=")
            If TId.Text = "" Then
                MsgBox("Introduzca el identificador único ID")
                Exit Sub
            End If
            ' An empty name defaults to the designation of the clone's steel.
            If TNombre.Text = "" Then TNombre.Text = DimeAcero(_Acero).Denominacion(False)
            ' Runs once more so the clone holds the final ID and name before it is copied.
            RellenarMaterial()
            ' The form closes with OK only when Copiar reports success; otherwise it stays open
            ' with the edits intact.
            If CMaterial.Copiar(_Acero, z_Acero) Then
                DialogResult = DialogResult.OK
                Close()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        ' Nothing was written to z_Acero, so closing with Cancel discards every edit held in the
        ' clone.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
