Option Strict Off
Option Explicit On

''' <summary>
''' Vista en tabla de las zapatas del proyecto (ventana hija de la lista de zapatas): dimensiones,
''' conexión, tensiones, vuelco, deslizamiento, punzonamiento y armado de cada una. Se rellena al
''' abrirse y cada vez que se activa, para mostrar el último cálculo.
''' </summary>
Public Class FZapatasTabla

    ''' <summary>
    ''' Proyecto de zapatas cuyas zapatas se muestran.
    ''' </summary>
    Public z_Zap As EHE08.Zapatas

    Private Sub Rellenar()
        Try
            Tabla.Columns.Clear()
            Tabla.Rows.Clear()
            For Each Col As String In New String() {"Nº", "Nombre", "Tipo", "Forma", "Largo (m)", "Ancho (m)", "Canto (m)", "Conexión", "Nudos",
                                                    "σmax (kg/cm²)", "CDS vuelco", "CDS desliz.", "CDS punz.", "Armado inferior", "Armado superior"}
                Tabla.Columns.Add(Col, Col)
            Next
            If z_Zap Is Nothing Then Exit Sub

            For N As Integer = 1 To z_Zap.Zapatas.Count
                Dim Z As EHE08.Zapata = z_Zap.Zapatas(N)
                Dim Largo, Ancho As Double
                If Z.GeometriaPlanta IsNot Nothing Then
                    Largo = Z.GeometriaPlanta.AnchoMax()
                    Ancho = Z.GeometriaPlanta.CantoMax()
                End If
                ' Los resultados son los del último cálculo; el peor valor de todas las hipótesis.
                Dim TensMax, Vuelco, Desliza, Punz As Double
                Dim Calculada As Boolean = False
                Try
                    For H As Integer = 1 To Z.Hipotesis.Count
                        If H = 1 Then
                            TensMax = Z.Res_TensionMax_kg_cm2(H) : Vuelco = Z.Res_CDS_Vuelco(H)
                            Desliza = Z.Res_CDS_Deslizamiento(H) : Punz = Z.Res_PunzCDS(H)
                        Else
                            TensMax = Math.Max(TensMax, Z.Res_TensionMax_kg_cm2(H)) : Vuelco = Math.Min(Vuelco, Z.Res_CDS_Vuelco(H))
                            Desliza = Math.Min(Desliza, Z.Res_CDS_Deslizamiento(H)) : Punz = Math.Min(Punz, Z.Res_PunzCDS(H))
                        End If
                    Next
                    Calculada = Z.Hipotesis.Count > 0
                Catch ex As Exception
                    ' Sin cálculo previo los resultados no existen todavía.
                    Calculada = False
                End Try

                Dim ArmInf As String = ""
                Dim ArmSup As String = ""
                If Calculada Then
                    If Z.Res_NumeroRedondosInf > 0 Then ArmInf = Z.Res_NumeroRedondosInf & "Ø" & Z.DiametroInf_mm & " /m"
                    If Z.Res_NumeroRedondosSup > 0 Then ArmSup = Z.Res_NumeroRedondosSup & "Ø" & Z.DiametroSup_mm & " /m"
                End If

                Tabla.Rows.Add(N, Z.Nombre, Z.TipoZapata, Z.Forma, Format(Largo, "0.00"), Format(Ancho, "0.00"), Format(Z.Canto, "0.00"),
                               Z.TipoConexion.ToString, Z.Nudos,
                               If(Calculada, Format(TensMax, "0.00"), ""), If(Calculada, Format(Vuelco, "0.00"), ""),
                               If(Calculada, Format(Desliza, "0.00"), ""), If(Calculada, Format(Punz, "0.00"), ""),
                               ArmInf, ArmSup)
            Next
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FZapatasTabla_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Rellenar()
    End Sub

    Private Sub FZapatasTabla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Rellenar()
    End Sub

End Class
