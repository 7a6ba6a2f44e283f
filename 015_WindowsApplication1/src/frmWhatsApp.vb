''' <summary>
''' Stand-in for the WhatsApp sending screen. The program's own screen (016 frmWhatsApp) hosts the
''' WAPro messaging control, a WPF control of the messaging service, in an ElementHost; neither
''' WPF nor that service exists here. This screen shows what would be sent (numbers, message,
''' attachment) and sends nothing.
''' </summary>
Public Class frmWhatsApp
    Inherits System.Windows.Forms.Form

    Public strAttach As String

    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents lblNumbers As System.Windows.Forms.Label
    Friend WithEvents lblAttachment As System.Windows.Forms.Label

    Public Sub New()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.lblNumbers = New System.Windows.Forms.Label()
        Me.lblAttachment = New System.Windows.Forms.Label()
        Me.lblNumbers.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAttachment.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtMessage.Multiline = True
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(500, 300)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.lblNumbers)
        Me.Controls.Add(Me.lblAttachment)
        Me.Name = "frmWhatsApp"
    End Sub

    Private Sub frmWhatsApp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - WAPRO - A.Y. " & strAY & " - " & strAssesseeName & " (messaging service not available)"
        lblNumbers.Text = "To: " & If(strSMSMobileNumbers = "", Trim(frmAssesseeIndex.txtMobileNo.Text), Trim(strSMSMobileNumbers))
        txtMessage.Text = strWhatsAppMsg
        lblAttachment.Text = If(strAttach <> "", "Attachment: " & IO.Path.GetFileName(strAttach), "")
    End Sub
End Class
