<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrorValidationMsg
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
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color421", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text511", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color601")
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text673")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmErrorValidationMsg))
        Me.pnlValidationmsg = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.sprValidation = New FarPoint.Win.Spread.FpSpread
        Me.sprValidation_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PicReferesh = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlValidationmsg.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlValidationmsg
        '
        Me.pnlValidationmsg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlValidationmsg.AutoScroll = True
        Me.pnlValidationmsg.Controls.Add(Me.Panel2)
        Me.pnlValidationmsg.Controls.Add(Me.Panel1)
        Me.pnlValidationmsg.Location = New System.Drawing.Point(0, 0)
        Me.pnlValidationmsg.Name = "pnlValidationmsg"
        Me.pnlValidationmsg.Size = New System.Drawing.Size(1336, 581)
        Me.pnlValidationmsg.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.sprValidation)
        Me.Panel2.Location = New System.Drawing.Point(12, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1312, 518)
        Me.Panel2.TabIndex = 1
        '
        'sprValidation
        '
        Me.sprValidation.About = "3.0.2004.2005"
        Me.sprValidation.AccessibleDescription = "sprValidation, Sheet1, Row 0, Column 0, "
        Me.sprValidation.BackColor = System.Drawing.Color.Transparent
        Me.sprValidation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprValidation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprValidation.EditModeReplace = True
        Me.sprValidation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprValidation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprValidation.Location = New System.Drawing.Point(0, 0)
        Me.sprValidation.Margin = New System.Windows.Forms.Padding(4)
        Me.sprValidation.Name = "sprValidation"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType2.MaxLength = 500
        TextCellType2.Multiline = True
        NamedStyle4.CellType = TextCellType2
        NamedStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprValidation.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.sprValidation.RetainSelectionBlock = False
        Me.sprValidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation.Size = New System.Drawing.Size(1312, 518)
        Me.sprValidation.TabIndex = 45
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprValidation.TextTipAppearance = TipAppearance1
        Me.sprValidation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprValidation.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprValidation_Sheet1
        '
        Me.sprValidation_Sheet1.Reset()
        Me.sprValidation_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprValidation_Sheet1.ColumnCount = 2
        Me.sprValidation_Sheet1.RowCount = 20
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " Double click on error to go to the form"
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Form Name"
        Me.sprValidation_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        TextCellType3.MaxLength = 5000
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprValidation_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprValidation_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprValidation_Sheet1.Columns.Get(0).Label = " Double click on error to go to the form"
        Me.sprValidation_Sheet1.Columns.Get(0).Locked = True
        Me.sprValidation_Sheet1.Columns.Get(0).Width = 779.0!
        Me.sprValidation_Sheet1.Columns.Get(1).Label = "Form Name"
        Me.sprValidation_Sheet1.Columns.Get(1).Visible = False
        Me.sprValidation_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprValidation_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprValidation_Sheet1.Rows.Get(0).Height = 23.0!
        Me.sprValidation_Sheet1.Rows.Get(1).Height = 24.0!
        Me.sprValidation_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprValidation_Sheet1.Rows.Get(3).Height = 24.0!
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.PicReferesh)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1312, 49)
        Me.Panel1.TabIndex = 0
        '
        'PicReferesh
        '
        Me.PicReferesh.BackgroundImage = My.Resources.Resources.refresh
        Me.PicReferesh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicReferesh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicReferesh.Location = New System.Drawing.Point(404, 16)
        Me.PicReferesh.Margin = New System.Windows.Forms.Padding(4)
        Me.PicReferesh.Name = "PicReferesh"
        Me.PicReferesh.Size = New System.Drawing.Size(34, 24)
        Me.PicReferesh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicReferesh.TabIndex = 296
        Me.PicReferesh.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(445, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Validation Errors"
        '
        'frmErrorValidationMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1336, 581)
        Me.Controls.Add(Me.pnlValidationmsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmErrorValidationMsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Validation Error Message"
        Me.pnlValidationmsg.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlValidationmsg As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sprValidation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprValidation_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PicReferesh As System.Windows.Forms.PictureBox
End Class
