' Declares part of a designer-generated Windows Forms form class, holding the designer's component
' container and form-level fields that every part of the partial class shares.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports Component.Common
Imports Component.BalanceSheet
Imports System.ComponentModel
Imports System.Data.Common
Imports System.IO.StringReader
Imports Newtonsoft.Json
Imports OpenQA.Selenium
Imports BriteRex.API21
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocToPDFConverter
Imports Microsoft.Office.Interop
Imports Syncfusion.Pdf.Graphics
Imports System.Data.SqlTypes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.LinkLabel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm29C
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim code As String
    ''' <summary>
    ''' Typed as Object, so it accepts a value of any type.
    ''' </summary>
    Dim flagedit As Object
    Dim dt As DataTable
    Dim strFileName As String
    Dim dt1 As DataTable
    ''' <summary>
    ''' Short holds only -32768 to 32767, so assigning a larger value raises an overflow exception.
    ''' </summary>
    Dim intM As Short

End Class
