Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.OleDb

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

End Class
