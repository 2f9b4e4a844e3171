' Edits one EHE08.Zapata object in a Windows form. FZapata_Load takes the object from z_Zapatas,
' builds the grid and list columns, and then calls RellenaZapata to copy its values into the
' controls. After that, each TextChanged or CheckedChanged handler writes the edited value
' straight back to z_Zapata, sometimes reruns z_Zapata.Calcular(z_Zapatas), and calls Redibujar so
' PictPlanta_Paint draws the plan again. Pillars pass from the StrGrPilares grid into
' PilaresZapata through AsociarPilares. Because setting a control's text or check state fires its
' handler, the order in which controls are filled decides what gets rebuilt.
Imports RenlaVan.ModFunciones
Imports TallaVik
Imports SW.Util
Imports _Eventos = JaldaFen.ClForm_Eventos
Imports __Punto2D = JaldaFen.__Punto2D
Imports CuantiaPx = EHE08.ClCuantia_EHE.ResumenPx_Cuantia

Partial Public Class FZapata
    Inherits System.Windows.Forms.Form

#Region "Generales"

    ''' <summary>
    ''' Copies z_Zapata into the controls, or creates a new object with a 1 by 1 rectangular plan
    ''' when none is set. Many assignments here fire the matching change handlers, which write the
    ''' same values straight back to z_Zapata.
    ''' </summary>
    Function RellenaZapata() As Boolean
        Try
            Dim d As Double

            If IsNothing(z_Zapata) Then
                z_Zapata = New EHE08.Zapata
                ' These texts fire TAncho_TextChanged and TLargo_TextChanged, but those handlers
                ' only change the outline while RaRectangular is checked. PlantaRectangular then
                ' builds the single rectangle from these two boxes.
                TAncho.Text = "1"
                TLargo.Text = "1"
                PlantaRectangular()

            Else
                TNombre.Text = z_Zapata.Nombre
                CoTipoZapata.Text = z_Zapata.TipoZapata
                ' Another shape is checked first, so the boxes below do not resize it as a rectangle.
                If z_Zapata.GeometriaPlanta.TipoContorno <> JaldaFen.ClContorno.TiposContorno.Rectangular Then RaOtraForma.Checked = True
                ' The width box receives CantoMax and the length box receives AnchoMax. This is
                ' the same pairing that BDefinirForma_Click uses.
                TAncho.Text = z_Zapata.GeometriaPlanta.CantoMax(0, 0, 0).ToString()
                TLargo.Text = z_Zapata.GeometriaPlanta.AnchoMax(0, 0, 0).ToString()
                ' The boxes are filled before RaRectangular is checked. Checking it fires
                ' RaRectangular_CheckedChanged, which calls PlantaRectangular and rebuilds the
                ' rectangle from TAncho and TLargo, so those boxes must already hold the stored
                ' sizes.
                If z_Zapata.GeometriaPlanta.TipoContorno = JaldaFen.ClContorno.TiposContorno.Rectangular Then
                    RaRectangular.Checked = True
                    If z_Zapata.Cuadrada Then ChCuadrada.Checked = True
                End If

                TCanto.Text = z_Zapata.Canto.ToString()
                ' If this changes the check state, ChMuro_CheckedChanged shows the wall panels
                ' that FZapata_Load hid. If the box stays unchecked, the panels stay hidden.
                ChMuro.Checked = z_Zapata.HayMuro
                TMuroEspesor.Text = z_Zapata.EspesorMuro.ToString()
                TMuroU.Text = z_Zapata.UMuro.ToString()

                TExcUpos.Text = z_Zapata.Exc_U_Pos.ToString()
                TExcUneg.Text = z_Zapata.Exc_U_Neg.ToString()
                TExcVPos.Text = z_Zapata.Exc_V_Pos.ToString()
                TExcVNeg.Text = z_Zapata.Exc_V_Neg.ToString()

                ' A value equal to Nothing leaves the box empty instead of showing a number.
                If z_Zapata.ProfundidadCalizForzado_m = Nothing Then
                    TProfCalizForzado_m.Text = ""
                Else
                    TProfCalizForzado_m.Text = z_Zapata.ProfundidadCalizForzado_m.ToString()
                End If

                ' Pillars are filled before hypotheses. RellenaHipotesis then decides whether the
                ' pillar grid may still gain or lose rows.
                RellenaPilares()
                RellenaHipotesis()

            End If

            ChVuelco.Checked = z_Zapata.ComprobarVuelco
            ChDeslizamiento.Checked = z_Zapata.ComprobarDeslizamiento

            Select Case z_Zapata.TipoConexion
                Case EHE08.Zapata.TipoDeConexion.CalizInterior
                    RaConexionCalizInterior.Checked = True
                Case EHE08.Zapata.TipoDeConexion.CalizExterior
                    RaConexionCalizExterior.Checked = True
                Case EHE08.Zapata.TipoDeConexion.Vainas
                    RaConexionVainas.Checked = True
                Case Else
                    RaConexionEmpotrada.Checked = True
            End Select

            ' Format with an empty pattern writes the number in general form. Setting TKa fires
            ' TKa_TextChanged, which stores the parsed value back into Kah.
            TTensionAdmisible.Text = Format(z_Zapata.TensionAdm_kg_cm2, "")
            TCoefRozamiento.Text = Format(z_Zapata.CoeficienteRozamiento, "")

            TKa.Text = Format(z_Zapata.Kah, "")

            PonMaterial_K(z_Zapata.EHE_Mat, BHormigon, BAcero, LFck, LFyk)

            ' The combos were filled with bar sizes in FZapata_Load before this call, so these
            ' texts can match an existing entry.
            CoDiametroSup.Text = z_Zapata.DiametroSup_mm.ToString()
            CoDiametroInf.Text = z_Zapata.DiametroInf_mm.ToString()


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' All column setup and control hiding happens before RellenaZapata. The grids must already
    ''' have their six typed columns when RellenaPilares writes cells by index.
    ''' </summary>
    Private Sub FZapata_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' z_Tipos picks whether the footing comes from TiposZapatas or from z_Zapatas.Zapatas. Both
            ' are indexed by z_NumeroZapata.
            If z_Tipos Then z_Zapata = z_Zapatas.TiposZapatas(z_NumeroZapata) Else z_Zapata = z_Zapatas.Zapatas(z_NumeroZapata)

            _Eventos.KeyPress_CorrigeComa(Me, False)


            RellenaComboRedondosArmado(CoDiametroSup)
            RellenaComboRedondosArmado(CoDiametroInf)

            TEscalaLey.Text = Format(0.2, "")

            _VistaPe = New EVROLIN.Dibujo.__Vista("Defecto", Nothing, 0, 0)
            _VistaPe.latitud_gra = 35
            _VistaPe.longitud_gra = 70
            _VistaPe.Calcular()

            ' Cleared here; ColocaLongitud fills it only while the wall box is checked.
            LLongitud.Text = ""


            ' Pilares
            StrGrPilares.StrGr.Columns.Add("Pilar", "Pilar")
            StrGrPilares.StrGr.Columns.Add("U(m)", "U(m)")
            StrGrPilares.StrGr.Columns.Add("V(m)", "V(m)")
            StrGrPilares.StrGr.Columns.Add("Largo(U)", "Largo(U)")
            StrGrPilares.StrGr.Columns.Add("Ancho(V)", "Ancho(V)")
            StrGrPilares.StrGr.Columns.Add("Nudo", "Nudo")

            StrGrPilares.StrGr.Columns(0).Width = 40
            StrGrPilares.StrGr.Columns(1).Width = 50
            StrGrPilares.StrGr.Columns(2).Width = 50
            StrGrPilares.StrGr.Columns(3).Width = 50
            StrGrPilares.StrGr.Columns(4).Width = 50
            StrGrPilares.StrGr.Columns(5).Width = 40

            StrGrPilares.StrGr.Columns(1).ValueType = Type.GetType("System.Double")
            StrGrPilares.StrGr.Columns(2).ValueType = Type.GetType("System.Double")
            StrGrPilares.StrGr.Columns(3).ValueType = Type.GetType("System.Double")
            StrGrPilares.StrGr.Columns(4).ValueType = Type.GetType("System.Double")
            StrGrPilares.StrGr.Columns(5).ValueType = Type.GetType("System.Int32")

            ' Hipótesis
            LVHipotesis.Columns.Add("Número", 70)
            LVHipotesis.Columns.Add("Nombre", 100)
            LVHipotesis.Columns.Add("Tipo", 100)

            ' Acciones pilares
            StrGrAccionesPilares.StrGr.Columns.Add("Pilar", "Pilar")
            StrGrAccionesPilares.StrGr.Columns.Add("N", "N(kN)")
            StrGrAccionesPilares.StrGr.Columns.Add("QU", "QU(kN)")
            StrGrAccionesPilares.StrGr.Columns.Add("MV", "MV(m·kN)")
            StrGrAccionesPilares.StrGr.Columns.Add("QV", "QV(kN)")
            StrGrAccionesPilares.StrGr.Columns.Add("MU", "MU(m·kN)")

            StrGrAccionesPilares.StrGr.Columns(0).Width = 40
            StrGrAccionesPilares.StrGr.Columns(0).ReadOnly = True
            StrGrAccionesPilares.StrGr.Columns(0).DefaultCellStyle.BackColor = Color.Yellow
            StrGrAccionesPilares.StrGr.Columns(1).Width = 50
            StrGrAccionesPilares.StrGr.Columns(2).Width = 50
            StrGrAccionesPilares.StrGr.Columns(3).Width = 50
            StrGrAccionesPilares.StrGr.Columns(4).Width = 50
            StrGrAccionesPilares.StrGr.Columns(5).Width = 50

            StrGrAccionesPilares.StrGr.AllowUserToAddRows = False
            StrGrAccionesPilares.StrGr.AllowUserToDeleteRows = False
            StrGrAccionesPilares.StrGr.AllowUserToOrderColumns = False

            StrGrAccionesPilares.StrGr.Columns(1).ValueType = Type.GetType("System.Double")
            StrGrAccionesPilares.StrGr.Columns(2).ValueType = Type.GetType("System.Double")
            StrGrAccionesPilares.StrGr.Columns(3).ValueType = Type.GetType("System.Double")
            StrGrAccionesPilares.StrGr.Columns(4).ValueType = Type.GetType("System.Double")
            StrGrAccionesPilares.StrGr.Columns(5).ValueType = Type.GetType("System.Double")


            ' The wall controls start hidden. ChMuro_CheckedChanged shows them only when
            ' RellenaZapata checks ChMuro.
            TabCAcciones.Visible = False
            LAcciones.Visible = False

            GrAccionesMuro.Visible = False
            GrMuro.Visible = False
            TKa.Visible = False
            BKa.Visible = False
            LKa.Visible = False

            RellenaZapata()

            ' The form is maximised only when it sits inside an MDI parent. A standalone window
            ' keeps its designed size.
            If MdiParent Is Nothing Then
            Else
                WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try


    End Sub

    ''' <summary>
    ''' Handles both material buttons. After the material editor closes, PonMaterial_K refreshes
    ''' both buttons and their labels, because either property may have changed.
    ''' </summary>
    Private Sub BHormigon_Click(sender As Object, e As EventArgs) Handles BHormigon.Click, BAcero.Click
        Try
            z_Zapata.EHE_Mat.MostrarPantallaEditar()
            PonMaterial_K(z_Zapata.EHE_Mat, BHormigon, BAcero, LFck, LFyk)

            Redibujar()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region
#Region "Dimensiones"

    ''' <summary>
    ''' Replaces the whole plan with one rectangle, using TAncho as the width and TLargo as the
    ''' length.
    ''' </summary>
    Private Function PlantaRectangular() As Boolean
        Try
            Dim T As JaldaFen.ClContorno.TiposContorno

            If IsNothing(z_Zapata) Then Return False

            Dim i, d As Double
            Dim n As Integer

            n = z_Zapata.GeometriaPlanta.ColContornos.Count
            ' Contours are removed from the last index down to 1. Removing upward would shift
            ' later items into lower indexes and skip every other one.
            For m As Integer = n To 1 Step -1
                z_Zapata.GeometriaPlanta.ColContornos.Remove(m)
            Next

            d = TAncho.Text.A_Double(False)

            i = TLargo.Text.A_Double(False)

            T = JaldaFen.ClContorno.TiposContorno.Rectangular
            ' The origin V = −d/2 centres the width on V = 0. For example, a width of 2 puts the
            ' origin at V = −1, so the plan spans V −1 to 1. TAncho_TextChanged keeps this rule
            ' when the width changes.
            z_Zapata.GeometriaPlanta.ColContornos.Add("R", False, T, d, i, 0, 0, 0, 0, Nothing, z_Zapata.GeometriaPlanta.UdLon, New JaldaFen.__Sistema2D(0, -d / 2, 0), "")


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Width, length, the eccentricity group and the square option only apply to the rectangular
    ''' shape. Checking this option rebuilds the outline from the boxes. Errors here are silently
    ''' ignored.
    ''' </summary>
    Private Sub RaRectangular_CheckedChanged(sender As Object, e As EventArgs) Handles RaRectangular.CheckedChanged
        Try
            TLargo.Enabled = RaRectangular.Checked
            TAncho.Enabled = RaRectangular.Checked
            If RaRectangular.Checked Then Call PlantaRectangular()
            GrExc.Visible = RaRectangular.Checked
            ChCuadrada.Visible = RaRectangular.Checked

            Call Redibujar()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Edits contour 1 in place, which is the rectangle made by PlantaRectangular. D(1) is the
    ''' width, and the origin moves to −d/2 so the rectangle stays centred. The object is then
    ''' recalculated against the whole z_Zapatas set.
    ''' </summary>
    Private Sub TAncho_TextChanged(sender As Object, e As EventArgs) Handles TAncho.TextChanged
        Try

            If RaRectangular.Checked Then
                Dim d As Double
                d = TAncho.Text.A_Double(False)
                z_Zapata.GeometriaPlanta.ColContornos.Item(1).D(1) = d
                z_Zapata.GeometriaPlanta.ColContornos.Item(1).V_Origen = -d / 2
                z_Zapata.Calcular(z_Zapatas)
                Redibujar()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the plan split by the wall as three lengths: d1 = dm − b − dx/2, the thickness dx, and
    ''' d2 = d − dm − dx/2. Here d and b are as left by the AnchoMax call, dm is the wall position
    ''' and dx is the wall thickness. For example, d = 3, b = 0, dm = 1 and dx = 0.4 give "0.8 ---
    ''' 0.4 --- 1.8".
    ''' </summary>
    Private Function ColocaLongitud() As Boolean
        Try
            Dim d, b As Double
            If ChMuro.Checked Then
                Dim dm As Double
                z_Zapata.GeometriaPlanta.AnchoMax(d, b, 0)
                dm = TMuroU.Text.A_Double(False)
                Dim dx As Double = TMuroEspesor.Text.A_Double(False)
                Dim d1 As Double = dm - b - dx / 2
                Dim d2 As Double = d - dm - dx / 2
                LLongitud.Text = Format(d1, "0.####") & " --- " & Format(dx, "0.####") & " --- " & Format(d2, "0.####")
            Else
                LLongitud.Text = ""
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' D(2) of contour 1 takes the length. For a square object, copying the length into TAncho
    ''' fires TAncho_TextChanged, which sets D(1) and recentres the origin to match.
    ''' </summary>
    Private Sub TLargo_TextChanged(sender As Object, e As EventArgs) Handles TLargo.TextChanged
        Try
            If RaRectangular.Checked Then
                Dim d As Double
                d = TLargo.Text.A_Double(False)
                z_Zapata.GeometriaPlanta.ColContornos.Item(1).D(2) = d
                If z_Zapata.Cuadrada Then TAncho.Text = TLargo.Text
                z_Zapata.Calcular(z_Zapatas)

                Call Redibujar()

            End If
            ' Runs even when the shape is not rectangular, because the split label depends on the
            ' current outline, not on the radio choice.
            Call ColocaLongitud()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs after each Redibujar invalidation. Drawing errors are swallowed, so a bad outline
    ''' leaves the picture blank instead of raising an error.
    ''' </summary>
    Private Sub PictPlanta_Paint(sender As Object, e As PaintEventArgs) Handles PictPlanta.Paint
        Try
            z_Zapata.DibujarPlanta(e.Graphics)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After the geometry editor closes and the object is recalculated, the size boxes show the new
    ''' extents. If the result is a rectangle, checking RaRectangular makes PlantaRectangular
    ''' rebuild it from those boxes.
    ''' </summary>
    Private Sub BDefinirForma_Click(sender As Object, e As EventArgs) Handles BDefinirForma.Click
        Try
            z_Zapata.EditarGeometriaPlanta()
            z_Zapata.Calcular(z_Zapatas)
            TAncho.Text = z_Zapata.GeometriaPlanta.CantoMax(0, 0, 0).ToString()
            TLargo.Text = z_Zapata.GeometriaPlanta.AnchoMax(0, 0, 0).ToString()
            If z_Zapata.GeometriaPlanta.TipoContorno = JaldaFen.ClContorno.TiposContorno.Rectangular Then RaRectangular.Checked = True
            Redibujar()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub RaOtraForma_CheckedChanged(sender As Object, e As EventArgs) Handles RaOtraForma.CheckedChanged
        Try
            BDefinirForma.Visible = RaOtraForma.Checked
            ' Opening the editor as soon as the option is chosen makes sure a free outline is
            ' defined right away.
            If BDefinirForma.Visible Then BDefinirForma_Click(Nothing, Nothing)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

#End Region
#Region "Muro"

    ''' <summary>
    ''' Keeps z_Zapata.HayMuro equal to the check box. With a wall, the SC inputs split into left
    ''' and right and the right-side boxes appear. Without a wall, a single SC input remains.
    ''' </summary>
    Private Sub ChMuro_CheckedChanged(sender As Object, e As EventArgs) Handles ChMuro.CheckedChanged
        Try
            Dim B As Boolean = ChMuro.Checked

            GrMuro.Visible = B
            TKa.Visible = B
            BKa.Visible = B
            LKa.Visible = B
            GrAccionesMuro.Visible = B

            z_Zapata.HayMuro = B

            If B Then
                LScIzda.Text = "SC izquierda"
                LscLIzda.Text = "SC izquierda"
            Else
                LScIzda.Text = "SC"
                LscLIzda.Text = "SC"
            End If

            LScDcha.Visible = B
            TScDcha.Visible = B
            LLScDcha.Visible = B
            LScLDcha.Visible = B
            TScLDcha.Visible = B
            LLScLDcha.Visible = B

            Redibujar()


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region
#Region "Hipótesis en Grid"

    Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
        Calcular()
    End Sub

    Private Sub TMuroU_TextChanged(sender As Object, e As EventArgs) Handles TMuroU.TextChanged
        Try
            z_Zapata.UMuro = TMuroU.Text.A_Double(False)
            ColocaLongitud()

            Redibujar()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Invalidate only queues a repaint, so this call is cheap. Several handlers in a row can each
    ''' call it without drawing more than needed.
    ''' </summary>
    Private Function Redibujar() As Boolean
        Try
            PictPlanta.Invalidate()
            Pict3D.Invalidate()
            Return True
        Catch
        End Try
    End Function

    Private Sub TMuroEspesor_TextChanged(sender As Object, e As EventArgs) Handles TMuroEspesor.TextChanged
        Try
            z_Zapata.EspesorMuro = TMuroEspesor.Text.A_Double(False)
            ColocaLongitud()

            Redibujar()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds PilaresZapata from scratch out of the grid. It runs each time a cell or the whole
    ''' grid loses focus, so the stored pillars always follow what is typed.
    ''' </summary>
    Private Function AsociarPilares() As Boolean
        Try
            Dim N, i As Integer
            Dim C As String
            Dim Um, Vm, L, B As Double
            Dim Nu As Integer

            z_Zapata.PilaresZapata.Clear()

            ' N is the last row index to read. With the new-row line present, 3 pillars give
            ' RowCount = 4, so N = 2 and rows 0–2 are read.
            If StrGrPilares.StrGr.AllowUserToAddRows Then
                N = StrGrPilares.StrGr.RowCount - 2
            Else
                N = StrGrPilares.StrGr.RowCount - 1
            End If

            For i = 0 To N
                ' A row with no text at all is the new-row line, still there while
                ' RellenaHipotesis switches AllowUserToAddRows off, and is no pillar.
                If Enumerable.Range(0, 6).All(Function(Col) StrGrPilares.Texto(Col, i) = "") Then Continue For
                C = StrGrPilares.Texto(0, i)
                Um = StrGrPilares.ValorD(1, i)
                Vm = StrGrPilares.ValorD(2, i)
                L = StrGrPilares.ValorD(3, i)
                B = StrGrPilares.ValorD(4, i)
                Nu = StrGrPilares.ValorI(5, i)
                z_Zapata.PilaresZapata.Add(C, Um, Vm, L, B, Nu, "")

            Next
            ' Each hypothesis keeps one set of actions per pillar that stands.
            For Each H As EHE08.Zapata.HipotesisZapata In z_Zapata.Hipotesis
                ' Resizing each hypothesis to the new pillar count keeps its per-pillar actions
                ' indexed in step with PilaresZapata.
                H.RedimensionarArray(z_Zapata.PilaresZapata.Count, True)
            Next

            Redibujar()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub StrGrPilares_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrPilares.CellLeave
        AsociarPilares()
    End Sub

    Private Sub StrGrPilares_Leave(sender As Object, e As System.EventArgs) Handles StrGrPilares.Leave
        AsociarPilares()
    End Sub

    Private Sub TSB_HipotesisNueva_Click(sender As Object, e As EventArgs) Handles TSB_HipotesisNueva.Click
        Try
            ' Only blocked when there is neither a wall nor any pillar. The new hypothesis is
            ' sized for the current number of pillars.
            If Not z_Zapata.HayMuro And z_Zapata.PilaresZapata.Count = 0 Then
                MsgBox("Debe indicar muro y pilares antes de crear las hipótesis")
                Exit Sub
            End If

            Dim Ok As Boolean = z_Zapata.Hipotesis.PantallaNueva(z_Zapata.PilaresZapata.Count)
            If Ok Then RellenaHipotesis()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both the list and the combo from the collection. List row n−1 shows hypothesis n,
    ''' which HipotesisActual relies on to map a selection back to a number.
    ''' </summary>
    Private Function RellenaHipotesis() As Boolean
        Try
            CoHipotesis.Items.Clear()
            LVHipotesis.Items.Clear()

            For n As Integer = 1 To z_Zapata.Hipotesis.Count
                Dim ListItem2 As New ListViewItem()
                ListItem2.Text = n.ToString()
                Dim S As String = z_Zapata.Hipotesis(n).Nombre
                ListItem2.SubItems.Add(S)
                ListItem2.SubItems.Add(z_Zapata.Hipotesis(n).Tipo.ToString())
                LVHipotesis.Items.Add(ListItem2)
                CoHipotesis.Items.Add(n & ".- " & S)
            Next

            ' While any hypothesis exists, pillar rows cannot be added or deleted, and
            ' AsociarPilares stops discounting the new-row line.
            If z_Zapata.Hipotesis.Count > 0 Then
                StrGrPilares.StrGr.AllowUserToAddRows = False
                StrGrPilares.StrGr.AllowUserToDeleteRows = False
            Else
                StrGrPilares.StrGr.AllowUserToAddRows = True
                StrGrPilares.StrGr.AllowUserToDeleteRows = True

            End If


            Return True


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns the 1-based number of the first selected row. It returns 0 when nothing valid is
    ''' selected, and callers check for &gt; 0 before using it.
    ''' </summary>
    Private Function HipotesisActual(Optional ByVal DarMensaje As Boolean = False) As Integer

        Try
            If LVHipotesis.SelectedItems.Count > 0 Then
                Dim N_Hip As Integer = LVHipotesis.SelectedItems(0).Index + 1

                If N_Hip > 0 And N_Hip <= z_Zapata.Hipotesis.Count Then
                    Return N_Hip
                End If
            Else
                If DarMensaje Then MsgBox("Seleccione hipótesis")
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_HipotesisEditar_Click(sender As Object, e As EventArgs) Handles TSB_HipotesisEditar.Click
        Try

            Dim N_Hip As Integer = HipotesisActual(True)

            If N_Hip > 0 Then
                Dim Ok As Boolean = z_Zapata.Hipotesis(N_Hip).PantallaEditar()
                If Ok Then RellenaHipotesis()
            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_HipotesisBorrar_Click(sender As Object, e As EventArgs) Handles TSB_HipotesisBorrar.Click
        Try
            Dim N_Hip As Integer = HipotesisActual(True)

            If N_Hip > 0 Then
                ' After Remove, RellenaHipotesis renumbers the list, so the numbers of later
                ' hypotheses drop by one. Deleting the last hypothesis unlocks the pillar grid
                ' rows again.
                If MsgBox("¿Está seguro de que desea borrar la hipótesis " & N_Hip.ToString & " y sus acciones?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    z_Zapata.Hipotesis.Remove(N_Hip)
                    RellenaHipotesis()
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' FKa is shown modally, and whatever its Ka holds after closing goes into TKa. That text
    ''' change stores the value in Kah. Errors are shown as the full exception text.
    ''' </summary>
    Private Sub BKa_Click(sender As Object, e As EventArgs) Handles BKa.Click
        Try
            Dim F As New FKa
            F.ShowDialog()
            TKa.Text = Format(F.Ka, "")
            F.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TKa_TextChanged(sender As Object, e As EventArgs) Handles TKa.TextChanged
        Try
            z_Zapata.Kah = TKa.Text.A_Double(False)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TCanto_TextChanged(sender As Object, e As EventArgs) Handles TCanto.TextChanged
        Try
            z_Zapata.Canto = TCanto.Text.A_Double(False)
            Redibujar()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region
#Region "Acciones"

    ''' <summary>
    ''' The actions shown always follow the hypothesis currently selected.
    ''' </summary>
    Private Sub LVHipotesis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LVHipotesis.SelectedIndexChanged
        Try
            RellenaAcciones()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes pillar n of the 1-based collection into grid row n−1. The columns follow the same
    ''' order AsociarPilares reads back. Returns True only when z_Zapata exists.
    ''' </summary>
    Private Function RellenaPilares() As Boolean
        Try
            If Not IsNothing(z_Zapata) Then
                StrGrPilares.StrGr.Rows.Clear()

                For n As Integer = 1 To z_Zapata.PilaresZapata.Count
                    StrGrPilares.StrGr.Rows.Add()

                    With z_Zapata.PilaresZapata.Item(n)

                        StrGrPilares.StrGr.Item(0, n - 1).Value = .Nombre
                        StrGrPilares.StrGr.Item(1, n - 1).Value = .U
                        StrGrPilares.StrGr.Item(2, n - 1).Value = .V
                        StrGrPilares.StrGr.Item(3, n - 1).Value = .LargoU
                        StrGrPilares.StrGr.Item(4, n - 1).Value = .AnchoV
                        StrGrPilares.StrGr.Item(5, n - 1).Value = .Nudo

                    End With
                Next

                RellenaPilares = True

            End If

            Exit Function


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#End Region

#Region "Armadura"


#End Region

End Class
