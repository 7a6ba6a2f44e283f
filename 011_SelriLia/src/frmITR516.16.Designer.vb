Partial Class frmITR516
    Inherits System.Windows.Forms.Form

    Friend WithEvents sprMemberInfo_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label299 As System.Windows.Forms.Label
    Friend WithEvents Label300 As System.Windows.Forms.Label
    Friend WithEvents Label301 As System.Windows.Forms.Label
    Friend WithEvents Label302 As System.Windows.Forms.Label
    Friend WithEvents Label303 As System.Windows.Forms.Label
    Friend WithEvents Label304 As System.Windows.Forms.Label
    Friend WithEvents sprBusinessActivity As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBusinessActivity_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label305 As System.Windows.Forms.Label
    Friend WithEvents Label306 As System.Windows.Forms.Label
    Friend WithEvents Label349 As System.Windows.Forms.Label
    Friend WithEvents PicDSC As System.Windows.Forms.PictureBox
    Friend WithEvents lblDSCUseManual As System.Windows.Forms.Label
    Friend WithEvents Label351 As System.Windows.Forms.Label
    Friend WithEvents Label352 As System.Windows.Forms.Label
    Friend WithEvents txtSchICDSTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label353 As System.Windows.Forms.Label
    Friend WithEvents sprSchICDS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchICDS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label71 As Label
    Friend WithEvents txtSchPTIIncome As TextBox
    Friend WithEvents txtSchPTITDS As TextBox
    Friend WithEvents sprPTI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPTI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label177 As Label
    Friend WithEvents Label287 As Label
    Friend WithEvents Label286 As Label
    Friend WithEvents Label279 As Label
    Friend WithEvents Label289 As Label
    Friend WithEvents Label285 As Label
    Friend WithEvents Label282 As Label
    Friend WithEvents Label281 As Label
    Friend WithEvents Label280 As Label
    Friend WithEvents Label283 As Label
    Friend WithEvents Label284 As Label
    Friend WithEvents Label350 As Label
    Friend WithEvents lblDITLogin As Label
    Friend WithEvents lblChrome As Label
    Friend WithEvents Label354 As Label
    Friend WithEvents cboSubStatus As ComboBox
End Class
