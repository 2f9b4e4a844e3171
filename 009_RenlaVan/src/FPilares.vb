' Partial Windows Forms window class that holds a section collection and integer as public fields,
' plus private working fields.
Partial Friend Class FPilares
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

#End Region

#Region "Variables privadas"

    ''' <summary>
    ''' Public fields, so any code that can reach the form can read or replace them.
    ''' </summary>
    Public Secciones As JaldaFen.ColSecciones
    Public Secc As Integer

    Private Seccion As JaldaFen.ClSeccion
    Private EHE_P As JaldaFen.EHE_Pandeo
    Private TipoSeccion As Integer
#End Region

End Class
