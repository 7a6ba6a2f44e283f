<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSaveBS As System.Windows.Forms.Button
    Friend WithEvents btnDeleteBS As System.Windows.Forms.Button
    Friend WithEvents pnlBS As System.Windows.Forms.Panel
    Friend WithEvents pnlPL As System.Windows.Forms.Panel
    Friend WithEvents btnSavePL As System.Windows.Forms.Button
    Friend WithEvents btnDeletePL As System.Windows.Forms.Button
    Friend WithEvents sprPLComp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPLComp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grbBSDetail As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtBSTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents sprBSDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBSDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblHD As System.Windows.Forms.Label
    Friend WithEvents sprBSAsset As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBSAsset_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBSLiability As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBSLiability_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAssets As System.Windows.Forms.TextBox
    Friend WithEvents btnBSExcel As System.Windows.Forms.Button
    Friend WithEvents btnPLImport As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents sprManu_Ac_Ind As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprManu_Ac_Ind_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Trading_Ind As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Trading_Ind_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents rdoTrading As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPL As System.Windows.Forms.RadioButton
    Friend WithEvents rdoManufacturing As System.Windows.Forms.RadioButton
    Friend WithEvents txtProfitAfterTaxPL As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnPLPrint As System.Windows.Forms.Button
    Friend WithEvents btnDeletePl_19 As System.Windows.Forms.Button
    Friend WithEvents btnSavePl_19 As System.Windows.Forms.Button
    Friend WithEvents sprPLComp_19 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPLComp_19_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEexportWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPL1819 As System.Windows.Forms.Button
End Class
