<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIncomeTaxPortalAutomation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIncomeTaxPortalAutomation))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbtnGroupAssesee = New System.Windows.Forms.RadioButton()
        Me.rbtnCurrentAssessee = New System.Windows.Forms.RadioButton()
        Me.rbtnAllAssessee = New System.Windows.Forms.RadioButton()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GroupBox5.Controls.Add(Me.Label55)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 63)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.GroupBox5.Size = New System.Drawing.Size(357, 120)
        Me.GroupBox5.TabIndex = 45
        Me.GroupBox5.TabStop = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(471, 7)
        Me.Label55.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(0, 17)
        Me.Label55.TabIndex = 23
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(93, 22)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(199, 22)
        Me.TextBox1.TabIndex = 46
        Me.TextBox1.Text = "Portal Automation"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Orange
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(253, 193)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 35)
        Me.btnClose.TabIndex = 51
        Me.btnClose.Text = "Exit"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.Orange
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Black
        Me.btnStart.Location = New System.Drawing.Point(120, 193)
        Me.btnStart.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(80, 35)
        Me.btnStart.TabIndex = 50
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'rbtnGroupAssesee
        '
        Me.rbtnGroupAssesee.AutoSize = True
        Me.rbtnGroupAssesee.Location = New System.Drawing.Point(38, 140)
        Me.rbtnGroupAssesee.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.rbtnGroupAssesee.Name = "rbtnGroupAssesee"
        Me.rbtnGroupAssesee.Size = New System.Drawing.Size(262, 21)
        Me.rbtnGroupAssesee.TabIndex = 54
        Me.rbtnGroupAssesee.Text = "Selected Group Assessee"
        Me.rbtnGroupAssesee.UseVisualStyleBackColor = True
        '
        'rbtnCurrentAssessee
        '
        Me.rbtnCurrentAssessee.AutoSize = True
        Me.rbtnCurrentAssessee.Location = New System.Drawing.Point(38, 116)
        Me.rbtnCurrentAssessee.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.rbtnCurrentAssessee.Name = "rbtnCurrentAssessee"
        Me.rbtnCurrentAssessee.Size = New System.Drawing.Size(273, 21)
        Me.rbtnCurrentAssessee.TabIndex = 53
        Me.rbtnCurrentAssessee.Text = "Current Assessee Only"
        Me.rbtnCurrentAssessee.UseVisualStyleBackColor = True
        '
        'rbtnAllAssessee
        '
        Me.rbtnAllAssessee.AutoSize = True
        Me.rbtnAllAssessee.Location = New System.Drawing.Point(38, 88)
        Me.rbtnAllAssessee.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.rbtnAllAssessee.Name = "rbtnAllAssessee"
        Me.rbtnAllAssessee.Size = New System.Drawing.Size(264, 21)
        Me.rbtnAllAssessee.TabIndex = 52
        Me.rbtnAllAssessee.TabStop = True
        Me.rbtnAllAssessee.Text = "ALL Assessee/ Continue"
        Me.rbtnAllAssessee.UseVisualStyleBackColor = True
        '
        'frmIncomeTaxPortalAutomation
        '
        Me.AcceptButton = Me.btnStart
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(377, 250)
        Me.Controls.Add(Me.rbtnGroupAssesee)
        Me.Controls.Add(Me.rbtnCurrentAssessee)
        Me.Controls.Add(Me.rbtnAllAssessee)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.GroupBox5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.MaximizeBox = False
        Me.Name = "frmIncomeTaxPortalAutomation"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Portal Automation"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents pbrData As System.Windows.Forms.ProgressBar
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents rbtnGroupAssesee As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnCurrentAssessee As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAllAssessee As System.Windows.Forms.RadioButton
End Class
