Imports SL.DXF
Imports EVROLIN
Imports SL.Dibujo
Imports BelreMex.EHE08

Partial Public Class FFlexionSimpleT
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private _Seccion As JaldaFen.ClSeccion

    ''' <summary>
    ''' This is also a public field, so a caller can change it at any time without the form
    ''' noticing. Any value derived from it stays as it was until the form computes it again.
    ''' </summary>
    Public z_TipoElemento As BelreMex.EHE08.TipoElemento

    ''' <summary>
    ''' As a public field, a new material assigned here bypasses any checking and does not by itself
    ''' update the fcd and fyd labels.
    ''' </summary>
    Public EHE_Mat As BelreMex.CMaterial
    Private _Vista As __Vista

    ''' <summary>
    ''' A Boolean field starts as False and only changes when code in this class assigns it.
    ''' </summary>
    Private _FormularioIniciado As Boolean

    ''' <summary>
    ''' True once IniciarFormulario has filled the combos and the units; later calls return at once.
    ''' </summary>
    Private _IniciarFormularioHecho As Boolean

#Region "Niveles de control"

    ''' <summary>
    ''' This is a plain public field, not a property. Assigning it runs no code in this class, so
    ''' nothing on the form is validated or refreshed when it changes.
    ''' </summary>
    Public z_Situacion As TiposSituacion

#End Region

End Class
