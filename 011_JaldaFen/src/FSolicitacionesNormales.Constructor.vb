' Partial form class supplying construction, disposal and default values for the concrete
' standard, design situation, division counts and curvature coefficients.
Imports BelreMex.CMaterial
Imports BelreMex.SS
Imports BelreMex.EHE08
Imports SelraTra.CGeneradorTextoEditor
Imports TelreVia.Controles

Partial Public Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public z_NormaHormigon As Normativas = Normativas.EHE08
    Public z_Situacion As TiposSituacion = TiposSituacion.Accidental
    Private _DivisionesSeccion As Integer = 100
    Private _DivisionesCuadrante As Integer = 10
    Private _CoefCurvatura As Double = 50
    Private _CoefCurvaturaSep As Double = 3

    ''' <summary>
    ''' Field initializers above run before this body, so the defaults already hold when
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, and skipped when none exist.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
