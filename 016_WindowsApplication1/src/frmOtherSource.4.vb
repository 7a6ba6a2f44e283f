' Manages the other-income grid and the editors it opens. Clicking a row's button column picks an
' editor from the income description in column 0. That editor is either the shared
' dividend-details form, set up through its fields, or a group box on this form filled from
' database tables for the current assessee and assessment year. After that choice the row's
' details are refreshed and taxable income is recalculated, whatever the description was. Loading
' minor income refills the grid from saved OthIncome rows, and the context menu inserts or deletes
' rows in the grid recorded in activeSpread, then recomputes totals. Form-level state such as
' StrSql, intAssesseeNo, strAY and activeSpread links these steps.
#Region "Imports"
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
#End Region

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form
#Region "OTH Income"
    ''' <summary>
    ''' Only column 1 does anything; clicks elsewhere exit before the recalculation at the end. The
    ''' column 0 text must match a Case label exactly. If it matches none, no editor opens, but
    ''' ChangeOtherIncomeDetails and CalcTaxableIncome still run.
    ''' </summary>
    Private Sub sprOthIncome_ButtonClicked(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprOthIncome.ButtonClicked
        If e.Column = 1 Then
            Dim dtInc As New DataTable
            Dim i As Int16
            Dim j As Int16
            Dim strInc As String
            ' j counts rows written to the immovable-property grid, separately from i, because
            ' rows of the four named asset types go to text boxes and take no grid row.
            j = 0
            'Load immovable property
            intRowNo = e.Row
            strInc = sprOthIncome_Sheet1.Cells(e.Row, 0).Text
            '17Jan2018 - added retirement benefit in a notified country u/s 89A 
            Select Case strInc
                Case "Retirement benefit in a notified country u/s 89A"
                    ' frmDividendDtls is driven by fields that must be set before Show: strIncDtls
                    ' picks the kind of detail, intDivRow the originating row and intMinor the
                    ' minor flag (1 or 0).
                    frmDividendDtls.strIncDtls = "89A"
                    frmDividendDtls.intDivRow = e.Row
                    frmDividendDtls.intMinor = 0
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()
                ' Both descriptions open the same immovable-property group box and its data.
                Case "Immovable property received for inadequate consideration", "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)"
                    grbImmovable.Location = New Point(10, 10)
                    grbImmovable.Size = New Point(Me.Width - 50, 650)
                    grbImmovable.Visible = True
                    grbImmovable.BringToFront()

                    ' Loads every saved immovable or consideration row for this assessee and
                    ' assessment year.
                    StrSql = "Select * from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString &
                        " and AY='" & strAY & "'"
                    dtInc = Connect.GetTable(StrSql)
                    For i = 0 To dtInc.Rows.Count - 1
                        ' The four known AssetType values fill fixed text boxes. If two saved rows
                        ' share one of those types, the later row overwrites the earlier. Any
                        ' other type becomes a grid row, in query order.
                        Select Case dtInc.Rows(i).Item("AssetType").ToString
                            Case "Money"
                                txtDesMoney.Text = dtInc.Rows(i)("Description").ToString
                                txtAmtMoney.Text = Val(dtInc.Rows(i)("Difference").ToString)
                            Case "ImmovableWithoutConsideration"
                                txtDesImmWoutCon.Text = dtInc.Rows(i)("Description").ToString
                                txtAmtImmWoutCon.Text = Val(dtInc.Rows(i)("Difference").ToString)
                            Case "OthWithoutConsideration"
                                txtDesOthWoutCon.Text = dtInc.Rows(i)("Description").ToString
                                txtAmtOthWoutCon.Text = Val(dtInc.Rows(i)("Difference").ToString)
                            Case "OthInadequateConsideration"
                                txtDesOthWCon.Text = dtInc.Rows(i)("Description").ToString
                                txtFairOthWCon.Text = dtInc.Rows(i)("StampDutyPaid").ToString
                                txtConOthWCon.Text = dtInc.Rows(i)("PurchaseConsideration").ToString
                                txtAmtOthWCon.Text = Val(dtInc.Rows(i)("Difference").ToString)
                            Case Else
                                ' Keeps one blank row after the last filled row. For example, with
                                ' RowCount 1 and j 0 the count becomes 2 before row 0 is written.
                                If j >= sprImovableProperty_Sheet1.RowCount - 1 Then
                                    sprImovableProperty_Sheet1.RowCount += 1
                                End If
                                sprImovableProperty_Sheet1.Cells(j, 0).Text = dtInc.Rows(i)("Description").ToString
                                sprImovableProperty_Sheet1.Cells(j, 1).Text = dtInc.Rows(i)("StampDutyPaid").ToString
                                sprImovableProperty_Sheet1.Cells(j, 2).Text = dtInc.Rows(i)("PurchaseConsideration").ToString
                                sprImovableProperty_Sheet1.Cells(j, 3).Text = Val(dtInc.Rows(i)("Difference").ToString)
                                j += 1
                        End Select
                    Next
                    ' Runs the grid's change handler directly, with Nothing for sender and
                    ' arguments, so it acts on the rows just loaded.
                    sprImovableProperty_Change(Nothing, Nothing)
                Case "Pass Through Income in the Nature of Income from Special Rates"
                    frmDividendDtls.strIncDtls = "PassThroughSplRts"
                    frmDividendDtls.intDivRow = e.Row
                    frmDividendDtls.intMinor = 0
                    frmDividendDtls.Show()
                    frmDividendDtls.BringToFront()

                Case "Interest on Kisan Vikas Patras"
                    ' Setting RowCount to 0 and then to 1 drops any rows left from an earlier
                    ' load, because this one grid serves both KVP and fixed deposits.
                    sprKVP_Sheet1.RowCount = 0
                    sprKVP_Sheet1.RowCount = 1
                    grbKVP.Text = "Interest on Kisan Vikas Patras"
                    grbKVP.Location = New Point(150, 90)
                    grbKVP.Size = New Point(800, 250)
                    grbKVP.Visible = True
                    grbKVP.BringToFront()

                    ' The shared grid is reconfigured per use. For KVP, column 6 is hidden and
                    ' maturity column 9 is shown; for deposits this is reversed. Columns 4 and 7
                    ' are unlocked in both cases.
                    sprKVP_Sheet1.Columns(1).Label = "KVP from"
                    sprKVP_Sheet1.Columns.Get(6).Visible = False
                    sprKVP_Sheet1.Columns.Get(9).Visible = True
                    sprKVP_Sheet1.Columns(4).Locked = False
                    sprKVP_Sheet1.Columns(7).Locked = False
                    'Load KVP details
                    StrSql = "select KVPId,PurFrom,PurDate,PurAmt,PurYear,PurMonth,PurRate,IntAmt,PurMaturity " &
                        "from KisanVP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (PurDesc is null or PurDesc='KVP') "
                    dtInc = Connect.GetTable(StrSql)
                    ' txtKVP is rebuilt as the sum of column 8 over the loaded rows; interest of
                    ' 500 and 750 gives 1250.
                    txtKVP.Text = 0
                    For i = 0 To dtInc.Rows.Count - 1
                        If i >= sprKVP_Sheet1.RowCount - 1 Then
                            sprKVP_Sheet1.RowCount += 1
                        End If
                        sprKVP_Sheet1.Cells(i, 0).Text = Val(dtInc.Rows(i).Item("KVPId").ToString)
                        sprKVP_Sheet1.Cells(i, 1).Text = dtInc.Rows(i).Item("PurFrom").ToString
                        sprKVP_Sheet1.Cells(i, 2).Text = dtInc.Rows(i).Item("PurDate").ToString
                        sprKVP_Sheet1.Cells(i, 3).Text = Val(dtInc.Rows(i).Item("PurAmt").ToString)
                        sprKVP_Sheet1.Cells(i, 4).Text = Val(dtInc.Rows(i).Item("PurYear").ToString)
                        sprKVP_Sheet1.Cells(i, 5).Text = Val(dtInc.Rows(i).Item("PurMonth").ToString)
                        sprKVP_Sheet1.Cells(i, 7).Text = dtInc.Rows(i).Item("PurRate").ToString
                        sprKVP_Sheet1.Cells(i, 8).Text = Val(dtInc.Rows(i).Item("IntAmt").ToString)
                        sprKVP_Sheet1.Cells(i, 9).Text = Val(dtInc.Rows(i).Item("PurMaturity").ToString)

                        txtKVP.Text = Val(txtKVP.Text) + Val(sprKVP_Sheet1.Cells(i, 8).Value)
                    Next
                    dtInc.Dispose()
                    '24May2021 set focus to grid
                    sprKVP.Focus()
                    ' NonEmptyRowCount is the index of the first blank row after the data, so the
                    ' cursor lands ready for a new entry.
                    sprKVP_Sheet1.SetActiveCell(sprKVP_Sheet1.NonEmptyRowCount, 0)
                    SetSpreadAlternatingRowColor(sprKVP_Sheet1)
                Case "Interest on Fixed(Term) Deposites"
                    sprKVP_Sheet1.RowCount = 0
                    sprKVP_Sheet1.RowCount = 1
                    grbKVP.Text = "Interest on Fixed(Term) Deposites"
                    grbKVP.Location = New Point(150, 90)
                    grbKVP.Size = New Point(800, 250)
                    grbKVP.Visible = True
                    grbKVP.BringToFront()

                    sprKVP_Sheet1.Columns(1).Label = "FD from"
                    sprKVP_Sheet1.Columns.Get(6).Visible = True
                    sprKVP_Sheet1.Columns.Get(9).Visible = False
                    sprKVP_Sheet1.Columns(4).Locked = False
                    sprKVP_Sheet1.Columns(7).Locked = False
                    'Load KVP details
                    StrSql = "select KVPId,PurFrom,PurDate,PurAmt,PurYear,PurMonth,PurRate,IntAmt from KisanVP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and PurDesc='Interest' "
                    dtInc = Connect.GetTable(StrSql)
                    txtKVP.Text = 0
                    For i = 0 To dtInc.Rows.Count - 1
                        If i >= sprKVP_Sheet1.RowCount - 1 Then
                            sprKVP_Sheet1.RowCount += 1
                        End If
                        sprKVP_Sheet1.Cells(i, 0).Text = Val(dtInc.Rows(i).Item("KVPId").ToString)
                        sprKVP_Sheet1.Cells(i, 1).Text = dtInc.Rows(i).Item("PurFrom").ToString
                        sprKVP_Sheet1.Cells(i, 2).Text = dtInc.Rows(i).Item("PurDate").ToString
                        sprKVP_Sheet1.Cells(i, 3).Text = Val(dtInc.Rows(i).Item("PurAmt").ToString)
                        sprKVP_Sheet1.Cells(i, 4).Text = Val(dtInc.Rows(i).Item("PurYear").ToString)
                        sprKVP_Sheet1.Cells(i, 5).Text = Val(dtInc.Rows(i).Item("PurMonth").ToString)
                        sprKVP_Sheet1.Cells(i, 7).Text = dtInc.Rows(i).Item("PurRate").ToString
                        sprKVP_Sheet1.Cells(i, 8).Text = Val(dtInc.Rows(i).Item("IntAmt").ToString)

                        txtKVP.Text = Val(txtKVP.Text) + Val(sprKVP_Sheet1.Cells(i, 8).Value)
                    Next
                    dtInc.Dispose()
                    '24May2021 set focus to grid
                    sprKVP.Focus()
                    sprKVP_Sheet1.SetActiveCell(sprKVP_Sheet1.NonEmptyRowCount, 0)
                    SetSpreadAlternatingRowColor(sprKVP_Sheet1)
                Case "Accrued Interest on NSC"
                    grbAINSC.Location = New Point(339, 55)
                    grbAINSC.Size = New Point(554, 240)
                    grbAINSC.Visible = True
                    grbAINSC.BringToFront()
                    ' LoadANISC fills the NSC grid and its accrued-interest total before the grid
                    ' takes focus.
                    LoadANISC()
                    '24May2021 set focus to grid
                    sprAINSC.Focus()
                    sprAINSC_Sheet1.SetActiveCell(sprAINSC_Sheet1.NonEmptyRowCount, 0)
                    SetSpreadAlternatingRowColor(sprAINSC_Sheet1)
                Case "Voluntary Contributions/Donation for the Corpus"
                    grbVoluntary.Location = New Point(150, 80)
                    grbVoluntary.Size = New Point(850, 420)
                    grbVoluntary.Visible = True
                    grbVoluntary.BringToFront()
                    LoadVoluntryContribution()
                    '24May2021 set focus to grid
                    sprVC.Focus()
                    sprVC_Sheet1.SetActiveCell(sprVC_Sheet1.NonEmptyRowCount, 0)
                Case "Dividend Income from Domestic Company u/s115BBDA"
                    frmDividendDtls.intDivRow = e.Row
                    ' For the dividend, DTAA and post office cases, blnMinor sets intMinor. The
                    ' 89A, pass-through and exempt-income cases always pass 0.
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
        ' Reached for every column-1 click, including descriptions that matched no Case.
        ChangeOtherIncomeDetails(e.Row, e.Column)
        CalcTaxableIncome()

        ' 24May2021 set focus to spread immovable property
        sprImovableProperty.Focus()
        sprImovableProperty_Sheet1.SetActiveCell(sprImovableProperty_Sheet1.NonEmptyRowCount, 0)
    End Sub
    ''' <summary>
    ''' Loads accrued NSC interest rows for the assessee, year and minor number and sums column 3
    ''' into txtNSCAccruedInt. It grows the grid with the same spare-row rule as the other loaders.
    ''' </summary>
    Private Sub LoadANISC()
        ' Any runtime error jumps to the handler, which logs and reports it and then leaves
        ' through the exit label, abandoning the rest of the loop.
        On Error GoTo LoadANISC_Error

        Dim dtAINSC As New DataTable
        Dim i As Integer
        txtNSCAccruedInt.Text = 0
        StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY &
            "' and MinorNo='" & intMinorNo.ToString & "'"
        dtAINSC = Connect.GetTable(StrSql)
        For i = 0 To dtAINSC.Rows.Count - 1
            If i >= sprAINSC_Sheet1.RowCount - 1 Then
                sprAINSC_Sheet1.RowCount += 1
            End If

            sprAINSC_Sheet1.Cells(i, 0).Text = dtAINSC.Rows(i).Item("NSCPurchaseDate").ToString
            sprAINSC_Sheet1.Cells(i, 1).Value = dtAINSC.Rows(i).Item("NSCPurchaseAmt").ToString
            sprAINSC_Sheet1.Cells(i, 2).Value = dtAINSC.Rows(i).Item("YearOfAccrual").ToString
            sprAINSC_Sheet1.Cells(i, 3).Value = dtAINSC.Rows(i).Item("NSCAccruedInt").ToString
            sprAINSC_Sheet1.Cells(i, 4).Value = dtAINSC.Rows(i).Item("NSCRate").ToString

            txtNSCAccruedInt.Text = Val(txtNSCAccruedInt.Text) + Val(sprAINSC_Sheet1.Cells(i, 3).Value)
            ' Checks the IX-issue option if any row has NSCIssue 9. This loop never unchecks it,
            ' so once set it stays checked.
            If rdoIXIssue.Checked = False And Val(dtAINSC.Rows(i).Item("NSCIssue").ToString) = 9 Then
                rdoIXIssue.Checked = True
            End If

        Next
LoadANISC_Exit:
        Exit Sub

LoadANISC_Error:
        ClsError.LogError("frmOtherSource - LoadANISC()")
        ClsError.ReportErrors()
        Resume LoadANISC_Exit
    End Sub


    ''' <summary>
    ''' Closing a combo in any column but 6 looks up col2 in the customize table for Description
    ''' 'OS' and the row's source text. The source text is escaped with MySqlHelper.EscapeString,
    ''' and the result is written into column 6.
    ''' </summary>
    Private Sub sprOthIncome_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprOthIncome.ComboCloseUp
        If e.Column = 6 Then Exit Sub
        StrSql = "select col2 from customize where Description='OS' AND col1='" & MySqlHelper.EscapeString(sprOthIncome_Sheet1.Cells(e.Row, 0).Text) & "'"
        sprOthIncome_Sheet1.Cells(e.Row, 6).Text = Connect.GetSqlvalue(StrSql, Nothing).ToString
        ChangeOtherIncomeDetails(e.Row, e.Column)
        ' Two Tab keystrokes move the cursor two cells onward after the selection.
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
    End Sub
    ''' <summary>
    ''' Refills the other-income grid from saved OthIncome rows whose MinorNo is '0'. ClearRange
    ''' first empties columns 0 to 6 of the filled rows.
    ''' </summary>
    Private Sub LoadMinorOtherIncome()
        On Error GoTo LoadMinorOtherIncome_Error
        Dim dtMinorIncome As DataTable
        Dim i As Integer

        'Make cell empty
        sprOthIncome_Sheet1.ClearRange(0, 0, sprOthIncome_Sheet1.NonEmptyRowCount(), 7, True)
        SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)

        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        dtMinorIncome = Connect.GetTable(StrSql)
        ' With no saved rows this leaves the cleared grid and skips CalcTaxableIncome.
        If dtMinorIncome.Rows.Count <= 0 Then
            Exit Sub
        End If
        ' Adds only the shortfall; a grid of 5 rows and 8 saved rows gets 3 more rows.
        If sprOthIncome_Sheet1.Rows.Count < dtMinorIncome.Rows.Count Then
            sprOthIncome_Sheet1.Rows.Add((sprOthIncome_Sheet1.Rows.Count + 1), (dtMinorIncome.Rows.Count - sprOthIncome_Sheet1.Rows.Count))
        End If
        For i = 0 To dtMinorIncome.Rows.Count - 1
            sprOthIncome_Sheet1.Cells(i, 0).Text = dtMinorIncome.Rows(i).Item("strOthIncomeSource").ToString
            ' An accrued NSC row shows its amount as the button caption in column 2 instead of a
            ' cell value, and its column 6 is not filled.
            If dtMinorIncome.Rows(i).Item("strOthIncomeSource").ToString = "Accrued Interest on NSC" Then
                ' btnButton is a form-level field given a new instance for each NSC row, so each
                ' cell gets its own cell type.
                btnButton = New FarPoint.Win.Spread.CellType.ButtonCellType
                btnButton.Text = dtMinorIncome.Rows(i).Item("OthIncome").ToString
                sprOthIncome_Sheet1.Cells(i, 2).CellType = btnButton
            Else
                sprOthIncome_Sheet1.Cells(i, 2).Value = dtMinorIncome.Rows(i).Item("OthIncome").ToString
                sprOthIncome_Sheet1.Cells(i, 6).Text = dtMinorIncome.Rows(i).Item("OthIncOthInfo").ToString
            End If
            sprOthIncome_Sheet1.Cells(i, 3).Value = dtMinorIncome.Rows(i).Item("OthIncExpenses").ToString
            sprOthIncome_Sheet1.Cells(i, 4).Text = dtMinorIncome.Rows(i).Item("OthIncExpensesDesc").ToString
            sprOthIncome_Sheet1.Cells(i, 5).Value = dtMinorIncome.Rows(i).Item("OthIncTaxable").ToString
        Next
        dtMinorIncome.Dispose()
        CalcTaxableIncome()
LoadMinorOtherIncome_Exit:
        Exit Sub
LoadMinorOtherIncome_Error:
        ClsError.LogError("frmOtherSource - LoadOtherIncome()")
        ClsError.ReportErrors()
        Resume LoadMinorOtherIncome_Exit
    End Sub


    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' activeSpread holds the grid last used, so the insert goes there rather than to the
        ' focused control.
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The minor grid is recognised by the focused control's name; the other branches check
        ' activeSpread.
        If Me.ActiveControl.Name = "sprMinorIncome" Then
            DeleteRows(Me.ActiveControl)
            ' The table name and the 1-based position of the active row are passed so minor
            ' numbers can be reassigned after the deletion.
            DeleteAndSetNewMinorNo("OthIncome", sprMinorIncome_Sheet1.ActiveRowIndex + 1)
        ElseIf activeSpread.Name = "sprAINSC" Then
            DeleteRows(Me.ActiveControl)
            txtNSCAccruedInt.Text = 0
            ' The NSC total is recomputed from every remaining filled row rather than by
            ' subtracting the deleted amount.
            For j As Integer = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1
                txtNSCAccruedInt.Text = Val(txtNSCAccruedInt.Text) + Val(sprAINSC_Sheet1.Cells(j, 3).Value)
            Next
        ElseIf activeSpread.Name = "sprImovableProperty" Then
            DeleteRows(activeSpread)
            sprImovableProperty_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprKVP" Then
            ' The delete statement is built before the row is removed, so it captures the KVPId of
            ' the row being deleted.
            StrSql = "Delete from KisanVP where KVPId=" & Val(sprKVP_Sheet1.Cells(sprKVP_Sheet1.ActiveRowIndex, 0).Value).ToString & ""
            Dim lngRowCount As Int16
            lngRowCount = sprKVP_Sheet1.NonEmptyRowCount
            DeleteRows(Me.ActiveControl)
            ' The database record is deleted only if the count of filled rows dropped. A blank or
            ' unremoved row therefore deletes nothing from KisanVP.
            If lngRowCount <> sprKVP_Sheet1.NonEmptyRowCount Then
                Connect.RunSql(StrSql)
                txtKVP.Text = 0
                For lngRowCount = 0 To sprKVP_Sheet1.NonEmptyRowCount - 1
                    txtKVP.Text = Val(txtKVP.Text) + Val(sprKVP_Sheet1.Cells(lngRowCount, 8).Value)
                Next
            End If
        Else
            DeleteRows(activeSpread)
        End If
        ' Taxable income is recalculated after every delete, whichever grid it came from.
        CalcTaxableIncome()
    End Sub


#End Region
End Class
