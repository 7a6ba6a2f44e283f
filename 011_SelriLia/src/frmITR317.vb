' Declares the controls of a Windows Forms dialog as Friend WithEvents fields. They include text
' boxes, labels, a combo box, group boxes, a context menu with four items, and several FarPoint
' spreadsheet grids, each paired by name with a SheetView field. WithEvents lets methods of the
' class subscribe to these controls' events through Handles clauses, and Friend exposes them to
' other code in the same assembly.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports System.Security.Cryptography


Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form
    Friend WithEvents txtGrossAgri As System.Windows.Forms.TextBox
    Friend WithEvents Label290 As System.Windows.Forms.Label
    Friend WithEvents s As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' SheetView fields are named after the FpSpread they go with, here sprITR2SchFAG declared
    ''' further down, but only the names link them.
    ''' </summary>
    Friend WithEvents sprITR2SchFAG_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label291 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeductionAllowable As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This field is typed as a ComboBox despite its txt prefix, so code using it has list members
    ''' such as Items as well as Text.
    ''' </summary>
    Friend WithEvents txtAuditorName As System.Windows.Forms.ComboBox
    Friend WithEvents btnTenantDetails As System.Windows.Forms.Button
    Friend WithEvents grbTenant As System.Windows.Forms.GroupBox
    Friend WithEvents sprTenantDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTenantDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpITR2CoOwnProperty As System.Windows.Forms.GroupBox
    Friend WithEvents sprITR2CoOwnerProp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2CoOwnerProp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAG As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdFSI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdFSI_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Each of the four menu items below is its own WithEvents field, so each can have its own
    ''' Click handler.
    ''' </summary>
    Friend WithEvents mnuOption As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprSchBA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchBA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHouseProperty As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHouseProperty_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PicDSC As System.Windows.Forms.PictureBox
    Friend WithEvents lblDSCUseManual As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents sprSchAMTC16 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchAMTC16_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on the FarPoint types are written unqualified, which the Imports of
    ''' FarPoint.Win.Spread at the top resolves.
    ''' </summary>
    Friend WithEvents sprSchICDS As FpSpread
    Friend WithEvents sprSchICDS_Sheet1 As SheetView
    Friend WithEvents Label238 As Label
    Friend WithEvents txtSchICDSTotal As TextBox
    Friend WithEvents Label253 As Label
    Friend WithEvents txtSchPTIIncome As TextBox
    Friend WithEvents txtSchPTITDS As TextBox
    Friend WithEvents sprPTI As FpSpread
    Friend WithEvents sprPTI_Sheet1 As SheetView
    Friend WithEvents Label292 As Label
    Friend WithEvents Label287 As Label
    Friend WithEvents Label286 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label289 As Label
    Friend WithEvents Label285 As Label
    Friend WithEvents Label282 As Label
    Friend WithEvents Label281 As Label
End Class
