<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotificationMsg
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
        Me.pnlNew = New System.Windows.Forms.Panel()
        Me.lblHighlight = New System.Windows.Forms.Label()
        Me.TimerHighlight = New System.Windows.Forms.Timer(Me.components)
        Me.pnlNew.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlNew
        '
        Me.pnlNew.Controls.Add(Me.lblHighlight)
        Me.pnlNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNew.Location = New System.Drawing.Point(0, 0)
        Me.pnlNew.Name = "pnlNew"
        Me.pnlNew.Size = New System.Drawing.Size(415, 370)
        Me.pnlNew.TabIndex = 0
        '
        'lblHighlight
        '
        Me.lblHighlight.AutoSize = True
        Me.lblHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lblHighlight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighlight.Location = New System.Drawing.Point(3, 2)
        Me.lblHighlight.Name = "lblHighlight"
        Me.lblHighlight.Size = New System.Drawing.Size(56, 16)
        Me.lblHighlight.TabIndex = 1
        Me.lblHighlight.Text = "Label48"
        '
        'TimerHighlight
        '
        Me.TimerHighlight.Enabled = True
        '
        'frmNotificationMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(415, 370)
        Me.Controls.Add(Me.pnlNew)
        Me.Name = "frmNotificationMsg"
        Me.Text = "frmNewInIT"
        Me.pnlNew.ResumeLayout(False)
        Me.pnlNew.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlNew As System.Windows.Forms.Panel
    Friend WithEvents lblHighlight As System.Windows.Forms.Label
    Friend WithEvents TimerHighlight As System.Windows.Forms.Timer
End Class
