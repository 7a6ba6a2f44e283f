' Handles the "Other Sources" income form. It closes the minor-income editor and saves whichever
' rows are shown for one minor. It saves the assessee's own rows, the per-minor summary,
' relatives' clubbed income and common expenses, and writes the totals into TaxDetails. It also
' moves between the tax-entry forms. Each table is saved the same way: delete the assessee's rows
' for the year, reselect to get an empty table with the right columns, then add fresh rows and
' hand them to Connect.UpdateDataSet. The methods share intAssesseeNo, strAY, intMinorNo and
' StrSql. TsbNext_Click closes an open minor editor before SaveData runs, so the minor's rows are
' stored before the totals.
Imports Excel = Microsoft.Office.Interop.Excel

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finishes editing one minor's income in sprOthIncome. The taxable column (5) is summed onto
    ''' that minor's button in sprMinorIncome. Bank and post-office interest is collected for the
    ''' 80TTA column (6), and any 115BBDA dividend goes into column 7.
    ''' </summary>
    Private Sub labCloseMinorIncome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCloseMinorIncome.Click
        Dim btn As New ButtonCellType
        Dim dblRoundedTotalIncome, dblTotalInterestIncome As Double
        ' A flat 1500 is taken off the minor's total before the interest amount is capped; under
        ' the new regime nothing is taken off.
        Dim dblDeduction As Double = 1500
        If blnNewTaxRegime Then dblDeduction = 0
        dblRoundedTotalIncome = 0
        dblTotalInterestIncome = 0

        sprMinorIncome_Sheet1.Columns(5).Locked = False

        ' Clears any highlight on every row; SetSpreadAlternatingRowColor restores the striping
        ' further down.
        For i As Int16 = 0 To sprOthIncome_Sheet1.Rows.Count - 1
            sprOthIncome_Sheet1.Rows(i).BackColor = Color.White
        Next

        For i As Int16 = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            dblRoundedTotalIncome = dblRoundedTotalIncome + Val(sprOthIncome_Sheet1.Cells(i, 5).Value)

            ' Only fills the nature-of-income cell when it is empty, so it keeps the source of the
            ' first row it sees.
            If sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 4).Text = "" Then
                sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 4).Text = sprOthIncome_Sheet1.Cells(i, 0).Text
            End If
            ' And binds tighter than Or in VB, so the column-6 "False" test applies only to Post
            ' Office Interest rows; Bank Saving A/c Interest rows are always added.
            If sprOthIncome_Sheet1.Cells(i, 0).Text = "Bank Saving A/c Interest" Or sprOthIncome_Sheet1.Cells(i, 0).Text = "Post Office Interest" And sprOthIncome_Sheet1.Cells(i, 6).Text = "False" Then
                'Put the Calculations related to 80TTA
                dblTotalInterestIncome = dblTotalInterestIncome + Val(sprOthIncome_Sheet1.Cells(i, 2).Value)

            ElseIf sprOthIncome_Sheet1.Cells(i, 0).Text = "Dividend Income from Domestic Company u/s115BBDA" Then
                ' When several dividend rows exist, the last one overwrites the earlier ones.
                sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 7).Text = Val(sprOthIncome_Sheet1.Cells(i, 2).Value)
            End If
        Next

        ' The button shows the total, or "Details" when nothing is taxable; Val of "Details" is 0
        ' wherever the text is read back.
        If dblRoundedTotalIncome > 0 Then
            btn.Text = dblRoundedTotalIncome
        Else
            btn.Text = "Details"
        End If

        ' Worked example: total 5000 and interest 2000 give 3500, which is not below 2000, so the
        ' interest stays 2000. Total 1800 and interest 1800 give 300, so the interest is cut to
        ' 300. A total of 1500 or less gives 0.
        If dblRoundedTotalIncome - dblDeduction > 0 And dblTotalInterestIncome > 0 Then
            dblRoundedTotalIncome = dblRoundedTotalIncome - dblDeduction
            If dblRoundedTotalIncome < dblTotalInterestIncome Then
                dblTotalInterestIncome = dblRoundedTotalIncome
            End If
        Else
            dblTotalInterestIncome = 0
        End If
        sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 6).Text = dblTotalInterestIncome
        sprOthIncome_Sheet1.ColumnHeader.Columns(0).Label = "Income Sources"
        sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 5).CellType = btn

        SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)
        lblCloseMinorIncome.Visible = False
        txtRaceHorsesProfit.Visible = True
        Label1.Visible = True

        Label12.Visible = True
        txtWinningLot.Visible = True
        Label3.Visible = True
        txtOthIncomeCommonExpences.Visible = True
        btnCommonExpenses.Visible = True
        Label2.Visible = True
        txtOthIncTotalTaxableIncome.Visible = True

        ' SaveMinorDetails reads sprOthIncome, so it runs before LoadMinorOtherIncome. The
        ' clubbing total then adds spouse and asset-transfer income to CalcMinorIncome.
        blnMinor = False
        SaveMinorDetails()
        LoadMinorOtherIncome()
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()

    End Sub
    ''' <summary>
    ''' Replaces the OthIncome rows for the current minor (intMinorNo) with whatever is in
    ''' sprOthIncome. The select after the delete finds no rows and serves only as an empty table
    ''' with the right columns for the new rows.
    ''' </summary>
    Sub SaveMinorDetails()
        ' Any error jumps to L1, which logs and reports it, then resumes at L0 to leave the sub.
        On Error GoTo L1
        Dim drw As DataRow
        Dim strTab As String
        Dim tblTab As DataTable
        Dim btn As ButtonCellType
        Dim rwCntr As Integer

        StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='" & intMinorNo.ToString & "'"
        Connect.RunSql(StrSql)

        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='" & intMinorNo.ToString & "'"
        tblTab = Connect.GetTable(StrSql)

        ' Unlike SaveOtherIncomeAll, rows with an empty source are saved too. SrNo keeps the grid
        ' order.
        For rwCntr = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            drw = tblTab.NewRow()
            drw("AssesseeNo") = intAssesseeNo.ToString
            drw("AY") = strAY.ToString
            drw("MinorNo") = Val(intMinorNo)
            drw("OthIncomeSource") = 0
            drw("strOthIncomeSource") = sprOthIncome_Sheet1.Cells(rwCntr, 0).Text
            drw("OthIncome") = Val(sprOthIncome_Sheet1.Cells(rwCntr, 2).Value)
            drw("OthIncExpenses") = Val(sprOthIncome_Sheet1.Cells(rwCntr, 3).Value)
            drw("OthIncExpensesDesc") = sprOthIncome_Sheet1.Cells(rwCntr, 4).Text
            drw("OthIncTaxable") = Val(sprOthIncome_Sheet1.Cells(rwCntr, 5).Value)
            drw("OthIncTDS") = 0
            drw("OthIncOthInfo") = sprOthIncome_Sheet1.Cells(rwCntr, 6).Text
            drw("SrNo") = rwCntr.ToString
            tblTab.Rows.Add(drw)
        Next

        Connect.UpdateDataSet(StrSql, tblTab)
        Call tblTab.Dispose()
L0:
        Exit Sub
L1:
        ClsError.LogError("frmOtherSource - SaveMinorDetails()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub btnCustomise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomise.Click
        blnCustomize = "OS"
        frmCustomize.Show()
        frmCustomize.BringToFront()
    End Sub
    Private Sub TsbHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbHome.Click
        frmAssesseeIndex.Show()
        frmAssesseeIndex.BringToFront()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Saves the whole form. It first closes the common-expenses panel if it is open ("&lt;&lt;")
    ''' and commits the active cell's edit. It then stores all grids and splits the total into the
    ''' TaxDetails columns.
    ''' </summary>
    Private Sub SaveData()
        Dim btn As ButtonCellType
        Dim rwCntr As Int16
        Dim dblMinorIncome As Double
        If btnCommonExpenses.Text = "<<" Then
            Call btnCommonExpenses_Click(Nothing, Nothing)
        End If

        Call ChangeOtherIncomeDetails(sprOthIncome_Sheet1.ActiveRowIndex, sprOthIncome_Sheet1.ActiveColumnIndex)
        Call SaveOtherIncomeAll()

        For rwCntr = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            btn = sprMinorIncome_Sheet1.Cells(rwCntr, 5).CellType
            ' Val turns a "Details" caption into 0, so minors with no income add nothing.
            dblMinorIncome = Val(dblMinorIncome) + Val(btn.Text)
        Next

        dtTaxDetails.Clear()
        ' TaxableDividend is the sum of the special-rate amounts, and OthIncome is the form total
        ' minus that same sum, so the two columns add up to the total. Example: total 10000 and
        ' dividend 3000, with the rest 0, store 3000 and 7000.
        StrSql = "Update TaxDetails set TaxableDividend=" & (dblDividendIncome + dblTax115BBE + dblTax115BBF + dbl115A1bA + dbl115EAIncome + dblTax115BBG + dblIncDTAA + dblDividendIncomeNonRes + dbl115BBD).ToString + ", ClubbingIncome = " & Val(txtOthPerTaxableIncomeTotal.Text).ToString + " , OthIncome =" & (Val(txtOthIncTotalTaxableIncome.Text) - dblDividendIncome - dblTax115BBE - dblTax115BBF - dbl115A1bA - dbl115EAIncome - dblTax115BBG - dblIncDTAA - dblDividendIncomeNonRes - dbl115BBD).ToString + ",RaceHorsesProfit =" & Val(txtRaceHorsesProfit.Text).ToString + " ,CasualIncome =" & dblCasualIncome.ToString + " Where AssesseeNo=" & intAssesseeNo.ToString + " and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        ' Reloads dtTaxDetails so later steps see the updated row.
        dtTaxDetails = Connect.GetTable(strQsql)

        ' Years are compared as strings, which orders correctly while every year uses the same
        ' "YYYY-YY" form.
        If strAY >= "2021-22" Then
            Dim clsNTR As New clsNewRegimeInc
            clsNTR.UpdateTable(Val(txtOthIncTotalTaxableIncome.Text), "OS", 0, 0, 0, 0, 0, 0, 0)
        End If

        ' 80TTA eligibility is only computed for Individual and HUF assessees.
        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
            CalcOthIncEligibleFor80TTA()
        End If
        Call Connect.UpdateIncHeads("OS")
        frmIncomeHead.chkOS.Checked = True
    End Sub

    ''' <summary>
    ''' An open minor editor is closed first so the minor's rows are saved before SaveData. If
    ''' blnCntrl is set, the form stays open.
    ''' </summary>
    Private Sub TsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        If lblCloseMinorIncome.Visible = True Then
            Call labCloseMinorIncome_Click(Nothing, Nothing)
        End If

        Call SaveData()

        If blnCntrl = True Then
            Exit Sub
        End If

        frmDeduction.Show()
        frmDeduction.BringToFront()
        frmAssesseeIndex.Visible = False
        blnNext = True
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Returns to the form for the latest income head that is ticked, checking capital gains,
    ''' business, house property, then salary. If none is ticked it returns to the income-head list.
    ''' Assessment year 2021-22 and later use the newer capital-gains form.
    ''' </summary>
    Private Sub TsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbBack.Click
        If frmIncomeHead.chkCG.Checked Then
            If strAY >= "2021-22" Then
                frmCapitalGain.Show()
                frmCapitalGain.BringToFront()
            Else
                frmCapitalGain19.Show()
                frmCapitalGain19.BringToFront()
            End If

        ElseIf frmIncomeHead.chkBP.Checked Then
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf frmIncomeHead.chkHP.Checked Then
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf frmIncomeHead.chkSalary.Checked Then
            frmSalary.Show()
            frmSalary.BringToFront()
        Else
            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        End If
        blnBack = True
        Me.Visible = False
    End Sub

    Private Sub TsbTDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbTDS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Hover and leave swap in the green and violet images held by frmAssesseeIndex's buttons.
    ''' </summary>
    Private Sub MouseHoverEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnGreen.BackgroundImage
    End Sub
    Private Sub MouseLeaveEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
    End Sub
    ''' <summary>
    ''' sender is passed where a Button is expected, so it is converted implicitly for the three
    ''' buttons listed.
    ''' </summary>
    Private Sub btnAINSCSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomise.MouseHover, btnCommonExpenses.MouseHover, btnAINSCSave.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnAINSCSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomise.MouseLeave, btnCommonExpenses.MouseLeave, btnAINSCSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Rewrites four tables for the assessee and year in turn: own income, per-minor summary,
    ''' relatives' clubbed income and common expenses.
    ''' </summary>
    Private Sub SaveOtherIncomeAll()
        On Error GoTo L1
        Dim drw As DataRow
        Dim strTab As String
        Dim tblTab As DataTable
        Dim rwCntr As Integer
        Dim btn As ButtonCellType
        '-------------------OthIncome-------------------
        StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        Connect.RunSql(StrSql)

        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        tblTab = Connect.GetTable(StrSql)

        For rwCntr = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            ' Rows without a source name are skipped, but SrNo still takes the grid row index, so
            ' numbers can have gaps.
            If sprOthIncome_Sheet1.Cells(rwCntr, 0).Text <> "" Then
                drw = tblTab.NewRow()
                drw("AssesseeNo") = intAssesseeNo.ToString
                drw("AY") = strAY.ToString
                drw("MinorNo") = 0
                If sprOthIncome_Sheet1.Cells(rwCntr, 0).Text = "Post Office Interest" Then
                    ' Only post-office rows keep a source code, read from the Tag of column 1; all
                    ' others store 0.
                    drw("OthIncomeSource") = Val(sprOthIncome_Sheet1.Cells(rwCntr, 1).Tag)
                Else
                    drw("OthIncomeSource") = 0
                End If
                drw("strOthIncomeSource") = sprOthIncome_Sheet1.Cells(rwCntr, 0).Text
                drw("OthIncome") = Val(sprOthIncome_Sheet1.Cells(rwCntr, 2).Value)
                drw("OthIncExpenses") = Val(sprOthIncome_Sheet1.Cells(rwCntr, 3).Value)
                drw("OthIncExpensesDesc") = sprOthIncome_Sheet1.Cells(rwCntr, 4).Text
                drw("OthIncTaxable") = Val(sprOthIncome_Sheet1.Cells(rwCntr, 5).Value)
                drw("OthIncOthInfo") = sprOthIncome_Sheet1.Cells(rwCntr, 6).Text
                drw("SrNo") = rwCntr.ToString
                tblTab.Rows.Add(drw)
            End If
        Next

        Connect.UpdateDataSet(StrSql, tblTab)
        '-------------------OthPersonIncome-------------------

        StrSql = "Delete from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)

        StrSql = "select * from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        tblTab = New DataTable
        tblTab = Connect.GetTable(StrSql)

        ' One OthPersonIncome row is written per filled row in sprMinorIncome, with the income
        ' read from the total shown on that row's button.
        For rwCntr = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            drw = tblTab.NewRow()
            drw("AssesseeNo") = intAssesseeNo.ToString
            drw("AY") = strAY.ToString
            drw("MinorName") = sprMinorIncome_Sheet1.Cells(rwCntr, 0).Text
            drw("MinorPAN") = sprMinorIncome_Sheet1.Cells(rwCntr, 1).Text
            drw("MinorAadhar") = sprMinorIncome_Sheet1.Cells(rwCntr, 2).Text
            drw("Relation") = sprMinorIncome_Sheet1.Cells(rwCntr, 3).Text
            drw("NatureOfIncome") = sprMinorIncome_Sheet1.Cells(rwCntr, 4).Text
            drw("BankSavingInt80TTA") = Val(sprMinorIncome_Sheet1.Cells(rwCntr, 6).Value)
            drw("Dividend115BBDA") = Val(sprMinorIncome_Sheet1.Cells(rwCntr, 7).Value)
            btn = sprMinorIncome_Sheet1.Cells(rwCntr, 5).CellType
            If btn.Text <> "Detail" Then
                drw("Income") = Val(btn.Text)
            Else
                drw("Income") = 0
            End If

            tblTab.Rows.Add(drw)
        Next

        Connect.UpdateDataSet(StrSql, tblTab)

        '-------------------OthIncOfRelative-------------------
        StrSql = "Delete from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)

        StrSql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        tblTab = New DataTable
        tblTab = Connect.GetTable(StrSql)

        ' OthIncOfRelative always gets exactly one row per assessee and year, built from the three
        ' text boxes.
        drw = tblTab.NewRow()
        drw("AssesseeNo") = intAssesseeNo.ToString
        drw("AY") = strAY.ToString
        drw("SpouceIncome") = Val(txtSpouceIncome.Text)
        drw("AssetToSpouce") = Val(txtAssetToSpouce.Text)
        drw("AssetToSunsWife") = Val(txtAssetToSunsWife.Text)
        tblTab.Rows.Add(drw)

        Connect.UpdateDataSet(StrSql, tblTab)

        '-------------------OthIncomeCommonExpences-------------------
        StrSql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)

        StrSql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        tblTab = New DataTable
        tblTab = Connect.GetTable(StrSql)

        For rwCntr = 0 To sprOthIncomeCommonExpences_Sheet1.NonEmptyRowCount - 1
            drw = tblTab.NewRow()
            drw("AssesseeNo") = intAssesseeNo.ToString
            drw("AY") = strAY.ToString
            drw("ExpenseDescription") = sprOthIncomeCommonExpences_Sheet1.Cells(rwCntr, 0).Text
            drw("Amount") = Val(sprOthIncomeCommonExpences_Sheet1.Cells(rwCntr, 1).Value)
            tblTab.Rows.Add(drw)
        Next

        Connect.UpdateDataSet(StrSql, tblTab)

        Call tblTab.Dispose()
L0:
        Exit Sub
L1:
        ClsError.LogError("frmOtherSource - SaveOtherIncomeAll()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Leaving a cell in column 6 recomputes the common-expenses box as the Val sum of that column
    ''' over all filled rows; text that is not numeric adds 0.
    ''' </summary>
    Private Sub sprOthIncome_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprOthIncome.LeaveCell
        Dim rwCntr As Integer
        flagForOther = False
        If e.Column = 6 Then
            txtOthIncomeCommonExpences.Text = 0
            For rwCntr = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
                txtOthIncomeCommonExpences.Text = Val(txtOthIncomeCommonExpences.Text) + Val(sprOthIncome_Sheet1.Cells(rwCntr, 6).Text)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moving forward past the last cell adds a new row and restripes the grid.
    ''' </summary>
    Private Sub sprOthIncome_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOthIncome.Advance
        If e.AdvanceNext = True Then
            sprOthIncome_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)
        End If
    End Sub
    ''' <summary>
    ''' Hides the grbAINSC group box without saving anything.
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
