<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvChallan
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvChallan))
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblInstallmentNo = New System.Windows.Forms.Label()
        Me.txtTotalChallan = New System.Windows.Forms.TextBox()
        Me.sprAdvanceTax = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprAdvanceTax_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.pnlMain.SuspendLayout()
        CType(Me.sprAdvanceTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprAdvanceTax_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormChangedComponent1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.pnlMain, "")
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.btnSave)
        Me.pnlMain.Controls.Add(Me.lblInstallmentNo)
        Me.pnlMain.Controls.Add(Me.txtTotalChallan)
        Me.pnlMain.Controls.Add(Me.sprAdvanceTax)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.pnlMain, True)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(748, 197)
        Me.pnlMain.TabIndex = 0
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.pnlMain, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 7)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 16)
        Me.Label1.TabIndex = 423
        Me.Label1.Text = "InstallmentNo"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave, "")
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(342, 157)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave, True)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(99, 25)
        Me.btnSave.TabIndex = 421
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave, "")
        '
        'lblInstallmentNo
        '
        Me.lblInstallmentNo.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblInstallmentNo, "")
        Me.lblInstallmentNo.Location = New System.Drawing.Point(61, 167)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblInstallmentNo, True)
        Me.lblInstallmentNo.Name = "lblInstallmentNo"
        Me.lblInstallmentNo.Size = New System.Drawing.Size(71, 13)
        Me.lblInstallmentNo.TabIndex = 63
        Me.lblInstallmentNo.Text = "InstallmentNo"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblInstallmentNo, "")
        Me.lblInstallmentNo.Visible = False
        '
        'txtTotalChallan
        '
        Me.txtTotalChallan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalChallan, "TextChanged")
        Me.txtTotalChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalChallan.Location = New System.Drawing.Point(624, 159)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalChallan, True)
        Me.txtTotalChallan.Name = "txtTotalChallan"
        Me.txtTotalChallan.ReadOnly = True
        Me.txtTotalChallan.Size = New System.Drawing.Size(100, 21)
        Me.txtTotalChallan.TabIndex = 1
        Me.txtTotalChallan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalChallan, "Text")
        '
        'sprAdvanceTax
        '
        Me.sprAdvanceTax.About = "3.0.2004.2005"
        Me.sprAdvanceTax.AccessibleDescription = "sprAdvanceTax, Sheet1, Row 0, Column 0, "
        Me.sprAdvanceTax.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprAdvanceTax, "")
        Me.sprAdvanceTax.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAdvanceTax.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAdvanceTax.EditModeReplace = True
        Me.sprAdvanceTax.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAdvanceTax.Location = New System.Drawing.Point(16, 27)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprAdvanceTax, True)
        Me.sprAdvanceTax.Name = "sprAdvanceTax"
        Me.sprAdvanceTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAdvanceTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdvanceTax_Sheet1})
        Me.sprAdvanceTax.Size = New System.Drawing.Size(727, 124)
        Me.sprAdvanceTax.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAdvanceTax.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprAdvanceTax, "")
        Me.sprAdvanceTax.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAdvanceTax.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.ContextMenuStrip1, "")
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.ContextMenuStrip1, True)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(139, 92)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.ContextMenuStrip1, "")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'sprAdvanceTax_Sheet1
        '
        Me.sprAdvanceTax_Sheet1.Reset()
        Me.sprAdvanceTax_Sheet1.SheetName = "Sheet1"
        Me.sprAdvanceTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAdvanceTax_Sheet1.ColumnCount = 6
        Me.sprAdvanceTax_Sheet1.RowCount = 5
        Me.sprAdvanceTax_Sheet1.Cells.Get(1, 0).Value = ""
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank Name"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Branch Name"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "BSR Code"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Challan No"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date "
        Me.sprAdvanceTax_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount"
        Me.sprAdvanceTax_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.ListWidth = 0
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprAdvanceTax_Sheet1.Columns.Get(0).Width = 207.0!
        Me.sprAdvanceTax_Sheet1.Columns.Get(1).Label = "Branch Name"
        Me.sprAdvanceTax_Sheet1.Columns.Get(1).Width = 163.0!
        TextCellType1.MaxLength = 7
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).Label = "BSR Code"
        Me.sprAdvanceTax_Sheet1.Columns.Get(2).Width = 69.0!
        TextCellType2.MaxLength = 5
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).Label = "Challan No"
        Me.sprAdvanceTax_Sheet1.Columns.Get(3).Width = 73.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).CellType = MaskCellType5
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).Label = "Date "
        Me.sprAdvanceTax_Sheet1.Columns.Get(4).Width = 69.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9.9999999999999E+13R
        NumberCellType1.MinimumValue = -9.9999999999999E+13R
        NumberCellType1.ShowSeparator = True
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).CellType = NumberCellType1
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).Label = "Amount"
        Me.sprAdvanceTax_Sheet1.Columns.Get(5).Width = 88.0!
        Me.sprAdvanceTax_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAdvanceTax_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAdvanceTax_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdvanceTax_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAdvanceTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmAdvChallan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 197)
        Me.Controls.Add(Me.pnlMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAdvChallan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - Advance Tax Challan "
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.sprAdvanceTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprAdvanceTax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents sprAdvanceTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAdvanceTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalChallan As System.Windows.Forms.TextBox
    Friend WithEvents lblInstallmentNo As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FormChangedComponent1 As WindowsApplication1.FormChangedComponent
End Class
