' Models one structural material: its type (concrete, reinforced or prestressed concrete,
' structural steel, passive or active reinforcement, other), its norm, and its stiffness, density
' and strengths. These values are stored in N/mm² and kg/m³, with cached copies in the caller's
' force and length units. Every setter of a base value or of a unit calls Calcular, which rebuilds
' those cached copies, so the units must be in place before any value setter runs. Type-specific
' detail lives in sub-objects from the EHE08 and ACI08 namespaces. The constructor, Copiar, the
' editing forms and the print and file routines all pick among these sub-objects with the same
' Select Case on Tipo and Norma. Reports go to a SelraTra editor or a StrPrint page, and
' Leer_EHE_HA and Grabar_EHE_HA read and write the concrete block followed by the passive steel
' block.
Imports System.Drawing
Imports MITEVEX
Imports EHE08
Imports TallaVik
Imports System.Windows.Forms
Imports StrPrint

''' <summary>
''' Only the constructor writes _Tipo and there is no setter, so a material keeps its type for life;
''' Clonar and Copiar carry the type over by building the destination with the same type.
''' </summary>
Public Class CMaterial

    Property Id As String
    ''' <summary>
    ''' Normativa empleada, por ejemplo EHE08, ACI08,...
    ''' </summary>
    ''' <returns></returns>
    Shared Function DimeNormativa(Norma As String) As Normativas
        ' Matching is case-insensitive through ToUpper, and the codes "1" and "2" equal the
        ' numeric values of Ehe08 and Aci08. For example "aci" becomes "ACI" and gives Aci08,
        ' while "EHE-08" matches no label and gives SinDefinir. A Nothing argument throws on
        ' ToUpper.
        Select Case Norma.ToUpper
            Case "EHE08", "EHE", "1"
                Return Normativas.Ehe08
            Case "ACI08", "ACI", "2"
                Return Normativas.Aci08
            Case Else
                Return Normativas.SinDefinir
        End Select

    End Function
    ''' <summary>
    ''' SinDefinir comes first, so it has value 0 and is what an unset Norma holds; Ehe08 is 1 and
    ''' Aci08 is 2.
    ''' </summary>
    Public Enum Normativas
        SinDefinir
        Ehe08
        Aci08
        ' Otros nombres de los mismos valores, usados por los programas que llaman
        EHE_08 = Ehe08
        EHE_08_11 = Ehe08
        ACI = Aci08
        ACI318 = Aci08
        ACI318_19 = Aci08
        ACI_318S_11 = Aci08
        AMERICA_ACI318 = Aci08
    End Enum

    Shared Function DimeTipoMaterial(Tipo As String) As TipoMaterial
        ' Spaces are dropped before matching, so "Reinforced Concrete" becomes
        ' "REINFORCEDCONCRETE" below and gives HormigonArmado. A Nothing argument throws here.
        Tipo = Tipo.Replace(" ", "")
        ' The case labels are upper-cased the same way, so the comparison ignores case. The codes
        ' "0" to "5" equal the numeric values of the first six TipoMaterial members. Anything
        ' unrecognised, including an empty string, gives Otro rather than SinDefinir.
        Select Case Tipo.ToUpper
            Case "Hormigon".ToUpper, "Hormigón".ToUpper, "Concrete".ToUpper, "0"
                Return TipoMaterial.Hormigon
            Case "HormigonArmado".ToUpper, "ReinforcedConcrete".ToUpper, "1"
                Return TipoMaterial.HormigonArmado
            Case "Acero".ToUpper, "AceroEstructural".ToUpper, "StructuralSteel".ToUpper, "Steel".ToUpper, "2"
                Return TipoMaterial.Acero
            Case "ArmaduraActiva".ToUpper, "PrestressedSteel".ToUpper, "PrestressingSteel".ToUpper, "3"
                Return TipoMaterial.ArmaduraActiva
            Case "ArmaduraPasiva".ToUpper, "ReinforcingSteel".ToUpper, "4"
                Return TipoMaterial.ArmaduraPasiva
            Case "HormigonPretensado".ToUpper, "PrestressedConcrete".ToUpper, "5"
                Return TipoMaterial.HormigonPretensado
            Case Else
                Return TipoMaterial.Otro
        End Select
    End Function
    ''' <summary>
    ''' Members count up from 0, so Hormigon is the enum default and SinDefinir is 7. The
    ''' constructor has no branch for SinDefinir, and the public Imprimir overloads return False for
    ''' it.
    ''' </summary>
    Public Enum TipoMaterial
        Hormigon
        HormigonArmado
        Acero
        ArmaduraActiva
        ArmaduraPasiva
        HormigonPretensado
        Otro
        SinDefinir
        ' Otros nombres de los mismos valores, usados por los programas que llaman
        HormigónArmado = HormigonArmado
        Hormigon_Armado = HormigonArmado
        mt_HormigonArmado = HormigonArmado
        Pretensado = HormigonPretensado
        Hormigon_Pretensado = HormigonPretensado
        mt_HormigonPretensado = HormigonPretensado
        AceroPasivo = ArmaduraPasiva
        Acero_pasivo = HormigonArmado
        A_Pasiva = ArmaduraPasiva
        Armadura_Pasiva = ArmaduraPasiva
        AceroActivo = ArmaduraActiva
        A_Activa = ArmaduraActiva
        AceroPretensado = ArmaduraActiva
        AceroEstructura = Acero
    End Enum

    ''' <summary>
    ''' Strain limits for tension and compression. The constructor sets them per type, but ey
    ''' applies them only when Tipo is Acero.
    ''' </summary>
    Property Eps_u_T As Double
    Property Eps_u_C As Double

    Property Orden As Integer
    ''' <summary>
    ''' Set once by the constructor before the type-specific setup reads it. Assigning it later
    ''' creates no concrete object, so the object matching the new norm may be Nothing.
    ''' </summary>
    Property Norma As Normativas
    ''' <summary>
    ''' Under Aci08 the constructor fills HormigonAci; under any other norm it fills Hormigon. It
    ''' never fills both.
    ''' </summary>
    Property Hormigon As Hormigon
    Property HormigonAci As ACI08.Hormigon
    ''' <summary>
    ''' AceroPasivo is created for ArmaduraPasiva and for reinforced or prestressed concrete,
    ''' AceroActivo for ArmaduraActiva and prestressed concrete, and AE only for Acero.
    ''' </summary>
    Property AceroPasivo As AceroPasivo
    Property AceroActivo As AceroActivo
    Property AE As AceroE

    ''' <summary>
    ''' Which kinds of stress the material takes. The constructor sets them per type; for example,
    ''' active reinforcement gets tension only.
    ''' </summary>
    Property Traccion As Boolean
    Property Compresion As Boolean
    Property TIgualC As Boolean

#Region "Def. difusion"
    ''' <summary>
    ''' The constructor defaults Mu to 0.2 and Term to 0.00001 for concrete types, and to 0.3 and
    ''' 0.000012 for the steels. Mu also feeds CalcularG_Nmm2.
    ''' </summary>
    Property Term As Double
    Property Mu As Double
#End Region

    Property UdFuerza As String
        Get
            Return _UdFuerza
        End Get
        Set(value As String)
            ' An empty value is rejected with a message and the old unit is kept. VB's = treats
            ' Nothing as equal to "", so Nothing is rejected too.
            If value = "" Then
                MsgBox("Unidad de fuerza incorrecta")
                Exit Property
            End If
            ' An unchanged unit returns early with no recalculation. Any other value makes
            ' Calcular rebuild every cached _Ud value in the new unit.
            If value = _UdFuerza Then Exit Property
            _UdFuerza = value
            Calcular()
        End Set
    End Property
    Property UdLongitud As String
        Get
            Return _UdLongitud
        End Get
        Set(value As String)
            If value = "" Then
                MsgBox("Unidad de longitud incorrecta")
                Exit Property
            End If
            If value = _UdLongitud Then Exit Property
            _UdLongitud = value
            Calcular()
        End Set
    End Property
    ReadOnly Property UdTensiones As String
        Get
            ' Joins the two units into a stress unit, for example "kN" and "m" give "kN/m²".
            ' Calcular uses it as the target unit for E, G and both strengths.
            Return _UdFuerza & "/" & _UdLongitud & "²"
        End Get
    End Property
    ReadOnly Property UdDensidad As String
        Get
            ' Uses a superscript three. Calcular and Ro build their own density unit string with a
            ' plain "3" and do not read this property.
            Return _UdFuerza & "/" & _UdLongitud & "³"
        End Get
    End Property

    ''' <summary>
    ''' Indica si Tipo es hormigón, hormigón armado o pretensado
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property EsHormigon As Boolean
        Get
            ' True for the three concrete types under any norm; the steel types, Otro and
            ' SinDefinir give False.
            Select Case Tipo
                Case TipoMaterial.Hormigon, TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado
                    Return True
            End Select
            Return False
        End Get
    End Property

    Public ReadOnly Property TipoTexto As String
        Get
            ' A UI culture name starting with "en", such as en-US or en-GB, gets English labels;
            ' every other culture gets Spanish ones. In both branches SinDefinir falls to Case
            ' Else and shows "S/D".
            If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                Select Case _Tipo
                    Case TipoMaterial.Acero
                        Return "Steel"
                    Case TipoMaterial.ArmaduraActiva
                        Return "Prestreeing steel"
                    Case TipoMaterial.ArmaduraPasiva
                        Return "Reinforcing steel"
                    Case TipoMaterial.Hormigon
                        Return "Concrete"
                    Case TipoMaterial.HormigonArmado
                        Return "Reinforced concrete"
                    Case TipoMaterial.HormigonPretensado
                        Return "Prestressed concrete"
                    Case TipoMaterial.Otro
                        Return "Other"
                    Case Else
                        Return "S/D"
                End Select
            Else
                Select Case _Tipo
                    Case TipoMaterial.Acero
                        Return "Acero"
                    Case TipoMaterial.ArmaduraActiva
                        Return "Arm.activa"
                    Case TipoMaterial.ArmaduraPasiva
                        Return "Arm.pasiva"
                    Case TipoMaterial.Hormigon
                        Return "Hormigón"
                    Case TipoMaterial.HormigonArmado
                        Return "Hormigón armado"
                    Case TipoMaterial.HormigonPretensado
                        Return "Hormigón pretensado"
                    Case TipoMaterial.Otro
                        Return "Otro"
                    Case Else
                        Return "S/D"
                End Select
            End If
        End Get
    End Property

    ''' <summary>
    ''' Default property, so Me("C") and Me("T") read it. The yield strain is a strength divided by
    ''' E, both in the current units. "T" selects tension, and any other key, not only "C", selects
    ''' compression.
    ''' </summary>
    Default ReadOnly Property ey(Esfuerzo_TC As String, Optional SinMinorarResistencia As Boolean = False) As Double
        Get
            ' With no stiffness yet, the strain is reported as 0 instead of dividing by zero. This
            ' stays so until some setter has triggered Calcular with a non-zero E.
            If _E_Ud = 0 Then Return 0
            Dim F As Double
            ' By default the strength is the reduced one, divided by CoefMinoracion;
            ' SinMinorarResistencia uses the unreduced value. For example FC_Ud 30, CoefMinoracion
            ' 1.5 and E_ud 30000 give 20 / 30000 ≈ 0.000667.
            If SinMinorarResistencia Then
                Select Case Esfuerzo_TC
                    Case "T"
                        F = _FT_Ud
                    Case Else
                        F = _FC_Ud

                End Select
            Else
                Select Case Esfuerzo_TC
                    Case "T"
                        F = FT_Min_Ud
                    Case Else
                        F = FC_Min_Ud

                End Select
            End If
            Dim Deformacion As Double = F / _E_Ud
            ' Only structural steel is capped by its strain limit. For example a reduced strength
            ' of 261.9 over E 210000 gives about 0.00125, below the constructor's 0.025, so it is
            ' kept.
            Select Case _Tipo
                Case TipoMaterial.Acero
                    Select Case Esfuerzo_TC
                        Case "T"
                            Deformacion = Math.Min(Deformacion, _Eps_u_T)
                        Case Else
                            Deformacion = Math.Min(Deformacion, _Eps_u_C)
                    End Select
            End Select
            Return Deformacion
        End Get
    End Property

    ''' <summary>
    ''' The constructor picks a default colour per type: light gray for concrete, blue and dark blue
    ''' for the reinforcements, red for Acero.
    ''' </summary>
    Property ColorRelleno As Color

#Region "Resistencia"
    ''' <summary>
    ''' Stored unreduced in N/mm². Setting it calls Calcular so that FT_Ud follows.
    ''' </summary>
    Property FT_Nmm2 As Double
        Get
            Return _FT_Nmm2
        End Get
        Set(value As Double)
            _FT_Nmm2 = value
            Calcular()
        End Set
    End Property
    ReadOnly Property FT_Ud As Double
        Get
            Return _FT_Ud
        End Get
    End Property
    Property FC_Nmm2 As Double
        Get
            Return _FC_Nmm2
        End Get
        Set(value As Double)
            _FC_Nmm2 = value
            Calcular()
        End Set
    End Property
    ReadOnly Property FC_Ud As Double
        Get
            Return _FC_Ud
        End Get
    End Property

    ''' <summary>
    ''' These setters do not call Calcular, because every reduced strength below divides again on
    ''' each read. A new coefficient therefore takes effect at the next read.
    ''' </summary>
    Property CoefMinoracion As Double
        Get
            Return _CoefMin
        End Get
        Set(value As Double)
            _CoefMin = value
        End Set
    End Property
    Property CoefMinoracionAcc As Double
        Get
            Return _CoefMinAcc
        End Get
        Set(value As Double)
            _CoefMinAcc = value
        End Set
    End Property

    ''' <summary>
    ''' Each reduced strength is the stored strength divided by its coefficient, and a coefficient
    ''' of 0 means no reduction. For example FT_Nmm2 3 with CoefMinoracion 1.5 gives 2, and with 0
    ''' gives 3. The Acc variants use CoefMinoracionAcc, and the Ud variants start from the cached
    ''' values in the current units.
    ''' </summary>
    ReadOnly Property FT_Min_Nmm2 As Double
        Get
            If _CoefMin = 0 Then Return _FT_Nmm2
            Return _FT_Nmm2 / _CoefMin
        End Get
    End Property
    ReadOnly Property FT_MinAcc_Nmm2 As Double
        Get
            If _CoefMinAcc = 0 Then Return _FT_Nmm2
            Return _FT_Nmm2 / _CoefMinAcc
        End Get
    End Property
    ReadOnly Property FT_Min_Ud As Double
        Get
            If _CoefMin = 0 Then Return _FT_Ud
            Return _FT_Ud / _CoefMin
        End Get
    End Property
    ReadOnly Property FT_MinAcc_Ud As Double
        Get
            If _CoefMinAcc = 0 Then Return _FT_Ud
            Return _FT_Ud / _CoefMinAcc
        End Get
    End Property
    ReadOnly Property FC_Min_Nmm2 As Double
        Get
            If _CoefMin = 0 Then Return _FC_Nmm2
            Return _FC_Nmm2 / _CoefMin
        End Get
    End Property
    ReadOnly Property FC_MinAcc_Nmm2 As Double
        Get
            If _CoefMinAcc = 0 Then Return _FC_Nmm2
            Return _FC_Nmm2 / _CoefMinAcc
        End Get
    End Property
    ReadOnly Property FC_Min_Ud As Double
        Get
            If _CoefMin = 0 Then Return _FC_Ud
            Return _FC_Ud / _CoefMin
        End Get
    End Property
    ReadOnly Property FC_MinAcc_Ud As Double
        Get
            If _CoefMinAcc = 0 Then Return _FC_Ud
            Return _FC_Ud / _CoefMinAcc
        End Get
    End Property


#End Region


    ''' <summary>
    ''' Material asignado a este cálculo
    ''' </summary>
    ''' <returns></returns>
    ReadOnly Property Tipo As TipoMaterial
        Get
            ' Returns the field set by the constructor; nothing else in the class changes it.
            Return _Tipo
        End Get
    End Property

    ''' <summary>
    ''' Stored as given. CalcularG_Nmm2 only returns a derived value, so a caller must assign it
    ''' here for G_ud to follow.
    ''' </summary>
    Property G_Nmm2 As Double
        Get
            Return _G_Nmm2
        End Get
        Set(value As Double)
            _G_Nmm2 = value
            Calcular()
        End Set
    End Property

    ''' <summary>
    ''' Setting the density calls Calcular, which rebuilds Ro_ud in the current units.
    ''' </summary>
    Property Ro_kgm3 As Double
        Get
            Return _Ro_kgm3
        End Get
        Set(value As Double)
            _Ro_kgm3 = value
            Calcular()
        End Set
    End Property
    ReadOnly Property Ro(UdFza As String, UdLong As String) As Double
        Get
            ' Empty units show a message and fall back to the stored kg/m³ value.
            If UdFza = "" Or UdLong = "" Then
                MsgBox("Uds incorrectas")
                Return Ro_kgm3
            End If
            ' Select Case True takes the first branch whose test holds. Units equal to the current
            ' ones return the cached value, "kg" with "m" returns the stored value, and anything
            ' else is converted on the spot. For example, with current units kN and m,
            ' Ro("kN","m") returns Ro_ud without converting.
            Select Case True
                Case UdFza = _UdFuerza And UdLong = _UdLongitud
                    Return Ro_ud
                Case UdFza = "kg" And UdLong = "m"
                    Return Ro_kgm3
                Case Else
                    Return CalculaUnidades(TiposUnidades.Densidad, _Ro_kgm3, "kg/m3", UdFza & "/" & UdLong & "3")
            End Select
        End Get
    End Property
    ReadOnly Property Ro_ud As Double
        Get
            Return _Ro_ud
        End Get
    End Property

    ReadOnly Property E_ud As Double
        Get
            Return _E_Ud
        End Get
    End Property
    ReadOnly Property G_ud As Double
        Get
            Return _G_Ud
        End Get
    End Property
    ReadOnly Property G(UdFza As String, UdLong As String) As Double
        Get
            If UdFza = "" Or UdLong = "" Then
                MsgBox("Uds incorrectas")
                Return G_Nmm2
            End If
            ' Same lookup order as Ro, except that "N" with "mm" returns the stored value.
            Select Case True
                Case UdFza = _UdFuerza And UdLong = _UdLongitud
                    Return G_ud
                Case UdFza = "N" And UdLong = "mm"
                    Return G_Nmm2
                Case Else
                    Return CalculaUnidades(TiposUnidades.Tension, _G_Nmm2, "N/mm2", UdFza & "/" & UdLong & "2")
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Setting it calls Calcular; ey divides by the resulting E_ud.
    ''' </summary>
    Property E_Nmm2 As Double
        Get
            Return _E_Nmm2
        End Get
        Set(value As Double)
            _E_Nmm2 = value
            Calcular()
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds all five cached _Ud values from the stored N/mm² and kg/m³ values in the current
    ''' force and length units. It runs from every value and unit setter, from Copiar at its end,
    ''' and so also during the constructor. On an exception the error is shown and the function
    ''' returns its default, False.
    ''' </summary>
    Function Calcular() As Boolean
        Try
            Dim Ud = UdTensiones
            _E_Ud = CalculaUnidades(TiposUnidades.Tension, _E_Nmm2, "N/mm2", Ud)
            _G_Ud = CalculaUnidades(TiposUnidades.Tension, _G_Nmm2, "N/mm2", Ud)
            ' Density gets its own target string with a plain "3" and "kg/m3" as the source; for
            ' example units kN and m give "kN/m3".
            _Ro_ud = CalculaUnidades(TiposUnidades.Densidad, _Ro_kgm3, "kg/m3", _UdFuerza & "/" & _UdLongitud & "3")
            _FC_Ud = CalculaUnidades(TiposUnidades.Tension, _FC_Nmm2, "N/mm2", Ud)
            _FT_Ud = CalculaUnidades(TiposUnidades.Tension, _FT_Nmm2, "N/mm2", Ud)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ReadOnly Property E(UdFza As String, UdLong As String) As Double
        Get
            If UdFza = "" Or UdLong = "" Then
                MsgBox("Uds incorrectas")
                Return E_Nmm2
            End If
            ' Same lookup order as G, applied to the stored E.
            Select Case True
                Case UdFza = _UdFuerza And UdLong = _UdLongitud
                    Return E_ud
                Case UdFza = "N" And UdLong = "mm"
                    Return E_Nmm2
                Case Else
                    Return CalculaUnidades(TiposUnidades.Tension, _E_Nmm2, "N/mm2", UdFza & "/" & UdLong & "2")
            End Select
        End Get
    End Property

    ReadOnly Property E_kgcm2 As Double
        Get
            ' These three ignore the current units and convert the stored N/mm² value on every
            ' read.
            Return CalculaUnidades(TiposUnidades.Tension, _E_Nmm2, "N/mm2", "kg/cm2")
        End Get
    End Property
    ReadOnly Property E_Tm2 As Double
        Get
            Return CalculaUnidades(TiposUnidades.Tension, _E_Nmm2, "N/mm2", "T/m2")
        End Get
    End Property

    ReadOnly Property E_kNm2 As Double
        Get
            Return CalculaUnidades(TiposUnidades.Tension, _E_Nmm2, "N/mm2", "kN/m2")
        End Get
    End Property

    Property Nombre As String
        Get
            ' A Nothing name is replaced by "" and stored, so readers never get Nothing.
            If _Nombre Is Nothing Then _Nombre = ""
            Return _Nombre
        End Get
        Set(value As String)
            ' Spaces become underscores, so "HA 25" is stored as "HA_25". Setting Nothing throws
            ' here.
            value = value.Replace(" ", "_")
            _Nombre = value
        End Set
    End Property
    ''' <summary>
    ''' The *_Nmm2 and _Ro_kgm3 fields hold the source values. The *_Ud fields are derived copies
    ''' that only Calcular writes, so they lag until it runs.
    ''' </summary>
    Private _UdFuerza As String
    Private _UdLongitud As String
    Private _Nombre As String
    Private _E_Ud As Double
    Private _E_Nmm2 As Double
    Private _Ro_kgm3 As Double
    Private _Ro_ud As Double
    Private _G_Nmm2 As Double
    Private _G_Ud As Double
    Private _Tipo As TipoMaterial
    Private _FT_Nmm2 As Double
    Private _FT_Ud As Double
    Private _FC_Nmm2 As Double
    Private _FC_Ud As Double
    Private _CoefMin As Double
    Private _CoefMinAcc As Double

    ''' <summary>
    ''' Returns the chosen type when the dialog closes with OK, or SinDefinir otherwise. The Using
    ''' block disposes the form on both paths.
    ''' </summary>
    Shared Function MostrarPantallaSeleccionarTipoMaterial() As TipoMaterial
        Try

            Using F As New XF_SeleccionarTipoMaterial
                If F.ShowDialog = DialogResult.OK Then
                    Return F.z_TipoMaterial
                Else
                    Return TipoMaterial.SinDefinir
                End If
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Opens the editor that matches the type, and for concrete also the norm. The editor receives
    ''' this instance, so its edits land on this object, and the dialog result goes back to the
    ''' caller. Otro and SinDefinir fall to FMaterialDef.
    ''' </summary>
    Function MostrarPantallaEditar() As DialogResult
        Try
            Select Case Me.Tipo
                Case TipoMaterial.ArmaduraActiva, TipoMaterial.ArmaduraPasiva, TipoMaterial.Acero
                    Using fAc As New FAcero
                        With fAc
                            .z_Acero = Me
                            Return .ShowDialog
                        End With
                    End Using
                Case TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado, TipoMaterial.Hormigon
                    ' Aci08 concrete uses FHormigonAci; every other norm, including SinDefinir,
                    ' uses FHormigon.
                    Select Case Norma
                        Case Normativas.Aci08
                            Using fHa As New FHormigonAci
                                With fHa
                                    .z_Hormigon = Me
                                    Return .ShowDialog()
                                End With
                            End Using
                        Case Else
                            Using fHe As New FHormigon
                                With fHe
                                    .z_Hormigon = Me
                                    Return .ShowDialog()
                                End With
                            End Using
                    End Select

                Case Else
                    Using f As New FMaterialDef
                        f._Material = Me
                        Return f.ShowDialog
                    End Using
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Builds a material with the same type, units and norm, so the constructor creates the
    ''' matching sub-objects, then lets Copiar overwrite its values. Returns Nothing if copying
    ''' fails.
    ''' </summary>
    Function Clonar() As CMaterial
        Try
            Dim R As New CMaterial(Tipo, UdFuerza, UdLongitud, Norma)
            If Copiar(Me, R) Then
                Return R
            Else
                Return Nothing
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Copies values through the public setters, so each value and each changed unit triggers
    ''' Calcular along the way. Sub-objects are chosen by the destination's Tipo and Norma and taken
    ''' from the source's Clonar methods. A missing source sub-object throws, the error is reported,
    ''' and the result is False.
    ''' </summary>
    Shared Function Copiar(Origen As CMaterial, Destino As CMaterial) As Boolean
        Try
            ' With no source there is nothing to copy, so False is returned at once.
            If Origen Is Nothing Then Return False
            If Destino Is Nothing Then
                Destino = New CMaterial(Origen.Tipo, Origen.UdFuerza, Origen.UdLongitud, Origen.Norma)
            End If
            With Destino
                .Id = Origen.Id
                .E_Nmm2 = Origen.E_Nmm2
                .Ro_kgm3 = Origen.Ro_kgm3
                .Mu = Origen.Mu
                .Term = Origen.Term
                .G_Nmm2 = Origen.G_Nmm2
                .Nombre = Origen.Nombre
                .UdFuerza = Origen.UdFuerza
                .UdLongitud = Origen.UdLongitud
                .CoefMinoracion = Origen.CoefMinoracion
                .CoefMinoracionAcc = Origen.CoefMinoracionAcc
                .ColorRelleno = Origen.ColorRelleno
                .Compresion = Origen.Compresion
                .FC_Nmm2 = Origen.FC_Nmm2
                .FT_Nmm2 = Origen.FT_Nmm2
                .Orden = Origen.Orden
                .TIgualC = Origen.TIgualC
                .Traccion = Origen.Traccion
                ' These branches mirror the constructor. Concrete gets its norm's concrete object,
                ' reinforced and prestressed concrete also get passive steel, and prestressed
                ' concrete also gets active steel.
                Select Case .Tipo
                    Case TipoMaterial.ArmaduraPasiva
                        .AceroPasivo = Origen.AceroPasivo.Clonar_AceroPasivo
                    Case TipoMaterial.ArmaduraActiva
                        .AceroActivo = Origen.AceroActivo.Clonar_AceroActivo
                    Case TipoMaterial.Acero
                        .AE = Origen.AE.Clonar_AE
                    Case TipoMaterial.Hormigon, TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado
                        Select Case .Norma
                            Case Normativas.Aci08
                                .HormigonAci = Origen.HormigonAci.Clonar()
                            Case Else
                                .Hormigon = Origen.Hormigon.Clonar()
                        End Select
                        Select Case .Tipo
                            Case TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado
                                .AceroPasivo = Origen.AceroPasivo.Clonar_AceroPasivo
                        End Select
                        Select Case .Tipo
                            Case TipoMaterial.HormigonPretensado
                                .AceroActivo = Origen.AceroActivo.Clonar_AceroActivo
                        End Select
                End Select
                ' A final recalculation makes the cached values agree with the copied units and
                ' values, whatever order the setters ran in.
                .Calcular()
            End With

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Sub New(TipoDeMaterial As TipoMaterial, Ud_Fza As String, Ud_Long As String, Normativa As Normativas)
        Try
            ' Empty units default to kN and m. Units and _Tipo go straight into the fields before
            ' any value setter runs, because those setters call Calcular, which needs the units.
            If Ud_Fza = "" Then Ud_Fza = "kN"
            If Ud_Long = "" Then Ud_Long = "m"
            _UdFuerza = Ud_Fza
            _UdLongitud = Ud_Long
            _Tipo = TipoDeMaterial
            ' Norma is stored first because the branches below choose the concrete object by it.
            Norma = Normativa
            Select Case TipoDeMaterial
                ' Plain concrete only creates its concrete object. E, density and strengths stay
                ' 0, and so does every cached value, until a caller sets them.
                Case TipoMaterial.Hormigon
                    Select Case Norma
                        Case Normativas.Aci08
                            _HormigonAci = New ACI08.Hormigon()
                        Case Else
                            _Hormigon = New EHE08.Hormigon()
                    End Select

                    _Compresion = True
                    _Traccion = False
                    Mu = 0.2
                    Term = 0.00001
                    ColorRelleno = Color.LightGray
                ' Reinforced and prestressed concrete copy E, density and compressive strength
                ' from the new concrete object through the recalculating setters. Under every norm
                ' they also get an EHE08 passive steel with fyk_Nmm2 set to 420.
                Case TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado
                    Select Case Norma
                        Case Normativas.Aci08
                            _HormigonAci = New ACI08.Hormigon()
                            E_Nmm2 = HormigonAci.E_Nmm2
                            Ro_kgm3 = HormigonAci.Densidad_kg_m3
                            FC_Nmm2 = HormigonAci.fc_Nmm2
                        Case Else
                            _Hormigon = New EHE08.Hormigon()
                            E_Nmm2 = Hormigon.E_Nmm2
                            Ro_kgm3 = Hormigon.Densidad_kg_m3
                            FC_Nmm2 = Hormigon.fck_Nmm2
                    End Select
                    _AceroPasivo = New EHE08.AceroPasivo()
                    _AceroPasivo.fyk_Nmm2 = 420

                    _Compresion = True
                    _Traccion = True
                    Mu = 0.2
                    Term = 0.00001
                    ColorRelleno = Color.LightGray
                    If TipoDeMaterial = TipoMaterial.HormigonPretensado Then _AceroActivo = New EHE08.AceroActivo()
                ' Each steel type sets its own strain limits. Active reinforcement gets a
                ' compression limit of 0 and Compresion False.
                Case TipoMaterial.ArmaduraPasiva
                    _AceroPasivo = New EHE08.AceroPasivo()
                    _Compresion = True
                    _Traccion = True
                    Mu = 0.3
                    Term = 0.000012
                    _Eps_u_T = 0.01
                    _Eps_u_C = 0.01
                    ColorRelleno = Color.Blue
                Case TipoMaterial.ArmaduraActiva
                    _AceroActivo = New EHE08.AceroActivo
                    _Compresion = False
                    _Traccion = True
                    Mu = 0.3
                    Term = 0.000012
                    _Eps_u_T = 0.01
                    _Eps_u_C = 0
                    ColorRelleno = Color.DarkBlue
                Case TipoMaterial.Acero
                    _AE = New EHE08.AceroE
                    _Compresion = True
                    _Traccion = True
                    Mu = 0.3
                    Term = 0.000012
                    _Eps_u_T = 0.025
                    _Eps_u_C = 0.025
                    ColorRelleno = Color.Red
                Case TipoMaterial.Otro

            End Select
            ' Under Aci08, the passive steel of reinforced or prestressed concrete gets both
            ' partial factors set to 1. Plain concrete has no passive steel, which the Nothing
            ' check covers.
            Select Case Norma
                Case Normativas.Aci08
                    Select Case TipoDeMaterial
                        Case TipoMaterial.Hormigon, TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado
                            If _AceroPasivo IsNot Nothing Then
                                _AceroPasivo.GammaS_Accidental = 1
                                _AceroPasivo.GammaS_Persistente = 1
                            End If
                    End Select
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns G without storing it, so callers assign the result to G_Nmm2; ForzarGNulo gives 0.
    ''' Otherwise a negative Mu is reset to 0 in the stored field, then G = E / (2(1 + Mu)); for
    ''' example E 30000 and Mu 0.2 give 12500. The value is formatted with DimeFormato's pattern and
    ''' converted back to Double, which rounds it to that pattern.
    ''' </summary>
    Function CalcularG_Nmm2(ForzarGNulo As Boolean) As Double
        Try
            If ForzarGNulo Then
                'G es muy pequeño
                Return 0
            Else
                'G es normal
                If _Mu < 0 Then _Mu = 0
                Dim G As Double = _E_Nmm2 / 2 / (1 + _Mu)
                Return Format(G, DimeFormato(G))
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' With an empty path, an open dialog asks for a .Material file, and cancelling returns False.
    ''' A path that does not exist also returns False.
    ''' </summary>
    Function Leer_EHE_HA(ByVal Archivo As String) As Boolean

        Try
            If Archivo = "" Then
                Archivo = Util.FormAbrirArchivo("Archivo de materiales", "*.Material", "*.Material|*.Material", False)
                If Archivo = "" Then
                    Return False
                End If
            End If
            If System.IO.File.Exists(Archivo) Then
                Dim txt2 As String = System.IO.File.ReadAllText(Archivo)
                ' CRLF is turned into LF before splitting on LF, so the lines handed to the
                ' readers carry no trailing carriage returns.
                txt2 = txt2.Replace(vbCrLf, vbLf)
                Dim Lineas() As String = txt2.Split(Chr(10))
                Return Leer_EHE_HA(Lineas)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Reads the EHE08 concrete block from LineaInicial, then the passive steel from the line where
    ''' the concrete stopped. LineaFinal is ByRef, so each reader reports where it ended and the
    ''' caller gets the last position. It needs _Hormigon and _AceroPasivo, which the constructor
    ''' creates for reinforced or prestressed concrete under norms other than Aci08. The result is
    ''' True once the concrete block reads, whatever the steel read returns.
    ''' </summary>
    Function Leer_EHE_HA(Lineas As String(), Optional ByVal LineaInicial As Integer = 0, Optional ByRef LineaFinal As Integer = 0) As Boolean
        Try
            With _Hormigon
                If .Leer(Lineas, LineaInicial, LineaFinal) Then
                    LineaInicial = LineaFinal
                    _AceroPasivo.Leer(Lineas, LineaInicial, LineaFinal)
                    Return True
                End If
            End With

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Builds the five-line text block used for Otro materials: name, compression and tension
    ''' strengths, E, and both yield strains. Under Aci08 only unreduced strengths appear. Other
    ''' norms add the coefficient and the reduced values, and the tension line also shows the
    ''' accidental ones. Each label and value passes through STR_PonEspacios with Offset 23.
    ''' </summary>
    Private Function Imprimir() As String()
        Try
            Dim Ud = UdTensiones
            Dim Gamma_c = CoefMinoracion
            Dim Fc = FC_Min_Ud
            Dim Ftd = FT_Min_Ud
            Dim Gamma_acc = CoefMinoracionAcc
            Dim Fcd_acc = FC_MinAcc_Ud
            Dim Ftd_acc = FT_MinAcc_Ud
            Const Offset = 23
            Dim L(4) As String
            L(0) = "              '" & Nombre & "'"
            L(1) = "              " & ("Fc =" & Format(FC_Ud, "0.00").STR_PonEspacios(10, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            Select Case Norma
                Case Normativas.Aci08

                Case Else
                    L(1) &= ("Gamma =" & Format(Gamma_c, "0.00").STR_PonEspacios(8, True, False)).STR_PonEspacios(Offset, False, False)
                    L(1) &= ("Fcd =" & Format(Fc, "0.00").STR_PonEspacios(8, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            End Select
            L(2) = "              " & ("Ft =" & Format(FT_Ud, "0.00").STR_PonEspacios(10, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            Select Case Norma
                Case Normativas.Aci08

                Case Else
                    L(2) &= ("Gamma =" & Format(Gamma_c, "0.00").STR_PonEspacios(8, True, False)).STR_PonEspacios(Offset, False, False)
                    L(2) &= ("Ftd =" & Format(Ftd, "0.00").STR_PonEspacios(8, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
                    L(2) &= ("Gamma(acc)=" & Format(Gamma_acc, "0.00").STR_PonEspacios(8, True, False)).STR_PonEspacios(Offset, False, False)
                    L(2) &= ("Ftd(acc)=" & Format(Ftd_acc, "0.00").STR_PonEspacios(8, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            End Select
            L(3) = "              " & ("E  =" & Format(E_ud, "0.00").STR_PonEspacios(8, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            ' Strains are printed per mille; for example 0.00125 × 1000 prints as 1.2500 ‰.
            L(3) &= ("ey comp =" & (Format(Me("C") * 1000, "0.0000").STR_PonEspacios(8, True, False) & " ‰").STR_PonEspacios(0, False, False)).STR_PonEspacios(Offset, False, False)
            L(3) &= ("ey trac =" & (Format(Me("T") * 1000, "0.0000").STR_PonEspacios(8, True, False) & " ‰").STR_PonEspacios(0, False, False)).STR_PonEspacios(Offset, False, False)
            ' The last entry is an empty line that separates this block from what follows.
            L(4) = ""
            Return L
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same block for one situation. ELU_Accidental uses CoefMinoracionAcc and the accidental
    ''' reduced strengths, and any other situation uses the ordinary ones, so only one coefficient
    ''' set is printed.
    ''' </summary>
    Private Function Imprimir(ByVal Situacion As TiposSituacion) As String()
        Try
            Dim Ud = UdTensiones
            Dim Gamma_c As Double
            Dim Fc As Double
            Dim Ftd As Double
            If Situacion = TiposSituacion.ELU_Accidental Then
                Gamma_c = CoefMinoracionAcc
                Fc = FC_MinAcc_Ud
                Ftd = FT_MinAcc_Ud
            Else
                Gamma_c = CoefMinoracion
                Fc = FC_Min_Ud
                Ftd = FT_Min_Ud
            End If
            Const Offset = 23
            Dim L(4) As String
            L(0) = "              '" & Nombre & "'"
            L(1) = "              " & ("Fc =" & Format(FC_Ud, "0.00").STR_PonEspacios(10, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            Select Case Norma
                Case Normativas.Aci08

                Case Else
                    L(1) &= ("Gamma =" & Format(Gamma_c, "0.00").STR_PonEspacios(8, True, False)).STR_PonEspacios(Offset, False, False)
                    L(1) &= ("Fcd =" & Format(Fc, "0.00").STR_PonEspacios(8, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            End Select

            L(2) = "              " & ("Ft =" & Format(FT_Ud, "0.00").STR_PonEspacios(10, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            Select Case Norma
                Case Normativas.Aci08

                Case Else
                    L(2) &= ("Gamma =" & Format(Gamma_c, "0.00").STR_PonEspacios(8, True, False)).STR_PonEspacios(Offset, False, False)
                    L(2) &= ("Ftd =" & Format(Ftd, "0.00").STR_PonEspacios(8, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            End Select
            L(3) = "              " & ("E  =" & Format(E_ud, "0.00").STR_PonEspacios(8, True, False) & " " & Ud).STR_PonEspacios(Offset, False, False)
            L(3) &= ("ey comp =" & (Format(Me("C") * 1000, "0.0000").STR_PonEspacios(8, True, False) & " ‰").STR_PonEspacios(0, False, False)).STR_PonEspacios(Offset, False, False)
            L(3) &= ("ey trac =" & (Format(Me("T") * 1000, "0.0000").STR_PonEspacios(8, True, False) & " ‰").STR_PonEspacios(0, False, False)).STR_PonEspacios(Offset, False, False)
            L(4) = ""
            Return L
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function


#Region "Imprimir"
    ''' <summary>
    ''' Writes the heading, then the lines of the sub-object that matches Tipo and Norma, or this
    ''' class's own block for Otro; SinDefinir returns False after the heading. Prestressed concrete
    ''' then adds the active steel, and reinforced or prestressed concrete the passive steel, in
    ''' that order. For concrete these reinforcement printers get True under Aci08; standalone steel
    ''' types always pass False.
    ''' </summary>
    Function Imprimir(ByRef StrEd As SelraTra.ClassSelraTra) As Boolean
        Try
            StrEd.AgregarLinea("  " & My.Resources.UserMsg.Materiales & ":", Nothing)
            StrEd.AgregarLinea("  ———————————", Nothing)
            StrEd.AgregarLinea("", Nothing)
            Dim L() As String
            Select Case Tipo
                Case TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado, TipoMaterial.Hormigon
                    Select Case Norma
                        Case Normativas.Aci08
                            L = HormigonAci.Imprimir()
                        Case Else
                            L = Hormigon.Imprimir()
                    End Select
                Case TipoMaterial.Acero
                    L = AE.Imprimir(False)
                Case TipoMaterial.ArmaduraActiva
                    L = AceroActivo.Imprimir(False)
                Case TipoMaterial.ArmaduraPasiva
                    L = AceroPasivo.Imprimir(False)
                Case TipoMaterial.Otro
                    L = Imprimir()
                Case Else
                    Return False
            End Select
            ' A printer may return Nothing, in which case no lines are added.
            If L IsNot Nothing Then
                For Each Linea As String In L
                    StrEd.AgregarLinea(Linea, Nothing)
                Next
            End If


            'imprimir las del acero activo si tiene
            If Tipo = TipoMaterial.HormigonPretensado Then
                Select Case Norma
                    Case Normativas.Aci08
                        L = AceroActivo.Imprimir(True)
                    Case Else
                        L = AceroActivo.Imprimir(False)
                End Select

                If L IsNot Nothing Then
                    For Each Linea As String In L
                        StrEd.AgregarLinea(Linea, Nothing)
                    Next
                End If
            End If
            'imprimir las del acero pasivo si tiene
            If Tipo = TipoMaterial.HormigonArmado Or Tipo = TipoMaterial.HormigonPretensado Then
                Select Case Norma
                    Case Normativas.Aci08
                        L = AceroPasivo.Imprimir(True)
                    Case Else
                        L = AceroPasivo.Imprimir(False)
                End Select

                If L IsNot Nothing Then
                    For Each Linea As String In L
                        StrEd.AgregarLinea(Linea, Nothing)
                    Next
                End If
            End If

            Return True
        Catch ex As Exception
            ' Any exception is shown in full in a message box, and the function then returns its
            ' default, False.
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Same layout, but the situation goes to every printer outside Aci08 concrete. The Aci08
    ''' concrete and its reinforcement printers take no situation, so they print alike for every
    ''' situation.
    ''' </summary>
    Function Imprimir(ByRef StrEd As SelraTra.ClassSelraTra, Situacion As TiposSituacion) As Boolean
        Try
            StrEd.AgregarLinea("  " & My.Resources.UserMsg.Materiales & ":", Nothing)
            StrEd.AgregarLinea("  ———————————", Nothing)
            StrEd.AgregarLinea("", Nothing)
            Dim L() As String
            Select Case Tipo
                Case TipoMaterial.HormigonArmado, TipoMaterial.HormigonPretensado, TipoMaterial.Hormigon
                    Select Case Norma
                        Case Normativas.Aci08
                            L = HormigonAci.Imprimir()
                        Case Else
                            L = Hormigon.Imprimir(Situacion)
                    End Select
                Case TipoMaterial.Acero
                    L = AE.Imprimir(Situacion)
                Case TipoMaterial.ArmaduraActiva
                    L = AceroActivo.Imprimir(Situacion)
                Case TipoMaterial.ArmaduraPasiva
                    L = AceroPasivo.Imprimir(Situacion)
                Case TipoMaterial.Otro
                    L = Imprimir(Situacion)
                Case Else
                    Return False
            End Select
            If L IsNot Nothing Then
                For Each Linea As String In L
                    StrEd.AgregarLinea(Linea, Nothing)
                Next
            End If


            'imprimir las del acero activo si tiene
            If Tipo = TipoMaterial.HormigonPretensado Then
                Select Case Norma
                    Case Normativas.Aci08
                        L = AceroActivo.Imprimir(True)
                    Case Else
                        L = AceroActivo.Imprimir(Situacion)
                End Select

                If L IsNot Nothing Then
                    For Each Linea As String In L
                        StrEd.AgregarLinea(Linea, Nothing)
                    Next
                End If
            End If
            'imprimir las del acero pasivo si tiene
            If Tipo = TipoMaterial.HormigonArmado Or Tipo = TipoMaterial.HormigonPretensado Then
                Select Case Norma
                    Case Normativas.Aci08
                        L = AceroPasivo.Imprimir(True)
                    Case Else
                        L = AceroPasivo.Imprimir(Situacion)
                End Select

                If L IsNot Nothing Then
                    For Each Linea As String In L
                        StrEd.AgregarLinea(Linea, Nothing)
                    Next
                End If
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Prints to a StrPrint page only the EHE08 concrete and its passive steel, under a fixed
    ''' Spanish heading and with a closing blank line. It relies on Hormigon and AceroPasivo both
    ''' existing, and passes the situation to both.
    ''' </summary>
    Function Imprimir_EHE_HA(ByRef CLP As StrPrint.StrPrint, Situacion As TiposSituacion) As Boolean
        Try
            CLP.DibujaTexto("N", "  MATERIALES:", Nothing, 0, Nothing, 0)
            CLP.DibujaTexto("N", "  ———————————", Nothing, 0, Nothing, 0)
            CLP.DibujaTexto("N", "", Nothing, 0, Nothing, 0)
            Dim L() As String
            L = Hormigon.Imprimir(Situacion)
            If L IsNot Nothing Then
                For Each Linea As String In L
                    CLP.DibujaTexto("N", Linea, Nothing, 0, Nothing, 0)
                Next
            End If
            L = AceroPasivo.Imprimir(Situacion)
            If L IsNot Nothing Then
                For Each Linea As String In L
                    CLP.DibujaTexto("N", Linea, Nothing, 0, Nothing, 0)
                Next
            End If
            CLP.DibujaTexto("N", "", Nothing, 0, Nothing, 0)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same page output without a situation; the passive steel printer gets False.
    ''' </summary>
    Function Imprimir_EHE_HA(ByRef CLP As StrPrint.StrPrint) As Boolean
        Try
            CLP.DibujaTexto("N", "  MATERIALES:", Nothing, 0, Nothing, 0)
            CLP.DibujaTexto("N", "  ———————————", Nothing, 0, Nothing, 0)
            CLP.DibujaTexto("N", "", Nothing, 0, Nothing, 0)
            Dim L() As String
            L = Hormigon.Imprimir()
            If L IsNot Nothing Then
                For Each Linea As String In L
                    CLP.DibujaTexto("N", Linea, Nothing, 0, Nothing, 0)
                Next
            End If
            L = AceroPasivo.Imprimir(False)
            If L IsNot Nothing Then
                For Each Linea As String In L
                    CLP.DibujaTexto("N", Linea, Nothing, 0, Nothing, 0)
                Next
            End If
            CLP.DibujaTexto("N", "", Nothing, 0, Nothing, 0)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Archivo is ByRef, so a path picked in the save dialog reaches the caller; cancelling returns
    ''' False. The text is the concrete block followed by the passive steel block, the order
    ''' Leer_EHE_HA reads. Nothing is written when both blocks are empty, and True comes only from a
    ''' successful GrabarTexto.
    ''' </summary>
    Function Grabar_EHE_HA(ByRef Archivo As String) As Boolean
        Try
            If Archivo = "" Then
                Archivo = Util.FormGuardarArchivo("Archivo de materiales", "*.Material", "*.Material|*.Material")
                If Archivo = "" Then
                    Return False
                End If
            End If
            Dim txt As String
            txt = Hormigon.Grabar
            txt += AceroPasivo.Grabar
            If txt <> "" Then
                If EVROLIN.Sistema.Archivo.GrabarTexto(Archivo, txt, False, Nothing) Then Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

End Class
