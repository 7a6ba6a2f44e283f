' Computes interest under section 234B month by month into the spr234BDetails grid and handles
' several tax-detail form events. CalculateInterest234B reads the tax, advance tax and return-date
' boxes. It uses GetSATaxPaidInMonth to apply each month's self-assessment payments from
' sprTaxPaidBeforeSA, then writes the rounded interest total to txt234B.
' CalculateInterest234CForCGGain copies capital-gain shortfall figures from frmCGAdvanceTax into
' sprAdvanceTax and re-totals it. STIncomeRelief89 rebuilds the section 89 relief statement rows
' in the report table from form-level figures such as strAY and intAssesseeNo.
Option Strict Off
Option Explicit On

Imports System.Globalization

Imports System.Data.OleDb
Imports FarPoint.Win.Spread



Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one grid row per month from April of the year in strAYLeft up to the return date. The
    ''' total of the monthly interest column becomes the 234B amount. Self-assessment payments found
    ''' for a month reduce both the carried interest and the shortfall that later months charge
    ''' interest on.
    ''' </summary>
    Public Sub CalculateInterest234B()
        ' Any runtime error jumps to Err_Renamed, which logs it, reports it and leaves the sub.
        On Error GoTo Err_Renamed
        Dim dblTaxAftTDSForInt As Double
        Dim intNoMonth As Integer
        Dim intLoop As Integer = 0
        Dim dblCumAdvTax As Double
        Dim dblCumAdvTaxInMonth As Double
        Dim dblAdvTaxInMonth As Double
        Dim dblCumShortAdvTax As Double
        Dim dblInterestAmt As Double
        Dim dtPayDate As Date
        Dim dblSATax As Double = 0
        ' Chooses the tax figure that interest is computed on. The 44AD figure is only considered
        ' when it equals the tax after TDS, is backed by a positive amount, and the assessment
        ' year string sorts at or before "2016-17".
        If (Val(txtTaxAfterTDS44AD.Text) = Val(txtTaxAftTDS.Text)) And ((Val(txtTaxAfterTDS44AD.Text) > 0 Or dbl44ADIncomeForInterest > 0) And strAY <= "2016-17") Then
            If strAY >= "2018-19" Then
                dblTaxAftTDSForInt = Val(txtTaxAftTDS.Text)
            Else
                dblTaxAftTDSForInt = Val(txtTaxAfterTDS44AD.Text)
            End If

        Else
            dblTaxAftTDSForInt = Val(txtTaxAftTDS.Text)
        End If

        ' No 234B interest arises when the tax base is under 10,000, or for resident senior or
        ' very senior citizens without business income. The grid is then reset to two blank rows.
        If Val(dblTaxAftTDSForInt) < 10000 Or (strResStatus = "Resident" And (blnSeniorCitizen Or blnVerySeniorCitizen) And blnBPIncome = False) Then
            spr234BDetails_Sheet1.RowCount = 0
            txt234B.Text = 0
            spr234BDetails_Sheet1.RowCount = 0
            spr234BDetails_Sheet1.RowCount = 2
        Else
            ' An unreadable return date zeroes the interest and shows the current culture's short
            ' date pattern next to the entered text.
            If IsDate(mskReturnDate.Text) = False Then
                txt234B.Text = 0

                ShowErrorMessage("Date format should be dd/MM/yyyy but it in " & CultureInfo.CurrentUICulture.DateTimeFormat.ShortDatePattern & mskReturnDate.Text)
            Else
                dblSATax = 0
                ' The count is inclusive of both end months: a return date of 15 July after a 1
                ' April start gives a DateDiff of 3, so 4 rows (Apr to Jul).
                intNoMonth = DateDiff(DateInterval.Month, CDate("01/04/" & strAYLeft), CDate(mskReturnDate.Text)) + 1


                spr234BDetails_Sheet1.RowCount = 0
                ' Interest is only computed when advance tax paid is below 90% of the tax base.
                ' For example, on a base of 100,000, advance tax of 89,999 triggers it and 90,000
                ' does not.
                If Val(txtAdvTax.Text) < (Val(dblTaxAftTDSForInt) * 90) / 100 Then
                    'Register No 14
                    spr234BDetails_Sheet1.RowCount = intNoMonth
                    dblCumAdvTax = 0
                    dblCumAdvTaxInMonth = 0
                    ' The shortfall carried through the loop starts as base minus advance tax
                    ' paid, and payments found in later months reduce it.
                    dblCumAdvTax = dblTaxAftTDSForInt - Val(txtAdvTax.Text)

                    dtPayDate = "01/04/" & strAYLeft

                    For intLoop = 0 To intNoMonth - 1
                        spr234BDetails_Sheet1.Cells(intLoop, 0).Text = dtPayDate.ToString("MMM")
                        spr234BDetails_Sheet1.Cells(intLoop, 1).Text = dtPayDate.ToString("yyyy")

                        spr234BDetails_Sheet1.Cells(intLoop, 2).Value = dblCumAdvTax
                        ' Monthly interest is 1% of the shortfall after dropping the part below a
                        ' whole hundred: 25,450 becomes 25,400, giving 254.
                        spr234BDetails_Sheet1.Cells(intLoop, 3).Value = CLng((dblCumAdvTax - (dblCumAdvTax Mod 100)) * 0.01)
                        ' The running interest total takes only column 3, so the payment columns
                        ' affect it only through the reduced shortfall in later rows.
                        dblCumAdvTaxInMonth += Val(spr234BDetails_Sheet1.Cells(intLoop, 3).Value)

                        If intLoop = 0 Then
                            ' Only the first month carries 234A plus 234C interest into column 4,
                            ' and only when tax was paid before self-assessment. Each of these
                            ' uses the user-entered figure when its checkbox is ticked.
                            If Val(txtTaxPaidBeforeSA.Text) > 0 Then


                                dblSATax = 0
                                If chk234A.Checked Then
                                    dblSATax = Val(txt234AUser.Text)
                                Else
                                    dblSATax = Val(txt234A.Text)
                                End If
                                If chk234C.Checked Then
                                    dblSATax += Val(txt234CUser.Text)
                                Else
                                    dblSATax += Val(txt234C.Text)
                                End If

                                spr234BDetails_Sheet1.Cells(intLoop, 4).Value = dblSATax

                            Else
                                spr234BDetails_Sheet1.Cells(intLoop, 4).Value = 0
                            End If
                        Else
                            spr234BDetails_Sheet1.Cells(intLoop, 4).Value = 0
                        End If
                        ' Column 5 is the interest still owed at this month. Row 0 starts from its
                        ' own interest plus the 234A/234C amount, and later rows add this month's
                        ' interest to the previous row's unpaid balance in column 10.
                        If intLoop = 0 Then
                            spr234BDetails_Sheet1.Cells(intLoop, 5).Value = Val(spr234BDetails_Sheet1.Cells(intLoop, 3).Value) + Val(spr234BDetails_Sheet1.Cells(intLoop, 4).Value)
                        Else
                            spr234BDetails_Sheet1.Cells(intLoop, 5).Value = Val(spr234BDetails_Sheet1.Cells(intLoop - 1, 10).Value) + Val(spr234BDetails_Sheet1.Cells(intLoop, 3).Value)
                        End If

                        ' Rebuilds a date from the month and year text already written in columns
                        ' 0 and 1 so the payment lookup matches the same calendar month.
                        spr234BDetails_Sheet1.Cells(intLoop, 6).Value = GetSATaxPaidInMonth(CDate("01-" & spr234BDetails_Sheet1.Cells(intLoop, 0).Text & "-" & spr234BDetails_Sheet1.Cells(intLoop, 1).Text))

                        ' A payment in the month is first set against accumulated interest, so
                        ' column 7 holds the smaller of owed interest and amount paid.
                        If Val(spr234BDetails_Sheet1.Cells(intLoop, 6).Value) > 0 Then
                            If Val(spr234BDetails_Sheet1.Cells(intLoop, 5).Value) <= Val(spr234BDetails_Sheet1.Cells(intLoop, 6).Value) Then
                                spr234BDetails_Sheet1.Cells(intLoop, 7).Value = Val(spr234BDetails_Sheet1.Cells(intLoop, 5).Value)
                            Else
                                spr234BDetails_Sheet1.Cells(intLoop, 7).Value = Val(spr234BDetails_Sheet1.Cells(intLoop, 6).Value)
                            End If
                        Else
                            spr234BDetails_Sheet1.Cells(intLoop, 7).Value = 0
                        End If

                        ' Whatever remains of the payment after interest goes to column 8 and
                        ' reduces the shortfall. For example, a payment of 20,000 against 500 owed
                        ' leaves 19,500.
                        If Val(spr234BDetails_Sheet1.Cells(intLoop, 6).Value) > 0 Then
                            spr234BDetails_Sheet1.Cells(intLoop, 8).Value = Val(spr234BDetails_Sheet1.Cells(intLoop, 6).Value) - Val(spr234BDetails_Sheet1.Cells(intLoop, 7).Value)
                        End If

                        ' The shortfall never goes below zero. Continuing the example, 50,000 less
                        ' 19,500 leaves 30,500, so next month's interest is 305.
                        dblCumAdvTax = IIf(dblCumAdvTax - Val(spr234BDetails_Sheet1.Cells(intLoop, 8).Value) > 0, dblCumAdvTax - Val(spr234BDetails_Sheet1.Cells(intLoop, 8).Value), 0)
                        spr234BDetails_Sheet1.Cells(intLoop, 9).Value = dblCumAdvTax
                        ' Interest left unpaid after this month's payment is floored at zero and
                        ' feeds the next row's column 5.
                        spr234BDetails_Sheet1.Cells(intLoop, 10).Value = IIf(Val(spr234BDetails_Sheet1.Cells(intLoop, 5).Value) - Val(spr234BDetails_Sheet1.Cells(intLoop, 7).Value) > 0, Val(spr234BDetails_Sheet1.Cells(intLoop, 5).Value) - Val(spr234BDetails_Sheet1.Cells(intLoop, 7).Value), 0)

                        dtPayDate = dtPayDate.AddMonths(1)
                    Next

                    ' The displayed 234B figure is the sum of the monthly 1% amounts, rounded to a
                    ' whole number.
                    txt234B.Text = Math.Round(dblCumAdvTaxInMonth)

                Else
                    txt234B.Text = 0
                End If
            End If
        End If

LblExit:
        Exit Sub
' Errors are logged under this method's name and reported before the normal exit path runs.
Err_Renamed:
        LogError("frmTaxDetail - CalculateInterest234B()")
        ReportErrors()
        GoTo LblExit

    End Sub
    ''' <summary>
    ''' Sums column 4 of every tax-paid row whose column 2 date falls in the same month and year as
    ''' dtMonthDate. Rows whose date text does not parse are skipped, and no match gives 0.
    ''' </summary>
    Private Function GetSATaxPaidInMonth(ByVal dtMonthDate As Date) As Double
        Dim intRow As Integer = 0
        Dim dblSATax As Double = 0
        For intRow = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
            If IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(intRow, 2).Text) Then
                ' Month and year are compared as formatted strings ("MMM" and "yyyy"), so the day
                ' is ignored.
                If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(intRow, 2).Text).ToString("MMM") = dtMonthDate.ToString("MMM") And CDate(sprTaxPaidBeforeSA_Sheet1.Cells(intRow, 2).Text).ToString("yyyy") = dtMonthDate.ToString("yyyy") Then
                    dblSATax += Val(sprTaxPaidBeforeSA_Sheet1.Cells(intRow, 4).Value)
                End If
            End If
        Next
        GetSATaxPaidInMonth = dblSATax
    End Function

    ''' <summary>
    ''' Marks the details as changed and opens the challan form with a one-based installment number
    ''' taken from the clicked row.
    ''' </summary>
    Private Sub sprAdvanceTax_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAdvanceTax.ButtonClicked
        blnTaxDetailsItemChanged = True
        frmAdvChallan.lblInstallmentNo.Text = e.Row + 1
        frmAdvChallan.Show()
        frmAdvChallan.BringToFront()
    End Sub
    Public Sub sprAdvanceTax_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        blnTaxDetailsItemChanged = True
        ' Only edits in column 3 clear the advance tax, 234C and installment totals before 234C is
        ' recalculated through CalculateInterest234C.
        If e.Column = 3 Then
            txtAdvTax.Text = 0
            txt234C.Text = 0
            txtAdvTotalInte.Text = ""
            txtAdvTotalInstall.Text = ""
            CalculateInterest234C()
        End If
    End Sub
    Private Sub btn234B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn234B.Click
        If grb234BDetails.Visible = True Then
            grb234BDetails.Visible = False
            btn234B.Text = ">>"
        Else
            ' The panel is placed and sized each time it opens, and the button caption shows which
            ' way the next click will toggle.
            grb234BDetails.Location = New Point(395, 250)
            grb234BDetails.Size = New Point(573, 180)
            grb234BDetails.Visible = True
            grb234BDetails.BringToFront()
            btn234B.Text = "<<"
        End If
    End Sub
    ''' <summary>
    ''' Shows frmCGAdvanceTax, asks it for taken and shortfall amounts per installment, and writes
    ''' them into columns 5 and 6 of the advance tax sheet before re-totalling.
    ''' </summary>
    Private Sub CalculateInterest234CForCGGain()
        frmCGAdvanceTax.Show()
        Dim blnOnSTTGain As Boolean = False
        Dim blnSurCharge As Boolean = False
        Dim dblTakenCharge15 As Double
        Dim dblTaken15_1 As Double
        Dim dblTaken15_2 As Double
        Dim dblTaken15_3 As Double
        Dim dblTaken15_4 As Double
        Dim dblShortCharge15 As Double
        Dim dblShort15_1 As Double
        Dim dblShort15_2 As Double
        Dim dblShort15_3 As Double
        Dim dblShort15_4 As Double
        Dim strSecRate As String = 0

        ' When surcharge exists, the rate passed on is surcharge over tax after rebate as a
        ' percentage, then divided by 100. For example, 1,500 on 15,000 gives 10, passed as 0.10.
        If Val(txtSC.Text) > 0 Then
            blnSurCharge = True
            strSecRate = Replace(lblSecRate.Text, "@", "")
            strSecRate = Trim(Replace(strSecRate, "%", ""))
            strSecRate = Val(txtSC.Text) / Val(txtTaxAftRebate.Text) * 100
        End If


        ' Companies and non-companies from "2017-18" on fill rows 0 to 4. The first argument is
        ' True only for the three company statuses.
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
            frmCGAdvanceTax.CalculateCGShortFall(True, blnSurCharge, CDbl(Val(strSecRate) / 100), dblTakenCharge15, dblTaken15_1, dblTaken15_2, dblTaken15_3, dblTaken15_4, dblShortCharge15, dblShort15_1, dblShort15_2, dblShort15_3, dblShort15_4)
            frmCGAdvanceTax.BringToFront()
            sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblTakenCharge15
            sprAdvanceTax_Sheet1.Cells(0, 6).Value = dblShortCharge15
            sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblTaken15_1
            sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblShort15_1
            sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblTaken15_2
            sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblShort15_2
            sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblTaken15_3
            sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblShort15_3
            sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblTaken15_4
            sprAdvanceTax_Sheet1.Cells(4, 6).Value = dblShort15_4
        Else
            ' Assessment years are compared as strings, which orders correctly while every value
            ' keeps the same "yyyy-yy" shape.
            If strAY >= "2017-18" Then
                frmCGAdvanceTax.CalculateCGShortFall(False, blnSurCharge, CDbl(Val(strSecRate) / 100), dblTakenCharge15, dblTaken15_1, dblTaken15_2, dblTaken15_3, dblTaken15_4, dblShortCharge15, dblShort15_1, dblShort15_2, dblShort15_3, dblShort15_4)
                frmCGAdvanceTax.BringToFront()
                sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblTakenCharge15
                sprAdvanceTax_Sheet1.Cells(0, 6).Value = dblShortCharge15
                sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblTaken15_1
                sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblShort15_1
                sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblTaken15_2
                sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblShort15_2
                sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblTaken15_3
                sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblShort15_3
                sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblTaken15_4
                sprAdvanceTax_Sheet1.Cells(4, 6).Value = dblShort15_4
            Else
                ' For earlier years the values are written one row lower, starting at row 1. Row 0
                ' and the fourth installment values are left as they were.
                frmCGAdvanceTax.CalculateCGShortFall(False, blnSurCharge, CDbl(Val(strSecRate) / 100), dblTakenCharge15, dblTaken15_1, dblTaken15_2, dblTaken15_3, dblTaken15_4, dblShortCharge15, dblShort15_1, dblShort15_2, dblShort15_3, dblShort15_4)
                frmCGAdvanceTax.BringToFront()
                sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblTakenCharge15
                sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblShortCharge15
                sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblTaken15_1
                sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblShort15_1
                sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblTaken15_2
                sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblShort15_2
                sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblTaken15_3
                sprAdvanceTax_Sheet1.Cells(4, 6).Value = dblShort15_3
            End If
        End If
        ' Totals are recalculated after the cells change so the sheet's summary reflects the new
        ' shortfall figures.
        CalculateAdvTaxSheetTotal()

    End Sub
    Private Sub btnAOPBOI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAOPBOI.Click
        frmAOP_BOI.Show()
        frmAOP_BOI.BringToFront()
    End Sub
    Private Sub picNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picNext.Click
        ' Toggles the control strip, giving it a fixed size each time it is shown.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the section 89 relief statement as report rows tagged Sec 103. It lists the relief
    ''' summary (items a to e) followed by the working for tax excluding arrears, then saves the
    ''' rows back to strReportTable.
    ''' </summary>
    Private Sub STIncomeRelief89()
        On Error GoTo ERR1

        Dim strSelectSql As String
        Dim dblAddIncome As Double = 0
        ' Rows added through clsSTIncome are tagged with this section number.
        clsSTIncome.Sec = 103

        ' Stored statement rows are removed first so that rerunning the statement does not
        ' duplicate lines.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 105 or Sec = 103 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        Call RunSql(StrSql)

        ' The select runs after the delete, and the resulting table is both where new rows are
        ' added and the query later used to save them.
        strSelectSql = "SELECT * FROM " & strReportTable & " WHERE Sec = 103 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        clsSTIncome.dtReport.Clear()
        clsSTIncome.dtReport = GetTable(strSelectSql)

        ' The summary shows relief as c minus d, where c is tax including arrears minus tax
        ' excluding arrears.
        clsSTIncome.AddRow("a. Tax on Income for A.Y." & strAY.ToString & " including arrears -", txtTaxPlusCess.Text, , , , , , )
        clsSTIncome.AddRow("b. Tax on Income for A.Y. " & strAY.ToString & " excluding arrears** -", dblTaxPlusCessExcludingArrears, , , clsSTIncome.Line, , , )
        clsSTIncome.AddRow("c. Difference (a-b)", dblDiffInTaxForRelief, , , , , , )
        clsSTIncome.AddRow("d. Tax difference as per 'Table A' enclosed -", dblDiffArrears, , , clsSTIncome.Line, , , )
        clsSTIncome.AddRow("e. Relief u/s 89 (c-d)", dblReliefForArrears, , , , , , )

        clsSTIncome.AddRow("", , , , , , , )
        clsSTIncome.AddRow("**Calculation of Tax Excluding Arrears", , , , , , , )
        clsSTIncome.AddRow("", , , , , , , )

        clsSTIncome.AddRow("Salary Including Arrears", dblSalaryBefStdDed, , , , , , )
        clsSTIncome.AddRow("Less: Arrears Received", dblArrears, , , clsSTIncome.Line, , , )
        clsSTIncome.AddRow("", dblSalaryBefStdDed - dblArrears, , , , , , )
        clsSTIncome.AddRow("Less: Standard Deduction", dblSalStdDeduction, , , , , , )

        ' Professional tax and entertainment allowance are listed together when both are nonzero,
        ' and professional tax alone when only it is nonzero.
        If dblPT <> 0 And dblEnter <> 0 Then
            clsSTIncome.AddRow("         Professional Tax", dblPT, , , , , , )
            clsSTIncome.AddRow("         Entertainment Allowance", dblEnter, , , clsSTIncome.Line, , , )
        Else
            If dblPT <> 0 Then
                clsSTIncome.AddRow("        Professional Tax", dblPT, , , clsSTIncome.Line, , , )
            End If
        End If

        ' For example, 600,000 salary less 100,000 arrears, 2,500 professional tax, no
        ' entertainment allowance and 50,000 standard deduction gives 447,500.
        clsSTIncome.AddRow("Salary excluding arrears", dblSalaryBefStdDed - dblArrears - dblPT - dblEnter - dblSalStdDeduction, , , , , , )

        ' Other heads are income before deductions minus salary income, plus long-term capital
        ' gain after set-off. The line appears only when nonzero, but the value is always used in
        ' the income total.
        dblAddIncome = (dblIncomeBefDed - dblSalaryIncome + dblLTCGAftSetoff)
        If dblAddIncome <> 0 Then
            clsSTIncome.AddRow("Add: Income from any other heads", dblAddIncome, , , , , , )
        End If
        clsSTIncome.AddRow("Less: Deductions under chapter VI-A", dblDeduction, , , clsSTIncome.Line, , , )
        clsSTIncome.AddRow("Income excluding arrears", dblSalaryBefStdDed - dblArrears - dblPT - dblEnter - dblSalStdDeduction + dblAddIncome - dblDeduction, , , clsSTIncome.Line, , , )

        clsSTIncome.AddRow("", , , , , , , )
        clsSTIncome.AddRow("Tax", dblTaxExcludingArrears, , , clsSTIncome.Line, , , )
        If dblRebate87AExculdingArrears > 0 Then
            clsSTIncome.AddRow("Less: Rebate", dblRebate87AExculdingArrears, , , , , , )
        End If
        ' The balance and surcharge lines appear only when surcharge after rebate is positive.
        If dblSCExcludingArrearsAftRebate > 0 Then
            clsSTIncome.AddRow("Balance", dblTaxExcludingArrearsAftRebate, , , , , , )
            clsSTIncome.AddRow("Add: Surcharge " & strSCRateArrears.ToString, dblSCExcludingArrearsAftRebate, , , , , , )

        End If
        ' The cess label reads 4% from assessment year "2019-20" onward and 3% before. Only the
        ' label changes, since the amount comes from dblCessExcludingArrears either way.
        If strAY >= "2019-20" Then
            clsSTIncome.AddRow("Add: Education Cess @ 4%", dblCessExcludingArrears, , , clsSTIncome.Line, , , )
        Else
            clsSTIncome.AddRow("Add: Education Cess @ 3%", dblCessExcludingArrears, , , clsSTIncome.Line, , , )
        End If

        clsSTIncome.AddRow("Tax excluding Arrears", dblTaxPlusCessExcludingArrears, , , clsSTIncome.Line, , , )

        ' Writes the rebuilt rows back through the same select used to load the table.
        Call UpdateDataSet(strSelectSql, clsSTIncome.dtReport)
LBLEXIT:
        Exit Sub
ERR1:
        LogError("frmTaxDetail - STIncomeRelief89()")
        ReportErrors()
        GoTo LBLEXIT
    End Sub



End Class
