<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReportRefundRegister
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportRefundRegister))
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprTaxRefundRegister = New FarPoint.Win.Spread.FpSpread()
        Me.sprTaxRefundRegister_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExportReport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkChrome = New System.Windows.Forms.CheckBox()
        Me.chkAllAY = New System.Windows.Forms.CheckBox()
        Me.lblChrome = New System.Windows.Forms.LinkLabel()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtChnSearch = New System.Windows.Forms.TextBox()
        Me.cboAssesseeList = New System.Windows.Forms.ComboBox()
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.sprTaxRefundRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTaxRefundRegister_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprTaxRefundRegister
        '
        Me.sprTaxRefundRegister.About = "3.0.2004.2005"
        Me.sprTaxRefundRegister.AccessibleDescription = "sprTaxRefundRegister, Sheet1, Row 0, Column 0, "
        Me.sprTaxRefundRegister.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprTaxRefundRegister, "")
        Me.sprTaxRefundRegister.Location = New System.Drawing.Point(4, 73)
        Me.sprTaxRefundRegister.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprTaxRefundRegister, True)
        Me.sprTaxRefundRegister.Name = "sprTaxRefundRegister"
        Me.sprTaxRefundRegister.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxRefundRegister.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxRefundRegister_Sheet1})
        Me.sprTaxRefundRegister.Size = New System.Drawing.Size(1327, 786)
        Me.sprTaxRefundRegister.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxRefundRegister.TextTipAppearance = TipAppearance1
        Me.sprTaxRefundRegister.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprTaxRefundRegister, "")
        Me.sprTaxRefundRegister.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTaxRefundRegister_Sheet1
        '
        Me.sprTaxRefundRegister_Sheet1.Reset()
        Me.sprTaxRefundRegister_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTaxRefundRegister_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTaxRefundRegister_Sheet1.ColumnCount = 14
        Me.sprTaxRefundRegister_Sheet1.RowCount = 5
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AssesseeNo"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "AssesseeName"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Group"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Refund Claimed"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Return Filing Date"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Refund Received Rs."
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Interest u/s 244-A Rs."
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Mode of Payment"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Reference Number"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Status / Remark"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Account Number"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Date"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Updated On"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Rows.Get(0).Height = 37.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(0).Label = "AssesseeNo"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(0).Visible = False
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(0).Width = 37.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(1).AllowAutoSort = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(1).Label = "AssesseeName"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(1).Width = 198.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).AllowAutoSort = True
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.Blue
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).Width = 99.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(3).Label = "Group"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(3).Width = 91.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).AllowAutoSort = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).CellType = NumberCellType1
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).Label = "Refund Claimed"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).Width = 88.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).AllowAutoSort = True
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 4, 28, 14, 29, 41, 0)
        DateTimeCellType1.TimeDefault = New Date(2014, 4, 28, 14, 29, 41, 0)
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).CellType = DateTimeCellType1
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).Label = "Return Filing Date"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).Visible = False
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).Width = 92.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(6).CellType = NumberCellType2
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(6).Label = "Refund Received Rs."
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(6).Width = 89.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(7).CellType = NumberCellType3
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(7).Label = "Interest u/s 244-A Rs."
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(7).Width = 75.0!
        TextCellType1.MaxLength = 1000
        TextCellType1.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(8).CellType = TextCellType1
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(8).Label = "Mode of Payment"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(8).Width = 106.0!
        TextCellType2.MaxLength = 1000
        TextCellType2.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(9).CellType = TextCellType2
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(9).Label = "Reference Number"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(9).Width = 125.0!
        TextCellType3.MaxLength = 1000
        TextCellType3.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(10).CellType = TextCellType3
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(10).Label = "Status / Remark"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(10).Width = 98.0!
        TextCellType4.MaxLength = 1000
        TextCellType4.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(11).CellType = TextCellType4
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(11).Label = "Account Number"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(11).Width = 104.0!
        TextCellType5.MaxLength = 1000
        TextCellType5.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(12).CellType = TextCellType5
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(12).Label = "Date"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(12).Width = 68.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(13).Label = "Updated On"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(13).Locked = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(13).Width = 106.0!
        Me.sprTaxRefundRegister_Sheet1.FrozenColumnCount = 1
        Me.sprTaxRefundRegister_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTaxRefundRegister_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTaxRefundRegister_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTaxRefundRegister_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTaxRefundRegister.SetViewportLeftColumn(0, 0, 1)
        Me.sprTaxRefundRegister.SetActiveViewport(0, 0, -1)
        '
        'cboAY
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboAY, "SelectedValueChanged")
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(47, 11)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboAY, True)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(123, 25)
        Me.cboAY.TabIndex = 0
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboAY, "SelectedValue")
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave, "")
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(247, 10)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave, True)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave, "")
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPreview, "")
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Location = New System.Drawing.Point(355, 10)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPreview, True)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(100, 28)
        Me.btnPreview.TabIndex = 3
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPreview, "")
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPrint, "")
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Location = New System.Drawing.Point(463, 10)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPrint, True)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 28)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPrint, "")
        '
        'btnExportReport
        '
        Me.btnExportReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnExportReport, "")
        Me.btnExportReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportReport.Location = New System.Drawing.Point(463, 45)
        Me.btnExportReport.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnExportReport, True)
        Me.btnExportReport.Name = "btnExportReport"
        Me.btnExportReport.Size = New System.Drawing.Size(100, 28)
        Me.btnExportReport.TabIndex = 5
        Me.btnExportReport.Text = "&Export Report"
        Me.btnExportReport.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnExportReport, "")
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(679, 10)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnClose, True)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnClose, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(868, 47)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(433, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "To check Refund Process Status, double click on the PAN."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'Panel1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel1, "")
        Me.Panel1.Controls.Add(Me.chkChrome)
        Me.Panel1.Controls.Add(Me.chkAllAY)
        Me.Panel1.Controls.Add(Me.lblChrome)
        Me.Panel1.Controls.Add(Me.PicPanSearch)
        Me.Panel1.Controls.Add(Me.txtChnSearch)
        Me.Panel1.Controls.Add(Me.cboAY)
        Me.Panel1.Controls.Add(Me.sprTaxRefundRegister)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnExportReport)
        Me.Panel1.Controls.Add(Me.cboAssesseeList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel1, True)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1344, 863)
        Me.Panel1.TabIndex = 11
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel1, "")
        '
        'chkChrome
        '
        Me.chkChrome.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkChrome, "CheckedChanged")
        Me.chkChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChrome.ForeColor = System.Drawing.Color.DarkRed
        Me.chkChrome.Location = New System.Drawing.Point(47, 45)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkChrome, True)
        Me.chkChrome.Name = "chkChrome"
        Me.chkChrome.Size = New System.Drawing.Size(153, 22)
        Me.chkChrome.TabIndex = 48
        Me.chkChrome.Text = "Tick for Chrome"
        Me.chkChrome.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkChrome, "Checked")
        '
        'chkAllAY
        '
        Me.chkAllAY.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkAllAY, "CheckedChanged")
        Me.chkAllAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllAY.Location = New System.Drawing.Point(799, 12)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkAllAY, True)
        Me.chkAllAY.Name = "chkAllAY"
        Me.chkAllAY.Size = New System.Drawing.Size(157, 21)
        Me.chkAllAY.TabIndex = 46
        Me.chkAllAY.Text = "Details of All A.Y."
        Me.ToolTip1.SetToolTip(Me.chkAllAY, "Details of All AY for Selected Assessee (as per below Sheet)")
        Me.chkAllAY.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkAllAY, "Checked")
        '
        'lblChrome
        '
        Me.lblChrome.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblChrome, "")
        Me.lblChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChrome.Location = New System.Drawing.Point(379, 45)
        Me.lblChrome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblChrome, True)
        Me.lblChrome.Name = "lblChrome"
        Me.lblChrome.Size = New System.Drawing.Size(323, 18)
        Me.lblChrome.TabIndex = 45
        Me.lblChrome.TabStop = True
        Me.lblChrome.Text = "Check Status for All Assessee ( Chrome )"
        Me.ToolTip1.SetToolTip(Me.lblChrome, "Click here by Chrome")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblChrome, "")
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicPanSearch, "")
        Me.PicPanSearch.Location = New System.Drawing.Point(1284, 9)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicPanSearch, True)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(48, 26)
        Me.PicPanSearch.TabIndex = 43
        Me.PicPanSearch.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicPanSearch, "")
        '
        'txtChnSearch
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtChnSearch, "TextChanged")
        Me.txtChnSearch.Location = New System.Drawing.Point(976, 9)
        Me.txtChnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtChnSearch, True)
        Me.txtChnSearch.Name = "txtChnSearch"
        Me.txtChnSearch.Size = New System.Drawing.Size(299, 22)
        Me.txtChnSearch.TabIndex = 42
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtChnSearch, "Text")
        '
        'cboAssesseeList
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboAssesseeList, "SelectedValueChanged")
        Me.cboAssesseeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssesseeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAssesseeList.FormattingEnabled = True
        Me.cboAssesseeList.Location = New System.Drawing.Point(48, 10)
        Me.cboAssesseeList.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboAssesseeList, True)
        Me.cboAssesseeList.Name = "cboAssesseeList"
        Me.cboAssesseeList.Size = New System.Drawing.Size(529, 25)
        Me.cboAssesseeList.TabIndex = 47
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboAssesseeList, "SelectedValue")
        Me.cboAssesseeList.Visible = False
        '
        'frmReportRefundRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1344, 863)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReportRefundRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Refund Register"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprTaxRefundRegister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxRefundRegister_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents sprTaxRefundRegister As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTaxRefundRegister_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExportReport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FormChangedComponent1 As WindowsApplication1.FormChangedComponent
    Friend WithEvents PicPanSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtChnSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblChrome As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkAllAY As System.Windows.Forms.CheckBox
    Friend WithEvents cboAssesseeList As System.Windows.Forms.ComboBox
    Friend WithEvents chkChrome As System.Windows.Forms.CheckBox
End Class
