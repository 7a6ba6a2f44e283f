' Loads one assessee's donation records for one assessment year and spreads them across six
' spreadsheet grids on the form. Rows from the Donation table are routed by their strDonation
' category into one of four grids (spr80GA, spr80GB, spr80GC, spr80GD), each with its own write
' counter; rows whose category matches no case are dropped. Every row of Donation80GGA is then
' copied into both spr80RA and spr80GGA. The query text goes through strsql, filtered by
' intAssesseeNo and strAY, which come from outside FillDonations and must be set before it runs.
' Each grid's Change handler is called directly once that grid's rows are written.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes from row 0 of each grid in query order and only adds rows, growing a grid when its
    ''' counter reaches the current row count.
    ''' </summary>
    Private Sub FillDonations()
        Dim dt As New DataTable
        Dim i As Integer
        ' One counter per grid, so a row's position in its grid is its rank among rows of the same
        ' group, not its index in dt.
        Dim mintGA As Integer = 0
        Dim mintGB As Integer = 0
        Dim mintGC As Integer = 0
        Dim mintGD As Integer = 0

        ' The assessee number is concatenated as a number, while the year is quoted with embedded
        ' single quotes doubled, so a year like 20'21 becomes '20''21' in SQL.
        strsql = "select * from Donation" & _
            " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dt = Connect.GetTable(strsql)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' A DBNull category becomes "", so it is matched like an empty string rather than
                ' throwing in CStr.
                Select Case CStr(IIf(IsDBNull(dt.Rows(i).Item("strDonation")), "", dt.Rows(i).Item("strDonation")))
                    ' The empty string is in this list, so rows with no category (blank or null)
                    ' land in the 80GA grid.
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' Grows by one only when the counter has reached RowCount, so a grid that
                        ' already has spare rows is filled without resizing.
                        If mintGA >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1
                        spr80GA_Sheet1.Cells(mintGA, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("DonationFor")), "", dt.Rows(i).Item("DonationFor"))
                        spr80GA_Sheet1.Cells(mintGA, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("Address1")), "", dt.Rows(i).Item("Address1"))
                        spr80GA_Sheet1.Cells(mintGA, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("City")), "", dt.Rows(i).Item("City"))
                        spr80GA_Sheet1.Cells(mintGA, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("State")), "", dt.Rows(i).Item("State"))
                        spr80GA_Sheet1.Cells(mintGA, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("PinCode")), "", dt.Rows(i).Item("PinCode"))
                        spr80GA_Sheet1.Cells(mintGA, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
                        ' Val turns a DBNull or blank amount (ToString gives "") into 0 instead of
                        ' failing.
                        spr80GA_Sheet1.Cells(mintGA, 6).Value = Val(dt.Rows(i).Item("CashDonation").ToString)
                        ' Column 7 is the non-cash part: DonationAmt 5000 with CashDonation 2000
                        ' gives 3000.
                        spr80GA_Sheet1.Cells(mintGA, 7).Value = Val(dt.Rows(i).Item("DonationAmt").ToString) - Val(dt.Rows(i).Item("CashDonation").ToString)
                        ' Column 8 re-adds columns 6 and 7, so it equals DonationAmt (2000 + 3000
                        ' = 5000 in the example).
                        spr80GA_Sheet1.Cells(mintGA, 8).Value = Val(spr80GA_Sheet1.Cells(mintGA, 6).Value) + Val(spr80GA_Sheet1.Cells(mintGA, 7).Value)
                        ' The deductible figure is taken as stored, not recomputed from the
                        ' amounts above.
                        spr80GA_Sheet1.Cells(mintGA, 9).Value = Val(dt.Rows(i).Item("DonationDeductibleAmt").ToString)
                        mintGA = mintGA + 1
                    ' Same column layout as the 80GA block, written to the 80GB grid with its own
                    ' counter.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If mintGB >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1
                        spr80GB_Sheet1.Cells(mintGB, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("DonationFor")), "", dt.Rows(i).Item("DonationFor"))
                        spr80GB_Sheet1.Cells(mintGB, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("Address1")), "", dt.Rows(i).Item("Address1"))
                        spr80GB_Sheet1.Cells(mintGB, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("City")), "", dt.Rows(i).Item("City"))
                        spr80GB_Sheet1.Cells(mintGB, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("State")), "", dt.Rows(i).Item("State"))
                        spr80GB_Sheet1.Cells(mintGB, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("PinCode")), "", dt.Rows(i).Item("PinCode"))
                        spr80GB_Sheet1.Cells(mintGB, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
                        spr80GB_Sheet1.Cells(mintGB, 6).Value = Val(dt.Rows(i).Item("CashDonation").ToString)
                        spr80GB_Sheet1.Cells(mintGB, 7).Value = Val(dt.Rows(i).Item("DonationAmt").ToString) - Val(dt.Rows(i).Item("CashDonation").ToString)
                        spr80GB_Sheet1.Cells(mintGB, 8).Value = Val(spr80GB_Sheet1.Cells(mintGB, 6).Value) + Val(spr80GB_Sheet1.Cells(mintGB, 7).Value)
                        spr80GB_Sheet1.Cells(mintGB, 9).Value = Val(dt.Rows(i).Item("DonationDeductibleAmt").ToString)
                        mintGB = mintGB + 1
                    ' Only this exact category text reaches the 80GC grid; any other spelling
                    ' falls through all cases and is skipped.
                    Case "Donations deductible 100% of Qualifying amount"
                        If mintGC >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1
                        spr80GC_Sheet1.Cells(mintGC, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("DonationFor")), "", dt.Rows(i).Item("DonationFor"))
                        spr80GC_Sheet1.Cells(mintGC, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("Address1")), "", dt.Rows(i).Item("Address1"))
                        spr80GC_Sheet1.Cells(mintGC, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("City")), "", dt.Rows(i).Item("City"))
                        spr80GC_Sheet1.Cells(mintGC, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("State")), "", dt.Rows(i).Item("State"))
                        spr80GC_Sheet1.Cells(mintGC, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("PinCode")), "", dt.Rows(i).Item("PinCode"))
                        spr80GC_Sheet1.Cells(mintGC, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
                        spr80GC_Sheet1.Cells(mintGC, 6).Value = Val(dt.Rows(i).Item("CashDonation").ToString)
                        spr80GC_Sheet1.Cells(mintGC, 7).Value = Val(dt.Rows(i).Item("DonationAmt").ToString) - Val(dt.Rows(i).Item("CashDonation").ToString)
                        spr80GC_Sheet1.Cells(mintGC, 8).Value = Val(spr80GC_Sheet1.Cells(mintGC, 6).Value) + Val(spr80GC_Sheet1.Cells(mintGC, 7).Value)
                        spr80GC_Sheet1.Cells(mintGC, 9).Value = Val(dt.Rows(i).Item("DonationDeductibleAmt").ToString)
                        mintGC = mintGC + 1
                    ' Same exact-text rule for the 80GD grid.
                    Case "Donations deductible 50% of Qualifying amount"
                        If mintGD >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1
                        spr80GD_Sheet1.Cells(mintGD, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("DonationFor")), "", dt.Rows(i).Item("DonationFor"))
                        spr80GD_Sheet1.Cells(mintGD, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("Address1")), "", dt.Rows(i).Item("Address1"))
                        spr80GD_Sheet1.Cells(mintGD, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("City")), "", dt.Rows(i).Item("City"))
                        spr80GD_Sheet1.Cells(mintGD, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("State")), "", dt.Rows(i).Item("State"))
                        spr80GD_Sheet1.Cells(mintGD, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("PinCode")), "", dt.Rows(i).Item("PinCode"))
                        spr80GD_Sheet1.Cells(mintGD, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("PAN")), "", dt.Rows(i).Item("PAN"))
                        spr80GD_Sheet1.Cells(mintGD, 6).Value = Val(dt.Rows(i).Item("CashDonation").ToString)
                        spr80GD_Sheet1.Cells(mintGD, 7).Value = Val(dt.Rows(i).Item("DonationAmt").ToString) - Val(dt.Rows(i).Item("CashDonation").ToString)
                        spr80GD_Sheet1.Cells(mintGD, 8).Value = Val(spr80GD_Sheet1.Cells(mintGD, 6).Value) + Val(spr80GD_Sheet1.Cells(mintGD, 7).Value)
                        spr80GD_Sheet1.Cells(mintGD, 9).Value = Val(dt.Rows(i).Item("DonationDeductibleAmt").ToString)
                        mintGD = mintGD + 1
                End Select
            Next
        End If
        ' The handlers run with Nothing for sender and event arguments, after all four grids are
        ' filled, including when the query returned no rows.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)

        ' Same assessee and year filter as above, applied to Donation80GGA.
        strsql = "select * from Donation80GGA" & _
                    " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"

        dt = New DataTable
        dt = Connect.GetTable(strsql)

        For i = 0 To dt.Rows.Count - 1
            ' Unlike the four grids above, this grows while i is at or past RowCount - 1, which
            ' keeps one empty row after the data; with RowCount 1, row 0 grows it to 2.
            If i >= spr80RA_Sheet1.RowCount - 1 Then spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1
            ' Values are written as text via ToString, so a DBNull column shows as an empty cell
            ' rather than 0.
            spr80RA_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("DonationFor").ToString
            spr80RA_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("Address1").ToString
            spr80RA_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("City").ToString
            spr80RA_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("State").ToString
            spr80RA_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("PinCode").ToString
            spr80RA_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("PAN").ToString
            spr80RA_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("CashDonation").ToString
            spr80RA_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("DonationAmt").ToString
            ' Total and eligible amounts come straight from stored columns; nothing is derived
            ' here, unlike column 8 of the grids above.
            spr80RA_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("DonationTotal").ToString
            spr80RA_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("DonationEligible").ToString
        Next
        ' Called once, after every Donation80GGA row is in place.
        spr80RA_Change(Nothing, Nothing)

        ' The same query is issued again, so spr80GGA receives the same rows as spr80RA.
        strsql = "select * from Donation80GGA" & _
                    " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"

        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' Same growth rule as spr80RA, leaving one empty row after the last record.
            If i >= spr80GGA_Sheet1.RowCount - 1 Then spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1
            ' This grid adds the category in column 0, so every other field sits one column to the
            ' right of its place in spr80RA.
            spr80GGA_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("strDonation").ToString
            spr80GGA_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("DonationFor").ToString
            spr80GGA_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("Address1").ToString
            spr80GGA_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("City").ToString
            spr80GGA_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("State").ToString
            spr80GGA_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("PinCode").ToString
            spr80GGA_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("PAN").ToString
            spr80GGA_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("CashDonation").ToString
            spr80GGA_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("DonationAmt").ToString
            spr80GGA_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("DonationTotal").ToString
            spr80GGA_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("DonationEligible").ToString
        Next
        ' Runs last, after both Donation80GGA grids are filled.
        spr80GGA_Change(Nothing, Nothing)
    End Sub
End Class
