''' <summary>
''' Preview of the messages that frmSMS is about to send: one row per valid mobile number (serial,
''' number, text) and the count.
''' </summary>
Public Class frmPreviewSMS
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvSMS As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotalSMS As System.Windows.Forms.Label

    Public Sub New()
        Me.dgvSMS = New System.Windows.Forms.DataGridView()
        Me.lblTotalSMS = New System.Windows.Forms.Label()
        Me.dgvSMS.AllowUserToAddRows = False
        Me.dgvSMS.ReadOnly = True
        Me.dgvSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSMS.Columns.Add("colSrNo", "Sr. No.")
        Me.dgvSMS.Columns.Add("colMobileNo", "Mobile No.")
        Me.dgvSMS.Columns.Add("colSMSText", "Message")
        Me.lblTotalSMS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.dgvSMS)
        Me.Controls.Add(Me.lblTotalSMS)
        Me.Name = "frmPreviewSMS"
        Me.Text = "SMS Preview"
    End Sub
End Class
