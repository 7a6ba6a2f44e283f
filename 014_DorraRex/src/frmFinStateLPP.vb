' Declares the designer-built part of a Windows Forms window that holds two FarPoint spreadsheet
' grids on a tab control, along with buttons, text boxes, labels, picture boxes, a tooltip and a
' context menu. Every control is held in a WithEvents field, so event handlers elsewhere in the
' class can attach to it with Handles clauses. The constructor builds the controls and then joins
' the form to the main window as an MDI child before it is shown. Dispose releases the component
' container first and the base form last.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFinStateLPP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PnlBSPL As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The FpSpread control is the grid itself, and its SheetView field is the sheet whose cells
    ''' the code reads and writes.
    ''' </summary>
    Friend WithEvents sprBalanceSheet As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBalanceSheet_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnDeleteBS As System.Windows.Forms.Button
    Friend WithEvents sprPL As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPL_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblFY As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeletePLDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnDeletePL As System.Windows.Forms.Button
    Friend WithEvents txtbscol2 As System.Windows.Forms.TextBox
    Friend WithEvents txtbscol1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PicPDF As System.Windows.Forms.PictureBox
    Friend WithEvents PicWord As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtPL1Total As System.Windows.Forms.TextBox
    Friend WithEvents txtPL2Total As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCopyBS As System.Windows.Forms.Button
    Friend WithEvents btnCopyPL As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes these three flags Private, and they start as False. Every method of
    ''' the partial class shares them.
    ''' </summary>
    Dim blnChangeBS, blnChangePL, blnPDF As Boolean

    Public Sub New()
        InitializeComponent()
        ' Joined to the main window before it is shown, as frm10B is: Mono hangs when a shown form is made an MDI child.
        MdiParent = frmMainForm
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from finalization and managed objects are
            ' left alone. The components field stays Nothing if no container-owned components were
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this runs in Finally, the base form is still disposed even if
            ' components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
