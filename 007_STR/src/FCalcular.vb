''' <summary>
''' Runs a linear matrix analysis of the frame held in Estr while showing progress, and collects
''' data problems and result checks in the l_error list. Load validates bar materials and sections,
''' then prepares node coordinates, bar lengths and alignments. The first activation (or Shown, when
''' activation never happens) runs Calcular for ordinary load states, or Calcular_Li for influence
''' lines when the global Fase asks for it. Both paths check the data, assemble a banded stiffness
''' matrix, apply supports and loads, solve, and derive movements and internal forces. Cancellation
''' travels through Estr.cancelarCalculo, which the cancel button sets and the calculation tests
''' between steps.
''' </summary>
Public Class FCalcular
    ''' <summary>
    ''' Must be assigned before the form loads; when it is Nothing, Load marks the calculation as
    ''' cancelled and nothing is computed.
    ''' </summary>
    Public Estr As ClEstructura
    ''' <summary>
    ''' Screen position to restore; a value of 0 leaves the form where Windows Forms places it.
    ''' </summary>
    Public PosicionLeft As Integer
    Public PosicionTop As Integer
    ''' <summary>
    ''' Passed to Calcular_Li and read only in the influence-line phase.
    ''' </summary>
    Public _LinInfl_UsarDirLocal As Boolean
    Public _LinInfl_Dir_xyz_123 As Integer
    ' Nodes moved by a global P-Delta iteration: their coordinates are not evaluated again
    Public NudosDesplazados As Boolean
    ''' <summary>
    ''' Set to True by Load when there is no structure; at the end of Activated it is copied into
    ''' Estr.cancelarCalculo.
    ''' </summary>
    Private Cancelar_Calculo As Boolean
    ''' <summary>
    ''' Activated fires every time the window regains focus, so this flag makes the calculation run
    ''' at most once per form.
    ''' </summary>
    Private EstaActivado As Boolean = False

    Private Sub FCalcular_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim io As Integer
        Try
            If Me.EstaActivado = False Then
                Me.EstaActivado = True
                If Cancelar_Calculo = False Then
                    ' Shows the application version as Major-Minor-Revision, e.g. "3-2-15".
                    LVersion.Text = My.Application.Info.Version.Major.ToString & "-" & My.Application.Info.Version.Minor.ToString & "-" & My.Application.Info.Version.Revision.ToString
                    ' Repaints before the long calculation starts, because it runs on the UI
                    ' thread and blocks painting.
                    Me.Refresh()
                    ' Clears any cancellation left from an earlier run, so the steps that test
                    ' this flag do not stop at once.
                    Estr.cancelarCalculo = False
                    If Fase = FaseSTR.Fase309_LineaInfluencia Then
                        Calcular_Li(_LinInfl_UsarDirLocal, _LinInfl_Dir_xyz_123)
                    Else
                        Calcular()
                    End If
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

                End If
            End If
            ' Counted on every activation: an empty list closes the form, and any message keeps it
            ' open with the close and copy buttons shown.
            io = l_error.Items.Count

            If Not (io = 0) Then
                b_cerrar.Visible = True
                BCopiar.Visible = True
            Else
                ' A run that produced no messages closes the window without user interaction.
                Me.Close()
            End If
            If Cancelar_Calculo = True AndAlso Estr IsNot Nothing Then Estr.cancelarCalculo = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Sin gestor de ventanas (Mono en Xvfb) la ventana no llega a activarse: entonces se calcula al
    ''' mostrarse. Con él Activated ya ha calculado y esto no hace nada.
    ''' </summary>
    Private Sub FCalcular_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not Me.EstaActivado Then FCalcular_Activated(sender, e)
    End Sub
    ''' <summary>
    ''' Load only lists bar, section and material problems; none of them cancel the calculation.
    ''' Coordinates are evaluated before bar lengths because lengths are taken from node
    ''' coordinates, and Check_Data later tests those lengths. Nodes moved by global P-Delta keep
    ''' their position.
    ''' </summary>
    Private Sub FCalcular_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Estr Is Nothing Then
                Cancelar_Calculo = True
            Else
                ' Material order is reassigned before any section material is looked up in the
                ' loop below.
                Estr.ColSeccion.Materiales.ReasignarOrden()
                '---Comprobar materiales y secciones a nivel de barra
                Dim cadMatSec As String = ""
                For i As Integer = 1 To Estr.ColBarras.Count
                    Dim nsecc As Integer = Estr.ColBarras.Item(i).Seccion
                    ' Section 0 means "none"; such a bar is listed and its material is not
                    ' inspected.
                    If nsecc = 0 Then
                        Me.l_error.Items.Add("La barra " & i & " no tiene asignada ninguna SECCIÓN")
                    Else
                        Dim m = Estr.ColSeccion.Item(nsecc).Material
                        ' A bar is reported without material only when its section has none and
                        ' the bar's own Mate is also 0.
                        If m Is Nothing Then
                            If Estr.ColBarras.Item(i).Mate = 0 Then
                                Me.l_error.Items.Add("La barra " & i & " no tiene asignado ningún MATERIAL")
                            End If
                        Else
                            ' Collects bars that have a material both on their section and on
                            ' themselves, e.g. bars 3 and 7 give "-3-7".
                            If Not Estr.ColBarras.Item(i).Mate = 0 Then cadMatSec += "-" & (i).ToString
                        End If
                    End If

                Next
                If cadMatSec <> "" Then
                    Me.l_error.Items.Add("*** Hay barras que tienen asignado material a nivel de sección y de barra: " & cadMatSec)
                    Me.l_error.Items.Add("*** Para el cálculo matricial tiene prioridad el material asignado a la barra")
                    Me.l_error.Items.Add("*** Aconsejamos que use sólo uno de los dos métodos de asignación de material para evitar errores de interpretación.")
                End If
                '---------------------------------------------                
                LNombreEstructura.Text = (Estr.TituloProyecto) & vbNewLine & (Estr.TituloEstructura)
                If Not NudosDesplazados Then Estr.ColNudos.EvaluarCoodenadas(Estr.Parametros, Nothing)
                Estr.Barras_CalcLongitud()
                Estr.ColBarras.CalcularAlineaciones(Estr)
                ' Reached only when Estr exists and preparation succeeded; the messages listed
                ' above do not stop the calculation.
                Cancelar_Calculo = False
                ' A saved position of 0 is treated as unset.
                If Not PosicionLeft = 0 Then Me.Left = PosicionLeft
                If Not PosicionTop = 0 Then Me.Top = PosicionTop
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")

        End Try
    End Sub
    ''' <summary>
    ''' For each tied-node group, compares every pair of nodes once. It warns with a message box
    ''' when the two lie on one vertical (same X and Y within 0.001, different Z) and a bar joins
    ''' them, e.g. nodes at (0,0,0) and (0,0,3) linked by a column. Node numbers above the node
    ''' count are skipped. Returns True when the scan ends and False after an exception; warnings do
    ''' not alter the result.
    ''' </summary>
    Private Function ComprobarDiafragmas() As Boolean
        Try
            Dim i As Integer
            Dim j As Integer
            Dim k As Integer
            Dim n1 As Integer
            Dim n2 As Integer
            For II As Integer = 0 To Estr.ColGruposNudosAtados.Count - 1
                For i = 1 To Estr.ColGruposNudosAtados.Item(II).ColNudosAtados.Count
                    n1 = Estr.ColGruposNudosAtados.Item(II).ColNudosAtados(i).Numero
                    If n1 <= Estr.ColNudos.Count Then
                        For j = i + 1 To Estr.ColGruposNudosAtados.Item(II).ColNudosAtados.Count
                            n2 = Estr.ColGruposNudosAtados.Item(II).ColNudosAtados(j).Numero
                            If n2 <= Estr.ColNudos.Count Then
                                If Estr.ColNudos.Item(n1).Z <> Estr.ColNudos.Item(n2).Z Then
                                    If Math.Abs(Estr.ColNudos.Item(n1).X - Estr.ColNudos.Item(n2).X) < 0.001 And Math.Abs(Estr.ColNudos.Item(n1).Y - Estr.ColNudos.Item(n2).Y) < 0.001 Then
                                        If Estr.DimeBarra_UneNudos(n1, n2) > 0 Then
                                            MsgBox("LOS NUDOS " & n1 & "," & n2 & " NO DEBERÍAN PERTENECER AL MISMO DIAFRAGMA")
                                        End If
                                    End If
                                End If
                            End If
                        Next

                    End If
                Next
            Next
            Return True 'el proceso ha concluido sin errores
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Returns the half bandwidth in equations: (largest node-number difference + 1) × GDL. The
    ''' difference comes from each bar's NNeg and NPos and from every pair inside a tied-node group,
    ''' since tied nodes are coupled in the matrix too. Example: a bar joining nodes 4 and 9 with
    ''' GDL = 6 and no larger gap gives (5 + 1) × 6 = 36.
    ''' </summary>
    Private Function Semi_Ancho_Banda() As Integer
        '1).-ES LA DIFERENCIA MAYOR DE NUDOS 
        'EN UNA BARRA O GRUPO DE NUDOS ATADOS
        '2).-Prepasar este valor hasta el siguiente
        'nudo con GDL.
        'COMENTARIO:
        'La idea es reducir al máximo el tamaño 
        'de las mtrices, de este modo se reduce tb
        'el tiempo de CPU.         
        Dim i As Integer
        Dim di As Integer
        Dim dj As Integer
        Dim df As Integer
        Dim dgdl As Integer 'Deferencia de grados de Libertad
        df = 0
        With Estr.ColBarras
            For i = 1 To .Count
                With .Item(i)
                    dgdl = Math.Abs(.NNeg - .NPos)
                    If dgdl > df Then df = dgdl
                End With
            Next
        End With
        '---Nudos atados +++++++++++++++++++++++++
        'Recorre las agrupaciones
        For II As Integer = 0 To Estr.ColGruposNudosAtados.Count - 1
            With Estr.ColGruposNudosAtados.Item(II)
                For i = 1 To .ColNudosAtados.Count
                    'Obtine el nudo de referencia
                    di = .ColNudosAtados(i).Numero
                    'recorre el resto de nudos 
                    For j As Integer = i + 1 To .ColNudosAtados.Count
                        'Calcula la diferencia 
                        dj = .ColNudosAtados(j).Numero
                        dgdl = Math.Abs(dj - di)
                        If dgdl > df Then df = dgdl
                    Next
                Next
            End With
        Next
        ' Sizes the second dimension of KE in both calculations, so an underestimate here would
        ' leave couplings outside the stored band.
        Return (df + 1) * Estr.GDL


    End Function
    ''' <summary>
    ''' Writes the step caption for code II in the session language (1 English, 0 Spanish). Other
    ''' language values or codes leave the caption as it was, while the secondary progress line is
    ''' always cleared.
    ''' </summary>
    Private Sub Info(ByRef II As Integer)
        With Estr
            '--- delete info ---------------
            Select Case .Sesion.Idioma
                Case 1 'Ing
                    Select Case II
                        Case 1 : _p_info_0.Text = "Assambling the Stiffness matrix"
                        Case 2 : _p_info_0.Text = "Assambling the loads matrix"
                        Case 3 : _p_info_0.Text = "Solving the system (Forward)"
                        Case 4 : _p_info_0.Text = "Generating mobile unitary loads"
                        Case 5 : _p_info_0.Text = "Solving the Influence Line diagram"
                        Case 6 : _p_info_0.Text = "Solving the system (Backward)"
                        Case 11 : _p_info_0.Text = "Stiffness Matrix to disk"
                        Case 12 : _p_info_0.Text = "Reactions"
                        Case 13 : _p_info_0.Text = "Equilibrium"
                    End Select
                Case 0 'Esp
                    Select Case II
                        Case 1 : _p_info_0.Text = "Ensamblando la matriz de rigidez"
                        Case 2 : _p_info_0.Text = "Ensamblando la matriz de cargas"
                        Case 3 : _p_info_0.Text = "Resolviendo el sistema de ecuaciones (Triangulación)"
                        Case 4 : _p_info_0.Text = "Generando sistema de cargas moviles unidad"
                        Case 5 : _p_info_0.Text = "Calculando el diagrama de la Linea de Influencia"
                        Case 6 : _p_info_0.Text = "Resolviendo el sistema de ecuaciones (Sustitución)"
                        Case 11 : _p_info_0.Text = "Guardando copia de matriz en disco"
                        Case 12 : _p_info_0.Text = "Calculando reacciones"
                        Case 13 : _p_info_0.Text = "Equilibrio de nudos"
                    End Select
            End Select
        End With
        _p_info_1.Text = ""
    End Sub
    Private Sub b_cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only raises the flag and closes; Calcular and Calcular_Li stop at their next test of
    ''' cancelarCalculo.
    ''' </summary>
    Private Sub B_CANCELAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CANCELAR.Click
        Estr.cancelarCalculo = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes the states above n_Est, leaving ColEstados with n_Est entries. It counts downward so
    ''' that removing one state never shifts the index of a state still to be removed; when the
    ''' count is already n_Est or less, nothing happens.
    ''' </summary>
    Private Sub Anular_estados_li(ByRef n_Est As Integer)
        Dim i As Integer
        Dim II As Integer = Estr.ColEstados.Count
        For i = II To n_Est + 1 Step -1
            Estr.ColEstados.Remove(i, Estr)
        Next
    End Sub
    ''' <summary>
    ''' Returns True only after every step has run; a data stop, a cancellation or an exception
    ''' returns False.
    ''' </summary>
    Private Function Calcular() As Boolean
        Const Salir As Boolean = True
        Dim s As String = "Semi ancho banda"
        Try
            'mostrar reloj de arena
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim i As Integer
            Dim j As Integer
            Dim jj As Integer
            Dim n As Integer
            Dim nudo As Integer
            Dim NumEstados As Integer
            Dim gdlBanda As Integer                     'Ancho de Banda-1 del sistema
            ' The bandwidth is needed before KE can be dimensioned.
            gdlBanda = Semi_Ancho_Banda()
            s = "Dim. matrices"
            NumEstados = Estr.ColEstados.Count
            Dim ngdl = Estr.GDL
            ' One equation per degree of freedom, e.g. 10 nodes × GDL 6 = 60 equations.
            Dim dgl As Integer = ngdl * Estr.ColNudos.Count 'Nº de ecuaciones
            ' Row i and column j hold the load on equation i for state j; indices start at 1, so
            ' row 0 and column 0 are not filled by this method.
            Dim MatrizCargas(dgl + 1, NumEstados) As Double
            ' Banded storage: row i is equation i and column 1 holds its diagonal term (tested
            ' below). Each row has gdlBanda + ngdl - 1 further columns for the terms to its right.
            Dim KE(dgl, gdlBanda + ngdl - 1) As Double
            '---Comprobar datos
            s = "Compr. datos"
            ' Check_Data returns Salir only when a bar has zero length; material, section and load
            ' problems are listed but the calculation continues.
            If Check_Data() = Salir Then System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default : Exit Function
            Info(1)
            s = "Matriz rigidez"
            Estr.Stiff_3DFRAME(KE)
            Info(2)

            '---Condiciones de contorno
            s = "Cond. contorno"
            ' Boundary conditions act on both the stiffness and the load matrix before the
            ' diagonal is inspected.
            Supports(Estr, KE, MatrizCargas)
            ' A zero diagonal after the supports marks an unrestrained degree of freedom. Its node
            ' is the rounded-up quotient i / ngdl: with ngdl = 6, i = 12 gives node 2 and i = 13
            ' gives Fix(2.17) + 1 = node 3.
            For i = 1 To dgl    '(Proceso por columnas)
                If KE(i, 1) = 0 Then
                    If Fix(i / ngdl) = i / ngdl Then
                        nudo = (i / Estr.GDL)
                    Else
                        nudo = (Fix(i / ngdl) + 1)
                    End If
                    ' Caps the list at 1000 entries so a large unrestrained model does not flood
                    ' it.
                    If Me.l_error.Items.Count < 1000 Then
                        Me.l_error.Items.Add("Fije el grado de libertad " & Format(i) & " (Nudo " & nudo & ").")
                        Me.l_error.Items.Add("")
                    End If
                ElseIf KE(i, 1) < 0 Then
                    ' A negative diagonal is reported as possible buckling without stopping the
                    ' solve; this message is not capped.
                    Me.l_error.Items.Add("El elemento " & i.ToString & " de la diagonal de K es <0 (" & KE(i, 1).ToString & "): POSIBLE PANDEO")
                End If
            Next

            '---CARGAs!!! 
            '------A veces es necesario tener guardada la diagonal de k para     **red
            '-------dibujar apoyos.....
            s = "Cargas"
            ' Fills one column of MatrizCargas per state and reports progress in _p_info_1; a
            ' cancel during this step ends the calculation.
            Cargas(Estr, MatrizCargas, _p_info_1)
            If Estr.cancelarCalculo = True Then Exit Function
            '*****************************************************************
            Dim K_aux(dgl, NumEstados) As Double         'Matriz auxiliar de cargas
            'Salvar matriz cargas 
            For i = 1 To dgl
                For jj = 1 To NumEstados
                    K_aux(i, jj) = MatrizCargas(i, jj)
                Next
            Next
            '*****************************************************************
            Info(3)
            s = "Resolviendo el sistema"
            ' Solves the banded system for all states at once; cancellation is tested again
            ' afterwards.
            GAUSS_D(KE, MatrizCargas, gdlBanda, dgl, NumEstados, _p_info_1, l_error)
            If Estr.cancelarCalculo = True Then Exit Function
            '*************************************************************
            Info(12)
            s = "Reacciones"
            'Matriz KE Global de la estructura
            ReDim KE(dgl, gdlBanda + ngdl - 1)
            Estr.Stiff_3DFRAME(KE)
            Call Estr.C_CalcularReacciones(KE, MatrizCargas, K_aux, gdlBanda)
            System.Array.Clear(KE, 0, KE.Length)
            System.Array.Clear(K_aux, 0, K_aux.Length)
            'Calcular Fuerzas de equilibrio en nudos
            Info(13)
            s = "Movimientos"
            ' Movements are read from the solved MatrizCargas, and the internal forces are
            ' computed after them.
            Estr.CalculoMatricialMovimientos(MatrizCargas, NumEstados)
            s = "Esfuerzos"

            Estr.CalculoMatricialEsfuerzos(NumEstados)

            Dim numerrores As Integer
            s = "Equilibrio"
            Dim CadenaDesequilibrios As String = "" 'debe declararse antes de llamar a la función
            ' The string is filled with imbalance messages separated by vbLf.
            Estr.C_ComprobarEquilibrioNudos(CadenaDesequilibrios)
            numerrores = 0
            ' Each pass lists one entry taken by VCad with vbLf as separator. The loop ends when
            ' the string becomes empty or after 501 entries.
            Do While Not CadenaDesequilibrios = ""
                numerrores += 1
                l_error.Items.Add(EVROLIN.Datos.VCad(CadenaDesequilibrios, vbLf))
                If (numerrores > 500) Then Exit Do
            Loop
            '**************************************************************************************
            s = "Esf. externos"
            ' Each state then reads its own force results through LeeArchivoEsfuerzos.
            For i = 1 To NumEstados
                Estr.ColEstados.Item(i).LeeArchivoEsfuerzos(Estr)

            Next

            Calcular = True
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Influence lines work by appending temporary unit-load states to ColEstados for each selected
    ''' bar. Those states are solved together and turned into the diagram by Calc_Diagram_LI, then
    ''' removed again by Anular_estados_li. Only the appended states enter the load matrix and the
    ''' solve.
    ''' </summary>
    Private Sub Calcular_Li(UsarDirLocal As Boolean, Direccion_xyz_123 As Integer)
        Const Salir As Boolean = True        'Prepara el estado de Salir
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor 'mostrar reloj de arena
            Estr.ColBarras.CalcularAlineaciones(Estr)
            Dim i As Integer
            Dim j As Integer
            Dim n As Integer
            Dim nudo As Integer
            Dim ini_Estados_Li As Integer 'El estado a partir del cual ya no se deben 
            Dim gdlBanda As Integer       'Ancho de Banda-1 del sistema
            Dim MatrizCargas(,) As Double
            Dim KE(,) As Double

            Dim nBarrasSeleccionadas As Integer = 0
            For i = 1 To Estr.ColBarras.Count
                If Estr.ColBarras.Item(i).Selected Then
                    nBarrasSeleccionadas += 1
                End If
            Next
            'Info LÍNEAS DE INFLUENCIA
            Info(4)
            'RECORRER BARRAS o 1/2 barras    
            'Memo estado actual para borrar
            'posteriormente los estados de l.I.
            ini_Estados_Li = Estr.ColEstados.Count
            'Generar vector-carga con combinaciones (2*GDL)
            For i = 1 To Estr.ColBarras.Count
                If Estr.ColBarras.Item(i).Selected Then
                    ' Appends the unit-load states for bar i along the requested local or global
                    ' direction.
                    Call Generar_Cargas_LI(Estr, i, UsarDirLocal, Direccion_xyz_123)
                End If
            Next
            '------------------------------------------------
            '1.- Condiciones de contorno
            gdlBanda = Semi_Ancho_Banda()
            Dim dgl = Estr.GDL * Estr.ColNudos.Count
            ' One load column per generated state, e.g. 5 existing and 20 generated states give
            ' columns up to 21.
            ReDim MatrizCargas(dgl + 1, Estr.ColEstados.Count - ini_Estados_Li + 1)
            ReDim KE(dgl, gdlBanda + Estr.GDL - 1)
            ' On a zero-length bar the generated states are removed before leaving, so ColEstados
            ' returns to its previous content.
            If (Check_Data = Salir) Then System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default : Anular_estados_li(ini_Estados_Li) : Exit Sub
            'Matriz de rigidez
            Info(1)
            Estr.Stiff_3DFRAME(KE)
            Info(2)
            Supports(Estr, KE, MatrizCargas)
            ' Same unrestrained-freedom report as in Calcular, with the same rounded-up node
            ' number, but without the 1000-entry cap or the negative-diagonal test.
            For i = 1 To dgl    '(Proceso por columnas)
                If (KE(i, 1) = 0) Then
                    If Fix(i / Estr.GDL) = i / Estr.GDL Then
                        nudo = (i / Estr.GDL)
                    Else
                        nudo = (Fix(i / Estr.GDL) + 1)
                    End If
                    l_error.Items.Add("Fije el grado de libertad " & Format(i) & " (Nudo " & nudo & ").")
                    l_error.Items.Add("")
                End If
            Next

            'RECORRER estados en oposición a Li
            For n = ini_Estados_Li + 1 To Estr.ColEstados.Count
                ' Progress counts generated states only, e.g. "1 / 20" for the first of 20.
                _p_info_1.Text = Format(n - ini_Estados_Li) & " / " & Format(Estr.ColEstados.Count - ini_Estados_Li)
                ' Fills the column of generated state n, offset by ini_Estados_Li so that column
                ' numbering starts at 1.
                Call CARGAS_EQ_LI(Estr, MatrizCargas, n, ini_Estados_Li)
                ' A cancel stops filling loads, and the two blocks below then skip the solve and
                ' the results.
                If Estr.cancelarCalculo = True Then Exit For
            Next
            If Estr.cancelarCalculo = False Then
                Info(3)
                'Pasar a disco la K y resolver la matriz de cargas
                Call GAUSS(KE, MatrizCargas, gdlBanda, dgl, Estr.ColEstados.Count - ini_Estados_Li, _p_info_1, l_error)
            End If
            '------------------------------------------------
            'MOVIMIENTOS
            If Estr.cancelarCalculo = False Then
                Estr.CalculoMatricialMovimientos(MatrizCargas, Estr.ColEstados.Count - ini_Estados_Li)
                'ESFUERZOS-------------------------
                Estr.CalculoMatricialEsfuerzos(Estr.ColEstados.Count - ini_Estados_Li)
                Info(5)
                ' Builds the diagram for the law, bar and distance stored in Estr, using the
                ' states after ini_Estados_Li.
                Calc_Diagram_LI(Estr, Estr.LeyActual, Estr.LI_Barra, Estr.LI_Distancia, ini_Estados_Li)
            End If
            ' Runs whether or not the run was cancelled, so the temporary states are removed once
            ' the steps above finish without an exception.
            Anular_estados_li(ini_Estados_Li)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")

        End Try

    End Sub
    ''' <summary>
    ''' Returns True only when some bar has zero length, which callers treat as a stop. All other
    ''' findings are listed, or fixed after asking the user, and the function then returns False.
    ''' </summary>
    Private Function Check_Data() As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim L As Double
        _p_info_0.Text = "Comprobando datos barras, materiales y secciones"
        ' Alignments are refreshed before the bar data is inspected.
        Estr.ColBarras.CalcularAlineaciones(Estr)
        With Estr
            For i = 1 To .ColBarras.Count
                With .ColBarras.Item(i)
                    If .L = 0 Then
                        Check_Data = True
                        If l_error.Items.Count < 1000 Then
                            l_error.Items.Add("Barra " & i & ": L=0")
                            l_error.Items.Add("")
                        End If
                    End If

                    ' Material(Estr) gives the material in effect for the bar; 0 or a number
                    ' beyond the material list is reported.
                    Dim m = .Material(Me.Estr)
                    If (m = 0) Or (m > Estr.ColSeccion.Materiales.Count) Then
                        If l_error.Items.Count < 1000 Then
                            l_error.Items.Add(" MATERIAL incorrecto para la barra " & i)
                            l_error.Items.Add("")
                        End If
                    End If
                    If (.Seccion = 0) Or (.Seccion > Estr.ColSeccion.Count) Then
                        If l_error.Items.Count < 1000 Then
                            l_error.Items.Add(" SECCION incorrecta para la barra " & i)
                            l_error.Items.Add("")
                        End If
                    End If
                End With
            Next
            With Estr
                _p_info_0.Text = "Comprobando datos acciones"
                'CARGAS>longitud barras
                For i = 1 To .ColEstados.Count
                    ' Reset for each state, so the user is asked at most once per state and the
                    ' answer applies to all its bar loads.
                    Dim resp As MsgBoxResult = 0
                    With .ColEstados.Item(i)
                        For j = 1 To .ColCargasBarra.Count
                            With .ColCargasBarra.Item(j)
                                Dim nBarra As Integer = .Barra
                                'Solución para no estropear la introducción de cargas al introducciré desde el FichaCarga 
                                '(En la DLLs). Obsérverve que en las cargas lineales l1 y l2 se guarden en String   
                                If .L1 < 0 Then
                                    If resp = 0 Then
                                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                                        resp = MsgBox("ESTADO " & i & vbNewLine &
                                                    "Hay cargas que sobresalen de las barras." & vbNewLine &
                                                    "¿Desea que el programa ponga las cargas equivalentes en los nudos?",
                                                    MsgBoxStyle.YesNo)
                                    End If
                                    If resp = vbYes Then
                                        l_error.Items.Add(Estr.ReemplazarCargasLargasPorEquivEnNudos(i) & " acciones en nudos generadas. Estado " & i)
                                    Else
                                        l_error.Items.Add("Cargas en barras mal introducidas.Estado:" & i & " Barra:" & nBarra)
                                    End If
                                    .sL1 = "0"
                                End If
                                L = Estr.ColBarras.Item(nBarra).L
                                ' A load that reaches beyond the bar end by more than 0.00001
                                ' raises the same question. In either case its start is moved to L
                                ' - L2 so it ends at the bar end: L = 5, L1 = 2, L2 = 4 gives sL1
                                ' "1", and a start that then reads below 0 becomes "0".
                                If .L1 + .L2 > L Then
                                    If Math.Abs(.L1 + .L2 - L) > 0.00001 Then
                                        If resp = 0 Then
                                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                                            resp = MsgBox("ESTADO " & i & vbNewLine &
                                                        "Hay cargas que sobresalen de las barras." & vbNewLine &
                                                        "¿Desea que el programa ponga las cargas equivalentes en los nudos?",
                                                        MsgBoxStyle.YesNo)
                                        End If
                                        If resp = vbYes Then
                                            l_error.Items.Add(Estr.ReemplazarCargasLargasPorEquivEnNudos(i) & " acciones en nudos generadas. Estado " & i)
                                        Else
                                            l_error.Items.Add("Cargas en barras mal introducidas.Estado:" & i & " Barra:" & nBarra)
                                        End If
                                    End If
                                    .sL1 = Format(L - .L2)
                                    If .L1 < 0 Then
                                        .sL1 = "0"
                                    End If
                                End If
                            End With
                        Next
                    End With
                Next
                _p_info_0.Text = "Comprobando datos posibles acciones duplicadas"

                'CARGAS DUPLICADAS***************************************************************
                For Each Es As CEstado In .ColEstados
                    With Es
                        For i = 1 To .ColCargasNudo.Count
                            For j = i + 1 To .ColCargasNudo.Count
                                ' Node loads count as repeated when node, direction and value all
                                ' match.
                                If .ColCargasNudo.Item(j).Nudo = .ColCargasNudo.Item(i).Nudo Then
                                    If .ColCargasNudo.Item(j).Direccion = .ColCargasNudo.Item(i).Direccion Then
                                        If .ColCargasNudo.Item(j).Carga = .ColCargasNudo.Item(i).Carga Then
                                            l_error.Items.Add("Carga repetida: Estado:" & .Nombre & " Nudo:" & .ColCargasNudo.Item(i).Nudo)
                                        End If
                                    End If
                                End If
                            Next j
                        Next i
                        'BARRAS************************************************************************
                        For i = 1 To .ColCargasBarra.Count
                            Dim cargaI As CCargaBarra = .ColCargasBarra.Item(i)
                            For j = i + 1 To .ColCargasBarra.Count
                                Dim cargaJ As CCargaBarra = .ColCargasBarra.Item(j)
                                ' Bar loads count as repeated only when every compared field
                                ' matches, including positions and Fpret.
                                If cargaJ.Barra = cargaI.Barra Then
                                    If cargaJ.Tipo = cargaI.Tipo Then
                                        If cargaJ.Direccion = cargaI.Direccion Then
                                            If cargaJ.V1 = cargaI.V1 Then
                                                If cargaJ.V2 = cargaI.V2 Then
                                                    If cargaJ.L1 = cargaI.L1 Then
                                                        If cargaJ.L2 = cargaI.L2 Then
                                                            If cargaJ.Fpret = cargaI.Fpret Then
                                                                l_error.Items.Add("Carga repetida: Estado:" & .Nombre & " barra:" & .ColCargasBarra.Item(i).Barra)
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        Next
                    End With
                Next
            End With
        End With 'estr
        ' Its result is ignored; its warnings appear as message boxes, not in l_error.
        ComprobarDiafragmas()
        _p_info_0.Text = ""

    End Function
#Region "Atajo para refrescar pantalla"
    ''' <summary>
    ''' Repaints the label immediately, since the calculation holds the UI thread and would
    ''' otherwise delay painting until it ends.
    ''' </summary>
    Private Sub _p_info_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p_info_0.TextChanged
        _p_info_0.Refresh()
    End Sub
    Private Sub _p_info_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _p_info_1.TextChanged
        _p_info_1.Refresh()
    End Sub
#End Region

    ''' <summary>
    ''' Shows, in a message box, the usual causes of a mechanism (unrestrained freedoms) and how to
    ''' remove each one.
    ''' </summary>
    Private Sub BMecanismo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMecanismo.Click
        Try
            Dim s As String
            s = "Los mecanismos suponen que la esructura o una parte de ella se pueden desplazar indefinidamente. Principalmente se evitarán dando las condiciones de contorno necesarias." & vbLf & vbLf

            s = s & "1.- Mecanismo local al girar barras sobre su propio eje." & vbLf
            s = s & "SOLUCION: Asignar J>0 en la sección. (Con J muy pequeño se simula resistencia a torsión casi nula pero evitando el mecanismo). Fije las condiciones de contorno necesarias." & vbLf & vbLf

            s = s & "2.- Mecanismo global en estructuras planas calculadas como espaciales." & vbLf
            s = s & "Se produce mecanismo al moverse fuera de su plano." & vbLf
            s = s & "SOLUCION: Fijar movimientos en el plano dado. Menú-Calcular-Preferencias" & vbLf & vbLf

            s = s & "3.- La estructura es realmente un mecanismo." & vbLf
            s = s & "SOLUCION: Introduzca las condiciones de contorno necesarias." & vbLf & vbLf

            s = s & "4.- Materiales o secciones mal definidos o mal asignados." & vbLf
            s = s & "SOLUCION: Compruebe las propiedades de las barras." & vbLf & vbLf

            s = s & "5.- Demasiadas rótulas en extremos de barras en un nudo." & vbLf
            s = s & "El nº máximos de rótulas alrededor de un nudo es el nº de barras que llegan a él menos uno." & vbLf
            s = s & "SOLUCION: Quite una de las rótulas." & vbLf & vbLf
            MsgBox(s, MsgBoxStyle.OkOnly, Me.BMecanismo.Text)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")

        End Try

    End Sub

    ''' <summary>
    ''' Bound to BCopiar: copies a header followed by every l_error entry, one per line, to the
    ''' clipboard and confirms with "OK".
    ''' </summary>
    Private Sub BImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCopiar.Click
        Try
            Dim s As String
            s = "——————————————————————————————"
            s += vbNewLine & "           STR                "
            s += vbNewLine & "    Errores en cálculo        "
            s += vbNewLine & "——————————————————————————————"
            s += vbNewLine & ""
            s += vbNewLine & ""
            ' Every entry is read as a String, which holds because only text is added to the list.
            For Each Entrada As String In Me.l_error.Items
                s += vbNewLine & Entrada
            Next
            MITEVEX.Sistema.CopiarTexto(s)
            MITEVEX.Util.DarMensaje("OK")

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")

        End Try

    End Sub
End Class
