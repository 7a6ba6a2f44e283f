' Loads the saved figures for one assessee and assessment year (intAssesseeNo, strAY) into the
' ITR2 form: the interest text boxes and the deduction, current-year set-off, brought-forward
' set-off and carried-forward loss grids. Each fill routine runs its own query through
' Connect.GetTable into the form-level strsql and writes cells at fixed row and column positions,
' so those grid rows must already exist. Some routines read grids filled by others:
' FillScheduleBFLA copies from the current-year set-off grid and then drives FillCGQuartlyBreakUp,
' and FillScheduleCFL can fall back on the brought-forward set-off grid. Those values are current
' only if the grid they read was filled first. Four of the routines log a failure through ClsError
' and leave early, keeping any cells already written.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "SubFunctions used to support frmITR2"
    ''' <summary>
    ''' Fills the 234A, 234B and 234C interest boxes from the first InterestDetails row. It also
    ''' sets the return code from the saved due date and filing date.
    ''' </summary>
    Private Sub FillInterestDetails()
        On Error GoTo ErrHand
        Dim dtInterest As New DataTable
        Dim strDueDate, strReturnFiledOn As String

        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' ;"
        dtInterest = Connect.GetTable(strsql)
        If dtInterest.Rows.Count > 0 Then
            ' Val turns an empty or DBNull flag into 0, so the system-computed figure is shown
            ' unless the flag holds 1 or more; only then is the user-entered figure used.
            If Val(dtInterest.Rows(0)("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dtInterest.Rows(0)("Int234AUser").ToString
            Else
                txtInt234A.Text = dtInterest.Rows(0)("Int234ASystem").ToString
            End If
            If Val(dtInterest.Rows(0)("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dtInterest.Rows(0)("Int234BUser").ToString
            Else
                txtInt234B.Text = dtInterest.Rows(0)("Int234BSystem").ToString
            End If
            If Val(dtInterest.Rows(0)("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dtInterest.Rows(0)("Int234CUser").ToString
            Else
                txtInt234C.Text = dtInterest.Rows(0)("Int234CSystem").ToString
            End If

            strDueDate = dtInterest.Rows(0)("DueDate").ToString
            strReturnFiledOn = dtInterest.Rows(0)("ReturnFileOn").ToString
            'if Due Date is more Than Return Filed Date then Return Code Should be ON Time and Vice Versa
            If cboReturnType.Text = "Original" Then
                ' The return code changes only for an Original return whose two stored dates both
                ' parse; in every other case cboReturnCode keeps its current selection.
                If IsDate(strDueDate) And IsDate(strReturnFiledOn) Then
                    ' Filing on or before the due date picks index 0; filing even one day after it
                    ' picks index 1.
                    If CDate(strDueDate) >= CDate(strReturnFiledOn) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
        End If

ErrExit:
        Exit Sub
' On any runtime error the routine logs its name and reports it, then resumes at ErrExit, so text
' boxes filled before the error keep their values.
ErrHand:
        Dim strerr As String = "frmITR2 - FillInterest"
        ClsError.LogError(strerr)
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub
    ''' <summary>
    ''' Builds the deduction grid from the Deduction rows, one grid row per deduction. 80CCE is
    ''' expanded from Investment80CCE into separate 80C and 80CCD rows, and all 80D rows are merged
    ''' into a single row.
    ''' </summary>
    Private Sub FillDeductionDetails()
        On Error GoTo ErrHand
        ' 1B calculation from 2016-17
        Dim lngDedCCE As Long
        Dim lngDedCCED As Long
        Dim lngDedCCE1B As Long
        Dim lngDedCCED2 As Long

        Dim lngDed80D As Long
        Dim lngDed80DD As Long
        ' row is the next free grid row and starts at 0; the grid grows by one row whenever row
        ' reaches RowCount.
        Dim row As Short
        Dim i As Short

        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        Dim dtDeduction As DataTable = Connect.GetTable(strsql)
        For i = 0 To dtDeduction.Rows.Count - 1
            If row >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
            ' Only the text before the first "-" is compared, trimmed, so a value such as "80CCE -
            ' anything" matches "80CCE".
            If dtDeduction.Rows(i)("Deduction").ToString.Split("-")(0).Trim = "80CCE" Then
                strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
                Dim strCCEInvestmentDesc As String = ""
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    ' Each investment is sorted by its description into a bucket; anything not
                    ' marked as an 80CCD part counts toward 80C.
                    For intM = 0 To dt1.Rows.Count - 1
                        strCCEInvestmentDesc = dt1.Rows(intM)("InvestmentDesc").ToString()
                        ' "80CCD(1B)" does not contain "80CCD(1)" as a substring, because "B"
                        ' follows the "1", so 1B amounts are not taken by this first test.
                        If strCCEInvestmentDesc.Contains("80CCD(1)") Then
                            lngDedCCED = lngDedCCED + Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                        ElseIf strCCEInvestmentDesc.Contains("80CCD(2)") Then
                            lngDedCCED2 = lngDedCCED2 + Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                        ElseIf strCCEInvestmentDesc.Contains("80CCD(1B)") Then
                            lngDedCCE1B = lngDedCCE1B + Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                        Else
                            lngDedCCE = lngDedCCE + Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                        End If
                    Next

                End If
                sprDeduction_Sheet1.Cells(row, 0).Text = "80C"
                sprDeduction_Sheet1.Cells(row, 1).Text = lngDedCCE
                ' The deductible 80C amount is capped at 150000; a gross of 180000 shows 180000 in
                ' column 1 and 150000 in column 2.
                sprDeduction_Sheet1.Cells(row, 2).Text = IIf(lngDedCCE > 150000, 150000, lngDedCCE)
                row += 1

                If lngDedCCED > 0 Then
                    sprDeduction_Sheet1.Cells(row, 0).Text = "80CCDEmployeeOrSE"
                    sprDeduction_Sheet1.Cells(row, 1).Text = lngDedCCED
                    ' The 80CCD(1) amount shares the 150000 cap with 80C, so it only fills the
                    ' room that 80C leaves.
                    If lngDedCCE >= 150000 Then
                        sprDeduction_Sheet1.Cells(row, 2).Text = 0
                    Else
                        Dim diff As Double
                        ' With 80C 120000 and 80CCD(1) 50000, diff is -20000 and 30000 is allowed.
                        ' With 80C 100000 and 80CCD(1) 30000, diff is 20000 and the full 30000 is
                        ' allowed.
                        diff = ((150000 - (lngDedCCE + lngDedCCED)))
                        If diff < 0 Then
                            sprDeduction_Sheet1.Cells(row, 2).Text = lngDedCCED + diff
                        Else
                            sprDeduction_Sheet1.Cells(row, 2).Text = lngDedCCED
                        End If

                    End If
                    row += 1

                    If row >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                End If

                If lngDedCCED2 > 0 Then
                    sprDeduction_Sheet1.Cells(row, 0).Text = "80CCDEmployer"
                    sprDeduction_Sheet1.Cells(row, 1).Text = lngDedCCED2
                    sprDeduction_Sheet1.Cells(row, 2).Text = lngDedCCED2
                    row += 1

                    If row >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                End If

                ' This is a string comparison, which orders "yyyy-yy" years by their leading year,
                ' so "2017-18" passes and "2015-16" does not.
                If lngDedCCE1B > 0 And strAY >= "2016-17" Then
                    sprDeduction_Sheet1.Cells(row, 0).Text = "80CCD1B"
                    sprDeduction_Sheet1.Cells(row, 1).Text = lngDedCCE1B
                    sprDeduction_Sheet1.Cells(row, 2).Text = lngDedCCE1B
                    row += 1

                    If row >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                End If
            ElseIf dtDeduction.Rows(i)("Deduction").ToString.Split("-")(0).Trim = "80D" Then   'take it separately with other
                lngDed80DD = lngDed80DD + Val(dtDeduction.Rows(i)("DeductibleAmt").ToString)
                lngDed80D = lngDed80D + Val(dtDeduction.Rows(i)("DedGrossAmt").ToString)
            ElseIf dtDeduction.Rows(i)("Deduction").ToString.Split("-")(0).Trim = "80CCD(2)" Then   'take it separately with other
                sprDeduction_Sheet1.Cells(row, 0).Text = "80CCDEmployer"
                sprDeduction_Sheet1.Cells(row, 1).Text = dtDeduction.Rows(i)("DedGrossAmt").ToString
                sprDeduction_Sheet1.Cells(row, 2).Text = dtDeduction.Rows(i)("DeductibleAmt").ToString
                row += 1
                If row >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
            Else
                sprDeduction_Sheet1.Cells(row, 0).Text = dtDeduction.Rows(i)("Deduction").ToString.Split("-")(0).Trim
                sprDeduction_Sheet1.Cells(row, 1).Text = dtDeduction.Rows(i)("DedGrossAmt").ToString
                sprDeduction_Sheet1.Cells(row, 2).Text = dtDeduction.Rows(i)("DeductibleAmt").ToString
                row += 1
                If row >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
            End If
        Next
        ' A single combined 80D row is added only when the summed deductible amount is positive.
        If lngDed80DD > 0 Then
            sprDeduction_Sheet1.Cells(row, 0).Text = "80D"
            sprDeduction_Sheet1.Cells(row, 1).Text = lngDed80D
            sprDeduction_Sheet1.Cells(row, 2).Text = lngDed80DD
            row += 1

        End If
        ' The grid's change handler is called directly once all rows are written, with Nothing for
        ' both the sender and the event arguments.
        sprDeduction_Change(Nothing, Nothing)
ErrExit:
        Exit Sub
ErrHand:
        Dim strerr As String = "frmITR2 - FillDeduction()"
        ClsError.LogError(strerr)
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub
    ''' <summary>
    ''' Writes each CurrSetOff record into a fixed row of the current-year set-off grid, chosen by
    ''' its SourceOfIncome. Row 0 is not written by this loop.
    ''' </summary>
    Private Sub FillScheduleCYLA()
        Dim dt As New DataTable
        Dim row As Integer = 0

        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "'"
        dt = Connect.GetTable(strsql)

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Rows 1 to 9 follow the source order below; business and speculation records are
                ' skipped and leave their rows untouched.
                Select Case dt.Rows(i)("SourceOfIncome")
                    Case "Salaries"
                        row = 1
                    Case "House Property"
                        row = 2
                    Case "Business/Profession"
                        Continue For
                    Case "Speculation Business"
                        Continue For
                    Case "STCG Taxable @ 15 %"
                        row = 3
                    Case "STCG Taxable @ 30%"
                        row = 4
                    Case "STCG Taxable @ Normal Rates"
                        row = 5
                    Case "LTCG Taxable @10%"
                        row = 6
                    Case "LTCG Taxable @20%"
                        row = 7
                    Case "Other Source"
                        row = 8
                    Case "Owning Race Horses"
                        row = 9
                End Select
                ' Columns 1 to 4 hold the income, the house property loss set off, the
                ' other-source loss set off and the income remaining after set-off.
                sprCurrYearSetoff_Sheet1.Cells(row, 1).Text = dt.Rows(i)("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(row, 2).Text = dt.Rows(i)("HPLossSetOff").ToString
                sprCurrYearSetoff_Sheet1.Cells(row, 3).Text = dt.Rows(i)("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(row, 4).Text = dt.Rows(i)("CurrYearIncome").ToString
            Next
        End If
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Fills the carried-forward loss grid from the BfLosses rows, ordered by RowId. Row 9 holds
    ''' the set-off totals, row 10 holds the current year's losses, and the current year's total is
    ''' shown in txtLossesOfCrYear.
    ''' </summary>
    Private Sub FillScheduleCFL()
        On Error GoTo ErrHand
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "' order by RowId"
        Dim dt As New DataTable
        dt = Connect.GetTable(strsql)
        Dim blnSetOffCYFoundInDB As Boolean = False
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Record i is copied to grid row i only when column 0 of that row already shows
                ' the same LossAY, so the grid's year labels must follow RowId order.
                If sprBfCfLosses_Sheet1.Cells(i, 0).Text = dt.Rows(i)("LossAY").ToString Then
                    sprBfCfLosses_Sheet1.Cells(i, 1).Text = dt.Rows(i)("RetDate").ToString
                    sprBfCfLosses_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HPLoss").ToString
                    ' The three short-term columns are summed into one cell and the two long-term
                    ' columns into the next.
                    sprBfCfLosses_Sheet1.Cells(i, 3).Text = Val(dt.Rows(i)("STCG15").ToString) + Val(dt.Rows(i)("STCG30").ToString) + Val(dt.Rows(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(i, 4).Text = Val(dt.Rows(i)("LTCG10").ToString) + Val(dt.Rows(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(i, 5).Text = dt.Rows(i)("RaceHorseLoss").ToString
                End If
                ' The record tagged "SetOffCY" supplies row 9; noting that it was found stops row
                ' 9 from being rebuilt below.
                If dt.Rows(i)("LossAY").ToString = "SetOffCY" Then
                    blnSetOffCYFoundInDB = True
                    sprBfCfLosses_Sheet1.Cells(9, 2).Text = dt.Rows(i)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(9, 3).Text = Val(dt.Rows(i)("STCG15").ToString) + Val(dt.Rows(i)("STCG30").ToString) + Val(dt.Rows(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(9, 4).Text = Val(dt.Rows(i)("LTCG10").ToString) + Val(dt.Rows(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(9, 5).Text = dt.Rows(i)("RaceHorseLoss").ToString
                End If

                ' The record for the current assessment year supplies row 10.
                If dt.Rows(i)("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dt.Rows(i)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(dt.Rows(i)("STCG15").ToString) + Val(dt.Rows(i)("STCG30").ToString) + Val(dt.Rows(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = Val(dt.Rows(i)("LTCG10").ToString) + Val(dt.Rows(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 5).Text = dt.Rows(i)("RaceHorseLoss").ToString
                End If

            Next
        End If
        ' Without a stored SetOffCY record, row 9 is rebuilt from column 2 of the brought-forward
        ' set-off grid. Row 1 feeds house property, rows 2 to 4 feed short-term, rows 5 and 6 feed
        ' long-term, and row 8 feeds race horses; row 7 is not carried.
        If blnSetOffCYFoundInDB = False Then

            'Set Loss Set Off Values 
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value)

        End If
        'Set Loss of Current year Values 
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value)
ErrExit:
        Exit Sub
ErrHand:
        Dim strerr As String = "frmITR2 - FiiScheduleCGL"
        ClsError.LogError(strerr)
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub
    ''' <summary>
    ''' Writes each BfLossesSetOff record into rows 1 to 8 of the brought-forward set-off grid and
    ''' shows the column 2 total from row 9. It then spreads the capital-gain rows across the
    ''' quarterly set-off grid.
    ''' </summary>
    Private Sub FillScheduleBFLA()
        On Error GoTo ErrHand
        Dim dt As New DataTable
        Dim row As Integer = 0
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "'"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Select Case dt.Rows(i)("SourceOfIncome")
                    Case "House Property"
                        row = 1
                    Case "STCG Taxable @ 15 %"
                        row = 2
                    Case "STCG Taxable @ 30%"
                        row = 3
                    Case "STCG Taxable @ Normal Rates"
                        row = 4
                    Case "LTCG Taxable @10%"
                        row = 5
                    Case "LTCG Taxable @20%"
                        row = 6
                    Case "Other Source"
                        row = 7
                    Case "Owning Race Horses"
                        row = 8
                    Case Else
                        Continue For

                End Select

                ' Row 0 column 1 is copied from the current-year grid's row 1 income after
                ' set-off, so FillScheduleCYLA must run first; the copy repeats for every matched
                ' record.
                sprSetoffBfLosses_Sheet1.Cells(0, 1).Value = sprCurrYearSetoff_Sheet1.Cells(1, 4).Value
                sprSetoffBfLosses_Sheet1.Cells(row, 1).Text = dt.Rows(i)("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(row, 2).Text = dt.Rows(i)("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(row, 3).Text = dt.Rows(i)("CurrYearIncome").ToString
            Next
        End If
        ' Shows the brought-forward loss set-off total read from row 9 column 2.
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value)
        ' Grid rows 2 to 6, the three short-term and two long-term rows, map in order to rows 0 to
        ' 4 of sprSetOffCY.
        FillCGQuartlyBreakUp(2, 0)
        FillCGQuartlyBreakUp(3, 1)
        FillCGQuartlyBreakUp(4, 2)
        FillCGQuartlyBreakUp(5, 3)
        FillCGQuartlyBreakUp(6, 4)

ErrExit:
        Exit Sub
ErrHand:
        Dim strerr As String = "frmITR2 - FillScheduleBFLA"
        ClsError.LogError(strerr)
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub
    ''' <summary>
    ''' Spreads the grid row's income after set-off (column 3) across columns 1 to 4 of one
    ''' sprSetOffCY row, from left to right. Each of columns 1 to 3 keeps its own value while the
    ''' remaining amount exceeds it; otherwise it takes the remainder and every later column becomes
    ''' 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        Dim LosssetOff As Double = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 3).Value)

        ' A zero or smaller total lands in column 1 whenever column 1 is at least as large, and
        ' the later branches then zero columns 2 to 4.
        If LosssetOff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
            LosssetOff = LosssetOff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = LosssetOff
            LosssetOff = 0
        End If


        If LosssetOff > 0 Then
            If LosssetOff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                LosssetOff = LosssetOff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = LosssetOff
                LosssetOff = 0
            End If
        Else
            ' Nothing remains after column 1, so the later columns are cleared.
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If

        If LosssetOff > 0 Then
            If LosssetOff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                LosssetOff = LosssetOff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = LosssetOff
                LosssetOff = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If

        ' Whatever exceeds columns 1 to 3 replaces column 4. With a total of 200 and columns of
        ' 40, 30 and 50, column 4 becomes 80; with a total of 100, the columns become 40, 30, 30
        ' and 0.
        If LosssetOff > 0 Then
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = LosssetOff
            LosssetOff = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
    End Sub
#End Region


End Class
