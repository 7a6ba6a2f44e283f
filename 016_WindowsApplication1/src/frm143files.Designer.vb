<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm143files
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm143files))
        Me.sprDoc = New FarPoint.Win.Spread.FpSpread
        Me.sprDoc_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnNotSave = New System.Windows.Forms.Button
        CType(Me.sprDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDoc_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprDoc
        '
        Me.sprDoc.About = "3.0.2004.2005"
        Me.sprDoc.AccessibleDescription = "sprDoc, Sheet1, Row 0, Column 0, "
        Me.sprDoc.BackColor = System.Drawing.Color.Transparent
        Me.sprDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDoc.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDoc.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDoc.Location = New System.Drawing.Point(13, 13)
        Me.sprDoc.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDoc.Name = "sprDoc"
        Me.sprDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDoc.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDoc_Sheet1})
        Me.sprDoc.Size = New System.Drawing.Size(861, 62)
        Me.sprDoc.TabIndex = 45
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDoc.TextTipAppearance = TipAppearance1
        Me.sprDoc.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDoc.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDoc_Sheet1
        '
        Me.sprDoc_Sheet1.Reset()
        Me.sprDoc_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDoc_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDoc_Sheet1.ColumnCount = 4
        Me.sprDoc_Sheet1.RowCount = 1
        Me.sprDoc_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprDoc_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date"
        Me.sprDoc_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "  "
        Me.sprDoc_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "  "
        Me.sprDoc_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDoc_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDoc_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.sprDoc_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprDoc_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprDoc_Sheet1.Columns.Get(0).Width = 109.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprDoc_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprDoc_Sheet1.Columns.Get(1).Label = "Date"
        Me.sprDoc_Sheet1.Columns.Get(1).Width = 80.0!
        Me.sprDoc_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Save File"
        Me.sprDoc_Sheet1.Columns.Get(2).CellType = ButtonCellType1
        Me.sprDoc_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDoc_Sheet1.Columns.Get(2).Label = "  "
        Me.sprDoc_Sheet1.Columns.Get(2).Width = 73.0!
        Me.sprDoc_Sheet1.Columns.Get(3).Label = "  "
        Me.sprDoc_Sheet1.Columns.Get(3).Locked = True
        Me.sprDoc_Sheet1.Columns.Get(3).Width = 377.0!
        Me.sprDoc_Sheet1.FrozenColumnCount = 1
        Me.sprDoc_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDoc_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDoc_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDoc_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDoc_Sheet1.Rows.Get(0).Height = 26.0!
        Me.sprDoc_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDoc_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDoc_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDoc.SetViewportLeftColumn(0, 0, 1)
        Me.sprDoc.SetActiveViewport(0, 0, -1)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnNotSave)
        Me.Panel1.Controls.Add(Me.sprDoc)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(883, 127)
        Me.Panel1.TabIndex = 46
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(380, 83)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(352, 28)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "Click here to Save all 143 files from folder. "
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(192, 83)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(128, 28)
        Me.btnSave.TabIndex = 47
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnNotSave
        '
        Me.btnNotSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNotSave.Location = New System.Drawing.Point(4, 171)
        Me.btnNotSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNotSave.Name = "btnNotSave"
        Me.btnNotSave.Size = New System.Drawing.Size(342, 28)
        Me.btnNotSave.TabIndex = 46
        Me.btnNotSave.Text = "Click here to fill Assessee's not saved Intimation u/s 143."
        Me.btnNotSave.UseVisualStyleBackColor = True
        Me.btnNotSave.Visible = False
        '
        'frm143files
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(883, 127)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frm143files"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.sprDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDoc_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprDoc As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDoc_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNotSave As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
