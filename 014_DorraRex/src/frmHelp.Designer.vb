<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp))
        Me.Label177 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label177
        '
        Me.Label177.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label177.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label177.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.ForeColor = System.Drawing.Color.Black
        Me.Label177.Location = New System.Drawing.Point(1, 18)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(834, 175)
        Me.Label177.TabIndex = 86
        Me.Label177.Text = resources.GetString("Label177.Text")
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(385, 434)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 87
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 195)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(834, 236)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = Global.DorraRex.My.Resources.Resources.VioletBackGround
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(659, 434)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(26, 23)
        Me.btnViolet.TabIndex = 288
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = Global.DorraRex.My.Resources.Resources.BackGround12
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(575, 434)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(23, 23)
        Me.btnGreen.TabIndex = 287
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(836, 458)
        Me.Controls.Add(Me.btnViolet)
        Me.Controls.Add(Me.btnGreen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label177)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHelp"
        Me.Text = "GalreRen Audit Form"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnViolet As System.Windows.Forms.Button
    Friend WithEvents btnGreen As System.Windows.Forms.Button
End Class
