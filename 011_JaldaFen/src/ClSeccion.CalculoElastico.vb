Option Strict Off
Option Explicit On

Imports BelreMex.EHE08
Imports BelreMex.CMaterial
Imports TallaVik.Extensiones
Imports System.Windows.Forms
Imports System.Linq
Imports SW.Extensiones
Imports SW.Util

Partial Public Class ClSeccion

    ''' <summary>
    ''' Calculo elastico de la seccion. Si se indica fisuracion, cada unidad de tension se calcula en compresion y traccion,
    ''' de forma que se sigue el calculo paso a paso, debilitando la sección de calculo al recortar la parte a traccion 
    ''' (con las caras limites del hormigón) y determinar si se puede redistribuir o no.
    ''' </summary>
    ''' <param name="SeccCalculo"></param>
    ''' <param name="ConFisuracion"></param>
    ''' <param name="UnidadesTension"></param>
    ''' <param name="FLog"></param>
    ''' <param name="logSecuencia"></param>
    ''' <param name="logCarga"></param>
    ''' <param name="logContorno"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalculoElastico(ByRef SeccCalculo() As ClSeccion, ConFisuracion As Boolean, UnidadesTension As String,
                                           Optional ByRef EpsilonGRCargas(,) As Double = Nothing, Optional ByRef CurvaturaCargas(,) As Double = Nothing,
                                           Optional ByRef EpsilonGRSec(,) As Double = Nothing, Optional ByRef CurvaturaSec(,) As Double = Nothing,
                                           Optional ByRef SeccFinales() As ClSeccion = Nothing,
                                           Optional ByVal FLog As MITEVEX.FListaMensajes = Nothing,
                                           Optional logSecuencia As Integer = 0, Optional logCarga As Integer = 0, Optional logContorno As Integer = 0) As DataTable
        Try

            Dim NC As Integer = SeccCalculo(0).Cargas.Count
            ' These checks return before the wait cursor is set. Because they sit inside Try, the
            ' Finally block still restores the cursor.
            If NC = 0 Then MsgBox("No se han definido esfuerzos para el cálculo elástico") : Return Nothing
            If SeccCalculo(0).Material Is Nothing OrElse SeccCalculo(0).Material.E_Tm2 = 0 Then MsgBox("Material de homogeneización incorrecto") : Return Nothing

            Cursor.Current = Cursors.WaitCursor

            Dim Erep_Tm2 As Double = SeccCalculo(0).Material.E_Tm2

            Dim NContornos As Integer = SeccCalculo(0).ColContornos.Count

            Dim DT As DataTable = SeccCalculo(0).CrearDT
            If ConFisuracion Then

                CalculoElasticoConFisuracion(DT, SeccCalculo, SeccFinales, UnidadesTension, FLog, logSecuencia, logCarga, logContorno)

            Else

                CabeceraLogCalculoElastico(FLog)

                'CalculoElasticoSinFisuracion:
                Dim ResCalculoEstatico(,,) As ClSeccion.ResCalculoEstatico = Nothing
                If Not CalculoElasticoSinFisuracion(SeccCalculo, ResCalculoEstatico, EpsilonGRCargas, CurvaturaCargas) Then Return Nothing
                SeccCalculo(0).RellenaDTCargas(ResCalculoEstatico, DT)

                'Restultados acumulados en el dia cero y a infinito:
                Dim NSp As Integer = SeccCalculo(0).IncrementosCarga.Count
                ' Index 0 of the first dimension is unused because increments run from 1. The
                ' second index is 0 for the initial time and 1 for infinite time.
                ReDim EpsilonGRSec(NSp, 1)
                ReDim CurvaturaSec(NSp, 1)

                For ISp As Integer = 1 To NSp
                    'Hacer resumen hasta llegar a la secuencia ISp en tiempo cero (1) y en tiempo infinito (2)
                    'Si hubiera efecto delta, habría que combinar los resultados a infinito obtenidos para las cargas actuantes con los
                    'obtenidos en la sobrecarga, pero al no haber efecto Delta, se pueden combinar al final.
                    Dim ResSumaSecuencia(,,) As ClSeccion.ResCalculoEstatico = Nothing
                    Dim Eps(1), Curv(1) As Double

                    ' The first three dimensions are 99999999, which is a load bound large enough
                    ' to include every load of the increment.
                    ResSumaSecuencia = SeccCalculo(0).SumarSecuencia(ISp, ResCalculoEstatico, EpsilonGRCargas, CurvaturaCargas, 99999999, Eps, Curv, FLog, logSecuencia, logCarga, logContorno)
                    EpsilonGRSec(ISp, 0) = Eps(0) : CurvaturaSec(ISp, 0) = Curv(0)
                    EpsilonGRSec(ISp, 1) = Eps(1) : CurvaturaSec(ISp, 1) = Curv(1)
                    SeccCalculo(0).RellenarSecuencia(DT, ISp, ResSumaSecuencia, UnidadesTension, True, True)
                Next
                ' Arrays are reference types, so this shares the input array instead of copying
                ' the sections.
                SeccFinales = SeccCalculo
            End If

            Return DT
        Catch ex As Exception
            MostrarError(ex, "")
            Return Nothing
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Calculo elastico con fisuracion: para cada incremento de carga y cada carga se itera recortando la parte traccionada
    ''' del hormigón a tiempo inicial y a tiempo final hasta que no queden tracciones.
    ''' </summary>
    Public Shared Function CalculoElasticoConFisuracion(ByRef DT As DataTable, ByRef SeccCalculo() As ClSeccion, ByRef SeccFinales() As ClSeccion, UnidadesTension As String,
                                                        Optional ByVal FLog As MITEVEX.FListaMensajes = Nothing,
                                                        Optional logSecuencia As Integer = 0, Optional logCarga As Integer = 0, Optional logContorno As Integer = 0) As Boolean
        Try
            'Número de iteraciones a partir del cual el cálculo se da por no convergente:
            Dim NumMaxIteraciones As Integer = 1000

            Dim NC As Integer = SeccCalculo(0).Cargas.Count

            Dim Erep_Tm2 As Double = SeccCalculo(0).Material.E_Tm2

            Dim NContornos As Integer = SeccCalculo(0).ColContornos.Count
            'Para el cálculo elástico con ó sin fisuración, solo se admiten materiales tipo 'HORMIGON' (y no materiales tipo 'HORMIGON ARMADO') en el contono de hormigón
            'Si se indica armadura debe definirse en un contorno de material tipo 'HORMIGON ARMADO', para deducir de la superficie bruta de hormigón
            For i As Integer = 1 To NContornos
                ' The message is shown at most once, at the first reinforced-concrete contour
                ' found.
                If SeccCalculo(0).ColContornos(i).Material.Tipo = TipoMaterial.HORMIGON_ARMADO Then
                    MsgBox("Para el cálculo con fisuración puede indicar materiales tipo 'HORMIGON', pero no materiales tipo 'HORMIGON ARMADO' en un mismo contorno." &
                           vbNewLine & "Modifique la sección para definir contornos de hormigón y de armadura pasiva por separado")
                    Return False
                End If
            Next

            Dim NSP As Integer
            NSP = SeccCalculo(0).IncrementosCarga.Count

            ' Index 0 is unused. Increment ISp stores its initial-time section at 2·ISp−1 and its
            ' final-time section at 2·ISp; for example, ISp = 3 uses slots 5 and 6.
            ReDim SeccFinales(NSP * 2)
            Dim ISp As Integer
            For ISp = 1 To NSP
                ' Loads in an increment are read from index 1 to the upper bound, so element 0 is
                ' skipped. Each element is a load number, which is compared against logCarga.
                Dim NumCargas As Integer = SeccCalculo(0).IncrementosCarga(ISp).Cargas.GetUpperBound(0)
                'Una instancia de cada sección para la traccion y otra para la compresión
                Dim SecT(1) As ClSeccion
                Dim ICarga As Integer
                For ICarga = 1 To NumCargas
                    ' Both sections are cloned again for every load, so trimming done for one load
                    ' never carries into the next. SeccCalculo must hold at least two sections:
                    ' index 0 for the initial time and index 1 for the final time.
                    SecT(0) = SeccCalculo(0).Clonar
                    SecT(1) = SeccCalculo(1).Clonar 'Que sea siempre la segunda generada al clonar SeccCalculo(0)

                    'El proceso iterativo calculará inicialmente las tensiones para la seccion total, luego reducirá la parte a traccion
                    'y hará un nuevo cálculo, y volverá a reducir en función de las tracciones resultantes

                    Dim Iteraciones As Integer = 0
                    ' These are separate flags for the initial and the final time, because the two
                    ' stages can stop being tensioned on different iterations.
                    Dim Tini_evaluada As Boolean = False
                    Dim Tfin_evaluada As Boolean = False

                    'si reducimos-recortamos la seccion a traccion hemos debilitado(a efectos del cálculo) la seccion que ya no es capaz de
                    'resistir los esfuerzos aplicados. Por eso volvemos a hacer un cálculo y se verifica que con la seccion reducida resiste:
                    'NOTA: esta seccion se recorta en función de los esfuerzos resultantes en el cálculo anterior:
                    'Para definir la posición del punto que alcanza la tension limite a traccion a resistir por la sección a flexión + normal puro

                    Dim Res_esf_calc_Repetido As ClSeccion.ResCalculoEstatico(,,) = Nothing
                    Dim Res_INI(NContornos) As ClSeccion.ResCalculoEstatico
                    Dim Res_FIN(NContornos) As ClSeccion.ResCalculoEstatico

                    'Variables de control del bucle de cálculo iterativo
                    Do

                        ' This array is created fresh on each iteration, so a load whose result
                        ' comes back Nothing leaves an empty entry instead of a stale value from
                        ' the previous pass.
                        Dim ResCalculoEstatico_C_T(NC, NContornos, 1) As ClSeccion.ResCalculoEstatico

                        If Iteraciones > 0 Then
                            'Si se ha recortado en cada iteración ver si en la sección recortada hay traccion, si es el caso la seccion inicial
                            'i la final se recortan (la nueva seccion con menos superficie tendra que resistir todos los esfuerzos sin añadidos) y se hace 
                            'un nuevo cálculo partiendo de la ultima seccion (que es igual o menor que la originial):
                            Dim VerEnFLog As Boolean = False
                            ' Log output is produced only when both the increment and the load
                            ' number match. With the default of 0, ISp never matches, so nothing
                            ' is logged.
                            If ISp = logSecuencia Then
                                Dim ILogcarga As Integer = SecT(0).IncrementosCarga(ISp).Cargas(ICarga)
                                If ILogcarga = logCarga Then VerEnFLog = True
                            End If
                            If Not Tini_evaluada Then
                                If VerEnFLog Then FLog.NuevaLinea("-> Sección a Tinicial", False)
                                ' The trim uses the stresses from the previous iteration. On the
                                ' first pass nothing is trimmed, so the full section is computed
                                ' first.
                                SecT(0) = SecT(0).RecortarSeccionHormigonTraccionada(Res_INI, VerEnFLog, FLog)
                                ' Area, inertia and centroid must be recomputed after the trim, or
                                ' the next pass would still use the untrimmed properties.
                                SecT(0).CalcularPropiedades()
                            End If
                            If Not Tfin_evaluada Then
                                If VerEnFLog Then FLog.NuevaLinea("-> Sección a Tfinal", False)
                                SecT(1) = SecT(1).RecortarSeccionHormigonTraccionada(Res_FIN, VerEnFLog, FLog)
                                SecT(1).CalcularPropiedades()
                            End If
                        End If

                        Iteraciones += 1

                        If ISp = logSecuencia AndAlso SecT(0).IncrementosCarga(ISp).Cargas(ICarga) = logCarga Then
                            FLog.NuevaLinea("Iteración " & Iteraciones.ToString.STR_PonEspacios(3, True, False), False)
                            CabeceraLogCalculoElastico(FLog)
                        End If

                        ' Iteraciones is incremented before this test, so 1000 full passes run and
                        ' the 1001st aborts. The results written here are the last accumulated
                        ' ones, with the flags passed alongside.
                        If Iteraciones > NumMaxIteraciones Then
                            Dim Msg As String = "Se ha alcanzado el número máximo de iteraciones (" & NumMaxIteraciones & ") sin llegar a un resultado que podamos dar por válido."
                            Msg &= vbNewLine & "· Incremento de carga " & ISp & "  " & SeccCalculo(0).IncrementosCarga(ISp).Nombre
                            Msg &= vbNewLine & "· Carga: " & ICarga & "    " & SeccCalculo(0).Cargas(ICarga).Nombre
                            If Tini_evaluada Then
                                Msg &= vbNewLine & "· Tiempo cero finalizado sin problemas"
                            Else
                                Msg &= vbNewLine & "· *** ERROR finalizando cálculo a tiempo cero ***"
                            End If
                            If Tfin_evaluada Then
                                Msg &= vbNewLine & "· Tiempo infinito finalizado sin problemas"
                            Else
                                Msg &= vbNewLine & "· *** ERROR finalizando cálculo a tiempo infinito ***"
                            End If
                            Msg &= vbNewLine & " Los resultados erroneos NO se mostrarán y quedarán en blanco las celdas"
                            MsgBox(Msg)
                            SeccCalculo(0).RellenarSecuenciaCarga(DT, ISp, ICarga, Res_esf_calc_Repetido, UnidadesTension, Tini_evaluada, Tfin_evaluada)
                            Exit Do 'Salir de Niteraciones, y pasar a la siguiente carga con los datos que hubira
                        End If

                        ' Every load is recomputed on the trimmed sections, not only the current
                        ' one. The accumulation below needs the earlier loads acting on the same
                        ' reduced geometry.
                        For k As Integer = 1 To NC
                            Dim ResOrig() As ClSeccion.ResCalculoEstatico = Nothing
                            Dim ResCalcRepetido() As ClSeccion.ResCalculoEstatico = Nothing

                            Dim MisDeformaciones_GR(1), MisCurvaturas(1) As Double
                            CalculoElasticoCarga(SecT, k, ResOrig, ResCalcRepetido, Erep_Tm2, MisDeformaciones_GR, MisCurvaturas)
                            'Resultados del cálculo a tiempo 0 y a infinito tras aplicar la carga k (ResOrig)
                            For c As Integer = 1 To NContornos
                                If Not ResOrig Is Nothing Then ResCalculoEstatico_C_T(k, c, 0) = ResOrig(c)
                                If Not ResCalcRepetido Is Nothing Then ResCalculoEstatico_C_T(k, c, 1) = ResCalcRepetido(c)
                            Next
                        Next

                        'Acumular los resultados de la secuencia k con los resultados anteriores
                        Res_esf_calc_Repetido = SecT(0).SumarSecuencia(ISp, ResCalculoEstatico_C_T, Nothing, Nothing, ICarga, Nothing, Nothing, FLog, logSecuencia, logCarga, logContorno)

                        ' Only the accumulated result at the current load decides the next trim
                        ' and the exit test.
                        For c As Integer = 1 To NContornos
                            Res_INI(c) = Res_esf_calc_Repetido(ICarga, c, 0)
                            Res_FIN(c) = Res_esf_calc_Repetido(ICarga, c, 1)
                        Next

                        'Una vez calculadas todas las tensiones, buscar traccion y debilitar la seccion, recortandola hasta el punto de paso a tension cero
                        'Mientras haya traccion, seguiremos reduciendo la seccion.
                        If Not Tini_evaluada AndAlso Not SecT(0).HayTracciones(Res_INI) Then
                            Tini_evaluada = True
                            If Not FLog Is Nothing Then
                                If logSecuencia = ISp And logCarga = SecT(0).IncrementosCarga(ISp).Cargas(ICarga) Then FLog.NuevaLinea("**** Calculo Tini finalizado ****", False)
                            End If
                        End If

                        If Not Tfin_evaluada AndAlso Not SecT(1).HayTracciones(Res_FIN) Then
                            Tfin_evaluada = True
                            If Not FLog Is Nothing Then
                                If logSecuencia = ISp And logCarga = SecT(0).IncrementosCarga(ISp).Cargas(ICarga) Then FLog.NuevaLinea("**** Calculo Tfin finalizado ****", False)
                            End If
                        End If

                        If Tini_evaluada And Tfin_evaluada Then
                            'Cuando en la iteracion se haya reducido alguna seccion a traccion (comp d1+d2>0) se habrá recortado y pasará otra iteracion
                            'para verificar que la seccion recortada es capaz de resistir los esfuerzos iniciales sin añadirles los esfuerzos recalculados
                            'Si termina el cálculo de iteraciones (ninguna traccion ó haber llegador al NumMaxIteraciones se acaba la carga y se 
                            'guardan los resultados antes de pasar a la siguiente carga).
                            'Rellenar DT y pasar a la siguiente carga
                            SeccCalculo(0).RellenarSecuenciaCarga(DT, ISp, ICarga, Res_esf_calc_Repetido, UnidadesTension, Tini_evaluada, Tfin_evaluada)
                            Exit Do 'Salir de Niteraciones, y pasar a la siguiente carga con los datos que hubira
                        End If
                    Loop

                Next

                ' Only the sections left by the last load of the increment are kept here.
                SeccFinales((ISp - 1) * 2 + 1) = SecT(0)
                SeccFinales((ISp - 1) * 2 + 2) = SecT(1)

            Next

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function RellenaDTCargas(ByRef Resultado(,,) As ClSeccion.ResCalculoEstatico, ByRef DT As DataTable) As Boolean
        Try
            Dim NC As Integer = Cargas.Count
            For i As Integer = 1 To NC
                Dim NContornos As Integer = Me.ColContornos.Count
                For j As Integer = 1 To NContornos
                    ' There are 22 slots, one per column of CrearDT, in the same order. Column 0
                    ' is left empty and Coeficiente is always 1.
                    Dim array(21) As Object

                    array(0) = Nothing
                    array(1) = 1
                    array(2) = i
                    array(3) = Cargas(i).Nombre
                    array(4) = j
                    array(5) = Me.ColContornos(j).Nombre

                    For IT As Integer = 0 To 1 'Tiempo 0 y tiempo infinito
                        ' The initial-time block fills columns 6 to 13 and the infinite-time block
                        ' fills columns 14 to 21. That is why the offset is 8 per time.
                        Dim k As Integer = IT * 8

                        With Resultado(i, j, IT)
                            ' Heights are stored in metres and multiplied by 100 for the cm
                            ' columns. Values are rounded to 2 or 1 decimals before they are
                            ' stored.
                            array(6 + k) = CDbl(Format(.Vsup_m * 100, "0.00"))
                            array(7 + k) = CDbl(Format(.Vinf_m * 100, "0.00"))
                            array(8 + k) = CDbl(Format(.Yn_cm, "0.0"))
                            array(9 + k) = CDbl(Format(.TensionSup_kgcm2, "0.0"))
                            array(10 + k) = CDbl(Format(.TensionInf_kgcm2, "0.0"))
                            array(11 + k) = CDbl(Format(.Tao, "0.0"))
                            ' The comparison stress is shown only for metallic contours. A zero
                            ' %LE is shown as an empty cell.
                            If .EsMetalico Then
                                array(12 + k) = CDbl(Format(.Tcomp, "0.0"))
                            Else
                                array(12 + k) = Nothing
                            End If
                            If .PorcLE <> 0 Then
                                array(13 + k) = CDbl(Format(.PorcLE, "0.0"))
                            Else
                                array(13 + k) = Nothing
                            End If
                        End With
                    Next
                    DT.Rows.Add(array)
                Next
            Next

            ' If an exception occurs, the function shows the error and falls through, returning
            ' the default False.
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Function CrearDT() As DataTable
        Try
            Dim DT As New DataTable("Resultados")
            ' The column order must match the slot indices used in RellenaDTCargas. The ∞ columns
            ' mirror the first eight result columns for infinite time.
            DT.Columns.Add("Secuencia", Type.GetType("System.Int32"))
            DT.Columns.Add("Coeficiente", Type.GetType("System.Double"))
            DT.Columns.Add("Carga", Type.GetType("System.Int32"))
            DT.Columns.Add("NombreCarga", Type.GetType("System.String"))
            DT.Columns.Add("Nsp", Type.GetType("System.Int32"))
            DT.Columns.Add("NombreSp", Type.GetType("System.String"))
            DT.Columns.Add("Vsup(cm)", Type.GetType("System.Double"))
            DT.Columns.Add("Vinf(cm)", Type.GetType("System.Double"))
            DT.Columns.Add("Vn(cm)", Type.GetType("System.Double"))
            DT.Columns.Add("Tsup", Type.GetType("System.Double"))
            DT.Columns.Add("Tinf", Type.GetType("System.Double"))
            DT.Columns.Add("Tao", Type.GetType("System.Double"))
            DT.Columns.Add("Tcomp", Type.GetType("System.Double"))
            DT.Columns.Add("%LE", Type.GetType("System.Double"))

            DT.Columns.Add("Vsup∞(cm)", Type.GetType("System.Double"))
            DT.Columns.Add("Vinf∞(cm)", Type.GetType("System.Double"))
            DT.Columns.Add("Vn∞(cm)", Type.GetType("System.Double"))
            DT.Columns.Add("Tsup∞", Type.GetType("System.Double"))
            DT.Columns.Add("Tinf∞", Type.GetType("System.Double"))
            DT.Columns.Add("Tao∞", Type.GetType("System.Double"))
            DT.Columns.Add("Tcomp∞", Type.GetType("System.Double"))
            DT.Columns.Add("%LE∞", Type.GetType("System.Double"))

            Return DT
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Calcula el área (A_m2) y la inercia (I_m4), respecto al centro de gravedad de la seccion total o de una de sus subsecciones,
    ''' las características geométricas de la sección deducidas por los materiales de refuerzo y añadiendo los materiales añadidos.
    ''' </summary>
    ''' <param name="TipoAccion"></param>
    ''' <param name="Subseccion"></param>
    ''' <param name="A_m2"></param>
    ''' <param name="I_m4"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CalculoConstantes(TipoAccion As Integer, Subseccion As Integer, ByRef A_m2 As Double, ByRef I_m4 As Double, ByRef Vg_m As Double) As Boolean
        Try

            Me.CalcularPropiedades(TiposCalculo.EsfuerzosResistentes, TipoAccion, Subseccion)

            A_m2 = Me.A * Me.Coef_m * Me.Coef_m
            Vg_m = Me.VG_m
            I_m4 = Me.I1 * Me.Coef_m ^ 4

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Calcula las tensiones normales máximas y mínimas (inferior y superior si hay superficies salientes ó cóncavas) a causa
    ''' de los esfuerzos normal y flexión en cada uno de los contornos de la seccion.
    ''' </summary>
    ''' <param name="TipoAccion_012">1: con minoración de coeficientes de seguridad de acciones variables
    '''                              2: con mayoración
    '''                              0: sin minoración ni mayoración de acciones
    '''                              (este dato se usa para saber que parte de la matriz es N y cual es M y calcular n )</param>
    ''' <param name="Afectada">Nº de indice de la subseccion analizada</param>
    ''' <param name="IR_m4">Inercia de la seccion afectada</param>
    ''' <param name="VGR_m">Posicion del cdg de la seccion afectada en m</param>
    ''' <param name="N_T">Solicitaciones N_T (en T)</param>
    ''' <param name="M_mT">Solicitaciones M_mT (en m*T)</param>
    ''' <param name="RespEpsilonGR"></param>
    ''' <param name="RespCurvatura"></param>
    ''' <param name="ResIncrementar"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CalculoElasticoContornos(TipoAccion_012 As Integer, Afectada As Integer, Er_Tm2 As Double, AR_m2 As Double, IR_m4 As Double, VGR_m As Double, N_T As Double, M_mT As Double,
                                              ByRef RespEpsilonGR As Double, ByRef RespCurvatura As Double,
                                              Optional ByRef ResIncrementar() As ClSeccion.ResCalculoEstatico = Nothing) As ClSeccion.ResCalculoEstatico()
        Try
            Dim NContornos As Integer = Me.ColContornos.Count

            Dim Res() As ClSeccion.ResCalculoEstatico
            ReDim Res(NContornos)

            ' 9.999999E+06 is used as the out-of-range value when stiffness, area or inertia is
            ' zero, which avoids dividing by zero.
            If Er_Tm2 = 0 Then
                RespEpsilonGR = 9.999999E+06
                RespCurvatura = 9.999999E+06
            Else
                'AR_m2 es la suma de las areas reducidas de los materiales de refuerzo, por el coeficiente de equivalencia, para
                'que tenga un form tensor con esfuerzo reducido y no con un esfuerzo inflado por el coef de equivalencia
                If AR_m2 <> 0 Then RespEpsilonGR = N_T / (Er_Tm2 * AR_m2) Else RespEpsilonGR = 9.999999E+06

                ' Curvature is M/(E·I). Example: M = 50 mT and I = 0.1 m4 give 1.67e-4 per metre.
                If IR_m4 <> 0 Then RespCurvatura = M_mT / (Er_Tm2 * IR_m4) Else RespCurvatura = 9.999999E+06
            End If
            'Tensiones normales máximas en cada contorno. El orden de los contornos es cada uno de los de zona neta de hormigón y cada uno de
            '•	los de la armadura pasiva (ver la ayuda de definición de secciones para confirmar el orden en las geometrías mixtas)
            For i As Integer = 1 To NContornos
                Res(i) = CalculoElasticoContorno(TipoAccion_012, i, Afectada, AR_m2, IR_m4, VGR_m, N_T, M_mT)
                ' Only the four stress fields are accumulated into ResIncrementar. The returned
                ' Res still holds this increment alone. ResIncrementar needs at least NContornos +
                ' 1 entries.
                If Not ResIncrementar Is Nothing Then
                    'Para los incrementos restantes de carga de cada sección,
                    'debemos acumular (incrementar) esos valores tensionales a las tensiones ya calculadas antes,
                    'para obtener la tension total, y luego combinar las tensiones totales en cada sección para conseguir
                    'la tension resultante de la acumulación de secciones:
                    With ResIncrementar(i)
                        .TensionSup_kgcm2 += Res(i).TensionSup_kgcm2
                        .TensionInf_kgcm2 += Res(i).TensionInf_kgcm2
                        .Tao += Res(i).Tao
                        .Tcomp += Res(i).Tcomp
                    End With
                End If
            Next

            Return Res

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Calcula las tensiones normales máximas y mínimas (inferior y superior si hay superficies salientes ó cóncavas) a causa
    ''' de los esfuerzos normal y flexión en cada uno de los contornos de la seccion.
    ''' </summary>
    ''' <param name="TipoAccion_012">1: con minoración de coeficientes de seguridad de acciones variables
    '''                              2: con mayoración
    '''                              0: sin minoración ni mayoración de acciones
    '''                              (este dato se usa para saber que parte de la matriz es N y cual es M y calcular n )</param>
    ''' <param name="Contorno">Contorno de la seccion (contornos de sección total)</param>
    ''' <param name="Afectada">Nº de indice de la subseccion analizada</param>
    ''' <param name="IR_m4">Inercia de la seccion afectada</param>
    ''' <param name="VGR_m">Posicion del cdg de la seccion afectada en m</param>
    ''' <param name="N_T">Solicitaciones N_T (en T)</param>
    ''' <param name="M_mT">Solicitaciones M_mT (en m*T)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CalculoElasticoContorno(TipoAccion_012 As Integer, Contorno As Integer, Afectada As Integer, AR_m2 As Double, IR_m4 As Double, VGR_m As Double, N_T As Double, M_mT As Double) As ClSeccion.ResCalculoEstatico
        Try
            ' A zero area or inertia returns Nothing for the contour, so callers can receive empty
            ' entries.
            If AR_m2 = 0 Then Return Nothing
            If IR_m4 = 0 Then Return Nothing

            Dim Vmin_m, Vmax_m As Double

            'Obtener Coordenada cartesiana en m de la cara superior e inferior del contorno (V(1)
            'y V(2)) y obtener la función del contorno (F)
            Vmin_m = Me.ColContornos(Contorno).VMinCalc_m(_Coef_m)
            Vmax_m = Me.ColContornos(Contorno).VMaxCalc_m(_Coef_m)

            'Obtener V_m
            Dim Res As New ClSeccion.ResCalculoEstatico

            ' The top face takes the minimum coordinate and the bottom face the maximum. A
            ' positive M therefore raises the stress at the bottom face.
            Res.Vsup_m = Vmin_m
            Res.Vinf_m = Vmax_m

            'Comprobacion para evitar error de division por 0, en el caso de estados de carga sin esfuerzos
            'Asignarle o no nset en funcion de si se esta calculando un contenido de la subseccion afectada por la carga o no.
            If ElContornoEstaEnLaSubseccion(Contorno, Afectada) Then
                If Me.ColContornos(Contorno).Area <> 0 Then
                    Dim nset As Double
                    ' Action type 1 uses n1, type 2 uses n2, and any other value uses n0. If nset
                    ' is 0, both stresses are 0.
                    Select Case TipoAccion_012
                        Case 1 : nset = Me.ColContornos(Contorno).n1
                        Case 2 : nset = Me.ColContornos(Contorno).n2
                        Case Else : nset = Me.ColContornos(Contorno).n0
                    End Select
                    Dim InvN As Double = 0
                    If nset <> 0 Then InvN = 1 / nset

                    'Tensiones máxima y mínima del contorno:
                    Dim TextremoSup As Double = nset * (N_T / AR_m2 + (Vmin_m - VGR_m) * M_mT / IR_m4) * 1000 / 10000 'v2
                    ' Converts the stress n·(N/A + (y − yG)·M/I) from T/m2 to kg/cm2: ×1000 for T
                    ' to kg and /10000 for m2 to cm2. Example: n = 1, N = 100 T, A = 0.5 m2, y −
                    ' yG = 0.3 m, M = 50 mT, I = 0.1 m4 gives 200 + 150 = 350 T/m2, which is 35
                    ' kg/cm2.
                    Dim TextremoInf As Double = nset * (N_T / AR_m2 + (Vmax_m - VGR_m) * M_mT / IR_m4) * 1000 / 10000 'v1

                    Res.TensionSup_kgcm2 = TextremoSup
                    Res.TensionInf_kgcm2 = TextremoInf
                    Res.Tao = 0

                    'Propiedades extra
                    CalculaPropAdicional(Contorno, Res)

                Else
                    ' Contours with zero area, or outside the affected subsection, keep their face
                    ' heights but carry zero stress. Tcomp and %LE stay at their defaults.
                    Res.TensionSup_kgcm2 = 0
                    Res.TensionInf_kgcm2 = 0
                    Res.Yn_cm = 0
                    Res.Tao = 0
                End If
            Else
                Res.TensionSup_kgcm2 = 0
                Res.TensionInf_kgcm2 = 0
                Res.Yn_cm = 0
                Res.Tao = 0
            End If

            Return Res

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Function CalculaPropAdicional(Contorno As Integer, ByRef Res As ClSeccion.ResCalculoEstatico) As Boolean
        Try
            Dim TextremoSup As Double = Res.TensionSup_kgcm2
            Dim TextremoInf As Double = Res.TensionInf_kgcm2

            Dim yn As Double = CalculaYn_m(Contorno, TextremoSup, TextremoInf) * 100
            'para los resultados en tiempo 0 es posible que no haya posición de tension 0 en el material dentro del rango allí, 
            'especialmente en cada una de las isosteticas asi que yn podria ser negativo,
            'y en ese casu descartarlo: se deja el textremo mas pequeño a cero:
            If yn > 9.999999E+06 Then yn = 9.999999E+06
            If yn < -9.999999E+06 Then yn = -9.999999E+06

            Res.Yn_cm = yn

            'Propiedades extra
            If Not Me.ColContornos(Contorno).Material Is Nothing Then
                Select Case Me.ColContornos(Contorno).Material.Tipo
                    Case TipoMaterial.Acero, TipoMaterial.ARMADURA_PASIVA
                        Res.EsMetalico = True

                        Dim Tmayor_abs As Double = Math.Max(Math.Abs(TextremoSup), Math.Abs(TextremoInf))
                        ' This is the von Mises comparison stress sqrt(σ² + 3τ²), using the larger
                        ' absolute value of the two face stresses. Since Tao is 0 here, it equals
                        ' that larger absolute value.
                        Res.Tcomp = Math.Sqrt(Math.Pow(Tmayor_abs, 2) + (3 * Math.Pow(Res.Tao, 2)))

                    Case Else
                        Res.Tcomp = 0
                End Select
                ' %LE is computed only when the contour has a material. Otherwise it keeps its
                ' default.
                Res.PorcLE = PorcTensionLimiteElastico(Me.ColContornos(Contorno).Material, TextremoSup, TextremoInf, Res.Tao)
            End If

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Function PorcTensionLimiteElastico(Mat As BelreMex.CMaterial, TSup As Double, TInf As Double, Tao As Double) As Double

        'Este valor de porc tensión sobre alpha·FY nos da una ODV de cuando hay tensiones
        'biaxiales, de forma que también obtenemos una información indirecta también sobre
        'la ODV que podemos tener por los dos conceptos que aparecen en cálculo elástico:
        '•	La tensión tangencial Tao
        '•	La tensión secundaria Sigma2 perpendicular a la tensión principal (fruto del efecto Poisson)

        Try
            Dim UdTensiones As String = Mat.UdTensiones

            Select Case Mat.Tipo

                Case TipoMaterial.Acero, TipoMaterial.ARMADURA_PASIVA
                    'Obtener tensión tangencial máxima para obtener la tension tangencial máxima máxima, es decir sin signo, en kg/cm2
                    Dim TMayor_abs As Double = Math.Max(Math.Abs(TSup), Math.Abs(TInf))
                    Dim Tcomp As Double = Math.Sqrt(Math.Pow(TMayor_abs, 2) + (3 * Math.Pow(Tao, 2)))

                    ' For metals, %LE is the comparison stress as a percentage of FT_Min, after
                    ' FT_Min is converted to kg/cm2.
                    Dim TensAdmun As Double = CalculaUnidades(TiposUnidades.Tension, Mat.FT_Min_Ud, UdTensiones, "kg/cm2")
                    Return CDbl(Format(Tcomp / TensAdmun * 100, "0.00"))

                Case Else
                    Dim FC_Min_kgcm2 As Double = CalculaUnidades(TiposUnidades.Tension, Mat.FC_Min_Ud, UdTensiones, "kg/cm2")
                    Dim FT_Min_kgcm2 As Double = CalculaUnidades(TiposUnidades.Tension, Mat.FT_Min_Ud, UdTensiones, "kg/cm2")

                    Dim PorcFC As Double = 0
                    Dim PorcFT As Double = 0

                    If FC_Min_kgcm2 <> 0 Then
                        ' Compression is negative, so only the most negative stress, capped at 0,
                        ' is checked against FC_Min. Tension is checked against FT_Min.
                        Dim Tmin As Double = Math.Min(Math.Min(TSup, TInf), 0)
                        PorcFC = Math.Abs(Tmin / FC_Min_kgcm2 * 100)
                    End If
                    If FT_Min_kgcm2 <> 0 Then
                        Dim Tmax As Double = Math.Max(Math.Max(TSup, TInf), 0)
                        PorcFT = Math.Abs(Tmax / FT_Min_kgcm2 * 100)
                    End If

                    ' The larger percentage governs. Example: TSup = −60, TInf = 5, FC = 250 and
                    ' FT = 25 give 24% and 20%, so the result is 24. A strength of 0 skips its own
                    ' check.
                    Return CDbl(Format(Math.Max(PorcFC, PorcFT), "0.00"))

            End Select

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

End Class
