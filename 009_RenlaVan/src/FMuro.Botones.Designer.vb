Partial Public Class FMuro
    Inherits System.Windows.Forms.Form

    Public WithEvents LN3 As System.Windows.Forms.Label
    Public WithEvents BFlexion3 As System.Windows.Forms.Button
    Public WithEvents BZapata3 As System.Windows.Forms.Button
    Public WithEvents BCortante3 As System.Windows.Forms.Button
    Public WithEvents BCalcular As System.Windows.Forms.Button
    Public WithEvents BImprimir As System.Windows.Forms.Button
    Public WithEvents TFi As System.Windows.Forms.TextBox
    Public WithEvents BImprimirDibujo As System.Windows.Forms.Button
End Class
