<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdoWithoutVerification = New System.Windows.Forms.RadioButton
        Me.rdoOddPages = New System.Windows.Forms.RadioButton
        Me.rdoOddPagesNoVerification = New System.Windows.Forms.RadioButton
        Me.rdoVerificationData = New System.Windows.Forms.RadioButton
        Me.rdoBlankVerification = New System.Windows.Forms.RadioButton
        Me.rdoEvenPagesNoVerification = New System.Windows.Forms.RadioButton
        Me.rdoEvenPages = New System.Windows.Forms.RadioButton
        Me.txtPageRange = New System.Windows.Forms.TextBox
        Me.optSelectedSequence = New System.Windows.Forms.RadioButton
        Me.optNormalSequences = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ctlLeftMargin = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ctlTopMargin = New System.Windows.Forms.NumericUpDown
        Me.chkCollate = New System.Windows.Forms.CheckBox
        Me.ctlNoofCopies = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ctlLeftMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ctlTopMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlNoofCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.rdoWithoutVerification)
        Me.GroupBox1.Controls.Add(Me.rdoOddPages)
        Me.GroupBox1.Controls.Add(Me.rdoOddPagesNoVerification)
        Me.GroupBox1.Controls.Add(Me.rdoVerificationData)
        Me.GroupBox1.Controls.Add(Me.rdoBlankVerification)
        Me.GroupBox1.Controls.Add(Me.rdoEvenPagesNoVerification)
        Me.GroupBox1.Controls.Add(Me.rdoEvenPages)
        Me.GroupBox1.Controls.Add(Me.txtPageRange)
        Me.GroupBox1.Controls.Add(Me.optSelectedSequence)
        Me.GroupBox1.Controls.Add(Me.optNormalSequences)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 273)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Page range"
        '
        'rdoWithoutVerification
        '
        Me.rdoWithoutVerification.AutoSize = True
        Me.rdoWithoutVerification.Location = New System.Drawing.Point(15, 51)
        Me.rdoWithoutVerification.Name = "rdoWithoutVerification"
        Me.rdoWithoutVerification.Size = New System.Drawing.Size(154, 17)
        Me.rdoWithoutVerification.TabIndex = 9
        Me.rdoWithoutVerification.Text = "Print &All Pages on both side"
        Me.rdoWithoutVerification.UseVisualStyleBackColor = True
        '
        'rdoOddPages
        '
        Me.rdoOddPages.AutoSize = True
        Me.rdoOddPages.Location = New System.Drawing.Point(15, 230)
        Me.rdoOddPages.Name = "rdoOddPages"
        Me.rdoOddPages.Size = New System.Drawing.Size(150, 17)
        Me.rdoOddPages.TabIndex = 8
        Me.rdoOddPages.Text = "Print Odd Pages (1, 3, 5...)"
        Me.rdoOddPages.UseVisualStyleBackColor = True
        Me.rdoOddPages.Visible = False
        '
        'rdoOddPagesNoVerification
        '
        Me.rdoOddPagesNoVerification.AutoSize = True
        Me.rdoOddPagesNoVerification.Location = New System.Drawing.Point(15, 103)
        Me.rdoOddPagesNoVerification.Name = "rdoOddPagesNoVerification"
        Me.rdoOddPagesNoVerification.Size = New System.Drawing.Size(251, 17)
        Me.rdoOddPagesNoVerification.TabIndex = 7
        Me.rdoOddPagesNoVerification.Text = "Print Odd Pages (1, 3, 5...) (Without Verification)"
        Me.rdoOddPagesNoVerification.UseVisualStyleBackColor = True
        Me.rdoOddPagesNoVerification.Visible = False
        '
        'rdoVerificationData
        '
        Me.rdoVerificationData.AutoSize = True
        Me.rdoVerificationData.Location = New System.Drawing.Point(15, 207)
        Me.rdoVerificationData.Name = "rdoVerificationData"
        Me.rdoVerificationData.Size = New System.Drawing.Size(179, 17)
        Me.rdoVerificationData.TabIndex = 6
        Me.rdoVerificationData.Text = "Print Verification Page Only Data"
        Me.rdoVerificationData.UseVisualStyleBackColor = True
        Me.rdoVerificationData.Visible = False
        '
        'rdoBlankVerification
        '
        Me.rdoBlankVerification.AutoSize = True
        Me.rdoBlankVerification.Location = New System.Drawing.Point(15, 181)
        Me.rdoBlankVerification.Name = "rdoBlankVerification"
        Me.rdoBlankVerification.Size = New System.Drawing.Size(159, 17)
        Me.rdoBlankVerification.TabIndex = 5
        Me.rdoBlankVerification.Text = "Print Blank Verification Page"
        Me.rdoBlankVerification.UseVisualStyleBackColor = True
        Me.rdoBlankVerification.Visible = False
        '
        'rdoEvenPagesNoVerification
        '
        Me.rdoEvenPagesNoVerification.AutoSize = True
        Me.rdoEvenPagesNoVerification.Location = New System.Drawing.Point(15, 155)
        Me.rdoEvenPagesNoVerification.Name = "rdoEvenPagesNoVerification"
        Me.rdoEvenPagesNoVerification.Size = New System.Drawing.Size(256, 17)
        Me.rdoEvenPagesNoVerification.TabIndex = 4
        Me.rdoEvenPagesNoVerification.Text = "Print Even Pages (2, 4, 6...) (Without Verification)"
        Me.rdoEvenPagesNoVerification.UseVisualStyleBackColor = True
        Me.rdoEvenPagesNoVerification.Visible = False
        '
        'rdoEvenPages
        '
        Me.rdoEvenPages.AutoSize = True
        Me.rdoEvenPages.Location = New System.Drawing.Point(15, 129)
        Me.rdoEvenPages.Name = "rdoEvenPages"
        Me.rdoEvenPages.Size = New System.Drawing.Size(155, 17)
        Me.rdoEvenPages.TabIndex = 3
        Me.rdoEvenPages.Text = "Print Even Pages (2, 4, 6...)"
        Me.rdoEvenPages.UseVisualStyleBackColor = True
        Me.rdoEvenPages.Visible = False
        '
        'txtPageRange
        '
        Me.txtPageRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPageRange.Location = New System.Drawing.Point(135, 77)
        Me.txtPageRange.Name = "txtPageRange"
        Me.txtPageRange.Size = New System.Drawing.Size(70, 20)
        Me.txtPageRange.TabIndex = 2
        '
        'optSelectedSequence
        '
        Me.optSelectedSequence.AutoSize = True
        Me.optSelectedSequence.Location = New System.Drawing.Point(15, 75)
        Me.optSelectedSequence.Name = "optSelectedSequence"
        Me.optSelectedSequence.Size = New System.Drawing.Size(113, 17)
        Me.optSelectedSequence.TabIndex = 1
        Me.optSelectedSequence.Text = "&Enter Page Range"
        Me.optSelectedSequence.UseVisualStyleBackColor = True
        '
        'optNormalSequences
        '
        Me.optNormalSequences.AutoSize = True
        Me.optNormalSequences.Checked = True
        Me.optNormalSequences.Location = New System.Drawing.Point(15, 25)
        Me.optNormalSequences.Name = "optNormalSequences"
        Me.optNormalSequences.Size = New System.Drawing.Size(240, 17)
        Me.optNormalSequences.TabIndex = 0
        Me.optNormalSequences.TabStop = True
        Me.optNormalSequences.Text = "&All pages (Normal Page Seq With Verification)"
        Me.optNormalSequences.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.ctlLeftMargin)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ctlTopMargin)
        Me.GroupBox2.Controls.Add(Me.chkCollate)
        Me.GroupBox2.Controls.Add(Me.ctlNoofCopies)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(307, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(210, 273)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Copies"
        '
        'ctlLeftMargin
        '
        Me.ctlLeftMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ctlLeftMargin.DecimalPlaces = 1
        Me.ctlLeftMargin.Location = New System.Drawing.Point(78, 151)
        Me.ctlLeftMargin.Name = "ctlLeftMargin"
        Me.ctlLeftMargin.Size = New System.Drawing.Size(43, 20)
        Me.ctlLeftMargin.TabIndex = 4
        Me.ctlLeftMargin.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(128, 51)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(73, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 28)
        Me.Label7.TabIndex = 5
        Me.Label7.Tag = ""
        Me.Label7.Text = "3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(81, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 28)
        Me.Label6.TabIndex = 4
        Me.Label6.Tag = ""
        Me.Label6.Text = "3"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(37, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 28)
        Me.Label5.TabIndex = 3
        Me.Label5.Tag = ""
        Me.Label5.Text = "2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(48, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 28)
        Me.Label4.TabIndex = 2
        Me.Label4.Tag = ""
        Me.Label4.Text = "2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 28)
        Me.Label3.TabIndex = 1
        Me.Label3.Tag = ""
        Me.Label3.Text = "1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(12, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 28)
        Me.Label2.TabIndex = 0
        Me.Label2.Tag = ""
        Me.Label2.Text = "1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 158)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "&Left Margin                    mm"
        '
        'ctlTopMargin
        '
        Me.ctlTopMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ctlTopMargin.DecimalPlaces = 1
        Me.ctlTopMargin.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.ctlTopMargin.Location = New System.Drawing.Point(78, 117)
        Me.ctlTopMargin.Name = "ctlTopMargin"
        Me.ctlTopMargin.Size = New System.Drawing.Size(43, 20)
        Me.ctlTopMargin.TabIndex = 3
        Me.ctlTopMargin.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'chkCollate
        '
        Me.chkCollate.AutoSize = True
        Me.chkCollate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkCollate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollate.Location = New System.Drawing.Point(152, 62)
        Me.chkCollate.Name = "chkCollate"
        Me.chkCollate.Size = New System.Drawing.Size(56, 17)
        Me.chkCollate.TabIndex = 2
        Me.chkCollate.Text = "C&ollate"
        Me.chkCollate.UseVisualStyleBackColor = True
        '
        'ctlNoofCopies
        '
        Me.ctlNoofCopies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ctlNoofCopies.Location = New System.Drawing.Point(112, 16)
        Me.ctlNoofCopies.Name = "ctlNoofCopies"
        Me.ctlNoofCopies.Size = New System.Drawing.Size(62, 20)
        Me.ctlNoofCopies.TabIndex = 1
        Me.ctlNoofCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "&Top Margin                     mm"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Number of copies :"
        '
        'cmdOk
        '
        Me.cmdOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.Color.BlueViolet
        Me.cmdOk.Location = New System.Drawing.Point(143, 283)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(79, 23)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Text = "&OK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.BlueViolet
        Me.cmdPrint.Location = New System.Drawing.Point(230, 283)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(79, 23)
        Me.cmdPrint.TabIndex = 5
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.BlueViolet
        Me.cmdCancel.Location = New System.Drawing.Point(318, 283)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(79, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'frmPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(519, 312)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.Text = "Print Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ctlLeftMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.ctlTopMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlNoofCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optSelectedSequence As System.Windows.Forms.RadioButton
    Friend WithEvents optNormalSequences As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkCollate As System.Windows.Forms.CheckBox
    Friend WithEvents ctlNoofCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtPageRange As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ctlLeftMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents ctlTopMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents rdoWithoutVerification As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOddPages As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOddPagesNoVerification As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVerificationData As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBlankVerification As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEvenPagesNoVerification As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEvenPages As System.Windows.Forms.RadioButton
End Class
