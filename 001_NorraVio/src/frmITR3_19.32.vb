' Loads one assessee's donation records for one assessment year from two tables and copies them
' into five grid sheets. Rows from Donation are routed by their strDonation text to one of four
' sheets, and each sheet keeps its own running row counter. Rows from Donation80GGA go one for one
' into a fifth sheet. After each table is loaded, every affected sheet's change handler is called
' directly with Nothing arguments, so whatever it does after an edit also runs after loading. The
' code relies on the form-level strsql, intAssesseeNo, strAY and Connect being set before it runs.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Private Sub FillDonations()
        Dim dtTemp As New DataTable
        Dim intYcnt As Integer
        ' Each counter is the next free row of one sheet: intJCnt for spr80GA, intACnt for
        ' spr80GB, intBCnt for spr80GC and intKCnt for spr80GD. Each starts at 0, so existing rows
        ' are overwritten from the top, and rows past the last filled one keep their earlier
        ' content.
        Dim intJCnt As Integer = 0
        Dim intKCnt As Integer = 0
        Dim intACnt As Integer = 0
        Dim intBCnt As Integer = 0
        ' The assessee number is appended as digits, and single quotes in strAY are doubled so the
        ' year stays inside one quoted literal.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dtTemp = Connect.GetTable(strsql)
        If dtTemp.Rows.Count > 0 Then
            For intYcnt = 0 To dtTemp.Rows.Count - 1
                ' A null strDonation becomes "", which appears in the first Case list, so such
                ' rows land in spr80GA. Text matching none of the four lists is skipped without
                ' any error.
                Select Case IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("strDonation")) = True, "", dtTemp.Rows(intYcnt).Item("strDonation"))
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' The sheet grows by exactly one row only when the counter has reached
                        ' RowCount, so a sheet that already has enough rows is reused in place.
                        If intJCnt >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1 'Add Row
                        spr80GA_Sheet1.Cells(intJCnt, 0).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("DonationFor")) = True, "", dtTemp.Rows(intYcnt).Item("DonationFor"))
                        spr80GA_Sheet1.Cells(intJCnt, 1).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("Address1")) = True, "", dtTemp.Rows(intYcnt).Item("Address1"))
                        spr80GA_Sheet1.Cells(intJCnt, 2).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("City")) = True, "", dtTemp.Rows(intYcnt).Item("City"))
                        spr80GA_Sheet1.Cells(intJCnt, 3).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("State")) = True, "", dtTemp.Rows(intYcnt).Item("State"))
                        spr80GA_Sheet1.Cells(intJCnt, 4).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("PinCode")) = True, "", dtTemp.Rows(intYcnt).Item("PinCode"))
                        spr80GA_Sheet1.Cells(intJCnt, 5).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("PAN")) = True, "", dtTemp.Rows(intYcnt).Item("PAN"))
                        ' Val of an empty or non-numeric string gives 0, so a null amount column
                        ' writes 0 here instead of failing.
                        spr80GA_Sheet1.Cells(intJCnt, 6).Value = Val(dtTemp.Rows(intYcnt).Item("CashDonation").ToString)
                        ' Column 7 holds the non-cash part. With DonationAmt 5000 and CashDonation
                        ' 2000, column 6 gets 2000, column 7 gets 3000, and column 8 below adds
                        ' them back to 5000.
                        spr80GA_Sheet1.Cells(intJCnt, 7).Value = Val(dtTemp.Rows(intYcnt).Item("DonationAmt").ToString) - Val(dtTemp.Rows(intYcnt).Item("CashDonation").ToString)
                        spr80GA_Sheet1.Cells(intJCnt, 8).Value = Val(spr80GA_Sheet1.Cells(intJCnt, 6).Value) + Val(spr80GA_Sheet1.Cells(intJCnt, 7).Value)
                        ' The deductible amount is read from the stored column as it is, not
                        ' worked out from the amounts above.
                        spr80GA_Sheet1.Cells(intJCnt, 9).Value = Val(dtTemp.Rows(intYcnt).Item("DonationDeductibleAmt").ToString)
                        intJCnt += 1
                    ' These four names go to spr80GB, with the same column layout and arithmetic
                    ' as the spr80GA branch.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If intACnt >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1 'Add Row
                        spr80GB_Sheet1.Cells(intACnt, 0).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("DonationFor")) = True, "", dtTemp.Rows(intYcnt).Item("DonationFor"))
                        spr80GB_Sheet1.Cells(intACnt, 1).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("Address1")) = True, "", dtTemp.Rows(intYcnt).Item("Address1"))
                        spr80GB_Sheet1.Cells(intACnt, 2).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("City")) = True, "", dtTemp.Rows(intYcnt).Item("City"))
                        spr80GB_Sheet1.Cells(intACnt, 3).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("State")) = True, "", dtTemp.Rows(intYcnt).Item("State"))
                        spr80GB_Sheet1.Cells(intACnt, 4).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("PinCode")) = True, "", dtTemp.Rows(intYcnt).Item("PinCode"))
                        spr80GB_Sheet1.Cells(intACnt, 5).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("PAN")) = True, "", dtTemp.Rows(intYcnt).Item("PAN"))
                        spr80GB_Sheet1.Cells(intACnt, 6).Value = Val(dtTemp.Rows(intYcnt).Item("CashDonation").ToString)
                        spr80GB_Sheet1.Cells(intACnt, 7).Value = Val(dtTemp.Rows(intYcnt).Item("DonationAmt").ToString) - Val(dtTemp.Rows(intYcnt).Item("CashDonation").ToString)
                        spr80GB_Sheet1.Cells(intACnt, 8).Value = Val(spr80GB_Sheet1.Cells(intACnt, 6).Value) + Val(spr80GB_Sheet1.Cells(intACnt, 7).Value)
                        spr80GB_Sheet1.Cells(intACnt, 9).Value = Val(dtTemp.Rows(intYcnt).Item("DonationDeductibleAmt").ToString)
                        intACnt += 1
                    ' Only this exact text goes to spr80GC. A different spelling or spacing falls
                    ' through to no sheet.
                    Case "Donations deductible 100% of Qualifying amount"
                        If intBCnt >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1 'Add Row
                        spr80GC_Sheet1.Cells(intBCnt, 0).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("DonationFor")) = True, "", dtTemp.Rows(intYcnt).Item("DonationFor"))
                        spr80GC_Sheet1.Cells(intBCnt, 1).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("Address1")) = True, "", dtTemp.Rows(intYcnt).Item("Address1"))
                        spr80GC_Sheet1.Cells(intBCnt, 2).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("City")) = True, "", dtTemp.Rows(intYcnt).Item("City"))
                        spr80GC_Sheet1.Cells(intBCnt, 3).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("State")) = True, "", dtTemp.Rows(intYcnt).Item("State"))
                        spr80GC_Sheet1.Cells(intBCnt, 4).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("PinCode")) = True, "", dtTemp.Rows(intYcnt).Item("PinCode"))
                        spr80GC_Sheet1.Cells(intBCnt, 5).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("PAN")) = True, "", dtTemp.Rows(intYcnt).Item("PAN"))
                        spr80GC_Sheet1.Cells(intBCnt, 6).Value = Val(dtTemp.Rows(intYcnt).Item("CashDonation").ToString)
                        spr80GC_Sheet1.Cells(intBCnt, 7).Value = Val(dtTemp.Rows(intYcnt).Item("DonationAmt").ToString) - Val(dtTemp.Rows(intYcnt).Item("CashDonation").ToString)
                        spr80GC_Sheet1.Cells(intBCnt, 8).Value = Val(spr80GC_Sheet1.Cells(intBCnt, 6).Value) + Val(spr80GC_Sheet1.Cells(intBCnt, 7).Value)
                        spr80GC_Sheet1.Cells(intBCnt, 9).Value = Val(dtTemp.Rows(intYcnt).Item("DonationDeductibleAmt").ToString)
                        intBCnt += 1
                    ' Only this exact text goes to spr80GD, whose counter is intKCnt.
                    Case "Donations deductible 50% of Qualifying amount"
                        If intKCnt >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1 'Add Row
                        spr80GD_Sheet1.Cells(intKCnt, 0).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("DonationFor")) = True, "", dtTemp.Rows(intYcnt).Item("DonationFor"))
                        spr80GD_Sheet1.Cells(intKCnt, 1).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("Address1")) = True, "", dtTemp.Rows(intYcnt).Item("Address1"))
                        spr80GD_Sheet1.Cells(intKCnt, 2).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("City")) = True, "", dtTemp.Rows(intYcnt).Item("City"))
                        spr80GD_Sheet1.Cells(intKCnt, 3).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("State")) = True, "", dtTemp.Rows(intYcnt).Item("State"))
                        spr80GD_Sheet1.Cells(intKCnt, 4).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("PinCode")) = True, "", dtTemp.Rows(intYcnt).Item("PinCode"))
                        spr80GD_Sheet1.Cells(intKCnt, 5).Text = IIf(IsDBNull(dtTemp.Rows(intYcnt).Item("PAN")) = True, "", dtTemp.Rows(intYcnt).Item("PAN"))
                        spr80GD_Sheet1.Cells(intKCnt, 6).Value = Val(dtTemp.Rows(intYcnt).Item("CashDonation").ToString)
                        spr80GD_Sheet1.Cells(intKCnt, 7).Value = Val(dtTemp.Rows(intYcnt).Item("DonationAmt").ToString) - Val(dtTemp.Rows(intYcnt).Item("CashDonation").ToString)
                        spr80GD_Sheet1.Cells(intKCnt, 8).Value = Val(spr80GD_Sheet1.Cells(intKCnt, 6).Value) + Val(spr80GD_Sheet1.Cells(intKCnt, 7).Value)
                        spr80GD_Sheet1.Cells(intKCnt, 9).Value = Val(dtTemp.Rows(intYcnt).Item("DonationDeductibleAmt").ToString)
                        intKCnt += 1
                End Select
            Next
        End If
        ' The four handlers run even when the query returned no rows, in the order GB, GA, GC, GD,
        ' after all rows have been written.
        Call spr80GB_Change(Nothing, Nothing)
        Call spr80GA_Change(Nothing, Nothing)
        Call spr80GC_Change(Nothing, Nothing)
        Call spr80GD_Change(Nothing, Nothing)

        ' A second query with the same assessee and year filter reads the other donation table.
        strsql = "select * from Donation80GGA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dtTemp = New DataTable
        ' The new DataTable from the line above is replaced at once by the result of GetTable.
        dtTemp = Connect.GetTable(strsql)
        For intYcnt = 0 To dtTemp.Rows.Count - 1
            ' Unlike the four sheets above, this test compares with RowCount - 1. With RowCount 3
            ' and index 2 the sheet grows to 4, so if it starts with at least one row, one row is
            ' always left after the last filled one. Starting from 0 rows it grows to exactly the
            ' number of records.
            If intYcnt >= spr80RA_Sheet1.RowCount - 1 Then spr80RA_Sheet1.RowCount += 1 'Add Row
            ' ToString on a DBNull value gives "", so nulls need no IIf here. Amounts are written
            ' as Text, and the totals and eligible amounts come straight from the stored
            ' DonationTotal and DonationEligible columns instead of being worked out.
            spr80RA_Sheet1.Cells(intYcnt, 0).Text = dtTemp.Rows(intYcnt).Item("DonationFor").ToString
            spr80RA_Sheet1.Cells(intYcnt, 1).Text = dtTemp.Rows(intYcnt).Item("Address1").ToString
            spr80RA_Sheet1.Cells(intYcnt, 2).Text = dtTemp.Rows(intYcnt).Item("City").ToString
            spr80RA_Sheet1.Cells(intYcnt, 3).Text = dtTemp.Rows(intYcnt).Item("State").ToString
            spr80RA_Sheet1.Cells(intYcnt, 4).Text = dtTemp.Rows(intYcnt).Item("PinCode").ToString
            spr80RA_Sheet1.Cells(intYcnt, 5).Text = dtTemp.Rows(intYcnt).Item("PAN").ToString
            spr80RA_Sheet1.Cells(intYcnt, 6).Text = dtTemp.Rows(intYcnt).Item("CashDonation").ToString
            spr80RA_Sheet1.Cells(intYcnt, 7).Text = dtTemp.Rows(intYcnt).Item("DonationAmt").ToString
            spr80RA_Sheet1.Cells(intYcnt, 8).Text = dtTemp.Rows(intYcnt).Item("DonationTotal").ToString
            spr80RA_Sheet1.Cells(intYcnt, 9).Text = dtTemp.Rows(intYcnt).Item("DonationEligible").ToString
        Next
        ' The handler runs once after all rows are written, even when the table returned nothing.
        Call spr80RA_Change(Nothing, Nothing)

    End Sub
End Class
