' Adds one combo box field to the partial definition of the FCortante form.
Option Strict Off
Option Explicit On
Imports BelreMex.ModError
Imports BelreMex.ModFunciones
Imports StrLib.General_Estructuras

Partial Public Class FCortante
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods of this class handle its events through Handles clauses.
    ''' </summary>
    Public WithEvents CoDiametroCercos As System.Windows.Forms.ComboBox

End Class
