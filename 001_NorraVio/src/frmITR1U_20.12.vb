' Loads one assessee's saved donations for the current assessment year into the form's donation
' grids. FillDonations queries the Donation table by intAssesseeNo and strAY and sends each row to
' one of four sheets based on its strDonation text. Each sheet keeps its own row cursor. After
' filling, it calls each sheet's Change handler, then does the same for Donation80GGA rows and
' spr80GGA. The method reads the shared strsql, intAssesseeNo, strAY and Connect members and
' writes straight into the sheets, so those must be set before it runs.
Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    Private Sub FillDonations()
        Dim i As Short
        Dim intSrn1 As Short
        Dim intSrn2 As Short
        Dim intSrn3 As Short
        Dim intSrn4 As Short

        ' Each counter is the next free row in its own sheet, separate from i, because one result
        ' set is spread over four sheets. For example, rows in categories GA, GB, GA land in
        ' spr80GA rows 0 and 1 and spr80GB row 0.
        intSrn1 = 0
        intSrn2 = 0
        intSrn3 = 0
        intSrn4 = 0

        ' The filter joins the numeric assessee number unquoted and the year as quoted text, so
        ' both tables are read for the same assessee and year.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1

            ' The category text alone picks the target sheet; a row whose strDonation matches no
            ' case is skipped and appears in no sheet.
            Select Case dt.Rows(i)("strDonation").ToString
                Case "Clean Ganga Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "National Defence Fund", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse", "PM Cares Fund"    'section 80GA
                    'acquire the new row number
                    If intSrn1 >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1
                    ' A sheet gains a row only when its cursor reaches RowCount. Existing rows are
                    ' overwritten in place, and rows past the loaded data keep whatever they held
                    ' before.
                    spr80GA_Sheet1.Cells(intSrn1, 0).Text = dt.Rows(i)("DonationFor").ToString
                    spr80GA_Sheet1.Cells(intSrn1, 1).Text = dt.Rows(i)("Address1").ToString
                    spr80GA_Sheet1.Cells(intSrn1, 2).Text = dt.Rows(i)("City").ToString
                    spr80GA_Sheet1.Cells(intSrn1, 3).Text = dt.Rows(i)("State").ToString
                    spr80GA_Sheet1.Cells(intSrn1, 4).Text = dt.Rows(i)("PinCode").ToString
                    spr80GA_Sheet1.Cells(intSrn1, 5).Text = dt.Rows(i)("PAN").ToString
                    ' Val turns the empty text that ToString gives for a null column into 0, so
                    ' missing amounts count as zero rather than failing.
                    spr80GA_Sheet1.Cells(intSrn1, 6).Value = Val(dt.Rows(i)("CashDonation").ToString)
                    ' Column 7 is the non-cash part, DonationAmt minus CashDonation. For example,
                    ' 10000 total with 2000 cash gives 8000.
                    spr80GA_Sheet1.Cells(intSrn1, 7).Value = Val(dt.Rows(i)("DonationAmt").ToString) - Val(dt.Rows(i)("CashDonation").ToString)
                    ' Column 8 adds columns 6 and 7 back from the cells, so it equals DonationAmt
                    ' again (2000 + 8000 = 10000).
                    spr80GA_Sheet1.Cells(intSrn1, 8).Value = Val(spr80GA_Sheet1.Cells(intSrn1, 6).Value) + Val(spr80GA_Sheet1.Cells(intSrn1, 7).Value)
                    ' The deductible amount is taken as stored, not worked out here.
                    spr80GA_Sheet1.Cells(intSrn1, 9).Value = Val(dt.Rows(i)("DonationDeductibleAmt").ToString)

                    intSrn1 += 1
                Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                    If intSrn2 >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1
                    ' IIf evaluates both branches and maps a null field to empty text. This gives
                    ' the same cell text as the ToString form used for the other sheets.
                    spr80GB_Sheet1.Cells(intSrn2, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                    spr80GB_Sheet1.Cells(intSrn2, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                    spr80GB_Sheet1.Cells(intSrn2, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                    spr80GB_Sheet1.Cells(intSrn2, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                    spr80GB_Sheet1.Cells(intSrn2, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                    spr80GB_Sheet1.Cells(intSrn2, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                    spr80GB_Sheet1.Cells(intSrn2, 6).Value = Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GB_Sheet1.Cells(intSrn2, 7).Value = Val(dt.Rows(i)("DonationAmt").ToString) - Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GB_Sheet1.Cells(intSrn2, 8).Value = Val(spr80GB_Sheet1.Cells(intSrn2, 6).Value) + Val(spr80GB_Sheet1.Cells(intSrn2, 7).Value)
                    spr80GB_Sheet1.Cells(intSrn2, 9).Value = Val(dt.Rows(i)("DonationDeductibleAmt").ToString)
                    intSrn2 += 1
                ' Only this one exact category text reaches spr80GC.
                Case "Donations deductible 100% of Qualifying amount"
                    If intSrn3 >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1
                    spr80GC_Sheet1.Cells(intSrn3, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                    spr80GC_Sheet1.Cells(intSrn3, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                    spr80GC_Sheet1.Cells(intSrn3, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                    spr80GC_Sheet1.Cells(intSrn3, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                    spr80GC_Sheet1.Cells(intSrn3, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                    spr80GC_Sheet1.Cells(intSrn3, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                    spr80GC_Sheet1.Cells(intSrn3, 6).Value = Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GC_Sheet1.Cells(intSrn3, 7).Value = Val(dt.Rows(i)("DonationAmt").ToString) - Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GC_Sheet1.Cells(intSrn3, 8).Value = Val(spr80GC_Sheet1.Cells(intSrn3, 6).Value) + Val(spr80GC_Sheet1.Cells(intSrn3, 7).Value)
                    spr80GC_Sheet1.Cells(intSrn3, 9).Value = Val(dt.Rows(i)("DonationDeductibleAmt").ToString)

                    intSrn3 += 1
                ' Only this one exact category text reaches spr80GD.
                Case "Donations deductible 50% of Qualifying amount"
                    If intSrn4 >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1
                    spr80GD_Sheet1.Cells(intSrn4, 0).Text = dt.Rows(i)("DonationFor").ToString
                    spr80GD_Sheet1.Cells(intSrn4, 1).Text = dt.Rows(i)("Address1").ToString
                    spr80GD_Sheet1.Cells(intSrn4, 2).Text = dt.Rows(i)("City").ToString
                    spr80GD_Sheet1.Cells(intSrn4, 3).Text = dt.Rows(i)("State").ToString
                    spr80GD_Sheet1.Cells(intSrn4, 4).Text = dt.Rows(i)("PinCode").ToString
                    spr80GD_Sheet1.Cells(intSrn4, 5).Text = dt.Rows(i)("PAN").ToString
                    spr80GD_Sheet1.Cells(intSrn4, 6).Value = Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GD_Sheet1.Cells(intSrn4, 7).Value = Val(dt.Rows(i)("DonationAmt").ToString) - Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GD_Sheet1.Cells(intSrn4, 8).Value = Val(spr80GD_Sheet1.Cells(intSrn4, 6).Value) + Val(spr80GD_Sheet1.Cells(intSrn4, 7).Value)
                    spr80GD_Sheet1.Cells(intSrn4, 9).Value = Val(dt.Rows(i)("DonationDeductibleAmt").ToString)
                    intSrn4 += 1
            End Select

        Next

        ' The handlers run only after every row is placed, so whatever they compute sees the full
        ' data. Both arguments are Nothing, so they must not depend on sender or event arguments.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)

        ' Rows for the second sheet come from a separate table with the same assessee and year
        ' filter.
        strsql = "select * from Donation80GGA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        ' The second result replaces the first table, which is no longer needed once the four
        ' sheets are filled.
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' Every row here goes to one sheet, so the loop index is the row number. The sheet
            ' grows once i reaches RowCount - 1, which keeps one spare row below the last filled
            ' one. For example, RowCount 1 at i = 0 grows to 2.
            If i >= spr80GGA_Sheet1.RowCount - 1 Then spr80GGA_Sheet1.RowCount += 1

            spr80GGA_Sheet1.Cells(i, 0).Text = dt.Rows(i)("strDonation").ToString
            spr80GGA_Sheet1.Cells(i, 1).Text = dt.Rows(i)("DonationFor").ToString
            spr80GGA_Sheet1.Cells(i, 2).Text = dt.Rows(i)("Address1").ToString
            spr80GGA_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
            spr80GGA_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
            spr80GGA_Sheet1.Cells(i, 5).Text = dt.Rows(i)("PinCode").ToString
            spr80GGA_Sheet1.Cells(i, 6).Text = dt.Rows(i)("PAN").ToString
            ' These amounts are copied as raw text without Val, so totals and eligible amounts
            ' show exactly as stored.
            spr80GGA_Sheet1.Cells(i, 7).Text = dt.Rows(i)("CashDonation").ToString
            spr80GGA_Sheet1.Cells(i, 8).Text = dt.Rows(i)("DonationAmt").ToString
            spr80GGA_Sheet1.Cells(i, 9).Text = dt.Rows(i)("DonationTotal").ToString
            spr80GGA_Sheet1.Cells(i, 10).Text = dt.Rows(i)("DonationEligible").ToString
        Next
        ' This is called once after the loop so the sheet's own recalculation works on all loaded
        ' rows.
        spr80GGA_Change(Nothing, Nothing)

    End Sub


End Class
