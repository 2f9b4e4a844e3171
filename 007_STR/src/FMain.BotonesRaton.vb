Option Strict Off
Option Explicit On

Imports STR.Estados
Imports DevExpress.XtraTreeList
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports System.Drawing.Imaging
Imports DevExpress.Utils.Drawing

Partial Class FMain
    Inherits System.Windows.Forms.Form

#Region " BOTONES DEL MOUSE "

#End Region

End Class
