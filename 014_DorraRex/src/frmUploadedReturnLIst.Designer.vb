<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUploadedReturnLIst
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
        Dim Backwhite As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.cboAuditorName = New System.Windows.Forms.ComboBox
        Me.sprReturnDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.sprReturnDetails = New FarPoint.Win.Spread.FpSpread
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDOB = New System.Windows.Forms.MaskedTextBox()
        Me.chkAuditor = New System.Windows.Forms.CheckBox()
        Me.btnViolet = New System.Windows.Forms.Button
        Me.btnGreen = New System.Windows.Forms.Button
        CType(Me.sprReturnDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprReturnDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(339, 34)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(81, 20)
        Me.txtPassword.TabIndex = 26
        '
        'txtUserID
        '
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserID.Location = New System.Drawing.Point(149, 34)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(120, 20)
        Me.txtUserID.TabIndex = 25
        '
        'cboAuditorName
        '
        Me.cboAuditorName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAuditorName.FormattingEnabled = True
        Me.cboAuditorName.Location = New System.Drawing.Point(149, 9)
        Me.cboAuditorName.Name = "cboAuditorName"
        Me.cboAuditorName.Size = New System.Drawing.Size(380, 22)
        Me.cboAuditorName.TabIndex = 24
        '
        'sprReturnDetails_Sheet1
        '
        Me.sprReturnDetails_Sheet1.Reset()
        Me.sprReturnDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprReturnDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReturnDetails_Sheet1.ColumnCount = 5
        Me.sprReturnDetails_Sheet1.RowCount = 200
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Assessee Name"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Form Name"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "A.Y."
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Submitted On"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Approval Status"
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.Border = Backwhite
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Navy
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Label = "Assessee Name"
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Width = 334.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Label = "Form Name"
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Width = 109.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Label = "A.Y."
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Width = 95.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Label = "Submitted On"
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Width = 132.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReturnDetails_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Label = "Approval Status"
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Width = 153.0!
        Me.sprReturnDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprReturnDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReturnDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprReturnDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Select Auditor Name"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Navy
        Me.btnClose.Location = New System.Drawing.Point(804, 33)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(101, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Navy
        Me.btnUpdate.Location = New System.Drawing.Point(535, 33)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(156, 23)
        Me.btnUpdate.TabIndex = 21
        Me.btnUpdate.Text = "&Update from DIT"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Navy
        Me.btnSave.Location = New System.Drawing.Point(697, 33)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(101, 23)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'sprReturnDetails
        '
        Me.sprReturnDetails.About = "3.0.2004.2005"
        Me.sprReturnDetails.AccessibleDescription = "sprReturnDetails, Sheet1, Row 0, Column 0, "
        Me.sprReturnDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprReturnDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprReturnDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprReturnDetails.Location = New System.Drawing.Point(25, 64)
        Me.sprReturnDetails.Name = "sprReturnDetails"
        Me.sprReturnDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReturnDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReturnDetails_Sheet1})
        Me.sprReturnDetails.Size = New System.Drawing.Size(892, 497)
        Me.sprReturnDetails.TabIndex = 19
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReturnDetails.TextTipAppearance = TipAppearance2
        Me.sprReturnDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 16)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "User Id"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(271, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Password"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(421, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 16)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "D.O.B"
        '
        'txtDOB
        '
        Me.txtDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDOB.Location = New System.Drawing.Point(461, 34)
        Me.txtDOB.Mask = "00/00/0000"
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(68, 20)
        Me.txtDOB.TabIndex = 31
        Me.txtDOB.ValidatingType = GetType(Date)
        '
        'chkAuditor
        '
        Me.chkAuditor.AutoSize = True
        Me.chkAuditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuditor.Location = New System.Drawing.Point(551, 10)
        Me.chkAuditor.Name = "chkAuditor"
        Me.chkAuditor.Size = New System.Drawing.Size(194, 19)
        Me.chkAuditor.TabIndex = 32
        Me.chkAuditor.Text = "Load Data from all Auditor"
        Me.chkAuditor.UseVisualStyleBackColor = True
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = Global.DorraRex.My.Resources.Resources.VioletBackGround
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(845, 7)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(26, 23)
        Me.btnViolet.TabIndex = 294
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = Global.DorraRex.My.Resources.Resources.BackGround12
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(816, 7)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(23, 23)
        Me.btnGreen.TabIndex = 293
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'frmUploadedReturnLIst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(929, 573)
        Me.Controls.Add(Me.btnViolet)
        Me.Controls.Add(Me.btnGreen)
        Me.Controls.Add(Me.chkAuditor)
        Me.Controls.Add(Me.txtDOB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.cboAuditorName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.sprReturnDetails)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUploadedReturnLIst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uploaded Form Details"
        CType(Me.sprReturnDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReturnDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents cboAuditorName As System.Windows.Forms.ComboBox
    Friend WithEvents sprReturnDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprReturnDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkAuditor As System.Windows.Forms.CheckBox
    Friend WithEvents btnViolet As System.Windows.Forms.Button
    Friend WithEvents btnGreen As System.Windows.Forms.Button
End Class
