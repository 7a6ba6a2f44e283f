Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form
End Class
