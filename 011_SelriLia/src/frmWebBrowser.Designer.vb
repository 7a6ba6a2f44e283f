<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebBrowser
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblITR = New System.Windows.Forms.Label()
        Me.lblDOB = New System.Windows.Forms.Label()
        Me.lblPWD = New System.Windows.Forms.Label()
        Me.lblUseID = New System.Windows.Forms.Label()
        Me.lblAudited = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Controls.Add(Me.lblAudited)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.lblITR)
        Me.Panel1.Controls.Add(Me.lblDOB)
        Me.Panel1.Controls.Add(Me.lblPWD)
        Me.Panel1.Controls.Add(Me.lblUseID)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(714, 537)
        Me.Panel1.TabIndex = 0
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(714, 537)
        Me.WebBrowser1.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(506, 149)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(39, 13)
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "Label5"
        Me.lblName.Visible = False
        '
        'lblITR
        '
        Me.lblITR.AutoSize = True
        Me.lblITR.Location = New System.Drawing.Point(506, 111)
        Me.lblITR.Name = "lblITR"
        Me.lblITR.Size = New System.Drawing.Size(39, 13)
        Me.lblITR.TabIndex = 4
        Me.lblITR.Text = "Label4"
        Me.lblITR.Visible = False
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Location = New System.Drawing.Point(506, 89)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(39, 13)
        Me.lblDOB.TabIndex = 3
        Me.lblDOB.Text = "Label3"
        Me.lblDOB.Visible = False
        '
        'lblPWD
        '
        Me.lblPWD.AutoSize = True
        Me.lblPWD.Location = New System.Drawing.Point(506, 67)
        Me.lblPWD.Name = "lblPWD"
        Me.lblPWD.Size = New System.Drawing.Size(39, 13)
        Me.lblPWD.TabIndex = 2
        Me.lblPWD.Text = "Label2"
        Me.lblPWD.Visible = False
        '
        'lblUseID
        '
        Me.lblUseID.AutoSize = True
        Me.lblUseID.Location = New System.Drawing.Point(506, 54)
        Me.lblUseID.Name = "lblUseID"
        Me.lblUseID.Size = New System.Drawing.Size(39, 13)
        Me.lblUseID.TabIndex = 1
        Me.lblUseID.Text = "Label1"
        Me.lblUseID.Visible = False
        '
        'lblAudited
        '
        Me.lblAudited.AutoSize = True
        Me.lblAudited.Location = New System.Drawing.Point(506, 179)
        Me.lblAudited.Name = "lblAudited"
        Me.lblAudited.Size = New System.Drawing.Size(39, 13)
        Me.lblAudited.TabIndex = 6
        Me.lblAudited.Text = "Label5"
        Me.lblAudited.Visible = False
        '
        'frmWebBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 537)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmWebBrowser"
        Me.Text = "GalreRen IT WebUtility"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents lblITR As System.Windows.Forms.Label
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents lblPWD As System.Windows.Forms.Label
    Friend WithEvents lblUseID As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblAudited As System.Windows.Forms.Label
End Class
