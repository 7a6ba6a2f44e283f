<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.FormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuITR1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITR2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITR3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITR4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITR4sToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITR5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITR6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITR7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.mnuMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(913, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "MenuStrip1"
        Me.mnuMain.Visible = False
        '
        'FormToolStripMenuItem
        '
        Me.FormToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuITR1, Me.ITR2ToolStripMenuItem, Me.ITR3ToolStripMenuItem, Me.ITR4ToolStripMenuItem, Me.ITR4sToolStripMenuItem, Me.ITR5ToolStripMenuItem, Me.ITR6ToolStripMenuItem, Me.ITR7ToolStripMenuItem})
        Me.FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        Me.FormToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.FormToolStripMenuItem.Text = "Form"
        Me.FormToolStripMenuItem.Visible = False
        '
        'mnuITR1
        '
        Me.mnuITR1.Name = "mnuITR1"
        Me.mnuITR1.Size = New System.Drawing.Size(106, 22)
        Me.mnuITR1.Text = "ITR-1"
        '
        'ITR2ToolStripMenuItem
        '
        Me.ITR2ToolStripMenuItem.Name = "ITR2ToolStripMenuItem"
        Me.ITR2ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ITR2ToolStripMenuItem.Text = "ITR-2"
        '
        'ITR3ToolStripMenuItem
        '
        Me.ITR3ToolStripMenuItem.Name = "ITR3ToolStripMenuItem"
        Me.ITR3ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ITR3ToolStripMenuItem.Text = "ITR-3"
        '
        'ITR4ToolStripMenuItem
        '
        Me.ITR4ToolStripMenuItem.Name = "ITR4ToolStripMenuItem"
        Me.ITR4ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ITR4ToolStripMenuItem.Text = "ITR-4"
        '
        'ITR4sToolStripMenuItem
        '
        Me.ITR4sToolStripMenuItem.Name = "ITR4sToolStripMenuItem"
        Me.ITR4sToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ITR4sToolStripMenuItem.Text = "ITR-4s"
        '
        'ITR5ToolStripMenuItem
        '
        Me.ITR5ToolStripMenuItem.Name = "ITR5ToolStripMenuItem"
        Me.ITR5ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ITR5ToolStripMenuItem.Text = "ITR-5"
        '
        'ITR6ToolStripMenuItem
        '
        Me.ITR6ToolStripMenuItem.Name = "ITR6ToolStripMenuItem"
        Me.ITR6ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ITR6ToolStripMenuItem.Text = "ITR-6"
        '
        'ITR7ToolStripMenuItem
        '
        Me.ITR7ToolStripMenuItem.Name = "ITR7ToolStripMenuItem"
        Me.ITR7ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ITR7ToolStripMenuItem.Text = "ITR-7"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.lblMessage)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 22)
        Me.Panel1.TabIndex = 3
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Crimson
        Me.lblMessage.Location = New System.Drawing.Point(6, 4)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(0, 15)
        Me.lblMessage.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.mnuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuITR1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITR2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITR3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITR4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITR4sToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITR5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITR6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITR7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
