' Event handlers and loaders for several FarPoint Spread grids on the assessee form, all keyed to
' the current assessee through the shared intAssesseeNo and the shared StrSql text. The Advance
' handlers grow a grid by one row when the user moves forward off its edge. The Leave handlers
' persist a grid when focus goes elsewhere. LoadTaxDetails fills whichever group box is visible,
' then always rebinds the return grid and calls the Change handler directly. That Change handler
' picks lblReturn's text and colour from the status of the return row for the year in cboAY.
Imports FarPoint.Win.Spread
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AdvanceNext separates a forward move from a backward one, so only a forward move appends a
    ''' blank row for further entry.
    ''' </summary>
    Private Sub sprReturnDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprReturnDetails.Advance
        If e.AdvanceNext Then
            sprReturnDetails_Sheet1.RowCount = sprReturnDetails_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Also called from LoadTaxDetails with Nothing for both arguments, so the body must keep
    ''' ignoring sender and e.
    ''' </summary>
    Public Sub sprReturnDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprReturnDetails.Change
        ' Int16 caps the row index at 32767, so a sheet with more data rows than that would
        ' overflow the loop counter.
        Dim Row As Int16
        For Row = 0 To sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            ' The first row whose trimmed year equals cboAY's text is the only row examined.
            If cboAY.Text = Trim(sprReturnDetails_Sheet1.Cells(Row, 0).Text) Then
                ' An empty acknowledgement cell leaves lblReturn exactly as it was.
                If sprReturnDetails_Sheet1.Cells(Row, 4).Text = "" Then
                Else
                    ' Sets "filed" as the baseline, then four independent checks may overwrite it.
                    ' When the status text matches more than one check, the last match wins, and
                    ' AssignReturnStatus runs once per change.
                    lblReturn.Text = ReturnFiled.Text
                    lblReturn.BackColor = ReturnFiled.BackColor
                    AssignReturnStatus()
                    ' Contains is case-sensitive, so "processed with no demand" in lower case
                    ' falls through. "Processed with no d" also catches any text the longer phrase
                    ' matches, plus cut-off versions of it.
                    If sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Processed with no demand") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Processed with no d") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Refund issued") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Refund Re-issued") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Refund Reissued") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Refund credited to your Bank A/c") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Rectification processed with no demand/refund") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Demand adjusted with tax paid") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("ITR processed and full refund adjusted against outstanding demand(s)") Then
                        lblReturn.Text = ReturnFiledProceed.Text
                        lblReturn.BackColor = ReturnFiledProceed.BackColor
                        AssignReturnStatus()
                    End If

                    ' The bare "Pending" test matches any status containing that word, so it
                    ' covers the longer phrase as well.
                    If sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Pending For e-verification") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Pending") Then
                        lblReturn.Text = ReturnVerificationPending.Text
                        lblReturn.BackColor = ReturnVerificationPending.BackColor
                        AssignReturnStatus()
                    End If

                    If sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Processed with demand due") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Rectification processed with demand due") Then
                        lblReturn.Text = ProcessedWithDemandDue.Text
                        lblReturn.BackColor = ProcessedWithDemandDue.BackColor
                        AssignReturnStatus()
                    End If

                    If sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Processed with refund due") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Rectification processed with refund due") Or sprReturnDetails_Sheet1.Cells(Row, 5).Text.Contains("Refund is kept on hold as Taxpayer's response and/ or AO/ JAO's response is awaited for communication under Sec 245 on proposed adjustment of refund against outstanding Demand(s)") Then
                        lblReturn.Text = ProcessedWithRefundDue.Text
                        lblReturn.BackColor = ProcessedWithRefundDue.BackColor
                        AssignReturnStatus()
                    End If

                End If
                ' This sits outside the acknowledgement check, so the first year match ends the
                ' scan even when that row's acknowledgement is blank.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' A fresh clsReturnFileDetails is created on every focus loss, and its save is triggered from
    ''' here.
    ''' </summary>
    Private Sub sprReturnDetails_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprReturnDetails.Leave
        Dim objReturnFileDetails As New clsReturnFileDetails
        objReturnFileDetails.SaveReturnDetails()
    End Sub

    Private Sub sprAuditReport_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditReport.Advance
        If e.AdvanceNext Then
            sprAuditReport_Sheet1.RowCount = sprAuditReport_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Leaving the audit grid writes the whole grid back through SaveAuditDetails.
    ''' </summary>
    Private Sub sprAuditReport_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprAuditReport.Leave
        SaveAuditDetails()
    End Sub

    ''' <summary>
    ''' Replaces the stored audit rows with the grid's contents. The delete runs first, so the
    ''' following select returns an empty table that still carries the column schema. One new row is
    ''' appended per grid row up to the last non-empty one, so blank rows in between are saved as
    ''' empty records. If the grid is empty, the delete has still run and nothing is re-added.
    ''' </summary>
    Public Sub SaveAuditDetails()

        Dim Row As Integer
        Dim dt As New DataTable
        ' AssesseeNo is compared as quoted text in these two statements.
        StrSql = "Delete from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        dt = GetTable(StrSql)
        Dim dr As DataRow
        For Row = 0 To sprAuditReport_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = Trim(sprAuditReport_Sheet1.Cells(Row, 0).Text)
            dr.Item("FilledBy") = Trim(sprAuditReport_Sheet1.Cells(Row, 1).Text)
            dr.Item("FilledOn") = Trim(sprAuditReport_Sheet1.Cells(Row, 2).Text)
            dr.Item("Form") = Trim(sprAuditReport_Sheet1.Cells(Row, 3).Text)
            dr.Item("AckNo") = Trim(sprAuditReport_Sheet1.Cells(Row, 4).Text)
            dr.Item("status") = Trim(sprAuditReport_Sheet1.Cells(Row, 5).Text)
            dr.Item("FillingType") = Trim(sprAuditReport_Sheet1.Cells(Row, 6).Text)
            dt.Rows.Add(dr)
        Next
        ' StrSql must still hold the select text at this point, because it is handed over together
        ' with the filled table.
        UpdateDataSet(StrSql, dt)
    End Sub

    ''' <summary>
    ''' Hides frmIncomeHead and clears all five check boxes, then ticks each one whose column in the
    ''' first IncomeHeads row for this assessee and strAY parses to 1. With no row, all five stay
    ''' unchecked. dtIncomeHead keeps the query result afterwards.
    ''' </summary>
    Public Sub LoadIncomeHeadPresent(ByVal flag As Integer)
        frmIncomeHead.Visible = False
        StrSql = "Select * from IncomeHeads where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtIncomeHead = Connect.GetTable(StrSql)
        frmIncomeHead.chkSalary.Checked = False
        frmIncomeHead.chkHP.Checked = False
        frmIncomeHead.chkBP.Checked = False
        frmIncomeHead.chkCG.Checked = False
        frmIncomeHead.chkOS.Checked = False

        ' Each repeated row-count guard protects the Rows(0) access that follows it, since reading
        ' row 0 of an empty table throws.
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("Sal").ToString) = 1 Then frmIncomeHead.chkSalary.Checked = True
        End If
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("HP").ToString) = 1 Then frmIncomeHead.chkHP.Checked = True
        End If
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("BP").ToString) = 1 Then frmIncomeHead.chkBP.Checked = True
        End If
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("OS").ToString) = 1 Then frmIncomeHead.chkOS.Checked = True
        End If
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("CG").ToString) = 1 Then frmIncomeHead.chkCG.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Only the first visible group box, checked in the order income, tax, audit report, bank, is
    ''' filled. The return grid is reloaded afterwards in every case. The income and tax branches
    ''' read dtTaxDetails, which must already hold this assessee's figures.
    ''' </summary>
    Private Sub LoadTaxDetails()
        Dim dtCodes As New DataTable
        Dim dt As New DataTable
        If grbIncome.Visible Then
            If dtTaxDetails.Rows.Count > 0 Then
                ' Val turns blank or non-numeric text into 0. The grid holds two value columns, 1
                ' and 3, over rows 0 to 8.
                sprIncomeDetails_Sheet1.Cells(0, 1).Text = Val(dtTaxDetails.Rows(0)("SalIncome").ToString)
                sprIncomeDetails_Sheet1.Cells(1, 1).Text = Val(dtTaxDetails.Rows(0)("HPIncome").ToString)
                sprIncomeDetails_Sheet1.Cells(2, 1).Text = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
                sprIncomeDetails_Sheet1.Cells(3, 1).Text = Val(dtTaxDetails.Rows(0)("STCG111A").ToString)
                sprIncomeDetails_Sheet1.Cells(4, 1).Text = Val(dtTaxDetails.Rows(0)("STCG30").ToString)
                sprIncomeDetails_Sheet1.Cells(5, 1).Text = Val(dtTaxDetails.Rows(0)("STCGOther").ToString)
                sprIncomeDetails_Sheet1.Cells(6, 1).Text = Val(dtTaxDetails.Rows(0)("LTCG10").ToString)
                sprIncomeDetails_Sheet1.Cells(7, 1).Text = Val(dtTaxDetails.Rows(0)("LTCG20").ToString)
                sprIncomeDetails_Sheet1.Cells(8, 1).Text = Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString)
                sprIncomeDetails_Sheet1.Cells(0, 3).Text = Val(dtTaxDetails.Rows(0)("OthIncome").ToString)
                sprIncomeDetails_Sheet1.Cells(1, 3).Text = Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString)
                sprIncomeDetails_Sheet1.Cells(2, 3).Text = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString)
                sprIncomeDetails_Sheet1.Cells(3, 3).Text = Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
                sprIncomeDetails_Sheet1.Cells(4, 3).Text = Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)
                sprIncomeDetails_Sheet1.Cells(5, 3).Text = Val(dtTaxDetails.Rows(0)("Deduction").ToString)
                sprIncomeDetails_Sheet1.Cells(6, 3).Text = Val(dtTaxDetails.Rows(0)("ReturnedIncome").ToString)
                sprIncomeDetails_Sheet1.Cells(7, 3).Text = Val(dtTaxDetails.Rows(0)("AgriIncome").ToString)
                sprIncomeDetails_Sheet1.Cells(8, 3).Text = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString)
            End If
        ElseIf grbTax.Visible And dtTaxDetails.Rows.Count > 0 Then

            ' A null column gives empty text, and Val of empty text is 0, so each cell shows 0
            ' rather than blank.
            sprTax_Sheet1.Cells(0, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString))
            sprTax_Sheet1.Cells(1, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCGTax").ToString), 0, Val(dtTaxDetails.Rows(0)("LTCGTax").ToString))


            ' Row 2 is computed rather than read. For example, 50000 in row 0 and 12000 in row 1
            ' show 62000.
            sprTax_Sheet1.Cells(2, 1).Text = Val(sprTax_Sheet1.Cells(1, 1).Value) + Val(sprTax_Sheet1.Cells(0, 1).Value)
            sprTax_Sheet1.Cells(3, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxAfterRebate").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxAfterRebate").ToString))
            sprTax_Sheet1.Cells(4, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("Surcharge").ToString), 0, Val(dtTaxDetails.Rows(0)("Surcharge").ToString))
            sprTax_Sheet1.Cells(5, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("EduCess").ToString), 0, Val(dtTaxDetails.Rows(0)("EduCess").ToString))

            sprTax_Sheet1.Cells(6, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPlusCess").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxPlusCess").ToString))

            sprTax_Sheet1.Cells(0, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("TDSTCS").ToString), 0, Val(dtTaxDetails.Rows(0)("TDSTCS").ToString))
            sprTax_Sheet1.Cells(1, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxAfterTDS").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxAfterTDS").ToString))
            sprTax_Sheet1.Cells(2, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString))
            sprTax_Sheet1.Cells(3, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("NetTaxPayable").ToString), 0, Val(dtTaxDetails.Rows(0)("NetTaxPayable").ToString))
            sprTax_Sheet1.Cells(4, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("InterestPayable").ToString), 0, Val(dtTaxDetails.Rows(0)("InterestPayable").ToString))
            sprTax_Sheet1.Cells(5, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPayable").ToString), 0, Val(dtTaxDetails.Rows(0)("SAPayable").ToString))
            sprTax_Sheet1.Cells(6, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxOrRefund").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString))


        ElseIf grbAuditReport.Visible Then
            ' Turning off automatic cell types and column sizing keeps the designer's layout when
            ' the table is bound by column name.
            StrSql = "select AY,FilledBY,FilledOn,Form,AckNo,status,FillingType from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
            dt.Clear()
            dt = New DataTable
            dt = GetTable(StrSql)
            sprAuditReport_Sheet1.DataAutoCellTypes = False
            sprAuditReport_Sheet1.DataAutoSizeColumns = False
            If dt.Rows.Count > 0 Then
                sprAuditReport_Sheet1.DataSource = dt
                sprAuditReport_Sheet1.BindDataColumn(0, "AY")
                sprAuditReport_Sheet1.BindDataColumn(1, "FilledBY")
                sprAuditReport_Sheet1.BindDataColumn(2, "FilledOn")
                sprAuditReport_Sheet1.BindDataColumn(3, "Form")
                sprAuditReport_Sheet1.BindDataColumn(4, "AckNo")
                sprAuditReport_Sheet1.BindDataColumn(5, "status")
                sprAuditReport_Sheet1.BindDataColumn(6, "FillingType")
            Else
                ' Resetting to 0 and then adding one row leaves a single blank row to type into,
                ' which the Advance handler can then grow.
                sprAuditReport_Sheet1.RowCount = 0
                sprAuditReport_Sheet1.RowCount += 1
            End If
        ElseIf grbBank.Visible = True Then
            ' Old bank rows are wiped first, so a shorter result leaves no stale rows behind.
            sprBank_Sheet1.ClearRange(0, 0, sprBank_Sheet1.NonEmptyRowCount, sprBank_Sheet1.ColumnCount, True)
            StrSql = "select *  from Bank where AssesseeNo='" & intAssesseeNo.ToString & "'"
            dt = GetTable(StrSql)
            Dim intRow As Integer
            For intRow = 0 To dt.Rows.Count - 1
                ' Keeps one spare blank row after the last filled row. With RowCount 3, row 2
                ' meets the test and RowCount becomes 4, leaving row 3 empty.
                If intRow >= sprBank_Sheet1.RowCount - 1 Then sprBank_Sheet1.RowCount += 1
                sprBank_Sheet1.Cells(intRow, 0).Value = dt.Rows(intRow)("BankName").ToString
                sprBank_Sheet1.Cells(intRow, 1).Value = dt.Rows(intRow)("BranchAddress").ToString
                sprBank_Sheet1.Cells(intRow, 2).Value = dt.Rows(intRow)("City").ToString
                sprBank_Sheet1.Cells(intRow, 3).Value = dt.Rows(intRow)("AccountNumber").ToString
                sprBank_Sheet1.Cells(intRow, 4).Value = dt.Rows(intRow)("AccountType").ToString
                sprBank_Sheet1.Cells(intRow, 5).Value = dt.Rows(intRow)("ECS").ToString
                sprBank_Sheet1.Cells(intRow, 6).Value = dt.Rows(intRow)("BSRCode").ToString
                sprBank_Sheet1.Cells(intRow, 7).Value = dt.Rows(intRow)("MICRCode").ToString
                sprBank_Sheet1.Cells(intRow, 8).Value = dt.Rows(intRow)("IFSCCode").ToString
                ' Val gives a number, so a missing cash amount shows as 0.
                sprBank_Sheet1.Cells(intRow, 9).Value = Val(dt.Rows(intRow)("CashDeposited").ToString)
                sprBank_Sheet1.Cells(intRow, 10).Value = dt.Rows(intRow)("SWIFTCode").ToString
                sprBank_Sheet1.Cells(intRow, 11).Value = dt.Rows(intRow)("CountryName").ToString
            Next

            sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.ColumnCount, True)
            dt = New DataTable
            ' AssesseeNo is unquoted here, unlike the Bank query above.
            StrSql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""

            dt = GetTable(StrSql)
            For intRow = 0 To dt.Rows.Count - 1
                If intRow >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                sprSchBA_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow).Item("BankName").ToString
                sprSchBA_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow).Item("AccountNumber").ToString

                ' Only the exact stored text "Cash/Credit" is shown as "Cash Credit". Any other
                ' balance appears unchanged.
                If dt.Rows(intRow).Item("BalanceAmount").ToString = "Cash/Credit" Then
                    sprSchBA_Sheet1.Cells(intRow, 2).Text = "Cash Credit"
                Else
                    sprSchBA_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow).Item("BalanceAmount").ToString
                End If
                sprSchBA_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow).Item("IFSC").ToString
                sprSchBA_Sheet1.Cells(intRow, 4).Text = Val(dt.Rows(intRow).Item("CashDeposited").ToString)
                sprSchBA_Sheet1.Cells(intRow, 5).Value = dt.Rows(intRow).Item("SWIFTCode").ToString
                sprSchBA_Sheet1.Cells(intRow, 6).Value = dt.Rows(intRow).Item("CountryName").ToString
            Next
            dt.Dispose()
        End If
        ' Dropping to 0 rows discards every old row before five empty rows and the new binding
        ' replace them.
        sprReturnDetails_Sheet1.RowCount = 0
        sprReturnDetails_Sheet1.RowCount = 5
        ' UNION merges both tables and drops identical rows. Ordering by AY descending puts the
        ' latest year at the top.
        StrSql = "(SELECT AY, FilledOn, ITR, Type, AckNo, status, RetFileSec, ReceiptNo, ReceiptDate, WithinDueDate, Audited, AssesseeLock " _
             & "FROM ReturnInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & ") " _
             & "UNION (SELECT AY, FilledOn, ITR, Type, AckNo, status, RetFileSec, ReceiptNo, ReceiptDate, WithinDueDate, Audited, AssesseeLock " _
            & "FROM ReturnInfo25 WHERE AssesseeNo = " & intAssesseeNo.ToString & " ) order by AY desc"
        dt = New DataTable
        dt = GetTable(StrSql)
        sprReturnDetails_Sheet1.DataAutoCellTypes = False
        sprReturnDetails_Sheet1.DataAutoSizeColumns = False
        sprReturnDetails_Sheet1.DataSource = dt
        ' One extra row after the bound data gives room to enter a new return.
        sprReturnDetails_Sheet1.RowCount += 1
        ' Refreshes lblReturn so it matches the newly bound rows and the year in cboAY.
        sprReturnDetails_Change(Nothing, Nothing)
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' The blank, "All" and bracketed special groups reload the list directly. For any other group,
    ''' cboSubGroup's handler is detached during the reload, so a SelectedIndexChanged raised on
    ''' cboSubGroup meanwhile does not run it. The handler is attached again afterwards.
    ''' </summary>
    Private Sub cboGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGroup.SelectedIndexChanged
        If cboGroup.Text = "" Or cboGroup.Text = "All" Or cboGroup.Text = "(Marked For SMS)" Or cboGroup.Text = "(Marked For Call)" Or cboGroup.Text = "(Others)" Or cboGroup.Text = "(Hidden Assessee)" Then
            LoadAssesseeList()
        Else

            RemoveHandler cboSubGroup.SelectedIndexChanged, AddressOf cboSubGroup_SelectedIndexChanged
            LoadAssesseeList()
            AddHandler cboSubGroup.SelectedIndexChanged, AddressOf cboSubGroup_SelectedIndexChanged

        End If

    End Sub

End Class
