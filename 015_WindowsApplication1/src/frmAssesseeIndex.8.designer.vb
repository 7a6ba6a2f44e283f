Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "


    Friend WithEvents rdoAuditReport As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReturn As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIncome As System.Windows.Forms.RadioButton
    Friend WithEvents rdbTax As System.Windows.Forms.RadioButton
    Friend WithEvents PicAuditReport As PictureBox
    Friend WithEvents txtPANDOB As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents txtLastName As TextBox
    Friend WithEvents PicPanSearch As System.Windows.Forms.PictureBox
    Friend WithEvents pnlAssesseeMaster As Panel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents mnuAuditReport As ContextMenuStrip
    Friend WithEvents AuditChecked As ToolStripMenuItem
    Friend WithEvents AuditFinalised As ToolStripMenuItem
    Friend WithEvents AuditChages As ToolStripMenuItem
    Friend WithEvents AuditInfo As ToolStripMenuItem
    Friend WithEvents AuditRevised As ToolStripMenuItem
    Friend WithEvents AuditFiled As ToolStripMenuItem
    Friend WithEvents AuditNotFiled As ToolStripMenuItem
    Friend WithEvents mnuReturn As ContextMenuStrip
    Friend WithEvents ReturnCheck As ToolStripMenuItem
    Friend WithEvents ReturnFinalised As ToolStripMenuItem
    Friend WithEvents ReturnChanges As ToolStripMenuItem
    Friend WithEvents ReturnInfo As ToolStripMenuItem
    Friend WithEvents ReturnRevised As ToolStripMenuItem
    Friend WithEvents ReturnFiled As ToolStripMenuItem
    Friend WithEvents ReturnNotFiled As ToolStripMenuItem
    Friend WithEvents ReturnIssue As ToolStripMenuItem
    Friend WithEvents AuditIssue As ToolStripMenuItem
    Friend WithEvents btnViolet As Button
    Friend WithEvents btnGreen As Button
    Friend WithEvents lstAssessee As System.Windows.Forms.ListView
    Friend WithEvents AssesseeNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents PnlPartI As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents pnlPartII As Panel
    Friend WithEvents btnView As Button
    Friend WithEvents btnAOPTrust As Button
    Friend WithEvents btnRegisterPAN As Button
    Friend WithEvents ReturnNone As ToolStripMenuItem
    Friend WithEvents AuditNone As ToolStripMenuItem
    Friend WithEvents btnWhatsNew As Button
    Friend WithEvents btnSaveIntimation As Button
    Friend WithEvents btnSaveAckR As Button
    Friend WithEvents btnSaveAckO As Button
    Friend WithEvents btnIntimation As Button
#End Region
End Class
