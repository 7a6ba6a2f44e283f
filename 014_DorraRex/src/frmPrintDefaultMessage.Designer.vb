<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPrintDefaultMessage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintDefaultMessage))
        Me.spr3caObservation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr3caObservation = New FarPoint.Win.Spread.FpSpread()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Chk3CAHF = New System.Windows.Forms.CheckBox()
        Me.Chk3CBHF = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chkSync = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pic3CAWord = New System.Windows.Forms.PictureBox()
        Me.chk3CA = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pic3CBWord = New System.Windows.Forms.PictureBox()
        Me.chk3CB = New System.Windows.Forms.CheckBox()
        Me.chkShowAssesseeName = New System.Windows.Forms.CheckBox()
        Me.txtFooterNode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboAllignment = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtFirmAddress = New System.Windows.Forms.TextBox()
        Me.txtCAName = New System.Windows.Forms.TextBox()
        Me.txtFirmName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.spr3caObservation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr3caObservation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.pic3CAWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic3CBWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spr3caObservation_Sheet1
        '
        Me.spr3caObservation_Sheet1.Reset()
        Me.spr3caObservation_Sheet1.SheetName = "Sheet1"
        Me.spr3caObservation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr3caObservation_Sheet1.ColumnCount = 2
        Me.spr3caObservation_Sheet1.RowCount = 9
        Me.spr3caObservation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Select Clause"
        Me.spr3caObservation_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Default Value to show in Print/Preview"
        Me.spr3caObservation_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr3caObservation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"9a(i)", "9a(ii)", "13c", "13e", "13f", "14b", "15", "16a", "16b", "16c", "16e", "17", "19", "20a", "20b", "21a", "21b(i)A", "21b(i)B", "21b(ii)A", "21b(ii)B", "21biiiA", "21biiiB", "21b(vi)", "21c", "21g", "21h", "23", "24", "25", "26Aa", "26Ab", "26Ba", "26Bb", "27b", "31a", "31b", "31ba", "31bb", "31bc", "31bd", "31c", "31d", "31e", "32a", "35a", "35ba", "35bb", "35c", "36", "41", "44"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 20
        ComboBoxCellType1.MaxLength = 1000
        Me.spr3caObservation_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.spr3caObservation_Sheet1.Columns.Get(0).Label = "Select Clause"
        Me.spr3caObservation_Sheet1.Columns.Get(0).Width = 154.0!
        TextCellType1.MaxLength = 1000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.spr3caObservation_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.spr3caObservation_Sheet1.Columns.Get(1).Label = "Default Value to show in Print/Preview"
        Me.spr3caObservation_Sheet1.Columns.Get(1).Width = 478.0!
        Me.spr3caObservation_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr3caObservation_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr3caObservation_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr3caObservation_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr3caObservation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr3caObservation
        '
        Me.spr3caObservation.About = "3.0.2004.2005"
        Me.spr3caObservation.AccessibleDescription = "spr3caObservation, Sheet1, Row 0, Column 0, "
        Me.spr3caObservation.BackColor = System.Drawing.SystemColors.Control
        Me.spr3caObservation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr3caObservation.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr3caObservation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr3caObservation.Location = New System.Drawing.Point(0, 0)
        Me.spr3caObservation.Margin = New System.Windows.Forms.Padding(4)
        Me.spr3caObservation.Name = "spr3caObservation"
        Me.spr3caObservation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr3caObservation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr3caObservation_Sheet1})
        Me.spr3caObservation.Size = New System.Drawing.Size(695, 215)
        Me.spr3caObservation.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr3caObservation.TextTipAppearance = TipAppearance1
        Me.spr3caObservation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr3caObservation.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Chk3CAHF)
        Me.Panel1.Controls.Add(Me.Chk3CBHF)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.chkSync)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.pic3CAWord)
        Me.Panel1.Controls.Add(Me.chk3CA)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.pic3CBWord)
        Me.Panel1.Controls.Add(Me.chk3CB)
        Me.Panel1.Controls.Add(Me.chkShowAssesseeName)
        Me.Panel1.Controls.Add(Me.txtFooterNode)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cboAllignment)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.txtPhoneNo)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.txtFirmAddress)
        Me.Panel1.Controls.Add(Me.txtCAName)
        Me.Panel1.Controls.Add(Me.txtFirmName)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.spr3caObservation)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(747, 618)
        Me.Panel1.TabIndex = 228
        '
        'Chk3CAHF
        '
        Me.Chk3CAHF.AutoSize = True
        Me.Chk3CAHF.Location = New System.Drawing.Point(323, 432)
        Me.Chk3CAHF.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk3CAHF.Name = "Chk3CAHF"
        Me.Chk3CAHF.Size = New System.Drawing.Size(18, 17)
        Me.Chk3CAHF.TabIndex = 334
        Me.ToolTip1.SetToolTip(Me.Chk3CAHF, "Tick to display your own company letter head in Form 3CA word doc.")
        Me.Chk3CAHF.UseVisualStyleBackColor = True
        '
        'Chk3CBHF
        '
        Me.Chk3CBHF.AutoSize = True
        Me.Chk3CBHF.Location = New System.Drawing.Point(323, 397)
        Me.Chk3CBHF.Margin = New System.Windows.Forms.Padding(4)
        Me.Chk3CBHF.Name = "Chk3CBHF"
        Me.Chk3CBHF.Size = New System.Drawing.Size(18, 17)
        Me.Chk3CBHF.TabIndex = 333
        Me.ToolTip1.SetToolTip(Me.Chk3CBHF, "Tick to display your own company letter head in Form 3CB word doc.")
        Me.Chk3CBHF.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(561, 556)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 332
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'chkSync
        '
        Me.chkSync.AutoSize = True
        Me.chkSync.Location = New System.Drawing.Point(22, 517)
        Me.chkSync.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSync.Name = "chkSync"
        Me.chkSync.Size = New System.Drawing.Size(290, 24)
        Me.chkSync.TabIndex = 331
        Me.chkSync.Text = "Print in word by Syncfusion control"
        Me.chkSync.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(374, 425)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(328, 20)
        Me.Label8.TabIndex = 330
        Me.Label8.Text = "Open Word Doc to Provide header / footer."
        '
        'pic3CAWord
        '
        Me.pic3CAWord.Image = Global.DorraRex.My.Resources.Resources.WORD
        Me.pic3CAWord.Location = New System.Drawing.Point(343, 424)
        Me.pic3CAWord.Margin = New System.Windows.Forms.Padding(2)
        Me.pic3CAWord.Name = "pic3CAWord"
        Me.pic3CAWord.Size = New System.Drawing.Size(29, 26)
        Me.pic3CAWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic3CAWord.TabIndex = 329
        Me.pic3CAWord.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic3CAWord, "1. Click here to open Form 3CA word file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Provide Header / " &
                "Footer." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 .Save (Use crtl+S ) buttion to save it.")
        '
        'chk3CA
        '
        Me.chk3CA.AutoSize = True
        Me.chk3CA.Location = New System.Drawing.Point(13, 427)
        Me.chk3CA.Margin = New System.Windows.Forms.Padding(4)
        Me.chk3CA.Name = "chk3CA"
        Me.chk3CA.Size = New System.Drawing.Size(320, 24)
        Me.chk3CA.TabIndex = 328
        Me.chk3CA.Text = "Preview  of Form 3CA in Word Format."
        Me.chk3CA.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(372, 393)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(328, 20)
        Me.Label7.TabIndex = 327
        Me.Label7.Text = "Open Word Doc to Provide header / footer."
        '
        'pic3CBWord
        '
        Me.pic3CBWord.Image = Global.DorraRex.My.Resources.Resources.WORD
        Me.pic3CBWord.Location = New System.Drawing.Point(343, 392)
        Me.pic3CBWord.Margin = New System.Windows.Forms.Padding(2)
        Me.pic3CBWord.Name = "pic3CBWord"
        Me.pic3CBWord.Size = New System.Drawing.Size(29, 26)
        Me.pic3CBWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic3CBWord.TabIndex = 326
        Me.pic3CBWord.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic3CBWord, "1. Click here to open Form 3CB word file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Provide Header / " &
                "Footer." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 .Save (Use crtl+S ) buttion to save it.")
        '
        'chk3CB
        '
        Me.chk3CB.AutoSize = True
        Me.chk3CB.Location = New System.Drawing.Point(13, 393)
        Me.chk3CB.Margin = New System.Windows.Forms.Padding(4)
        Me.chk3CB.Name = "chk3CB"
        Me.chk3CB.Size = New System.Drawing.Size(321, 24)
        Me.chk3CB.TabIndex = 239
        Me.chk3CB.Text = "Preview  of Form 3CB in Word Format."
        Me.chk3CB.UseVisualStyleBackColor = True
        '
        'chkShowAssesseeName
        '
        Me.chkShowAssesseeName.AutoSize = True
        Me.chkShowAssesseeName.Location = New System.Drawing.Point(22, 485)
        Me.chkShowAssesseeName.Margin = New System.Windows.Forms.Padding(4)
        Me.chkShowAssesseeName.Name = "chkShowAssesseeName"
        Me.chkShowAssesseeName.Size = New System.Drawing.Size(416, 24)
        Me.chkShowAssesseeName.TabIndex = 1
        Me.chkShowAssesseeName.Text = "Show Assessee Name and A.Y. in 3CD Footer Note"
        Me.chkShowAssesseeName.UseVisualStyleBackColor = True
        '
        'txtFooterNode
        '
        Me.txtFooterNode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFooterNode.Location = New System.Drawing.Point(220, 459)
        Me.txtFooterNode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFooterNode.Name = "txtFooterNode"
        Me.txtFooterNode.Size = New System.Drawing.Size(475, 26)
        Me.txtFooterNode.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 226)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(231, 20)
        Me.Label6.TabIndex = 238
        Me.Label6.Text = "Letter head header allignment"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 462)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "3CD Footer Note"
        '
        'cboAllignment
        '
        Me.cboAllignment.FormattingEnabled = True
        Me.cboAllignment.Items.AddRange(New Object() {"Center", "Left", "Right"})
        Me.cboAllignment.Location = New System.Drawing.Point(292, 223)
        Me.cboAllignment.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAllignment.Name = "cboAllignment"
        Me.cboAllignment.Size = New System.Drawing.Size(159, 28)
        Me.cboAllignment.TabIndex = 237
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(354, 566)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 26)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhoneNo.Location = New System.Drawing.Point(249, 345)
        Me.txtPhoneNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Size = New System.Drawing.Size(446, 26)
        Me.txtPhoneNo.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtPhoneNo, "Show in Form 3CA/3CB Letter head format.")
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(228, 566)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 26)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtFirmAddress
        '
        Me.txtFirmAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirmAddress.Location = New System.Drawing.Point(249, 315)
        Me.txtFirmAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmAddress.Name = "txtFirmAddress"
        Me.txtFirmAddress.Size = New System.Drawing.Size(446, 26)
        Me.txtFirmAddress.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFirmAddress, "Show in Form 3CA/3CB Letter head format.")
        '
        'txtCAName
        '
        Me.txtCAName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCAName.Location = New System.Drawing.Point(249, 286)
        Me.txtCAName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCAName.Name = "txtCAName"
        Me.txtCAName.Size = New System.Drawing.Size(446, 26)
        Me.txtCAName.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtCAName, "Show in Form 3CA/3CB Letter head format.")
        '
        'txtFirmName
        '
        Me.txtFirmName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirmName.Location = New System.Drawing.Point(249, 256)
        Me.txtFirmName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(446, 26)
        Me.txtFirmName.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtFirmName, "Show in Form 3CA/3CB Letter head format.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 318)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(181, 20)
        Me.Label5.TabIndex = 236
        Me.Label5.Text = "Auditor's Firm Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 347)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 20)
        Me.Label4.TabIndex = 235
        Me.Label4.Text = "Auditor's Phone No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 288)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 20)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "CA Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 258)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 20)
        Me.Label1.TabIndex = 232
        Me.Label1.Text = "Auditor's Firm Name"
        '
        'frmPrintDefaultMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(747, 618)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmPrintDefaultMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Financial Desktop - Audit Report Print Setting"
        CType(Me.spr3caObservation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr3caObservation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pic3CAWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3CBWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spr3caObservation_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr3caObservation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFooterNode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCAName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmName As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkShowAssesseeName As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboAllignment As System.Windows.Forms.ComboBox
    Friend WithEvents chk3CB As System.Windows.Forms.CheckBox
    Friend WithEvents pic3CBWord As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pic3CAWord As System.Windows.Forms.PictureBox
    Friend WithEvents chk3CA As System.Windows.Forms.CheckBox
    Friend WithEvents chkSync As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Chk3CAHF As System.Windows.Forms.CheckBox
    Friend WithEvents Chk3CBHF As System.Windows.Forms.CheckBox
End Class
