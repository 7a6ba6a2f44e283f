' Rebuilds section 3 of a per-assessee report table for the current assessment year from the
' form's business grid, partner interest and salary grid, income text boxes and stored GST
' details. Existing section 3 rows are deleted first, and the emptied query result is loaded into
' clsSTIncome.dtReport as a schema-bearing table. Each business row then adds a heading, add/less
' rows and nature-specific detail rows, with extra partner interest and remuneration rows when the
' assessee status ends in FIRM. Summary rows for business income, carried-forward losses and GST
' turnover follow, then the table is written back with the same select query.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Diagnostics.Process
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win


Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and writes many form-level fields (NameofBusiness, NetProfitLoss, BookProfit,
    ''' OtherInfo, BussDeatails), so the helper Report* methods called here see the values set for
    ''' the current row.
    ''' </summary>
    Private Sub StatementOfIncomeReportTable()
        ' Both start at 0; SumOfAdjustmentBfrBusiness sums every row's NetProfitLoss and feeds the
        ' common add/less step after the loop.
        Dim SumOfTotalIncomeOfBusiness, SumOfAdjustmentBfrBusiness As Double

        ' Deleting before selecting means the select on the next line returns no rows, so the
        ' report is rebuilt from scratch rather than appended to old rows.
        StrSql = "DELETE FROM " + strReportTable + " WHERE Sec = 3 and AssesseeNo='" + intAssesseeNo.ToString + "' AND AY='" + strAY + "'"
        RunSql(StrSql)

        Dim strSelectSql As String = "SELECT * FROM " + strReportTable + " WHERE Sec = 3 and AssesseeNo='" + intAssesseeNo.ToString + "' AND AY='" + strAY + "'"

        clsSTIncome.dtReport.Clear()
        ' GetTable yields an empty table with the report table's columns, which AddRow and the
        ' Report* helpers fill.
        clsSTIncome.dtReport = GetTable(strSelectSql)

        clsSTIncome.Sec = 3

        ' k is zero-based, while the per-business database rows use serial numbers starting at 1,
        ' hence the k + 1 passed to most helpers.
        For k As Integer = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1

            ' Reset per row; only the single-business firm branch below gives it a non-zero value.
            BookProfit = 0

            NameofBusiness = sprBusiness_Sheet1.Cells(k, 0).Text
            NatureOfBusiness = sprBusiness_Sheet1.Cells(k, 1).Text
            BookOfAccount = sprBusiness_Sheet1.Cells(k, 2).Text
            AuditSection = sprBusiness_Sheet1.Cells(k, 3).Text
            NetProfitLoss = Val(sprBusiness_Sheet1.Cells(k, 4).Value)

            ' Builds OtherInfo from columns 6, 7 and 8: column 8 is preferred over column 6, and a
            ' non-empty column 7 is appended as a code, e.g. col6 "A", col7 "123", col8 "" gives
            ' "A code-123".
            If Not sprBusiness_Sheet1.Cells(k, 7).Text = "" Then
                If Not sprBusiness_Sheet1.Cells(k, 8).Text = "" Then
                    OtherInfo = sprBusiness_Sheet1.Cells(k, 8).Text & " code-" & sprBusiness_Sheet1.Cells(k, 7).Text
                Else
                    OtherInfo = sprBusiness_Sheet1.Cells(k, 6).Text & " code-" & sprBusiness_Sheet1.Cells(k, 7).Text
                End If
            Else
                If Not sprBusiness_Sheet1.Cells(k, 8).Text = "" Then
                    OtherInfo = sprBusiness_Sheet1.Cells(k, 8).Text
                Else
                    OtherInfo = sprBusiness_Sheet1.Cells(k, 6).Text
                End If
            End If

            ' The caption of the button cell in column 5 later selects 44AD or 44ADA detail rows;
            ' a cell without a cell type gives an empty caption and no such details.
            If Not sprBusiness_Sheet1.Cells(k, 5).CellType Is Nothing Then BussDeatails = CType(sprBusiness_Sheet1.Cells(k, 5).CellType, ButtonCellType).Text Else BussDeatails = ""

            ' A row with no nature gets no heading row but still goes through the add/less, detail
            ' and firm steps below.
            If Not NatureOfBusiness = "" Then
                Dim SumOfTotalIncomeOfFirm As Double
                Select Case NatureOfBusiness
                    Case "Income from Firm", "Income from LLP"
                        ' For firm or LLP income the grid's net profit is replaced by the stored
                        ' sum for this business serial, so later totals use that sum.
                        StrSql = "SELECT sum(TotalSalaryInterest) as TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" & strAY & "' AND BussSrNo = " & (k + 1).ToString
                        SumOfTotalIncomeOfFirm = Val(GetSqlvalue(StrSql, Nothing))
                        NetProfitLoss = SumOfTotalIncomeOfFirm
                        ReportAddIncomeFromFirmRows(clsSTIncome.dtReport, CStr(k + 1))
                    Case "Income from AOP/BOI"
                        clsSTIncome.AddRow("• Income as a Member in AOP/BOI - " + NameofBusiness, "", "", "", "", "", "", "")
                        ReportAddIncomeFromAOPBOI(clsSTIncome.dtReport, CStr(k + 1))
                    Case Else
                        Dim strNameofBusiness As String
                        ' The heading is "• name - nature" or "• nature", with "-OtherInfo"
                        ' appended when present.
                        If Not NameofBusiness = "" Then strNameofBusiness = "• " + NameofBusiness + " - " + NatureOfBusiness Else strNameofBusiness = "• " + NatureOfBusiness
                        If Not OtherInfo = "" Then
                            strNameofBusiness += "-" + OtherInfo
                        End If
                        clsSTIncome.AddRow(strNameofBusiness.Replace(" - Customise (No Deemed Sec.)", ""), "", "", "", "", "", "", "")
                        ' Unlike the other helpers, this one receives the zero-based row index k,
                        ' not k + 1.
                        ReportAddNetProfitLossRows(clsSTIncome.dtReport, CShort(k))
                End Select
            End If

            ' UCase makes the FIRM suffix check case-insensitive.
            If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                If chkFirmMultiBuss.Checked Then
                    ReportAddAddLessRows(clsSTIncome.dtReport, k + 1)
                    ' Uses dblAddAmt and dblLessAmt as they stand after the ReportAddAddLessRows
                    ' call just above.
                    SumOfTotalIncomeOfBusiness = SumOfTotalIncomeOfBusiness + (NetProfitLoss + dblAddAmt) - dblLessAmt
                Else
                    ' In sprFirmSalInt row 0, column 1 holds partner interest and column 3 partner
                    ' remuneration; this note is shown when either is positive.
                    If (Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) > 0) Or (Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 0) Then
                        clsSTIncome.AddRow("   (after Interest Rs. " & Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value).ToString & " and Remuneration Rs. " & Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value).ToString & " to Partners)", "", "", "", "", "", "", "")
                    End If
                    ReportAddAddLessRows(clsSTIncome.dtReport, k + 1)
                    ' The Line marker goes on the last Add row: the remuneration row when
                    ' remuneration is positive, otherwise the interest row.
                    If Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 0 Then
                        clsSTIncome.AddRow("   Add : Interest to Partners", "", Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value), "", "", "", "", "")
                    ElseIf Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) > 0 Then
                        clsSTIncome.AddRow("   Add : Interest to Partners", "", Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value), "", "", clsSTIncome.Line, "", "")
                    End If
                    If Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 0 Then
                        clsSTIncome.AddRow("   Add : Remuneration to Partners", "", Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), "", "", clsSTIncome.Line, "", "")
                    End If
                    ' Example: profit 100000, add 5000, less 2000, interest 12000, remuneration
                    ' 30000 gives 145000, which also becomes BookProfit.
                    Dim dblTotalBussForFirm As Double = NetProfitLoss + dblAddAmt - dblLessAmt + Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value)
                    BookProfit = dblTotalBussForFirm
                    If (Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) > 0) Or (Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 0) Then
                        clsSTIncome.AddRow("", "", dblTotalBussForFirm, "", "", "", "", "")
                    End If
                End If
            End If

            If Not UCase(strAssesseeStatus).EndsWith("FIRM") Then
                ReportAddAddLessRows(clsSTIncome.dtReport, k + 1)
            End If

            ' A second dispatch on the trimmed column 1 text chooses the detail rows for specific
            ' natures of business.
            Dim strOutput As String = sprBusiness_Sheet1.Cells(k, 1).Text.Trim
            Select Case strOutput
                Case "LIC Agent"
                    ReportDetailsForLICAgent(clsSTIncome.dtReport, k + 1)
                Case "Civil Construction (Contractor)"
                    ReportDetailsForCivilConstruction(clsSTIncome.dtReport, k + 1)
                Case "Plying & Hiring of Goods Carriage"
                    ReportDetailsForGoodsCarriage(clsSTIncome.dtReport, k + 1)
                Case "Agents of Govt. Bonds & Securities"
                    ReportDetailsForGovtAgent(clsSTIncome.dtReport, k + 1)
                ' Firm and LLP rows already got their detail rows in the first Select Case, so
                ' nothing is added here.
                Case "Income from Firm", "Income from LLP"
                Case "Manufacturing", "Trading in commodity derivatives(Not to be treated as speculative transation)", "Manufacturing cum Trading", "Retail Trading", "Retail & Wholesale Trading", "Wholesale Trading"
                    ReportDetailsForTrading(clsSTIncome.dtReport, k + 1)
                Case Else
                    ' For natures not listed above, the column 5 button caption decides whether
                    ' 44AD or 44ADA detail rows are added.
                    If BussDeatails = "44AD Details" Then
                        Report44ADDefault(clsSTIncome.dtReport, k + 1)
                    ElseIf BussDeatails = "44ADA Details" Then
                        Report44ADADetails(clsSTIncome.dtReport, k + 1)
                    End If
            End Select

            If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                If chkFirmMultiBuss.Checked Then

                Else

                    ' A plain string comparison; with the fixed "YYYY-YY" format, e.g. "2018-19"
                    ' >= "2017-18" is True, so 44AD rows from 2017-18 on get no partner
                    ' deductions.
                    If strAY >= "2017-18" And (BussDeatails = "44AD Details") Then

                    Else
                        ' Allowable interest is interest paid (column 1) minus disallowable
                        ' interest (column 2), e.g. 12000 - 2000 = 10000.
                        clsSTIncome.AddRow("   Less: Interest to partners as authorised by deed and allowable u/s 40(b)(iv)", "", Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) - Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value), "", "", clsSTIncome.Line, "", "")
                        If Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value) > 0 Then
                            clsSTIncome.AddRow("   (Interest Paid to Partners " & FormatNumber(Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value), 0, TriState.False, TriState.False, TriState.True) & " - Interest Disallowable " & FormatNumber(Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value), 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                        Dim dblNewBookProfit As Double
                        ' Column 4 holds the book profit and column 5 the allowable remuneration
                        ' limit; a zero book profit or a non-positive limit omits its row.
                        dblNewBookProfit = Val(sprFirmSalInt_Sheet1.Cells(0, 4).Value)
                        If Not dblNewBookProfit = 0 Then
                            clsSTIncome.AddRow("   Book-Profit for the purpose of sec. 40(b)(v)", "", dblNewBookProfit, "", "", "", "", "")
                        End If
                        Dim dblMaxSalLimit As Double
                        dblMaxSalLimit = Val(sprFirmSalInt_Sheet1.Cells(0, 5).Value)
                        If dblMaxSalLimit > 0 Then
                            clsSTIncome.AddRow("   Less: Remuneration to partners as authorised by deed and allowable u/s 40(b)(v)", "", dblMaxSalLimit, "", "", clsSTIncome.Line, "", "")
                        End If
                    End If
                End If
            End If
            ' For firm or LLP rows this adds the stored firm sum rather than the grid's profit.
            SumOfAdjustmentBfrBusiness = SumOfAdjustmentBfrBusiness + NetProfitLoss
        Next

        ' BussDeatails here holds whatever the loop assigned last, so only the final row's caption
        ' decides whether this block is skipped.
        If chkFirmMultiBuss.Checked Then
            If strAY >= "2017-18" And (BussDeatails = "44AD Details") Then
                'Do Nothing
            Else
                dblMultiBusinessFirmIncomeForWordSOI = dblMultiBusinessFirmIncome
                clsSTIncome.AddRow("#   Total Income before Interest and Salary to Partners", "", dblMultiBusinessFirmIncome, "", "", "", "", "")

                If Val((Me.sprFirmSalInt_Sheet1.Cells(0, 2).Value)) > 0 Then
                    ' Unlike the per-row firm rows, these amounts go in the second amount column.
                    clsSTIncome.AddRow("   Less: Interest to partners as authorised by deed and allowable u/s 40(b)(iv)", Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) - Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value), "", "", "", "", "", "")
                    clsSTIncome.AddRow("   (Interest Paid to Partners " & FormatNumber(Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value), 0, TriState.False, TriState.False, TriState.True) & " - Interest Disallowable " & FormatNumber(Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value), 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                Else
                    clsSTIncome.AddRow("   Less: Interest to Partners allowable u/s 40(b)(iv)", Val(Me.sprFirmSalInt_Sheet1.Cells(0, 1).Value), "", "", "", "", "", "")
                End If

                ' The column 5 value is passed as it is, without Val, both as the amount and
                ' inside the text.
                clsSTIncome.AddRow("   Less: Allowable Salary to Partners u/s 40(b)(v)", Me.sprFirmSalInt_Sheet1.Cells(0, 5).Value, "", "", "", "", "", "")
                clsSTIncome.AddRow("   (Salary Paid to Partners Rs. " & Me.sprFirmSalInt_Sheet1.Cells(0, 5).Value.ToString & ")", "", "", "", "", "", "", "")

                ' Example: interest 12000 plus salary 30000 minus disallowable 2000 gives 40000.
                Dim dblMultiBusiness As Double = (Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 5).Value)) - (Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value))
                clsSTIncome.AddRow("  ", "", dblMultiBusiness, "", "", clsSTIncome.Line, "", "")
            End If
        End If

        If blnCommanAddLess Then
            ' The running total of net profits is placed in the fourth column, with 4 passed where
            ' other rows pass clsSTIncome.Line.
            clsSTIncome.AddRow("", "", "", SumOfAdjustmentBfrBusiness, "", 4, "", "")
            ReportCommanAddLess(clsSTIncome.dtReport, SumOfAdjustmentBfrBusiness)
        End If

        ' A negative speculation profit is reported as a carried-forward loss instead of being
        ' netted into business income.
        If Val(txtSpeculationProfit.Text) < 0 Then
            ' The text box text is passed unchanged, without adding any profit figure.
            clsSTIncome.AddRow("   Income chargeable under the head 'Business/Profession'", "", "", txtBussIncome.Text, "", "", "", "")
            clsSTIncome.AddRow("   Speculation Business losses to be carried forward", "", Val(txtSpeculationProfit.Text), "", "", "", "", "")
            If Val(txtSpecifiedProfit.Text) < 0 Then
                clsSTIncome.AddRow("   Specified Business losses to be carried forward", "", Val(txtSpecifiedProfit.Text), "", "", "", "", "")
            ElseIf Val(txtSpecifiedProfit.Text) > 0 Then
                ' A positive specified profit adds a second business-income row that includes it.
                clsSTIncome.AddRow("   Income chargeable under the head 'Business/Profession'", "", "", Val(txtBussIncome.Text) + Val(txtSpecifiedProfit.Text), "", "", "", "")
            End If
        Else
            If Val(txtSpecifiedProfit.Text) < 0 Then
                clsSTIncome.AddRow("   Income chargeable under the head 'Business/Profession'", "", "", Val(txtBussIncome.Text) + Val(txtSpeculationProfit.Text), "", "", "", "")
                clsSTIncome.AddRow("   Specified Business losses to be carried forward", "", Val(txtSpecifiedProfit.Text), "", "", "", "", "")
            Else
                ' With no losses, all three are summed, e.g. 50000 + 3000 + 0 = 53000.
                clsSTIncome.AddRow("   Income chargeable under the head 'Business/Profession'", "", "", Val(txtBussIncome.Text) + Val(txtSpeculationProfit.Text) + Val(txtSpecifiedProfit.Text), "", "", "", "")
            End If
        End If

        ' Rows added through AddRow and the helpers get the assessee number here, before the table
        ' is saved.
        For iRowCnt As Integer = 0 To clsSTIncome.dtReport.Rows.Count - 1
            clsSTIncome.dtReport.Rows(iRowCnt).Item("AssesseeNo") = intAssesseeNo
        Next

        ' GST rows appear only when the option GSTDtls exists and is "True"; GSTinDetails chooses
        ' per-row listing over totals per GSTIN.
        If dtOption.Select("KeyName ='GSTDtls'").Length > 0 Then
            Dim blnGSTinDetails As Boolean = False
            If dtOption.Select("KeyName ='GSTinDetails'").Length > 0 Then
                If dtOption.Select("KeyName ='GSTinDetails'")(0).Item("KeyValue").ToString = "True" Then
                    blnGSTinDetails = True
                End If
            End If
            If dtOption.Select("KeyName ='GSTDtls'")(0).Item("KeyValue").ToString = "True" Then
                If blnGSTinDetails Then
                    StrSql = "select * from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowNo"
                Else
                    ' Sums GSTAmt per GSTINNo, so each GSTIN yields one turnover line.
                    StrSql = "select GSTINNo,sum(GSTAmt) as GSTAmt from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by GSTINNo"
                End If
                Dim dtGSTInformationWRTBusiness As DataTable = GetTable(StrSql)
                For iBuss As Short = 0 To dtGSTInformationWRTBusiness.Rows.Count - 1
                    ' Only GSTIN values longer than 10 characters produce a row; shorter or empty
                    ' ones are skipped.
                    If Len(dtGSTInformationWRTBusiness.Rows(iBuss).Item("GSTINNo").ToString) > 10 Then
                        clsSTIncome.AddRow("# GST No. - " + dtGSTInformationWRTBusiness.Rows(iBuss).Item("GSTINNo").ToString + " annual turnover Rs. " & Val(dtGSTInformationWRTBusiness.Rows(iBuss).Item("GSTAmt").ToString).ToString, "", "", "", "", "", "", "")
                    End If
                Next
            End If
        End If

        ' Saves dtReport through the same select used to load it, so the rows go back to the Sec =
        ' 3 data for this assessee and year.
        UpdateDataSet(strSelectSql, clsSTIncome.dtReport)

    End Sub

#Region "Auto Generated Code"
#End Region

End Class
