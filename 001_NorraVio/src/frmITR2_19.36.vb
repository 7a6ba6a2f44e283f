' Loads one assessee's donation records for the current assessment year from two tables into five
' spreadsheet grids. Rows from the Donation table are routed by their strDonation text into one of
' four grids (80GA, 80GB, 80GC, 80GD), and each grid has its own running row counter. Each routed
' row gets its cash part, non-cash part and total in separate columns. After loading, each grid's
' Change handler is called directly with Nothing for both arguments, so those handlers must cope
' without a sender or event data. The second query fills the 80GGA grid with raw text values and
' then runs its Change handler the same way.
Imports System
Imports System.Data
Imports System.Security.Cryptography
Imports System.Math
Imports System.Drawing.Color
Imports ElvaTec
Imports mshtml
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the donation grids from the database, overwriting rows from the top, and reads
    ''' intAssesseeNo and strAY as the lookup keys.
    ''' </summary>
    Private Sub FillDonations()
        Dim dt As New DataTable
        ' Four separate counters are needed because the rows of one result set are spread across
        ' four grids, and each grid fills from its own row 0.
        Dim indx, indx80GA, indx80GB, indx80GC, indx80GD As Integer
        indx80GA = 0
        indx80GB = 0
        indx80GC = 0
        indx80GD = 0
        ' Single quotes in strAY are doubled so the value stays inside its SQL string literal, and
        ' the assessee number is appended as a bare numeric literal.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt = Connect.GetTable(strsql)
        ' With no rows the loop is skipped, but the Change handlers below still run against
        ' whatever the grids already hold.
        If dt.Rows.Count > 0 Then
            For indx = 0 To dt.Rows.Count - 1
                ' A DBNull type becomes "", and "" is one of the first Case's labels, so a blank
                ' or missing donation type lands in the 80GA grid; text that matches no Case label
                ' is skipped silently.
                Select Case CStr(IIf(IsDBNull(dt.Rows(indx)("strDonation")) = True, "", dt.Rows(indx)("strDonation")))
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' The grid grows by one row only when the counter reaches its current row
                        ' count, so existing rows are reused; rows beyond the loaded data are not
                        ' cleared.
                        If indx80GA >= spr80GA_Sheet1.RowCount Then
                            spr80GA_Sheet1.RowCount += 1
                        End If
                        spr80GA_Sheet1.Cells(indx80GA, 0).Text = dt.Rows(indx)("DonationFor").ToString
                        spr80GA_Sheet1.Cells(indx80GA, 1).Text = dt.Rows(indx)("Address1").ToString
                        spr80GA_Sheet1.Cells(indx80GA, 2).Text = dt.Rows(indx)("City").ToString
                        spr80GA_Sheet1.Cells(indx80GA, 3).Text = dt.Rows(indx)("State").ToString
                        spr80GA_Sheet1.Cells(indx80GA, 4).Text = dt.Rows(indx)("PinCode").ToString
                        spr80GA_Sheet1.Cells(indx80GA, 5).Text = dt.Rows(indx)("PAN").ToString

                        ' Val turns blank or non-numeric text into 0. For example, DonationAmt
                        ' 5000 and CashDonation 2000 give column 6 = 2000, column 7 = 3000 and
                        ' column 8 = 5000. A blank CashDonation puts the whole amount in column 7.
                        spr80GA_Sheet1.Cells(indx80GA, 6).Value = Val(dt.Rows(indx)("CashDonation").ToString)
                        spr80GA_Sheet1.Cells(indx80GA, 7).Value = Val(dt.Rows(indx)("DonationAmt").ToString) - Val(dt.Rows(indx)("CashDonation").ToString)
                        ' Column 8 is rebuilt from the two cells just written rather than read
                        ' from DonationAmt, which still gives the same figure.
                        spr80GA_Sheet1.Cells(indx80GA, 8).Value = Val(spr80GA_Sheet1.Cells(indx80GA, 6).Value) + Val(spr80GA_Sheet1.Cells(indx80GA, 7).Value)
                        ' The deductible amount is taken as stored in the table, not computed
                        ' here.
                        spr80GA_Sheet1.Cells(indx80GA, 9).Value = Val(dt.Rows(indx)("DonationDeductibleAmt").ToString)
                        indx80GA += 1
                    ' This Case and the two after it repeat the same column layout as the 80GA
                    ' branch and differ only in the target grid and its counter.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If indx80GB >= spr80GB_Sheet1.RowCount Then
                            spr80GB_Sheet1.RowCount += 1
                        End If
                        spr80GB_Sheet1.Cells(indx80GB, 0).Text = dt.Rows(indx)("DonationFor").ToString
                        spr80GB_Sheet1.Cells(indx80GB, 1).Text = dt.Rows(indx)("Address1").ToString
                        spr80GB_Sheet1.Cells(indx80GB, 2).Text = dt.Rows(indx)("City").ToString
                        spr80GB_Sheet1.Cells(indx80GB, 3).Text = dt.Rows(indx)("State").ToString
                        spr80GB_Sheet1.Cells(indx80GB, 4).Text = dt.Rows(indx)("PinCode").ToString
                        spr80GB_Sheet1.Cells(indx80GB, 5).Text = dt.Rows(indx)("PAN").ToString

                        spr80GB_Sheet1.Cells(indx80GB, 6).Value = Val(dt.Rows(indx)("CashDonation").ToString)
                        spr80GB_Sheet1.Cells(indx80GB, 7).Value = Val(dt.Rows(indx)("DonationAmt").ToString) - Val(dt.Rows(indx)("CashDonation").ToString)
                        spr80GB_Sheet1.Cells(indx80GB, 8).Value = Val(spr80GB_Sheet1.Cells(indx80GB, 6).Value) + Val(spr80GB_Sheet1.Cells(indx80GB, 7).Value)
                        spr80GB_Sheet1.Cells(indx80GB, 9).Value = Val(dt.Rows(indx)("DonationDeductibleAmt").ToString)
                        indx80GB += 1
                    Case "Donations deductible 100% of Qualifying amount"
                        If indx80GC >= spr80GC_Sheet1.RowCount Then
                            spr80GC_Sheet1.RowCount += 1
                        End If
                        spr80GC_Sheet1.Cells(indx80GC, 0).Text = dt.Rows(indx)("DonationFor").ToString
                        spr80GC_Sheet1.Cells(indx80GC, 1).Text = dt.Rows(indx)("Address1").ToString
                        spr80GC_Sheet1.Cells(indx80GC, 2).Text = dt.Rows(indx)("City").ToString
                        spr80GC_Sheet1.Cells(indx80GC, 3).Text = dt.Rows(indx)("State").ToString
                        spr80GC_Sheet1.Cells(indx80GC, 4).Text = dt.Rows(indx)("PinCode").ToString
                        spr80GC_Sheet1.Cells(indx80GC, 5).Text = dt.Rows(indx)("PAN").ToString

                        spr80GC_Sheet1.Cells(indx80GC, 6).Value = Val(dt.Rows(indx)("CashDonation").ToString)
                        spr80GC_Sheet1.Cells(indx80GC, 7).Value = Val(dt.Rows(indx)("DonationAmt").ToString) - Val(dt.Rows(indx)("CashDonation").ToString)
                        spr80GC_Sheet1.Cells(indx80GC, 8).Value = Val(spr80GC_Sheet1.Cells(indx80GC, 6).Value) + Val(spr80GC_Sheet1.Cells(indx80GC, 7).Value)
                        spr80GC_Sheet1.Cells(indx80GC, 9).Value = Val(dt.Rows(indx)("DonationDeductibleAmt").ToString)
                        indx80GC += 1
                    Case "Donations deductible 50% of Qualifying amount"
                        If indx80GD >= spr80GD_Sheet1.RowCount Then
                            spr80GD_Sheet1.RowCount += 1
                        End If
                        spr80GD_Sheet1.Cells(indx80GD, 0).Text = dt.Rows(indx)("DonationFor").ToString
                        spr80GD_Sheet1.Cells(indx80GD, 1).Text = dt.Rows(indx)("Address1").ToString
                        spr80GD_Sheet1.Cells(indx80GD, 2).Text = dt.Rows(indx)("City").ToString
                        spr80GD_Sheet1.Cells(indx80GD, 3).Text = dt.Rows(indx)("State").ToString
                        spr80GD_Sheet1.Cells(indx80GD, 4).Text = dt.Rows(indx)("PinCode").ToString
                        spr80GD_Sheet1.Cells(indx80GD, 5).Text = dt.Rows(indx)("PAN").ToString

                        spr80GD_Sheet1.Cells(indx80GD, 6).Value = Val(dt.Rows(indx)("CashDonation").ToString)
                        spr80GD_Sheet1.Cells(indx80GD, 7).Value = Val(dt.Rows(indx)("DonationAmt").ToString) - Val(dt.Rows(indx)("CashDonation").ToString)
                        spr80GD_Sheet1.Cells(indx80GD, 8).Value = Val(spr80GD_Sheet1.Cells(indx80GD, 6).Value) + Val(spr80GD_Sheet1.Cells(indx80GD, 7).Value)
                        spr80GD_Sheet1.Cells(indx80GD, 9).Value = Val(dt.Rows(indx)("DonationDeductibleAmt").ToString)
                        indx80GD += 1
                End Select
            Next
        End If
        ' The handlers run once after every row is placed, in the order B, A, C, D, not once per
        ' cell written.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
        strsql = "select * from Donation80GGA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        ' No row-count guard is needed here, because a loop from 0 to -1 runs zero times.
        For indx = 0 To dt.Rows.Count - 1
            ' This grid grows when the index reaches RowCount - 1, unlike the check above, so a
            ' spare row always remains after the last filled one. For example, with RowCount 3,
            ' index 2 grows it to 4.
            If indx >= spr80GGA_Sheet1.RowCount - 1 Then
                spr80GGA_Sheet1.RowCount += 1
            End If
            ' This grid keeps the donation type in column 0, shifting every other field one column
            ' right of the 80G layout. Amounts are copied as raw text with no Val conversion, and
            ' the total and eligible amounts come from the table instead of being computed.
            spr80GGA_Sheet1.Cells(indx, 0).Text = dt.Rows(indx)("strDonation").ToString
            spr80GGA_Sheet1.Cells(indx, 1).Text = dt.Rows(indx)("DonationFor").ToString
            spr80GGA_Sheet1.Cells(indx, 2).Text = dt.Rows(indx)("Address1").ToString
            spr80GGA_Sheet1.Cells(indx, 3).Text = dt.Rows(indx)("City").ToString
            spr80GGA_Sheet1.Cells(indx, 4).Text = dt.Rows(indx)("State").ToString
            spr80GGA_Sheet1.Cells(indx, 5).Text = dt.Rows(indx)("PinCode").ToString
            spr80GGA_Sheet1.Cells(indx, 6).Text = dt.Rows(indx)("PAN").ToString
            spr80GGA_Sheet1.Cells(indx, 7).Text = dt.Rows(indx)("CashDonation").ToString
            spr80GGA_Sheet1.Cells(indx, 8).Text = dt.Rows(indx)("DonationAmt").ToString
            spr80GGA_Sheet1.Cells(indx, 9).Text = dt.Rows(indx)("DonationTotal").ToString
            spr80GGA_Sheet1.Cells(indx, 10).Text = dt.Rows(indx)("DonationEligible").ToString

        Next
        ' Runs the 80GGA Change handler once the grid is filled, in the same way as the four 80G
        ' grids above.
        spr80GGA_Change(Nothing, Nothing)
    End Sub
End Class
