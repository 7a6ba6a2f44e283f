' Works out the interest shown in txt234A from the form's due date, return date, net tax and a
' grid of tax payments, writing the working into row 0 of spr234A. First it sums the payments
' dated on or before a cut-off. The cut-off depends on the assessment year (strAY), the audit
' flag, whether the status ends with "Company", and bln92E. Then it fills row 0 with the rate, the
' period, the month count, the unpaid amount and the interest. All inputs and outputs are
' form-level controls and fields, so those must be set before calling.
Imports FarPoint.Win.Spread

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Public Sub CalculateInterest234A()
        Dim intMonth As Integer
        Dim sngTaxPaidBefore As Double
        Dim i As Short

        Dim intRow As Short

        intRow = 0
        sngTaxPaidBefore = 0

        ' For a 2023-24 trust, the due date field is overwritten before validation, so every later
        ' step uses 30/11/2023.
        If strAY = "2023-24" And UCase(strAssesseeStatus.Contains("Trust")) Then
            mskDueDate.Text = "30/11/2023"
        End If

        ' If either date fails to parse, the method returns here, leaving txt234A and spr234A
        ' exactly as they were.
        If IsDate(mskDueDate.Text) = False Or IsDate(mskReturnDate.Text) = False Then Exit Sub

        ' For 2021-22 and 2020-21, the payment cut-off is a fixed date rather than mskDueDate.
        ' That date is 31/07 for non-audited non-company cases, or 31/10 for audited or company
        ' cases (30/11 for 2021-22 when bln92E is set). These literals are day-first strings
        ' parsed by CDate under the current culture.
        If strAY = "2021-22" And blnAuditedReturn = False And UCase(strAssesseeStatus.EndsWith("Company")) = False Then
            ' Column 2 of each payment row holds its date and column 4 its amount. Rows whose date
            ' does not parse are skipped, and Val turns a non-numeric amount into 0.
            For i = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("31/07/2021") Then
                        sngTaxPaidBefore = sngTaxPaidBefore + Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                    End If
                End If
            Next
        ElseIf strAY = "2021-22" And (blnAuditedReturn = True Or UCase(strAssesseeStatus.EndsWith("Company"))) Then
            For i = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If bln92E = True Then
                        If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("30/11/2021") Then
                            sngTaxPaidBefore = sngTaxPaidBefore + Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                        End If
                    Else
                        If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("31/10/2021") Then
                            sngTaxPaidBefore = sngTaxPaidBefore + Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                        End If
                    End If
                End If
            Next
        ElseIf strAY = "2020-21" And blnAuditedReturn = False And UCase(strAssesseeStatus.EndsWith("Company")) = False Then
            For i = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("31/07/2020") Then
                        sngTaxPaidBefore = sngTaxPaidBefore + Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                    End If
                End If
            Next
        ElseIf strAY = "2020-21" And (blnAuditedReturn = True Or UCase(strAssesseeStatus.EndsWith("Company"))) Then
            For i = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("31/10/2020") Then
                        sngTaxPaidBefore = sngTaxPaidBefore + Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                    End If
                End If
            Next
        Else
            ' Every other year uses the entered due date itself as the cut-off for counting a
            ' payment as paid before.
            For i = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate(mskDueDate.Text) Then
                        sngTaxPaidBefore = sngTaxPaidBefore + Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                    End If
                End If
            Next
        End If

        ' Row 0 is reset to a 0.01 rate, with the period running from the day after the due date
        ' to the return date. For example, a due date of 31/10/2022 gives 01/11/2022.
        txt234A.Text = 0
        spr234A_Sheet1.Cells(0, 0).Value = 0.01
        spr234A_Sheet1.Cells(0, 1).Text = Format(CDate(mskDueDate.Text).AddDays(1), "dd/MM/yyyy")
        spr234A_Sheet1.Cells(0, 2).Text = mskReturnDate.Text

        ' The fixed-date rules for the special years apply only when unpaid tax exceeds 100000. In
        ' that case months are counted from the first day after the cut-off, and the "from" cell
        ' is rewritten. For example, with a return on 15/09/2021, DateDiff from 01/08/2021 gives
        ' 1, plus 1, which is 2 months.
        If (Val(txtNetTax.Text) - sngTaxPaidBefore) > 100000 And strAY = "2021-22" And blnAuditedReturn = False And UCase(strAssesseeStatus.EndsWith("Company")) = False Then
            If IsDate(spr234A_Sheet1.Cells(intRow, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(intRow, 2).Text) = True Then
                If CDate("31/07/2021") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                    intMonth = DateDiff(DateInterval.Month, CDate("01/08/2021"), CDate(spr234A_Sheet1.Cells(intRow, 2).Text)) + 1
                    spr234A_Sheet1.Cells(0, 1).Text = "31/07/2021"
                End If
            End If
        ElseIf (Val(txtNetTax.Text) - sngTaxPaidBefore) > 100000 And strAY = "2021-22" And (blnAuditedReturn = True Or UCase(strAssesseeStatus.EndsWith("Company"))) Then
            If IsDate(spr234A_Sheet1.Cells(intRow, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(intRow, 2).Text) = True Then
                If bln92E = True Then
                    If CDate("30/11/2021") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                        intMonth = DateDiff(DateInterval.Month, CDate("01/12/2021"), CDate(spr234A_Sheet1.Cells(intRow, 2).Text)) + 1
                        spr234A_Sheet1.Cells(0, 1).Text = "30/11/2021"
                    End If
                Else
                    If CDate("31/10/2021") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                        intMonth = DateDiff(DateInterval.Month, CDate("01/11/2021"), CDate(spr234A_Sheet1.Cells(intRow, 2).Text)) + 1
                        spr234A_Sheet1.Cells(0, 1).Text = "31/10/2021"
                    End If
                End If
            End If
        ElseIf (Val(txtNetTax.Text) - sngTaxPaidBefore) > 100000 And strAY = "2020-21" And blnAuditedReturn = False And UCase(strAssesseeStatus.EndsWith("Company")) = False Then
            If IsDate(spr234A_Sheet1.Cells(intRow, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(intRow, 2).Text) = True Then
                If CDate("01/08/2020") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                    intMonth = DateDiff(DateInterval.Month, CDate("01/08/2020"), CDate(spr234A_Sheet1.Cells(intRow, 2).Text)) + 1
                    spr234A_Sheet1.Cells(0, 1).Text = "01/08/2020"
                End If
            End If
        ElseIf (Val(txtNetTax.Text) - sngTaxPaidBefore) > 100000 And strAY = "2020-21" And (blnAuditedReturn = True Or UCase(strAssesseeStatus.EndsWith("Company"))) Then
            If IsDate(spr234A_Sheet1.Cells(intRow, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(intRow, 2).Text) = True Then
                If CDate("01/11/2020") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                    intMonth = DateDiff(DateInterval.Month, CDate("01/11/2020"), CDate(spr234A_Sheet1.Cells(intRow, 2).Text)) + 1
                    spr234A_Sheet1.Cells(0, 1).Text = "01/11/2020"
                End If
            End If
        Else
            ' This branch also covers the special years when unpaid tax is 100000 or less. Each
            ' calendar month touched is counted, so 01/11/2022 to 15/01/2023 gives 2 + 1 = 3. If
            ' the return is not after the due date, intMonth stays at its default of 0.
            If IsDate(spr234A_Sheet1.Cells(intRow, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(intRow, 2).Text) = True Then
                If CDate(mskDueDate.Text) < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                    intMonth = DateDiff(DateInterval.Month, CDate(spr234A_Sheet1.Cells(intRow, 1).Text), CDate(spr234A_Sheet1.Cells(intRow, 2).Text)) + 1
                End If
            End If
        End If
        spr234A_Sheet1.Cells(intRow, 0).Text = 0.01
        ' A month count of zero or less is shown as 0, which makes the interest below 0.
        If intMonth <= 0 Then
            spr234A_Sheet1.Cells(intRow, 3).Text = 0
        Else
            spr234A_Sheet1.Cells(intRow, 3).Text = intMonth
        End If
        ' Interest is Int(unpaid / 100) × (rate × 100) × months, so it is 1% a month on the unpaid
        ' amount rounded down to hundreds. For example, 250750 unpaid over 3 months gives 2507 × 1
        ' × 3 = 7521. Str gives a leading-space string, which Val reads back for txt234A.
        If (Val(txtNetTax.Text) - sngTaxPaidBefore) > 0 Then
            spr234A_Sheet1.Cells(intRow, 4).Text = Val(txtNetTax.Text) - sngTaxPaidBefore
            spr234A_Sheet1.Cells(intRow, 5).Value = Str(Int(Val(spr234A_Sheet1.Cells(intRow, 4).Value) / 100) * (Val(spr234A_Sheet1.Cells(intRow, 0).Value) * 100) * Val(spr234A_Sheet1.Cells(intRow, 3).Value))
            txt234A.Text = Val(spr234A_Sheet1.Cells(intRow, 5).Value)
        Else
            spr234A_Sheet1.Cells(intRow, 4).Text = 0
            spr234A_Sheet1.Cells(intRow, 5).Value = 0
            txt234A.Text = 0
        End If
    End Sub
End Class
