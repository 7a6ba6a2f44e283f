<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReturnDetails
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
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.sprReturnDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprReturnDetails = New FarPoint.Win.Spread.FpSpread()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        CType(Me.sprReturnDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprReturnDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprReturnDetails_Sheet1
        '
        Me.sprReturnDetails_Sheet1.Reset()
        Me.sprReturnDetails_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprReturnDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReturnDetails_Sheet1.ColumnCount = 8
        Me.sprReturnDetails_Sheet1.RowCount = 200
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Assessee Name"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "A.Y."
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Filed By"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Filed On"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Form"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Ack No"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Status"
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Label = "Assessee Name"
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Width = 249.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Width = 102.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Label = "A.Y."
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Width = 74.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Label = "Filed By"
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Visible = False
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Width = 116.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Label = "Filed On"
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(5).Label = "Form"
        Me.sprReturnDetails_Sheet1.Columns.Get(5).Width = 75.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(6).CellType = TextCellType4
        Me.sprReturnDetails_Sheet1.Columns.Get(6).Label = "Ack No"
        Me.sprReturnDetails_Sheet1.Columns.Get(6).Width = 160.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Label = "Status"
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Width = 163.0!
        Me.sprReturnDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprReturnDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReturnDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprReturnDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprReturnDetails
        '
        Me.sprReturnDetails.About = "3.0.2004.2005"
        Me.sprReturnDetails.AccessibleDescription = "sprReturnDetails, Sheet1, Row 0, Column 0, "
        Me.sprReturnDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprReturnDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprReturnDetails.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprReturnDetails.Location = New System.Drawing.Point(3, 47)
        Me.sprReturnDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprReturnDetails.Name = "sprReturnDetails"
        Me.sprReturnDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReturnDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReturnDetails_Sheet1})
        Me.sprReturnDetails.Size = New System.Drawing.Size(1329, 571)
        Me.sprReturnDetails.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReturnDetails.TextTipAppearance = TipAppearance1
        Me.sprReturnDetails.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Navy
        Me.btnSave.Location = New System.Drawing.Point(560, 11)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(151, 28)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Click here to Save")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Navy
        Me.btnUpdate.Location = New System.Drawing.Point(712, 11)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(151, 28)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "Update from DIT"
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Click here to Update from DIT")
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Navy
        Me.btnClose.Location = New System.Drawing.Point(864, 11)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(151, 28)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = Global.DorraRex.My.Resources.Resources.VioletBackGround
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(472, 15)
        Me.btnViolet.Margin = New System.Windows.Forms.Padding(4)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(35, 28)
        Me.btnViolet.TabIndex = 292
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = Global.DorraRex.My.Resources.Resources.BackGround12
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(433, 15)
        Me.btnGreen.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(31, 28)
        Me.btnGreen.TabIndex = 291
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'frmReturnDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1348, 654)
        Me.Controls.Add(Me.btnViolet)
        Me.Controls.Add(Me.btnGreen)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.sprReturnDetails)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "frmReturnDetails"
        Me.Text = "Return File Details"
        CType(Me.sprReturnDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReturnDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprReturnDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprReturnDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnViolet As System.Windows.Forms.Button
    Friend WithEvents btnGreen As System.Windows.Forms.Button
End Class
