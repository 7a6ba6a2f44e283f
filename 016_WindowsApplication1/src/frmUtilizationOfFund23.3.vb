Imports Microsoft.VisualBasic
Imports System.Data.SqlClient.SqlDataReader
Imports MySql.Data.MySqlClient
Imports Word = Microsoft.Office.Interop.Word
Imports Scripting
Imports System.Net.Mail
Imports System.Data.OleDb
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.ServiceProcess
Imports System.Web

Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

#Region "Designer"
#End Region


End Class
