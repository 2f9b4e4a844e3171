''' <summary>
''' Startup license dialog. It shows the license text, lets the user accept it, quit the program, or
''' open an activation window. Loading reads the session's activation type to decide whether the
''' register button is shown. It also sets the checkbox from the stored setting that controls
''' showing the license at start. Accepting writes the checkbox back to that setting and closes with
''' DialogResult.OK. Cancelling, or any error during loading, ends the whole process.
''' </summary>
Public Class FLicencia

    Private Sub FLicencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' A ClEstructura is created only to read its Sesion. The reference is dropped once the
            ' activation type has been checked.
            Dim clE = New ClEstructura
            ' When activation goes through GestorLicencias, the register button is hidden, so
            ' FAcceso cannot be opened from this form.
            If clE.Sesion.Activacion = RenlaVan.ModActivacion.TipoActivacion.GestorLicencias Then
                BRegistrar.Visible = False
            End If
            clE = Nothing

            ' The checkbox starts with the stored value, so the choice made at the last acceptance
            ' is shown again.
            ChRecordar.Checked = My.Settings._NoMostrarLicenciaAlIniciar

            Dim Licencia As String

            ' The text is built line by line with vbCrLf separators. The empty appends put blank
            ' lines between clauses in the multiline box.
            Licencia = "CONTRATO DE LICENCIA DE USO DE SOFTWARE DE STR INGENIERA"
            Licencia = Licencia & vbCrLf & "--------------------------------------------------------"
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & " · STR Cálculo de estructuras."
            Licencia = Licencia & vbCrLf & " · STR Hormigón."
            Licencia = Licencia & vbCrLf & ""

            Licencia = Licencia & vbCrLf & "EL USO DEL PROGRAMA SUPONE LA ACEPTACION DE TODOS LOS TERMINOS DE ESTA LICENCIA."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "La licencia sólo será válida acompañada de la factura de compra y justificación de pago de la misma"
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "STR Ingeniería como PROPIETARIO ÚNICO Y EXCLUSIVO del programa establece la presente LICENCIA DE USO para su empleo en un único puesto de trabajo instalado en un solo equipo por cada licencia contratada, a favor del comprador (licenciatario), según la correspondiente factura que se considerará como anexo a esta licencia, de acuerdo con las siguientes cláusulas:"
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "1.- Queda totalmente prohibido el uso profesional del programa en su versión demo, la cual deberá usarse exclusivamente con el fin de evaluar la aplicación."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "2.- Queda totalmente prohibida la reproducción total o parcial del programa sin la autorización por escrito de su propietario. Tal prohibición incluye el listado, copia en disco y manipulación del programa o de sus partes."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "3.- Queda totalmente prohibido cualquier actividad mercantil susceptible de ser realizada con el programa, tales como cesión, alquiler, préstamo, etc..."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "4.- Garantía: El propietario garantiza que el software proporciona los servicios y funciones descritos de manera general en la documentación y que los soportes físicos en los que se entrega están libres de todo defecto de fabricación. A tenor de la presente garantía, su único recurso y la única responsabilidad del propietario del programa consiste en corregir los errores, reemplazar los soportes físicos, o reembolsar los derechos de licencia y rescindir la presente licencia. Este recurso implica la devolución del software en un plazo de noventa (90) días desde la fecha de entrega."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "5.- Renuncia: EL SOFTWARE DE CALCULO DE ESTRUCTURAS Y DEMAS SOFTWARE TÉCNICO SON INSTRUMENTOS DESTINADOS A SER USADOS UNICAMENTE POR PROFESIONALES DEBIDAMENTE FORMADOS. NO SUSTITUYEN SU BUEN JUICIO PROFESIONAL. EL PROPIETARIO DEL SOFTWARE NO SERÁ RESPONSABLE EN ABSOLUTO DE LOS RESULTADOS OBTENIDOS CON LA UTILIZACIÓN DEL SOFTWARE. INCUMBE A LAS PERSONAS QUE UTILIZAN EL SOFTWARE LA SUPERVISIÓN, GESTIÓN Y CONTROL DEL SOFTWARE. ESTA RESPONSABILIDAD INCLUYE LA DETERMINACIÓN DE USOS APROPIADOS PARA EL SOFTWARE ASÍ COMO LA SELECCIÓN DEL SOFTWARE Y HARDWARE Y DEMÁS PROGRAMAS CON OBJETO DE OBTENER LOS RESULTADOS PREVISTOS. INCUMBE ASIMISMO A LAS PERSONAS QUE UTILIZAN EL SOFTWARE LA TAREA DE ESTABLECER PROCEDIMIENTOS INDEPENDIENTES ADECUADOS PARA COMPROBAR LA FIABILIDAD Y LA PRECISIÓN DE TODO RESULTADO DEL PROGRAMA, Y EN ESPECIAL DE TODOS LOS ELEMENTOS DISEÑADOS UTILIZANDO EL SOFTWARE."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "6.- Limitación de responsabilidad: EL PROPIETARIO DEL PROGRAMA NO ES RESPONSABLE EN NINGÚN CASO DE PERDIDAS O PERJUICIOS CUALESQUIERA QUE SEAN, Y EN ESPECIAL DE LA PERDIDA DE DATOS, PERDIDA DE BENEFICIOS, GASTOS DE COBERTURA U OTROS DAÑOS O PERJUICIOS ESPECIALES IMPREVISTOS, CONSECUENTES O INDIRECTOS QUE DIMANEN DE LA UTILIZACIÓN DEL SOFTWARE O DE LA DOCUMENTACIÓN O DE LA INCAPACIDAD PARA UTILIZARLOS, CUALESQUIERA QUE SEA LA CAUSA Y BAJO CUALQUIER TEORÍA DE RESPONSABILIDAD. RECONOCE Ud. QUE LOS DERECHOS DE LICENCIA REFLEJAN ESTA ATRIBUCIÓN DE RIESGO. EN TODO CASO Ud. RECONOCE QUE TODA RESPONSABILIDAD DEL PROPIETARIO DEL SOFTWARE DIMANENTE DEL PRESENTE CONTRATO DE CONCESIÓN DE LICENCIA SE LIMITA AL PRECIO DE COMPRA."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "7.- El usuario del programa debe tener los conocimientos técnicos necesarios para comprender los procesos que realiza la aplicación e interpretar correctamente los resultados. Se prohibe el uso del programa a personal no titulado en ingeniería o arquitectura."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "8.- En caso de que el usuario del programa desee una certificación de los resultados de un determinado cálculo, será necesaria la contratación de dicha certificación a STR y será visada obligatoriamente por STR en el Colegio de Ingenieros de Caminos. STR no reconocerá como suyo ningún cálculo que no haya sido visado explicitamente por ingenieros de STR, incluso cuando se hayan empleado aplicaciones de STR para desarrollarlo."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "9.- Disposiciones generales: El propietario del software pondrá término a la presente licencia sin previo aviso ni acción si Ud., el concesionario de la licencia, entra en estado de quiebra, hace un acuerdo con sus acreedores o decide liquidar."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "10.- Disposiciones generales: Si alguna de  las disposiciones de  las condiciones de la presente licencia resulta ser inválida o inaplicable de por ley, las demás condiciones de la presente licencia seguirán estando plenamente en vigor ."
            Licencia = Licencia & vbCrLf & ""
            Licencia = Licencia & vbCrLf & "11.- Este documento sustituye a anteriores licencias concedidas de anteriores versiones del mismo software, que quedan totalmente anuladas."

            ' Everything is assigned to the text box in one step, after the whole string is built.
            TLicencia.Text = Licencia

        Catch ex As Exception
            ' After the error is reported, End terminates the application. A failure while loading
            ' therefore never leaves the dialog open without its text.
            Call MITEVEX.Util.MostrarError(ex, "")
            End
        End Try
    End Sub

    Private Sub b_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_ok.Click
        Try
            ' The checkbox state is stored only when the user accepts. Closing any other way
            ' leaves the stored value unchanged.
            My.Settings._NoMostrarLicenciaAlIniciar = ChRecordar.Checked

            ' Setting DialogResult before Close lets a caller that used ShowDialog see acceptance
            ' as DialogResult.OK.
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Declining the license runs End, which stops the entire process at once instead of just
    ''' closing this form.
    ''' </summary>
    Private Sub b_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cancel.Click
        End
    End Sub

    Private Sub BRegistrar_Click(sender As Object, e As EventArgs) Handles BRegistrar.Click
        Try

            ' FAcceso is shown modally, so the activation check below runs only after that window
            ' closes.
            Dim fp = New ZalmeLix.FAcceso
            fp.ShowDialog()

            ' A new ClEstructura is created after the activation window closes, and its session is
            ' queried from there.
            Dim clEstructura = New ClEstructura
            ' GestorLicencias can be Nothing, and then no check is made. The inner test shows a
            ' message only when EstaActivado(False) returns True. Otherwise nothing is reported.
            If clEstructura.Sesion.GestorLicencias IsNot Nothing Then
                If clEstructura.Sesion.GestorLicencias.EstaActivado(False) Then
                    MsgBox("El equipo está activado")
                End If
            End If
            clEstructura = Nothing

        Catch ex As Exception
            Call MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
