<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportOptions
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
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim Picture2 As FarPoint.Win.Picture = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnimport = New System.Windows.Forms.Button()
        Me.btnDeselect = New System.Windows.Forms.Button()
        Me.btnselect = New System.Windows.Forms.Button()
        Me.sprclause = New FarPoint.Win.Spread.FpSpread()
        Me.sprclause_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnViolet = New System.Windows.Forms.Button()
        Me.btnGreen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.sprclause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprclause_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(601, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please select the clause after that click Browse Excel sheet to Import Excel shee" & _
    "t."
        '
        'btnimport
        '
        Me.btnimport.BackColor = System.Drawing.Color.Gainsboro
        Me.btnimport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnimport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnimport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnimport.Location = New System.Drawing.Point(508, 201)
        Me.btnimport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnimport.Name = "btnimport"
        Me.btnimport.Size = New System.Drawing.Size(201, 28)
        Me.btnimport.TabIndex = 249
        Me.btnimport.Text = "&Browse Excel File"
        Me.ToolTip1.SetToolTip(Me.btnimport, "Click here to Browse excel file")
        Me.btnimport.UseVisualStyleBackColor = False
        '
        'btnDeselect
        '
        Me.btnDeselect.BackColor = System.Drawing.Color.Gainsboro
        Me.btnDeselect.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeselect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeselect.Location = New System.Drawing.Point(508, 143)
        Me.btnDeselect.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeselect.Name = "btnDeselect"
        Me.btnDeselect.Size = New System.Drawing.Size(201, 28)
        Me.btnDeselect.TabIndex = 248
        Me.btnDeselect.Text = "&Deselect All Clause"
        Me.ToolTip1.SetToolTip(Me.btnDeselect, "Click here to Deselect all clause")
        Me.btnDeselect.UseVisualStyleBackColor = False
        '
        'btnselect
        '
        Me.btnselect.BackColor = System.Drawing.Color.Gainsboro
        Me.btnselect.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnselect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnselect.Location = New System.Drawing.Point(508, 95)
        Me.btnselect.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Size = New System.Drawing.Size(201, 28)
        Me.btnselect.TabIndex = 247
        Me.btnselect.Text = "&Select All Clause "
        Me.ToolTip1.SetToolTip(Me.btnselect, "Click here to Select All Clauses")
        Me.btnselect.UseVisualStyleBackColor = False
        '
        'sprclause
        '
        Me.sprclause.About = "3.0.2004.2005"
        Me.sprclause.AccessibleDescription = "sprclause, Sheet1, Row 0, Column 0, Clause9a"
        Me.sprclause.BackColor = System.Drawing.Color.Transparent
        Me.sprclause.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprclause.EditModeReplace = True
        Me.sprclause.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprclause.Location = New System.Drawing.Point(37, 31)
        Me.sprclause.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprclause.Name = "sprclause"
        Me.sprclause.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprclause.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprclause_Sheet1})
        Me.sprclause.Size = New System.Drawing.Size(446, 531)
        Me.sprclause.TabIndex = 246
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprclause.TextTipAppearance = TipAppearance1
        Me.sprclause.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprclause_Sheet1
        '
        Me.sprclause_Sheet1.Reset()
        Me.sprclause_Sheet1.SheetName = "Sheet1"
        Me.sprclause_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprclause_Sheet1.ColumnCount = 3
        Me.sprclause_Sheet1.ColumnHeader.RowCount = 2
        Me.sprclause_Sheet1.RowCount = 79
        Me.sprclause_Sheet1.Cells.Get(0, 0).Value = "Clause9a"
        Me.sprclause_Sheet1.Cells.Get(1, 0).Value = "Clause9b"
        Me.sprclause_Sheet1.Cells.Get(2, 0).Value = "Clause10a"
        Me.sprclause_Sheet1.Cells.Get(3, 0).Value = "Clause10b"
        Me.sprclause_Sheet1.Cells.Get(4, 0).Value = "Clause11a"
        Me.sprclause_Sheet1.Cells.Get(5, 0).Value = "Clause11b"
        Me.sprclause_Sheet1.Cells.Get(6, 0).Value = "Clause11c"
        Me.sprclause_Sheet1.Cells.Get(7, 0).Value = "Clause12"
        Me.sprclause_Sheet1.Cells.Get(8, 0).Value = "Clause13c"
        Me.sprclause_Sheet1.Cells.Get(9, 0).Value = "Clause13e"
        Me.sprclause_Sheet1.Cells.Get(10, 0).Value = "Clause13f"
        Me.sprclause_Sheet1.Cells.Get(11, 0).Value = "Clause14b"
        Me.sprclause_Sheet1.Cells.Get(12, 0).Value = "Clause15"
        Me.sprclause_Sheet1.Cells.Get(13, 0).Value = "Clause16a"
        Me.sprclause_Sheet1.Cells.Get(14, 0).Value = "Clause16b"
        Me.sprclause_Sheet1.Cells.Get(15, 0).Value = "Clause16c"
        Me.sprclause_Sheet1.Cells.Get(16, 0).Value = "Clause16d"
        Me.sprclause_Sheet1.Cells.Get(17, 0).Value = "Clause16e"
        Me.sprclause_Sheet1.Cells.Get(18, 0).Value = "Clause17"
        Me.sprclause_Sheet1.Cells.Get(19, 0).Value = "Clause18"
        Me.sprclause_Sheet1.Cells.Get(20, 0).Value = "Clause19"
        Me.sprclause_Sheet1.Cells.Get(21, 0).Value = "Clause20a"
        Me.sprclause_Sheet1.Cells.Get(22, 0).Value = "Clause20b"
        Me.sprclause_Sheet1.Cells.Get(23, 0).Value = "Clause21"
        Me.sprclause_Sheet1.Cells.Get(24, 0).Value = "Clause21biA"
        Me.sprclause_Sheet1.Cells.Get(25, 0).Value = "Clause21biB"
        Me.sprclause_Sheet1.Cells.Get(26, 0).Value = "Clause21biiA"
        Me.sprclause_Sheet1.Cells.Get(27, 0).Value = "Clause21biiB"
        Me.sprclause_Sheet1.Cells.Get(28, 0).Value = "Clause21biiiA"
        Me.sprclause_Sheet1.Cells.Get(29, 0).Value = "Clause21biiiB"
        Me.sprclause_Sheet1.Cells.Get(30, 0).Value = "Clause21bvii"
        Me.sprclause_Sheet1.Cells.Get(31, 0).Value = "Clause21c"
        Me.sprclause_Sheet1.Cells.Get(32, 0).Value = "Clause21dA"
        Me.sprclause_Sheet1.Cells.Get(33, 0).Value = "Clause21dB"
        Me.sprclause_Sheet1.Cells.Get(34, 0).Value = "Clause21g"
        Me.sprclause_Sheet1.Cells.Get(35, 0).Value = "Clause21h"
        Me.sprclause_Sheet1.Cells.Get(36, 0).Value = "Clause23"
        Me.sprclause_Sheet1.Cells.Get(37, 0).Value = "Clause24"
        Me.sprclause_Sheet1.Cells.Get(38, 0).Value = "Clause25"
        Me.sprclause_Sheet1.Cells.Get(39, 0).Value = "Clause26iAa"
        Me.sprclause_Sheet1.Cells.Get(40, 0).Value = "Clause26iAb"
        Me.sprclause_Sheet1.Cells.Get(41, 0).Value = "Clause26iBa"
        Me.sprclause_Sheet1.Cells.Get(42, 0).Value = "Clause26iBb"
        Me.sprclause_Sheet1.Cells.Get(43, 0).Value = "Clause27a"
        Me.sprclause_Sheet1.Cells.Get(44, 0).Value = "Clause27b"
        Me.sprclause_Sheet1.Cells.Get(45, 0).Value = "Clause28"
        Me.sprclause_Sheet1.Cells.Get(46, 0).Value = "Clause29"
        Me.sprclause_Sheet1.Cells.Get(47, 0).Value = "Clause29A(a)"
        Me.sprclause_Sheet1.Cells.Get(48, 0).Value = "Clause29B(a)"
        Me.sprclause_Sheet1.Cells.Get(49, 0).Value = "Clause30"
        Me.sprclause_Sheet1.Cells.Get(50, 0).Value = "Clause30A(a)"
        Me.sprclause_Sheet1.Cells.Get(51, 0).Value = "Clause30B(a)"
        Me.sprclause_Sheet1.Cells.Get(52, 0).Value = "Clause30C(a)"
        Me.sprclause_Sheet1.Cells.Get(53, 0).Value = "Clause31a"
        Me.sprclause_Sheet1.Cells.Get(54, 0).Value = "Clause31b"
        Me.sprclause_Sheet1.Cells.Get(55, 0).Value = "Clause31b(a)"
        Me.sprclause_Sheet1.Cells.Get(56, 0).Value = "Clause31b(b)"
        Me.sprclause_Sheet1.Cells.Get(57, 0).Value = "Clause31b(c)"
        Me.sprclause_Sheet1.Cells.Get(58, 0).Value = "Clause31b(d)"
        Me.sprclause_Sheet1.Cells.Get(59, 0).Value = "Clause31c"
        Me.sprclause_Sheet1.Cells.Get(60, 0).Value = "Clause31d"
        Me.sprclause_Sheet1.Cells.Get(61, 0).Value = "Clause31e"
        Me.sprclause_Sheet1.Cells.Get(62, 0).Value = "Clause32a"
        Me.sprclause_Sheet1.Cells.Get(63, 0).Value = "Clause33"
        Me.sprclause_Sheet1.Cells.Get(64, 0).Value = "Clause34a"
        Me.sprclause_Sheet1.Cells.Get(65, 0).Value = "Clause34b"
        Me.sprclause_Sheet1.Cells.Get(66, 0).Value = "Clause34c"
        Me.sprclause_Sheet1.Cells.Get(67, 0).Value = "Clause35a"
        Me.sprclause_Sheet1.Cells.Get(68, 0).Value = "Clause35bA"
        Me.sprclause_Sheet1.Cells.Get(69, 0).Value = "Clause35bB"
        Me.sprclause_Sheet1.Cells.Get(70, 0).Value = "Clause35C"
        Me.sprclause_Sheet1.Cells.Get(71, 0).Value = "Clause36"
        Me.sprclause_Sheet1.Cells.Get(72, 0).Value = "Clause36A(a)"
        Me.sprclause_Sheet1.Cells.Get(73, 0).Value = "Clause40"
        Me.sprclause_Sheet1.Cells.Get(74, 0).Value = "Clause41"
        Me.sprclause_Sheet1.Cells.Get(75, 0).Value = "Clause42"
        Me.sprclause_Sheet1.Cells.Get(76, 0).Value = "Clause43"
        Me.sprclause_Sheet1.Cells.Get(77, 0).Value = "Clause44"
        Me.sprclause_Sheet1.Cells.Get(78, 0).Value = "Clause36B(a)"
        Me.sprclause_Sheet1.Cells.Get(78, 1).Value = False
        Me.sprclause_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Clause"
        Me.sprclause_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Select"
        Me.sprclause_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Status"
        Me.sprclause_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprclause_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprclause_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        TextCellType2.WordWrap = True
        Me.sprclause_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprclause_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprclause_Sheet1.Columns.Get(0).Label = "Clause"
        Me.sprclause_Sheet1.Columns.Get(0).Locked = True
        Me.sprclause_Sheet1.Columns.Get(0).Width = 107.0!
        Picture2.AlignHorz = FarPoint.Win.HorizontalAlignment.Center
        Picture2.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture2.TransparencyColor = System.Drawing.Color.Empty
        Picture2.TransparencyTolerance = 0
        CheckBoxCellType2.BackgroundImage = Picture2
        Me.sprclause_Sheet1.Columns.Get(1).CellType = CheckBoxCellType2
        Me.sprclause_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprclause_Sheet1.Columns.Get(1).Label = "Select"
        Me.sprclause_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprclause_Sheet1.Columns.Get(1).Width = 39.0!
        Me.sprclause_Sheet1.Columns.Get(2).Label = "Status"
        Me.sprclause_Sheet1.Columns.Get(2).Locked = True
        Me.sprclause_Sheet1.Columns.Get(2).Width = 135.0!
        Me.sprclause_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprclause_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprclause_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        Me.sprclause_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprclause_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprclause_Sheet1.Rows.Get(0).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(1).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(2).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(3).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(4).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(5).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(6).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(7).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(8).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(9).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(10).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(11).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(12).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(13).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(14).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(15).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(16).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(17).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(18).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(19).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(20).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(21).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(22).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(23).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(24).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(25).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(26).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(27).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(30).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(31).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(32).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(33).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(34).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(35).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(36).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(37).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(38).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(39).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(40).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(41).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(42).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(43).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(44).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(45).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(46).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(49).Height = 23.0!
        Me.sprclause_Sheet1.Rows.Get(53).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(54).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(59).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(60).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(61).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(62).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(63).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(64).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(65).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(66).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(67).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(68).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(69).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(70).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(71).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(73).Height = 24.0!
        Me.sprclause_Sheet1.Rows.Get(74).Height = 24.0!
        Me.sprclause_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprclause_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprclause_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Gainsboro
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(508, 255)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(201, 28)
        Me.btnClose.TabIndex = 250
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(504, 53)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 20)
        Me.Label2.TabIndex = 251
        Me.Label2.Text = "."
        '
        'btnViolet
        '
        Me.btnViolet.BackgroundImage = Global.DorraRex.My.Resources.Resources.VioletBackGround
        Me.btnViolet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViolet.Location = New System.Drawing.Point(633, 308)
        Me.btnViolet.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnViolet.Name = "btnViolet"
        Me.btnViolet.Size = New System.Drawing.Size(35, 28)
        Me.btnViolet.TabIndex = 286
        Me.btnViolet.Text = "Button2"
        Me.btnViolet.UseVisualStyleBackColor = True
        Me.btnViolet.Visible = False
        '
        'btnGreen
        '
        Me.btnGreen.BackgroundImage = Global.DorraRex.My.Resources.Resources.BackGround12
        Me.btnGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGreen.Location = New System.Drawing.Point(633, 332)
        Me.btnGreen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnGreen.Name = "btnGreen"
        Me.btnGreen.Size = New System.Drawing.Size(31, 28)
        Me.btnGreen.TabIndex = 285
        Me.btnGreen.Text = "Button1"
        Me.btnGreen.UseVisualStyleBackColor = True
        Me.btnGreen.Visible = False
        '
        'frmImportOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(745, 577)
        Me.Controls.Add(Me.btnViolet)
        Me.Controls.Add(Me.btnGreen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnselect)
        Me.Controls.Add(Me.btnDeselect)
        Me.Controls.Add(Me.btnimport)
        Me.Controls.Add(Me.sprclause)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmImportOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Form 3CD Data from Excel"
        CType(Me.sprclause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprclause_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sprclause As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprclause_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnimport As System.Windows.Forms.Button
    Friend WithEvents btnDeselect As System.Windows.Forms.Button
    Friend WithEvents btnselect As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnViolet As System.Windows.Forms.Button
    Friend WithEvents btnGreen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
