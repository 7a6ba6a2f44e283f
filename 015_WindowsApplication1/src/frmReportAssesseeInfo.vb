' Shows one of several assessee reports in a single FarPoint spread grid, picking the layout and
' data source from the text of lblReport1 when the form loads. Each mode has its own method that
' sets column labels, widths and cell types, then fills the sheet either by binding a DataTable
' from GetTable or by writing cells row by row. The filter controls (cboSortBy, txtTaxAfterTDS,
' txtChnSearch, the date boxes and cboAdvAY) later hide, show or reload rows and renumber the row
' headers. They read the fixed column positions those layout methods set up. Export, print and a
' context menu act on the current sheet.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Globalization
Imports System.Windows
Imports WindowsApplication1.ClsBankAccountChange
Imports System.IO
Public Class frmReportAssesseeInfo
    Dim strAssesseeRepotItems() As String = {"AssesseeName", "Group", "FileNo"}
    ''' <summary>
    ''' The order of these entries fixes the SelectedIndex values that
    ''' cboSortBy_SelectedIndexChanged and txtTaxAfterTDS_TextChanged test, so inserting or
    ''' reordering an entry changes which filter each index runs; index 0 is the first entry and
    ''' index 5 the last.
    ''' </summary>
    Dim strTaxDetailsAllRepotItems() As String = {"Tax After TDS greater than", "Advance Tax Paid", "Income After Set-off greater than", "Income After Set-off Less than", "Income greater than Zero", "STCG/LTCG greater than zero"}
    ''' <summary>
    ''' Comma-separated column-0 values of rows edited in the grid, appended by
    ''' sprMasterInfoReport_EditChange and split again by btnSave_Click; it starts empty for each
    ''' form instance.
    ''' </summary>
    Dim strAssID As String = ""

    ''' <summary>
    ''' Runs the layout and loading for the report named in lblReport1.Text, so that label must be
    ''' set before the form loads; a value no Case matches falls to Case Else and leaves the grid
    ''' with only the generic settings made here.
    ''' </summary>
    Private Sub frmAssesseeInfoReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo PROC_ERR
        ' Starts from 28 columns; modes that need another count reset it (DeletedAssesseeLog to 6,
        ' WorkOnLog to 3, MailSentLog to 8) or extend it (SpreadForTaxSummaryAll adds 11 to reach
        ' 39).
        sprMasterInfoReport_Sheet1.ColumnCount = 28
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnExportReport)
        MouseLeaveEvent(btnPreview)
        MouseLeaveEvent(btnPrint)
        TextBackColor(Panel1)

        ' Sort and filter flags set here apply to every mode; the per-mode methods called below
        ' switch some of them off or on again for their own layouts.
        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(4).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(4).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(3).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(3).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(5).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(5).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(22).AllowAutoFilter = True
        ' Keeps the grid 20 pixels narrower than the panel that holds it.
        sprMasterInfoReport.Width = Panel1.Width - 20
        Select Case lblReport1.Text
            Case "AssesseeDetailsReport"
                cboSortBy.Visible = False
                Label1.Visible = False
                lblLinkAadhaar.Visible = True
                ' Labels the upper columns before LoadMasterInfo binds the query text held in
                ' strSqlAssessee. LoadMasterInfo is an Async Sub, so it returns here at its first
                ' Await, and the rest of this method runs before the table is bound.
                SpreadForMasterInfoReport()
                LoadMasterInfo(strSqlAssessee)
                mskFrom.Visible = True
                ' In this mode mskFrom is a birth-date cut-off handled by mskFrom_KeyDown, not the
                ' start of a range as in the log modes.
                ToolTip1.SetToolTip(mskFrom, "Enter date if want to search Assessee Date of birth wise.(enter date and press enter key.)")
            Case "TaxDetailsReport"
                cboSortBy.Items.AddRange(strTaxDetailsAllRepotItems)
                Label1.Text = "Filter By"
                ' strAY is taken from frmReport's year box and is reused by LoadTaxSummaryAll and
                ' by the export file name.
                strAY = frmReport.cboAY.Text
                Me.Text = "TaxPro IT - Tax Details Report for AY " & strAY.ToString & ""
                lblLoadData.Visible = True
                SpreadForTaxSummaryAll()
                ' LoadTaxSummaryAll is an Async Sub, so the wait cursor only covers the part of it
                ' that runs before its first Await; the cursor is restored while the rows are
                ' still being fetched.
                Me.Cursor = Cursors.WaitCursor
                LoadTaxSummaryAll()
                Me.Cursor = Cursors.Default
                Label2.Visible = False
            Case "TaxDetailsReport-Assessee"
                Me.Text = "TaxPro IT - Tax Summary Details"
                cboSortBy.Visible = False
                ' Single-assessee mode: rows are income heads and each year becomes a column, all
                ' filled at once by SpreadForTaxSummaryAssessee.
                SpreadForTaxSummaryAssessee()
                Label2.Visible = False
            ' The two log modes bind their tables directly and show the From/To boxes and btnOK
            ' that filter on the date column.
            Case "TaxProLog"
                Me.Text = "TaxPro IT - Deleted Assessee Log."
                cboSortBy.Visible = False
                DeletedAssesseeLog()
            Case "TaxProWorkOnLog"
                Me.Text = "TaxPro IT - Deleted Assessee Log."
                cboSortBy.Visible = False
                WorkOnLog()
            ' The mail log has no date filter, so MailSentLog hides those controls.
            Case "TaxProSendMail"
                Me.Text = "TaxPro IT - Send Mail Report."
                cboSortBy.Visible = False
                MailSentLog()
            ' No rows are loaded in this case; the list comes from cboAdvAY_SelectedIndexChanged,
            ' which clears the sheet and calls LoadAdvTaxPayableList whenever the year selection
            ' changes.
            Case "Advance Tax Paid"
                Me.Text = "TaxPro IT - Previous Year's Advance Tax Paid Assessee List"
                cboSortBy.Visible = False
                cboAdvAY.Visible = True
                lblAdvPaid.Visible = True
                cboAdvAY.Items.AddRange(strAYList)
                ' This caption uses strAY; LoadAdvTaxPayableList rewrites it with the year
                ' actually chosen in cboAdvAY.
                Label1.Text = "Advance Tax Paid during AY : " & strAY.ToString & ""
                cboSortBy.Visible = False
                cboAdvAY.Text = frmAssesseeIndex.cboAY.Text
                Label1.Location = New System.Drawing.Point(589, 46)
                SpreadAdvTaxPaidReport()
            Case "Bank Detail"
                Me.Text = "TaxPro IT - Bank Detail list."
                cboSortBy.Visible = False
                cboAdvAY.Visible = False
                SpreadBankDetails()
            Case Else

        End Select
        ' Applied after the chosen mode's setup; for the modes that load asynchronously it runs
        ' before their rows arrive.
        SetSpreadAlternatingRowColor(sprMasterInfoReport_Sheet1)
PROC_EXIT:
        Exit Sub
' A runtime error anywhere in the setup above is logged under this method's name and reported, and
' the load ends at PROC_EXIT with whatever part of the layout was already applied.
PROC_ERR:
        ClsError.LogError("frmReportAssesseeInfo - frmAssesseeInfoReport_Load")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Returns the user to frmReport when this form closes, except in the two log modes named here,
    ''' which leave frmReport as it was.
    ''' </summary>
    Private Sub frmReportAssesseeInfo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If lblReport1.Text = "TaxProLog" Or lblReport1.Text = "TaxProSendMail" Then Exit Sub
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    ''' <summary>
    ''' Only renames columns 16 through 25; columns below 16 are not labelled here. Other handlers
    ''' depend on these positions: 18 is the password column masked in LoadMasterInfo, 21 starts the
    ''' Aadhaar action on double-click, and 22 gets an auto-filter in the Load handler.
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
    ''' Shows the deleted-assessee log newest first. Column 3 holds the date and time because
    ''' btnOK_Click filters on that column, and column 2 holds the assessee name because
    ''' PicPanSearch_Click searches only that column in this mode.
    ''' </summary>
    Private Sub DeletedAssesseeLog()
        sprMasterInfoReport_Sheet1.ColumnCount = 6
        Label2.Visible = False
        Label1.Visible = False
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
        ' SQL Server returns strDateTime as stored; the MySQL branch formats it as text with the
        ' day first, a 12-hour clock and an AM/PM marker.
        If blnIsMySql = False Then
            strSql = "Select UserName,PCName,DeletedAssesseeName,strDateTime,WorkStatus From TaxProLog order by strDateTime desc;"
        Else
            strSql = "Select UserName, PCName, DeletedAssesseeName, date_format(strDateTime,'%d/%m/%Y %h:%i:%s %p') as strDateTime, WorkStatus From TaxProLog order by strDateTime desc;"
        End If
        ' Binding replaces any earlier rows in the sheet; widths and sort flags are set after
        ' binding.
        Dim MasterInfo As DataTable = GetTable(strSql)
        sprMasterInfoReport_Sheet1.DataSource = MasterInfo
        sprMasterInfoReport_Sheet1.Columns(0).Width = 150
        sprMasterInfoReport_Sheet1.Columns(1).Width = 200
        sprMasterInfoReport_Sheet1.Columns(2).Width = 300
        sprMasterInfoReport_Sheet1.Columns(3).Width = 150
        sprMasterInfoReport_Sheet1.Columns(4).Width = 100
        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoSort = False
        sprMasterInfoReport_Sheet1.Columns(3).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(4).AllowAutoSort = False
        sprMasterInfoReport_Sheet1.Columns(2).AllowAutoFilter = True
    End Sub

    ''' <summary>
    ''' Lists work entries for the year in strAY with their assessee names, newest first, in three
    ''' columns.
    ''' </summary>
    Private Sub WorkOnLog()
        sprMasterInfoReport_Sheet1.ColumnCount = 3
        ' Column 2 gets a date cell type with a day/month/year date and a 12-hour time.
        ' DateTimeFormat is set to UserDefined twice, once here and once below with its full name,
        ' and both assignments give the same result.
        Dim dateCellType As DateTimeCellType = New DateTimeCellType()
        dateCellType.DateTimeFormat = DateTimeFormat.UserDefined

        dateCellType.CalendarDayFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ' Set color of days of previous or next month in Calendar to Gray 
        dateCellType.CalendarSurroundingDaysColor = SystemColors.GrayText
        dateCellType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        dateCellType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        dateCellType.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        dateCellType.EditorValue = FarPoint.Win.Spread.CellType.DateTimeEditorValue.DateTime
        dateCellType.TimeDefault = Date.Today
        dateCellType.UserDefinedFormat = "dd/MM/yyyy hh:mm tt"
        sprMasterInfoReport_Sheet1.Columns(2).CellType = dateCellType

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

        ' Turned off so that binding the table does not assign its own cell types over the date
        ' cell type set on column 2.
        sprMasterInfoReport_Sheet1.DataAutoCellTypes = False
        ' WorkDate is converted from text on both back ends: SQL Server style 103 reads it as
        ' day/month/year, and the MySQL pattern expects day/month/year followed by a 24-hour time.
        ' Single quotes in strAY are doubled so they cannot end the literal.
        If blnIsMySql = False Then
            strSql = "select A.AssesseeName,B.WorkDesc,Convert(Datetime, b.WorkDate, 103) As WorkDate from Assesseeinfo A join WorkDoneOn B on A.Assesseeno=B.AssesseeNo and AY='" & Replace(strAY, "'", "''") & "' order by B.WorkDate desc;"
        Else
            strSql = "select A.AssesseeName,B.WorkDesc,STR_TO_DATE( WorkDate,'%d/%m/%Y %T') as WorkDate from Assesseeinfo A join WorkDoneOn B on A.Assesseeno=B.AssesseeNo and AY='" & Replace(strAY, "'", "''") & "' order by B.WorkDate desc;"
        End If

        Dim MasterInfo As DataTable = GetTable(strSql)
        sprMasterInfoReport_Sheet1.DataSource = MasterInfo
        sprMasterInfoReport_Sheet1.Columns(0).Width = 150
        sprMasterInfoReport_Sheet1.Columns(1).Width = 200
        sprMasterInfoReport_Sheet1.Columns(2).Width = 300

        sprMasterInfoReport_Sheet1.Columns(0).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(2).AllowAutoFilter = True
        sprMasterInfoReport_Sheet1.Columns(2).AllowAutoSort = True
    End Sub

    ''' <summary>
    ''' Shows the mail-sent log in eight columns, ordered by SrNo descending so the highest serial
    ''' number comes first.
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
        strSql = "Select AssesseeName,PAN,MailSubject,MailFrom,MailTo,MailDate,PCLogin,PCName From SendMailLog order by SrNo desc"
        Dim MasterInfo As DataTable = GetTable(strSql)
        sprMasterInfoReport_Sheet1.DataSource = MasterInfo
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
    ''' Lists bank accounts from two tables for all assessees, sorted by name descending, and binds
    ''' them to six grid columns.
    ''' </summary>
    Private Sub SpreadBankDetails()
        sprMasterInfoReport_Sheet1.GrayAreaBackColor = Color.Transparent
        sprMasterInfoReport_Sheet1.SheetCornerStyle.BackColor = Color.Transparent
        cboSortBy.Visible = False

        ' Makes 23 columns visible with blank headings, so only the headings set after binding
        ' show.
        For i As Integer = 0 To 22
            sprMasterInfoReport_Sheet1.SetColumnVisible(i, True)
            sprMasterInfoReport_Sheet1.Columns(i - 1).Width = 120
            sprMasterInfoReport_Sheet1.Columns(i).Label = ""
        Next
        ' The inner UNION merges accounts from SchBBank, which has no branch address and so
        ' supplies null, with Bank, whose IFSCCode is renamed IFSC, into one column set. UNION
        ' drops rows that are identical in every column. The RIGHT JOIN keeps every account row,
        ' and an account whose AssesseeNo has no AssesseeInfo row shows an empty name and PAN.
        strSql = "Select X.AssesseeName,X.PAN,Y.BankName,Y.BranchAddress,Y.IFSC,Y.AccountNumber From AssesseeInfo X Right Join (SELECT AssesseeNo, BankName ,IFSC ,AccountNumber ,null as BranchAddress FROM SchBBank UNION SELECT AssesseeNo, BankName ,IFSCCode AS IFSC ,AccountNumber ,BranchAddress FROM Bank) Y on X.AssesseeNo=Y.AssesseeNo"
        Dim table = GetTable(strSql)
        ' Sorting happens in memory through a DataView and ToTable, so the query needs no ORDER BY
        ' and the bound table is already in descending name order.
        Dim dview As DataView = New DataView(table)
        dview.Sort = "AssesseeName DESC"
        table = dview.ToTable

        sprMasterInfoReport_Sheet1.DataAutoHeadings = True
        sprMasterInfoReport_Sheet1.DataSource = table

        sprMasterInfoReport_Sheet1.Columns(0).Label = "Assessee Name"
        ' BindDataColumn pins grid columns 0 to 5 to named fields, so the display order does not
        ' depend on the field order in the query.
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
    ''' Prepares the layout for the advance-tax list filled by LoadAdvTaxPayableList: columns 9 to
    ''' 24 are hidden, and columns 1 to 8 get widths, alignment and labels.
    ''' </summary>
    Private Sub SpreadAdvTaxPaidReport()
        For i As Integer = 9 To 24
            sprMasterInfoReport_Sheet1.SetColumnVisible(i, False)
            ' i - 5 walks columns 4 to 19 and blanks their labels. Columns 4 to 8 are relabelled
            ' below, so those statements must stay after this loop.
            sprMasterInfoReport_Sheet1.Columns(i - 5).Label = ""
        Next

        ' Columns 2 to 5 are right aligned and the amount columns 6 to 8 are centred;
        ' LoadAdvTaxPayableList writes numeric values into 6 to 8.
        sprMasterInfoReport_Sheet1.Columns(2).HorizontalAlignment = CellHorizontalAlignment.Right
        sprMasterInfoReport_Sheet1.Columns(3).HorizontalAlignment = CellHorizontalAlignment.Right
        sprMasterInfoReport_Sheet1.Columns(4).HorizontalAlignment = CellHorizontalAlignment.Right
        sprMasterInfoReport_Sheet1.Columns(5).HorizontalAlignment = CellHorizontalAlignment.Right
        sprMasterInfoReport_Sheet1.Columns(6).HorizontalAlignment = CellHorizontalAlignment.Center
        sprMasterInfoReport_Sheet1.Columns(7).HorizontalAlignment = CellHorizontalAlignment.Center
        sprMasterInfoReport_Sheet1.Columns(8).HorizontalAlignment = CellHorizontalAlignment.Center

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
    ''' Widens the 28-column sheet for the all-assessee tax summary. AddColumns inserts 11 columns
    ''' at index 27, giving 39 columns numbered 0 to 38, which is why the labels run to column 38.
    ''' </summary>
    Private Sub SpreadForTaxSummaryAll()
        ' A short-date cell type with a slash separator, used for the DOB in column 4.
        Dim cellType As New DateTimeCellType()
        cellType.DateSeparator = "/"
        cellType.DateTimeFormat = DateTimeFormat.ShortDate

        sprMasterInfoReport_Sheet1.AddColumns(27, 11)

        ' Columns 4 to 36 get a common width and centred text; columns 37 and 38 keep their
        ' defaults.
        For I As Integer = 4 To 36
            sprMasterInfoReport_Sheet1.Columns(I).Width = 100
            sprMasterInfoReport_Sheet1.Columns(I).HorizontalAlignment = CellHorizontalAlignment.Center
        Next
        sprMasterInfoReport_Sheet1.Columns(3).Label = "Status"

        sprMasterInfoReport_Sheet1.Columns(4).Label = "DOB"
        sprMasterInfoReport_Sheet1.Columns(4).CellType = cellType

        sprMasterInfoReport_Sheet1.Columns(5).Label = "Group"
        sprMasterInfoReport_Sheet1.Columns(6).Label = "Salary"
        sprMasterInfoReport_Sheet1.Columns(7).Label = "HouseProperty"
        sprMasterInfoReport_Sheet1.Columns(7).AllowAutoFilter = True

        ' The first pass of LoadTaxSummaryAll leaves column 8 empty, and its second pass fills it
        ' from BookAccountDetails.
        sprMasterInfoReport_Sheet1.Columns(8).Label = "TotaLTurnover(44AD/44ADA)"
        sprMasterInfoReport_Sheet1.Columns(9).Label = "Business/Profession"
        sprMasterInfoReport_Sheet1.Columns(9).AllowAutoSort = True
        sprMasterInfoReport_Sheet1.Columns(10).Label = "STCG"
        sprMasterInfoReport_Sheet1.Columns(11).Label = "LTCG"
        sprMasterInfoReport_Sheet1.Columns(12).Label = "Other Sources"
        sprMasterInfoReport_Sheet1.Columns(13).Label = "Speculation Business"
        sprMasterInfoReport_Sheet1.Columns(14).Label = "Casual Income"
        sprMasterInfoReport_Sheet1.Columns(15).Label = "Owing RaceHorses"
        sprMasterInfoReport_Sheet1.Columns(16).Label = "Clubbing Income"
        sprMasterInfoReport_Sheet1.Columns(17).Label = "Deduction"
        sprMasterInfoReport_Sheet1.Columns(18).Label = "Income After Set Off"
        sprMasterInfoReport_Sheet1.Columns(19).Label = "LTCG After Set Off"
        sprMasterInfoReport_Sheet1.Columns(20).Label = "Agricultural Income"
        sprMasterInfoReport_Sheet1.Columns(21).Label = "Tax On Total Income"
        sprMasterInfoReport_Sheet1.Columns(22).Label = "Tax On LTCG"
        sprMasterInfoReport_Sheet1.Columns(23).Label = "Rebate under 87A"
        sprMasterInfoReport_Sheet1.Columns(24).Label = "Tax After Rebate"
        sprMasterInfoReport_Sheet1.Columns(25).Label = "Surcharge"
        sprMasterInfoReport_Sheet1.Columns(26).Label = "Tax Plus Cess"
        sprMasterInfoReport_Sheet1.Columns(27).Label = "Relief"
        sprMasterInfoReport_Sheet1.Columns(28).Label = "Tax Afer Relief"
        sprMasterInfoReport_Sheet1.Columns(29).Label = "TDS/TCS"
        sprMasterInfoReport_Sheet1.Columns(30).Label = "Tax After TDS/TCS"
        sprMasterInfoReport_Sheet1.Columns(31).Label = "Advance Tax"
        sprMasterInfoReport_Sheet1.Columns(32).Label = "Net Tax Payable"
        sprMasterInfoReport_Sheet1.Columns(33).Label = "SA Tax Payable"
        sprMasterInfoReport_Sheet1.Columns(34).Label = "SA Tax Paid"
        sprMasterInfoReport_Sheet1.Columns(35).Label = "Balance tax Payable"
        ' LoadTaxSummaryAll writes values only up to column 35, so columns 36 to 38 stay empty in
        ' this report.
        sprMasterInfoReport_Sheet1.Columns(36).Label = "Ack No"
        sprMasterInfoReport_Sheet1.Columns(37).Label = "Date"
        sprMasterInfoReport_Sheet1.Columns(38).Label = "ITR Form No"
    End Sub

    ''' <summary>
    ''' Builds a transposed summary for one assessee. Column 1 of rows 0 to 26 holds fixed income
    ''' and tax heads, and each TaxDetails row for intAssesseeNo becomes one column from column 2
    ''' on.
    ''' </summary>
    Private Sub SpreadForTaxSummaryAssessee()
        sprMasterInfoReport_Sheet1.Cells(0, 1).Text = "Salary"
        sprMasterInfoReport_Sheet1.Cells(1, 1).Text = "House Property"
        sprMasterInfoReport_Sheet1.Cells(2, 1).Text = "Business"
        sprMasterInfoReport_Sheet1.Cells(3, 1).Text = "STCG"
        sprMasterInfoReport_Sheet1.Cells(4, 1).Text = "OtherSources"
        sprMasterInfoReport_Sheet1.Cells(5, 1).Text = "Speculation Income"
        sprMasterInfoReport_Sheet1.Cells(6, 1).Text = "Casual Income"
        sprMasterInfoReport_Sheet1.Cells(7, 1).Text = "Owing Race Horses"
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
        ' The name comes from the assessee form's text boxes, not from the query below.
        Label1.Text = "Assessee Name - " & frmAssesseeIndex.txtFirstName.Text & " " & frmAssesseeIndex.txtLastName.Text
        sprMasterInfoReport_Sheet1.SetColumnVisible(1, True)
        sprMasterInfoReport_Sheet1.Columns(1).Label = "Income Head"
        sprMasterInfoReport_Sheet1.Columns(1).AllowAutoSort = False
        ' Every column from 2 up is hidden and cleared first, so only as many columns reappear as
        ' there are years in the result. With three years, columns 2, 3 and 4 are shown and the
        ' rest stay hidden.
        For i As Integer = 2 To sprMasterInfoReport_Sheet1.ColumnCount - 1
            sprMasterInfoReport_Sheet1.SetColumnVisible(i, False)
            sprMasterInfoReport_Sheet1.Columns(i).Width = 120
            sprMasterInfoReport_Sheet1.Columns(i).Label = ""
            sprMasterInfoReport_Sheet1.Columns(i).AllowAutoFilter = False
            sprMasterInfoReport_Sheet1.Columns(i).AllowAutoSort = False
        Next
        ' intAssesseeNo is numeric and is concatenated without quotes. Ordering by AY descending
        ' puts the latest year in column 2 and older years to its right.
        strSql = "SELECT * FROM TaxDetails WHERE AssesseeNo =" & intAssesseeNo.ToString & "  order by AY desc "
        Dim dt As DataTable = GetTable(strSql)
        For i As Integer = 0 To dt.Rows.Count - 1
            sprMasterInfoReport_Sheet1.Columns(i + 2).Visible = True
            sprMasterInfoReport_Sheet1.ColumnHeader.Columns(i + 2).Label = dt.Rows(i).Item("AY").ToString
            sprMasterInfoReport_Sheet1.Columns(i + 2).HorizontalAlignment = CellHorizontalAlignment.Center
            ' Val turns each stored value into a number and gives 0 for null, empty or non-numeric
            ' text, so missing fields show as 0 rather than blank.
            sprMasterInfoReport_Sheet1.Cells(0, i + 2).Value = Val(dt.Rows(i).Item("SalIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(1, i + 2).Value = Val(dt.Rows(i).Item("HPIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(2, i + 2).Value = Val(dt.Rows(i).Item("BussIncome").ToString)
            ' Row 3 adds three short-term fields and row 11 below adds two long-term fields; for
            ' example 1000, 2000 and 0 give 3000.
            sprMasterInfoReport_Sheet1.Cells(3, i + 2).Value = Val(dt.Rows(i).Item("STCG111A").ToString) + Val(dt.Rows(i).Item("STCG30").ToString) + Val(dt.Rows(i).Item("STCGOther").ToString)
            sprMasterInfoReport_Sheet1.Cells(4, i + 2).Value = Val(dt.Rows(i).Item("OthIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(5, i + 2).Value = Val(dt.Rows(i).Item("SpeculationProfit").ToString)
            sprMasterInfoReport_Sheet1.Cells(6, i + 2).Value = Val(dt.Rows(i).Item("CasualIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(7, i + 2).Value = Val(dt.Rows(i).Item("RaceHorsesProfit").ToString)
            sprMasterInfoReport_Sheet1.Cells(8, i + 2).Value = Val(dt.Rows(i).Item("ClubbingIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(9, i + 2).Value = Val(dt.Rows(i).Item("Deduction").ToString)
            sprMasterInfoReport_Sheet1.Cells(10, i + 2).Value = Val(dt.Rows(i).Item("IncomeAfterSetOff").ToString)
            sprMasterInfoReport_Sheet1.Cells(11, i + 2).Value = Val(dt.Rows(i).Item("LTCG10").ToString) + Val(dt.Rows(i).Item("LTCG20").ToString)
            sprMasterInfoReport_Sheet1.Cells(12, i + 2).Value = Val(dt.Rows(i).Item("AgriIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(13, i + 2).Value = Val(dt.Rows(i).Item("TaxOnTotalIncome").ToString)
            sprMasterInfoReport_Sheet1.Cells(14, i + 2).Value = Val(dt.Rows(i).Item("LTCGTax").ToString)
            sprMasterInfoReport_Sheet1.Cells(15, i + 2).Value = Val(dt.Rows(i).Item("Rebate88E").ToString)
            sprMasterInfoReport_Sheet1.Cells(16, i + 2).Value = Val(dt.Rows(i).Item("TaxAfterRebate").ToString)
            sprMasterInfoReport_Sheet1.Cells(17, i + 2).Value = Val(dt.Rows(i).Item("TaxPlusCess").ToString)
            sprMasterInfoReport_Sheet1.Cells(18, i + 2).Value = Val(dt.Rows(i).Item("Relief").ToString)
            sprMasterInfoReport_Sheet1.Cells(19, i + 2).Value = Val(dt.Rows(i).Item("TaxAftRelief").ToString)
            sprMasterInfoReport_Sheet1.Cells(20, i + 2).Value = Val(dt.Rows(i).Item("TDSTCS").ToString)
            sprMasterInfoReport_Sheet1.Cells(21, i + 2).Value = Val(dt.Rows(i).Item("TaxAfterTDS").ToString)
            sprMasterInfoReport_Sheet1.Cells(22, i + 2).Value = Val(dt.Rows(i).Item("AdvTaxPaid").ToString)
            sprMasterInfoReport_Sheet1.Cells(23, i + 2).Value = Val(dt.Rows(i).Item("NetTaxPayable").ToString)
            sprMasterInfoReport_Sheet1.Cells(24, i + 2).Value = Val(dt.Rows(i).Item("SAPayable").ToString)
            sprMasterInfoReport_Sheet1.Cells(25, i + 2).Value = Val(dt.Rows(i).Item("SAPaid").ToString)
            sprMasterInfoReport_Sheet1.Cells(26, i + 2).Value = Val(dt.Rows(i).Item("TaxOrRefund").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Applies the filter chosen in cboSortBy to the tax details report by hiding rows, then
    ''' renumbers the row headers. Indices 0, 2 and 3 only reveal txtTaxAfterTDS, whose TextChanged
    ''' handler does the filtering; any text already in that box is not reapplied here.
    ''' </summary>
    Private Sub cboSortBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSortBy.SelectedIndexChanged
        On Error GoTo PROC_ERR
        Dim j As Short = 1
        Dim i As Integer
        Dim n As Short
        Dim p, Q As Integer
        Dim strSelText As String = ""
        Dim ReportName As String
        ReportName = lblReport1.Text
        ' Hidden on every change, so it stays visible only for the threshold filters.
        txtTaxAfterTDS.Visible = False
        Select Case ReportName
            Case "TaxDetailsReport"
                Select Case cboSortBy.SelectedIndex
                    Case 0, 2
                        txtTaxAfterTDS.Visible = True
                    Case 1
                        ' Index 1 keeps rows whose column 30 is positive. The loop stops at
                        ' NonEmptyRowCount, so spare blank rows at the bottom are never touched.
                        For i = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                            If Val(sprMasterInfoReport_Sheet1.Cells(i, 30).Value) > 0 Then
                                sprMasterInfoReport_Sheet1.Rows(i).Visible = True
                            Else
                                sprMasterInfoReport_Sheet1.Rows(i).Visible = False
                            End If
                        Next
                    Case 3
                        txtTaxAfterTDS.Visible = True
                    Case 4
                        ' Index 4 keeps a row when any of columns 6 to 14 or column 18 is
                        ' non-zero, negative amounts included.
                        For n = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                            If Val(sprMasterInfoReport_Sheet1.Cells(n, 6).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 7).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 8).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 9).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 10).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 11).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 12).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 13).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 14).Value) <> 0 Or Val(sprMasterInfoReport_Sheet1.Cells(n, 18).Value) <> 0 Then
                                sprMasterInfoReport_Sheet1.Rows(n).Visible = True
                            Else
                                sprMasterInfoReport_Sheet1.Rows(n).Visible = False
                            End If
                        Next
                    Case 5
                        ' Index 5 keeps rows where column 9 or column 10 is positive.
                        For Q = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                            If Val(sprMasterInfoReport_Sheet1.Cells(Q, 9).Value) > 0 Or Val(sprMasterInfoReport_Sheet1.Cells(Q, 10).Value) > 0 Then
                                sprMasterInfoReport_Sheet1.Rows(Q).Visible = True
                            Else
                                sprMasterInfoReport_Sheet1.Rows(Q).Visible = False
                            End If
                        Next
                End Select
        End Select

        ' Numbers the visible rows 1, 2, 3 in order. If rows 0, 2 and 3 are visible they get 1, 2
        ' and 3, and hidden row 1 keeps its old header text. For any report other than
        ' TaxDetailsReport only this renumbering runs.
        For p = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
            If sprMasterInfoReport_Sheet1.Rows(p).Visible = True Then
                sprMasterInfoReport_Sheet1.RowHeader.Cells(p, 0).Text = j
                j = j + 1
            End If
        Next

PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmReportAssesseeInfo - cboSortBy_SelectedIndexChanged")
        ClsError.ReportErrors()
        Resume PROC_EXIT

    End Sub

    ''' <summary>
    ''' Saves the active sheet under a name ending in .xls. The suggested name depends on the report
    ''' mode and is left empty for modes not listed.
    ''' </summary>
    Private Sub btnExportReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportReport.Click
        On Error GoTo PROC_ERR

        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex 2 selects All files, so the dialog adds no extension, and .xls is appended
        ' after the dialog returns.
        SaveFileDialog1.FilterIndex = 2
        SaveFileDialog1.RestoreDirectory = True
        If lblReport1.Text = "AssesseeDetailsReport" Then
            SaveFileDialog1.FileName = "Master Information Report AY-" & strAY.ToString
        ElseIf lblReport1.Text = "TaxDetailsReport" Then
            SaveFileDialog1.FileName = "Tax Details Report AY " & strAY.ToString
        ElseIf lblReport1.Text = "TaxDetailsReport-Assessee" Then
            SaveFileDialog1.FileName = "TaxDetailsReport-Assessee"
        ElseIf lblReport1.Text = "Advance Tax Paid" Then
            SaveFileDialog1.FileName = "AdvanceTax Paid"
        End If
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The file content is the HTML written by SaveHtml, whatever the extension.
            sprMasterInfoReport.ActiveSheet.SaveHtml(SaveFileDialog1.FileName & ".xls")
            ShowMessage("File Exported Successfully.")
        End If
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmReportAssesseeInfo - btnExportReport_Click")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub
    ''' <summary>
    ''' The same export as btnExportReport_Click, for any sheet passed in and with a fixed suggested
    ''' file name.
    ''' </summary>
    Private Sub SprPri(ByRef sprSheet As SheetView)

        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 2
        SaveFileDialog1.RestoreDirectory = True
        SaveFileDialog1.FileName = "Service Tax Computation"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim FileName As String = SaveFileDialog1.FileName & ".xls"
            sprSheet.SaveHtml(FileName)
            ShowMessage("File Exported Successfully.")
        End If
    End Sub
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        PrintSpr(sprMasterInfoReport, "", "TaxPro IT")
    End Sub
    ''' <summary>
    ''' Close raises FormClosed, whose handler makes the same frmReport check, and the lines after
    ''' Close still run in this handler.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        If lblReport1.Text = "TaxProLog" Or lblReport1.Text = "TaxProSendMail" Then Exit Sub
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Prints the sheet at index 0 directly, without the preview step.
        Me.sprMasterInfoReport.PrintSheet(0)
    End Sub
    ''' <summary>
    ''' Records the column-0 text of each row the user edits. The check is a substring test on the
    ''' whole list, so when strAssID already holds 12, an edit on a row whose column 0 is 1 is not
    ''' appended.
    ''' </summary>
    Private Sub sprMasterInfoReport_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprMasterInfoReport.EditChange
        If strAssID.Contains(sprMasterInfoReport_Sheet1.Cells(e.Row, 0).Text) Then Exit Sub
        If strAssID = "" Then
            strAssID = sprMasterInfoReport_Sheet1.Cells(e.Row, 0).Text
        Else
            strAssID = strAssID & "," & sprMasterInfoReport_Sheet1.Cells(e.Row, 0).Text
        End If
    End Sub

    ''' <summary>
    ''' A right-click opens the column menu at the mouse position, given in the grid's own
    ''' coordinates.
    ''' </summary>
    Private Sub sprMasterInfoReport_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprMasterInfoReport.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip1.Show(CType(sprMasterInfoReport, Control), e.X, e.Y)
        End If
    End Sub

    Private Sub HideColumnToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HideColumnToolStripMenuItem.Click
        ' Hides the column that holds the active cell.
        sprMasterInfoReport_Sheet1.Columns(sprMasterInfoReport_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    Private Sub DisplayAllHiddenColToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayAllHiddenColToolStripMenuItem.Click
        ' Shows every column, including those that SpreadAdvTaxPaidReport and
        ' SpreadForTaxSummaryAssessee hid on purpose.
        For i As Integer = 0 To sprMasterInfoReport_Sheet1.ColumnCount - 1
            sprMasterInfoReport_Sheet1.Columns(i).Visible = True
        Next
    End Sub

    ''' <summary>
    ''' ClearRange with True clears only the data in the used area and leaves formatting and the row
    ''' count. The list for the newly chosen year is then written from row 0.
    ''' </summary>
    Private Sub cboAdvAY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAdvAY.SelectedIndexChanged
        sprMasterInfoReport_Sheet1.ClearRange(0, 0, sprMasterInfoReport_Sheet1.NonEmptyRowCount, sprMasterInfoReport_Sheet1.NonEmptyColumnCount, True)
        LoadAdvTaxPayableList()
    End Sub

    ''' <summary>
    ''' Threshold filter for cboSortBy indices 0, 2 and 3, re-run on every keystroke. Index 2 keeps
    ''' rows whose column 17 is at least the entered number, index 3 keeps rows at or below it, and
    ''' any other index compares column 29. Val reads an empty box as 0. With 50000 typed, a row
    ''' holding 60000 stays visible under index 2 and is hidden under index 3. Row headers are not
    ''' renumbered here.
    ''' </summary>
    Private Sub txtTaxAfterTDS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxAfterTDS.TextChanged
        If cboSortBy.SelectedIndex = 2 Then
            For p As Integer = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If Val(sprMasterInfoReport_Sheet1.Cells(p, 17).Value) >= Val(txtTaxAfterTDS.Text) Then
                    sprMasterInfoReport_Sheet1.Rows(p).Visible = True
                Else
                    sprMasterInfoReport_Sheet1.Rows(p).Visible = False
                End If
            Next
        ElseIf cboSortBy.SelectedIndex = 3 Then
            For p As Integer = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If Val(sprMasterInfoReport_Sheet1.Cells(p, 17).Value) <= Val(txtTaxAfterTDS.Text) Then
                    sprMasterInfoReport_Sheet1.Rows(p).Visible = True
                Else
                    sprMasterInfoReport_Sheet1.Rows(p).Visible = False
                End If
            Next
        Else
            For p As Integer = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If Val(sprMasterInfoReport_Sheet1.Cells(p, 29).Value) >= Val(txtTaxAfterTDS.Text) Then
                    sprMasterInfoReport_Sheet1.Rows(p).Visible = True
                Else
                    sprMasterInfoReport_Sheet1.Rows(p).Visible = False
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The hover and leave handlers of the four buttons pass the button to the shared
    ''' MouseHoverEvent and MouseLeaveEvent helpers; the Load handler calls MouseLeaveEvent once per
    ''' button so each starts in the leave state.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnExportReport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportReport.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnExportReport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportReport.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnPreview_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnPrint_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Splits the recorded IDs and builds new rows from grid cells. The select with AssesseeNo = -1
    ''' returns an empty result, used only for its column schema, so NewRow has the fields the
    ''' assignments below need.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim arrAssID() As String = strAssID.Split(",")
        Dim dtTable As New DataTable
        strSql = "Select * from AsseseeInfo Where AssesseeNo=" & -1
        dtTable = GetTable(strSql)
        Dim dr As DataRow
        ' Each new row copies fixed grid columns into named fields: 2 PAN, 3 file number, 4 group,
        ' 5 status, 6 office name, 7 to 12 address and pin, 13 mobile, 14 phone, 15 birth date, 16
        ' and 17 the mail fields, 18 the e-filing password, 21 ward and 23 TAN.
        For i As Short = 0 To arrAssID.Length
            dr = dtTable.NewRow
            dr.Item("PAN") = sprMasterInfoReport_Sheet1.Cells(i, 2).Text
            dr.Item("TAN") = sprMasterInfoReport_Sheet1.Cells(i, 23).Text
            dr.Item("OfficeName") = sprMasterInfoReport_Sheet1.Cells(i, 6).Text
            dr.Item("DOB") = sprMasterInfoReport_Sheet1.Cells(i, 15).Text
            dr.Item("PAFlat") = sprMasterInfoReport_Sheet1.Cells(i, 7).Text
            dr.Item("PAPremises") = sprMasterInfoReport_Sheet1.Cells(i, 8).Text
            dr.Item("PARoad") = sprMasterInfoReport_Sheet1.Cells(i, 9).Text
            dr.Item("PAArea") = sprMasterInfoReport_Sheet1.Cells(i, 10).Text
            dr.Item("PATown") = sprMasterInfoReport_Sheet1.Cells(i, 11).Text
            dr.Item("PAPin") = sprMasterInfoReport_Sheet1.Cells(i, 12).Text
            dr.Item("PAPhone") = sprMasterInfoReport_Sheet1.Cells(i, 14).Text
            dr.Item("PAMobileNo") = sprMasterInfoReport_Sheet1.Cells(i, 13).Text
            dr.Item("eFileMail") = sprMasterInfoReport_Sheet1.Cells(i, 17).Text
            dr.Item("eMail2") = sprMasterInfoReport_Sheet1.Cells(i, 16).Text
            dr.Item("Assessee_Group") = sprMasterInfoReport_Sheet1.Cells(i, 4).Text
            dr.Item("eFilePwd") = sprMasterInfoReport_Sheet1.Cells(i, 18).Text
            dr.Item("File_No") = sprMasterInfoReport_Sheet1.Cells(i, 3).Text
            dr.Item("Ward") = sprMasterInfoReport_Sheet1.Cells(i, 21).Text
            If sprMasterInfoReport_Sheet1.Cells(i, 5).Text = "Individual" Then
                dr.Item("status") = "Individual"
            Else
                dr.Item("status") = sprMasterInfoReport_Sheet1.Cells(i, 5).Text
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills columns 1 to 8 with assessees whose advance tax paid for the year in cboAdvAY is above
    ''' zero. The 2015-16 entry loads nothing and leaves the sheet as the caller cleared it.
    ''' </summary>
    Sub LoadAdvTaxPayableList()
        On Error GoTo PROC_ERR
        Dim dtTable As New DataTable
        Dim strEFileMail As String = ""
        Dim dtTablePAN As New DataTable()
        If cboAdvAY.Text = "2015-16" Then Exit Sub
        Dim dt As New DataTable
        Dim prevCurAY As String = Microsoft.VisualBasic.Left(cboAdvAY.Text, 4)
        Dim prevCurAYShort As String = Microsoft.VisualBasic.Right(cboAdvAY.Text, 2)
        Dim currAY As String = cboAdvAY.Text
        Label1.Text = "Advance Tax Paid during AY : " & cboAdvAY.Text
        ' Single quotes in the year are doubled, and only rows with B.AdvTaxPaid > 0 come back.
        strSql = "Select A.AssesseeName,A.PAN,A.FatherName,A.eFileMail,A.PAMobileNo,B.TaxAfterTDS,B.AdvTaxPaid,B.SAPayable From AssesseeInfo A Inner Join TaxDetails B ON A.AssesseeNo=B.AssesseeNo Where AY='" & Replace(currAY, "'", "''") & "' AND B.AdvTaxPaid > 0"
        dt = GetTable(strSql)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Grows the sheet one row at a time, so a spare row always follows the last written
            ' one. With RowCount 10, writing index 9 first raises it to 11.
            If Not i < sprMasterInfoReport_Sheet1.RowCount - 1 Then
                sprMasterInfoReport_Sheet1.RowCount += 1
            End If
            ' IIf evaluates both of its arguments. A database null becomes empty text here, and in
            ' the numeric columns below it becomes 0 before Val.
            sprMasterInfoReport_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("AssesseeName")), "", dt.Rows(i).Item("AssesseeName"))
            sprMasterInfoReport_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
            sprMasterInfoReport_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("FatherName")), "", dt.Rows(i).Item("FatherName"))
            sprMasterInfoReport_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("eFileMail")), "", dt.Rows(i).Item("eFileMail"))
            sprMasterInfoReport_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("PAMobileNo")), "", dt.Rows(i).Item("PAMobileNo"))

            ' Amounts are stored as numeric values, so the centred columns 6 to 8 hold numbers
            ' rather than text.
            sprMasterInfoReport_Sheet1.Cells(i, 6).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("TaxAfterTDS")), 0, dt.Rows(i).Item("TaxAfterTDS")))
            sprMasterInfoReport_Sheet1.Cells(i, 7).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AdvTaxPaid")), 0, dt.Rows(i).Item("AdvTaxPaid")))
            sprMasterInfoReport_Sheet1.Cells(i, 8).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("SAPayable")), 0, dt.Rows(i).Item("SAPayable")))
        Next
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmReportAssesseeInfo - loadAdvTaxPayableList")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Keeps rows whose column 3 date lies after the From date and on or before the To date.
    ''' DateDiff returns the second date minus the first. With From on day 10 and To on day 20 of a
    ''' month, a row on day 10 is hidden and days 11 to 20 are shown. The text is converted to dates
    ''' with the current culture, and a row whose cell is not a date is hidden.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        On Error GoTo PROC_ERR
        Dim i As Short
        For i = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
            If IsDate(sprMasterInfoReport_Sheet1.Cells(i, 3).Text) Then
                If DateDiff("d", sprMasterInfoReport_Sheet1.Cells(i, 3).Text, mskFrom.Text) < 0 And DateDiff("d", sprMasterInfoReport_Sheet1.Cells(i, 3).Text, mskTo.Text) >= 0 Then
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = True
                Else
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = False
                End If
            Else
                sprMasterInfoReport_Sheet1.Rows(i).Visible = False
            End If
        Next
        ' Row numbers are refreshed through the shared helper after the visibility changes.
        setFilteredRowNumber(sprMasterInfoReport_Sheet1)
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmReportAssesseeWorkStatus - btnOK_Click")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Double-clicking column 21 passes that row's columns 2, 21, 1 and 13, in that order, to
    ''' clsReturnFileDetails.AadhaarLink; other columns do nothing.
    ''' </summary>
    Private Sub sprMasterInfoReport_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprMasterInfoReport.CellDoubleClick
        If e.Column = 21 Then
            Dim frmReturn As New clsReturnFileDetails
            frmReturn.AadhaarLink(sprMasterInfoReport_Sheet1.Cells(e.Row, 2).Text, sprMasterInfoReport_Sheet1.Cells(e.Row, 21).Text, sprMasterInfoReport_Sheet1.Cells(e.Row, 1).Text, sprMasterInfoReport_Sheet1.Cells(e.Row, 13).Text)
        End If
    End Sub

    ''' <summary>
    ''' Case-insensitive substring search on txtChnSearch, with columns chosen by report mode: Bank
    ''' Detail searches columns 1 and 0, TaxProLog column 2, and every other mode columns 1, 2, 3,
    ''' 13 and 16. An empty search matches every row, since any text contains the empty string, so
    ''' clearing the box shows all rows again.
    ''' </summary>
    Private Sub PicPanSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPanSearch.Click
        Dim j As Short = 1
        Dim i As Integer
        If lblReport1.Text = "Bank Detail" Then
            For i = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If UCase(sprMasterInfoReport_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Then
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = True
                    ' Visible rows are numbered 1, 2, 3 as they are found, and the shared helper
                    ' is called again after the loops.
                    sprMasterInfoReport_Sheet1.RowHeader.Cells(i, 0).Text = j
                    j = j + 1
                Else
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = False
                End If
            Next

        ElseIf lblReport1.Text = "TaxProLog" Then
            For i = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If UCase(sprMasterInfoReport_Sheet1.Cells(i, 2).Text).Contains(UCase(txtChnSearch.Text)) Then
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = True
                    sprMasterInfoReport_Sheet1.RowHeader.Cells(i, 0).Text = j
                    j = j + 1
                Else
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = False
                End If
            Next
        Else
            For i = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If UCase(sprMasterInfoReport_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(i, 2).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(i, 3).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(i, 13).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprMasterInfoReport_Sheet1.Cells(i, 16).Text).Contains(UCase(txtChnSearch.Text)) Then
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = True
                    sprMasterInfoReport_Sheet1.RowHeader.Cells(i, 0).Text = j
                    j = j + 1
                Else
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = False
                End If
            Next
        End If
        setFilteredRowNumber(sprMasterInfoReport_Sheet1)
    End Sub

    Private Sub txtChnSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChnSearch.TextChanged
        ' Runs the search on every keystroke. The click handler does not use its arguments, so
        ' Nothing is passed for both.
        PicPanSearch_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' On Enter, keeps only rows whose column 15 date is on or before the date typed in mskFrom.
    ''' With day 15 typed, a row on day 15 stays (difference 0) and a row on day 16 is hidden
    ''' (difference -1). A row with a non-date value in column 15 is hidden, and row numbers are not
    ''' refreshed here.
    ''' </summary>
    Private Sub mskFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            On Error GoTo PROC_ERR
            Dim i As Short
            For i = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                If IsDate(sprMasterInfoReport_Sheet1.Cells(i, 15).Text) Then
                    If Not DateDiff("d", sprMasterInfoReport_Sheet1.Cells(i, 15).Text, mskFrom.Text) < 0 Then
                        sprMasterInfoReport_Sheet1.Rows(i).Visible = True
                    Else
                        sprMasterInfoReport_Sheet1.Rows(i).Visible = False
                    End If
                Else
                    sprMasterInfoReport_Sheet1.Rows(i).Visible = False
                End If
            Next
PROC_EXIT:
            Exit Sub
PROC_ERR:
            ClsError.LogError("frmReportAssesseeWorkStatus -mskFrom_KeyDown")
            ClsError.ReportErrors()
            Resume PROC_EXIT
        End If
    End Sub

    ''' <summary>
    ''' A PasswordChar of character 0 means no masking character, so column 18 shows its text in
    ''' plain form.
    ''' </summary>
    Private Sub ShowEFilingPasswordToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowEFilingPasswordToolStripMenuItem.Click
        Dim celltype As New TextCellType
        celltype.PasswordChar = ChrW(0)
        sprMasterInfoReport_Sheet1.Columns(18).CellType = celltype
    End Sub

    ''' <summary>
    ''' After the user applies a column auto-filter, row numbers are refreshed through the same
    ''' helper that the search and date filters use.
    ''' </summary>
    Private Sub sprMasterInfoReport_AutoFilteredColumn(sender As Object, e As AutoFilteredColumnEventArgs) Handles sprMasterInfoReport.AutoFilteredColumn
        setFilteredRowNumber(sprMasterInfoReport_Sheet1)
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Fills the all-assessee tax summary for strAY in two passes: one row per matching
    ''' AssesseeInfo and TaxDetails pair, then turnover column 8 from BookAccountDetails. As an
    ''' Async Sub it returns to the Load handler at the Await, and the rest continues later on the
    ''' UI thread. Errors are caught and reported here, and the closing message shows either way.
    ''' </summary>
    Private Async Sub LoadTaxSummaryAll()
        ShowMessage("Dear User, " & vbCrLf & "In 'Tax Summary Report - All ' will display those Assessee Names whose Data has been filled in the computation and those names also which has been selected by once in the Assessee Index.")
        Try
            lblMsg.Visible = True
            ' The one-second pause lets the form repaint with lblMsg showing before the blocking
            ' GetTable call.
            Await Task.Delay(1000)
            ' Only assessees with a TaxDetails row for this year appear. Single quotes in the year
            ' are doubled.
            strSql = "Select A.AssesseeNo,A.AssesseeName,A.PAN,A.status,A.DOB,A.Assessee_Group,B.* From AssesseeInfo A,TaxDetails B Where A.AssesseeNo=B.AssesseeNo and AY='" & Replace(strAY.ToString, "'", "''") & "'"
            Dim DtAsse As DataTable = GetTable(strSql)
            For i As Integer = 0 To DtAsse.Rows.Count - 1
                ' The same grow-by-one scheme as LoadAdvTaxPayableList: a row is added whenever
                ' the index reaches RowCount - 1, which keeps one spare row below the data.
                If Not i < sprMasterInfoReport_Sheet1.Rows.Count - 1 Then
                    sprMasterInfoReport_Sheet1.Rows.Count += 1
                End If
                ' Column 0 holds AssesseeNo as text. The second pass matches turnover rows on it,
                ' so it must stay in column 0.
                sprMasterInfoReport_Sheet1.Cells(i, 0).Text = DtAsse.Rows(i).Item("AssesseeNo").ToString
                sprMasterInfoReport_Sheet1.Cells(i, 1).Text = DtAsse.Rows(i).Item("AssesseeName").ToString
                sprMasterInfoReport_Sheet1.Cells(i, 2).Text = DtAsse.Rows(i).Item("PAN").ToString
                sprMasterInfoReport_Sheet1.Cells(i, 3).Text = DtAsse.Rows(i).Item("status").ToString
                ' DOB is written only when it parses as a date; a null or invalid value leaves the
                ' cell blank.
                If IsDate(DtAsse.Rows(i).Item("DOB").ToString) Then
                    sprMasterInfoReport_Sheet1.Cells(i, 4).Text = DtAsse.Rows(i).Item("DOB").ToString
                End If
                sprMasterInfoReport_Sheet1.Cells(i, 5).Text = DtAsse.Rows(i).Item("Assessee_Group").ToString
                ' This pass skips column 8. Column 10 adds three short-term fields and column 11
                ' adds two long-term fields.
                sprMasterInfoReport_Sheet1.Cells(i, 6).Value = Val(DtAsse.Rows(i).Item("SalIncome").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 7).Value = Val(DtAsse.Rows(i).Item("HPIncome").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 9).Value = Val(DtAsse.Rows(i).Item("BussIncome").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 10).Value = Val(DtAsse.Rows(i).Item("STCG111A").ToString) + Val(DtAsse.Rows(i).Item("STCG30").ToString) + Val(DtAsse.Rows(i).Item("STCGOther").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 11).Value = Val(DtAsse.Rows(i).Item("LTCG10").ToString) + Val(DtAsse.Rows(i).Item("LTCG20").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 12).Value = Val(DtAsse.Rows(i).Item("OthIncome").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 13).Value = Val(DtAsse.Rows(i).Item("SpeculationProfit").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 14).Value = Val(DtAsse.Rows(i).Item("CasualIncome").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 15).Value = Val(DtAsse.Rows(i).Item("RaceHorsesProfit").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 16).Value = Val(DtAsse.Rows(i).Item("ClubbingIncome").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 17).Value = Val(DtAsse.Rows(i).Item("Deduction").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 18).Value = Val(DtAsse.Rows(i).Item("IncomeAfterSetOff").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 19).Value = Val(DtAsse.Rows(i).Item("LTCGAfterSetOff").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 20).Value = Val(DtAsse.Rows(i).Item("AgriIncome").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 21).Value = Val(DtAsse.Rows(i).Item("TaxOnTotalIncome").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 22).Value = Val(DtAsse.Rows(i).Item("LTCGTax").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 23).Value = Val(DtAsse.Rows(i).Item("Rebate88E").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 24).Value = Val(DtAsse.Rows(i).Item("TaxAfterRebate").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 25).Value = Val(DtAsse.Rows(i).Item("Surcharge").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 26).Value = Val(DtAsse.Rows(i).Item("TaxPlusCess").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 27).Value = Val(DtAsse.Rows(i).Item("Relief").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 28).Value = Val(DtAsse.Rows(i).Item("TaxAftRelief").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 29).Value = Val(DtAsse.Rows(i).Item("TDSTCS").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 30).Value = Val(DtAsse.Rows(i).Item("TaxAfterTDS").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 31).Value = Val(DtAsse.Rows(i).Item("AdvTaxPaid").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 32).Value = Val(DtAsse.Rows(i).Item("NetTaxPayable").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 33).Value = Val(DtAsse.Rows(i).Item("SAPayable").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 34).Value = Val(DtAsse.Rows(i).Item("SAPaid").ToString)
                sprMasterInfoReport_Sheet1.Cells(i, 35).Value = Val(DtAsse.Rows(i).Item("TaxOrRefund").ToString)
                ' Set on each pass with the same total, so the label ends up showing the number of
                ' rows returned.
                lblLoadData.Text = "Total Records  : " & DtAsse.Rows.Count.ToString
            Next
            ' The second query joins TaxDetails and BookAccountDetails on assessee and year, and
            ' one assessee can have several book-account rows.
            strSql = "Select A.*,B.* From TaxDetails A,BookAccountDetails B Where A.AssesseeNo=B.AssesseeNo And A.AY='" & Replace(strAY.ToString, "'", "''") & "'And B.AY='" & Replace(strAY.ToString, "'", "''") & "'"
            Dim DtBussiness As DataTable = GetTable(strSql)
            ' Each book-account row is matched against every filled grid row by column 0, and its
            ' TotaLTurnover is added to column 8. Two rows of 100000 and 50000 for one assessee
            ' leave 150000. The cost grows with the product of the two row counts.
            For i As Integer = 0 To DtBussiness.Rows.Count - 1
                For j As Integer = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                    If sprMasterInfoReport_Sheet1.Cells(j, 0).Text = DtBussiness.Rows(i).Item("AssesseeNo").ToString Then
                        ' On an empty cell, += starts from Nothing, which Visual Basic treats as
                        ' zero in the addition.
                        sprMasterInfoReport_Sheet1.Cells(j, 8).Value += Val(DtBussiness.Rows(i).Item("TotaLTurnover").ToString)
                    End If
                Next
            Next

            ' Column 1 wraps long names over several lines. Each filled row is then resized to its
            ' preferred height so wrapped text is not cut off.
            Dim MyValue As New TextCellType()
            MyValue.WordWrap = True
            MyValue.Multiline = True
            sprMasterInfoReport_Sheet1.Columns(1).CellType = MyValue
            For k As Short = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                sprMasterInfoReport_Sheet1.Rows(k).Height = sprMasterInfoReport_Sheet1.Rows(k).GetPreferredHeight
            Next
            lblMsg.Visible = False
        Catch ex As Exception
            ClsError.LogException("frmReportAssesseeInfo - LoadTaxSummaryAll()", ex)
            ClsError.ReportException(ex)
        End Try
        ' This sits after the Try block, so the message also appears after an error has been
        ' reported.
        ShowMessage("Data load successfully..")

    End Sub

    ''' <summary>
    ''' Binds the master-info table built from the query text passed in, then formats it. Like
    ''' LoadTaxSummaryAll, it is an Async Sub that returns to the Load handler at the Await.
    ''' Failures are logged and reported, and the Return leaves lblMsg showing.
    ''' </summary>
    Private Async Sub LoadMasterInfo(ByVal GString As String)
        Try
            lblMsg.Visible = True
            Await Task.Delay(1000)
            Dim masterInfoTable As DataTable = GetTable(GString)
            ' Turned off so binding keeps the grid's column widths instead of sizing them to the
            ' data.
            sprMasterInfoReport_Sheet1.DataAutoSizeColumns = False
            sprMasterInfoReport_Sheet1.DataSource = masterInfoTable

            ' One shared wrapping text cell type is applied to columns 1, 6 to 10 and 22.
            Dim MyValue As New TextCellType()
            MyValue.WordWrap = True
            MyValue.Multiline = True
            sprMasterInfoReport_Sheet1.Columns(1).CellType = MyValue
            sprMasterInfoReport_Sheet1.Columns(5).Width = 100
            sprMasterInfoReport_Sheet1.Columns(6).CellType = MyValue
            sprMasterInfoReport_Sheet1.Columns(7).CellType = MyValue
            sprMasterInfoReport_Sheet1.Columns(8).CellType = MyValue
            sprMasterInfoReport_Sheet1.Columns(9).CellType = MyValue
            sprMasterInfoReport_Sheet1.Columns(10).CellType = MyValue
            sprMasterInfoReport_Sheet1.Columns(22).CellType = MyValue
            ' When blnShoweFilingPwdOnlyAdmin is set, column 18 shows each character as an
            ' asterisk. The ShowEFilingPasswordToolStripMenuItem handler replaces this with an
            ' unmasked cell type.
            If blnShoweFilingPwdOnlyAdmin Then
                Dim eFilingPwdValue As New TextCellType
                eFilingPwdValue.PasswordChar = "*"
                sprMasterInfoReport_Sheet1.Columns(18).CellType = eFilingPwdValue
            Else
                sprMasterInfoReport_Sheet1.Columns(18).CellType = MyValue
            End If
            ' Each filled row is set to its preferred height, so wrapped cells show all their
            ' lines.
            Dim h As Integer = 0
            For k As Short = 0 To sprMasterInfoReport_Sheet1.NonEmptyRowCount - 1
                h = sprMasterInfoReport_Sheet1.Rows(k).GetPreferredHeight
                sprMasterInfoReport_Sheet1.Rows(k).Height = h
            Next

            lblMsg.Visible = False
            lblLoadData.Visible = True
            ' The count is the number of rows in the bound table.
            lblLoadData.Text = "Total Records: " & masterInfoTable.Rows.Count.ToString
        Catch ex As Exception
            ClsError.LogException("frmReportAssesseeInfo - LoadMasterInfo()", ex)
            ClsError.ReportException(ex)
            Return
        End Try

    End Sub
End Class
