' Loads the saved donation records for the current assessee and assessment year into the form's
' donation grids. Rows from the Donation table are sorted by their donation-type name into one of
' four grids, each with its own running row index. Rows from the Donation80GGA table are copied in
' full to two further grids. The shared fields strsql, intAssesseeNo and strAY feed each query
' through GetTable, and each grid's Change handler is called once that grid holds its data. The
' four sorted-grid sections write the same ten columns in the same way, so a change to one usually
' belongs in all four.
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub FillDonations()
        Dim dt As New DataTable
        Dim i As Integer
        ' A, B, c and D are the next free row in spr80GA, spr80GB, spr80GC and spr80GD. Each
        ' starts at 0 and rises only when a row is written to that grid, so each grid fills from
        ' its top whatever the record's position in dt.
        Dim A As Integer = 0
        Dim B As Integer = 0
        Dim c As Integer = 0
        Dim D As Integer = 0
        ' Single quotes inside the year are doubled so the string literal stays valid, while the
        ' assessee number is inserted unquoted as a number.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt = GetTable(strsql)
        ' With no saved rows the loop is skipped, but the four Change handlers below still run.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' A DBNull type name becomes "", and "" is listed in the first Case, so a record
                ' with no type lands in spr80GA rather than being dropped.
                Select Case CStr(IIf(IsDBNull(dt.Rows(i).Item("strDonation")) = True, "", dt.Rows(i).Item("strDonation")))
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        GoTo 20
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        GoTo 21
                    Case "Donations deductible 100% of Qualifying amount"
                        GoTo 22
                    Case "Donations deductible 50% of Qualifying amount"
                        GoTo 23
                    ' Any other type name, including a spelling variant of a listed one, jumps
                    ' straight to the Next and is shown in none of the four grids.
                    Case Else
                        GoTo 30
                End Select
20:
                ' The row count grows by one only when the index reaches it, so existing rows are
                ' reused first; a grid with RowCount 3 takes records into rows 0 to 2 and grows to
                ' 4 for the fourth.
                If A >= spr80GA_Sheet1.RowCount Then
                    'New Row
                    spr80GA_Sheet1.RowCount += 1
                End If
                ' Text columns 0 to 5 show DBNull as empty text.
                spr80GA_Sheet1.Cells(A, 0).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("DonationFor")) = True, "", dt.Rows(i).Item("DonationFor")))
                spr80GA_Sheet1.Cells(A, 1).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("Address1")) = True, "", dt.Rows(i).Item("Address1")))
                spr80GA_Sheet1.Cells(A, 2).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("City")) = True, "", dt.Rows(i).Item("City")))
                spr80GA_Sheet1.Cells(A, 3).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("State")) = True, "", dt.Rows(i).Item("State")))
                spr80GA_Sheet1.Cells(A, 4).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("PinCode")) = True, "", dt.Rows(i).Item("PinCode")))
                spr80GA_Sheet1.Cells(A, 5).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("PAN")) = True, "", dt.Rows(i).Item("PAN")))
                ' DBNull converts to an empty string, and Val turns that into 0 instead of
                ' raising, so a missing amount shows as 0.
                spr80GA_Sheet1.Cells(A, 6).Value = Val(dt.Rows(i).Item("CashDonation").ToString)
                ' Column 7 holds the non-cash part; with DonationAmt 5000 and CashDonation 2000 it
                ' becomes 3000.
                spr80GA_Sheet1.Cells(A, 7).Value = Val(dt.Rows(i).Item("DonationAmt").ToString) - Val(dt.Rows(i).Item("CashDonation").ToString)
                ' Column 8 is rebuilt from the two cells just written rather than read from
                ' DonationAmt, so in that example it is 2000 + 3000 = 5000.
                spr80GA_Sheet1.Cells(A, 8).Value = Val(spr80GA_Sheet1.Cells(A, 6).Value) + Val(spr80GA_Sheet1.Cells(A, 7).Value)
                ' The deductible amount is taken as stored; nothing here recomputes it.
                spr80GA_Sheet1.Cells(A, 9).Value = Val(dt.Rows(i).Item("DonationDeductibleAmt").ToString)
                A += 1
                ' After A advances, control skips the other three blocks and continues with the
                ' next record at label 30.
                GoTo 30
21:
                ' Same ten-column layout as spr80GA, for the four type names in the second Case,
                ' indexed by B.
                If B >= spr80GB_Sheet1.RowCount Then
                    'New Row
                    spr80GB_Sheet1.RowCount += 1
                End If
                spr80GB_Sheet1.Cells(B, 0).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("DonationFor")) = True, "", dt.Rows(i).Item("DonationFor")))
                spr80GB_Sheet1.Cells(B, 1).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("Address1")) = True, "", dt.Rows(i).Item("Address1")))
                spr80GB_Sheet1.Cells(B, 2).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("City")) = True, "", dt.Rows(i).Item("City")))
                spr80GB_Sheet1.Cells(B, 3).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("State")) = True, "", dt.Rows(i).Item("State")))
                spr80GB_Sheet1.Cells(B, 4).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("PinCode")) = True, "", dt.Rows(i).Item("PinCode")))
                spr80GB_Sheet1.Cells(B, 5).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("PAN")) = True, "", dt.Rows(i).Item("PAN")))
                spr80GB_Sheet1.Cells(B, 6).Value = Val(dt.Rows(i).Item("CashDonation").ToString)
                spr80GB_Sheet1.Cells(B, 7).Value = Val(dt.Rows(i).Item("DonationAmt").ToString) - Val(dt.Rows(i).Item("CashDonation").ToString)
                spr80GB_Sheet1.Cells(B, 8).Value = Val(spr80GB_Sheet1.Cells(B, 6).Value) + Val(spr80GB_Sheet1.Cells(B, 7).Value)
                spr80GB_Sheet1.Cells(B, 9).Value = Val(dt.Rows(i).Item("DonationDeductibleAmt").ToString)
                B += 1
                GoTo 30
22:
                ' Same layout for the "Donations deductible 100% of Qualifying amount" type,
                ' indexed by c.
                If c >= spr80GC_Sheet1.RowCount Then
                    'New Row
                    spr80GC_Sheet1.RowCount += 1
                End If
                spr80GC_Sheet1.Cells(c, 0).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("DonationFor")) = True, "", dt.Rows(i).Item("DonationFor")))
                spr80GC_Sheet1.Cells(c, 1).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("Address1")) = True, "", dt.Rows(i).Item("Address1")))
                spr80GC_Sheet1.Cells(c, 2).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("City")) = True, "", dt.Rows(i).Item("City")))
                spr80GC_Sheet1.Cells(c, 3).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("State")) = True, "", dt.Rows(i).Item("State")))
                spr80GC_Sheet1.Cells(c, 4).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("PinCode")) = True, "", dt.Rows(i).Item("PinCode")))
                spr80GC_Sheet1.Cells(c, 5).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("PAN")) = True, "", dt.Rows(i).Item("PAN")))
                spr80GC_Sheet1.Cells(c, 6).Value = Val(dt.Rows(i).Item("CashDonation").ToString)
                spr80GC_Sheet1.Cells(c, 7).Value = Val(dt.Rows(i).Item("DonationAmt").ToString) - Val(dt.Rows(i).Item("CashDonation").ToString)
                spr80GC_Sheet1.Cells(c, 8).Value = Val(spr80GC_Sheet1.Cells(c, 6).Value) + Val(spr80GC_Sheet1.Cells(c, 7).Value)
                spr80GC_Sheet1.Cells(c, 9).Value = Val(dt.Rows(i).Item("DonationDeductibleAmt").ToString)
                c += 1
                GoTo 30
23:
                ' Same layout for the 50% type, indexed by D. This block is last before label 30,
                ' so it reaches the Next without a GoTo.
                If D >= spr80GD_Sheet1.RowCount Then
                    'New Row
                    spr80GD_Sheet1.RowCount += 1
                End If
                spr80GD_Sheet1.Cells(D, 0).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("DonationFor")) = True, "", dt.Rows(i).Item("DonationFor")))
                spr80GD_Sheet1.Cells(D, 1).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("Address1")) = True, "", dt.Rows(i).Item("Address1")))
                spr80GD_Sheet1.Cells(D, 2).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("City")) = True, "", dt.Rows(i).Item("City")))
                spr80GD_Sheet1.Cells(D, 3).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("State")) = True, "", dt.Rows(i).Item("State")))
                spr80GD_Sheet1.Cells(D, 4).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("PinCode")) = True, "", dt.Rows(i).Item("PinCode")))
                spr80GD_Sheet1.Cells(D, 5).Text = CStr(IIf(IsDBNull(dt.Rows(i).Item("PAN")) = True, "", dt.Rows(i).Item("PAN")))
                spr80GD_Sheet1.Cells(D, 6).Value = Val(dt.Rows(i).Item("CashDonation").ToString)
                spr80GD_Sheet1.Cells(D, 7).Value = Val(dt.Rows(i).Item("DonationAmt").ToString) - Val(dt.Rows(i).Item("CashDonation").ToString)
                spr80GD_Sheet1.Cells(D, 8).Value = Val(spr80GD_Sheet1.Cells(D, 6).Value) + Val(spr80GD_Sheet1.Cells(D, 7).Value)
                spr80GD_Sheet1.Cells(D, 9).Value = Val(dt.Rows(i).Item("DonationDeductibleAmt").ToString)
                D += 1
30:         Next
        End If
        ' The handlers are called directly with Nothing for sender and event args, after all four
        ' grids are filled, so any handler that reads those arguments gets Nothing here.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
        ' dt is replaced by the result of a new query on Donation80GGA, filtered by the same
        ' assessee and year.
        strsql = "select * from Donation80GGA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' Growing when i reaches RowCount - 1 keeps one empty row below the last record; with
            ' RowCount 1, the first record grows it to 2, leaving row 1 blank.
            If i >= spr80RA_Sheet1.RowCount - 1 Then
                spr80RA_Sheet1.RowCount += 1
            End If
            ' Unlike the four grids above, every column here, the amounts included, is set as text
            ' through ToString, and DonationTotal and DonationEligible are read from the table
            ' rather than computed.
            spr80RA_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("DonationFor").ToString
            spr80RA_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("Address1").ToString
            spr80RA_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("City").ToString
            spr80RA_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("State").ToString
            spr80RA_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("PinCode").ToString
            spr80RA_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("PAN").ToString
            spr80RA_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("CashDonation").ToString
            spr80RA_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("DonationAmt").ToString
            spr80RA_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("DonationTotal").ToString
            spr80RA_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("DonationEligible").ToString
        Next
        ' Called once the loop is done, so the handler sees every loaded record.
        spr80RA_Change(Nothing, Nothing)
        ' The same Donation80GGA records are queried again for spr80GGA, which has an extra
        ' leading column for the type name, shifting every other field one column right compared
        ' with spr80RA.
        strsql = "select * from Donation80GGA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' Same spare-row growth as in spr80RA, so a blank row stays below the last record.
            If i >= spr80GGA_Sheet1.RowCount - 1 Then
                spr80GGA_Sheet1.RowCount += 1
            End If
            ' ToString turns a DBNull type name into empty text here, matching how the other
            ' columns treat missing values.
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
        ' Called after the loop, as for the other grids.
        spr80GGA_Change(Nothing, Nothing)
    End Sub
End Class
