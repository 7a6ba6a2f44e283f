' The form's load handler shapes the business-income screen around the assessee status and the
' assessment-year string, then fills combos and business rows, recalculates income and calls
' ResetChanges. The helpers below do four jobs: move a GST turnover into GSTDetails, read and
' write the 115BA filing details in Form80IFile, total the common add/less entries, and build the
' partner-grid combo lists. Every database step goes through the shared StrSql field, which each
' caller sets just before it queries. Each write branches on blnIsMySql between the SQL Server
' connection cnTPIT and the MySQL connection cnTPITMysql, with the same SQL text and parameters.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here. Layout is set up before LoadBusinessDetails. The firm salary grid is
    ''' read only after the business rows load, because it checks the cell type of business cell
    ''' (0,5). CheckCommanAddLess sets the common add/less flag and button text before
    ''' CalculateBussIncome(-1, -1) runs. ResetChanges comes after all loading and the GST copy.
    ''' </summary>
    Private Sub frmBusiness_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DefaultSetting()
        blnRecalculate = False

        ' Only Nothing closes the form. An empty status string passes this check and simply
        ' matches none of the branches below.
        If strAssesseeStatus Is Nothing Then
            ShowMessage("Please select Assessee PAN Status.")
            Me.Close()
            Exit Sub
        End If

        If UCase(strAssesseeStatus).StartsWith("AOP") Or UCase(strAssesseeStatus).StartsWith("BOI") Then
            btnAOPBOI.Visible = True
        End If
        ' Years are compared as strings. This works because every value has the fixed "YYYY-YY"
        ' shape, so the first differing digit decides: "2025-26" >= "2024-25" holds at the fourth
        ' character.
        If strAY >= "2024-25" Then
            If UCase(strAssesseeStatus).EndsWith("COMPANY") Then
                chkIsIncludeInPL.Visible = True
            End If
        End If


        If strAY >= "2020-21" Then
            grbDecl.Location = New System.Drawing.Point(4, 456)
            grbDecl.Size = New Drawing.Point(1020, 150)
            grbDecl.Visible = True
        End If

        ' For years from 2026-27 on, this list is cleared again and replaced below, and Label380
        ' set at 44 is also overwritten there, so the later block wins.
        If strAY >= "2022-23" Then
            cboExceed1Crore.Items.Clear()
            cboExceed1Crore.Items.Add("Yes")
            cboExceed1Crore.Items.Add("No, turnover does not exceed 1 crore")
            cboExceed1Crore.Items.Add("No, turnover exceeds 10 crores")
            cboExceed1Crore.DropDownWidth = 300
        End If
        If strAY >= "2021-22" Then
            Label380.Text = "(b) If (a) is No, Whether during the year Total sales/turnover/gross receipts of business exceeds Rs. 1 crores but does not exceed Rs. 10 crores?"
        End If
        If strAY >= "2026-27" Then
            cboExceed1Crore.Items.Clear()
            cboExceed1Crore.Items.Add("Up to Rs.1 crore")
            cboExceed1Crore.Items.Add("More than Rs.1 crore and up to Rs.10 crores")
            cboExceed1Crore.Items.Add("More than Rs.10 crores")
            cboExceed1Crore.DropDownWidth = 300

            cboAgregateReceive.Items.Clear()
            cboAgregateReceive.Items.Add("Upto 5 Per")
            cboAgregateReceive.Items.Add("More Than 5 Per")
            cboAgregateReceive.DropDownWidth = 300

            cboAgregateExp.Items.Clear()
            cboAgregateExp.Items.Add("Upto 5 Per")
            cboAgregateExp.Items.Add("More Than 5 Per")
            cboAgregateExp.DropDownWidth = 300

            Label300.Text = "(a) Whether assessee is declaring income only under section 44AE/44B/44BB/44AD/44ADA/44BBA/44BBC/44BBD "
            Label380.Text = "(b) Please select the range of total sales/turnover/gross receipts of business?"
            Label381.Text = "(c) If More than Rs. 1 crore And up To Rs. 10 crores option is selected at (b), please select the percentage of amounts received in cash & non a/c payee cheque/ bank draft out of the aggregate receipts during the previous year "
            Label382.Text = "(d) If More than Rs. 1 crore And up To Rs. 10 crores option is selected at (b), please select the percentage of payments made in cash & non a/c payee cheque/ bank draft out of the aggregate payments made during the previous year "
        End If

        ' Non-firm statuses get the business summary grid. Firms fall into the next branch
        ' instead, since these two tests are exact opposites.
        If UCase(strAssesseeStatus).EndsWith("FIRM") = False Then
            grbBusinessSummry.Visible = True
            grbBusinessSummry.Size = New Point(1020, 225)
            grbBusinessSummry.Location = New System.Drawing.Point(4, 220)
            SetSpreadAlternatingRowColor(Me.sprBusinessSummry_Sheet1)
        End If

        If UCase(strAssesseeStatus).EndsWith("FIRM") Then
            If strAY >= "2024-25" Then
                chkIsIncludeInPL.Visible = True
                chkIsIncludeInPL.Text = "Multiple Businesses of Firm"
            End If
            chkFirmMultiBuss.Visible = True
            If strAssesseeStatus = "Professional Firm" Then
                grbFirmSalInt.Text = "Professional Firm - Partner's Interest and Remuneration Details"
            Else
                grbFirmSalInt.Text = "Non-Professional Firm - Partner's Interest and Remuneration Details"
            End If
            chkFirmMultiBuss.Text = "Enter Net Profit/Loss after Interest and Salary to the Partners."
            Dim rowSingleBus As FarPoint.Win.Spread.Row
            ' Takes the row range from index 1 to the last row and locks it, so a firm can edit
            ' only the first business row.
            rowSingleBus = sprBusiness_Sheet1.Rows(1, sprBusiness_Sheet1.RowCount - 1)
            rowSingleBus.Locked = True
            grbFirmSalInt.Location = New System.Drawing.Point(4, 205)
            grbFirmSalInt.Size = New Point(1001, 105)
            grbFirmSalInt.Visible = True
            sprBusinessSummry_Sheet1.Rows(9).Visible = True
            sprBusinessSummry_Sheet1.Rows(10).Visible = True
            sprBusinessSummry_Sheet1.Rows(11).Visible = True
            SetSpreadAlternatingRowColor(Me.sprFirmSalInt_Sheet1)
            SetSpreadAlternatingRowColor(Me.sprPartnersDetails_Sheet1)
            sprBusiness_Sheet1.Cells(0, 4).Note = "Enter Net Profit/Loss After Interest And Salary to Partners."
            sprBusiness_Sheet1.Cells(0, 4).NoteIndicatorColor = Color.Red
            chkAutoCalcPartnerDetail.Visible = True
            ' Copies the first business row's first cell into the partner interest/salary grid so
            ' both grids show the same business.
            sprFirmSalInt_Sheet1.Cells(0, 0).Text = sprBusiness_Sheet1.Cells(0, 0).Text
            grbDecl.Location = New System.Drawing.Point(4, 606)
            LoadPartnerList()
        ElseIf strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
            chkAutoCalcPartnerDetail.Checked = False
            chkAutoCalcPartnerDetail.Visible = False
            grbPartnerDetails.Visible = True
            grbPartnerDetails.Location = New System.Drawing.Point(4, 220)
            grbPartnerDetails.Size = New Point(1001, 300)
            grbPartnerDetails.Visible = True
            grbPartnerDetails.BringToFront()
            LoadPartnerList()
            LoadPartnersDetails(1, "")
            grbPartnerDetails.Width = Panel1.Width - 50
            sprPartnersDetails.Width = grbPartnerDetails.Width - 50
            grbDecl.Location = New System.Drawing.Point(4, 556)
        ElseIf strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            lblTrust.Visible = True
            txtIncomeTrust.Visible = True
            grbBusinessMain.Height = 219
        ElseIf strAssesseeStatus.EndsWith("Company") Then
            btnMAT.Visible = True
            btnSh.Visible = True

            grb115BA.Visible = True
            grb115BA.Size = New Point(998, 150)

            ' Select Case tries cases in order. Every year from 2020-21 on takes the first case,
            ' and only the three exact years below reach their own cases.
            Select Case strAY
                Case Is >= "2020-21"
                    grbBusinessSummry.Visible = False
                    Label300.Text = "Whether assessee is declaring income only under section 44AE/44B/44BB/44BBA/44BBB?"

                    grbDecl.Location = New Point(4, 300)
                    lbl115dtls.Visible = True
                    chk115BAA.Visible = True
                    chk115BAB.Visible = True

                    chk115BA.Visible = True
                    chkTotalTurnOver.Visible = True
                    lblTurnOver.Visible = True
                    lblTurnOverPreYr.Visible = True

                    Dim strSplituAY As String() = strAY.Split("-"c)
                    ' Derives the financial year three years before the assessment year. For
                    ' example, "2024-25" splits into 2024 and 25, giving 2021 and "22", so strFY
                    ' becomes "2021-22". The "00" format keeps a leading zero, as in 2012-13
                    ' becoming "2009-10".
                    Dim strFY As String = (CInt(strSplituAY(0)) - 3).ToString & "-" & (CInt(strSplituAY(1)) - 3).ToString("00")
                    lblTurnOver.Text = "Total Turnover or Gross Receipts in the Financial Year " & strFY & " Rs."
                    chkTotalTurnOver.Text = "Whether total turnover/ gross receipts in the previous year  " & strFY & " Rs. is below 400 crore rupees? Tax will be @ 25%"

                    ' Turnover is the sum of the five gross receipt columns over all FinPLCompany
                    ' rows for this assessee and the derived year. It is shown as text in the
                    ' label.
                    StrSql = "Select (sum(GrossReceiptSales)+sum(GrossReceiptService)+sum(GrossReceiptRevenue)+sum(GrossReceiptInterest)+sum(GrossReceiptFinancial)) as SumTot from FinPLCompany where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "'"
                    lblTurnOverPreYr.Text = GetSqlvalue(StrSql, Nothing).ToString

                Case "2019-20"
                    chk115BA.Visible = True
                    chkTotalTurnOver.Visible = True
                    lblTurnOver.Visible = True
                    lblTurnOverPreYr.Visible = True
                    lblTurnOver.Text = "Total Turnover or Gross Receipts in the Financial Year 2016-17 Rs."
                    chkTotalTurnOver.Text = "Whether total turnover/ gross receipts in the previous year 2016-17 is below 250 crore rupees? Tax will be @ 25%"
                    StrSql = "Select (sum(GrossReceiptSales)+sum(GrossReceiptService)+sum(GrossReceiptRevenue)+sum(GrossReceiptInterest)+sum(GrossReceiptFinancial)) as SumTot from FinPLCompany where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='2016-17'"
                    lblTurnOverPreYr.Text = GetSqlvalue(StrSql, Nothing).ToString

                Case "2018-19"
                    chk115BA.Visible = True
                    chkTotalTurnOver.Visible = True
                    lblTurnOver.Visible = True
                    lblTurnOverPreYr.Visible = True
                    lblTurnOver.Text = "Total Turnover or Gross Receipts in the Financial Year 2015-16 Rs."
                    chkTotalTurnOver.Text = "Whether Total Turnover / Gross Receipts in the Previous Year 2015-16 is below ₹ 50 crore? Tax @ the Rate 25%"
                    StrSql = "Select (sum(GrossReceiptSales)+sum(GrossReceiptService)+sum(GrossReceiptRevenue)+sum(GrossReceiptInterest)+sum(GrossReceiptFinancial)) as SumTot from FinPLCompany where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='2015-16'"
                    lblTurnOverPreYr.Text = GetSqlvalue(StrSql, Nothing).ToString

                ' For 2017-18 only the two 115BA controls are shown; no turnover label or query is
                ' set.
                Case "2017-18"
                    chk115BA.Visible = True
                    chkTotalTurnOver.Visible = True
            End Select


        End If

        LoadCodeCombo()
        LoadNatureCombo()

        blnCustomize = ""
        If strAY >= "2018-19" Then
            btnBussMaster.Visible = True
        End If

        LoadBusinessDetails()

        ' grbFirmSalInt is made visible only in the firm branch above, so this block runs only for
        ' firms.
        If grbFirmSalInt.Visible Then
            LoadNonProfessionalFirmDetails()
            ' The operands are joined with And, not AndAlso, so the CType runs even when the year
            ' or status test fails. Any non-empty cell type in (0,5) must therefore be a
            ' ButtonCellType.
            If sprBusiness_Sheet1.Cells(0, 5).CellType IsNot Nothing Then
                If strAY >= "2017-18" And strAssesseeStatus.EndsWith("Firm") And CType(sprBusiness_Sheet1.Cells(0, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "44AD Details" Then
                    ' When the first business row carries the "44AD Details" button, that row's
                    ' partner interest and salary amounts are zeroed and locked. Otherwise the row
                    ' is unlocked.
                    sprFirmSalInt_Sheet1.Cells(0, 1).Value = 0
                    sprFirmSalInt_Sheet1.Cells(0, 2).Value = 0
                    sprFirmSalInt_Sheet1.Cells(0, 3).Value = 0
                    sprFirmSalInt_Sheet1.Rows(0).Locked = True
                Else
                    sprFirmSalInt_Sheet1.Rows(0).Locked = False
                End If
            End If
        End If

        CheckCommanAddLess()
        CalculateBussIncome(-1, -1)

        ' The common add/less button appears only when more than one business row holds data.
        If sprBusiness_Sheet1.NonEmptyRowCount > 1 Then
            btnCommonAddLess.Visible = True
        Else
            btnCommonAddLess.Visible = False
        End If

        CopyGSTINFromOldTable()

        ResetChanges(FormChangedComponent1)

        'income earned under new regime
        If strAY >= "2021-22" Then
            Dim pl As New clsNewRegimeInc
            pl.MatchIncome(Val(txtBussIncome.Text), Val(txtNewTaxRegime.Text))
            pl.VisibleNewRegimeText("BP")
        End If

    End Sub

    ''' <summary>
    ''' Runs on every load but acts only while GSTDetails has no row for this assessee and year. If
    ''' BookAccountDetails holds a non-zero GSTTurnover, that amount is zeroed there and moved into
    ''' GSTDetails as row 1 with the assessee's GSTIN. If the turnover is zero, row 1 is inserted
    ''' with amount 0, but only when a GSTIN exists. With no GSTIN and no turnover nothing is
    ''' written, so the check repeats on the next load.
    ''' </summary>
    Private Sub CopyGSTINFromOldTable()

        StrSql = "select count(*) from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim GSTAmt As Double = 0
        If blnIsMySql = False Then
            ' The scalar result is turned into a string and compared with 0 by implicit numeric
            ' conversion, so "0" matches.
            If GetSqlvalue(StrSql, Nothing).ToString = 0 Then
                StrSql = "SELECT GSTTurnover FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                GSTAmt = Val(GetSqlvalue(StrSql, Nothing).ToString)
                If GSTAmt <> 0 Then
                    ' The old column is zeroed so the turnover exists in one place only once
                    ' GSTDetails holds it.
                    StrSql = "Update BookAccountDetails set GSTTurnover=0 WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                    RunSql(StrSql)

                    StrSql = "Insert into GSTDetails (AssesseeNo,AY,GSTINNo,GSTAmt,RowNo)values(@AssesseeNo,@AY,@GSTINNo,@GSTAmt,@RowNo)"
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                    Dim cmd As New SqlCommand(StrSql, cnTPIT)

                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' Reads the first row of dtAssessee, so that table must already hold the
                    ' current assessee.
                    cmd.Parameters.AddWithValue("GSTINNo", dtAssessee.Rows(0).Item("GSTIN").ToString)
                    cmd.Parameters.AddWithValue("GSTAmt", GSTAmt)
                    cmd.Parameters.AddWithValue("RowNo", 1)
                    cmd.ExecuteNonQuery()
                Else
                    If dtAssessee.Rows(0).Item("GSTIN").ToString <> "" Then
                        StrSql = "Insert into GSTDetails (AssesseeNo,AY,GSTINNo,GSTAmt,RowNo)values(@AssesseeNo,@AY,@GSTINNo,@GSTAmt,@RowNo)"
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        Dim cmd As New SqlCommand(StrSql, cnTPIT)

                        cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("GSTINNo", dtAssessee.Rows(0).Item("GSTIN").ToString)
                        cmd.Parameters.AddWithValue("GSTAmt", GSTAmt)
                        cmd.Parameters.AddWithValue("RowNo", 1)
                        cmd.ExecuteNonQuery()
                    End If
                End If
            End If
        Else
            ' MySQL path: the same checks, update and insert as above, run through cnTPITMysql.
            If GetSqlvalue(StrSql, Nothing).ToString = 0 Then
                StrSql = "SELECT GSTTurnover FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                GSTAmt = Val(GetSqlvalue(StrSql, Nothing).ToString)
                If GSTAmt <> 0 Then
                    StrSql = "Update BookAccountDetails set GSTTurnover=0 WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                    RunSql(StrSql)

                    StrSql = "Insert into GSTDetails (AssesseeNo,AY,GSTINNo,GSTAmt,RowNo)values(@AssesseeNo,@AY,@GSTINNo,@GSTAmt,@RowNo)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("GSTINNo", dtAssessee.Rows(0).Item("GSTIN").ToString)
                    cmd.Parameters.AddWithValue("GSTAmt", GSTAmt)
                    cmd.Parameters.AddWithValue("RowNo", 1)
                    cmd.ExecuteNonQuery()
                Else
                    If dtAssessee.Rows(0).Item("GSTIN").ToString <> "" Then
                        StrSql = "Insert into GSTDetails (AssesseeNo,AY,GSTINNo,GSTAmt,RowNo)values(@AssesseeNo,@AY,@GSTINNo,@GSTAmt,@RowNo)"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("GSTINNo", dtAssessee.Rows(0).Item("GSTIN").ToString)
                        cmd.Parameters.AddWithValue("GSTAmt", GSTAmt)
                        cmd.Parameters.AddWithValue("RowNo", 1)
                        cmd.ExecuteNonQuery()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the 115BA controls from the first Form80IFile row for this assessee and year. With no
    ''' row, the controls keep whatever values they already had.
    ''' </summary>
    Private Sub Load80IFile()

        StrSql = "select * from Form80IFile where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim reader = GetReader(StrSql)
        If reader.HasRows Then
            reader.Read()
            cbo115BA.Text = reader("PreAYYN").ToString
            cboSection115BAnoAY.Text = reader("PreAY").ToString
            txtSection115CurrAYRecNo.Text = reader("Ackno").ToString
            mskSection115CurrAYDate.Text = reader("AckDate").ToString
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Upsert by count: it inserts when no row exists for this assessee and year, otherwise it
    ''' updates. The chosen statement is left in StrSql, which RunForm80IFileSql then executes, so
    ''' nothing may change StrSql between the two steps.
    ''' </summary>
    Private Sub Save80IFile()
        StrSql = "select count(*) from Form80IFile where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        If Val(GetSqlvalue(StrSql, Nothing).ToString) = 0 Then
            StrSql = "Insert into Form80IFile (AssesseeNo,AY,PreAYYN,PreAY,Ackno,AckDate)values(@AssesseeNo,@AY,@PreAYYN,@PreAY,@Ackno,@AckDate)"
            RunForm80IFileSql()
        Else
            StrSql = "update Form80IFile set PreAYYN=@PreAYYN,PreAY=@PreAY,Ackno=@Ackno,AckDate=@AckDate where AssesseeNo=@AssesseeNo and AY=@AY"
            RunForm80IFileSql()
        End If
    End Sub

    ''' <summary>
    ''' Binds the same six named parameters for both the insert and the update text. Each statement
    ''' uses all six, so one routine serves both. The values are read from the 115BA controls when
    ''' it runs.
    ''' </summary>
    Private Sub RunForm80IFileSql()
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo)
            cmd.Parameters.AddWithValue("AY", strAY)
            cmd.Parameters.AddWithValue("PreAYYN", cbo115BA.Text)
            cmd.Parameters.AddWithValue("PreAY", cboSection115BAnoAY.Text)
            cmd.Parameters.AddWithValue("Ackno", txtSection115CurrAYRecNo.Text)
            cmd.Parameters.AddWithValue("AckDate", mskSection115CurrAYDate.Text)
            cmd.ExecuteNonQuery()
        Else
            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo)
            cmd.Parameters.AddWithValue("AY", strAY)
            cmd.Parameters.AddWithValue("PreAYYN", cbo115BA.Text)
            cmd.Parameters.AddWithValue("PreAY", cboSection115BAnoAY.Text)
            cmd.Parameters.AddWithValue("Ackno", txtSection115CurrAYRecNo.Text)
            cmd.Parameters.AddWithValue("AckDate", mskSection115CurrAYDate.Text)
            cmd.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Sums the "Add" and "Less" amounts stored with BussSrNo = 0, the entries not tied to one
    ''' business row. Val turns an empty result into 0.
    ''' </summary>
    Private Sub CheckCommanAddLess()

        Dim Add As Object
        Dim Less As Object
        Dim Amount As Object

        StrSql = "SELECT SUM(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessType = 'Add' AND BussSrNo = 0"
        Add = Val(GetSqlvalue(StrSql, Nothing).ToString)
        StrSql = "SELECT SUM(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessType = 'Less' AND BussSrNo = 0"
        Less = Val(GetSqlvalue(StrSql, Nothing).ToString)
        Amount = Val(Add) - Val(Less)

        ' The test uses the two totals, not their difference. With Add 5000 and Less 1200 the
        ' button shows "3800". With Add 500 and Less 500 the flag is still True and the button
        ' shows "0". Only when both totals are zero does the caption return to the default.
        If Add <> 0 Or Less <> 0 Then
            blnCommanAddLess = True
            btnCommonAddLess.Text = Amount
        Else
            blnCommanAddLess = False
            btnCommonAddLess.Text = "Common &Add / Less"
        End If

    End Sub

    ''' <summary>
    ''' Builds the combo cell types for the partner details grid. Column 0 lists assessees, column
    ''' 12 lists states and column 19 lists countries. Both the firm branch and the co-operative
    ''' branch call it before partner rows are loaded.
    ''' </summary>
    Private Sub LoadPartnerList()

        Dim extshPan As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim extshState As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim extshCountry As FarPoint.Win.Spread.CellType.ComboBoxCellType

        ' The group chosen on frmAssesseeIndex filters the assessee list. "All" lists every
        ' assessee, and any quote in a group name is doubled before it goes into the SQL.
        If frmAssesseeIndex.cboGroup.Text = "All" Then
            StrSql = "Select AssesseeName,PAN from AssesseeInfo order by AssesseeName"
        Else
            StrSql = "Select AssesseeName,PAN from AssesseeInfo where Assessee_Group='" & frmAssesseeIndex.cboGroup.Text.Replace("'", "''") & "' order by AssesseeName"
        End If
        Dim dtPartnerList As DataTable = GetTable(StrSql)

        ' The array size is the row count minus one, so an empty result gives an empty array and
        ' an empty combo.
        Dim arrPartnerList(dtPartnerList.Rows.Count - 1) As String

        ' The Int16 counter limits the loop to 32767 rows; a larger assessee list would overflow
        ' it.
        Dim i As Int16
        For i = 0 To dtPartnerList.Rows.Count - 1
            ' Each entry reads "Name | PAN", for example "ABC Traders | " followed by that
            ' assessee's PAN.
            arrPartnerList(i) = dtPartnerList.Rows(i).Item("AssesseeName").ToString & " | " & dtPartnerList.Rows(i).Item("PAN").ToString
        Next

        extshPan.Items = arrPartnerList
        extshPan.ListOffset = 0
        extshPan.ListWidth = 0
        extshPan.MaxDrop = 10
        ' The assessee combo is editable, so a partner name can be typed as well as picked.
        extshPan.Editable = True
        sprPartnersDetails_Sheet1.Columns(0).CellType = extshPan

        extshState = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        With extshState
            .ListOffset = 0
            .ListWidth = 0
            .MaxDrop = 10
            .Editable = True
            ' Uses the shared arrStateList array as the state choices for column 12.
            .Items = arrStateList
        End With
        sprPartnersDetails_Sheet1.Columns(12).CellType = extshState

        extshCountry = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ClsCountry As New ClsError
        With extshCountry
            .Items = ClsCountry.arrCountryList
            .ListWidth = 0
            .ListOffset = 0
            .MaxDrop = 20
            ' Unlike the assessee and state columns, the country column is not editable, so it can
            ' only hold a value picked from arrCountryList.
            .Editable = False
        End With
        sprPartnersDetails_Sheet1.Columns(19).CellType = extshCountry

    End Sub

End Class
