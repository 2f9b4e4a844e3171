' Shows the materials of a ColMateriales collection in a list view and lets the user add, edit,
' delete, import, export, print and pick materials. The caller can hand in a collection through
' z_Materiales before the form loads; if it does not, the form makes an empty one of its own.
' Every action that changes the collection or the units ends by calling ListaMateriales, which
' rebuilds the whole list from the collection. The CoUd combo decides whether moduli and strengths
' are shown in the collection's own units (index 0) or in N/mm² (index 1). When the user accepts,
' the chosen row numbers are left in z_Seleccion and DialogResult is set to OK.
Imports MITEVEX
Imports EVROLIN

Public Class FMateriales
    ''' <summary>
    ''' Collection the form shows and changes; it is read on load, so a caller must set it before
    ''' showing the form.
    ''' </summary>
    Public z_Materiales As ColMateriales

    ''' <summary>
    ''' Set only by Aceptar: the first-column texts of the selected rows joined by ";", e.g. rows 2
    ''' and 5 give "2;5".
    ''' </summary>
    Public z_Seleccion As String

    ''' <summary>
    ''' Set to True in Load when the form has to create its own collection.
    ''' </summary>
    Public z_NoBloquearUnidades As Boolean
    'Salir
    Private Sub TSB_Cerrar_Click(sender As Object, e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
    'Manejo de teclas
    Private Sub FMateriales_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                Case Keys.F5
                    ' F5 rebuilds the list in whichever units the combo currently shows.
                    Me.ListaMateriales(CoUd.SelectedIndex <> 0)
                Case Keys.Escape
                    Me.Close()
            End Select
        Catch ex As Exception
        End Try
    End Sub
    'Activacion del formulario
    Private Sub FMateriales_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Without a collection from the caller, the form works on a new empty one.
            If z_Materiales Is Nothing Then
                z_Materiales = New ColMateriales
                Me.z_NoBloquearUnidades = True
            Else
                ' When the collection asks for it, the HA and HP creation entries are hidden for
                ' both EHE08 and Aci08.
                If z_Materiales.OmitirHA Then
                    Me.NuevoHAMenuItem.Visible = False
                    Me.NuevoHPMenuItem.Visible = False
                    Me.NuevoHormigonArmadoACIMenuItem.Visible = False
                    Me.NuevoHpAciMenuItem.Visible = False
                End If

            End If

            ' Item 0 is built from the collection's units, e.g. kN and m give "kN/m²"; item 1 is
            ' fixed at N/mm². TSB_Unidades rewrites item 0 when the units change.
            CoUd.Items.Add(z_Materiales.UdFuerza & "/" & z_Materiales.UdLongitud & "²")
            CoUd.Items.Add("N/mm²")
            CoUd.SelectedIndex = 0
            ' The collection is reordered before the list is built for the first time.
            z_Materiales.ReasignarOrden()
            ListaMateriales(Me.CoUd.SelectedIndex <> 0)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    'Poner las cabeceras
    Private Function PonCabeceras(En_Nmm2 As Boolean) As Boolean
        Try
            Dim Nfuerza As String
            Dim Nlongitud As String
            If En_Nmm2 Then
                Nfuerza = "N"
                Nlongitud = "mm"
            Else
                Nfuerza = z_Materiales.UdFuerza
                Nlongitud = z_Materiales.UdLongitud
            End If
            LV.Columns(3).Text = "E(" & Nfuerza & "/" & Nlongitud & "²)"
            LV.Columns(4).Text = "ρ(kg/m³)"
            LV.Columns(7).Text = "G(" & Nfuerza & "/" & Nlongitud & "²)"
            LV.Columns(9).Text = "fc(" & Nfuerza & "/" & Nlongitud & "²)"
            LV.Columns(10).Text = "ft(" & Nfuerza & "/" & Nlongitud & "²)"
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    'Hacer la lista de materiales
    Private Function ListaMateriales(En_Nmm2 As Boolean) As Boolean
        Try
            PonCabeceras(En_Nmm2)

            LV.Items.Clear()
            Dim N1 As Integer = z_Materiales.Count

            For i As Integer = 1 To N1
                Dim Material As CMaterial = z_Materiales.Item(i)
                ' The first column holds the 1-based position in the collection. Aceptar copies
                ' this text into z_Seleccion.
                Dim lvi As New ListViewItem(Format(i, ""))
                lvi.SubItems.Add(Material.Id)
                lvi.SubItems.Add(Material.Nombre)
                Dim e As Double
                Dim g As Double
                Dim fc As Double
                Dim ft As Double
                ' Picks the N/mm² values or the values in the collection's units, matching the
                ' headers set just above.
                If En_Nmm2 Then
                    e = Material.E_Nmm2
                    g = Material.G_Nmm2
                    fc = Material.FC_Nmm2
                    ft = Material.FT_Nmm2
                Else
                    e = Material.E_ud
                    g = Material.G_ud
                    fc = Material.FC_Ud
                    ft = Material.FT_Ud
                End If
                ' The format string for E, G, fc and ft is chosen for each value by
                ' EHE08.DimeFormato; the other numbers use Format with an empty pattern.
                lvi.SubItems.Add(Format(e, EHE08.DimeFormato(e)))
                lvi.SubItems.Add(Format(Material.Ro_kgm3, ""))
                lvi.SubItems.Add(Format(Material.Mu, ""))
                lvi.SubItems.Add(Format(Material.Term, ""))
                lvi.SubItems.Add(Format(g, EHE08.DimeFormato(g)))
                lvi.SubItems.Add(Format(Material.TipoTexto, ""))
                lvi.SubItems.Add(Format(fc, EHE08.DimeFormato(fc)))
                lvi.SubItems.Add(Format(ft, EHE08.DimeFormato(ft)))
                LV.Items.Add(lvi)
                Material = Nothing
            Next
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    'Calcular
    Private Sub TSB_Calculadora_Click(sender As Object, e As System.EventArgs) Handles TSB_Calculadora.Click
        App.AbrirCalculadora(False, -1)
    End Sub

    Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click
        Try

            ' With an empty selection nothing is removed. The value read from the selected row is
            ' passed to Remove, and the list is rebuilt only when Remove returns True.
            Dim Seleccion As String = Form.Control.LV.SeleccionId(LV, True)
            If Seleccion = "" Then Exit Sub
            Dim Id As Integer = CInt(Seleccion)

            If Me.z_Materiales.Remove(Id) Then
                Me.ListaMateriales(Me.CoUd.SelectedIndex <> 0)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Also runs on a double click in the list. After the material's own edit screen closes, the
    ''' list is rebuilt to show any changes.
    ''' </summary>
    Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click, LV.DoubleClick
        Try

            Dim Seleccion As String = Form.Control.LV.SeleccionId(LV, False)
            If Seleccion = "" Then
                MsgBox(My.Resources.UserMsg.SeleccioneMaterial)
                Exit Sub
            End If
            Dim Id As Integer = CInt(Seleccion)

            ' The Id read from the row is used to look up the material; if nothing comes back, the
            ' user is asked to select a material.
            Dim m As CMaterial = Me.z_Materiales.Item(Id)
            If m Is Nothing Then
                MsgBox(My.Resources.UserMsg.SeleccioneMaterial)
                Exit Sub
            End If

            m.MostrarPantallaEditar()
            Me.ListaMateriales(Me.CoUd.SelectedIndex <> 0)

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Exit Sub
        End Try
    End Sub

    'Nuevo Material
    Private Function NuevoMaterial(Tipo As CMaterial.TipoMaterial, Norma As CMaterial.Normativas) As Boolean
        Try
            Dim m As CMaterial = Me.z_Materiales.MostrarPantallaNuevoMaterial(Tipo, Norma)
            If m IsNot Nothing Then
                Me.ListaMateriales(Me.CoUd.SelectedIndex <> 0)
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
        Me.ListaMateriales(Me.CoUd.SelectedIndex <> 0)
    End Sub

    Private Sub TSB_Exportar_Click(sender As Object, e As EventArgs) Handles TSB_Exportar.Click
        Try
            ' An empty collection is never exported.
            If z_Materiales.Count = 0 Then
                MsgBox(My.Resources.UserMsg.NoHayMateriales)
                Exit Sub
            End If
            Dim Archivo As String = Util.FormGuardarArchivo(My.Resources.UserMsg.ArchivoExportacion, "", My.Resources.UserMsg.ArchivoMateriales & " (*.material)|*.material")
            If Archivo = "" Then Exit Sub
            ' An existing file is never overwritten: the user is told and the export stops.
            If IO.File.Exists(Archivo) Then
                MsgBox(My.Resources.UserMsg.ArchivoYaExiste & vbNewLine & Archivo)
                Exit Sub
            End If

            ' An empty text from the collection is treated as a failed export and nothing is
            ' written.
            Dim txt As String = z_Materiales.TextoGrabarMateriales(22, False)

            If txt = "" Then
                MsgBox(My.Resources.UserMsg.ErrorOperacion)
                Exit Sub
            End If

            IO.File.WriteAllText(Archivo, txt)


        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the first-column text of each selected row, joined by ";". With nothing selected the
    ''' form stays open and asks for a selection.
    ''' </summary>
    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        Try
            Dim S1 As String = ""
            For Each Item As ListViewItem In LV.SelectedItems
                If S1 <> "" Then
                    S1 &= ";"
                End If
                S1 &= Item.Text
            Next
            If S1 <> "" Then
                z_Seleccion = S1
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MsgBox(My.Resources.UserMsg.SeleccioneMaterial)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try


    End Sub
    'Importar materiales
    Private Sub TSB_Importar_Click(sender As Object, e As EventArgs) Handles TSB_Importar.Click
        Try

            Dim Archivo As String = Util.FormAbrirArchivo(My.Resources.UserMsg.ArchivoMateriales, "*.material", My.Resources.UserMsg.ArchivoMateriales & " (*.material)|*.material", False)
            If Archivo = "" Then Exit Sub

            ' The file is read into a separate collection, so nothing reaches z_Materiales until
            ' the user has picked materials from it.
            Dim z_MaterialesArchivo As New ColMateriales
            Dim msError As String = ""
            If z_MaterialesArchivo.LeerArchivo(Archivo, msError) = False Then
                MsgBox(My.Resources.UserMsg.ErrorOperacion & vbNewLine & Archivo & vbNewLine & msError)
                Exit Sub
            End If

            ' Units are compared only when they differ. If the current collection is empty it
            ' takes the file's units, whether or not its own were blank. If it already has
            ' materials, the user is shown both unit pairs, e.g. file N/mm against current kN/m,
            ' and answering No cancels the import.
            If z_MaterialesArchivo.UdFuerza <> Me.z_Materiales.UdFuerza Or z_MaterialesArchivo.UdLongitud <> Me.z_Materiales.UdLongitud Then
                If z_Materiales.Count = 0 And z_Materiales.UdLongitud = "" And z_Materiales.UdFuerza = "" Then
                    Me.z_Materiales.UdLongitud = z_MaterialesArchivo.UdLongitud
                    Me.z_Materiales.UdFuerza = z_MaterialesArchivo.UdFuerza
                Else
                    If z_Materiales.Count = 0 Then
                        z_Materiales.UdFuerza = z_MaterialesArchivo.UdFuerza
                        z_Materiales.UdLongitud = z_MaterialesArchivo.UdLongitud
                    Else
                        Dim msg1 As String = "Las unidades del archivo, son diferentes a las actuales:"
                        msg1 &= vbNewLine & " · Archivo:    Ud.Fuerza=" & z_MaterialesArchivo.UdFuerza & "   Ud.Longitud=" & z_MaterialesArchivo.UdLongitud
                        msg1 &= vbNewLine & " · Actuales:   Ud.Fuerza=" & z_Materiales.UdFuerza & "   Ud.Longitud=" & z_Materiales.UdLongitud
                        msg1 &= vbNewLine & vbNewLine & "¿Desea continuar?"
                        If MsgBox(msg1, MsgBoxStyle.YesNo) = vbNo Then Exit Sub
                    End If


                End If
            End If

            ' The user picks materials from the file's collection. An empty answer ends the import
            ' with nothing added.
            Dim ListaS As String = z_MaterialesArchivo.MostrarPantallaSeleccionarMateriales(True)
            If ListaS = "" Then Exit Sub

            Dim N1 As Integer = 0
            ' Each token read by Datos.VCad from the ";"-separated list is taken as a position in
            ' the file's collection. The result of Clonar is added, not the file's own object.
            ' Tokens that are not numeric are skipped and not counted, so N1 holds the number of
            ' materials added.
            Do While ListaS <> ""
                Dim Ids As String = Datos.VCad(ListaS, ";")
                If IsNumeric(Ids) = False Then Continue Do
                z_Materiales.Add(z_MaterialesArchivo(CInt(Ids)).Clonar, "")
                N1 += 1
            Loop
            MsgBox(CStr(N1) & " " & My.Resources.UserMsg.MaterialesImportados)
            Me.ListaMateriales(Me.CoUd.SelectedIndex <> 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        ' Copies the list view's contents through the shared list-view helper.
        Form.Control.LV.Copiar(LV, True, False)
    End Sub

    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        ' Prints the list view with the materials-list title.
        Form.Control.LV.Imprimir(LV, My.Resources.UserMsg.ListaMateriales, "", "", Nothing)

    End Sub

    Private Sub TSB_Unidades_Click(sender As Object, e As EventArgs) Handles TSB_Unidades.Click
        Try
            ' When the unit screen returns True, the text of combo item 0 is updated and the list
            ' is rebuilt. If N/mm² is selected, only the item text changes.
            Dim RT = z_Materiales.PantallaCambiarUnidades
            If RT Then
                Me.CoUd.Items(0) = z_Materiales.UdFuerza & "/" & z_Materiales.UdLongitud & "²"
                Me.ListaMateriales(Me.CoUd.SelectedIndex <> 0)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub NuevoHormigonMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoHormigonMenuItem.Click
        ' Each menu entry passes its own type and standard to NuevoMaterial. Acero and Otro use
        ' SinDefinir; the concrete and reinforcement entries use Ehe08 or Aci08.
        Me.NuevoMaterial(CMaterial.TipoMaterial.Hormigon, CMaterial.Normativas.Ehe08)
    End Sub

    Private Sub NuevoHAMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoHAMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.HormigonArmado, CMaterial.Normativas.Ehe08)
    End Sub

    Private Sub NuevoAceroMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoAceroMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.Acero, CMaterial.Normativas.SinDefinir)
    End Sub

    Private Sub NuevoArmaduraPasivaMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoArmaduraPasivaMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.ArmaduraPasiva, CMaterial.Normativas.Ehe08)
    End Sub

    Private Sub NuevoArmaduraActivaMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoArmaduraActivaMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.ArmaduraActiva, CMaterial.Normativas.Ehe08)
    End Sub

    Private Sub NuevoOtroMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoOtroMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.Otro, CMaterial.Normativas.SinDefinir)
    End Sub

    Private Sub AcercaDeMenuItem_Click(sender As Object, e As EventArgs) Handles AcercaDeMenuItem.Click
        Try
            ' Builds the about text from the program name and the running assembly's version.
            Dim s As String = "BelreMex"
            s &= vbNewLine & "Versión: " & My.Application.Info.Version.ToString
            s &= vbNewLine
            s &= vbNewLine & "Desarrollado por Ejemplo Estructuras"
            s &= vbNewLine & "www.ejemplo-estructuras.example"

            MsgBox(s)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub AyudaMenuItem_Click(sender As Object, e As EventArgs) Handles AyudaMenuItem.Click
        Try
            ' Opens the help PDF that is expected next to the executable, through the shell "open"
            ' verb.
            Dim Archivo As String = My.Application.Info.DirectoryPath & "\BelreMex.pdf"
            MITEVEX.Sistema.EjecutarArchivo(Archivo, "", "", ProcessWindowStyle.Normal, "open", 0)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LicenciaMenuItem_Click(sender As Object, e As EventArgs) Handles LicenciaMenuItem.Click
        z_Materiales.MostrarPantallaLicencia()
    End Sub

    Private Sub CoUd_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoUd.SelectedIndexChanged
        ' Switching units rebuilds both headers and values; index 0 shows the collection's units
        ' and any other index shows N/mm².
        Me.ListaMateriales(Me.CoUd.SelectedIndex <> 0)
    End Sub

    Private Sub NuevoHormigonArmadoACIMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoHormigonArmadoACIMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.HormigonArmado, CMaterial.Normativas.Aci08)
    End Sub

    Private Sub NuevoHormigonACIMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoHormigonACIMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.Hormigon, CMaterial.Normativas.Aci08)
    End Sub

    Private Sub NuevoHPMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoHPMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.HormigonPretensado, CMaterial.Normativas.Ehe08)
    End Sub

    Private Sub NuevoHpAciMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoHpAciMenuItem.Click
        Me.NuevoMaterial(CMaterial.TipoMaterial.HormigonPretensado, CMaterial.Normativas.Aci08)
    End Sub
End Class
