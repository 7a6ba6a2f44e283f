' Declares the controls of the capital gain form as WithEvents fields, along with private fields
' that hold the form's working state. The WithEvents modifier lets any method of the class attach
' to a control's events with a Handles clause, so these fields are where that event wiring meets
' the form. Each FarPoint grid has two fields: the FpSpread control placed on the form, and a
' SheetView for its sheet. The imports bring OleDb data access, Excel interop and JSON
' serialization types into scope for the class.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports WindowsApplication1.clsFARActual2
Imports System.Web.Script.Serialization


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDTAAOk As System.Windows.Forms.Button
    Friend WithEvents grbNonResident As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Cell values and formatting go through the paired SheetView field below, while this FpSpread
    ''' field is the control that sits on the form and raises grid events.
    ''' </summary>
    Friend WithEvents sprExchangeRate As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExchangeRate_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnNonResidentOK As System.Windows.Forms.Button
    Friend WithEvents PicReferesh As System.Windows.Forms.PictureBox
    Friend WithEvents lnkCII As System.Windows.Forms.LinkLabel
    Friend WithEvents txt112A As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grbCGBuyer As System.Windows.Forms.GroupBox
    Friend WithEvents sprBuyer As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBuyer_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnBuyer As System.Windows.Forms.Button
    Friend WithEvents picExportExcel As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkAutoSalePrice As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents grbDeemedCapital As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Context-menu entries are ToolStripMenuItem fields, so each one raises its own Click event
    ''' that a handler can bind to by name.
    ''' </summary>
    Friend WithEvents mnuPTI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn111ANotapp As System.Windows.Forms.Button
    Friend WithEvents btn111Aapp As System.Windows.Forms.Button
    Friend WithEvents mnuOpenPTI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideColumnsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowHiddenColumn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRoundOffAcquisitionCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRoundOffSTCG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblInvestCost As System.Windows.Forms.Label
    Friend WithEvents mnuAddRows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRefreshSTT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicImportJson As System.Windows.Forms.PictureBox
    Friend WithEvents picExcel As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents mnuInvestmentRowNo As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' All five integers start at zero; i is class-level, so every method that uses it shares one
    ''' value rather than keeping its own counter.
    ''' </summary>
    Private i, intAssetNo, intExemptionSrNo, intSaleIndex, intPurchaseIndex As Int32
    Private strAssetType As String
    ''' <summary>
    ''' As a String this field starts as Nothing until a value is assigned.
    ''' </summary>
    Private blnCGInfoChanged As String
    ''' <summary>
    ''' These four flags start False until set.
    ''' </summary>
    Private blnLongTerm, blnNext, blnBack, blnCntrl As Boolean
End Class
