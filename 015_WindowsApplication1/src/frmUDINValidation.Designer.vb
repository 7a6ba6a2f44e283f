<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUDINValidation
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUDINValidation))
        Me.txtCApwd = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCAUserID = New System.Windows.Forms.TextBox()
        Me.cboAuditorName = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.sprUdin = New FarPoint.Win.Spread.FpSpread()
        Me.sprUdin_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.sprUdin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprUdin_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCApwd
        '
        Me.txtCApwd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCApwd.Location = New System.Drawing.Point(862, 14)
        Me.txtCApwd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCApwd.Name = "txtCApwd"
        Me.txtCApwd.Size = New System.Drawing.Size(187, 23)
        Me.txtCApwd.TabIndex = 209
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(773, 16)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 19)
        Me.Label33.TabIndex = 208
        Me.Label33.Text = "Password"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(522, 15)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 19)
        Me.Label9.TabIndex = 207
        Me.Label9.Text = "User ID"
        '
        'txtCAUserID
        '
        Me.txtCAUserID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAUserID.Location = New System.Drawing.Point(597, 14)
        Me.txtCAUserID.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCAUserID.Name = "txtCAUserID"
        Me.txtCAUserID.Size = New System.Drawing.Size(161, 23)
        Me.txtCAUserID.TabIndex = 206
        '
        'cboAuditorName
        '
        Me.cboAuditorName.DropDownWidth = 500
        Me.cboAuditorName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAuditorName.FormattingEnabled = True
        Me.cboAuditorName.Location = New System.Drawing.Point(210, 12)
        Me.cboAuditorName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboAuditorName.Name = "cboAuditorName"
        Me.cboAuditorName.Size = New System.Drawing.Size(295, 24)
        Me.cboAuditorName.TabIndex = 205
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(33, 15)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(157, 19)
        Me.Label37.TabIndex = 204
        Me.Label37.Text = "Select Auditor Name"
        '
        'sprUdin
        '
        Me.sprUdin.About = "3.0.2004.2005"
        Me.sprUdin.AccessibleDescription = "sprUdin, Sheet1, Row 0, Column 0, "
        Me.sprUdin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprUdin.BackColor = System.Drawing.Color.Transparent
        Me.sprUdin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprUdin.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprUdin.EditModeReplace = True
        Me.sprUdin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUdin.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprUdin.Location = New System.Drawing.Point(9, 73)
        Me.sprUdin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprUdin.Name = "sprUdin"
        Me.sprUdin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprUdin.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUdin_Sheet1})
        Me.sprUdin.Size = New System.Drawing.Size(1319, 638)
        Me.sprUdin.TabIndex = 189
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprUdin.TextTipAppearance = TipAppearance1
        Me.sprUdin.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprUdin.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        Me.sprUdin_Sheet1.Reset()
        Me.sprUdin_Sheet1.SheetName = "Sheet1"
        Me.sprUdin_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprUdin_Sheet1.ColumnCount = 8
        Me.sprUdin_Sheet1.RowCount = 2
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessee Name"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "CA Name"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "MemberShip"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "UDIN"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Description"
        Me.sprUdin_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = ".."
        Me.sprUdin_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUdin_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUdin_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 10000000.0R
        NumberCellType1.MinimumValue = -10000000.0R
        Me.sprUdin_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprUdin_Sheet1.Columns.Get(0).Visible = False
        Me.sprUdin_Sheet1.Columns.Get(0).Width = 59.0!
        Me.sprUdin_Sheet1.Columns.Get(1).AllowAutoFilter = True
        TextCellType1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType1.MaxLength = 500
        TextCellType1.WordWrap = True
        Me.sprUdin_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprUdin_Sheet1.Columns.Get(1).Label = "Assessee Name"
        Me.sprUdin_Sheet1.Columns.Get(1).Width = 208.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprUdin_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprUdin_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprUdin_Sheet1.Columns.Get(2).Width = 89.0!
        Me.sprUdin_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(3).Label = "CA Name"
        Me.sprUdin_Sheet1.Columns.Get(3).Width = 137.0!
        Me.sprUdin_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprUdin_Sheet1.Columns.Get(4).CellType = TextCellType2
        Me.sprUdin_Sheet1.Columns.Get(4).Label = "MemberShip"
        Me.sprUdin_Sheet1.Columns.Get(4).Width = 136.0!
        Me.sprUdin_Sheet1.Columns.Get(5).CellType = TextCellType3
        Me.sprUdin_Sheet1.Columns.Get(5).Label = "UDIN"
        Me.sprUdin_Sheet1.Columns.Get(5).Width = 134.0!
        Me.sprUdin_Sheet1.Columns.Get(6).Label = "Description"
        Me.sprUdin_Sheet1.Columns.Get(6).Width = 164.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Validate"
        Me.sprUdin_Sheet1.Columns.Get(7).CellType = ButtonCellType1
        Me.sprUdin_Sheet1.Columns.Get(7).Label = ".."
        Me.sprUdin_Sheet1.Columns.Get(7).Locked = False
        Me.sprUdin_Sheet1.Columns.Get(7).Width = 72.0!
        Me.sprUdin_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprUdin_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprUdin_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprUdin_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'BackgroundWorker1
        '
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(33, 43)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(773, 19)
        Me.Label2.TabIndex = 211
        Me.Label2.Text = "Note - Select Auditor Name and provide  userid  and password  after that click on " &
    "validate button."
        '
        'frmUDINValidation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1341, 806)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCApwd)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.sprUdin)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboAuditorName)
        Me.Controls.Add(Me.txtCAUserID)
        Me.Controls.Add(Me.Label37)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "frmUDINValidation"
        Me.Text = "TaxPro IT - Validate UDIN"
        CType(Me.sprUdin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprUdin_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sprUdin As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprUdin_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtCApwd As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtCAUserID As TextBox
    Friend WithEvents cboAuditorName As ComboBox
    Friend WithEvents Label37 As Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
