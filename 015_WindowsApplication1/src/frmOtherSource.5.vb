' Handles the button and drop-down columns of the other-income grid and fills that grid from the
' database. The button handler branches on the income-source text in column 0 of the clicked row.
' Some sources set fields on frmDividendDtls (an income code, the grid row and a minor flag) and
' show it. Other sources place a group box on the form, load rows through GetTable and fill a
' second grid plus summary textboxes. After any button click, ChangeOtherIncomeDetails and
' CalcTaxableIncome run to refresh the row and the totals. The methods share form-level state such
' as StrSql, intAssesseeNo, strAY, intRowNo and blnMinor.
Imports FarPoint.Win.Spread
Partial Public Class frmOtherSource
    Inherits Form

#Region "Sprishowincome"
    ''' <summary>
    ''' Opens the detail editor for the clicked row's income source; only a click in column 1 does
    ''' anything.
    ''' </summary>
    Private Sub sprOthIncome_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOthIncome.ButtonClicked

        ' Counts the rows written into sprImovableProperty; it starts at 0 and advances only in
        ' the Case Else branch, so the four fixed asset types never use grid rows.
        Dim intImm As Int16
        ' Clicks in any other column exit at once and also skip the recalculation at the end of
        ' the method.
        If e.Column = 1 Then ' button is clicked
            Dim dtDivDtls As New DataTable
            ' Kept in a form-level field so the clicked row is still known after this handler
            ' returns.
            intRowNo = e.Row
            ' Matches the exact text in column 0; a source not listed here opens nothing but still
            ' reaches the recalculation below.
            Select Case sprOthIncome_Sheet1.Cells(e.Row, 0).Text
                Case "Retirement benefit in a notified country u/s 89A"
                    frmDividendDtls.strIncDtls = "89A"
                    frmDividendDtls.intDivRow = e.Row
                    frmDividendDtls.intMinor = 0
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                ' Both labels open the same group box and load the same OthIncomeImmovable rows.
                Case "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)", "Immovable property received for inadequate consideration"
                    grbImmovable.Location = New Point(10, 10)
                    grbImmovable.Size = New Point(Me.Width - 50, 650)
                    grbImmovable.Visible = True
                    grbImmovable.BringToFront()
                    ' Loads every stored row for the current assessee and assessment year; the
                    ' values are joined straight into the SQL text.
                    StrSql = "Select * from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    dtDivDtls = GetTable(StrSql)
                    Dim intRow As Int16 = dtDivDtls.Rows.Count - 1
                    For i As Int16 = 0 To intRow
                        ' The four known AssetType values fill their own textboxes, so if a type
                        ' occurs twice the last row wins; any other type becomes a row in the
                        ' immovable-property grid.
                        Select Case dtDivDtls.Rows(i).Item("AssetType").ToString
                            Case "Money"
                                txtDesMoney.Text = dtDivDtls.Rows(i).Item("Description").ToString
                                txtAmtMoney.Text = Val(dtDivDtls.Rows(i).Item("Difference").ToString)
                            Case "ImmovableWithoutConsideration"
                                txtDesImmWoutCon.Text = dtDivDtls.Rows(i).Item("Description").ToString
                                txtAmtImmWoutCon.Text = Val(dtDivDtls.Rows(i).Item("Difference").ToString)
                            Case "OthWithoutConsideration"
                                txtDesOthWoutCon.Text = dtDivDtls.Rows(i).Item("Description").ToString
                                txtAmtOthWoutCon.Text = Val(dtDivDtls.Rows(i).Item("Difference").ToString)
                            Case "OthInadequateConsideration"
                                txtDesOthWCon.Text = dtDivDtls.Rows(i).Item("Description").ToString
                                txtFairOthWCon.Text = dtDivDtls.Rows(i).Item("StampDutyPaid").ToString
                                txtConOthWCon.Text = dtDivDtls.Rows(i).Item("PurchaseConsideration").ToString
                                txtAmtOthWCon.Text = Val(dtDivDtls.Rows(i).Item("Difference").ToString)
                            Case Else
                                ' Grows the grid before the write reaches its last row, which
                                ' keeps one blank row at the end; e.g. RowCount 1 and intImm 0
                                ' gives 0 >= 0, so RowCount becomes 2, row 0 is filled and row 1
                                ' stays empty.
                                If intImm >= sprImovableProperty_Sheet1.RowCount - 1 Then
                                    sprImovableProperty_Sheet1.RowCount += 1
                                End If
                                sprImovableProperty_Sheet1.Cells(intImm, 0).Text = dtDivDtls.Rows(i).Item("Description").ToString
                                sprImovableProperty_Sheet1.Cells(intImm, 1).Text = dtDivDtls.Rows(i).Item("StampDutyPaid").ToString
                                sprImovableProperty_Sheet1.Cells(intImm, 2).Text = dtDivDtls.Rows(i).Item("PurchaseConsideration").ToString
                                sprImovableProperty_Sheet1.Cells(intImm, 3).Text = Val(dtDivDtls.Rows(i).Item("Difference").ToString)
                                intImm += 1
                        End Select
                    Next
                    ' Calls the grid's change handler with Nothing for both arguments so its
                    ' totals are recomputed from the rows just filled; that handler must accept
                    ' null arguments.
                    sprImovableProperty_Change(Nothing, Nothing)
                Case "Pass Through Income in the Nature of Income from Special Rates"
                    frmDividendDtls.strIncDtls = "PassThroughSplRts"
                    frmDividendDtls.intDivRow = e.Row
                    frmDividendDtls.intMinor = 0
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                Case "Interest on Kisan Vikas Patras"
                    ' Setting RowCount to 0 and then to 1 drops the rows from an earlier opening
                    ' and leaves a single empty row.
                    sprKVP_Sheet1.RowCount() = 0
                    sprKVP_Sheet1.RowCount() = 1
                    grbKVP.Text = "Interest on Kisan Vikas Patras"
                    grbKVP.Location = New Point(150, 90)
                    grbKVP.Size = New Point(800, 250)
                    grbKVP.Visible = True
                    grbKVP.BringToFront()
                    ' KVP and fixed deposits share sprKVP; KVP shows column 9 and hides column 6,
                    ' and the fixed-deposit branch does the reverse.
                    sprKVP_Sheet1.Columns(1).Label = "KVP from"
                    sprKVP_Sheet1.Columns(6).Visible = False
                    sprKVP_Sheet1.Columns(9).Visible = True
                    sprKVP_Sheet1.Columns(4).Locked = False
                    sprKVP_Sheet1.Columns(7).Locked = False

                    ' KisanVP holds both kinds of rows; a PurDesc that is null or 'KVP' counts as
                    ' KVP, while 'Interest' marks fixed deposits.
                    StrSql = "select KVPId,PurFrom,PurDate,PurAmt,PurYear,PurMonth,PurRate,IntAmt,PurMaturity from KisanVP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (PurDesc is null or PurDesc='KVP') "
                    dtDivDtls = GetTable(StrSql)
                    ' Reset before the loop, then the loop adds up column 8; e.g. two rows with
                    ' IntAmt 500 and 750 leave 1250.
                    txtKVP.Text = 0
                    For i As Int16 = 0 To dtDivDtls.Rows.Count - 1
                        If i >= sprKVP_Sheet1.RowCount - 1 Then
                            sprKVP_Sheet1.RowCount += 1
                        End If
                        sprKVP_Sheet1.Cells(i, 0).Text = Val(dtDivDtls.Rows(i).Item("KVPId").ToString)
                        sprKVP_Sheet1.Cells(i, 1).Text = dtDivDtls.Rows(i).Item("PurFrom").ToString
                        sprKVP_Sheet1.Cells(i, 2).Text = dtDivDtls.Rows(i).Item("PurDate").ToString
                        sprKVP_Sheet1.Cells(i, 3).Text = Val(dtDivDtls.Rows(i).Item("PurAmt").ToString)
                        sprKVP_Sheet1.Cells(i, 4).Text = Val(dtDivDtls.Rows(i).Item("PurYear").ToString)
                        sprKVP_Sheet1.Cells(i, 5).Text = Val(dtDivDtls.Rows(i).Item("PurMonth").ToString)
                        sprKVP_Sheet1.Cells(i, 7).Text = dtDivDtls.Rows(i).Item("PurRate").ToString
                        sprKVP_Sheet1.Cells(i, 8).Text = Val(dtDivDtls.Rows(i).Item("IntAmt").ToString)
                        sprKVP_Sheet1.Cells(i, 9).Text = Val(dtDivDtls.Rows(i).Item("PurMaturity").ToString)
                        ' Reads the amount back from the cell's Value, so the total matches what
                        ' the grid shows.
                        txtKVP.Text = Val(txtKVP.Text) + Val(sprKVP_Sheet1.Cells(i, 8).Value)
                    Next
                    dtDivDtls.Dispose()
                    sprKVP.Focus()
                    ' NonEmptyRowCount is the index of the first row after the loaded data, so the
                    ' cursor lands on the blank entry row.
                    sprKVP_Sheet1.SetActiveCell(sprKVP_Sheet1.NonEmptyRowCount, 0)
                    SetSpreadAlternatingRowColor(sprKVP_Sheet1)
                Case "Interest on Fixed(Term) Deposites"
                    sprKVP_Sheet1.RowCount() = 0
                    sprKVP_Sheet1.RowCount() = 1
                    grbKVP.Text = "Interest on Fixed(Term) Deposites"
                    grbKVP.Location = New Point(150, 90)
                    grbKVP.Size = New Point(800, 250)
                    grbKVP.Visible = True
                    grbKVP.BringToFront()
                    sprKVP_Sheet1.Columns(1).Label = "FD from"
                    sprKVP_Sheet1.Columns(6).Visible = True
                    sprKVP_Sheet1.Columns(9).Visible = False
                    sprKVP_Sheet1.Columns(4).Locked = False
                    sprKVP_Sheet1.Columns(7).Locked = False

                    ' PurMaturity is not selected here because column 9 is hidden for fixed
                    ' deposits.
                    StrSql = "select KVPId,PurFrom,PurDate,PurAmt,PurYear,PurMonth,PurRate,IntAmt from KisanVP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and PurDesc='Interest' "
                    dtDivDtls = GetTable(StrSql)
                    txtKVP.Text = 0
                    For i As Int16 = 0 To dtDivDtls.Rows.Count - 1
                        If i >= sprKVP_Sheet1.RowCount - 1 Then
                            sprKVP_Sheet1.RowCount += 1
                        End If
                        sprKVP_Sheet1.Cells(i, 0).Text = Val(dtDivDtls.Rows(i).Item("KVPId").ToString)
                        sprKVP_Sheet1.Cells(i, 1).Text = dtDivDtls.Rows(i).Item("PurFrom").ToString
                        sprKVP_Sheet1.Cells(i, 2).Text = dtDivDtls.Rows(i).Item("PurDate").ToString
                        sprKVP_Sheet1.Cells(i, 3).Text = Val(dtDivDtls.Rows(i).Item("PurAmt").ToString)
                        sprKVP_Sheet1.Cells(i, 4).Text = Val(dtDivDtls.Rows(i).Item("PurYear").ToString)
                        sprKVP_Sheet1.Cells(i, 5).Text = Val(dtDivDtls.Rows(i).Item("PurMonth").ToString)
                        sprKVP_Sheet1.Cells(i, 7).Text = dtDivDtls.Rows(i).Item("PurRate").ToString
                        sprKVP_Sheet1.Cells(i, 8).Text = Val(dtDivDtls.Rows(i).Item("IntAmt").ToString)
                        txtKVP.Text = Val(txtKVP.Text) + Val(sprKVP_Sheet1.Cells(i, 8).Value)
                    Next
                    dtDivDtls.Dispose()
                    sprKVP.Focus()
                    sprKVP_Sheet1.SetActiveCell(sprKVP_Sheet1.NonEmptyRowCount, 0)
                    SetSpreadAlternatingRowColor(sprKVP_Sheet1)
                Case "Accrued Interest on NSC"
                    grbAINSC.Location = New Point(339, 55)
                    grbAINSC.Size = New Point(700, 240)
                    grbAINSC.Visible = True
                    grbAINSC.BringToFront()
                    ' Fills sprAINSC and the accrued-interest total before focus moves to the
                    ' grid.
                    LoadANISC()
                    sprAINSC.Focus()
                    sprAINSC_Sheet1.SetActiveCell(sprAINSC_Sheet1.NonEmptyRowCount, 0)
                    SetSpreadAlternatingRowColor(sprAINSC_Sheet1)
                Case "Voluntary Contributions/Donation for the Corpus"
                    grbVoluntary.Location = New Point(150, 80)
                    grbVoluntary.Size = New Point(850, 420)
                    grbVoluntary.Visible = True
                    grbVoluntary.BringToFront()

                    LoadVoluntryContribution()
                    sprVC.Focus()
                    sprVC_Sheet1.SetActiveCell(sprVC_Sheet1.NonEmptyRowCount, 0)

                Case "Dividend Income from Domestic Company u/s115BBDA"
                    frmDividendDtls.intDivRow = e.Row
                    ' The DIV115BBDA, DIV10(34), DIVUS2(22)F, OS_SPI, OS_ExemptDTAA and
                    ' PostOfficeInterest codes pass 1 for a minor; the 89A, PassThroughSplRts and
                    ' ExemptInc codes always pass 0.
                    If blnMinor Then
                        frmDividendDtls.intMinor = 1
                    Else
                        frmDividendDtls.intMinor = 0
                    End If
                    frmDividendDtls.strIncDtls = "DIV115BBDA"
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                Case "Dividend"
                    frmDividendDtls.intDivRow = e.Row
                    If blnMinor Then
                        frmDividendDtls.intMinor = 1
                    Else
                        frmDividendDtls.intMinor = 0
                    End If
                    frmDividendDtls.strIncDtls = "DIV10(34)"
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                Case "Dividend income u/s 2(22)(f)"
                    frmDividendDtls.intDivRow = e.Row
                    If blnMinor Then
                        frmDividendDtls.intMinor = 1
                    Else
                        frmDividendDtls.intMinor = 0
                    End If
                    frmDividendDtls.strIncDtls = "DIVUS2(22)F"
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                Case "Income Chargeable to special rates in India as per DTAA"
                    frmDividendDtls.intDivRow = e.Row
                    If blnMinor Then
                        frmDividendDtls.intMinor = 1
                    Else
                        frmDividendDtls.intMinor = 0
                    End If
                    frmDividendDtls.strIncDtls = "OS_SPI"
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                    ' These two buttons are hidden after Show for the two DTAA codes; no other
                    ' branch here sets them visible again.
                    frmDividendDtls.btnFill.Visible = False
                    frmDividendDtls.btnDivCopy.Visible = False

                Case "Income claimed as not chargeable to tax as per DTAA"
                    frmDividendDtls.intDivRow = e.Row
                    If blnMinor Then
                        frmDividendDtls.intMinor = 1
                    Else
                        frmDividendDtls.intMinor = 0
                    End If
                    frmDividendDtls.strIncDtls = "OS_ExemptDTAA"
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                    frmDividendDtls.btnFill.Visible = False
                    frmDividendDtls.btnDivCopy.Visible = False

                Case "Post Office Interest"
                    frmDividendDtls.intDivRow = e.Row
                    If blnMinor Then
                        frmDividendDtls.intMinor = 1
                    Else
                        frmDividendDtls.intMinor = 0
                    End If
                    frmDividendDtls.strIncDtls = "PostOfficeInterest"
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                Case "Income Claimed Exempt u/s 10"
                    frmDividendDtls.intDivRow = e.Row
                    frmDividendDtls.intMinor = 0
                    frmDividendDtls.strIncDtls = "ExemptInc"
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
            End Select
        Else
            Exit Sub
        End If
        ' Runs after every column-1 click, including the ones that only opened a panel, so the row
        ' and the taxable totals reflect the data now held.
        ChangeOtherIncomeDetails(e.Row, e.Column)
        CalcTaxableIncome()
        sprImovableProperty.Focus()
        ' Runs for every branch, so focus ends in the immovable-property grid even after another
        ' panel was focused above.
        sprImovableProperty_Sheet1.SetActiveCell(sprImovableProperty_Sheet1.NonEmptyRowCount, 0)
    End Sub

    ''' <summary>
    ''' Fills sprAINSC from AINSC for the current assessee, assessment year and intMinorNo, keeping
    ''' a running total of accrued interest.
    ''' </summary>
    Private Sub LoadANISC()
        On Error GoTo L1
        Dim dtANISC As New DataTable
        ' Cleared first so that the total only covers the rows loaded now.
        txtNSCAccruedInt.Text = 0
        StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo='" & intMinorNo.ToString & "'"
        dtANISC = GetTable(StrSql)
        For i = 0 To dtANISC.Rows.Count - 1
            ' Same growth rule as the other grids: one spare row always stays after the last
            ' filled row.
            If i >= sprAINSC_Sheet1.RowCount - 1 Then
                sprAINSC_Sheet1.RowCount += 1
            End If
            sprAINSC_Sheet1.Cells(i, 0).Text = dtANISC.Rows(i).Item("NSCType").ToString
            sprAINSC_Sheet1.Cells(i, 1).Text = dtANISC.Rows(i).Item("NSCPurchaseDate").ToString
            sprAINSC_Sheet1.Cells(i, 2).Value = dtANISC.Rows(i).Item("NSCPurchaseAmt").ToString
            sprAINSC_Sheet1.Cells(i, 3).Value = dtANISC.Rows(i).Item("YearOfAccrual").ToString
            sprAINSC_Sheet1.Cells(i, 4).Value = dtANISC.Rows(i).Item("NSCAccruedInt").ToString
            sprAINSC_Sheet1.Cells(i, 5).Value = dtANISC.Rows(i).Item("NSCRate").ToString
            ' Sums column 4; e.g. rows with 120 and 80 accrued interest give 200.
            txtNSCAccruedInt.Text = Val(txtNSCAccruedInt.Text) + Val(sprAINSC_Sheet1.Cells(i, 4).Value)
            ' A row whose NSCIssue value is 98 checks rdobothVIIandIXissue and a value of 9 checks
            ' rdoIXIssue; any other value leaves both radio buttons unchanged.
            If rdobothVIIandIXissue.Checked = False And Val(dtANISC.Rows(i).Item("NSCIssue").ToString) = 98 Then rdobothVIIandIXissue.Checked = True
            If rdoIXIssue.Checked = False And Val(dtANISC.Rows(i).Item("NSCIssue").ToString) = 9 Then rdoIXIssue.Checked = True
        Next
L0:     Exit Sub
' On any error the method logs it, reports it and exits through L0, so rows filled before the
' failure stay in the grid.
L1:     ClsError.LogError("frmOtherSource - LoadANISC()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' After a choice in any column except 6, this fills column 6 from the customize table and
    ''' checks for sections chosen twice.
    ''' </summary>
    Private Sub sprOthIncome_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOthIncome.ComboCloseUp
        If e.Column <> 6 Then
            ' The source text is escaped with MySqlHelper.EscapeString before it goes into the
            ' lookup on the customize rows marked 'OS'.
            StrSql = "select col2 from customize where Description='OS' AND col1='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(sprOthIncome_Sheet1.Cells(e.Row, 0).Text) & "'"
            sprOthIncome_Sheet1.Cells(e.Row, 6).Text = GetSqlvalue(StrSql, Nothing).ToString
            ChangeOtherIncomeDetails(e.Row, e.Column)
            ' The two Tab keystrokes move the cursor on by two cells after the choice.
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        End If
        ' The duplicate check runs only when either checkbox is ticked; it compares the same
        ' column across the filled rows, skipping the current row and empty text.
        If chkSpecialRateIncome.Checked = True Or chkExemptList.Checked = True Then
            For i As Integer = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
                If i = e.Row Then Continue For
                If sprOthIncome_Sheet1.Cells(i, e.Column).Text = sprOthIncome_Sheet1.Cells(e.Row, e.Column).Text And sprOthIncome_Sheet1.Cells(i, e.Column).Text <> "" Then
                    ' Shows one message for each matching row but keeps the chosen value.
                    MsgBox("Section already Selected")
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Refills sprOthIncome from OthIncome rows for the current assessee and assessment year where
    ''' MinorNo is '0'.
    ''' </summary>
    Private Sub LoadMinorOtherIncome()
        On Error GoTo L1
        ' Clears data only in columns 0 to 6 of the filled rows, and keeps cell types and
        ' formatting.
        sprOthIncome_Sheet1.ClearRange(0, 0, sprOthIncome_Sheet1.NonEmptyRowCount, 7, True)
        SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)
        Dim dtIOS As DataTable
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        dtIOS = GetTable(StrSql)
        ' If no rows are found the method returns with the grid cleared and without calling
        ' CalcTaxableIncome.
        If dtIOS.Rows.Count <= 0 Then Exit Sub
        If sprOthIncome_Sheet1.Rows.Count < dtIOS.Rows.Count Then
            ' Adds only the rows that are missing; e.g. 5 grid rows and 8 records add 3 rows.
            sprOthIncome_Sheet1.Rows.Add(sprOthIncome_Sheet1.Rows.Count + 1, dtIOS.Rows.Count - sprOthIncome_Sheet1.Rows.Count)
        End If
        For i = 0 To dtIOS.Rows.Count - 1
            sprOthIncome_Sheet1.Cells(i, 0).Text = dtIOS.Rows(i).Item("strOthIncomeSource").ToString
            ' For accrued NSC interest, column 2 becomes a button showing the amount, which routes
            ' clicks to the NSC panel; column 6 is not filled for that source.
            If dtIOS.Rows(i).Item("strOthIncomeSource").ToString = "Accrued Interest on NSC" Then
                btnButton = New FarPoint.Win.Spread.CellType.ButtonCellType
                btnButton.Text = dtIOS.Rows(i).Item("OthIncome").ToString
                sprOthIncome_Sheet1.Cells(i, 2).CellType = btnButton
            Else
                sprOthIncome_Sheet1.Cells(i, 2).Value = dtIOS.Rows(i).Item("OthIncome").ToString
                sprOthIncome_Sheet1.Cells(i, 6).Text = dtIOS.Rows(i).Item("OthIncOthInfo").ToString
            End If

            sprOthIncome_Sheet1.Cells(i, 3).Value = dtIOS.Rows(i).Item("OthIncExpenses").ToString
            sprOthIncome_Sheet1.Cells(i, 4).Text = dtIOS.Rows(i).Item("OthIncExpensesDesc").ToString
            sprOthIncome_Sheet1.Cells(i, 5).Value = dtIOS.Rows(i).Item("OthIncTaxable").ToString
        Next
        dtIOS.Dispose()
        ' Recomputes the totals from the rows just loaded.
        CalcTaxableIncome()
L0:     Exit Sub
' The log message names LoadOtherIncome, not this method.
L1:     ClsError.LogError("frmOtherSource - LoadOtherIncome()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Inserts rows into whichever grid activeSpread refers to, so the menu item acts on the last
    ''' active grid.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub
#End Region

End Class
