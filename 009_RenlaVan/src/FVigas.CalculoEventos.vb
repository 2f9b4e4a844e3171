Option Strict Off
Option Explicit On

''' <summary>
''' Vigas a flexión simple: lectura del archivo de esfuerzos que escribe STR (.FLX), cálculo de la
''' armadura punto a punto, dibujo del alzado, leyes y despiece, medición, DXF e impresión.
''' </summary>
Partial Public Class FVigas

#Region "Tipos y variables"

    ''' <summary>
    ''' Una barra (elemento) de la estructura leída: geometría y envolvente de esfuerzos en sus
    ''' puntos (índices 1 a NPuntos, abscisa Cxp desde el nudo inicial, m).
    ''' </summary>
    Private Class Barra
        ''' <summary>
        ''' Number of the member in the STR file. It can differ from the position of the member in
        ''' Barras.
        ''' </summary>
        Public Numero As Integer
        Public Nombre As String = ""
        Public Nudo1 As Integer
        Public Nudo2 As Integer
        Public NSeccion As Integer
        Public Ancho As Double
        Public Canto As Double
        Public L As Double
        Public NPuntos As Integer
        ''' <summary>
        ''' Abscissa of each point, local to the member, in the order the rows were read.
        ''' EsfuerzosEnPunto expects these values to increase.
        ''' </summary>
        Public Cxp() As Double
        Public MdpMax() As Double
        Public MdpMin() As Double
        Public QdpMax() As Double
        Public QdPMin() As Double
        Public AsInf() As Double
        Public AsSup() As Double

        ''' <summary>
        ''' All arrays are sized together with bound N, so index 0 is spare and the data use 1 to N.
        ''' Redimensionar(0) therefore means no points.
        ''' </summary>
        Public Sub Redimensionar(ByVal N As Integer)
            NPuntos = N
            ReDim Cxp(N) : ReDim MdpMax(N) : ReDim MdpMin(N) : ReDim QdpMax(N) : ReDim QdPMin(N)
            ReDim AsInf(N) : ReDim AsSup(N)
        End Sub
    End Class

    ''' <summary>Evita que Calc_Viga se ejecute dentro de sí mismo.</summary>
    Private _CalculandoViga As Boolean
    ''' <summary>True tras pulsar Calcular; hasta entonces el dibujo queda vacío.</summary>
    Private _Calculado As Boolean
    ''' <summary>Abscisa (m, desde el inicio de la viga) del punto del que se muestran los esfuerzos.</summary>
    Private _XPunto As Double
    ''' <summary>
    ''' The printer settings are kept for the life of the form, so the choice made from the
    ''' Impresora menu also applies to later prints.
    ''' </summary>
    Private _ImpresoraVigas As Drawing.Printing.PrinterSettings
    ''' <summary>Último dibujo de la viga, y su desplazamiento mientras se arrastra con la mano.</summary>
    Private _Imagen As Bitmap
    ''' <summary>
    ''' Pixel offset applied to _Imagen in Paint while the view is dragged. MouseUp moves it into
    ''' the view origin and resets it to zero.
    ''' </summary>
    Private _DespX, _DespY As Single

#End Region

#Region "Lectura del archivo"

    ''' <summary>
    ''' Lee el archivo de armado que escribe STR (ClEstructura.Archivo.CrearArchivoArmadoFLX):
    ''' cabecera con N_POINTS, N_GROUPS y N_MEMBERS; tabla de barras (MEMBER L NODE1 NODE2 SECTION
    ''' NAME ...); tabla de esfuerzos por punto (MEMBER X MMAX MMIN QMAX QMIN); tabla de grupos (GROUP
    ''' MEMBER) y, detrás, las secciones en el formato de JaldaFen. Los decimales van con punto.
    ''' </summary>
    Private Function LeerArchivo(ByVal Archivo As String) As Boolean
        Try
            If Not IO.File.Exists(Archivo) Then
                MsgBox("No existe el archivo: " & Archivo)
                Return False
            End If
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Lineas() As String = IO.File.ReadAllLines(Archivo)
            ' Current table: 0 before any table header, 1 for members, 2 for forces, 3 for groups.
            ' It decides how each data line is parsed.
            Dim Tabla As Integer = 0
            Dim Lista As New List(Of Barra)
            Dim Grupos As New List(Of Integer())
            ' This is reset here and later raised to the largest point count actually read if that
            ' count exceeds the header value.
            Num_Max_Puntos = 0

            For Each Linea As String In Lineas
                Dim T As String = Linea.Trim
                If T = "" Then Continue For
                ' Lines starting with an asterisk are skipped until a table has been seen. After
                ' that, the first such line ends the loop and leaves the rest of the file to
                ' JaldaFen.
                If T.StartsWith("*") Then
                    ' Lo que sigue a otra cabecera (secciones y materiales) lo lee JaldaFen.
                    If Tabla > 0 Then Exit For
                    Continue For
                End If
                If T.StartsWith(">") Then
                    ' The header text after the ">" is upper-cased, so the keyword tests below
                    ' ignore case.
                    Dim Cab As String = T.Substring(1).Trim.ToUpper
                    If Cab.StartsWith("N_POINTS") Then
                        ' Val reads the number after "=", so ">N_POINTS = 25" gives 25.
                        Num_Max_Puntos = CInt(Val(Cab.Substring(Cab.IndexOf("=") + 1)))
                    ElseIf Cab.Contains("NODE1") Then
                        Tabla = 1
                    ElseIf Cab.Contains("MMAX") Then
                        Tabla = 2
                    ElseIf Cab.StartsWith("GROUP") Then
                        Tabla = 3
                    End If
                    Continue For
                End If

                ' Splitting on spaces and tabs with empty entries removed makes any run of blanks
                ' a single separator.
                Dim Campos() As String = T.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
                Select Case Tabla
                    Case 1
                        ' Member rows with fewer than five fields are skipped without a message.
                        If Campos.Length < 5 Then Continue For
                        Dim B As New Barra
                        B.Numero = CInt(Val(Campos(0)))
                        B.L = Val(Campos(1))
                        B.Nudo1 = CInt(Val(Campos(2)))
                        B.Nudo2 = CInt(Val(Campos(3)))
                        B.NSeccion = CInt(Val(Campos(4)))
                        ' Fields are separated by blanks, so names carry underscores in the file,
                        ' and these are turned back into spaces.
                        If Campos.Length > 5 Then B.Nombre = Campos(5).Replace("_", " ")
                        B.Redimensionar(0)
                        Lista.Add(B)
                    Case 2
                        If Campos.Length < 6 Then Continue For
                        Dim Num As Integer = CInt(Val(Campos(0)))
                        ' Force rows are matched to members by STR number. Rows for unknown
                        ' members are dropped, so the member table has to come before the force
                        ' table.
                        Dim B As Barra = Lista.Find(Function(x) x.Numero = Num)
                        If B Is Nothing Then Continue For
                        ' Each force row grows every array of its member by one and keeps the
                        ' earlier values, so the points keep file order starting at index 1.
                        Dim N As Integer = B.NPuntos + 1
                        ReDim Preserve B.Cxp(N) : ReDim Preserve B.MdpMax(N) : ReDim Preserve B.MdpMin(N)
                        ReDim Preserve B.QdpMax(N) : ReDim Preserve B.QdPMin(N)
                        ReDim Preserve B.AsInf(N) : ReDim Preserve B.AsSup(N)
                        B.NPuntos = N
                        B.Cxp(N) = Val(Campos(1))
                        B.MdpMax(N) = Val(Campos(2))
                        B.MdpMin(N) = Val(Campos(3))
                        B.QdpMax(N) = Val(Campos(4))
                        B.QdPMin(N) = Val(Campos(5))
                    Case 3
                        If Campos.Length < 2 Then Continue For
                        ' Each pair stores the group number and the STR number of a member.
                        Grupos.Add(New Integer() {CInt(Val(Campos(0))), CInt(Val(Campos(1)))})
                End Select
            Next

            ' A file with no members returns False and leaves the previously loaded structure in
            ' place.
            If Lista.Count = 0 Then
                MsgBox("El archivo no contiene barras: " & Archivo)
                Return False
            End If

            'Secciones (y sus materiales) escritas detrás de los esfuerzos
            Secciones = New JaldaFen.ColSecciones(gl_OmitirHA)
            Secciones.LeerArchivo(Archivo)

            NBarras = Lista.Count
            ' Barras is 1-based and index 0 stays empty.
            ReDim Barras(NBarras)
            For I As Integer = 1 To NBarras
                Barras(I) = Lista(I - 1)
                If Barras(I).NPuntos > Num_Max_Puntos Then Num_Max_Puntos = Barras(I).NPuntos
                ' A member whose section number is out of range keeps width and depth 0.
                If Barras(I).NSeccion >= 1 And Barras(I).NSeccion <= Secciones.Count Then
                    Barras(I).Ancho = Secciones(Barras(I).NSeccion).AnchoMax()
                    Barras(I).Canto = Secciones(Barras(I).NSeccion).CantoMax()
                End If
            Next

            'Grupos de barras alineadas
            NGrupos = 0
            For Each G As Integer() In Grupos
                ' NGrupos is the highest group number read, not the count of distinct groups.
                ' Numbers that never appear get zero members.
                NGrupos = Math.Max(NGrupos, G(0))
            Next
            ReDim N_B_GR(NGrupos)
            ReDim Barra_GR(NGrupos, NBarras)
            For Each G As Integer() In Grupos
                ' Group numbers below 1 are ignored. Each group holds at most NBarras members,
                ' which is the second bound of Barra_GR, and extra rows are dropped.
                If G(0) >= 1 AndAlso N_B_GR(G(0)) < NBarras Then
                    N_B_GR(G(0)) += 1
                    ' The stored value is the STR member number, not the index.
                    ' BarrasSeleccionadas converts it with DimeIndice.
                    Barra_GR(G(0), N_B_GR(G(0))) = G(1)
                End If
            Next

            ArchivoArmado = Archivo
            Me.Text = "Elementos a flexión simple - " & IO.Path.GetFileName(Archivo)
            LNBarras.Text = NBarras.ToString
            LNGrupos.Text = NGrupos.ToString
            ' Checking a radio button fires o_t_sel_CheckedChanged, which calls MostrarBarra and
            ' Redibujar. Group mode is chosen whenever groups exist.
            If NGrupos > 0 Then o_t_sel_0.Checked = True Else o_t_sel_1.Checked = True
            TBarra.Text = "1"
            ' The result is cleared so the drawing stays empty until Calcular runs on the new
            ' data.
            _Calculado = False
            MostrarBarra()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        Finally
            ' Finally restores the cursor on every exit, including the early returns.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>Posición en Barras de la barra con ese número de STR; 0 si no está.</summary>
    Private Function DimeIndice(ByVal Numero As Integer) As Integer
        ' This is a linear search over the members in reading order and returns the first match.
        For I As Integer = 1 To NBarras
            If Barras(I).Numero = Numero Then Return I
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Índices en Barras de los elementos elegidos (una barra o las de un grupo), en orden.
    ''' </summary>
    Private Function BarrasSeleccionadas() As List(Of Integer)
        Dim L As New List(Of Integer)
        Dim N As Integer = TBarra.Text.A_Integer(False)
        ' In group mode the members come in the order of the group table, not by position along
        ' the beam. Numbers not found among the members are skipped.
        If o_t_sel_0.Checked Then
            If N >= 1 And N <= NGrupos Then
                For I As Integer = 1 To N_B_GR(N)
                    Dim K As Integer = DimeIndice(Barra_GR(N, I))
                    If K > 0 Then L.Add(K)
                Next
            End If
        ElseIf N >= 1 And N <= NBarras Then
            L.Add(N)
        End If
        ' An empty list means nothing is selected, and every caller checks for that.
        Return L
    End Function

    ''' <summary>Rellena los datos de la barra o grupo elegido (nudos y longitud).</summary>
    Private Sub MostrarBarra()
        Try
            Dim L As List(Of Integer) = BarrasSeleccionadas()
            If L.Count = 0 Then
                LNudoIni.Text = "" : LNudoFin.Text = "" : P_L.Text = "" : L_IB.Text = "" : LNumBarra.Text = ""
                Exit Sub
            End If
            ' The length is the sum of the member lengths, so members of 4.5 and 6 m show 10.50.
            Dim Longitud As Double = 0
            For Each K As Integer In L
                Longitud += Barras(K).L
            Next
            LNudoIni.Text = Barras(L(0)).Nudo1.ToString
            ' The start node comes from the first member and the end node from the last, so the
            ' group is read as consecutive members.
            LNudoFin.Text = Barras(L(L.Count - 1)).Nudo2.ToString
            P_L.Text = Format(Longitud, "0.00")
            L_IB.Text = Barras(L(0)).Nombre
            ' The STR numbers are joined with commas, for example "12,13,14".
            LNumBarra.Text = String.Join(",", L.ConvertAll(Function(K) Barras(K).Numero.ToString))
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Cálculo"

    ''' <summary>
    ''' Longitudes de anclaje recto, en patilla (0,7 lb, no menos de 10Ø ni 15 cm) y de solape
    ''' (α = 1,8: hasta el 50 % de barras solapadas) de las armaduras superior e inferior, en cm,
    ''' según su posición de adherencia (EHE-08 art. 69.5).
    ''' </summary>
    Private Sub Ancl_Sola()
        Try
            If EHE_Mat Is Nothing Then Exit Sub
            Dim DSup As Double = CoDSuperior.Text.A_Double(False)
            Dim DInf As Double = t_d_1.Text.A_Double(False)
            l_d_0.Text = CoDSuperior.Text
            l_d_1.Text = t_d_1.Text
            ' Bond position 2 is used for the top bars when o_adh_1 is checked and for the bottom
            ' bars when o_adh_2 is checked. Otherwise position 1 is used.
            Dim PosSup As Integer = If(o_adh_1.Checked, 2, 1)
            Dim PosInf As Integer = If(o_adh_2.Checked, 2, 1)
            Dim LbSup As Double = EHE08.Anclajes.LongitudAnclajeRecto(DSup, EHE_Mat, PosSup)
            Dim LbInf As Double = EHE08.Anclajes.LongitudAnclajeRecto(DInf, EHE_Mat, PosInf)
            Dim Alfa As Double = EHE08.Anclajes.AlfaSolape(1, 50, False)
            p_anc_0.Text = Format(LbSup, "0")
            p_anc_1.Text = Format(LbInf, "0")
            ' The hook length is max(0.7·lb, Ø, 15) in cm. Ø is in mm, so its value equals 10Ø in
            ' cm. With lb = 50 and Ø16 this gives 35. With lb = 30 and Ø25 it gives 25.
            p_anc_2.Text = Format(Math.Max(0.7 * LbSup, Math.Max(DSup, 15)), "0")
            p_anc_3.Text = Format(Math.Max(0.7 * LbInf, Math.Max(DInf, 15)), "0")
            ' The lap length is Alfa times the straight anchorage length of the same face.
            p_sola_0.Text = Format(Alfa * LbSup, "0")
            p_sola_1.Text = Format(Alfa * LbInf, "0")
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Número máximo de barras por fila en el ancho de la viga, para la armadura superior
    ''' (p_red_0) y la inferior (p_red_1).
    ''' </summary>
    Private Sub n_red_fila222(ByVal Ancho As Double, ByVal Canto As Double)
        Try
            Dim DSup As Double = CoDSuperior.Text.A_Double(False)
            Dim DInf As Double = t_d_1.Text.A_Double(False)
            Dim DCerco As Double = CoDCercos.Text.A_Double(False)
            ' The count per row depends on the beam width, the bar diameter and the stirrup
            ' diameter.
            p_red_0.Text = EHE_Mat.Hormigon.DimeNumeroRedondosFila(Ancho, DSup, DCerco).ToString
            p_red_1.Text = EHE_Mat.Hormigon.DimeNumeroRedondosFila(Ancho, DInf, DCerco).ToString
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Suma a la medición el volumen de hormigón (m³) y el encofrado de fondo y laterales (m²) de
    ''' una barra de longitud L.
    ''' </summary>
    Private Sub DimeMedicion(ByVal Seccion As JaldaFen.ClSeccion, ByVal L As Double, ByRef Volumen As Double, ByRef Encofrado As Double)
        ' The results are added to the ByRef totals, so the caller must start them at zero. A 0.30
        ' × 0.50 section over 5 m adds 0.75 m³ and (0.30 + 2 × 0.50) × 5 = 6.5 m² of formwork.
        Volumen += Seccion.A * L
        Encofrado += (Seccion.AnchoMax() + 2 * Seccion.CantoMax()) * L
    End Sub

    ''' <summary>
    ''' Armadura de flexión de un punto con los momentos máximo y mínimo (EHE08.ELU.Flexion):
    ''' barras y áreas inferior (tracción) y superior (compresión o momento negativo).
    ''' </summary>
    Private Sub Calc_Punto(ByRef YY As EHE08.ELU.Flexion, ByVal NSeccion As Integer, ByVal QdMax As Double, ByVal QdMin As Double,
                           ByVal MdMax As Double, ByVal MdMin As Double, ByRef Codigo_D As Double,
                           ByRef NRedTrac As Integer, ByRef NRedComp As Integer, ByRef A_Inf As Double, ByRef A_Sup As Double)
        Try
            Dim NInf, NSup As Integer
            Dim AsInf, AsSup, CantoUtil, DComp As Double
            ' The minimum bottom bar count is set on YY only when it is positive. Because YY is
            ' shared, the setting stays for the later points computed with it.
            If TNRedMinInf.Text.A_Integer(False) > 0 Then YY.NMinRedondos = TNRedMinInf.Text.A_Integer(False)
            YY.CalculaSeccion(MdMax, MdMin, NInf, NSup, AsInf, AsSup, CantoUtil, DComp)
            ' The top minimum raises only the bar count, not A_Sup. A computed count of 0 with a
            ' minimum of 2 returns 2 bars and the computed area.
            NSup = Math.Max(NSup, TNRedMinSup.Text.A_Integer(False))
            NRedTrac = NInf
            NRedComp = NSup
            A_Inf = AsInf
            A_Sup = AsSup
            ' If an exception occurs, the ByRef outputs keep the values they had before the call.
            Codigo_D = DComp
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Separación de cercos (cm) para el cortante V (kN) con la armadura longitudinal AsL (cm²)
    ''' (EHE08.ELU.Cortante). Devuelve -1 si el cortante agota las bielas (Vd > Vu1).
    ''' </summary>
    Private Function Separacion_CERCOS(ByVal Seccion As JaldaFen.ClSeccion, ByVal V As Double, ByVal AsL As Double, ByRef AAlfa As Double) As Double
        Try
            Dim DCerco As Double = CoDCercos.Text.A_Double(False)
            ' There are two branches per stirrup, with at least one stirrup, so "2" gives 4
            ' branches and an empty box gives 2.
            Dim NRamas As Integer = Math.Max(CoNCercos.Text.A_Integer(False), 1) * 2
            Dim Vu1, SFinal As Double
            ' The effective depth is the total depth minus 0.05 m.
            Dim d As Double = Seccion.CantoMax() - 0.05
            If Not EHE08.ELU.Cortante.Calcular(Seccion.AnchoMax(), d, V, 0, EHE_Mat, z_Situacion, AsL, True, False, DCerco, NRamas,
                                               TipoElemento:=z_TipoElemento, EnTon:=OUds_1.Checked, RespVu1:=Vu1,
                                               RespSFinal:=SFinal, RespAAlfaFinal:=AAlfa) Then Return -1
            ' The shear is multiplied by gl_g when OUds_1 is checked, the same factor
            ' MostrarCalculoSeccion applies to the moments, before it is compared with Vu1.
            If V * If(OUds_1.Checked, gl_g, 1) > Vu1 Then Return -1
            Return SFinal
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            ' An exception also returns -1, so callers cannot tell it apart from crushed struts.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Esfuerzos de la barra o grupo elegido en la abscisa X (m desde el inicio), interpolados
    ''' entre los puntos leídos. Devuelve la barra y la abscisa local.
    ''' </summary>
    Private Function EsfuerzosEnPunto(ByVal X As Double, ByRef MMax As Double, ByRef MMin As Double, ByRef QMax As Double, ByRef QMin As Double,
                                      ByRef K As Integer, ByRef XLocal As Double) As Boolean
        Dim L As List(Of Integer) = BarrasSeleccionadas()
        Dim Ini As Double = 0
        For Each Kb As Integer In L
            Dim B As Barra = Barras(Kb)
            ' Start positions are accumulated, and the first member whose end reaches X is chosen.
            ' The last member also takes any X beyond the total length. With members of 4 and 6 m,
            ' X = 7 gives the second member with XLocal 3, and X = 12 gives XLocal 6.
            If X <= Ini + B.L OrElse Kb = L(L.Count - 1) Then
                XLocal = Math.Max(0, Math.Min(X - Ini, B.L))
                K = Kb
                ' A member without points returns False, but K and XLocal are already set.
                If B.NPuntos = 0 Then Return False
                For R As Integer = 1 To B.NPuntos
                    ' This finds the first point whose next point lies at or beyond XLocal and
                    ' interpolates linearly between the two. With Cxp 0, 2, 4 and XLocal 3, R is
                    ' 2, R2 is 3 and F is 0.5.
                    If R = B.NPuntos OrElse B.Cxp(R + 1) >= XLocal Then
                        Dim R2 As Integer = Math.Min(R + 1, B.NPuntos)
                        Dim F As Double = 0
                        ' When both points coincide, or R is the last point, F stays 0 and the
                        ' values at R are used. The clamp keeps positions before the first point
                        ' at F = 0.
                        If B.Cxp(R2) > B.Cxp(R) Then F = (XLocal - B.Cxp(R)) / (B.Cxp(R2) - B.Cxp(R))
                        F = Math.Max(0, Math.Min(1, F))
                        MMax = B.MdpMax(R) + F * (B.MdpMax(R2) - B.MdpMax(R))
                        MMin = B.MdpMin(R) + F * (B.MdpMin(R2) - B.MdpMin(R))
                        QMax = B.QdpMax(R) + F * (B.QdpMax(R2) - B.QdpMax(R))
                        QMin = B.QdPMin(R) + F * (B.QdPMin(R2) - B.QdPMin(R))
                        Return True
                    End If
                Next
            End If
            Ini += B.L
        Next
        ' This is reached only when the selection is empty.
        Return False
    End Function

    ''' <summary>
    ''' Calcula y dibuja la viga en la imagen de la pestaña de dibujo. Se llama al calcular y cuando
    ''' cambia algo que afecta al resultado o al dibujo; sin cálculo previo deja la imagen vacía.
    ''' </summary>
    Private Sub Redibujar()
        Try
            ' Changes fired while Calc_Viga is running would otherwise start a nested redraw.
            If _CalculandoViga Then Exit Sub
            ' The image is dropped when there is no result, no structure or a panel of zero size,
            ' and Paint then draws nothing.
            If Not _Calculado Or NBarras = 0 Or P1.ClientSize.Width < 1 Or P1.ClientSize.Height < 1 Then
                If _Imagen IsNot Nothing Then _Imagen.Dispose()
                _Imagen = Nothing
            Else
                ' A new bitmap the size of the client area is drawn with mode 0. Printing uses
                ' mode 1.
                Dim Bmp As New Bitmap(P1.ClientSize.Width, P1.ClientSize.Height)
                Using G As Graphics = Graphics.FromImage(Bmp)
                    Calc_Viga(G, 0)
                End Using
                ' The old image is released only after the new one is complete, then replaced.
                If _Imagen IsNot Nothing Then _Imagen.Dispose()
                _Imagen = Bmp
            End If
            ' Paint shows the new image, or clears the panel when there is none.
            P1.Invalidate()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub Calcular()
        ' Each check shows its message and leaves _Calculado unchanged, so an earlier result is
        ' kept.
        If NBarras = 0 Then
            MsgBox("Lea primero el archivo de la estructura")
            Exit Sub
        End If
        If BarrasSeleccionadas.Count = 0 Then
            MsgBox("Indique una barra o grupo existente")
            Exit Sub
        End If
        If Not OUds_0.Checked And Not OUds_1.Checked Then
            MsgBox("Marque la UD de fuerza que se ha empleado en el cálculo T o kN")
            Exit Sub
        End If
        ' This must be set before Redibujar, which draws nothing otherwise. Switching to TabDibujo
        ' also fires TabC_SelectedIndexChanged.
        _Calculado = True
        TabC.SelectedTab = TabDibujo
        Redibujar()
    End Sub

#End Region

#Region "Dibujo"

    ''' <summary>
    ''' The gap in pixels is at least 5 cm, taken to m and multiplied by the vertical scale. A value
    ''' of 10 at 100 px/m gives 10 px.
    ''' </summary>
    Private ReadOnly Property SeparacionDespiece() As Double
        Get
            ' t_sep_0 en cm de dibujo, a la escala vertical.
            Return Math.Max(t_sep_0.Text.A_Double(False), 5) / 100 * _Vista.EscalaZ
        End Get
    End Property

    ''' <summary>
    ''' Dibuja el tramo i: alzado, número y nombre, cercos por zonas (cuartos extremos y mitad
    ''' central) con su separación, leyes de momentos, cortantes y armado necesario bajo la viga,
    ''' número de redondos por punto y, si se pide, la sección con su armado. Devuelve en LCercos la
    ''' longitud total de cercos del tramo (m).
    ''' </summary>
    Private Sub Dibuja_Viga(ByRef Dib As EVROLIN.Dibujo.__Dibujo, ByRef Device As Integer, ByRef Vista As EVROLIN.Dibujo.__Vista, ByVal i As Integer,
                            ByRef N_R_D(,) As Integer, ByVal L_Acum As Double, ByVal CCC As Double, ByRef Sep_C() As Integer,
                            ByVal DibujarSeccion As Boolean, ByRef LCercos As Double, ByRef DatosDxf As String)
        Try
            ' i counts the spans of the drawn beam, and Actual(i) gives the member's index in
            ' Barras.
            Dim K As Integer = Actual(i)
            Dim B As Barra = Barras(K)
            Dim Fuente As New Font("Arial", 8, FontStyle.Regular)
            Dim X0 As Double = Vista.Xsc(L_Acum)
            Dim XL As Double = Vista.Xsc(L_Acum + B.L)
            ' Y0 is the top edge, CCC metres below the view origin. YH adds the depth and is the
            ' lower edge, because screen Y grows downwards.
            Dim Y0 As Double = Vista.YsOrigen + CCC * Vista.EscalaZ
            Dim YH As Double = Y0 + B.Canto * Vista.EscalaZ
            Dim Sep As Double = SeparacionDespiece

            ' capaActual is set before each group of entities so that they land on their own DXF
            ' layer.
            EVROLIN.Dibujo.DXF.capaActual = "Viga"
            Dib.Linea(X0, Y0, XL, Y0, Pens.Black, DatosDxf)
            Dib.Linea(XL, Y0, XL, YH, Pens.Black, DatosDxf)
            Dib.Linea(XL, YH, X0, YH, Pens.Black, DatosDxf)
            Dib.Linea(X0, YH, X0, Y0, Pens.Black, DatosDxf)
            Dim Rotulo As String = ""
            If c_nb_1.Checked Then Rotulo = B.Numero.ToString
            ' The name is added only when it is neither empty nor "-". Trim removes the leading
            ' space when the number is not shown.
            If c_nb_2.Checked AndAlso B.Nombre <> "" AndAlso B.Nombre <> "-" Then Rotulo = Trim(Rotulo & " " & B.Nombre)
            If Rotulo <> "" Then Dib.Texto(Rotulo, CSng((X0 + XL) / 2), CSng(Y0 + 2), Brushes.Black, Fuente, Nothing, 0, DatosDxf)
            If c_nb_0.Checked Then
                Dib.Texto(B.Nudo1.ToString, CSng(X0 + 2), CSng(YH + 2), Brushes.DarkGreen, Fuente, Nothing, 0, DatosDxf)
                ' The end node is written only on the last span, so a node shared by two spans
                ' appears once.
                If i = UBound(Actual) Then Dib.Texto(B.Nudo2.ToString, CSng(XL - 14), CSng(YH + 2), Brushes.DarkGreen, Fuente, Nothing, 0, DatosDxf)
            End If

            'Cercos: cuartos extremos y mitad central
            Dim NCerc As Integer = Math.Max(CoNCercos.Text.A_Integer(False), 1)
            ' The perimeter is width and depth less 6 cm each, plus 0.20 m. A 0.30 × 0.50 beam
            ' gives 2 × (0.24 + 0.44) + 0.2 = 1.56 m.
            Dim Perimetro As Double = 2 * ((B.Ancho - 0.06) + (B.Canto - 0.06)) + 0.2      'recubrimiento 3 cm y dos ganchos
            ' There are three zones: 0 to L/4, L/4 to 3L/4 and 3L/4 to L. Sep_C(1 to 3) holds
            ' their spacing in cm.
            Dim Limites() As Double = {0, B.L / 4, B.L * 3 / 4, B.L}
            LCercos = 0
            EVROLIN.Dibujo.DXF.capaActual = "Armado"
            For J As Integer = 1 To 3
                Dim Lz As Double = Limites(J) - Limites(J - 1)
                Dim Xm As Single = CSng(Vista.Xsc(L_Acum + (Limites(J - 1) + Limites(J)) / 2))
                Dim Yt As Single = CSng(Y0 - t_sep_1.Text.A_Double(False) / 100 * Vista.EscalaZ - 12)
                ' A spacing of zero or less means the shear could not be resolved. Only the red
                ' message is drawn and no stirrup length is added.
                If Sep_C(J) > 0 Then
                    Dim S As Double = Sep_C(J) / 100
                    ' The small epsilon stops an exact fit from giving one stirrup too many. For a
                    ' 6 m span, an end zone of 1.5 m at 15 cm gives 10 stirrups and the middle 3 m
                    ' at 20 cm gives 15.
                    Dim N As Integer = CInt(Math.Ceiling(Lz / S - 0.000001))
                    ' Each stirrup adds NCerc perimeters, so 10 stirrups × 1 × 1.56 gives 15.6 m.
                    LCercos += N * NCerc * Perimetro
                    For Ic As Integer = 0 To N - 1
                        ' Stirrups sit at the centres of N equal parts, so the drawn spacing Lz/N
                        ' never exceeds S.
                        Dim Xc As Double = Vista.Xsc(L_Acum + Limites(J - 1) + (Ic + 0.5) * Lz / N)
                        Dib.Linea(Xc, Y0, Xc, YH, Pens.LightGray, DatosDxf)
                    Next
                    Dib.Texto(N & "x" & NCerc & "cØ" & CoDCercos.Text & " c/" & Sep_C(J), Xm, Yt, Brushes.Black, Fuente, Nothing, 0, DatosDxf)
                Else
                    Dib.Texto("Cortante: armadura insuficiente", Xm, Yt, Brushes.Red, Fuente, Nothing, 0, DatosDxf)
                End If
            Next

            'Número de redondos de cálculo en cada punto
            If c_n_red.Checked Then
                For R As Integer = 1 To B.NPuntos
                    Dim Xr As Single = CSng(Vista.Xsc(L_Acum + B.Cxp(R)))
                    ' Column 1 of N_R_D is written near the top edge and column 2 near the bottom
                    ' edge.
                    Dib.Texto(N_R_D(R, 1).ToString, Xr, CSng(Y0 + 12), Brushes.Blue, Fuente, Nothing, 0, DatosDxf)
                    Dib.Texto(N_R_D(R, 2).ToString, Xr, CSng(YH - 14), Brushes.Blue, Fuente, Nothing, 0, DatosDxf)
                Next
            End If

            'Leyes bajo la viga y su despiece inferior
            Dim VL As EVROLIN.Dibujo.__Vista = Vista.Clonar()
            VL.XsOrigen = X0
            ' The diagrams start below the deepest beam, 8 gaps down, and each diagram drawn
            ' pushes the next one 4 gaps lower.
            VL.YsOrigen = Vista.YsOrigen + _CantoMaximo * Vista.EscalaZ + 8 * Sep
            Dim Larg As Double = XL - X0
            If ChMomentos.Checked Then
                EVROLIN.Dibujo.DXF.capaActual = "Flector"
                ' The scale factor is floored at 0.001 so a zero or empty box still draws. The
                ' last argument is True only for the reinforcement diagram.
                Dib_Ley(Dib, Device, K, Larg, VL, B.MdpMin, B.MdpMax, New Pen(LColorMomentos.BackColor), Math.Max(TEscalaLey.Text.A_Double(False), 0.001), False, DatosDxf)
                VL.YsOrigen += 4 * Sep
            End If
            If ChCortantes.Checked Then
                EVROLIN.Dibujo.DXF.capaActual = "Cortante"
                Dib_Ley(Dib, Device, K, Larg, VL, B.QdPMin, B.QdpMax, New Pen(LColorCortantes.BackColor), Math.Max(TEscalaLey.Text.A_Double(False), 0.001), False, DatosDxf)
                VL.YsOrigen += 4 * Sep
            End If
            If ChDiagramaArmado.Checked Then
                EVROLIN.Dibujo.DXF.capaActual = "As"
                Dib_Ley(Dib, Device, K, Larg, VL, B.AsSup, B.AsInf, New Pen(LColorLeyArmado.BackColor), Math.Max(TEscalaLeyArmado.Text.A_Double(False), 0.001), True, DatosDxf)
            End If

            'Sección con su armado encima del alzado
            If DibujarSeccion Then
                Dim NRT, NRC As Integer
                ' The section shows the largest bar counts found at any point of the span.
                For R As Integer = 1 To B.NPuntos
                    NRC = Math.Max(NRC, N_R_D(R, 1))
                    NRT = Math.Max(NRT, N_R_D(R, 2))
                Next
                Dim VS As EVROLIN.Dibujo.__Vista = Vista.Clonar()
                VS.XsOrigen = (X0 + XL) / 2
                ' The section sits above the beam by t_d_s (at least 0.5 m) on the vertical scale,
                ' plus the depth on the horizontal scale.
                VS.YsOrigen = Y0 - Math.Max(t_d_s.Text.A_Double(False), 0.5) * Vista.EscalaZ - B.Canto * Vista.EscalaX
                EVROLIN.Dibujo.DXF.capaActual = "Armado"
                Dib_Redondos_Fl(Dib, z_TipoElemento, EHE_Mat, Device, VS, B.Ancho, B.Canto, NRT, NRC,
                                t_d_1.Text.A_Double(False), CoDSuperior.Text.A_Double(False), CoDCercos.Text.A_Double(False), DatosDxf)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Despiece de la armadura longitudinal superior (cara 1, sobre la viga) o inferior (cara 2,
    ''' bajo ella): una fila de barras corridas con el menor número de redondos de toda la viga,
    ''' cortadas con solape según la opción de corte, y filas de refuerzo donde el cálculo pide
    ''' más, prolongadas una longitud de anclaje. Suma su peso en Peso(cara - 1).
    ''' </summary>
    Private Sub DIB_REDONDOS_L(ByRef Dib As EVROLIN.Dibujo.__Dibujo, ByRef Device As Integer, ByVal Mult As Integer, ByRef NumCamp() As Integer,
                               ByRef Cx_P(,) As Double, ByRef Vista As EVROLIN.Dibujo.__Vista, ByRef N_R_DK(,,) As Integer, ByVal Cara As Integer,
                               ByRef DatosDxf As String)
        Try
            Dim Xs As New List(Of Double)
            Dim Ns As New List(Of Integer)
            Dim FinesTramo As New List(Of Double)
            ' The points of all spans are flattened into one list of abscissas and counts. These
            ' abscissas are compared with _Lmaxima, so they run along the whole beam.
            For I As Integer = 1 To Mult
                For R As Integer = 1 To NumCamp(I)
                    Xs.Add(Cx_P(I, R))
                    Ns.Add(N_R_DK(I, R, Cara))
                Next
                ' The last point of every span except the last marks a span end that can be used
                ' as a cut.
                If NumCamp(I) > 0 AndAlso I < Mult Then FinesTramo.Add(Cx_P(I, NumCamp(I)))
            Next
            If Xs.Count = 0 Then Exit Sub

            Dim LTotal As Double = _Lmaxima
            Dim D_mm As Double = If(Cara = 1, CoDSuperior.Text.A_Double(False), t_d_1.Text.A_Double(False))
            ' This is kg per metre: the diameter in mm halved and taken to m, times π and a steel
            ' density of 7850 kg/m³. Ø16 gives 1.578 kg/m.
            Dim KgM As Double = Math.PI * (D_mm / 2000) ^ 2 * 7850
            Dim Anclaje As Double = If(Cara = 1, p_anc_0.Text.A_Double(False), p_anc_1.Text.A_Double(False)) / 100
            ' This is half the lap length, in metres.
            Dim Solape As Double = If(Cara = 1, p_sola_0.Text.A_Double(False), p_sola_1.Text.A_Double(False)) / 100 / 2
            Dim Canto As Double = _CantoMaximo
            Dim Sep As Double = SeparacionDespiece
            ' Dir is -1 for the top face and +1 for the bottom face, so successive rows step away
            ' from the beam.
            Dim Dir As Integer = If(Cara = 1, -1, 1)
            Dim YBase As Double
            ' With c_inter checked, the first row is drawn inside the elevation, 5 cm from the
            ' face. Otherwise it is drawn one gap outside the beam.
            If c_inter.Checked Then
                YBase = Vista.YsOrigen + If(Cara = 1, 0.05, _CantoMaximo - 0.05) * Vista.EscalaZ
            Else
                YBase = Vista.YsOrigen + If(Cara = 1, 0, _CantoMaximo * Vista.EscalaZ) + Dir * Sep
            End If
            Dim Fila As Integer = 0
            Dim L_VIGAS As Double = LTotal

            'Barras corridas
            Dim NBase As Integer = Ns.Min
            If NBase > 0 Then
                Dim Cortes As New List(Of Double)
                ' OCorte_1 cuts at span ends and OCorte_0 every 12 m (12, 24, and so on) while
                ' below the total length. Both can add cuts.
                If OCorte_1.Checked Then Cortes.AddRange(FinesTramo)
                If OCorte_0.Checked Then
                    Dim Xc As Double = 12
                    Do While Xc < LTotal - 0.001
                        Cortes.Add(Xc)
                        Xc += 12
                    Loop
                End If
                Dim Cota As Double = YBase
                Dim L_TOT As Double = 0, L_Acum As Double = 0, L_Aux As Double = 0
                Dim X_FIN_ANT As Double = 0, X_FIN As Double = 0
                Dim T_INI As String = "", T_FIN As String = ""
                ' The start and end treatments bracket the loop over the cuts. L_TOT, T_INI and
                ' T_FIN go by reference and are used by ESCR_VALOR for the total length and the
                ' label.
                Acab_Barra(Dib, Device, Vista.Xsc(0.0), Cota, Vista.EscalaX, True, Cara, Canto, Anclaje, L_TOT, T_INI, DatosDxf)
                For Each C_COM As Double In Cortes
                    X_FIN = C_COM
                    Col_Solape_Int(Dib, Device, Vista, Cota, Solape, Canto, L_Acum, C_COM, X_FIN, X_FIN_ANT, Cara, L_TOT, L_VIGAS, NBase, T_INI, DatosDxf)
                Next
                X_FIN = LTotal
                Acab_Barra(Dib, Device, Vista.Xsc(LTotal), Cota, Vista.EscalaX, False, Cara, Canto, Anclaje, L_TOT, T_FIN, DatosDxf)
                ' This draws the last straight segment, from the previous cut to the beam end.
                ESCR_VALOR(Dib, Device, Vista, Cota, Cara, L_Acum, Canto, L_Aux, L_TOT, X_FIN_ANT, X_FIN, L_VIGAS, NBase, T_INI, T_FIN, DatosDxf)
                ' The weight is bars × length × kg/m, so 2 × 10.5 × 1.578 = 33.1 kg. Peso(0) is
                ' the top face and Peso(1) the bottom face.
                Peso(Cara - 1) += NBase * L_TOT * KgM
                Fila = 1
            End If

            'Refuerzos: tramos donde hacen falta más barras que las corridas
            Dim Tramos As New List(Of Double())      '{inicio, fin, número}
            ' For each level above the through bars, runs of consecutive points needing at least
            ' that many bars are found. P runs one past the end so a run reaching the last point
            ' is closed. Counts 2, 3, 4, 3, 2 at x = 0 to 4 give a level 3 run from 1 to 3 and a
            ' level 4 run at 2.
            For Nivel As Integer = NBase + 1 To Ns.Max
                Dim Ini As Integer = -1
                For P As Integer = 0 To Xs.Count
                    Dim Cumple As Boolean = P < Xs.Count AndAlso Ns(P) >= Nivel
                    If Cumple And Ini < 0 Then Ini = P
                    If Not Cumple And Ini >= 0 Then
                        ' Each run is extended by the anchorage at both ends and kept within the
                        ' beam. With 0.5 m, the runs above become 0.5 to 3.5 and 1.5 to 2.5.
                        Dim Xa As Double = Math.Max(0, Xs(Ini) - Anclaje)
                        Dim Xb As Double = Math.Min(LTotal, Xs(P - 1) + Anclaje)
                        Dim Existente As Double() = Nothing
                        ' With CAgrupar, runs of the same extent (within 1 mm) share one row with
                        ' more bars. Otherwise each level gets its own row with one bar.
                        If CAgrupar.Checked Then Existente = Tramos.Find(Function(t) Math.Abs(t(0) - Xa) < 0.001 And Math.Abs(t(1) - Xb) < 0.001)
                        If Existente Is Nothing Then Tramos.Add(New Double() {Xa, Xb, 1}) Else Existente(2) += 1
                        Ini = -1
                    End If
                Next
            Next
            For Each T As Double() In Tramos
                ' Each reinforcement row is drawn one gap further from the beam than the previous
                ' one.
                Dim Cota As Double = YBase + Dir * Fila * Sep
                Dim L_TOT As Double = 0, L_Acum As Double = 0, L_Aux As Double = 0
                Dim T_INI As String = "", T_FIN As String = ""
                Dim N As Integer = CInt(T(2))
                ' End treatments are added only to reinforcement that reaches an end of the beam.
                If T(0) <= 0.001 Then Acab_Barra(Dib, Device, Vista.Xsc(0.0), Cota, Vista.EscalaX, True, Cara, Canto, Anclaje, L_TOT, T_INI, DatosDxf)
                If T(1) >= LTotal - 0.001 Then Acab_Barra(Dib, Device, Vista.Xsc(LTotal), Cota, Vista.EscalaX, False, Cara, Canto, Anclaje, L_TOT, T_FIN, DatosDxf)
                ESCR_VALOR(Dib, Device, Vista, Cota, Cara, L_Acum, Canto, L_Aux, L_TOT, T(0), T(1), L_VIGAS, N, T_INI, T_FIN, DatosDxf)
                Peso(Cara - 1) += N * L_TOT * KgM
                Fila += 1
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Dibuja el tramo recto de una barra entre X_FIN_ANT y X_FIN (m) a la altura cota y escribe su
    ''' rótulo: número de redondos, diámetro y, si se pide, la composición de su longitud (anclajes
    ''' y solapes + tramo recto). Suma el tramo a L_TOT y L_Acum; L_Aux devuelve el tramo.
    ''' </summary>
    Private Sub ESCR_VALOR(ByRef Dib As EVROLIN.Dibujo.__Dibujo, ByRef Device As Integer, ByRef Vista As EVROLIN.Dibujo.__Vista, ByRef Cota As Double,
                           ByRef Cara As Integer, ByRef L_Acum As Double, ByRef Canto As Double, ByRef L_Aux As Double, ByRef L_TOT As Double,
                           ByRef X_FIN_ANT As Double, ByRef X_FIN As Double, ByRef L_VIGAS As Double, ByRef N_RED As Integer,
                           ByRef T_INI As String, ByRef Sol As String, ByRef DatosDxf As String)
        Try
            ' L_Aux is the straight length. L_TOT and L_Acum accumulate it across calls through
            ' ByRef.
            L_Aux = X_FIN - X_FIN_ANT
            L_TOT += L_Aux
            L_Acum += L_Aux
            Dib.Linea(Vista.Xsc(X_FIN_ANT), Cota, Vista.Xsc(X_FIN), Cota, Pens.DarkBlue, DatosDxf)
            Dim D As String = If(Cara = 1, CoDSuperior.Text, t_d_1.Text)
            Dim Texto As String = N_RED & "Ø" & D
            ' With C_L checked, the label adds L= followed by the start text, the straight length
            ' and the end text.
            If C_L.Checked Then Texto &= " L=" & T_INI & Format(L_Aux, "0.00") & Sol
            ' Labels go above the line for the top face and below it for the bottom face.
            Dim Y As Single = CSng(If(Cara = 1, Cota - 13, Cota + 1))
            Dib.Texto(Texto, CSng(Vista.Xsc((X_FIN_ANT + X_FIN) / 2)), Y, Brushes.DarkBlue, New Font("Arial", 8, FontStyle.Regular), Nothing, 0, DatosDxf)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Vista por defecto a partir de las escalas y el origen de la pestaña de dibujo.</summary>
    Private Sub AplicarEscalas()
        ' The view is created only once. Later calls keep it and overwrite its scales and origin.
        If _Vista Is Nothing Then _Vista = New EVROLIN.Dibujo.__Vista("Defecto", EVROLIN.Dibujo.__Vista.TiposVista.AlzadoXZ, 20, 80)
        ' Escala 1/E: 1 m son 10000/E puntos de pantalla (1/100: 100 puntos).
        Dim Ex As Double = TEscalaX.Text.A_Double(False)
        Dim Ez As Double = TEscalaZ.Text.A_Double(False)
        ' A scale of zero or less keeps the previous value. A scale of 1/50 gives 200 points per
        ' metre.
        If Ex > 0 Then _Vista.EscalaX = 10000 / Ex
        If Ez > 0 Then _Vista.EscalaZ = 10000 / Ez
        ' The origin is typed in metres and converted with the current scales.
        _Vista.XsOrigen = TXO.Text.A_Double(False) * _Vista.EscalaX
        _Vista.YsOrigen = TZO.Text.A_Double(False) * _Vista.EscalaZ
    End Sub

    ''' <summary>Ajusta la escala para que la viga elegida ocupe el ancho de la superficie.</summary>
    Private Sub Centrar(ByVal Ancho As Single, ByVal Alto As Single)
        Dim L As Double = 0, H As Double = 0
        For Each K As Integer In BarrasSeleccionadas()
            L += Barras(K).L
            H = Math.Max(H, Barras(K).Canto)
        Next
        If L <= 0 Then Exit Sub
        If _Vista Is Nothing Then AplicarEscalas()
        ' There is a 40 px margin on each side: a width of 880 and a length of 10 m give 80 px/m,
        ' also used vertically. The beam top is placed at a quarter of the height.
        _Vista.EscalaX = (Ancho - 80) / L
        _Vista.EscalaZ = _Vista.EscalaX
        _Vista.XsOrigen = 40
        _Vista.YsOrigen = Alto / 4
    End Sub

    Private Sub Imprimir(ByVal VistaPrevia As Boolean)
        Try
            If Not _Calculado Then Calcular()
            If Not _Calculado Then Exit Sub
            Dim pd As New Drawing.Printing.PrintDocument
            ' A new document and handler are created on each print.
            AddHandler pd.PrintPage, AddressOf Pd_ImprimirPagina
            If _ImpresoraVigas Is Nothing Then _ImpresoraVigas = New Drawing.Printing.PrinterSettings
            pd.PrinterSettings = _ImpresoraVigas
            pd.DefaultPageSettings.Landscape = True
            If VistaPrevia Then
                Dim p As New PrintPreviewDialog
                p.Document = pd
                p.WindowState = FormWindowState.Maximized
                p.ShowDialog()
            Else
                pd.Print()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub Pd_ImprimirPagina(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Try
            ' La página se dibuja con su propia vista, centrada en el área imprimible. libgdiplus
            ' (Mono) sitúa el texto de la impresora (PostScript, sin zona visible) en puntos sea cual
            ' sea PageUnit: allí se dibuja en puntos (K pasa de 1/100" a puntos). El título va
            ' detrás, porque Calc_Viga borra la página.
            Dim K As Single = 1
            If e.Graphics.VisibleClipBounds.IsEmpty Then
                K = 0.72F
                e.Graphics.PageUnit = GraphicsUnit.Point
            End If
            ' The screen view is saved, and a clone is fitted to the page and then put back so
            ' printing does not move the screen drawing.
            Dim VistaPantalla As EVROLIN.Dibujo.__Vista = _Vista
            _Vista = VistaPantalla.Clonar()
            Centrar(e.MarginBounds.Width * K, e.MarginBounds.Height * K)
            ' Centrar places the origin relative to (0,0), so the margin offset is added here.
            _Vista.XsOrigen += e.MarginBounds.Left * K
            _Vista.YsOrigen += e.MarginBounds.Top * K
            Calc_Viga(e.Graphics, 1)
            e.Graphics.DrawString(Me.Text & "   " & l_t_sel.Text & " " & TBarra.Text, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left * K, (e.MarginBounds.Top - 30) * K)
            _Vista = VistaPantalla
            e.HasMorePages = False
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MostrarCalculoSeccion()
        Try
            If NBarras = 0 Then Exit Sub
            Dim MMax, MMin, QMax, QMin, XLocal As Double
            Dim K As Integer
            If Not EsfuerzosEnPunto(_XPunto, MMax, MMin, QMax, QMin, K, XLocal) Then Exit Sub
            Dim B As Barra = Barras(K)
            ' Moments are multiplied by Ud before the calculation, but the moments shown are the
            ' unmultiplied ones.
            Dim Ud As Double = If(OUds_1.Checked, gl_g, 1)
            Dim Flexion As New EHE08.ELU.Flexion()
            ' The flexure object is configured from the current controls on every call. Options
            ' that are switched off are passed as 0.
            Flexion.AsignaPropiedades(EHE_Mat, z_Situacion, CoDSuperior.Text.A_Double(False), t_d_1.Text.A_Double(False), CoDCercos.Text.A_Double(False),
                                      If(ChMontaje.Checked, CoMontaje.Text.A_Double(False), 0), C_Min_C.Checked, C_Geom.Checked, C_Mecanic.Checked,
                                      If(c_sep_max.Checked, t_sep_max.Text.A_Double(False), 0), z_TipoElemento)
            Flexion.Seccion = Secciones(B.NSeccion)
            Dim CodD, AInf, ASup As Double
            Dim NT, NC As Integer
            Calc_Punto(Flexion, B.NSeccion, QMax, QMin, MMax * Ud, MMin * Ud, CodD, NT, NC, AInf, ASup)
            Dim AAlfa As Double
            ' The shear used is the larger absolute value of QMax and QMin. The longitudinal area
            ' is the larger of the bottom and top areas obtained from the bar counts.
            Dim S As Double = Separacion_CERCOS(Secciones(B.NSeccion), Math.Max(Math.Abs(QMax), Math.Abs(QMin)),
                                                Math.Max(EHE08.As_cm2(t_d_1.Text.A_Double(False), NT), EHE08.As_cm2(CoDSuperior.Text.A_Double(False), NC)), AAlfa)
            Dim L As New List(Of String)
            L.Add("Barra " & B.Numero & "  " & B.Nombre & "   (nudos " & B.Nudo1 & " - " & B.Nudo2 & ")")
            L.Add("Sección " & B.NSeccion & ": " & Secciones(B.NSeccion).Nombre & "   b = " & Format(B.Ancho, "0.00") & " m   h = " & Format(B.Canto, "0.00") & " m")
            L.Add("Abscisa x = " & Format(XLocal, "0.00") & " m")
            L.Add("")
            L.Add("M+ = " & Format(MMax, "0.00") & "   M- = " & Format(MMin, "0.00") & "   " & LU_0.Text)
            L.Add("Q+ = " & Format(QMax, "0.00") & "   Q- = " & Format(QMin, "0.00") & "   " & LU_2.Text)
            L.Add("")
            L.Add("Armadura inferior:  As = " & Format(AInf, "0.00") & " cm²  ->  " & NT & "Ø" & t_d_1.Text)
            L.Add("Armadura superior:  As = " & Format(ASup, "0.00") & " cm²  ->  " & NC & "Ø" & CoDSuperior.Text)
            If S > 0 Then
                L.Add("Cercos: Ø" & CoDCercos.Text & " x " & Math.Max(CoNCercos.Text.A_Integer(False), 1) & " c/ " & Format(S, "0") & " cm   (Aα = " & Format(AAlfa, "0.00") & " cm²/m)")
            Else
                L.Add("Cercos: el cortante agota las bielas comprimidas")
            End If
            ' The window is reused unless it has been closed.
            If FCalcSeccion Is Nothing OrElse FCalcSeccion.IsDisposed Then FCalcSeccion = New FVigasCalculoSeccion
            FCalcSeccion.Mostrar(L)
            ' The window is shown non-modal and owned by this form, so it stays in front of it.
            FCalcSeccion.Show(Me)
            FCalcSeccion.BringToFront()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Eventos"

    Private Sub FVigas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' KeyPreview lets F5 and Escape reach FVigas_KeyDown from any control.
            Me.KeyPreview = True
            For Each Co As ComboBox In New ComboBox() {CoDSuperior, t_d_1, CoDCercos, CoMontaje, CoDSuperiorMin, CoDInferiorMin, t_d_5}
                ' The combos must be filled before SeleccionarDiametro looks for items in them.
                RellenaComboRedondosArmado(Co)
            Next
            SeleccionarDiametro(CoDSuperior, 16) : SeleccionarDiametro(t_d_1, 16) : SeleccionarDiametro(CoDCercos, 8)
            SeleccionarDiametro(CoMontaje, 12) : SeleccionarDiametro(CoDSuperiorMin, 12) : SeleccionarDiametro(CoDInferiorMin, 12)
            SeleccionarDiametro(t_d_5, 8)
            CoNCercos.Items.Clear()
            For N As Integer = 1 To 4
                CoNCercos.Items.Add(N.ToString)
            Next
            CoNCercos.SelectedIndex = 0
            BelreMex.EHE08.RellenaComboTiposSituacion(CoSituacion)
            If CoSituacion.Items.Count > 0 Then CoSituacion.SelectedIndex = 0
            If EHE_Mat Is Nothing Then EHE_Mat = New BelreMex.CMaterial(BelreMex.CMaterial.TipoMaterial.HormigonArmado, "kN", "m", BelreMex.CMaterial.Normativas.Ehe08)
            ' Comparing with Nothing tests for the enum's default value, so an unset type becomes
            ' Viga.
            If z_TipoElemento = Nothing Then z_TipoElemento = BelreMex.EHE08.TipoElemento.Viga
            TipoDeElementoMenuItem.Text = "Tipo de elemento: " & BelreMex.EHE08.Elementos.DimeNombre(z_TipoElemento)
            PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, z_Situacion)
            ' The view must exist before a file is read, because reading a file redraws.
            AplicarEscalas()
            Ancl_Sola()
            ' A file assigned before the form opens is read during load.
            If ArchivoArmado <> "" Then LeerArchivo(ArchivoArmado)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub SeleccionarDiametro(ByVal Co As ComboBox, ByVal D As Double)
        ' The diameter is searched for as text, so 16 looks for the item "16". If it is not found,
        ' the first item is selected.
        Dim I As Integer = Co.Items.IndexOf(D.ToString)
        If I >= 0 Then Co.SelectedIndex = I Else If Co.Items.Count > 0 Then Co.SelectedIndex = 0
    End Sub

    Private Sub FVigas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The material labels are refreshed every time the form becomes active.
        If EHE_Mat IsNot Nothing Then PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, z_Situacion)
    End Sub

    Private Sub FVigas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5 : Calcular()
            ' Escape only leaves hand mode.
            Case Keys.Escape : If TSB_Mano.Checked Then TSB_Mano.Checked = False
        End Select
    End Sub

    Private Sub TSB_Calcular_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Calcular.Click
        Calcular()
    End Sub

    Private Sub TSB_Cerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub LeerArchivoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeerArchivoToolStripMenuItem.Click
        ' An empty string means the dialog was cancelled.
        Dim Archivo As String = FormAbrirArchivo("Archivo de armado de STR", "*.FLX", "Armado de STR (*.FLX)|*.FLX", False)
        If Archivo <> "" Then LeerArchivo(Archivo)
    End Sub

    Private Sub ExportarDxf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportarDxfMenuItem.Click, ExportarDXFItem.Click
        Try
            If Not _Calculado Then Calcular()
            If Not _Calculado Then Exit Sub
            Dim Archivo As String = FormGuardarArchivo("Archivo DXF", "", "DXF (*.dxf)|*.dxf")
            If Archivo = "" Then Exit Sub
            ' The bitmap only supplies a Graphics for Crear_Dxf, and its size is kept at least 1 ×
            ' 1.
            Using Bmp As New Bitmap(Math.Max(P1.Width, 1), Math.Max(P1.Height, 1))
                Using G As Graphics = Graphics.FromImage(Bmp)
                    Crear_Dxf(G, Archivo)
                End Using
            End Using
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ImprimirMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirMenuItem.Click, TSB_Imprimir.ButtonClick
        Imprimir(False)
    End Sub

    Private Sub VistaPreviaMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VistaPreviaMenuItem.Click
        Imprimir(True)
    End Sub

    Private Sub ImpresoraToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripMenuItem.Click
        If _ImpresoraVigas Is Nothing Then _ImpresoraVigas = New Drawing.Printing.PrinterSettings
        ' The same settings object is used by Imprimir, so the choice made here carries over.
        MITEVEX.Impresora.Mostrar(_ImpresoraVigas)
    End Sub

    Private Sub Material_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Material.Click, BHormigon.Click, BAcero.Click
        Try
            EHE_Mat.MostrarPantallaEditar()
            PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, z_Situacion)
            ' The anchorage lengths depend on the material, so they are recomputed before
            ' redrawing.
            Ancl_Sola()
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ListaDeSecciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListaDeSeccionesToolStripMenuItem.Click, TSB_Seccion.ButtonClick
        Try
            If Secciones Is Nothing Then Exit Sub
            ' After the sections are edited, member widths and depths are refreshed the same way
            ' as in LeerArchivo.
            Secciones.PantallaTodos(1)
            For I As Integer = 1 To NBarras
                If Barras(I).NSeccion >= 1 And Barras(I).NSeccion <= Secciones.Count Then
                    Barras(I).Ancho = Secciones(Barras(I).NSeccion).AnchoMax()
                    Barras(I).Canto = Secciones(Barras(I).NSeccion).CantoMax()
                End If
            Next
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub SeccionActual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecciónActualToolStripMenuItem.Click, P_ESF_0.Click, P_ESF_1.Click, P_ESF_2.Click, P_ESF_3.Click
        MostrarCalculoSeccion()
    End Sub

    Private Sub TipoDeElementoMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoDeElementoMenuItem.Click
        Try
            Dim Sec As JaldaFen.ClSeccion = Nothing
            Dim L As List(Of Integer) = BarrasSeleccionadas()
            ' The section of the first selected member is used, or Nothing when nothing is
            ' selected.
            If L.Count > 0 Then Sec = Secciones(Barras(L(0)).NSeccion)
            JaldaFen.EHE08.ArmaduraMinima.MostrarPantalla(Sec, "F", EHE_Mat, z_TipoElemento)
            TipoDeElementoMenuItem.Text = "Tipo de elemento: " & BelreMex.EHE08.Elementos.DimeNombre(z_TipoElemento)
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub P1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles P1.Paint
        ' Mientras se desplaza con la mano la imagen se mueve sin volver a calcular.
        If _Imagen IsNot Nothing Then e.Graphics.DrawImage(_Imagen, _DespX, _DespY)
    End Sub

    Private Sub P1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseDown
        If TSB_Mano.Checked Then
            ' Dragging starts only in hand mode. The reference point is updated on every move.
            _Moviendo = True
            _X_Ref = e.X
            _Y_Ref = e.Y
        End If
    End Sub

    Private Sub P1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseMove
        If _Vista Is Nothing Then Exit Sub
        If _Moviendo Then
            _IncX = e.X - _X_Ref
            _IncY = e.Y - _Y_Ref
            ' The offsets build up and the stored image moves without recalculation. MouseUp moves
            ' them into the view origin and redraws.
            _DespX += _IncX
            _DespY += _IncY
            _X_Ref = e.X
            _Y_Ref = e.Y
            P1.Invalidate()
        ElseIf _Vista.EscalaX <> 0 Then
            ' Outside dragging, the cursor X becomes a beam abscissa in m and goes to T_X_B, which
            ' updates the forces. With e.X = 240, an origin of 40 and a scale of 80 this gives
            ' 2.50.
            T_X_B.Text = Format((e.X - _Vista.XsOrigen) / _Vista.EscalaX, "0.00")
        End If
    End Sub

    Private Sub P1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseUp
        If Not _Moviendo Then Exit Sub
        _Moviendo = False
        _Vista.XsOrigen += _DespX
        _Vista.YsOrigen += _DespY
        _DespX = 0
        _DespY = 0
        Redibujar()
    End Sub

    Private Sub P1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1.Click
        ' A click opens the section only outside hand mode and after a calculation.
        If Not TSB_Mano.Checked And _Calculado Then MostrarCalculoSeccion()
    End Sub

    Private Sub TSB_Mano_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Mano.CheckedChanged
        P1.Cursor = If(TSB_Mano.Checked, Cursors.Hand, Cursors.Default)
    End Sub

    Private Sub TSB_Centrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Centrar.Click
        Centrar(P1.Width, P1.Height)
        Redibujar()
    End Sub

    Private Sub TSB_ZoomMas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_ZoomMas.Click
        If _Vista Is Nothing Then Exit Sub
        _Vista.ZoomMas(New PointF(P1.Width / 2.0F, P1.Height / 2.0F))
        Redibujar()
    End Sub

    Private Sub TSB_ZoomMenos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_ZoomMenos.Click
        If _Vista Is Nothing Then Exit Sub
        _Vista.ZoomMenos(New PointF(P1.Width / 2.0F, P1.Height / 2.0F))
        Redibujar()
    End Sub

    Private Sub T_X_B_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_X_B.TextChanged
        Try
            ' Errors while typing are swallowed, and the force labels keep their last values.
            _XPunto = T_X_B.Text.A_Double(False)
            Dim MMax, MMin, QMax, QMin, XLocal As Double
            Dim K As Integer
            If NBarras > 0 AndAlso EsfuerzosEnPunto(_XPunto, MMax, MMin, QMax, QMin, K, XLocal) Then
                P_ESF_0.Text = Format(MMax, "0.00") : P_ESF_1.Text = Format(MMin, "0.00")
                P_ESF_2.Text = Format(QMax, "0.00") : P_ESF_3.Text = Format(QMin, "0.00")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Escala_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TEscalaX.TextChanged, TEscalaZ.TextChanged, TXO.TextChanged, TZO.TextChanged
        ' Changes made while the form is being built, before its handle exists, are ignored.
        If Not Me.IsHandleCreated Then Exit Sub
        AplicarEscalas()
        Redibujar()
    End Sub

    Private Sub Opciones_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChCortantes.CheckedChanged, ChDiagramaArmado.CheckedChanged, ChDibujarDespiece.CheckedChanged,
                                                                                   ChDibujarSeccion.CheckedChanged, ChMomentos.CheckedChanged
        Redibujar()
    End Sub

    Private Sub Diametro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoDSuperior.SelectedIndexChanged, t_d_1.SelectedIndexChanged
        Ancl_Sola()
        Redibujar()
    End Sub

    Private Sub CoNCercos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoNCercos.TextChanged
        ' Each stirrup has two branches, so "2" shows "4 ramas".
        LNRamas.Text = (Math.Max(CoNCercos.Text.A_Integer(False), 1) * 2).ToString & " ramas"
        Redibujar()
    End Sub

    Private Sub ChMontaje_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChMontaje.CheckedChanged
        CoMontaje.Enabled = ChMontaje.Checked
        Redibujar()
    End Sub

    Private Sub c_sep_max_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c_sep_max.CheckedChanged
        t_sep_max.Enabled = c_sep_max.Checked
        Redibujar()
    End Sub

    Private Sub CoSituacion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoSituacion.SelectedIndexChanged
        Try
            z_Situacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion)
            ' The situation is stored in both fields.
            _Situacion = z_Situacion
            If EHE_Mat IsNot Nothing Then PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, z_Situacion)
            Redibujar()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OUds_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OUds_0.CheckedChanged, OUds_1.CheckedChanged
        ' Switching units only changes labels and the gl_g factor used in the calculations. The
        ' values read from the file are not converted.
        Dim Fza As String = If(OUds_1.Checked, "T", "kN")
        LU_0.Text = "m·" & Fza : LU_1.Text = "m·" & Fza : LU_2.Text = Fza : LU_3.Text = Fza
        Redibujar()
    End Sub

    Private Sub o_t_sel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles o_t_sel_0.CheckedChanged, o_t_sel_1.CheckedChanged
        l_t_sel.Text = If(o_t_sel_0.Checked, "Grupo", "Barra")
        MostrarBarra()
        Redibujar()
    End Sub

    Private Sub TBarra_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBarra.TextChanged
        MostrarBarra()
        Redibujar()
    End Sub

    Private Sub GrEstructura_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrEstructura.Enter
        LNBarras.Text = NBarras.ToString
        LNGrupos.Text = NGrupos.ToString
    End Sub

    Private Sub LNumBarra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LNumBarra.Click
        ' Elegir por su número de STR la barra que se calcula.
        Dim Dato As String = StrInputBox("Número de barra de STR:", "Barra", LNumBarra.Text)
        ' The STR number is converted to an index, and an unknown number does nothing.
        Dim K As Integer = DimeIndice(Dato.A_Integer(False))
        If K > 0 Then
            ' Setting these fires the selection handlers, which refresh the data and the drawing.
            o_t_sel_1.Checked = True
            TBarra.Text = K.ToString
        End If
    End Sub

    Private Sub P_L_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_L.Click
        ' Lleva el punto consultado al centro de la barra o grupo.
        T_X_B.Text = Format(P_L.Text.A_Double(False) / 2, "0.00")
    End Sub

    Private Sub LColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LColorCortantes.Click, LColorLeyArmado.Click, LColorMomentos.Click
        Dim L As Label = CType(sender, Label)
        Using D As New ColorDialog
            D.Color = L.BackColor
            If D.ShowDialog = DialogResult.OK Then
                L.BackColor = D.Color
                Redibujar()
            End If
        End Using
    End Sub

    Private Sub TabC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabC.SelectedIndexChanged
        If TabC.SelectedTab Is TabDibujo Then P1.Invalidate()
        ' The measurement is filled each time its tab is opened.
        If TabC.SelectedTab Is TabMedicion Then ColocaMedicion()
    End Sub

#End Region

End Class
