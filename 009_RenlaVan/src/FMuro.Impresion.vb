' Builds a printed report of a wall calculation and keeps the form's results current while inputs
' are edited. ImprimirMuro asks for a title, then writes the input data and the results of three
' load hypotheses onto the StrPrint object, reading them from the form's text boxes and labels. It
' finishes by handing that object to IniciaImpresionDoc. Shared handlers rerun CalcularMuro on
' each text change in the listed inputs and pass their key presses to KeyPress_CorrigeComa, so the
' result labels the report reads reflect the last edit.
#Region "Imports"

Imports SW.Form

#End Region

Partial Public Class FMuro
    Inherits System.Windows.Forms.Form

#Region "Impresión"
    ''' <summary>
    ''' Writes every report line in order through DibujaTexto with the same first argument "N". It
    ''' prints the result labels' current Text as they stand and does no recalculation itself.
    ''' </summary>
    Private Sub ImprimirMuro(ByVal CLP As StrPrint.StrPrint)
        ' Tierras and Liquido collect the load-combination captions printed after hypotheses II
        ' and I. They start empty, so if no option is checked both captions reduce to the
        ' self-weight term.
        Dim Tierras As String = ""
        Dim Liquido As String = ""
        ' InputBox returns an empty string when cancelled, so printing still goes ahead with a
        ' blank title.
        Dim Titulo As String = InputBox("Título", "", "")

        'Introducción de datos
        CLP.SelraTra.TituloDescripcion = Titulo
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "  ——————")
        CLP.DibujaTexto("N", "  DATOS:")
        CLP.DibujaTexto("N", "  ——————")
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "      Altura de muro              = " & t_hm.Text & " m")
        CLP.DibujaTexto("N", "      Espesor del muro en cabeza  = " & t_em.Text & " m")
        CLP.DibujaTexto("N", "      Inc. espesor a la derecha   = " & t_ed.Text & " m")
        CLP.DibujaTexto("N", "      Inc. espesor a la izquierda = " & t_ei.Text & " m")
        CLP.DibujaTexto("N", "      Inc. espesor a la derecha   = " & t_ed.Text & " m")
        CLP.DibujaTexto("N", "      Longitud de zapata          = " & t_lz.Text & " m")
        CLP.DibujaTexto("N", "      Canto de la zapata          = " & t_hz.Text & " m")
        CLP.DibujaTexto("N", "      Excentricidad del muro      = " & t_e.Text & " m")
        CLP.DibujaTexto("N", "")
        ' The soil block is printed only when ChTierras is checked, and only then does Tierras get
        ' its soil, water-table and surcharge prefix.
        If ChTierras.Checked Then
            Tierras = " Tierras + N.F. + Sobrecarga q + "
            CLP.DibujaTexto("N", "      Coef. empuje activo horizontal      = " & t_kah.Text)
            CLP.DibujaTexto("N", "      Densidad seca tierras               = " & t_dd.Text & " t/m³")
            CLP.DibujaTexto("N", "      Densidad sumergida tierras          = " & t_ds.Text & " t/m³")
            CLP.DibujaTexto("N", "      Altura de tierras sobre el arranque = " & t_ht.Text & " m")
            CLP.DibujaTexto("N", "      Altura de N.F. sobre arranque       = " & t_hnf.Text & " m")
            CLP.DibujaTexto("N", "      Sobrecarga en el terreno            = " & t_q.Text & " t/m²")
        End If
        CLP.DibujaTexto("N", "")
        ' Liquido is assigned rather than appended here because it is still empty at this point.
        If ChLiquido.Checked Then
            Liquido = " Líquido + "
            CLP.DibujaTexto("N", "      Densidad del líquido                = " & t_dl.Text & " t/m³")
            CLP.DibujaTexto("N", "      Altura de líquido sobre el arranque = " & t_hl.Text & " m")
            CLP.DibujaTexto("N", "")
        End If
        CLP.DibujaTexto("N", "")
        If ChAccionesExt.Checked Then
            Liquido += " Acciones puntuales exteriores + "
            Tierras += " Acciones puntuales exteriores + "
            CLP.DibujaTexto("N", "      Altura pto. aplicación acciones puntuales = " & t_hc.Text & " m")
            CLP.DibujaTexto("N", "      Axil puntual       = " & t_nc.Text & " t")
            CLP.DibujaTexto("N", "      Cortante puntual   = " & t_qc.Text & " t")
            CLP.DibujaTexto("N", "      Flector puntual    = " & t_mc.Text & " mt")
        End If
        ' Self weight is appended unconditionally and last, which closes the trailing " + " left
        ' by any earlier term.
        Liquido += " Peso proPIo "
        Tierras += " Peso proPIo "

        'Resultados
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "  ———————————")
        CLP.DibujaTexto("N", "  RESULTADOS:")
        CLP.DibujaTexto("N", "  ———————————")
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "      HIPÓTESIS I:  (sin mayorar)   " & Liquido)
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "            N arranque = " & LN1.Text & " t")
        CLP.DibujaTexto("N", "            Q arranque = " & LQ1.Text & " t")
        CLP.DibujaTexto("N", "            M arranque = " & LM1.Text & " mt")
        CLP.DibujaTexto("N", "            CDS deslizamiento = " & LDes1.Text)
        CLP.DibujaTexto("N", "            CDS vuelco        = " & LVuelco1.Text)
        CLP.DibujaTexto("N", "            CDS punzonamiento = " & LPunz1.Text)
        CLP.DibujaTexto("N", "            Tensión máxima    = " & LTension1.Text & " kp/cm²")
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "      HIPÓTESIS II:  (sin mayorar)   " & Tierras)
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "            N arranque = " & LN2.Text & " t")
        CLP.DibujaTexto("N", "            Q arranque = " & LQ2.Text & " t")
        CLP.DibujaTexto("N", "            M arranque = " & LM2.Text & " mt")
        CLP.DibujaTexto("N", "            CDS deslizamiento = " & LDes2.Text)
        CLP.DibujaTexto("N", "            CDS vuelco        = " & LVuelco2.Text)
        CLP.DibujaTexto("N", "            CDS punzonamiento = " & LPunz2.Text)
        CLP.DibujaTexto("N", "            Tensión máxima    = " & LTension2.Text & " kp/cm²")
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "      HIPÓTESIS III:  (sin mayorar)    Todas las acciones")
        CLP.DibujaTexto("N", "")
        CLP.DibujaTexto("N", "            N arranque = " & LN3.Text & " t")
        CLP.DibujaTexto("N", "            Q arranque = " & LQ3.Text & " t")
        CLP.DibujaTexto("N", "            M arranque = " & LM3.Text & " mt")
        CLP.DibujaTexto("N", "            CDS deslizamiento = " & LDes3.Text)
        CLP.DibujaTexto("N", "            CDS vuelco        = " & LVuelco3.Text)
        CLP.DibujaTexto("N", "            CDS punzonamiento = " & LPunz3.Text)
        CLP.DibujaTexto("N", "            Tensión máxima    = " & LTension3.Text & " kp/cm²")
        CLP.DibujaTexto("N", "")

        'Fin
        IniciaImpresionDoc(CLP)
    End Sub
#End Region

#Region "Doble click"
    ''' <summary>
    ''' One handler covers all input boxes plus TFi. Each text change reruns CalcularMuro, so
    ''' results update as the user types.
    ''' </summary>
    Private Sub t_dd_TextChanged(sender As Object, e As EventArgs) Handles t_hnf.TextChanged, t_hl.TextChanged, t_hc.TextChanged, t_dl.TextChanged, t_e.TextChanged, t_q.TextChanged, t_nc.TextChanged, t_mc.TextChanged, t_lz.TextChanged, t_hz.TextChanged, t_kah.TextChanged, t_ht.TextChanged, t_dd.TextChanged, t_ds.TextChanged, t_qc.TextChanged, t_ed.TextChanged, t_ei.TextChanged, t_em.TextChanged, t_hm.TextChanged, TFi.TextChanged
        CalcularMuro()
    End Sub
    ''' <summary>
    ''' Every key press in the same boxes is passed to KeyPress_CorrigeComa along with its event
    ''' arguments.
    ''' </summary>
    Private Sub t_dd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_hnf.KeyPress, t_hl.KeyPress, t_hc.KeyPress, t_dl.KeyPress, t_e.KeyPress, t_q.KeyPress, t_nc.KeyPress, t_mc.KeyPress, t_lz.KeyPress, t_hz.KeyPress, t_kah.KeyPress, t_ht.KeyPress, t_dd.KeyPress, t_ds.KeyPress, t_qc.KeyPress, t_ed.KeyPress, t_ei.KeyPress, t_em.KeyPress, t_hm.KeyPress, TFi.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub
    Private Sub GrAccionesExt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrAccionesExt.Enter

    End Sub
#End Region

End Class
