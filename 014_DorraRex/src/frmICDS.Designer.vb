<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmICDS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmICDS))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtICDSI = New System.Windows.Forms.TextBox()
        Me.txtICDSII = New System.Windows.Forms.TextBox()
        Me.txtICDSIII = New System.Windows.Forms.TextBox()
        Me.txtICDSIV = New System.Windows.Forms.TextBox()
        Me.txtICDSV = New System.Windows.Forms.TextBox()
        Me.txtICDSVII = New System.Windows.Forms.TextBox()
        Me.txtICDSIX = New System.Windows.Forms.TextBox()
        Me.txtICDSX = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ICDS I- Accounting Policies"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 45)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ICDS II-Valuation of Inventories"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 49)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "ICDS III-Construction Contracts"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 205)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 49)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "ICDS IV-Revenue Recognition"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 265)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 34)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "ICDS V-Tangible Fixed Assets"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, 327)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(149, 31)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "ICDS VII-Governments Grants"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 394)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "ICDS IX-Borrowing Costs"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 447)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 50)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "ICDS X-Provisions, Contingent Liabilities and Contingent Assets"
        '
        'txtICDSI
        '
        Me.txtICDSI.Location = New System.Drawing.Point(192, 23)
        Me.txtICDSI.MaxLength = 0
        Me.txtICDSI.Multiline = True
        Me.txtICDSI.Name = "txtICDSI"
        Me.txtICDSI.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICDSI.Size = New System.Drawing.Size(594, 49)
        Me.txtICDSI.TabIndex = 8
        '
        'txtICDSII
        '
        Me.txtICDSII.Location = New System.Drawing.Point(192, 83)
        Me.txtICDSII.MaxLength = 0
        Me.txtICDSII.Multiline = True
        Me.txtICDSII.Name = "txtICDSII"
        Me.txtICDSII.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICDSII.Size = New System.Drawing.Size(594, 49)
        Me.txtICDSII.TabIndex = 9
        '
        'txtICDSIII
        '
        Me.txtICDSIII.Location = New System.Drawing.Point(192, 143)
        Me.txtICDSIII.MaxLength = 0
        Me.txtICDSIII.Multiline = True
        Me.txtICDSIII.Name = "txtICDSIII"
        Me.txtICDSIII.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICDSIII.Size = New System.Drawing.Size(594, 49)
        Me.txtICDSIII.TabIndex = 10
        '
        'txtICDSIV
        '
        Me.txtICDSIV.Location = New System.Drawing.Point(192, 203)
        Me.txtICDSIV.MaxLength = 0
        Me.txtICDSIV.Multiline = True
        Me.txtICDSIV.Name = "txtICDSIV"
        Me.txtICDSIV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICDSIV.Size = New System.Drawing.Size(594, 49)
        Me.txtICDSIV.TabIndex = 11
        '
        'txtICDSV
        '
        Me.txtICDSV.Location = New System.Drawing.Point(192, 263)
        Me.txtICDSV.MaxLength = 0
        Me.txtICDSV.Multiline = True
        Me.txtICDSV.Name = "txtICDSV"
        Me.txtICDSV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICDSV.Size = New System.Drawing.Size(594, 49)
        Me.txtICDSV.TabIndex = 12
        '
        'txtICDSVII
        '
        Me.txtICDSVII.Location = New System.Drawing.Point(192, 323)
        Me.txtICDSVII.MaxLength = 0
        Me.txtICDSVII.Multiline = True
        Me.txtICDSVII.Name = "txtICDSVII"
        Me.txtICDSVII.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICDSVII.Size = New System.Drawing.Size(594, 49)
        Me.txtICDSVII.TabIndex = 13
        '
        'txtICDSIX
        '
        Me.txtICDSIX.Location = New System.Drawing.Point(192, 383)
        Me.txtICDSIX.MaxLength = 0
        Me.txtICDSIX.Multiline = True
        Me.txtICDSIX.Name = "txtICDSIX"
        Me.txtICDSIX.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICDSIX.Size = New System.Drawing.Size(594, 49)
        Me.txtICDSIX.TabIndex = 14
        '
        'txtICDSX
        '
        Me.txtICDSX.Location = New System.Drawing.Point(192, 443)
        Me.txtICDSX.MaxLength = 0
        Me.txtICDSX.Multiline = True
        Me.txtICDSX.Name = "txtICDSX"
        Me.txtICDSX.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICDSX.Size = New System.Drawing.Size(594, 49)
        Me.txtICDSX.TabIndex = 15
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(435, 510)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 26)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(327, 510)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 26)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmICDS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 561)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtICDSX)
        Me.Controls.Add(Me.txtICDSIX)
        Me.Controls.Add(Me.txtICDSVII)
        Me.Controls.Add(Me.txtICDSV)
        Me.Controls.Add(Me.txtICDSIV)
        Me.Controls.Add(Me.txtICDSIII)
        Me.Controls.Add(Me.txtICDSII)
        Me.Controls.Add(Me.txtICDSI)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmICDS"
        Me.Text = "ICDS Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtICDSI As System.Windows.Forms.TextBox
    Friend WithEvents txtICDSII As System.Windows.Forms.TextBox
    Friend WithEvents txtICDSIII As System.Windows.Forms.TextBox
    Friend WithEvents txtICDSIV As System.Windows.Forms.TextBox
    Friend WithEvents txtICDSV As System.Windows.Forms.TextBox
    Friend WithEvents txtICDSVII As System.Windows.Forms.TextBox
    Friend WithEvents txtICDSIX As System.Windows.Forms.TextBox
    Friend WithEvents txtICDSX As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
