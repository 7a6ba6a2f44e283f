Partial Class frmBulkITR1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents sprITR As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents Label281 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents picValidateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicNonEReturnAckno As System.Windows.Forms.PictureBox
    Friend WithEvents PicValidateData As System.Windows.Forms.PictureBox
    Friend WithEvents PicGenerateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtAY As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents picExport As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picImport As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AssignValueForAllRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents sprValidation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprValidation_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnUpdateMaster As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
