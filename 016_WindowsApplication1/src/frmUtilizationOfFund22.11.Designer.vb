Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mskAuditDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents pnlOtherDetails As System.Windows.Forms.Panel
    Friend WithEvents sprVC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprVC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents sprSchLA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchLA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents sprET As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprET_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents sprProjectDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprProjectDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents cboAggregate As System.Windows.Forms.ComboBox
    Friend WithEvents cboCommercialUs215 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCharitable As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents pnlInvestment As System.Windows.Forms.Panel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents sprSchK_PointD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents sprPartD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPartD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label22 As System.Windows.Forms.Label

#End Region
End Class
