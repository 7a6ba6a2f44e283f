' Declares the controls of a Windows Forms window as fields: text boxes, labels, group boxes,
' picture boxes, a context menu, and FarPoint Spread grids each paired with a sheet view.
' Declaring them WithEvents lets handler methods attach to their events through Handles clauses.
' The Imports bring the OleDb, FarPoint Spread, iTextSharp PDF, mail and RestSharp namespaces into
' scope for this class.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Math
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Net.Mail
Imports RestSharp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These text boxes are Friend, so any code in the same assembly can read or set them, not only
    ''' this form.
    ''' </summary>
    Friend WithEvents txt8Per As System.Windows.Forms.TextBox
    Friend WithEvents txt8PerAbove As System.Windows.Forms.TextBox
    Friend WithEvents txt6Per As System.Windows.Forms.TextBox
    Friend WithEvents txt6PerAbove As System.Windows.Forms.TextBox
    Friend WithEvents txt8perCivilAbove As System.Windows.Forms.TextBox
    Friend WithEvents txt6perCivilAbove As System.Windows.Forms.TextBox
    Friend WithEvents txt44ADCivilAbove As System.Windows.Forms.TextBox
    Friend WithEvents txt44ADCivil As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each FpSpread grid has its own SheetView field, and the grid shows that sheet's rows and
    ''' cells.
    ''' </summary>
    Friend WithEvents sprBooksNotMaintained As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBooksNotMaintained_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbGoodsCarriage As System.Windows.Forms.GroupBox
    Friend WithEvents txtGoodsCarriageTotalAllowable As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsCarriageTotal As System.Windows.Forms.TextBox
    Friend WithEvents sprGoodsCarriage As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprGoodsCarriage_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtAssetTot As System.Windows.Forms.TextBox
    Friend WithEvents txtLiaTot As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The context menu strip and its menu item are separate fields, so the item's Click event can
    ''' be handled on its own.
    ''' </summary>
    Friend WithEvents mnuDelete As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpICDS As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtSchICDSTotalN As System.Windows.Forms.TextBox
    Friend WithEvents Label238 As System.Windows.Forms.Label
    Friend WithEvents txtSchICDSTotalP As System.Windows.Forms.TextBox
    Friend WithEvents sprSchICDS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchICDS_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Picture boxes declared WithEvents can take Click handlers, so they can act as buttons.
    ''' </summary>
    Friend WithEvents picPreviousData As System.Windows.Forms.PictureBox
    Friend WithEvents txtAnyOthMode As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtacPayee As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents picTDS44ADA As System.Windows.Forms.PictureBox
    Friend WithEvents picTDS44AD As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' A class-level Dim is Private to this class and starts as False until code sets it.
    ''' </summary>
    Dim blnComboClose As Boolean
End Class
