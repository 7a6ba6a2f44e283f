<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotificationSetting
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotificationSetting))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboFY = New System.Windows.Forms.ComboBox()
        Me.sprNotificationSetting = New FarPoint.Win.Spread.FpSpread()
        Me.sprNotificationSetting_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblIdD = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.sprNotificationSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNotificationSetting_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(203, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Assessment Year"
        '
        'cboAY
        '
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(325, 10)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(121, 21)
        Me.cboAY.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(452, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Financial Year"
        '
        'cboFY
        '
        Me.cboFY.FormattingEnabled = True
        Me.cboFY.Location = New System.Drawing.Point(557, 10)
        Me.cboFY.Name = "cboFY"
        Me.cboFY.Size = New System.Drawing.Size(121, 21)
        Me.cboFY.TabIndex = 1
        '
        'sprNotificationSetting
        '
        Me.sprNotificationSetting.About = "3.0.2004.2005"
        Me.sprNotificationSetting.AccessibleDescription = "sprNotificationSetting, Sheet1, Row 0, Column 0, "
        Me.sprNotificationSetting.BackColor = System.Drawing.SystemColors.Control
        Me.sprNotificationSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNotificationSetting.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprNotificationSetting.Location = New System.Drawing.Point(12, 37)
        Me.sprNotificationSetting.Name = "sprNotificationSetting"
        Me.sprNotificationSetting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprNotificationSetting.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNotificationSetting_Sheet1})
        Me.sprNotificationSetting.Size = New System.Drawing.Size(890, 429)
        Me.sprNotificationSetting.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprNotificationSetting.TextTipAppearance = TipAppearance1
        Me.sprNotificationSetting.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprNotificationSetting.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprNotificationSetting_Sheet1
        '
        Me.sprNotificationSetting_Sheet1.Reset()
        Me.sprNotificationSetting_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprNotificationSetting_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNotificationSetting_Sheet1.ColumnCount = 8
        Me.sprNotificationSetting_Sheet1.RowCount = 10
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ID"
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Returrn Type"
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Particular of Return"
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Due Date"
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Message to Display"
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Days Before To Show Notification"
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Message Status"
        Me.sprNotificationSetting_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.sprNotificationSetting_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprNotificationSetting_Sheet1.Columns.Get(0).Label = "ID"
        Me.sprNotificationSetting_Sheet1.Columns.Get(0).Visible = False
        Me.sprNotificationSetting_Sheet1.Columns.Get(0).Width = 33.0!
        TextCellType1.MaxLength = 0
        TextCellType1.WordWrap = True
        Me.sprNotificationSetting_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprNotificationSetting_Sheet1.Columns.Get(1).Label = "Returrn Type"
        Me.sprNotificationSetting_Sheet1.Columns.Get(1).Width = 138.0!
        TextCellType2.MaxLength = 0
        TextCellType2.WordWrap = True
        Me.sprNotificationSetting_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprNotificationSetting_Sheet1.Columns.Get(2).Label = "Particular of Return"
        Me.sprNotificationSetting_Sheet1.Columns.Get(2).Width = 123.0!
        NumberCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 10000000.0R
        NumberCellType2.MinimumValue = -10000000.0R
        Me.sprNotificationSetting_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprNotificationSetting_Sheet1.Columns.Get(3).Label = "Due Date"
        Me.sprNotificationSetting_Sheet1.Columns.Get(3).Width = 49.0!
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprNotificationSetting_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.sprNotificationSetting_Sheet1.Columns.Get(4).Width = 96.0!
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprNotificationSetting_Sheet1.Columns.Get(5).CellType = TextCellType4
        Me.sprNotificationSetting_Sheet1.Columns.Get(5).Label = "Message to Display"
        Me.sprNotificationSetting_Sheet1.Columns.Get(5).Width = 249.0!
        TextCellType5.MaxLength = 0
        TextCellType5.WordWrap = True
        Me.sprNotificationSetting_Sheet1.Columns.Get(6).CellType = TextCellType5
        Me.sprNotificationSetting_Sheet1.Columns.Get(6).Label = "Days Before To Show Notification"
        Me.sprNotificationSetting_Sheet1.Columns.Get(6).Width = 75.0!
        TextCellType6.MaxLength = 0
        TextCellType6.WordWrap = True
        Me.sprNotificationSetting_Sheet1.Columns.Get(7).CellType = TextCellType6
        Me.sprNotificationSetting_Sheet1.Columns.Get(7).Label = "Message Status"
        Me.sprNotificationSetting_Sheet1.Columns.Get(7).Width = 105.0!
        Me.sprNotificationSetting_Sheet1.RestrictRows = True
        Me.sprNotificationSetting_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprNotificationSetting_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(328, 472)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(99, 23)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add/Update"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(433, 472)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblIdD
        '
        Me.lblIdD.AutoSize = True
        Me.lblIdD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdD.Location = New System.Drawing.Point(430, 381)
        Me.lblIdD.Name = "lblIdD"
        Me.lblIdD.Size = New System.Drawing.Size(0, 15)
        Me.lblIdD.TabIndex = 5
        Me.lblIdD.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.sprNotificationSetting)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboAY)
        Me.Panel1.Controls.Add(Me.cboFY)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(914, 501)
        Me.Panel1.TabIndex = 6
        '
        'frmNotificationSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(914, 501)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblIdD)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNotificationSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - Due Date Notification"
        CType(Me.sprNotificationSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNotificationSetting_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFY As System.Windows.Forms.ComboBox
    Friend WithEvents sprNotificationSetting As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotificationSetting_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblIdD As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
