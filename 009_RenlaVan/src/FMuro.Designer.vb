Partial Class FMuro
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents GrMuro As System.Windows.Forms.GroupBox
    Friend WithEvents GrAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents GrZapata As System.Windows.Forms.GroupBox
    Friend WithEvents ChTierras As System.Windows.Forms.CheckBox
    Friend WithEvents GrTierras As System.Windows.Forms.GroupBox
    Friend WithEvents BKa As System.Windows.Forms.Button
    Friend WithEvents ChLiquido As System.Windows.Forms.CheckBox
    Friend WithEvents GrLiquido As System.Windows.Forms.GroupBox
    Friend WithEvents ChAccionesExt As System.Windows.Forms.CheckBox
    Friend WithEvents GrAccionesExt As System.Windows.Forms.GroupBox
    Friend WithEvents GrHipotesisI As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
End Class
