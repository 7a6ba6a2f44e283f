<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppExit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppExit))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ItemName = New System.Windows.Forms.Label()
        Me.btnRemind = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnLogout = New System.Windows.Forms.Button()
        Me.btnBackUpNow = New System.Windows.Forms.Button()
        Me.btnShutDown = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.Log_Out
        Me.btnSave.Location = New System.Drawing.Point(42, 117)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSave.Size = New System.Drawing.Size(135, 35)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "LogOut"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'ItemName
        '
        Me.ItemName.AutoSize = True
        Me.ItemName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemName.ForeColor = System.Drawing.Color.MediumBlue
        Me.ItemName.Location = New System.Drawing.Point(141, 27)
        Me.ItemName.Name = "ItemName"
        Me.ItemName.Size = New System.Drawing.Size(76, 24)
        Me.ItemName.TabIndex = 3
        Me.ItemName.Text = "Label1"
        '
        'btnRemind
        '
        Me.btnRemind.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnRemind.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnRemind.FlatAppearance.BorderSize = 0
        Me.btnRemind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnRemind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnRemind.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemind.ForeColor = System.Drawing.Color.White
        Me.btnRemind.Image = CType(resources.GetObject("btnRemind.Image"), System.Drawing.Image)
        Me.btnRemind.Location = New System.Drawing.Point(42, 272)
        Me.btnRemind.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnRemind.Name = "btnRemind"
        Me.btnRemind.Size = New System.Drawing.Size(135, 35)
        Me.btnRemind.TabIndex = 13
        Me.btnRemind.Text = "Cancel"
        Me.btnRemind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemind.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Image = My.Resources.Resources.Log_Out
        Me.btnCancel.Location = New System.Drawing.Point(42, 220)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(135, 35)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Exit"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnLogout
        '
        Me.btnLogout.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnLogout.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnLogout.FlatAppearance.BorderSize = 0
        Me.btnLogout.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnLogout.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnLogout.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogout.ForeColor = System.Drawing.Color.White
        Me.btnLogout.Image = My.Resources.Resources.Mini_Log__Out
        Me.btnLogout.Location = New System.Drawing.Point(42, 180)
        Me.btnLogout.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnLogout.Size = New System.Drawing.Size(135, 34)
        Me.btnLogout.TabIndex = 11
        Me.btnLogout.Text = "Lock Screen"
        Me.btnLogout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLogout.UseVisualStyleBackColor = False
        '
        'btnBackUpNow
        '
        Me.btnBackUpNow.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnBackUpNow.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnBackUpNow.FlatAppearance.BorderSize = 0
        Me.btnBackUpNow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnBackUpNow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnBackUpNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackUpNow.ForeColor = System.Drawing.Color.White
        Me.btnBackUpNow.Image = My.Resources.Resources.Data_Backup
        Me.btnBackUpNow.Location = New System.Drawing.Point(42, 72)
        Me.btnBackUpNow.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnBackUpNow.Name = "btnBackUpNow"
        Me.btnBackUpNow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBackUpNow.Size = New System.Drawing.Size(135, 41)
        Me.btnBackUpNow.TabIndex = 10
        Me.btnBackUpNow.Text = "Backup now"
        Me.btnBackUpNow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBackUpNow.UseVisualStyleBackColor = False
        '
        'btnShutDown
        '
        Me.btnShutDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnShutDown.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnShutDown.FlatAppearance.BorderSize = 0
        Me.btnShutDown.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnShutDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.btnShutDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutDown.ForeColor = System.Drawing.Color.White
        Me.btnShutDown.Image = My.Resources.Resources.Shut_Down
        Me.btnShutDown.Location = New System.Drawing.Point(42, 164)
        Me.btnShutDown.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnShutDown.Name = "btnShutDown"
        Me.btnShutDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnShutDown.Size = New System.Drawing.Size(135, 34)
        Me.btnShutDown.TabIndex = 14
        Me.btnShutDown.Text = "ShutDown"
        Me.btnShutDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShutDown.UseVisualStyleBackColor = False
        '
        'frmAppExit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(250, 311)
        Me.Controls.Add(Me.btnShutDown)
        Me.Controls.Add(Me.btnRemind)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnLogout)
        Me.Controls.Add(Me.btnBackUpNow)
        Me.Controls.Add(Me.ItemName)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmAppExit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ItemName As System.Windows.Forms.Label
    Friend WithEvents btnRemind As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnLogout As System.Windows.Forms.Button
    Friend WithEvents btnBackUpNow As System.Windows.Forms.Button
    Friend WithEvents btnShutDown As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
