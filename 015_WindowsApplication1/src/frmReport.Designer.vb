<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport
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
        Dim ImageCellType1 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport))
        Dim ImageCellType2 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType3 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType4 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType5 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType6 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ImageCellType7 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ImageCellType8 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType9 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType10 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType11 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType12 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType13 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType14 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType15 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType16 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType17 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType18 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.sprPrintConsole = New FarPoint.Win.Spread.FpSpread()
        Me.sprPrintConsole_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMain.SuspendLayout()
        CType(Me.sprPrintConsole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPrintConsole_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.cboAY)
        Me.pnlMain.Controls.Add(Me.sprPrintConsole)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(958, 677)
        Me.pnlMain.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(62, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "A.Y."
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(109, 5)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(143, 28)
        Me.cboAY.TabIndex = 0
        '
        'sprPrintConsole
        '
        Me.sprPrintConsole.About = "3.0.2004.2005"
        Me.sprPrintConsole.AccessibleDescription = "sprPrintConsole, Sheet1, Row 0, Column 0, Registers"
        Me.sprPrintConsole.BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPrintConsole.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPrintConsole.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPrintConsole.Location = New System.Drawing.Point(21, 38)
        Me.sprPrintConsole.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPrintConsole.Name = "sprPrintConsole"
        Me.sprPrintConsole.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPrintConsole.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPrintConsole_Sheet1})
        Me.sprPrintConsole.Size = New System.Drawing.Size(831, 626)
        Me.sprPrintConsole.TabIndex = 2
        Me.sprPrintConsole.TabStripRatio = 0.9R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPrintConsole.TextTipAppearance = TipAppearance1
        Me.sprPrintConsole.TextTipDelay = 100
        Me.sprPrintConsole.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprPrintConsole.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprPrintConsole_Sheet1
        '
        Me.sprPrintConsole_Sheet1.Reset()
        Me.sprPrintConsole_Sheet1.SheetName = "Sheet1"
        Me.sprPrintConsole_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPrintConsole_Sheet1.ColumnCount = 4
        Me.sprPrintConsole_Sheet1.RowCount = 20
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 0).ColumnSpan = 4
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 0).Value = "Registers"
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 0).Value = "Challan Paid Register (S/w)                     "
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 1).Value = "(Alt+C)"
        ImageCellType1.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType1.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType1.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 3).CellType = ImageCellType1
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 3).Value = CType(resources.GetObject("resource.Value"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 0).Value = "Return Filed Register                      "
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 1).Value = "(Alt+F)"
        ImageCellType2.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType2.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType2.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 3).CellType = ImageCellType2
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 3).Value = CType(resources.GetObject("resource.Value1"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 0).Value = "Audit Report Filed Register           "
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 1).Value = "(Alt+A)"
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 2).Value = "From Audited Ack"
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ImageCellType3.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType3.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType3.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 3).CellType = ImageCellType3
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 3).Value = CType(resources.GetObject("resource.Value2"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 0).Value = "Tax Refund Register                       "
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 1).Value = "(Alt+R)"
        ImageCellType4.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType4.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType4.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 3).CellType = ImageCellType4
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 3).Value = CType(resources.GetObject("resource.Value3"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 0).Value = "Challan Paid Register (Tax Detail)"
        ImageCellType5.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType5.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType5.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 3).CellType = ImageCellType5
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 3).Value = CType(resources.GetObject("resource.Value4"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 0).ColumnSpan = 4
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 0).Value = "Reports"
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 0).Value = "Master Information Report             "
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 1).Value = "(Alt+M)"
        ImageCellType6.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType6.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType6.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 3).CellType = ImageCellType6
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 3).Value = CType(resources.GetObject("resource.Value5"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 0).Value = "Return Status Report                       "
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 1).Value = "(Alt+S)"
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 2).CellType = TextCellType1
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ImageCellType7.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType7.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType7.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 3).CellType = ImageCellType7
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 3).Value = CType(resources.GetObject("resource.Value6"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 0).Value = "Audit Status Report                         "
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 1).Value = "(Alt+U)"
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 2).CellType = TextCellType2
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 2).Value = "From Assessee Index"
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ImageCellType8.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType8.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType8.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 3).CellType = ImageCellType8
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 3).Value = CType(resources.GetObject("resource.Value7"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 0).Value = "Audited Return                                  "
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 1).Value = "(Alt+D)"
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 2).Value = "From Business Head"
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ImageCellType9.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType9.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType9.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 3).CellType = ImageCellType9
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 3).Value = CType(resources.GetObject("resource.Value8"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(11, 0).Value = "Advance Tax Paid Report              "
        Me.sprPrintConsole_Sheet1.Cells.Get(11, 1).Value = "(Alt+P)"
        ImageCellType10.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType10.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType10.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(11, 3).CellType = ImageCellType10
        Me.sprPrintConsole_Sheet1.Cells.Get(11, 3).Value = CType(resources.GetObject("resource.Value9"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(12, 0).Value = "Tax Summary Report - All             "
        Me.sprPrintConsole_Sheet1.Cells.Get(12, 1).Value = " (Alt+T)"
        ImageCellType11.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType11.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType11.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(12, 3).CellType = ImageCellType11
        Me.sprPrintConsole_Sheet1.Cells.Get(12, 3).Value = CType(resources.GetObject("resource.Value10"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(13, 0).Value = "Tax Summary Report-Assessee    "
        Me.sprPrintConsole_Sheet1.Cells.Get(13, 1).Value = "(Alt+X)"
        ImageCellType12.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType12.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType12.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(13, 3).CellType = ImageCellType12
        Me.sprPrintConsole_Sheet1.Cells.Get(13, 3).Value = CType(resources.GetObject("resource.Value11"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(14, 0).Value = "Assessee Bank Detail                    "
        Me.sprPrintConsole_Sheet1.Cells.Get(14, 1).Value = "(Alt+B)"
        ImageCellType13.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType13.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType13.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(14, 3).CellType = ImageCellType13
        Me.sprPrintConsole_Sheet1.Cells.Get(14, 3).Value = CType(resources.GetObject("resource.Value12"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(15, 0).Value = "Duplicate Bank Detail                    "
        Me.sprPrintConsole_Sheet1.Cells.Get(15, 1).Value = "(Alt+G)"
        ImageCellType14.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType14.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType14.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(15, 3).CellType = ImageCellType14
        Me.sprPrintConsole_Sheet1.Cells.Get(15, 3).Value = CType(resources.GetObject("resource.Value13"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 0).Value = "Books Of A/c ' Maintained Report '"
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 1).ForeColor = System.Drawing.Color.DarkRed
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 1).Value = " (Alt+E)"
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 2).Value = "From Business Head"
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ImageCellType15.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType15.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType15.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 3).CellType = ImageCellType15
        Me.sprPrintConsole_Sheet1.Cells.Get(16, 3).Value = CType(resources.GetObject("resource.Value14"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(17, 0).Value = "Audit Report Required to File"
        Me.sprPrintConsole_Sheet1.Cells.Get(17, 1).Value = " (Alt+H)"
        Me.sprPrintConsole_Sheet1.Cells.Get(17, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.sprPrintConsole_Sheet1.Cells.Get(17, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(17, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ImageCellType16.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType16.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType16.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(17, 3).CellType = ImageCellType16
        Me.sprPrintConsole_Sheet1.Cells.Get(17, 3).Value = CType(resources.GetObject("resource.Value15"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(18, 0).Value = "Assessee List Partner in a Firm"
        ImageCellType17.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType17.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType17.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(18, 3).CellType = ImageCellType17
        Me.sprPrintConsole_Sheet1.Cells.Get(18, 3).Value = CType(resources.GetObject("resource.Value16"), Object)
        Me.sprPrintConsole_Sheet1.Cells.Get(19, 0).Value = "Assessee opted New Tax Regime"
        ImageCellType18.Style = FarPoint.Win.RenderStyle.Stretch
        ImageCellType18.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType18.TransparencyTolerance = 0
        Me.sprPrintConsole_Sheet1.Cells.Get(19, 3).CellType = ImageCellType18
        Me.sprPrintConsole_Sheet1.Cells.Get(19, 3).Value = CType(resources.GetObject("resource.Value17"), Object)
        Me.sprPrintConsole_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprPrintConsole_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprPrintConsole_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprPrintConsole_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPrintConsole_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPrintConsole_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        Me.sprPrintConsole_Sheet1.ColumnHeader.Visible = False
        Me.sprPrintConsole_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPrintConsole_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPrintConsole_Sheet1.Columns.Get(0).Label = " "
        Me.sprPrintConsole_Sheet1.Columns.Get(0).Locked = False
        Me.sprPrintConsole_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Columns.Get(0).Width = 313.0!
        Me.sprPrintConsole_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprPrintConsole_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Columns.Get(1).Width = 65.0!
        Me.sprPrintConsole_Sheet1.Columns.Get(2).Label = " "
        Me.sprPrintConsole_Sheet1.Columns.Get(2).Locked = True
        Me.sprPrintConsole_Sheet1.Columns.Get(2).Width = 194.0!
        Me.sprPrintConsole_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Columns.Get(3).Label = " "
        Me.sprPrintConsole_Sheet1.Columns.Get(3).Width = 31.0!
        Me.sprPrintConsole_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprPrintConsole_Sheet1.RowHeader.Visible = False
        Me.sprPrintConsole_Sheet1.Rows.Default.Height = 30.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(0).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(0).Locked = True
        Me.sprPrintConsole_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(5).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Maroon
        Me.sprPrintConsole_Sheet1.Rows.Get(6).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(7).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(7).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(8).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(8).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(9).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(9).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(10).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(10).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(11).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(11).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(12).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(12).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(13).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(13).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(14).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(14).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(15).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(15).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(16).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(16).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(17).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(17).Height = 23.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(18).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(18).Height = 25.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(19).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Rows.Get(19).Height = 23.0!
        Me.sprPrintConsole_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprPrintConsole_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'frmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 677)
        Me.Controls.Add(Me.pnlMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT- Registers & Reports"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.sprPrintConsole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPrintConsole_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents sprPrintConsole As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPrintConsole_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
