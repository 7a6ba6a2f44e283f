Partial Class frmITR6
    Inherits System.Windows.Forms.Form

    Friend WithEvents sprITR2SchFAG As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAG_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents sprITR2SchFAF As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAF_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAE_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchITR2FAA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchITR2FAA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents mnuOption As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAuditorName As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoCalculatrDEM As System.Windows.Forms.CheckBox
    Friend WithEvents PicDSC As System.Windows.Forms.PictureBox
    Friend WithEvents lblDSCUseManual As System.Windows.Forms.Label
    Friend WithEvents Label363 As System.Windows.Forms.Label
    Friend WithEvents sprMAT As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lblDITLogin As System.Windows.Forms.Label
    Friend WithEvents Label364 As System.Windows.Forms.Label
    Friend WithEvents sprAuditReport As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAuditReport_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label177 As System.Windows.Forms.Label
End Class
