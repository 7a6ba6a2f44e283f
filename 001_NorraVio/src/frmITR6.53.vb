' Loads the saved donation records for the current assessee and assessment year and spreads them
' across four donation grids. Each database row is sorted by its donation name into exactly one
' grid, or skipped if the name matches none of the listed names. Every grid is filled from row
' zero with its own counter and grows as needed. After loading, each grid's Change handler is
' called so anything those handlers compute reflects the loaded rows.
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Security.Cryptography
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relies on the shared strsql, intAssesseeNo, strAY and Connect members, so the assessee
    ''' number and year must be set before this runs.
    ''' </summary>
    Private Sub FillDonations()
        Dim dt As New DataTable
        Dim i As Integer
        Dim strdonation As String
        ' Separate write positions per grid, because rows of different kinds arrive interleaved in
        ' one result set and each grid is filled independently from its top row.
        Dim idx80GA As Integer = 0
        Dim idx80GB As Integer = 0
        Dim idx80GC As Integer = 0
        Dim idx80GD As Integer = 0
        ' Single quotes in the year are doubled so the value stays inside its SQL string literal;
        ' the assessee number is an integer and is inserted without quotes.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dt = Connect.GetTable(strsql)
        ' With no matching rows the loop is skipped, but the Change handlers below still run.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' A null donation name becomes an empty string, and the empty string is one of the
                ' cases of the first group, so such rows land in the 80GA grid.
                strdonation = IIf(IsDBNull(dt.Rows(i)("strDonation")), "", dt.Rows(i)("strDonation"))
                ' Matching is exact and case-sensitive; a name that differs by spelling or case
                ' matches no Case and the row is silently dropped.
                Select Case strdonation
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' Adds one row only when the counter reaches the current row count. For
                        ' example, a grid with 5 rows receiving its sixth donation has idx80GA =
                        ' 5, so RowCount becomes 6 before cell 5 is written.
                        If idx80GA >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1
                        ' Columns 0 to 5 hold text fields (donee, address, city, state, pin code,
                        ' PAN) with nulls shown as blank; columns 6 and 7 hold numeric amounts.
                        spr80GA_Sheet1.Cells(idx80GA, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                        spr80GA_Sheet1.Cells(idx80GA, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                        spr80GA_Sheet1.Cells(idx80GA, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                        spr80GA_Sheet1.Cells(idx80GA, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                        spr80GA_Sheet1.Cells(idx80GA, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                        spr80GA_Sheet1.Cells(idx80GA, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                        ' A null amount becomes 0; otherwise Val reads the leading number from the
                        ' value's string form.
                        spr80GA_Sheet1.Cells(idx80GA, 6).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationAmt")), 0, dt.Rows(i)("DonationAmt")))
                        spr80GA_Sheet1.Cells(idx80GA, 7).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationDeductibleAmt")), 0, dt.Rows(i)("DonationDeductibleAmt")))
                        idx80GA = idx80GA + 1
                    ' Same column layout as the first group, written to the 80GB grid with its own
                    ' counter.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If idx80GB >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1
                        spr80GB_Sheet1.Cells(idx80GB, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                        spr80GB_Sheet1.Cells(idx80GB, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                        spr80GB_Sheet1.Cells(idx80GB, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                        spr80GB_Sheet1.Cells(idx80GB, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                        spr80GB_Sheet1.Cells(idx80GB, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                        spr80GB_Sheet1.Cells(idx80GB, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                        spr80GB_Sheet1.Cells(idx80GB, 6).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationAmt")), 0, dt.Rows(i)("DonationAmt")))
                        spr80GB_Sheet1.Cells(idx80GB, 7).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationDeductibleAmt")), 0, dt.Rows(i)("DonationDeductibleAmt")))
                        idx80GB = idx80GB + 1
                    ' Only rows with this exact name go to the 80GC grid.
                    Case "Donations deductible 100% of Qualifying amount"
                        If idx80GC >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1
                        spr80GC_Sheet1.Cells(idx80GC, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                        spr80GC_Sheet1.Cells(idx80GC, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                        spr80GC_Sheet1.Cells(idx80GC, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                        spr80GC_Sheet1.Cells(idx80GC, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                        spr80GC_Sheet1.Cells(idx80GC, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                        spr80GC_Sheet1.Cells(idx80GC, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                        spr80GC_Sheet1.Cells(idx80GC, 6).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationAmt")), 0, dt.Rows(i)("DonationAmt")))
                        spr80GC_Sheet1.Cells(idx80GC, 7).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationDeductibleAmt")), 0, dt.Rows(i)("DonationDeductibleAmt")))
                        idx80GC = idx80GC + 1
                    ' Only rows with this exact name go to the 80GD grid.
                    Case "Donations deductible 50% of Qualifying amount"
                        If idx80GD >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1
                        spr80GD_Sheet1.Cells(idx80GD, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                        spr80GD_Sheet1.Cells(idx80GD, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                        spr80GD_Sheet1.Cells(idx80GD, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                        spr80GD_Sheet1.Cells(idx80GD, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                        spr80GD_Sheet1.Cells(idx80GD, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                        spr80GD_Sheet1.Cells(idx80GD, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                        spr80GD_Sheet1.Cells(idx80GD, 6).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationAmt")), 0, dt.Rows(i)("DonationAmt")))
                        spr80GD_Sheet1.Cells(idx80GD, 7).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationDeductibleAmt")), 0, dt.Rows(i)("DonationDeductibleAmt")))
                        idx80GD = idx80GD + 1
                End Select
            Next i
        End If
        ' Runs each grid's Change handler directly, with no sender or event arguments, once every
        ' grid has been filled.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub
End Class
