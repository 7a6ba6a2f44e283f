' Shows one of several assessee reports in a single FarPoint Spread sheet, chosen by the text the
' caller puts in lblReport1 before the form loads. The Load handler sets a 27-column base layout
' and then routes to a setup routine for the chosen report. Each routine relabels, hides or adds
' columns and either binds a DataTable from GetTable or copies values cell by cell. Later handlers
' work only on what is already in the sheet: the filter combo, threshold box, date boxes and
' search box hide rows and renumber the visible ones. Export, print and preview act on the sheet
' as it is shown, and closing the form brings frmReport back for most report types.
Imports FarPoint.Win.Spread
Public Class frmReportAssesseeInfo

    Dim strAssesseeRepotItems() As String = {"AssesseeName", "Group", "FileNo"}
    ''' <summary>
    ''' The order of these entries matters: cboSortBy_SelectedIndexChanged and
    ''' txtTaxAfterTDS_TextChanged test SelectedIndex 0 to 5 by position, so inserting or reordering
    ''' an item changes which filter each choice runs.
    ''' </summary>
    Dim strTaxDetailsAllRepotItems() As String = {"Tax After TDS greater than", "Advance Tax Paid", "Income After Set-off greater than", "Income After Set-off Less than", "Income greater than Zero", "STCG/LTCG greater than zero"}
    ''' <summary>
    ''' Comma-joined column-0 texts of rows the user has edited, built up by the EditChange handler
    ''' and split again by btnSave_Click; it starts empty so the first entry is stored without a
    ''' leading comma.
    ''' </summary>
    Dim strAssID As String = ""

    ''' <summary>
    ''' Runs once when the form opens; every report-specific routine below assumes the base layout
    ''' set here, so the column count must be set before the Select Case.
    ''' </summary>
    Private Sub frmAssesseeInfoReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to L18, which logs it, reports it and resumes at L17 to leave
        ' the handler, so a failing query leaves a partly built sheet rather than an exception.
        On Error GoTo L18
        ' Later routines count on this base: SpreadForTaxSummaryAll inserts 11 more columns to
        ' reach 38, and SpreadForTaxSummaryAssessee treats columns 2 to 26 as year slots.
        sprMasterInfoReport_Sheet1.ColumnCount = 27
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnExportReport)
        MouseLeaveEvent(btnPreview)
        MouseLeaveEvent(btnPrint)
        TextBackColor(Panel1)
        ' These sort and filter flags are set for every report type; some routines below change
        ' them again for their own columns.
        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(4).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(4).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(3).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(3).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(5).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(5).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(22).AllowAutoFilter = True
        ' Leaves a 20-pixel margin so the grid fits inside the panel.
        sprMasterInfoReport.Width = Panel1.Width - 20

        ' lblReport1.Text acts as the report selector; a value matching none of these cases leaves
        ' the bare 27-column sheet with only the alternating row colours applied.
        Select Case lblReport1.Text
            Case "AssesseeDetailsReport"
                cboSortBy.Visible = False
                Label1.Visible = False
                ' Labels must be set before LoadMasterInfo binds the data, because the binding
                ' call then sets cell types on columns that are already labelled.
                Call SpreadForMasterInfoReport()
                ' strSqlAssessee is the query text held outside this form; LoadMasterInfo runs it
                ' as given.
                LoadMasterInfo(strSqlAssessee)
                mskFrom.Visible = True
                ' mskFrom is reused here as a date-of-birth filter, handled by mskFrom_KeyDown
                ' when Enter is pressed.
                ToolTip1.SetToolTip(mskFrom, "Enter date if want to search Assessee Date of birth wise.(enter date and press enter key.)")
            Case "TaxDetailsReport"
                ' Filling cboSortBy here does not raise a selection change, so no filter runs
                ' until the user picks an entry.
                cboSortBy.Items.AddRange(strTaxDetailsAllRepotItems)
                Label1.Text = "Filter By"
                Me.Text = "TaxPro IT - Tax Details Report for AY " & strAY.ToString & ""
                ' The layout routine runs before the loader so the extra columns and labels exist
                ' when LoadTaxSummaryAll writes up to column 34.
                SpreadForTaxSummaryAll()
                LoadTaxSummaryAll()
                Label2.Visible = False
            Case "TaxDetailsReport-Assessee"
                Me.Text = "TaxPro IT - Tax Summary Details"
                cboSortBy.Visible = False
                ' Unlike the other branches, no separate loader is called, because
                ' SpreadForTaxSummaryAssessee both lays out and fills the sheet.
                SpreadForTaxSummaryAssessee()
                Label2.Visible = False
            Case "TaxProLog"
                Me.Text = "TaxPro IT - Deleted Assessee Log."
                cboSortBy.Visible = False
                ' The log routines replace the column count and bind their own tables, so the
                ' 27-column base and the sort flags above mostly do not carry over.
                DeletedAssesseeLog()
            Case "TaxProWorkOnLog"
                Me.Text = "TaxPro IT - Deleted Assessee Log."
                cboSortBy.Visible = False
                WorkOnLog()
            Case "TaxProSendMail"
                Me.Text = "TaxPro IT - Send Mail Report."
                cboSortBy.Visible = False
                MailSentLog()
            Case "Advance Tax Paid"
                Me.Text = "TaxPro IT - Previous Year's Advance Tax Paid Assessee List"
                cboSortBy.Visible = False
                cboAdvAY.Visible = True
                lblAdvPaid.Visible = True
                ' StrAYAdvTaxList is held outside this form; its entries are the years the user
                ' can choose for the advance-tax report.
                cboAdvAY.Items.AddRange(StrAYAdvTaxList)
                Label1.Text = "Advance Tax Paid during AY : " & strAY.ToString & ""
                cboSortBy.Visible = False
                ' Copying the year from the index form can change cboAdvAY's selection, which
                ' raises cboAdvAY_SelectedIndexChanged and loads the rows through
                ' LoadAdvTaxPayableList.
                cboAdvAY.Text = frmAssesseeIndex.cboAY.Text
                ' Moves the label to a fixed place because its text here is longer than the filter
                ' caption it normally shows.
                Label1.Location = New Point(589, 46)
                Call SpreadAdvTaxPaidReport()
            Case "Bank Detail"
                Me.Text = "TaxPro IT - Bank Detail list."
                cboSortBy.Visible = False
                cboAdvAY.Visible = False
                Call SpreadBankDetails()
        End Select

        ' Applied after every branch so the colouring covers whatever row layout the chosen report
        ' left.
        SetSpreadAlternatingRowColor(sprMasterInfoReport_Sheet1)
L17:
        Exit Sub
L18:
        LogError("frmReportAssesseeInfo - frmAssesseeInfoReport_Load")
        ReportErrors()
        Resume L17
    End Sub
    ''' <summary>
    ''' For the deleted-assessee log and the mail log no return to frmReport takes place; every
    ''' other report brings frmReport back to the front when this form closes.
    ''' </summary>
    Private Sub frmReportAssesseeInfo_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If lblReport1.Text = "TaxProLog" Or lblReport1.Text = "TaxProSendMail" Then Exit Sub
        frmReport.BringToFront()
        frmReport.Show()
    End Sub
    ''' <summary>
    ''' Sets only the labels of columns 16 to 25; columns 0 to 15 keep the headings that binding
    ''' gives them.
    ''' </summary>
    Private Sub SpreadForMasterInfoReport()
        sprMasterInfoReport_Sheet1.Columns(16).Label = "eFileMail"
        sprMasterInfoReport_Sheet1.Columns(17).Label = "e-Mail"
        sprMasterInfoReport_Sheet1.Columns(18).Label = "Password"
        sprMasterInfoReport_Sheet1.Columns(19).Label = "Ward"
        sprMasterInfoReport_Sheet1.Columns(20).Label = "TAN"
        sprMasterInfoReport_Sheet1.Columns(21).Label = "Aadhar No"
        sprMasterInfoReport_Sheet1.Columns(22).Label = "Aadhar Linked (DIT)"
        sprMasterInfoReport_Sheet1.Columns(23).Label = "Audited Assessee"
        sprMasterInfoReport_Sheet1.Columns(24).Label = "CIN/Trust Reg."
        sprMasterInfoReport_Sheet1.Columns(25).Label = "DSC Valid Upto"
    End Sub
    ''' <summary>
    ''' Sets up the deleted-assessee log: six columns, the date range controls made visible, and a
    ''' table bound directly to the sheet, newest entries first.
    ''' </summary>
    Private Sub DeletedAssesseeLog()
        ' Shrinking to 6 columns drops the extra columns of the base layout before the table is
        ' bound.
        sprMasterInfoReport_Sheet1.ColumnCount = 6
        Label2.Visible = False
        Label1.Visible = False
        ' mskFrom, mskTo and btnOK form the date range filter that btnOK_Click applies to column
        ' 3, where this query puts the date and time.
        mskFrom.Visible = True
        lblDateTo.Visible = True
        mskTo.Visible = True
        btnOK.Visible = True
        sprMasterInfoReport_Sheet1.Columns(0).Visible = True
        sprMasterInfoReport_Sheet1.Columns(0).Label = "User Name"
        sprMasterInfoReport_Sheet1.Columns(1).Label = "PC Name"
        sprMasterInfoReport_Sheet1.Columns(2).Label = "Assessee Name"
        sprMasterInfoReport_Sheet1.Columns(3).Label = "Date and Time"
        sprMasterInfoReport_Sheet1.Columns(4).Label = "Work Status"

        ' blnIsMySql picks the SQL dialect; on MySQL the date is formatted in the query itself as
        ' day/month/year with a 12-hour time and AM or PM, so the text in column 3 can be read by
        ' IsDate in btnOK_Click.
        If blnIsMySql = False Then
            StrSql = "Select UserName,PCName,DeletedAssesseeName,strDateTime,WorkStatus From TaxProLog order by strDateTime desc;"
        Else
            StrSql = "Select UserName, PCName, DeletedAssesseeName, date_format(strDateTime,'%d/%m/%Y %h:%i:%s %p') as strDateTime, WorkStatus From TaxProLog order by strDateTime desc;"
        End If
        ' GetTable runs the query held in the shared StrSql variable, so StrSql must be assigned
        ' just before each call.
        Dim dtDeleteAsseseeLog As DataTable = GetTable(StrSql)
        sprMasterInfoReport_Sheet1.DataSource = dtDeleteAsseseeLog
        sprMasterInfoReport_Sheet1.Columns(0).Width = 150
        sprMasterInfoReport_Sheet1.Columns(1).Width = 200
        sprMasterInfoReport_Sheet1.Columns(2).Width = 300
        sprMasterInfoReport_Sheet1.Columns(3).Width = 150
        sprMasterInfoReport_Sheet1.Columns(4).Width = 100

        ' Only the date column may be auto-sorted and only the assessee name column may be
        ' auto-filtered in this log.
        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoSort = False
        sprMasterInfoReport_Sheet1.Columns(3).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(4).AllowAutoSort = False
        sprMasterInfoReport_Sheet1.Columns(2).AllowAutoFilter = True
    End Sub
    ''' <summary>
    ''' Sets up the work-done log for the current assessment year: three columns with a date-time
    ''' cell type on column 2, joined from Assesseeinfo and WorkDoneOn.
    ''' </summary>
    Private Sub WorkOnLog()

        sprMasterInfoReport_Sheet1.ColumnCount = 3
        Dim dtt3 As New FarPoint.Win.Spread.CellType.DateTimeCellType()
        ' The enum value is given as a number cast to the spread's DateTimeFormat type; the same
        ' value is set again further down.
        dtt3.DateTimeFormat = CType(5, FarPoint.Win.Spread.CellType.DateTimeFormat)
        dtt3.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dtt3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        dtt3.AutoCompleteMode = AutoCompleteMode.None
        dtt3.AutoCompleteSource = AutoCompleteSource.None
        dtt3.DateTimeFormat = CType(5, FarPoint.Win.Spread.CellType.DateTimeFormat)
        dtt3.EditorValue = CellType.DateTimeEditorValue.DateTime
        dtt3.TimeDefault = DateTime.Today
        ' Shows the date as day/month/year with a 12-hour time and AM or PM marker.
        dtt3.UserDefinedFormat = "dd/MM/yyyy hh:mm tt"
        sprMasterInfoReport_Sheet1.Columns(2).CellType = dtt3
        Label2.Visible = False
        Label1.Visible = False
        mskFrom.Visible = True
        lblDateTo.Visible = True
        mskTo.Visible = True
        btnOK.Visible = True
        sprMasterInfoReport_Sheet1.Columns(0).Visible = True
        sprMasterInfoReport_Sheet1.Columns(0).Label = "Assessee Name"
        sprMasterInfoReport_Sheet1.Columns(1).Label = "Work Desc"
        sprMasterInfoReport_Sheet1.Columns(2).Label = "Date and Time"
        ' Turning off automatic cell types keeps binding from replacing the date-time cell type
        ' set on column 2 just above.
        sprMasterInfoReport_Sheet1.DataAutoCellTypes = False
        ' WorkDate is converted to a real date in both dialects: on SQL Server with style 103
        ' (dd/mm/yyyy), on MySQL with STR_TO_DATE using day/month/year and a time part, so column
        ' 2 receives date values rather than text.
        If blnIsMySql = False Then
            ' strAY is pasted into the SQL text, so only rows for the currently selected
            ' assessment year are joined.
            StrSql = "select A.AssesseeName,B.WorkDesc,Convert(Datetime, b.WorkDate, 103) As WorkDate from Assesseeinfo A join WorkDoneOn B on A.Assesseeno=B.AssesseeNo and AY='" & strAY & "' order by B.WorkDate desc;"
        Else
            StrSql = "select A.AssesseeName,B.WorkDesc,STR_TO_DATE( WorkDate,'%d/%m/%Y %T') as WorkDate from Assesseeinfo A join WorkDoneOn B on A.Assesseeno=B.AssesseeNo and AY='" & strAY & "' order by B.WorkDate desc;"
        End If

        Dim dtWorkLog As DataTable = GetTable(StrSql)

        sprMasterInfoReport_Sheet1.DataSource = dtWorkLog
        sprMasterInfoReport_Sheet1.Columns(0).Width = 150
        sprMasterInfoReport_Sheet1.Columns(1).Width = 200
        sprMasterInfoReport_Sheet1.Columns(2).Width = 300

        ' All three columns get filter buttons; a filter choice raises AutoFilteredColumn, which
        ' renumbers the visible rows.
        sprMasterInfoReport_Sheet1.Columns(0).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(2).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(2).AllowAutoSort = True
    End Sub
    ''' <summary>
    ''' Sets up the sent-mail log: eight columns bound straight from SendMailLog in descending SrNo
    ''' order; the date range controls are hidden because this report has no date filter.
    ''' </summary>
    Private Sub MailSentLog()

        sprMasterInfoReport_Sheet1.ColumnCount = 8
        Label2.Visible = False
        Label1.Visible = False
        mskFrom.Visible = False
        lblDateTo.Visible = False
        mskTo.Visible = False
        btnOK.Visible = False
        sprMasterInfoReport_Sheet1.Columns(0).Visible = True
        sprMasterInfoReport_Sheet1.Columns(0).Label = "Assessee Name"
        sprMasterInfoReport_Sheet1.Columns(1).Label = "PAN"
        sprMasterInfoReport_Sheet1.Columns(2).Label = "Subject"
        sprMasterInfoReport_Sheet1.Columns(3).Label = "Mail From"
        sprMasterInfoReport_Sheet1.Columns(4).Label = "Mail To"
        sprMasterInfoReport_Sheet1.Columns(5).Label = "Mail Date"
        sprMasterInfoReport_Sheet1.Columns(6).Label = "User Name"
        sprMasterInfoReport_Sheet1.Columns(7).Label = "Computer Name"

        ' The same query is used for both database types, so no date conversion is done and
        ' MailDate shows as stored.
        StrSql = "Select AssesseeName,PAN,MailSubject,MailFrom,MailTo,MailDate,PCLogin,PCName From SendMailLog order by SrNo desc"
        Dim dtMailLog As DataTable = GetTable(StrSql)
        sprMasterInfoReport_Sheet1.DataSource = dtMailLog
        sprMasterInfoReport_Sheet1.Columns(0).Width = 150
        sprMasterInfoReport_Sheet1.Columns(1).Width = 80
        sprMasterInfoReport_Sheet1.Columns(2).Width = 300
        sprMasterInfoReport_Sheet1.Columns(3).Width = 150
        sprMasterInfoReport_Sheet1.Columns(4).Width = 100
        sprMasterInfoReport_Sheet1.Columns(5).Width = 100
        sprMasterInfoReport_Sheet1.Columns(6).Width = 100
        sprMasterInfoReport_Sheet1.Columns(7).Width = 100

        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoSort = False
        sprMasterInfoReport_Sheet1.Columns(3).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(4).AllowAutoSort = False
        sprMasterInfoReport_Sheet1.Columns(2).AllowAutoFilter = True
    End Sub
    ''' <summary>
    ''' Sets up the bank report, which lists accounts from two bank tables with the owning
    ''' assessee's name and PAN, and binds sheet columns to result fields by name.
    ''' </summary>
    Private Sub SpreadBankDetails()
        sprMasterInfoReport_Sheet1.GrayAreaBackColor = Color.Transparent
        sprMasterInfoReport_Sheet1.SheetCornerStyle.BackColor = Color.Transparent
        cboSortBy.Visible = False
        Dim i As Integer
        ' Shows columns 0 to 22 and clears their labels, so only columns that get a label further
        ' down show a custom heading.
        For i = 0 To 22
            sprMasterInfoReport_Sheet1.SetColumnVisible(i, True)
            sprMasterInfoReport_Sheet1.Columns(i - 1).Width = 120
            sprMasterInfoReport_Sheet1.Columns(i).Label = ""
        Next
        ' The right join keeps every bank row even when no AssesseeInfo row matches, in which case
        ' AssesseeName and PAN come back null. SchBBank supplies null for BranchAddress so both
        ' halves of the UNION have the same five columns, and UNION drops rows that are identical
        ' in both tables.
        StrSql = "Select X.AssesseeName,X.PAN,Y.BankName,Y.BranchAddress,Y.IFSC,Y.AccountNumber From AssesseeInfo X Right Join " & _
        "(SELECT AssesseeNo, BankName ,IFSC ,AccountNumber ,null as BranchAddress FROM SchBBank " & _
        "UNION SELECT AssesseeNo, BankName ,IFSCCode AS IFSC ,AccountNumber ,BranchAddress FROM Bank) Y " & _
        "on X.AssesseeNo=Y.AssesseeNo"

        Dim dtBank As DataTable = GetTable(StrSql)
        ' Sorting through a DataView and copying it back with ToTable gives a new table already in
        ' descending name order, so the sheet shows that order without sorting the grid.
        Dim dv As New DataView(dtBank)
        dv.Sort = "AssesseeName DESC"
        dtBank = dv.ToTable
        ' With automatic headings on, bound columns take the field names as headers unless a label
        ' is set, as done below for columns 0 and 4.
        sprMasterInfoReport_Sheet1.DataAutoHeadings = True
        sprMasterInfoReport_Sheet1.DataSource = dtBank
        sprMasterInfoReport_Sheet1.Columns(0).Label = "Assessee Name"
        ' BindDataColumn fixes which field appears in each sheet column, so the search in
        ' PicPanSearch_Click can rely on column 0 holding the name and column 1 the PAN.
        sprMasterInfoReport_Sheet1.BindDataColumn(0, "AssesseeName")
        sprMasterInfoReport_Sheet1.Columns(0).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.BindDataColumn(1, "PAN")
        sprMasterInfoReport_Sheet1.BindDataColumn(2, "BankName")
        sprMasterInfoReport_Sheet1.BindDataColumn(3, "BranchAddress")
        sprMasterInfoReport_Sheet1.BindDataColumn(4, "IFSC")
        sprMasterInfoReport_Sheet1.Columns(4).Label = "IFSC"
        sprMasterInfoReport_Sheet1.BindDataColumn(5, "AccountNumber")
    End Sub
    ''' <summary>
    ''' Lays out the advance-tax report: columns 1 to 8 are labelled, sized and aligned for the
    ''' values LoadAdvTaxPayableList writes, and columns 9 to 24 are hidden.
    ''' </summary>
    Private Sub SpreadAdvTaxPaidReport()
        Dim intCol As Integer
        ' Hides columns 9 to 24 of the 27-column base; on each pass the label of the column five
        ' places to the left is cleared, so labels 4 to 19 are blanked, and columns 3 to 8 are
        ' relabelled below.
        For intCol = 9 To 24
            sprMasterInfoReport_Sheet1.SetColumnVisible(intCol, False)
            sprMasterInfoReport_Sheet1.Columns(intCol - 5).Label = ""
        Next
        ' Text columns 2 to 5 are centred and the three amount columns 6 to 8 are right-aligned.
        sprMasterInfoReport_Sheet1.Columns(2).HorizontalAlignment = CellHorizontalAlignment.Center
        sprMasterInfoReport_Sheet1.Columns(3).HorizontalAlignment = CellHorizontalAlignment.Center
        sprMasterInfoReport_Sheet1.Columns(4).HorizontalAlignment = CellHorizontalAlignment.Center
        sprMasterInfoReport_Sheet1.Columns(5).HorizontalAlignment = CellHorizontalAlignment.Center
        sprMasterInfoReport_Sheet1.Columns(6).HorizontalAlignment = CellHorizontalAlignment.Right
        sprMasterInfoReport_Sheet1.Columns(7).HorizontalAlignment = CellHorizontalAlignment.Right
        sprMasterInfoReport_Sheet1.Columns(8).HorizontalAlignment = CellHorizontalAlignment.Right

        sprMasterInfoReport_Sheet1.Columns(1).Width = 180
        sprMasterInfoReport_Sheet1.Columns(2).Width = 80
        sprMasterInfoReport_Sheet1.Columns(3).Width = 180
        sprMasterInfoReport_Sheet1.Columns(3).Label = "Contact Person"
        sprMasterInfoReport_Sheet1.Columns(4).Width = 150
        sprMasterInfoReport_Sheet1.Columns(4).Label = "e_Mail"
        sprMasterInfoReport_Sheet1.Columns(5).Width = 80
        sprMasterInfoReport_Sheet1.Columns(5).Label = "Mobile No"
        sprMasterInfoReport_Sheet1.Columns(6).Width = 80
        sprMasterInfoReport_Sheet1.Columns(6).Label = "Tax After TDS"
        sprMasterInfoReport_Sheet1.Columns(7).Width = 80
        sprMasterInfoReport_Sheet1.Columns(7).Label = "Advance Tax Paid"
        sprMasterInfoReport_Sheet1.Columns(8).Width = 80
        sprMasterInfoReport_Sheet1.Columns(8).Label = "SA Tax Payable"
        sprMasterInfoReport_Sheet1.GrayAreaBackColor = Color.Transparent
        sprMasterInfoReport_Sheet1.SheetCornerStyle.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Widens the base sheet for the all-assessee tax summary and labels each column with the
    ''' figure LoadTaxSummaryAll later writes there.
    ''' </summary>
    Private Sub SpreadForTaxSummaryAll()
        Dim intCol As Integer
        Dim objDTCellType As New FarPoint.Win.Spread.CellType.DateTimeCellType()
        objDTCellType.DateSeparator = "/"
        ' The date format is given as a number cast to the spread's enum type, with "/" as the
        ' separator.
        objDTCellType.DateTimeFormat = CType(0, FarPoint.Win.Spread.CellType.DateTimeFormat)
        ' Inserts 11 columns at index 26, taking the sheet from 27 to 38 columns (indices 0 to
        ' 37), which is why labels below can go up to column 37.
        sprMasterInfoReport_Sheet1.AddColumns(26, 11)
        ' Columns 4 to 35 get a 100-pixel width and right alignment, which suits the amount
        ' columns from 6 onward.
        For intCol = 4 To 35
            sprMasterInfoReport_Sheet1.Columns(intCol).Width = 100
            sprMasterInfoReport_Sheet1.Columns(intCol).HorizontalAlignment = CellHorizontalAlignment.Right
        Next
        sprMasterInfoReport_Sheet1.Columns(3).Label = "Status"
        sprMasterInfoReport_Sheet1.Columns(4).Label = "DOB"
        ' Column 4 gets the date cell type created above, so the DOB text written by
        ' LoadTaxSummaryAll is shown through it.
        sprMasterInfoReport_Sheet1.Columns(4).CellType = objDTCellType
        sprMasterInfoReport_Sheet1.Columns(5).Label = "Group"
        sprMasterInfoReport_Sheet1.Columns(6).Label = "Salary"
        sprMasterInfoReport_Sheet1.Columns(7).Label = "HouseProperty"
        ' Only a few columns get filter or sort buttons here; the rest keep the flags set in the
        ' Load handler.
        sprMasterInfoReport_Sheet1.Columns(7).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(8).Label = "Business/Profession"
        sprMasterInfoReport_Sheet1.Columns(8).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(9).Label = "STCG"
        sprMasterInfoReport_Sheet1.Columns(10).Label = "LTCG"
        sprMasterInfoReport_Sheet1.Columns(11).Label = "Other Sources"
        sprMasterInfoReport_Sheet1.Columns(12).Label = "Speculation Business"
        sprMasterInfoReport_Sheet1.Columns(13).Label = "Casual Income"
        sprMasterInfoReport_Sheet1.Columns(14).Label = "Owing RaceHorses"
        sprMasterInfoReport_Sheet1.Columns(15).Label = "Clubbing Income"

        sprMasterInfoReport_Sheet1.Columns(16).Label = "Deduction"
        sprMasterInfoReport_Sheet1.Columns(17).Label = "Income After Set Off"
        sprMasterInfoReport_Sheet1.Columns(18).Label = "LTCG After Set Off"
        sprMasterInfoReport_Sheet1.Columns(19).Label = "Agricultural Income"
        sprMasterInfoReport_Sheet1.Columns(20).Label = "Tax On Total Income"
        sprMasterInfoReport_Sheet1.Columns(21).Label = "Tax On LTCG"
        sprMasterInfoReport_Sheet1.Columns(22).Label = "Rebate under 87A"
        sprMasterInfoReport_Sheet1.Columns(23).Label = "Tax After Rebate"
        sprMasterInfoReport_Sheet1.Columns(24).Label = "Surcharge"
        sprMasterInfoReport_Sheet1.Columns(25).Label = "Tax Plus Cess"
        sprMasterInfoReport_Sheet1.Columns(26).Label = "Relief"
        sprMasterInfoReport_Sheet1.Columns(27).Label = "Tax Afer Relief"
        sprMasterInfoReport_Sheet1.Columns(28).Label = "TDS/TCS"
        sprMasterInfoReport_Sheet1.Columns(29).Label = "Tax After TDS/TCS"
        sprMasterInfoReport_Sheet1.Columns(30).Label = "Advance Tax"
        sprMasterInfoReport_Sheet1.Columns(31).Label = "Net Tax Payable"
        sprMasterInfoReport_Sheet1.Columns(32).Label = "SA Tax Payable"
        sprMasterInfoReport_Sheet1.Columns(33).Label = "SA Tax Paid"
        sprMasterInfoReport_Sheet1.Columns(34).Label = "Balance tax Payable"
        sprMasterInfoReport_Sheet1.Columns(35).Label = "Ack No"
        sprMasterInfoReport_Sheet1.Columns(36).Label = "Date"
        sprMasterInfoReport_Sheet1.Columns(37).Label = "ITR Form No"
    End Sub
    ''' <summary>
    ''' Builds a transposed summary for one assessee: each row is an income or tax head, and each
    ''' visible column from 2 onward is one assessment year taken from TaxDetails, newest year
    ''' first.
    ''' </summary>
    Private Sub SpreadForTaxSummaryAssessee()

        ' The head names go into column 1, rows 0 to 26; the loop further down writes each year's
        ' figures into those same row numbers, so the two lists must stay in step.
        sprMasterInfoReport_Sheet1.Cells(0, 1).Text = "Salary"
        sprMasterInfoReport_Sheet1.Cells(1, 1).Text = "House Property"
        sprMasterInfoReport_Sheet1.Cells(2, 1).Text = "Business"
        sprMasterInfoReport_Sheet1.Cells(3, 1).Text = "STCG"
        sprMasterInfoReport_Sheet1.Cells(4, 1).Text = "OtherSources"
        sprMasterInfoReport_Sheet1.Cells(5, 1).Text = "Speculation Income"
        sprMasterInfoReport_Sheet1.Cells(6, 1).Text = "Casual Income"
        sprMasterInfoReport_Sheet1.Cells(7, 1).Text = "Owing Race Horses    "
        sprMasterInfoReport_Sheet1.Cells(8, 1).Text = "Clubbing Income"
        sprMasterInfoReport_Sheet1.Cells(9, 1).Text = "Deduction"
        sprMasterInfoReport_Sheet1.Cells(10, 1).Text = "Income After Set Off"
        sprMasterInfoReport_Sheet1.Cells(11, 1).Text = "LTCG After Set Off"
        sprMasterInfoReport_Sheet1.Cells(12, 1).Text = "Agricultural Income"
        sprMasterInfoReport_Sheet1.Cells(13, 1).Text = "Tax On Total Income"
        sprMasterInfoReport_Sheet1.Cells(14, 1).Text = "Tax On LTCG"
        sprMasterInfoReport_Sheet1.Cells(15, 1).Text = "Rebate Under 87A"
        sprMasterInfoReport_Sheet1.Cells(16, 1).Text = "Tax After Rebate"
        sprMasterInfoReport_Sheet1.Cells(17, 1).Text = "Tax Plus Education Cess"
        sprMasterInfoReport_Sheet1.Cells(18, 1).Text = "Relief u/s 89"
        sprMasterInfoReport_Sheet1.Cells(19, 1).Text = "Tax After Relief"
        sprMasterInfoReport_Sheet1.Cells(20, 1).Text = "TDS/TCS"

        sprMasterInfoReport_Sheet1.Cells(21, 1).Text = "Tax After TDS/TCS"
        sprMasterInfoReport_Sheet1.Cells(22, 1).Text = "Advance Tax"
        sprMasterInfoReport_Sheet1.Cells(23, 1).Text = "Net Tax payable"
        sprMasterInfoReport_Sheet1.Cells(24, 1).Text = "SA Tax Payable"
        sprMasterInfoReport_Sheet1.Cells(25, 1).Text = "Balance Tax Paid"
        sprMasterInfoReport_Sheet1.Cells(26, 1).Text = "Tax Payable/Refundable(-)"

        sprMasterInfoReport_Sheet1.GrayAreaBackColor = Color.Transparent
        sprMasterInfoReport_Sheet1.SheetCornerStyle.BackColor = Color.Transparent
        cboSortBy.Visible = False
        ' Shows the assessee's name from the first and last name boxes of frmAssesseeIndex, which
        ' must still be open with that assessee loaded.
        Label1.Text = "Assessee Name - " & frmAssesseeIndex.txtFirstName.Text & " " & frmAssesseeIndex.txtLastName.Text & ""

        Dim intcol As Integer
        sprMasterInfoReport_Sheet1.SetColumnVisible(1, True)
        sprMasterInfoReport_Sheet1.Columns(1).Label = "Income Head"
        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoSort = False

        ' Hides and clears every column from 2 up to the last one first, so only columns filled by
        ' the loop below become visible; with the 27-column base that leaves columns 2 to 26 as
        ' year slots.
        For intcol = 2 To sprMasterInfoReport_Sheet1.ColumnCount - 1
            sprMasterInfoReport_Sheet1.SetColumnVisible(intcol, False)
            sprMasterInfoReport_Sheet1.Columns(intcol).Width = 120
            sprMasterInfoReport_Sheet1.Columns(intcol).Label = ""
            sprMasterInfoReport_Sheet1.Columns(intcol).AllowAutoFilter = False
            sprMasterInfoReport_Sheet1.Columns(intcol).AllowAutoSort = False
        Next
        Dim dtDetails As DataTable
        ' intAssesseeNo is held outside this form and picks the assessee; ordering by AY
        ' descending puts the latest year in column 2.
        StrSql = "SELECT * FROM TaxDetails WHERE AssesseeNo =" & intAssesseeNo.ToString & "  order by AY desc "
        dtDetails = GetTable(StrSql)
        Dim i As Integer
        ' Row i of the result fills column i + 2 and its header gets the AY text; for example,
        ' three years of data turn on columns 2, 3 and 4.
        For i = 0 To dtDetails.Rows.Count - 1
            sprMasterInfoReport_Sheet1.Columns(i + 2).Visible = True
            sprMasterInfoReport_Sheet1.ColumnHeader.Columns.Get(i + 2).Label = dtDetails.Rows(i).Item("AY").ToString
            sprMasterInfoReport_Sheet1.Columns(i + 2).HorizontalAlignment = CellHorizontalAlignment.Right
            ' Val turns each field's text into a number and gives 0 for empty or non-numeric text,
            ' so DBNull fields show as 0.
            sprMasterInfoReport_Sheet1.Cells(0, i + 2).Value = Val(dtDetails.Rows(i).Item("SalIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(1, i + 2).Value = Val(dtDetails.Rows(i).Item("HPIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(2, i + 2).Value = Val(dtDetails.Rows(i).Item("BussIncome").ToString)
            ' Short-term gains are shown as one figure: for example 1000 + 500 + 0 from the three
            ' STCG fields gives 1500.
            sprMasterInfoReport_Sheet1.Cells(3, i + 2).Value = Val(dtDetails.Rows(i).Item("STCG111A").ToString) + Val(dtDetails.Rows(i).Item("STCG30").ToString) + Val(dtDetails.Rows(i).Item("STCGOther").ToString)
            sprMasterInfoReport_Sheet1.Cells(4, i + 2).Value = Val(dtDetails.Rows(i).Item("OthIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(5, i + 2).Value = Val(dtDetails.Rows(i).Item("SpeculationProfit").ToString)
            sprMasterInfoReport_Sheet1.Cells(6, i + 2).Value = Val(dtDetails.Rows(i).Item("CasualIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(7, i + 2).Value = Val(dtDetails.Rows(i).Item("RaceHorsesProfit").ToString)
            sprMasterInfoReport_Sheet1.Cells(8, i + 2).Value = Val(dtDetails.Rows(i).Item("ClubbingIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(9, i + 2).Value = Val(dtDetails.Rows(i).Item("Deduction").ToString)
            sprMasterInfoReport_Sheet1.Cells(10, i + 2).Value = Val(dtDetails.Rows(i).Item("IncomeAfterSetOff").ToString)
            ' Long-term gains after set-off are shown as the sum of the two LTCG fields.
            sprMasterInfoReport_Sheet1.Cells(11, i + 2).Value = Val(dtDetails.Rows(i).Item("LTCG10").ToString) + Val(dtDetails.Rows(i).Item("LTCG20").ToString)
            sprMasterInfoReport_Sheet1.Cells(12, i + 2).Value = Val(dtDetails.Rows(i).Item("AgriIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(13, i + 2).Value = Val(dtDetails.Rows(i).Item("TaxOnTotalIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(14, i + 2).Value = Val(dtDetails.Rows(i).Item("LTCGTax").ToString)
            sprMasterInfoReport_Sheet1.Cells(15, i + 2).Value = Val(dtDetails.Rows(i).Item("Rebate88E").ToString)
            sprMasterInfoReport_Sheet1.Cells(16, i + 2).Value = Val(dtDetails.Rows(i).Item("TaxAfterRebate").ToString)
            sprMasterInfoReport_Sheet1.Cells(17, i + 2).Value = Val(dtDetails.Rows(i).Item("TaxPlusCess").ToString)
            sprMasterInfoReport_Sheet1.Cells(18, i + 2).Value = Val(dtDetails.Rows(i).Item("Relief").ToString)
            sprMasterInfoReport_Sheet1.Cells(19, i + 2).Value = Val(dtDetails.Rows(i).Item("TaxAftRelief").ToString)
            sprMasterInfoReport_Sheet1.Cells(20, i + 2).Value = Val(dtDetails.Rows(i).Item("TDSTCS").ToString)
            sprMasterInfoReport_Sheet1.Cells(21, i + 2).Value = Val(dtDetails.Rows(i).Item("TaxAfterTDS").ToString)
            sprMasterInfoReport_Sheet1.Cells(22, i + 2).Value = Val(dtDetails.Rows(i).Item("AdvTaxPaid").ToString)
            sprMasterInfoReport_Sheet1.Cells(23, i + 2).Value = Val(dtDetails.Rows(i).Item("NetTaxPayable").ToString)
            sprMasterInfoReport_Sheet1.Cells(24, i + 2).Value = Val(dtDetails.Rows(i).Item("SAPayable").ToString)
            sprMasterInfoReport_Sheet1.Cells(25, i + 2).Value = Val(dtDetails.Rows(i).Item("SAPaid").ToString)
            sprMasterInfoReport_Sheet1.Cells(26, i + 2).Value = Val(dtDetails.Rows(i).Item("TaxOrRefund").ToString)
        Next
    End Sub
    ''' <summary>
    ''' Fills the tax summary sheet laid out by SpreadForTaxSummaryAll with one row per assessee
    ''' that has TaxDetails for the current year, copying values cell by cell rather than binding.
    ''' </summary>
    Private Sub LoadTaxSummaryAll()
        ' The join is written as a comma join with the match in the WHERE clause, so assessees
        ' without a TaxDetails row for strAY are left out.
        StrSql = "Select A.AssesseeName,A.PAN,A.status,A.DOB,A.Assessee_Group,B.* From AssesseeInfo A,TaxDetails B Where A.AssesseeNo=B.AssesseeNo and AY='" & strAY.ToString & "'"
        Dim dtDetAll As DataTable
        dtDetAll = GetTable(StrSql)
        Dim intRow As Integer
        For i As Integer = 0 To dtDetAll.Rows.Count - 1
            intRow = i
            ' Keeps one spare row past the last filled one: with 5 rows, writing row 4 meets 4 >=
            ' 4 and grows the sheet to 6.
            If intRow >= sprMasterInfoReport_Sheet1.Rows.Count - 1 Then sprMasterInfoReport_Sheet1.Rows.Count += 1
            sprMasterInfoReport_Sheet1.Cells(i, 1).Text = dtDetAll.Rows(i).Item("AssesseeName").ToString
            sprMasterInfoReport_Sheet1.Cells(i, 2).Text = dtDetAll.Rows(i).Item("PAN").ToString
            sprMasterInfoReport_Sheet1.Cells(i, 3).Text = dtDetAll.Rows(i).Item("status").ToString
            sprMasterInfoReport_Sheet1.Cells(i, 4).Text = dtDetAll.Rows(i).Item("DOB").ToString
            sprMasterInfoReport_Sheet1.Cells(i, 5).Text = dtDetAll.Rows(i).Item("Assessee_Group").ToString
            sprMasterInfoReport_Sheet1.Cells(i, 6).Value = Val(dtDetAll.Rows(i).Item("SalIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 7).Value = Val(dtDetAll.Rows(i).Item("HPIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 8).Value = Val(dtDetAll.Rows(i).Item("BussIncome").ToString)
            ' Column 9 holds the three STCG fields added together and column 10 the two LTCG
            ' fields, matching the STCG and LTCG labels.
            sprMasterInfoReport_Sheet1.Cells(i, 9).Value = Val(dtDetAll.Rows(i).Item("STCG111A").ToString) + Val(dtDetAll.Rows(i).Item("STCG30").ToString) + Val(dtDetAll.Rows(i).Item("STCGOther").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 10).Value = Val(dtDetAll.Rows(i).Item("LTCG10").ToString) + Val(dtDetAll.Rows(i).Item("LTCG20").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 11).Value = Val(dtDetAll.Rows(i).Item("OthIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 12).Value = Val(dtDetAll.Rows(i).Item("SpeculationProfit").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 13).Value = Val(dtDetAll.Rows(i).Item("CasualIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 14).Value = Val(dtDetAll.Rows(i).Item("RaceHorsesProfit").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 15).Value = Val(dtDetAll.Rows(i).Item("ClubbingIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 16).Value = Val(dtDetAll.Rows(i).Item("Deduction").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 17).Value = Val(dtDetAll.Rows(i).Item("IncomeAfterSetOff").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 18).Value = Val(dtDetAll.Rows(i).Item("LTCGAfterSetOff").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 19).Value = Val(dtDetAll.Rows(i).Item("AgriIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 20).Value = Val(dtDetAll.Rows(i).Item("TaxOnTotalIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 21).Value = Val(dtDetAll.Rows(i).Item("LTCGTax").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 22).Value = Val(dtDetAll.Rows(i).Item("Rebate88E").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 23).Value = Val(dtDetAll.Rows(i).Item("TaxAfterRebate").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 24).Value = Val(dtDetAll.Rows(i).Item("Surcharge").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 25).Value = Val(dtDetAll.Rows(i).Item("TaxPlusCess").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 26).Value = Val(dtDetAll.Rows(i).Item("Relief").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 27).Value = Val(dtDetAll.Rows(i).Item("TaxAftRelief").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 28).Value = Val(dtDetAll.Rows(i).Item("TDSTCS").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 29).Value = Val(dtDetAll.Rows(i).Item("TaxAfterTDS").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 30).Value = Val(dtDetAll.Rows(i).Item("AdvTaxPaid").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 31).Value = Val(dtDetAll.Rows(i).Item("NetTaxPayable").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 32).Value = Val(dtDetAll.Rows(i).Item("SAPayable").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 33).Value = Val(dtDetAll.Rows(i).Item("SAPaid").ToString)
            sprMasterInfoReport_Sheet1.Cells(i, 34).Value = Val(dtDetAll.Rows(i).Item("TaxOrRefund").ToString)
        Next
        ' Word wrap with multiline lets long names in column 1 wrap within the cell instead of
        ' being cut off.
        Dim celType As New FarPoint.Win.Spread.CellType.TextCellType()
        celType.WordWrap = True
        celType.Multiline = True
        sprMasterInfoReport_Sheet1.Columns(1).CellType = celType

        Dim cntr As Int16
        ' Row heights are set after wrapping is turned on so each filled row grows to show its
        ' wrapped text.
        For cntr = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
            sprMasterInfoReport_Sheet1.Rows(cntr).Height = sprMasterInfoReport_Sheet1.Rows(cntr).GetPreferredHeight
        Next
    End Sub
    ''' <summary>
    ''' Binds the query result to the sheet for the assessee master report, then sets wrapping text
    ''' cells, password masking and row heights.
    ''' </summary>
    Private Sub LoadMasterInfo(ByVal GString As String)
        ' Errors are logged and reported at L1, then the routine leaves through L17, so Load
        ' carries on afterwards.
        On Error GoTo L1
        Dim dtMasterInfoReport As DataTable = GetTable(GString)

        ' With automatic column sizing off, binding keeps the current column widths instead of
        ' fitting them to the data.
        sprMasterInfoReport_Sheet1.DataAutoSizeColumns = False
        sprMasterInfoReport_Sheet1.DataSource = dtMasterInfoReport
        ' One wrapping text cell type is created and shared by several columns.
        Dim celType As New FarPoint.Win.Spread.CellType.TextCellType()
        celType.WordWrap = True
        celType.Multiline = True
        sprMasterInfoReport_Sheet1.Columns(1).CellType = celType
        sprMasterInfoReport_Sheet1.Columns(5).Width = 100
        sprMasterInfoReport_Sheet1.Columns(6).CellType = celType
        sprMasterInfoReport_Sheet1.Columns(7).CellType = celType
        sprMasterInfoReport_Sheet1.Columns(8).CellType = celType
        sprMasterInfoReport_Sheet1.Columns(9).CellType = celType
        sprMasterInfoReport_Sheet1.Columns(10).CellType = celType
        sprMasterInfoReport_Sheet1.Columns(22).CellType = celType
        ' When blnShoweFilingPwdOnlyAdmin is set, column 18 (labelled Password) shows each
        ' character as an asterisk; the context menu item ShowEFilingPasswordToolStripMenuItem
        ' replaces this to show the text.
        If blnShoweFilingPwdOnlyAdmin Then
            Dim txtType As New FarPoint.Win.Spread.CellType.TextCellType()
            txtType.PasswordChar = "*"c
            sprMasterInfoReport_Sheet1.Columns(18).CellType = txtType
        Else
            sprMasterInfoReport_Sheet1.Columns(18).CellType = celType
        End If
        Dim intHeight As Integer = 0
        Dim cntr As Int16
        ' Row heights follow the wrapped text, in the same way as at the end of LoadTaxSummaryAll.
        For cntr = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
            intHeight = sprMasterInfoReport_Sheet1.Rows(cntr).GetPreferredHeight
            sprMasterInfoReport_Sheet1.Rows(cntr).Height = intHeight
        Next
L17:
        Exit Sub
L1:
        LogError("frmReportAssesseeInfo - LoadMasterInfo()")
        ReportErrors()
        Resume L17
    End Sub
    ''' <summary>
    ''' Applies the chosen tax-report filter by hiding rows, then numbers the visible rows 1, 2, 3
    ''' in the row header.
    ''' </summary>
    Private Sub cboSortBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSortBy.SelectedIndexChanged
        On Error GoTo L1
        Dim strFilter As String = ""
        Dim shtNo As Short = 1
        Dim intrw As Integer
        Dim strSheetName As String = Me.lblReport1.Text
        ' The threshold box is hidden first and shown again only for choices 0, 2 and 3, whose
        ' filtering happens in txtTaxAfterTDS_TextChanged as the user types.
        txtTaxAfterTDS.Visible = False
        If strSheetName = "TaxDetailsReport" Then
            If cboSortBy.SelectedIndex = 0 Or cboSortBy.SelectedIndex = 2 Then
                txtTaxAfterTDS.Visible = True
            ElseIf cboSortBy.SelectedIndex = 1 Then '"Advance Tax Paid"
                ' Shows only rows with a positive Advance Tax amount in column 30.
                For intrw = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                    If Val(sprMasterInfoReport_Sheet1.Cells(intrw, 30).Value) > 0 Then sprMasterInfoReport_Sheet1.Rows(intrw).Visible = True Else sprMasterInfoReport_Sheet1.Rows(intrw).Visible = False
                Next
            ElseIf cboSortBy.SelectedIndex = 3 Then '"Income After Set-off Less than"
                txtTaxAfterTDS.Visible = True
            ElseIf cboSortBy.SelectedIndex = 4 Then '"Income greater than Zero"
                Dim intCntr As Short
                ' A row stays visible if any of columns 6 to 14 or 18 is non-zero; a negative
                ' value also counts, so the test is "not zero" rather than "greater than zero".
                For intCntr = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                    If Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 6).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 7).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 8).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 9).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 10).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 11).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 12).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 13).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 14).Value) <> 0 Or _
                    Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 18).Value) <> 0 Then
                        sprMasterInfoReport_Sheet1.Rows(intCntr).Visible = True
                    Else
                        sprMasterInfoReport_Sheet1.Rows(intCntr).Visible = False
                    End If
                Next
            ElseIf cboSortBy.SelectedIndex = 5 Then '"STCG/LTCG greater than zero"
                ' Keeps rows where the STCG total in column 9 or the LTCG total in column 10 is
                ' above zero.
                For intrw = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                    If Val(sprMasterInfoReport_Sheet1.Cells(intrw, 9).Value) > 0 Or Val(sprMasterInfoReport_Sheet1.Cells(intrw, 10).Value) > 0 Then
                        sprMasterInfoReport_Sheet1.Rows(intrw).Visible = True
                    Else
                        sprMasterInfoReport_Sheet1.Rows(intrw).Visible = False
                    End If
                Next
            End If
        Else

        End If

        ' Numbering runs over every filled row but counts only visible ones: if rows 0 and 2 are
        ' visible and row 1 is hidden, they get 1 and 2.
        For intrw = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
            If sprMasterInfoReport_Sheet1.Rows(intrw).Visible = True Then
                sprMasterInfoReport_Sheet1.RowHeader.Cells(intrw, 0).Text = CStr(shtNo)
                shtNo = shtNo + 1
            End If
        Next
L17:
        Exit Sub
L1:
        LogError("frmReportAssesseeInfo - cboSortBy_SelectedIndexChanged")
        ReportErrors()
        Resume L17
    End Sub
    ''' <summary>
    ''' Saves the sheet as an HTML file with an .xls extension, using a default file name that
    ''' depends on the report type.
    ''' </summary>
    Private Sub btnExportReport_Click(sender As Object, e As EventArgs) Handles btnExportReport.Click
        On Error GoTo L1
        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 preselects "All files".
        SaveFileDialog1.FilterIndex = 2

        SaveFileDialog1.RestoreDirectory = True
        ' Reports not listed here open the dialog with no default name.
        If lblReport1.Text = "AssesseeDetailsReport" Then
            SaveFileDialog1.FileName = "Master Information Report AY-" & strAY.ToString
        ElseIf lblReport1.Text = "TaxDetailsReport" Then
            SaveFileDialog1.FileName = "Tax Details Report AY " & strAY.ToString
        ElseIf lblReport1.Text = "TaxDetailsReport-Assessee" Then
            SaveFileDialog1.FileName = "TaxDetailsReport-Assessee"
        ElseIf lblReport1.Text = "Advance Tax Paid" Then
            SaveFileDialog1.FileName = "AdvanceTax Paid"
        End If
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
            ' ".xls" is always added to whatever name the dialog returns, and SaveHtml writes the
            ' active sheet's contents as HTML.
            sprMasterInfoReport.ActiveSheet.SaveHtml(SaveFileDialog1.FileName & ".xls")
            ShowMessage("File Exported Successfully.")
        End If
L17:
        Exit Sub
L1:
        LogError("frmReportAssesseeInfo - btnExportReport_Click")
        ReportErrors()
        Resume L17
    End Sub
    ''' <summary>
    ''' Exports any sheet passed in, in the same way as btnExportReport_Click, under a fixed default
    ''' file name.
    ''' </summary>
    Private Sub SprPri(ByRef sprSheet As SheetView)
        Dim SaveFile As New SaveFileDialog()
        SaveFile.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        SaveFile.FilterIndex = 2
        SaveFile.RestoreDirectory = True
        SaveFile.FileName = "Service Tax Computation"
        If (SaveFile.ShowDialog() = DialogResult.OK) Then
            sprSheet.SaveHtml(SaveFile.FileName & ".xls")
            ShowMessage("File Exported Successfully.")
        End If
    End Sub
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' PrintSpr is a shared helper given the spread control, an empty second argument and a
        ' title.
        PrintSpr(sprMasterInfoReport, "", "TaxPro IT")
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Close raises FormClosed, which already brings frmReport back for the same report types
        ' tested on the next line.
        Me.Close()
        If lblReport1.Text = "TaxProLog" Or lblReport1.Text = "TaxProSendMail" Then Exit Sub
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        sprMasterInfoReport.PrintSheet(0)
    End Sub

    ''' <summary>
    ''' Records the column-0 text of each edited row in strAssID; the Contains test on the list
    ''' built so far keeps a row that is edited several times from being added again.
    ''' </summary>
    Private Sub sprMasterInfoReport_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprMasterInfoReport.EditChange
        If strAssID.Contains(sprMasterInfoReport_Sheet1.Cells(e.Row, 0).Text) Then Exit Sub
        If strAssID = "" Then strAssID = sprMasterInfoReport_Sheet1.Cells(e.Row, 0).Text Else strAssID = strAssID & "," & sprMasterInfoReport_Sheet1.Cells(e.Row, 0).Text
    End Sub

    Private Sub sprMasterInfoReport_MouseDown(sender As Object, e As MouseEventArgs) Handles sprMasterInfoReport.MouseDown
        ' Only a right click opens the context menu, placed at the mouse position inside the grid.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprMasterInfoReport, e.X, e.Y)
        End If
    End Sub


    Private Sub HideColumnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideColumnToolStripMenuItem.Click
        ' Hides whichever column holds the active cell, which may not be the column under the
        ' mouse when the menu opened.
        sprMasterInfoReport_Sheet1.Columns(sprMasterInfoReport_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    Private Sub DisplayAllHiddenColToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisplayAllHiddenColToolStripMenuItem.Click
        ' Makes every column visible, including columns the setup routines hid on purpose, such as
        ' 9 to 24 in the advance-tax report.
        For i = 0 To sprMasterInfoReport_Sheet1.ColumnCount - 1
            sprMasterInfoReport_Sheet1.Columns(i).Visible = True
        Next

    End Sub

    Private Sub cboAdvAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAdvAY.SelectedIndexChanged
        ' Clears the data of the filled area before reloading, so fewer rows for the new year do
        ' not leave rows from the previous year behind; the last argument restricts clearing to
        ' data, leaving formatting as it is.
        sprMasterInfoReport_Sheet1.ClearRange(0, 0, sprMasterInfoReport_Sheet1.NonEmptyRowCount, sprMasterInfoReport_Sheet1.NonEmptyColumnCount, True)
        LoadAdvTaxPayableList()
    End Sub

    ''' <summary>
    ''' Runs the threshold filters for cboSortBy choices 0, 2 and 3. Val gives 0 for empty or
    ''' non-numeric text, so an empty box acts as a threshold of 0.
    ''' </summary>
    Private Sub txtTaxAfterTDS_TextChanged(sender As Object, e As EventArgs) Handles txtTaxAfterTDS.TextChanged
        ' Choice 2 keeps rows whose Income After Set Off in column 17 is at least the entered
        ' amount: with 5000 entered, a row holding 4200 is hidden and one holding 5000 stays
        ' visible.
        If cboSortBy.SelectedIndex = 2 Then
            Dim intCntr2 As Integer
            For intCntr2 = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If Val(sprMasterInfoReport_Sheet1.Cells(intCntr2, 17).Value) >= Val(txtTaxAfterTDS.Text) Then
                    sprMasterInfoReport_Sheet1.Rows(intCntr2).Visible = True
                Else
                    sprMasterInfoReport_Sheet1.Rows(intCntr2).Visible = False
                End If
            Next
        ElseIf cboSortBy.SelectedIndex = 3 Then
            Dim intCntr2 As Integer
            For intCntr2 = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If Val(sprMasterInfoReport_Sheet1.Cells(intCntr2, 17).Value) <= Val(txtTaxAfterTDS.Text) Then
                    sprMasterInfoReport_Sheet1.Rows(intCntr2).Visible = True
                Else
                    sprMasterInfoReport_Sheet1.Rows(intCntr2).Visible = False
                End If
            Next
        Else
            Dim intCntr As Integer
            For intCntr = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If Val(sprMasterInfoReport_Sheet1.Cells(intCntr, 29).Value) >= Val(txtTaxAfterTDS.Text) Then
                    sprMasterInfoReport_Sheet1.Rows(intCntr).Visible = True
                Else
                    sprMasterInfoReport_Sheet1.Rows(intCntr).Visible = False
                End If
            Next
        End If
    End Sub
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnExportReport_MouseHover(sender As Object, e As EventArgs) Handles btnExportReport.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnExportReport_MouseLeave(sender As Object, e As EventArgs) Handles btnExportReport.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPrint_MouseHover(sender As Object, e As EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Builds a new AssesseeInfo-shaped row from each sheet row, mapping sheet columns to database
    ''' fields.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Splitting an empty strAssID gives an array with one empty element, so the loop still
        ' runs.
        Dim AssID() As String = strAssID.Split(",")
        Dim dtAssInfo As DataTable = New DataTable()
        ' AssesseeNo = -1 is used as a condition that matches no row, so GetTable returns an empty
        ' table that still has the full column layout needed by NewRow.
        StrSql = "Select * from AsseseeInfo Where AssesseeNo=-1"
        dtAssInfo = GetTable(StrSql)
        Dim drAssInfo As DataRow
        ' The upper bound AssID.Length is included, so the loop runs one more time than the array
        ' has elements.
        For i As Short = 0 To AssID.Length

            drAssInfo = dtAssInfo.NewRow
            drAssInfo.Item("PAN") = sprMasterInfoReport_Sheet1.Cells(i, 2).Text
            drAssInfo.Item("TAN") = sprMasterInfoReport_Sheet1.Cells(i, 23).Text
            drAssInfo.Item("OfficeName") = sprMasterInfoReport_Sheet1.Cells(i, 6).Text
            drAssInfo.Item("DOB") = sprMasterInfoReport_Sheet1.Cells(i, 15).Text
            drAssInfo.Item("PAFlat") = sprMasterInfoReport_Sheet1.Cells(i, 7).Text
            drAssInfo.Item("PAPremises") = sprMasterInfoReport_Sheet1.Cells(i, 8).Text
            drAssInfo.Item("PARoad") = sprMasterInfoReport_Sheet1.Cells(i, 9).Text
            drAssInfo.Item("PAArea") = sprMasterInfoReport_Sheet1.Cells(i, 10).Text
            drAssInfo.Item("PATown") = sprMasterInfoReport_Sheet1.Cells(i, 11).Text
            drAssInfo.Item("PAPin") = sprMasterInfoReport_Sheet1.Cells(i, 12).Text
            drAssInfo.Item("PAPhone") = sprMasterInfoReport_Sheet1.Cells(i, 14).Text
            drAssInfo.Item("PAMobileNo") = sprMasterInfoReport_Sheet1.Cells(i, 13).Text
            drAssInfo.Item("eFileMail") = sprMasterInfoReport_Sheet1.Cells(i, 17).Text
            drAssInfo.Item("eMail2") = sprMasterInfoReport_Sheet1.Cells(i, 16).Text
            drAssInfo.Item("Assessee_Group") = sprMasterInfoReport_Sheet1.Cells(i, 4).Text
            drAssInfo.Item("eFilePwd") = sprMasterInfoReport_Sheet1.Cells(i, 18).Text
            drAssInfo.Item("File_No") = sprMasterInfoReport_Sheet1.Cells(i, 3).Text
            drAssInfo.Item("Ward") = sprMasterInfoReport_Sheet1.Cells(i, 21).Text
            If sprMasterInfoReport_Sheet1.Cells(i, 5).Text = "Individual" Then drAssInfo.Item("status") = "Individual" Else drAssInfo.Item("status") = sprMasterInfoReport_Sheet1.Cells(i, 5).Text
        Next
    End Sub
    ''' <summary>
    ''' Lists the assessees who paid advance tax in the year before the one chosen in cboAdvAY,
    ''' writing name, PAN, contact fields and three amounts into columns 1 to 8.
    ''' </summary>
    Public Sub LoadAdvTaxPayableList()
        On Error GoTo L1
        Dim dtEManage As DataTable = New DataTable()
        Dim strQuery As String = ""
        ' For "2015-16" the routine returns before querying, so the sheet, already cleared by the
        ' caller, stays empty.
        If cboAdvAY.Text = "2015-16" Then Exit Sub
        Dim dtEditableMng As DataTable = New DataTable()

        ' The year text is expected as "yyyy-yy"; the first four and last two characters are each
        ' reduced by one to give the previous year: "2016-17" gives "2015-16".
        Dim strYr As String = Microsoft.VisualBasic.Left(cboAdvAY.Text, 4)
        Dim strYr2 As String = Microsoft.VisualBasic.Right(cboAdvAY.Text, 2)
        ' Subtracting 1 from the string relies on Visual Basic's implicit conversion of strYr and
        ' strYr2 to numbers.
        Label1.Text = "Advance Tax Paid during AY : " & Int(strYr - 1).ToString & "-" & Int(strYr2 - 1).ToString & ""
        Dim strPrevAY As String = Int(strYr - 1).ToString & "-" & Int(strYr2 - 1).ToString & ""
        ' Only rows from the previous year with AdvTaxPaid above zero are returned, and strPrevAY
        ' is pasted into the SQL text.
        StrSql = "Select A.AssesseeName,A.PAN,A.FatherName,A.eFileMail,A.PAMobileNo,B.TaxAfterTDS,B.AdvTaxPaid,B.SAPayable From AssesseeInfo A " & _
        "Inner Join TaxDetails B ON A.AssesseeNo=B.AssesseeNo Where AY='" & strPrevAY & "' AND B.AdvTaxPaid > 0"
        dtEditableMng = GetTable(StrSql)
        Dim intSrNo As Integer
        Dim intRow As Integer

        For intSrNo = 0 To dtEditableMng.Rows.Count - 1
            intRow = intSrNo
            ' The empty Then branch means the sheet grows by one row only when the current row is
            ' not below RowCount - 1, keeping one spare row in the same way as LoadTaxSummaryAll.
            If intRow < sprMasterInfoReport_Sheet1.RowCount - 1 Then Else sprMasterInfoReport_Sheet1.RowCount += 1
            ' IIf evaluates both branches before choosing; IsDBNull decides whether an empty
            ' string or the field value is written.
            sprMasterInfoReport_Sheet1.Cells(intSrNo, 1).Text = IIf(IsDBNull(dtEditableMng.Rows(intSrNo).Item("AssesseeName")), "", dtEditableMng.Rows(intSrNo).Item("AssesseeName"))
            sprMasterInfoReport_Sheet1.Cells(intSrNo, 2).Text = IIf(IsDBNull(dtEditableMng.Rows(intSrNo).Item("PAN")), "", dtEditableMng.Rows(intSrNo).Item("PAN"))
            sprMasterInfoReport_Sheet1.Cells(intSrNo, 3).Text = IIf(IsDBNull(dtEditableMng.Rows(intSrNo).Item("FatherName")), "", dtEditableMng.Rows(intSrNo).Item("FatherName"))
            sprMasterInfoReport_Sheet1.Cells(intSrNo, 4).Text = IIf(IsDBNull(dtEditableMng.Rows(intSrNo).Item("eFileMail")), "", dtEditableMng.Rows(intSrNo).Item("eFileMail"))
            sprMasterInfoReport_Sheet1.Cells(intSrNo, 5).Text = IIf(IsDBNull(dtEditableMng.Rows(intSrNo).Item("PAMobileNo")), "", dtEditableMng.Rows(intSrNo).Item("PAMobileNo"))
            ' Null amounts become 0, and Val turns the value into a number for the right-aligned
            ' amount columns.
            sprMasterInfoReport_Sheet1.Cells(intSrNo, 6).Value = Val(IIf(IsDBNull(dtEditableMng.Rows(intSrNo).Item("TaxAfterTDS")), 0, dtEditableMng.Rows(intSrNo).Item("TaxAfterTDS")))
            sprMasterInfoReport_Sheet1.Cells(intSrNo, 7).Value = Val(IIf(IsDBNull(dtEditableMng.Rows(intSrNo).Item("AdvTaxPaid")), 0, dtEditableMng.Rows(intSrNo).Item("AdvTaxPaid")))
            sprMasterInfoReport_Sheet1.Cells(intSrNo, 8).Value = Val(IIf(IsDBNull(dtEditableMng.Rows(intSrNo).Item("SAPayable")), 0, dtEditableMng.Rows(intSrNo).Item("SAPayable")))
        Next
L17:
        Exit Sub
L1:
        LogError("frmReportAssesseeInfo - loadAdvTaxPayableList")
        ReportErrors()
        Resume L17
    End Sub

    ''' <summary>
    ''' Applies the date range of the deleted-assessee log to column 3 and renumbers the visible
    ''' rows.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        On Error GoTo L1
        Dim inti As Short
        For inti = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
            ' Rows whose column-3 text is not a date are hidden rather than compared.
            If IsDate(sprMasterInfoReport_Sheet1.Cells(inti, 3).Text) Then
                ' DateDiff("d", a, b) counts the days from a to b, so the row stays visible only
                ' when the row date is after mskFrom and on or before mskTo: with From 01/04, To
                ' 30/04 and a row dated 01/04, the first test gives 0, which is not below 0, so
                ' that row is hidden.
                If DateDiff("d", sprMasterInfoReport_Sheet1.Cells(inti, 3).Text, mskFrom.Text) < 0 And DateDiff("d", sprMasterInfoReport_Sheet1.Cells(inti, 3).Text, mskTo.Text) >= 0 Then
                    sprMasterInfoReport_Sheet1.Rows(inti).Visible = True
                Else
                    sprMasterInfoReport_Sheet1.Rows(inti).Visible = False
                End If
            Else
                sprMasterInfoReport_Sheet1.Rows(inti).Visible = False
            End If
        Next

        ' setFilteredRowNumber is the shared helper that renumbers rows after the visibility
        ' changes above.
        setFilteredRowNumber(sprMasterInfoReport_Sheet1)
L17:
        Exit Sub
L1:
        LogError("frmReportAssesseeWorkStatus - btnOK_Click")
        ReportErrors()
        Resume L17
    End Sub

    Private Sub sprMasterInfoReport_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprMasterInfoReport.CellDoubleClick
        ' Column 21 holds the Aadhar No in the master report; a double click there passes the
        ' row's column 2, 21, 1 and 13 texts to AadhaarLink.
        If e.Column = 21 Then
            Dim dc As New clsReturnFileDetails
            dc.AadhaarLink(sprMasterInfoReport_Sheet1.Cells(e.Row, 2).Text, sprMasterInfoReport_Sheet1.Cells(e.Row, 21).Text, sprMasterInfoReport_Sheet1.Cells(e.Row, 1).Text, sprMasterInfoReport_Sheet1.Cells(e.Row, 13).Text)
        End If
    End Sub

    ''' <summary>
    ''' Searches the sheet with a case-insensitive substring match and hides rows that do not match.
    ''' An empty search text matches every row, because every string contains the empty string.
    ''' </summary>
    Private Sub PicPanSearch_Click(sender As Object, e As EventArgs) Handles PicPanSearch.Click
        Dim shtNo As Short = 1
        ' The searched columns depend on the report: the bank report checks the PAN and name
        ' columns, the deleted log checks the assessee name in column 2, and every other report
        ' checks columns 1, 2, 3, 13 and 16.
        If lblReport1.Text = "Bank Detail" Then
            For intRow = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If UCase(sprMasterInfoReport_Sheet1.Cells(intRow, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(intRow, 0).Text).Contains(UCase(txtChnSearch.Text)) Then
                    sprMasterInfoReport_Sheet1.Rows(intRow).Visible = True
                    ' Matching rows are numbered here while the loop runs, and
                    ' setFilteredRowNumber is called again after the loop.
                    sprMasterInfoReport_Sheet1.RowHeader.Cells(intRow, 0).Text = CStr(shtNo)
                    shtNo = shtNo + 1
                Else
                    sprMasterInfoReport_Sheet1.Rows(intRow).Visible = False
                End If
            Next
        ElseIf lblReport1.Text = "TaxProLog" Then
            For intRow = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If UCase(sprMasterInfoReport_Sheet1.Cells(intRow, 2).Text).Contains(UCase(txtChnSearch.Text)) Then
                    sprMasterInfoReport_Sheet1.Rows(intRow).Visible = True
                    sprMasterInfoReport_Sheet1.RowHeader.Cells(intRow, 0).Text = CStr(shtNo)
                    shtNo = shtNo + 1
                Else
                    sprMasterInfoReport_Sheet1.Rows(intRow).Visible = False
                End If
            Next
        Else
            For intRow = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If UCase(sprMasterInfoReport_Sheet1.Cells(intRow, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(intRow, 2).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(intRow, 3).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(intRow, 13).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(intRow, 16).Text).Contains(UCase(txtChnSearch.Text)) Then
                    sprMasterInfoReport_Sheet1.Rows(intRow).Visible = True
                    sprMasterInfoReport_Sheet1.RowHeader.Cells(intRow, 0).Text = CStr(shtNo)
                    shtNo = shtNo + 1
                Else
                    sprMasterInfoReport_Sheet1.Rows(intRow).Visible = False
                End If
            Next
        End If

        setFilteredRowNumber(sprMasterInfoReport_Sheet1)
    End Sub

    Private Sub txtChnSearch_TextChanged(sender As Object, e As EventArgs) Handles txtChnSearch.TextChanged
        ' Runs the search on every keystroke, passing Nothing for both arguments since
        ' PicPanSearch_Click does not use them.
        PicPanSearch_Click(Nothing, Nothing)
    End Sub

    Private Sub mskFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles mskFrom.KeyDown
        ' Only the Enter key runs the filter; the error handler is switched on inside this branch,
        ' so other keys return without setting it.
        If e.KeyCode = Keys.Enter Then
            On Error GoTo L1
            Dim inti As Short
            For inti = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                ' Keeps rows whose column-15 date is on or before the date in mskFrom, since
                ' DateDiff(d, rowDate, mskFrom) >= 0 means mskFrom is the same day or later; rows
                ' without a valid date are hidden.
                If IsDate(sprMasterInfoReport_Sheet1.Cells(inti, 15).Text) Then
                    If DateDiff("d", sprMasterInfoReport_Sheet1.Cells(inti, 15).Text, mskFrom.Text) >= 0 Then
                        sprMasterInfoReport_Sheet1.Rows(inti).Visible = True
                    Else
                        sprMasterInfoReport_Sheet1.Rows(inti).Visible = False
                    End If
                Else
                    sprMasterInfoReport_Sheet1.Rows(inti).Visible = False
                End If
            Next

L17:
            Exit Sub
L1:
            LogError("frmReportAssesseeWorkStatus - btnOK_Click")
            ReportErrors()
            Resume L17
        End If
    End Sub

    Private Sub ShowEFilingPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowEFilingPasswordToolStripMenuItem.Click
        ' Replaces column 18's cell type with a fresh text type that has no asterisk mask, so the
        ' values show as typed; the wrapping set by LoadMasterInfo is not carried over to this new
        ' type.
        Dim txtType As New FarPoint.Win.Spread.CellType.TextCellType()
        txtType.PasswordChar = ""
        sprMasterInfoReport_Sheet1.Columns(18).CellType = txtType
    End Sub

    Private Sub sprMasterInfoReport_AutoFilteredColumn(sender As Object, e As AutoFilteredColumnEventArgs) Handles sprMasterInfoReport.AutoFilteredColumn
        ' After the user picks an auto-filter value, the visible rows are renumbered with the same
        ' helper used by the search and date filters.
        setFilteredRowNumber(sprMasterInfoReport_Sheet1)
    End Sub
End Class
