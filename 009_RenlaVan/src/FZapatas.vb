' Declares one part of a Windows Forms form: its picture box and group boxes, plus form-level
' fields grouped for drawing, a material, moving the graphic and a stored printer setting.
Imports BelreMex
Imports JaldaFen
Imports System.Drawing.Printing

Partial Public Class FZapatas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets methods handle their events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents P_I As System.Windows.Forms.PictureBox
    Friend WithEvents GrAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents GrSubpresion As System.Windows.Forms.GroupBox
    Friend WithEvents GrSobrecarga As System.Windows.Forms.GroupBox

#Region " CÓDIGO UTILIZADO POR EL DIBUJO "
    Dim X_O As Double
    Dim Z_O As Double
    Dim Esc As Double
#End Region

#Region " Inicialización de variables "
    Dim EHE_Mat As CMaterial
#End Region

#Region "Propiedades para el movimiento del gráfico"
    Private _MoviendoGrafico As Boolean
    Private _Origen As Point
    Private _X_O_Ini As Double
    Private _Z_O_Ini As Double
#End Region

#Region "Impresora del diagrama"
    Private _ImpresoraDiagrama As PrinterSettings
#End Region

End Class
