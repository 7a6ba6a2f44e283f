' Handles the updated-return (ITR-U) part of the form: it fills the report grid from the database,
' exports that grid, computes section 234B interest into the payable or refundable amounts, and
' reacts to tab, validation-grid and checkbox events. The report reads the joined
' AssesseeInfo/ITRU rows first, then overlays the filing date and acknowledgement number from
' updated-return rows found in ReturnInfo and ReturnInfo25. Interest uses the txtRefundByDIT
' value, which the shared TextChanged handler keeps in step with the tax fields. The blnInt234B
' flag, set after a calculation, stops the interest button from adding interest again until the
' 234B total is back to zero.
Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    Private Sub btnITRUReport_Click(sender As System.Object, e As System.EventArgs) Handles btnITRUReport.Click
        ' Checked means every assessment year is reported and column 0 shows each row's AY;
        ' unchecked limits the report to strAY and hides that column.
        If chkAllAYReport.Checked = True Then
            sprITRUReport_Sheet1.Columns(0).Visible = True
            StrSql = "SELECT A.AssesseeNo, A.File_No, A.Assessee_Group, B.*" & vbNewLine &
            "FROM AssesseeInfo A" & vbNewLine &
            "INNER JOIN ITRU B ON A.AssesseeNo = B.AssesseeNo;"
            ' One grid row is filled for each ITRU record, carrying the assessee's file number and
            ' group from AssesseeInfo.
            Dim dtr As DataTable = GetTable(StrSql)

            '  <---------------------------------------------------------------Updated Return Filed on-------------------------------------------------->


            StrSql = "SELECT ri.AY,ri.AssesseeNo, ri.Type,ri.FilledOn,ri.AckNo,ri.RetFileSec,ri.ITR FROM ReturnInfo ri WHERE ri.Type ='Updated Return' UNION SELECT ri25.AY,ri25.AssesseeNo, ri25.Type,ri25.FilledOn,ri25.AckNo,ri25.RetFileSec,ri25.ITR FROM ReturnInfo25 ri25 WHERE ri25.Type ='Updated Return'"
            ' UNION merges the updated-return rows of both return tables and drops rows that are
            ' identical in every selected column.
            Dim DtrInfo As DataTable = GetTable(StrSql)

            Dim i As Integer
            With dtr
                For i = 0 To .Rows.Count - 1
                    ' The sheet only grows here, one row at a time, when the result has more rows
                    ' than the grid.
                    If i >= sprITRUReport_Sheet1.RowCount Then sprITRUReport_Sheet1.RowCount += 1
                    sprITRUReport_Sheet1.Cells(i, 0).Text = dtr.Rows(i).Item("AY").ToString
                    sprITRUReport_Sheet1.Cells(i, 1).Text = dtr.Rows(i).Item("File_No").ToString
                    sprITRUReport_Sheet1.Cells(i, 2).Text = dtr.Rows(i).Item("Assessee_Group").ToString
                    sprITRUReport_Sheet1.Cells(i, 3).Text = dtr.Rows(i).Item("AssName").ToString
                    sprITRUReport_Sheet1.Cells(i, 4).Text = dtr.Rows(i).Item("PAN").ToString
                    sprITRUReport_Sheet1.Cells(i, 5).Text = dtr.Rows(i).Item("Itr").ToString

                    sprITRUReport_Sheet1.Cells(i, 7).Text = dtr.Rows(i).Item("Updretu").ToString
                    sprITRUReport_Sheet1.Cells(i, 8).Text = dtr.Rows(i).Item("TotBTI").ToString
                    sprITRUReport_Sheet1.Cells(i, 9).Text = dtr.Rows(i).Item("Netmt").ToString
                    sprITRUReport_Sheet1.Cells(i, 10).Text = dtr.Rows(i).Item("Taxpaid").ToString
                    sprITRUReport_Sheet1.Cells(i, 11).Text = dtr.Rows(i).Item("Taxdue").ToString

                    ' The ITRU filing date is written first so it stays in place unless a matching
                    ' return row supplies a valid date.
                    sprITRUReport_Sheet1.Cells(i, 12).Text = dtr.Rows(i).Item("ITRUFilingDate").ToString


                    If DtrInfo.Rows.Count > 0 Then
                        ' Matches on both AY and AssesseeNo; if several return rows match, the
                        ' last one decides the date and acknowledgement shown.
                        For l As Int16 = 0 To DtrInfo.Rows.Count - 1
                            If dtr.Rows(i).Item("AY").ToString = DtrInfo.Rows(l).Item("AY").ToString And dtr.Rows(i).Item("AssesseeNo").ToString = DtrInfo.Rows(l).Item("AssesseeNo").ToString Then
                                ' A FilledOn that is not a valid date leaves the ITRU filing date
                                ' in place, but AckNo is still copied.
                                If IsDate(DtrInfo.Rows(l).Item("FilledOn").ToString) Then
                                    sprITRUReport_Sheet1.Cells(i, 12).Text = DtrInfo.Rows(l).Item("FilledOn").ToString
                                End If
                                sprITRUReport_Sheet1.Cells(i, 13).Text = DtrInfo.Rows(l).Item("AckNo").ToString
                            End If

                        Next

                    End If


                    ' These checks are independent, so when several reason flags are True, the
                    ' last True one in this order sets column 6. For example, with IncnotRep and
                    ' Chk148 both True, the cell reads the 148 notice text. With none True, the
                    ' cell keeps whatever text it already had.
                    If dtr.Rows(i).Item("Retpreviously").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Return previously not filed"
                    End If
                    If dtr.Rows(i).Item("IncnotRep").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Income not reported correctly "
                    End If
                    If dtr.Rows(i).Item("wrongHeadInc").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = " Wrong heads of income chosen"
                    End If
                    If dtr.Rows(i).Item("Reducarfwd").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Reduction of carried forward loss"
                    End If
                    If dtr.Rows(i).Item("ReduunabsDepr").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Reduction of unabsorbed depreciation"
                    End If
                    If dtr.Rows(i).Item("RedTaxcredit").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Reduction of tax credit u/s 115JB/115JC"
                    End If
                    If dtr.Rows(i).Item("wrongRateTax").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Wrong rate of tax"
                    End If
                    If dtr.Rows(i).Item("OtherRate").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Others"
                    End If

                    If dtr.Rows(i).Item("chkLossNotReported").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Loss not reported correctly"
                    End If
                    If dtr.Rows(i).Item("Chk148").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Return in response to notice u/s 148."
                    End If

                Next i
            End With
        Else
            sprITRUReport_Sheet1.Columns(0).Visible = False
            ' Doubles backslashes and single quotes so the AY can sit inside a quoted SQL literal.
            Dim strAYSql As String = strAY.ToString.Replace("\", "\\").Replace("'", "''")
            StrSql = "SELECT A.AssesseeNo, A.File_No, A.Assessee_Group, B.*" & vbNewLine &
               "FROM AssesseeInfo A" & vbNewLine &
               "INNER JOIN ITRU B ON A.AssesseeNo = B.AssesseeNo and AY='" & strAYSql & "';"

            Dim dtr As DataTable = GetTable(StrSql)


            ' Restricted to the current AY and the assessee in intAssesseeNo, unlike the ITRU
            ' query above, which returns every assessee for the year.
            StrSql = "SELECT ri.AssesseeNo, ri.Type,ri.FilledOn,ri.AckNo,ri.RetFileSec,ri.ITR FROM ReturnInfo ri WHERE ri.Type ='Updated Return' And ri.AY = '" & strAYSql & "' And ri.AssesseeNo=" & intAssesseeNo.ToString & " UNION SELECT ri25.AssesseeNo, ri25.Type,ri25.FilledOn,ri25.AckNo,ri25.RetFileSec,ri25.ITR FROM ReturnInfo25 ri25 WHERE ri25.Type ='Updated Return' And ri25.AY = '" & strAYSql & "' And ri25.AssesseeNo=" & intAssesseeNo.ToString & ""
            Dim DtrInfo As DataTable = GetTable(StrSql)

            Dim i As Integer
            With dtr
                For i = 0 To .Rows.Count - 1
                    If i >= sprITRUReport_Sheet1.RowCount Then sprITRUReport_Sheet1.RowCount += 1
                    sprITRUReport_Sheet1.Cells(i, 1).Text = dtr.Rows(i).Item("File_No").ToString
                    sprITRUReport_Sheet1.Cells(i, 2).Text = dtr.Rows(i).Item("Assessee_Group").ToString
                    sprITRUReport_Sheet1.Cells(i, 3).Text = dtr.Rows(i).Item("AssName").ToString
                    sprITRUReport_Sheet1.Cells(i, 4).Text = dtr.Rows(i).Item("PAN").ToString
                    sprITRUReport_Sheet1.Cells(i, 5).Text = dtr.Rows(i).Item("Itr").ToString

                    sprITRUReport_Sheet1.Cells(i, 7).Text = dtr.Rows(i).Item("Updretu").ToString
                    sprITRUReport_Sheet1.Cells(i, 8).Text = dtr.Rows(i).Item("TotBTI").ToString
                    sprITRUReport_Sheet1.Cells(i, 9).Text = dtr.Rows(i).Item("Netmt").ToString
                    sprITRUReport_Sheet1.Cells(i, 10).Text = dtr.Rows(i).Item("Taxpaid").ToString
                    sprITRUReport_Sheet1.Cells(i, 11).Text = dtr.Rows(i).Item("Taxdue").ToString
                    sprITRUReport_Sheet1.Cells(i, 12).Text = dtr.Rows(i).Item("ITRUFilingDate").ToString

                    ' Only the first return row is read, and its date and acknowledgement number
                    ' go onto every report row of this year.
                    If DtrInfo.Rows.Count > 0 Then
                        If IsDate(DtrInfo.Rows(0).Item("FilledOn").ToString) Then
                            sprITRUReport_Sheet1.Cells(i, 12).Text = DtrInfo.Rows(0).Item("FilledOn").ToString
                        End If
                        sprITRUReport_Sheet1.Cells(i, 13).Text = DtrInfo.Rows(0).Item("AckNo").ToString
                    End If

                    ' Same precedence as the all-years branch: the last True flag in this order
                    ' wins column 6.
                    If dtr.Rows(i).Item("Retpreviously").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Return previously not filed"
                    End If
                    If dtr.Rows(i).Item("IncnotRep").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Income not reported correctly "
                    End If
                    If dtr.Rows(i).Item("wrongHeadInc").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = " Wrong heads of income chosen"
                    End If
                    If dtr.Rows(i).Item("Reducarfwd").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Reduction of carried forward loss"
                    End If
                    If dtr.Rows(i).Item("ReduunabsDepr").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Reduction of unabsorbed depreciation"
                    End If
                    If dtr.Rows(i).Item("RedTaxcredit").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Reduction of tax credit u/s 115JB/115JC"
                    End If
                    If dtr.Rows(i).Item("wrongRateTax").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Wrong rate of tax"
                    End If
                    If dtr.Rows(i).Item("OtherRate").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Others"
                    End If

                    If dtr.Rows(i).Item("chkLossNotReported").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Loss not reported correctly"
                    End If
                    If dtr.Rows(i).Item("Chk148").ToString = "True" Then
                        sprITRUReport_Sheet1.Cells(i, 6).Text = "Return in response to notice u/s 148."
                    End If

                Next i
            End With
        End If

        ' Runs after either branch so the alternating colours cover whatever rows the sheet now
        ' holds.
        SetSpreadAlternatingRowColor(sprITRUReport_Sheet1)
    End Sub

    Private Sub btnexporttoexcel_Click(sender As Object, e As EventArgs) Handles btnexporttoexcel.Click
        Dim MyExcelFile As New SaveFileDialog()
        ' FilterIndex is 1-based, so 2 preselects "All files".
        MyExcelFile.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        MyExcelFile.FilterIndex = 2
        MyExcelFile.RestoreDirectory = True
        MyExcelFile.FileName = "Updated Return Report AY " & strAY

        If (MyExcelFile.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The active sheet is written as HTML, and ".xls" is appended to whatever name the
            ' dialog returned.
            sprITRUReport.ActiveSheet.SaveHtml(MyExcelFile.FileName & ".xls")
            ShowMessage("File Exported Successfully")
        End If
    End Sub

    Private Sub pic234B_Click(sender As System.Object, e As System.EventArgs) Handles pic234B.Click
        ' Toggles the 234C group box, then makes sure the filing date holds a parseable date,
        ' defaulting to today, so CalInt234B can use it.
        If grb234C.Visible = False Then
            grb234C.Visible = True
        Else
            grb234C.Visible = False
        End If
        If IsDate(mskITRUFilingDate.Text) = False Then mskITRUFilingDate.Text = Format(DateTime.Today, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Charges 1% per month on txtRefundByDIT, counting from 1 April of strAYLeft to the filing
    ''' date, both months included. Nothing happens when the filing date is not a valid date.
    ''' </summary>
    Private Sub CalInt234B()
        Dim intMonth As Integer
        If IsDate(mskITRUFilingDate.Text) Then
            ' DateDiff counts month boundaries crossed, so the +1 includes the starting month. For
            ' example, with strAYLeft 2023 and a filing date of 15/07/2023: April to July is 3,
            ' plus 1 gives 4 months. The "01/04/" literal is parsed under the current culture.
            intMonth = CInt(DateDiff(DateInterval.Month, CDate("01/04/" & strAYLeft), CDate(mskITRUFilingDate.Text)) + 1)
            ' For example, 12345 × 4 × 0.01 = 493.8, which is then passed to
            ' RoundNumberToNearest10.
            txtTot234B.Text = RoundNumberToNearest10(Val(txtRefundByDIT.Text) * intMonth * 0.01)
            ' A negative txtRefundByDIT would give negative interest, so it is floored at zero.
            If Val(txtTot234B.Text) < 0 Then txtTot234B.Text = 0
            lblNote.Text = "Int.u/s 234B calculated for " & intMonth.ToString & " Month from dated 01/04/" & strAYLeft.ToString & " to " & mskITRUFilingDate.Text.ToString
            If Val(txtTot234B.Text) > 0 Then
                ' When the balance tax covers the interest, the remainder becomes refundable.
                ' Otherwise, interest is added to an existing payable amount, or, if nothing is
                ' payable yet, the shortfall (interest minus balance) becomes payable.
                If Val(txtTDBalTaxPay.Text) > Val(txtTot234B.Text) Then
                    txtITRUAmtRefundable.Text = Val(txtTDBalTaxPay.Text) - Val(txtTot234B.Text)
                    txtITRUAmtPayable.Text = 0
                Else
                    If Val(txtITRUAmtPayable.Text) > 0 Then
                        ' Writing txtITRUAmtPayable fires the shared TextChanged handler, which
                        ' recomputes txtRefundByDIT.
                        txtITRUAmtPayable.Text = Val(txtITRUAmtPayable.Text) + Val(txtTot234B.Text)
                        txtITRUAmtRefundable.Text = 0
                    Else
                        txtITRUAmtPayable.Text = Val(txtTot234B.Text) - Val(txtTDBalTaxPay.Text)
                        txtITRUAmtRefundable.Text = 0
                    End If
                End If
                ' Marks the interest as applied so btnInt234B does not add it a second time.
                blnInt234B = True
            End If
        End If
    End Sub

    Private Sub btnInt234B_Click(sender As System.Object, e As System.EventArgs) Handles btnInt234B.Click
        ' A zero total clears the flag, so the interest can be computed again after the figures
        ' change.
        If Val(txtTot234B.Text) = 0 Then
            blnInt234B = False
        End If
        If blnInt234B = False Then CalInt234B()
    End Sub

    ''' <summary>
    ''' Recomputes txtRefundByDIT whenever any of these five fields changes. For example, refund
    ''' issued 10000 minus (2000 payable on the last valid return + 1000 regular self-assessment +
    ''' 3000 balance tax) gives 4000. txtITRUAmtPayable is a trigger but not an input of the
    ''' formula.
    ''' </summary>
    Private Sub txtTDBalTaxPay_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTDBalTaxPay.TextChanged, txtITRURefundIssue.TextChanged, txtITRURegularSA.TextChanged, txtITRUAmtPayableonLastValidRet.TextChanged, txtITRUAmtPayable.TextChanged
        txtRefundByDIT.Text = Val(txtITRURefundIssue.Text) - (Val(txtITRUAmtPayableonLastValidRet.Text) + Val(txtITRURegularSA.Text) + Val(txtTDBalTaxPay.Text))
    End Sub
    Private Sub sprValidation_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        ' Rows whose column-1 tag is empty are ignored. Otherwise, column 0's tag identifies the
        ' tab to open for that validation entry.
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            ITRTab.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim txt As New Control
            txt.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            txt.Focus()
        End If
    End Sub

    Private Sub ITRTab_Click(sender As Object, e As EventArgs) Handles ITRTab.Click
        ' Tab 5 refreshes the validation list each time it is clicked.
        If ITRTab.SelectedIndex = 5 Then
            CheckValidationError()
        End If
        If ITRTab.SelectedIndex = 3 Then
            lblAY.Text = "For AY -" & strAY.ToString
            ' The due years come from the first four characters of strAY. For example, for
            ' "2023-24" the labels read 2025, 2026, 2027 and 2028, each with its additional-tax
            ' rate.
            lbl1.Text = "1.Due Date-31/03/" & (Val(Microsoft.VisualBasic.Left(strAY, 4)) + 2).ToString & " (with 25% additional tax on the tax dues)"
            lbl2.Text = "2.Due Date-31/03/" & (Val(Microsoft.VisualBasic.Left(strAY, 4)) + 3).ToString & " (with 50% additional tax on the tax dues)"
            lbl3.Text = "3.Due Date-31/03/" & (Val(Microsoft.VisualBasic.Left(strAY, 4)) + 4).ToString & " (with 60% additional tax on the tax dues)"
            lbl4.Text = "4.Due Date-31/03/" & (Val(Microsoft.VisualBasic.Left(strAY, 4)) + 5).ToString & " (with 70% additional tax on the tax dues)"
        End If
    End Sub

    Private Sub Chk148_CheckedChanged(sender As Object, e As EventArgs) Handles Chk148.CheckedChanged
        ' The notice date and DIN can only be entered while the section 148 box is ticked.
        If Chk148.Checked = True Then
            MskDate148.Enabled = True
            txtDIN148.Enabled = True
        Else
            MskDate148.Enabled = False
            txtDIN148.Enabled = False
        End If
        ' Calls the handler directly with Nothing for both sender and arguments, so that handler
        ' must not depend on them.
        txtAggTaxLiaRefundNotIssue_TextChanged(Nothing, Nothing)
    End Sub

End Class
