Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region
    Friend WithEvents lblAISReport As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAadrStatus As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents picSave143Multiple As System.Windows.Forms.PictureBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxAISDelete As System.Windows.Forms.PictureBox
    Friend WithEvents btnSaveAIS As System.Windows.Forms.Button
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
End Class
