' Saves the other-sources income screen and moves between the assessee's income screens. SaveData
' first settles pending grid edits and then calls SaveOtherIncomeAll, which rewrites each child
' table for the current assessee and year by deleting its rows and inserting the grid contents
' again. It then updates the TaxDetails row, which splits the total taxable figure into a dividend
' or special-rate part and a remaining other-income part. The Next and Back handlers hide this
' form and show another one, chosen from the income-head checkboxes and the assessment-year text.
' Shared module values such as StrSql, intAssesseeNo and strAY carry the SQL text and the record
' keys between calls.
#Region "Imports"
Imports FarPoint.Win.Spread.CellType
#End Region

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

#Region "Form Level Variables"


#End Region

#Region "Button Next THE FUNCTION ON THE ""NEXT"" BUTTON"

    ''' <summary>
    ''' Order matters here: grid edits are settled and the child tables are saved before the
    ''' TaxDetails update and the dependent recalculations run.
    ''' </summary>
    Private Sub SaveData()
        ' When the button caption is "<<", its click handler runs first, so whatever it does in
        ' that state is finished before the grids are read.
        If btnCommonExpenses.Text = "<<" Then btnCommonExpenses_Click(Nothing, Nothing)
        ' Passes the active cell of the other-income grid to ChangeOtherIncomeDetails, so the row
        ' under the cursor is handled before SaveOtherIncomeAll reads the grid.
        ChangeOtherIncomeDetails(sprOthIncome_Sheet1.ActiveRowIndex, sprOthIncome_Sheet1.ActiveColumnIndex)
        SaveOtherIncomeAll()

        Dim dblTotalMinorInc As Double = 0
        Const MinorcolDetail As Short = 5
        Dim lRow As Short
        Dim objMinorIncBtnCell As ButtonCellType
        For lRow = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            objMinorIncBtnCell = sprMinorIncome_Sheet1.Cells(lRow, MinorcolDetail).CellType
            ' Val reads only the leading number of the button caption, so a caption of "Detail"
            ' adds 0 and a caption of "1500" adds 1500.
            If Not IsNothing(objMinorIncBtnCell) Then dblTotalMinorInc = Val(dblTotalMinorInc) + Val(objMinorIncBtnCell.Text)
        Next

        dtTaxDetails.Clear()
        ' TaxableDividend is the sum of the dividend and special-rate amounts, and OthIncome is
        ' the total taxable income minus that same set. The two columns therefore add back to the
        ' total: with a total of 100000 and amounts summing to 30000, the columns hold 30000 and
        ' 70000.
        StrSql = "Update TaxDetails set TaxableDividend=" & (dblDividendIncome + dblTax115BBE + dblTax115BBF + dbl115A1bA + dbl115EAIncome + dblTax115BBG + dblIncDTAA + dblDividendIncomeNonRes + dbl115BBD + dblDividendIncome115A1AA + dblDividendIncome115AC1B + dblDividendIncome115ACA1A + dblDividendIncome115AD1I + dblInterestIncome115A1A2 + dblInterestIncome115A1A2A + dblInterestIncome194LC + dblInterestIncome194LD).ToString & ", ClubbingIncome = " & Val(txtOthPerTaxableIncomeTotal.Text).ToString & " , OthIncome =" & (Val(txtOthIncTotalTaxableIncome.Text) - dblDividendIncome - dblTax115BBE - dblTax115BBF - dbl115A1bA - dbl115EAIncome - dblTax115BBG - dblIncDTAA - dblDividendIncomeNonRes - dbl115BBD - dblDividendIncome115A1AA - dblDividendIncome115AC1B - dblDividendIncome115ACA1A - dblDividendIncome115AD1I - dblInterestIncome115A1A2 - dblInterestIncome115A1A2A - dblInterestIncome194LC - dblInterestIncome194LD).ToString & ",RaceHorsesProfit =" & Val(txtRaceHorsesProfit.Text).ToString & " ,CasualIncome =" & dblCasualIncome.ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        ' Reloads the cleared table with strQsql so the in-memory copy reflects the row just
        ' updated.
        dtTaxDetails = GetTable(strQsql)

        ' The years are compared as text, which orders correctly because every value has the same
        ' YYYY-YY layout; for example, "2023-24" passes this test and "2020-21" does not.
        If strAY >= "2021-22" Then
            Dim clsObj As New clsNewRegimeInc
            clsObj.UpdateTable(Val(txtOthIncTotalTaxableIncome.Text), "OS", 0, 0, 0, 0, 0, 0, 0)
        End If

        ' The 80TTA eligibility calculation runs only for these two assessee statuses.
        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
            CalcOthIncEligibleFor80TTA()
        End If

        ' Marks the OS head as filled in on the income-head form and closes the dividend detail
        ' form that feeds this screen.
        UpdateIncHeads("OS")
        My.Forms.frmIncomeHead.chkOS.Checked = True
        My.Forms.frmDividendDtls.Close()

    End Sub

    Private Sub TsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        ' An open minor-income panel is closed through its own handler, so its values are in the
        ' grid before SaveData reads it.
        If lblCloseMinorIncome.Visible Then labCloseMinorIncome_Click(Nothing, Nothing)
        SaveData()
        ' If blnCntrl is set after saving, navigation stops and this form stays in front.
        If blnCntrl Then Exit Sub

        My.Forms.frmDeduction.Show()
        My.Forms.frmDeduction.BringToFront()
        My.Forms.frmAssesseeIndex.Visible = False
        blnNext = True
        Me.Visible = False
    End Sub
#End Region

#Region "Previous"
    ''' <summary>
    ''' Goes back to the most recent income head that is ticked, checked in the order capital gains,
    ''' business, house property, salary, and falls back to the income-head list.
    ''' </summary>
    Private Sub TsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbBack.Click
        If My.Forms.frmIncomeHead.chkCG.Checked Then
            ' The ElseIf chain checks the newest threshold first: "2025-26" opens
            ' frmCapitalGain25, "2022-23" opens frmCapitalGain, and anything before "2021-22"
            ' opens frmCapitalGain19.
            If strAY >= "2026-27" Then
                My.Forms.frmCapitalGain26.Show()
                My.Forms.frmCapitalGain26.BringToFront()
            ElseIf strAY >= "2025-26" Then
                My.Forms.frmCapitalGain25.Show()
                My.Forms.frmCapitalGain25.BringToFront()
            ElseIf strAY >= "2021-22" Then
                My.Forms.frmCapitalGain.Show()
                My.Forms.frmCapitalGain.BringToFront()
            Else
                My.Forms.frmCapitalGain19.Show()
                My.Forms.frmCapitalGain19.BringToFront()
            End If
        ElseIf My.Forms.frmIncomeHead.chkBP.Checked Then
            My.Forms.frmBusiness.Show()
            My.Forms.frmBusiness.BringToFront()
        ElseIf My.Forms.frmIncomeHead.chkHP.Checked Then
            My.Forms.frmHouseProperty.Show()
            My.Forms.frmHouseProperty.BringToFront()
        ElseIf My.Forms.frmIncomeHead.chkSalary.Checked Then
            My.Forms.frmSalary.Show()
            My.Forms.frmSalary.BringToFront()
        Else
            My.Forms.frmIncomeHead.Show()
            My.Forms.frmIncomeHead.BringToFront()
        End If
        blnBack = True
        Me.Visible = False

    End Sub
#End Region
#Region "TDS Details"
    Private Sub TsbTDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbTDS.Click
        My.Forms.frmTDSDetails.Show()
        My.Forms.frmTDSDetails.BringToFront()
        ' Restores the window in case it was left minimised, so Show alone does not leave it
        ' hidden.
        My.Forms.frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub

#End Region

#Region "AINSC"

    ''' <summary>
    ''' The hover and leave images are borrowed from two buttons on frmAssesseeIndex, so every
    ''' button wired to these handlers follows that form's look.
    ''' </summary>
    Private Sub MouseHoverEvent(ByRef btn As Button)
        btn.BackgroundImage = My.Forms.frmAssesseeIndex.btnGreen.BackgroundImage
    End Sub
    Private Sub MouseLeaveEvent(ByRef btn As Button)
        btn.BackgroundImage = My.Forms.frmAssesseeIndex.btnViolet.BackgroundImage
    End Sub
    Private Sub btnAINSCSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomise.MouseHover, btnCommonExpenses.MouseHover, btnAINSCSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnAINSCSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomise.MouseLeave, btnCommonExpenses.MouseLeave, btnAINSCSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Each block follows the same pattern: delete the assessee's rows for the year, select them
    ''' again to get an empty table with the schema, add rows from the screen, and write them back
    ''' with UpdateDataSet. Any error jumps to L1, which logs it, reports it and exits, so the later
    ''' blocks do not run.
    ''' </summary>
    Private Sub SaveOtherIncomeAll()
        'NOW SAVE THE "OTHER INCOME" HEAD SCREENS
        On Error GoTo L1
        '1. Other Income
        StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
          " and AY='" & strAY.ToString & "' and MinorNo='0'"
        RunSql(StrSql)
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
          " and AY='" & strAY.ToString & "' and MinorNo='0'"
        Dim dtOthIncome As DataTable
        dtOthIncome = GetTable(StrSql)

        Dim drow As DataRow
        Dim lRow As Integer
        For lRow = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            ' Rows with a blank source name are skipped, but SrNo still uses the grid index, so
            ' the saved numbers can have gaps.
            If sprOthIncome_Sheet1.Cells(lRow, 0).Text = "" Then Continue For

            drow = dtOthIncome.NewRow
            drow.Item("AssesseeNo") = intAssesseeNo.ToString
            drow.Item("AY") = strAY.ToString
            drow.Item("MinorNo") = 0
            ' Only a "Post Office Interest" row keeps the numeric tag from column 1 as
            ' OthIncomeSource; every other source stores 0.
            If sprOthIncome_Sheet1.Cells(lRow, 0).Text = "Post Office Interest" Then
                drow.Item("OthIncomeSource") = Val(sprOthIncome_Sheet1.Cells(lRow, 1).Tag)
            Else
                drow.Item("OthIncomeSource") = 0
            End If
            drow.Item("strOthIncomeSource") = sprOthIncome_Sheet1.Cells(lRow, 0).Text
            drow.Item("OthIncome") = Val(sprOthIncome_Sheet1.Cells(lRow, 2).Value)
            drow.Item("OthIncExpenses") = Val(sprOthIncome_Sheet1.Cells(lRow, 3).Value)
            drow.Item("OthIncExpensesDesc") = sprOthIncome_Sheet1.Cells(lRow, 4).Text
            drow.Item("OthIncTaxable") = Val(sprOthIncome_Sheet1.Cells(lRow, 5).Value)
            drow.Item("OthIncOthInfo") = sprOthIncome_Sheet1.Cells(lRow, 6).Text
            drow.Item("SrNo") = lRow.ToString
            dtOthIncome.Rows.Add(drow)
        Next
        UpdateDataSet(StrSql, dtOthIncome)

        '2. Income of Others
        StrSql = "Delete from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
          " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "select * from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
          " and AY='" & strAY.ToString & "'"
        dtOthIncome = New DataTable
        dtOthIncome = GetTable(StrSql)

        Const MinorcolMinorName As Short = 0
        Const MinorcolPAN As Short = 1
        Const MinorcolAadhar As Short = 2
        Const MinorcolRelation As Short = 3
        Const MinorcolNatureOfIncome As Short = 4
        Const MinorcolDetail As Short = 5
        Const MinorcolBankSaving80TTA As Short = 6
        Const MinorcolDividend115BBDA As Short = 7
        Dim objMinorIncBtnCell As ButtonCellType
        For lRow = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            drow = dtOthIncome.NewRow
            drow.Item("AssesseeNo") = intAssesseeNo.ToString
            drow.Item("AY") = strAY.ToString
            drow.Item("MinorName") = sprMinorIncome_Sheet1.Cells(lRow, MinorcolMinorName).Text
            drow.Item("MinorPAN") = sprMinorIncome_Sheet1.Cells(lRow, MinorcolPAN).Text
            drow.Item("MinorAadhar") = sprMinorIncome_Sheet1.Cells(lRow, MinorcolAadhar).Text

            drow.Item("Relation") = sprMinorIncome_Sheet1.Cells(lRow, MinorcolRelation).Text
            drow.Item("NatureOfIncome") = sprMinorIncome_Sheet1.Cells(lRow, MinorcolNatureOfIncome).Text
            drow.Item("BankSavingInt80TTA") = Val(sprMinorIncome_Sheet1.Cells(lRow, MinorcolBankSaving80TTA).Value)
            drow.Item("Dividend115BBDA") = Val(sprMinorIncome_Sheet1.Cells(lRow, MinorcolDividend115BBDA).Value)
            ' Income comes from the button caption: "Detail" means no amount was entered and
            ' stores 0. If the cell has no button type, Income is left unassigned.
            objMinorIncBtnCell = DirectCast(sprMinorIncome_Sheet1.Cells(lRow, MinorcolDetail).CellType, ButtonCellType)
            If Not IsNothing(objMinorIncBtnCell) Then
                If objMinorIncBtnCell.Text <> "Detail" Then
                    drow.Item("Income") = Val(objMinorIncBtnCell.Text)
                Else
                    drow.Item("Income") = 0
                End If
            End If
            dtOthIncome.Rows.Add(drow)
        Next
        UpdateDataSet(StrSql, dtOthIncome)

        ' OTHER INCOME OF RELATIVES NOTES-17
        StrSql = "Delete from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
         " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
         " and AY='" & strAY.ToString & "'"
        dtOthIncome = New DataTable
        dtOthIncome = GetTable(StrSql)
        ' This table always gets exactly one row per assessee and year, holding the three amounts
        ' and the checkbox stored as "Yes" or "No".
        drow = dtOthIncome.NewRow
        drow("AssesseeNo") = intAssesseeNo.ToString
        drow("AY") = strAY.ToString
        drow("SpouceIncome") = Val(txtSpouceIncome.Text)
        drow("AssetToSpouce") = Val(txtAssetToSpouce.Text)
        drow("AssetToSunsWife") = Val(txtAssetToSunsWife.Text)
        drow("ChkOSSOI") = IIf(ChkOSSOI.Checked = True, "Yes", "No")
        dtOthIncome.Rows.Add(drow)
        UpdateDataSet(StrSql, dtOthIncome)

        '3. OthIncomeCommonExpences

        StrSql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
         " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
         " and AY='" & strAY.ToString & "'"
        dtOthIncome = New DataTable
        dtOthIncome = GetTable(StrSql)
        ' Every row up to NonEmptyRowCount is written, including one whose description is blank.
        For lRow = 0 To sprOthIncomeCommonExpences_Sheet1.NonEmptyRowCount - 1
            drow = dtOthIncome.NewRow
            drow("AssesseeNo") = intAssesseeNo.ToString
            drow("AY") = strAY.ToString
            drow("ExpenseDescription") = sprOthIncomeCommonExpences_Sheet1.Cells(lRow, 0).Text
            drow("Amount") = Val(sprOthIncomeCommonExpences_Sheet1.Cells(lRow, 1).Value)
            dtOthIncome.Rows.Add(drow)
        Next
        UpdateDataSet(StrSql, dtOthIncome)
        dtOthIncome.Dispose()
' The normal exit is placed here so the error block below runs only after a jump from On Error.
L0:
        Exit Sub
L1:
        Dim Title As String = "frmOtherSource - SaveOtherIncomeAll()"
        LogError(Title)
        ReportErrors()
        ' Resume L0 clears the error state and leaves through the normal exit.
        Resume L0
    End Sub
#End Region

    ''' <summary>
    ''' Leaving column 6 recomputes the common-expenses total from that column in every row. Val
    ''' turns non-numeric text into 0, so values 200, "abc" and 300 give 500.
    ''' </summary>
    Private Sub sprOthIncome_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprOthIncome.LeaveCell
        flagForOther = False
        If e.Column = 6 Then
            txtOthIncomeCommonExpences.Text = 0
            For inti As Integer = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
                txtOthIncomeCommonExpences.Text = Val(txtOthIncomeCommonExpences.Text) + Val(sprOthIncome_Sheet1.Cells(inti, 6).Text)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Moving past the last cell appends an empty row, then the alternating colours are reapplied
    ''' so the new row matches.
    ''' </summary>
    Private Sub sprOthIncome_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOthIncome.Advance
        If e.AdvanceNext Then
            With sprOthIncome_Sheet1
                .RowCount = .RowCount + 1
            End With
            SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)
        End If
    End Sub

    ''' <summary>
    ''' Hides the group box without saving anything from it.
    ''' </summary>
    Private Sub btnAINSCCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAINSCCancel.Click
        grbAINSC.Visible = False
    End Sub
    Private Sub btnAINSCCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAINSCCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnAINSCCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAINSCCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
End Class
