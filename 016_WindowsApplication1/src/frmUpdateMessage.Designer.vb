<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateMessage
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateMessage))
        Me.pnlVersion = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnlDownloadUpdates = New System.Windows.Forms.LinkLabel()
        Me.lnlViewChanges = New System.Windows.Forms.LinkLabel()
        Me.lblOnlineVersion = New System.Windows.Forms.Label()
        Me.lblCurrentVersion = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.PnlMessage = New System.Windows.Forms.Panel()
        Me.lblLinkDescription = New System.Windows.Forms.Label()
        Me.txtMsg = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlVersion.SuspendLayout()
        Me.PnlMessage.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlVersion
        '
        Me.pnlVersion.BackColor = System.Drawing.Color.Transparent
        Me.pnlVersion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVersion.Controls.Add(Me.Label3)
        Me.pnlVersion.Controls.Add(Me.lnlDownloadUpdates)
        Me.pnlVersion.Controls.Add(Me.lnlViewChanges)
        Me.pnlVersion.Controls.Add(Me.lblOnlineVersion)
        Me.pnlVersion.Controls.Add(Me.lblCurrentVersion)
        Me.pnlVersion.Controls.Add(Me.Label2)
        Me.pnlVersion.Controls.Add(Me.Label1)
        Me.pnlVersion.Location = New System.Drawing.Point(4, 4)
        Me.pnlVersion.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlVersion.Name = "pnlVersion"
        Me.pnlVersion.Size = New System.Drawing.Size(1019, 121)
        Me.pnlVersion.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(15, 76)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1055, 42)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Note: If using Shortcut on Client Machine from Server Machine then run update onl" & _
    "y on Server Machine. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          (Close the Software from all Machine " & _
    "before running update setup)"
        '
        'lnlDownloadUpdates
        '
        Me.lnlDownloadUpdates.AutoSize = True
        Me.lnlDownloadUpdates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnlDownloadUpdates.Location = New System.Drawing.Point(332, 46)
        Me.lnlDownloadUpdates.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnlDownloadUpdates.Name = "lnlDownloadUpdates"
        Me.lnlDownloadUpdates.Size = New System.Drawing.Size(141, 18)
        Me.lnlDownloadUpdates.TabIndex = 2
        Me.lnlDownloadUpdates.TabStop = True
        Me.lnlDownloadUpdates.Text = "Download Update"
        '
        'lnlViewChanges
        '
        Me.lnlViewChanges.AutoSize = True
        Me.lnlViewChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnlViewChanges.Location = New System.Drawing.Point(332, 7)
        Me.lnlViewChanges.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnlViewChanges.Name = "lnlViewChanges"
        Me.lnlViewChanges.Size = New System.Drawing.Size(114, 18)
        Me.lnlViewChanges.TabIndex = 1
        Me.lnlViewChanges.TabStop = True
        Me.lnlViewChanges.Text = "View Changes"
        '
        'lblOnlineVersion
        '
        Me.lblOnlineVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOnlineVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnlineVersion.Location = New System.Drawing.Point(180, 43)
        Me.lblOnlineVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOnlineVersion.Name = "lblOnlineVersion"
        Me.lblOnlineVersion.Size = New System.Drawing.Size(131, 23)
        Me.lblOnlineVersion.TabIndex = 2
        '
        'lblCurrentVersion
        '
        Me.lblCurrentVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentVersion.Location = New System.Drawing.Point(180, 9)
        Me.lblCurrentVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.Size = New System.Drawing.Size(131, 23)
        Me.lblCurrentVersion.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 44)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Version on Website"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current Version"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(444, 625)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(105, 31)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close      "
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'PnlMessage
        '
        Me.PnlMessage.BackColor = System.Drawing.Color.Transparent
        Me.PnlMessage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlMessage.Controls.Add(Me.lblLinkDescription)
        Me.PnlMessage.Controls.Add(Me.txtMsg)
        Me.PnlMessage.Location = New System.Drawing.Point(7, 127)
        Me.PnlMessage.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlMessage.Name = "PnlMessage"
        Me.PnlMessage.Size = New System.Drawing.Size(1021, 488)
        Me.PnlMessage.TabIndex = 1
        '
        'lblLinkDescription
        '
        Me.lblLinkDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblLinkDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkDescription.ForeColor = System.Drawing.Color.Blue
        Me.lblLinkDescription.Location = New System.Drawing.Point(44, 416)
        Me.lblLinkDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLinkDescription.Name = "lblLinkDescription"
        Me.lblLinkDescription.Size = New System.Drawing.Size(972, 47)
        Me.lblLinkDescription.TabIndex = 3
        Me.lblLinkDescription.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblLinkDescription, "Click here to view details.")
        '
        'txtMsg
        '
        Me.txtMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMsg.ForeColor = System.Drawing.Color.Blue
        Me.txtMsg.Location = New System.Drawing.Point(4, 2)
        Me.txtMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.Size = New System.Drawing.Size(1013, 389)
        Me.txtMsg.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.WebBrowser1)
        Me.Panel3.Location = New System.Drawing.Point(128, 623)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(95, 33)
        Me.Panel3.TabIndex = 2
        Me.Panel3.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(93, 31)
        Me.WebBrowser1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.pnlVersion)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.btnClose)
        Me.Panel4.Controls.Add(Me.PnlMessage)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1032, 682)
        Me.Panel4.TabIndex = 0
        '
        'frmUpdateMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1032, 682)
        Me.Controls.Add(Me.Panel4)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmUpdateMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - Bulletin"
        Me.pnlVersion.ResumeLayout(False)
        Me.pnlVersion.PerformLayout()
        Me.PnlMessage.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlVersion As System.Windows.Forms.Panel
    Friend WithEvents lnlViewChanges As System.Windows.Forms.LinkLabel
    Friend WithEvents lblOnlineVersion As System.Windows.Forms.Label
    Friend WithEvents lblCurrentVersion As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lnlDownloadUpdates As System.Windows.Forms.LinkLabel
    Friend WithEvents PnlMessage As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents lblLinkDescription As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents txtMsg As Label
    Friend WithEvents ToolTip1 As ToolTip
End Class
