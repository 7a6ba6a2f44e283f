Imports System.Data.OleDb
Imports System.Math
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Microsoft.Office.Interop
Imports ElvaTec
Imports DITUtility.MasterData
Imports System.Type
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports System.Data.SqlDbType


Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

End Class
