<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDueDateReminder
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
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDueDateReminder))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkGST = New System.Windows.Forms.CheckBox()
        Me.ChkTDS = New System.Windows.Forms.CheckBox()
        Me.ChkIT = New System.Windows.Forms.CheckBox()
        Me.btnLoadData = New System.Windows.Forms.Button()
        Me.ChkShowMsgBox = New System.Windows.Forms.CheckBox()
        Me.ChkShowAlert = New System.Windows.Forms.CheckBox()
        Me.btnSaveSetting = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ChkEnableAll = New System.Windows.Forms.CheckBox()
        Me.sprfrmDueDateReminder = New FarPoint.Win.Spread.FpSpread()
        Me.conMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprfrmDueDateReminder_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.sprfrmDueDateReminder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.conMenu.SuspendLayout()
        CType(Me.sprfrmDueDateReminder_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblMsg)
        Me.Panel1.Controls.Add(Me.btnclose)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ChkGST)
        Me.Panel1.Controls.Add(Me.ChkTDS)
        Me.Panel1.Controls.Add(Me.ChkIT)
        Me.Panel1.Controls.Add(Me.btnLoadData)
        Me.Panel1.Controls.Add(Me.ChkShowMsgBox)
        Me.Panel1.Controls.Add(Me.ChkShowAlert)
        Me.Panel1.Controls.Add(Me.btnSaveSetting)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1427, 227)
        Me.Panel1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label5.Location = New System.Drawing.Point(469, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(914, 18)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Message Column => {DESC},{AYFY},{RF},{DM},{DD},{RD}and {yyyy} will be replaced wi" &
    "th specific value in column and abbreviations value"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Purple
        Me.Label4.Location = New System.Drawing.Point(469, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(798, 18)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Return Period and Due Month Column => M :Currrent Month,M-1 : Previous Month, M+1" &
    " :Next Month,NA :Not Applcable"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label1.Location = New System.Drawing.Point(469, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(959, 18)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "AYFY Column => FY :Current Financial Year, FY-1: Previous Financial Year, FY-2 :" &
    " Previous of Previous Financial Year, FY+1 :Next Financial Year"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Purple
        Me.Label3.Location = New System.Drawing.Point(469, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(341, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Notes :Below are abbreviations used for reminders"
        '
        'lblMsg
        '
        Me.lblMsg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(832, 93)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(248, 20)
        Me.lblMsg.TabIndex = 11
        Me.lblMsg.Text = "Data importing please wait.........."
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMsg.Visible = False
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.Navy
        Me.btnclose.Location = New System.Drawing.Point(1172, 54)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(153, 36)
        Me.btnclose.TabIndex = 10
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(523, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(386, 25)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Due Date Notification Reminder Setting"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChkGST
        '
        Me.ChkGST.AutoSize = True
        Me.ChkGST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGST.ForeColor = System.Drawing.Color.Navy
        Me.ChkGST.Location = New System.Drawing.Point(19, 166)
        Me.ChkGST.Name = "ChkGST"
        Me.ChkGST.Size = New System.Drawing.Size(167, 22)
        Me.ChkGST.TabIndex = 8
        Me.ChkGST.Text = "Add Alert For GST"
        Me.ChkGST.UseVisualStyleBackColor = True
        '
        'ChkTDS
        '
        Me.ChkTDS.AutoSize = True
        Me.ChkTDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkTDS.ForeColor = System.Drawing.Color.Navy
        Me.ChkTDS.Location = New System.Drawing.Point(19, 138)
        Me.ChkTDS.Name = "ChkTDS"
        Me.ChkTDS.Size = New System.Drawing.Size(166, 22)
        Me.ChkTDS.TabIndex = 7
        Me.ChkTDS.Text = "Add Alert For TDS"
        Me.ChkTDS.UseVisualStyleBackColor = True
        '
        'ChkIT
        '
        Me.ChkIT.AutoSize = True
        Me.ChkIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkIT.ForeColor = System.Drawing.Color.Navy
        Me.ChkIT.Location = New System.Drawing.Point(19, 110)
        Me.ChkIT.Name = "ChkIT"
        Me.ChkIT.Size = New System.Drawing.Size(220, 22)
        Me.ChkIT.TabIndex = 6
        Me.ChkIT.Text = "Add Alert For Income Tax"
        Me.ChkIT.UseVisualStyleBackColor = True
        '
        'btnLoadData
        '
        Me.btnLoadData.AutoSize = True
        Me.btnLoadData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLoadData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadData.ForeColor = System.Drawing.Color.Navy
        Me.btnLoadData.Location = New System.Drawing.Point(830, 54)
        Me.btnLoadData.Name = "btnLoadData"
        Me.btnLoadData.Size = New System.Drawing.Size(176, 36)
        Me.btnLoadData.TabIndex = 5
        Me.btnLoadData.Text = "Load Default Data"
        Me.btnLoadData.UseVisualStyleBackColor = True
        '
        'ChkShowMsgBox
        '
        Me.ChkShowMsgBox.AutoSize = True
        Me.ChkShowMsgBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkShowMsgBox.ForeColor = System.Drawing.Color.Navy
        Me.ChkShowMsgBox.Location = New System.Drawing.Point(305, 68)
        Me.ChkShowMsgBox.Name = "ChkShowMsgBox"
        Me.ChkShowMsgBox.Size = New System.Drawing.Size(447, 22)
        Me.ChkShowMsgBox.TabIndex = 2
        Me.ChkShowMsgBox.Text = "Show Alert in Dialog Box Instead of System Notification"
        Me.ChkShowMsgBox.UseVisualStyleBackColor = True
        '
        'ChkShowAlert
        '
        Me.ChkShowAlert.AutoSize = True
        Me.ChkShowAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkShowAlert.ForeColor = System.Drawing.Color.Navy
        Me.ChkShowAlert.Location = New System.Drawing.Point(19, 68)
        Me.ChkShowAlert.Name = "ChkShowAlert"
        Me.ChkShowAlert.Size = New System.Drawing.Size(252, 22)
        Me.ChkShowAlert.TabIndex = 1
        Me.ChkShowAlert.Text = "Show Alert on Software Open"
        Me.ChkShowAlert.UseVisualStyleBackColor = True
        '
        'btnSaveSetting
        '
        Me.btnSaveSetting.AutoSize = True
        Me.btnSaveSetting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSaveSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSetting.ForeColor = System.Drawing.Color.Navy
        Me.btnSaveSetting.Location = New System.Drawing.Point(1012, 54)
        Me.btnSaveSetting.Name = "btnSaveSetting"
        Me.btnSaveSetting.Size = New System.Drawing.Size(153, 36)
        Me.btnSaveSetting.TabIndex = 0
        Me.btnSaveSetting.Text = "Save Setting"
        Me.btnSaveSetting.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ChkEnableAll)
        Me.Panel2.Controls.Add(Me.sprfrmDueDateReminder)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 227)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1427, 531)
        Me.Panel2.TabIndex = 1
        '
        'ChkEnableAll
        '
        Me.ChkEnableAll.AutoSize = True
        Me.ChkEnableAll.Location = New System.Drawing.Point(11, 33)
        Me.ChkEnableAll.Name = "ChkEnableAll"
        Me.ChkEnableAll.Size = New System.Drawing.Size(18, 17)
        Me.ChkEnableAll.TabIndex = 4
        Me.ChkEnableAll.UseVisualStyleBackColor = True
        '
        'sprfrmDueDateReminder
        '
        Me.sprfrmDueDateReminder.About = "3.0.2004.2005"
        Me.sprfrmDueDateReminder.AccessibleDescription = "sprfrmDueDateReminder, Sheet1, Row 0, Column 0, False"
        Me.sprfrmDueDateReminder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprfrmDueDateReminder.BackColor = System.Drawing.Color.Transparent
        Me.sprfrmDueDateReminder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprfrmDueDateReminder.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprfrmDueDateReminder.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprfrmDueDateReminder.ContextMenuStrip = Me.conMenu
        Me.sprfrmDueDateReminder.EditModeReplace = True
        Me.sprfrmDueDateReminder.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprfrmDueDateReminder.Location = New System.Drawing.Point(2, 5)
        Me.sprfrmDueDateReminder.Margin = New System.Windows.Forms.Padding(4)
        Me.sprfrmDueDateReminder.Name = "sprfrmDueDateReminder"
        Me.sprfrmDueDateReminder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprfrmDueDateReminder.ScrollBarShowMax = False
        Me.sprfrmDueDateReminder.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprfrmDueDateReminder_Sheet1})
        Me.sprfrmDueDateReminder.Size = New System.Drawing.Size(1425, 513)
        Me.sprfrmDueDateReminder.TabIndex = 3
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprfrmDueDateReminder.TextTipAppearance = TipAppearance1
        Me.sprfrmDueDateReminder.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprfrmDueDateReminder.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'conMenu
        '
        Me.conMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.conMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRow})
        Me.conMenu.Name = "conMenu"
        Me.conMenu.Size = New System.Drawing.Size(156, 28)
        '
        'DeleteRow
        '
        Me.DeleteRow.Name = "DeleteRow"
        Me.DeleteRow.Size = New System.Drawing.Size(155, 24)
        Me.DeleteRow.Text = "Delete Row"
        '
        'sprfrmDueDateReminder_Sheet1
        '
        Me.sprfrmDueDateReminder_Sheet1.Reset()
        Me.sprfrmDueDateReminder_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprfrmDueDateReminder_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprfrmDueDateReminder_Sheet1.ColumnCount = 13
        Me.sprfrmDueDateReminder_Sheet1.RowCount = 30
        Me.sprfrmDueDateReminder_Sheet1.Cells.Get(0, 0).Value = False
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Enabed Alert"
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Title"
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Category"
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Description {DESC}"
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "AYFY {AYFY}"
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Return Frequency {RF}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Return Period {RP}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Due Month {DM}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Due Date {DD}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Reminder Before No Of Days" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Reminder Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 11).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Message"
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 12).ForeColor = System.Drawing.Color.Navy
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Sample Message"
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprfrmDueDateReminder_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(0).Label = "Enabed Alert"
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(0).Width = 52.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(1).AllowAutoSort = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(1).Label = "Title"
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(1).Locked = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(1).Width = 122.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(2).AllowAutoSort = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(2).Label = "Category"
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(2).Locked = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(2).Width = 103.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.White
        TextCellType3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType3.MaxLength = 500
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(3).Label = "Description {DESC}"
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(3).Locked = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(3).Width = 369.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.White
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(4).Label = "AYFY {AYFY}"
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(4).Locked = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(4).Width = 56.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(5).AllowAutoSort = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.White
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(5).Label = "Return Frequency {RF}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(5).Locked = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(5).Width = 96.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(6).AllowAutoSort = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.White
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(6).Label = "Return Period {RP}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(6).Locked = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(6).Width = 80.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(7).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(7).AllowAutoSort = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.White
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(7).Label = "Due Month {DM}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(7).Locked = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(7).Width = 98.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(8).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(8).AllowAutoSort = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.White
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(8).Label = "Due Date {DD}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(8).Locked = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(8).Width = 72.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(9).AllowAutoSort = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(9).Label = "Reminder Before No Of Days" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(9).Width = 145.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(10).AllowAutoFilter = True
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(10).AllowAutoSort = True
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(10).CellType = MaskCellType1
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(10).Label = "Reminder Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(10).Width = 105.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(11).Label = "Message"
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(11).Width = 216.0!
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(12).Label = "Sample Message"
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(12).Visible = False
        Me.sprfrmDueDateReminder_Sheet1.Columns.Get(12).Width = 302.0!
        Me.sprfrmDueDateReminder_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprfrmDueDateReminder_Sheet1.Protect = False
        Me.sprfrmDueDateReminder_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprfrmDueDateReminder_Sheet1.RowHeader.Columns.Get(0).Width = 38.0!
        Me.sprfrmDueDateReminder_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprfrmDueDateReminder_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprfrmDueDateReminder_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprfrmDueDateReminder_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprfrmDueDateReminder_Sheet1.Rows.Get(2).Height = 30.0!
        Me.sprfrmDueDateReminder_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprfrmDueDateReminder_Sheet1.Rows.Get(4).Height = 26.0!
        Me.sprfrmDueDateReminder_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprfrmDueDateReminder_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprfrmDueDateReminder_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmDueDateReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1427, 759)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDueDateReminder"
        Me.Text = "TaxPro Due Date Reminder"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.sprfrmDueDateReminder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.conMenu.ResumeLayout(False)
        CType(Me.sprfrmDueDateReminder_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ChkShowMsgBox As System.Windows.Forms.CheckBox
    Friend WithEvents ChkShowAlert As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveSetting As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents sprfrmDueDateReminder As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprfrmDueDateReminder_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents conMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkEnableAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnLoadData As System.Windows.Forms.Button
    Friend WithEvents ChkTDS As CheckBox
    Friend WithEvents ChkIT As CheckBox
    Friend WithEvents ChkGST As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnclose As Button
    Friend WithEvents lblMsg As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
End Class
