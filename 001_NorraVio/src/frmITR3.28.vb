' Loads the assessee's donation records for the current assessment year and spreads them over four
' spreadsheet grids by the donation's category text. Each Case list of category names feeds one
' grid, and a record whose category matches none of the lists is skipped. Each grid has its own
' row counter, so records land in query order from row 0. A grid gains one row only when its
' counter reaches the current row count. After loading, each grid's change handler is invoked
' directly, so whatever those handlers compute runs over the newly written rows.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports ElvaTec

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the shared intAssesseeNo and strAY values and overwrites the shared strsql text before
    ''' querying through Connect.GetTable.
    ''' </summary>
    Private Sub FillDonations()
        Dim intRow As Integer
        Dim dtDonation As New DataTable
        ' i, j, k and l are the next row to write in the 80GA, 80GB, 80GC and 80GD grids in that
        ' order; each starts at 0 so writing begins at the top row.
        Dim i, j, k, l As Integer
        i = 0 : j = 0 : k = 0 : l = 0
        ' Backslashes are doubled and single quotes doubled so the AY text stays inside the quoted
        ' MySQL literal; the assessee number is numeric and goes in unquoted.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        dtDonation = Connect.GetTable(strsql)
        ' With no matching records the loop is skipped, but the four change handlers below still
        ' run.
        If dtDonation.Rows.Count > 0 Then
            For intRow = 0 To dtDonation.Rows.Count - 1
                ' A DBNull category becomes an empty string, and "" is one of the names in the
                ' first Case, so a donation without a category goes to the 80GA grid.
                Select Case CStr(IIf(IsDBNull(dtDonation.Rows(intRow)("strDonation")), "", dtDonation.Rows(intRow)("strDonation")))

                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony",
                        "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund",
                        "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion",
                        "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army",
                        "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund",
                        "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' The empty Then branch reuses a row the grid already has; otherwise one
                        ' row is appended. For a grid with 3 rows and i = 3, RowCount becomes 4
                        ' and row 3 is written.
                        If i < spr80GA_Sheet1.RowCount Then
                        Else
                            spr80GA_Sheet1.RowCount += 1
                        End If

                        ' Columns 0 to 5 take the recipient, address, city, state, pin code and
                        ' PAN as text, with DBNull shown as an empty string.
                        spr80GA_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("DonationFor")), "", dtDonation.Rows(intRow)("DonationFor"))
                        spr80GA_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("Address1")), "", dtDonation.Rows(intRow)("Address1"))
                        spr80GA_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("City")), "", dtDonation.Rows(intRow)("City"))
                        spr80GA_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("State")), "", dtDonation.Rows(intRow)("State"))
                        spr80GA_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("PinCode")), "", dtDonation.Rows(intRow)("PinCode"))
                        spr80GA_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("PAN")), "", dtDonation.Rows(intRow)("PAN"))
                        ' Amounts go in as numbers through Val, with DBNull read as 0; Val also
                        ' gives 0 for text that does not start with a number.
                        spr80GA_Sheet1.Cells(i, 6).Value = Val(IIf(IsDBNull(dtDonation.Rows(intRow)("DonationAmt")), 0, dtDonation.Rows(intRow)("DonationAmt")))
                        spr80GA_Sheet1.Cells(i, 7).Value = Val(IIf(IsDBNull(dtDonation.Rows(intRow)("DonationDeductibleAmt")), 0, dtDonation.Rows(intRow)("DonationDeductibleAmt")))
                        i += 1
                    ' The 80GB grid uses the same eight-column layout as 80GA, with its own
                    ' counter j.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If j < spr80GB_Sheet1.RowCount Then
                        Else
                            spr80GB_Sheet1.RowCount += 1
                        End If

                        spr80GB_Sheet1.Cells(j, 0).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("DonationFor")), "", dtDonation.Rows(intRow)("DonationFor"))
                        spr80GB_Sheet1.Cells(j, 1).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("Address1")), "", dtDonation.Rows(intRow)("Address1"))
                        spr80GB_Sheet1.Cells(j, 2).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("City")), "", dtDonation.Rows(intRow)("City"))
                        spr80GB_Sheet1.Cells(j, 3).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("State")), "", dtDonation.Rows(intRow)("State"))
                        spr80GB_Sheet1.Cells(j, 4).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("PinCode")), "", dtDonation.Rows(intRow)("PinCode"))
                        spr80GB_Sheet1.Cells(j, 5).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("PAN")), "", dtDonation.Rows(intRow)("PAN"))
                        spr80GB_Sheet1.Cells(j, 6).Value = Val(IIf(IsDBNull(dtDonation.Rows(intRow)("DonationAmt")), 0, dtDonation.Rows(intRow)("DonationAmt")))
                        spr80GB_Sheet1.Cells(j, 7).Value = Val(IIf(IsDBNull(dtDonation.Rows(intRow)("DonationDeductibleAmt")), 0, dtDonation.Rows(intRow)("DonationDeductibleAmt")))
                        j += 1
                    ' Only this exact category text reaches the 80GC grid; the match is on the
                    ' whole string as stored in the Donation table.
                    Case "Donations deductible 100% of Qualifying amount"
                        If k < spr80GC_Sheet1.RowCount Then
                        Else
                            spr80GC_Sheet1.RowCount += 1
                        End If

                        spr80GC_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("DonationFor")), "", dtDonation.Rows(intRow)("DonationFor"))
                        spr80GC_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("Address1")), "", dtDonation.Rows(intRow)("Address1"))
                        spr80GC_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("City")), "", dtDonation.Rows(intRow)("City"))
                        spr80GC_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("State")), "", dtDonation.Rows(intRow)("State"))
                        spr80GC_Sheet1.Cells(k, 4).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("PinCode")), "", dtDonation.Rows(intRow)("PinCode"))
                        spr80GC_Sheet1.Cells(k, 5).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("PAN")), "", dtDonation.Rows(intRow)("PAN"))
                        spr80GC_Sheet1.Cells(k, 6).Value = Val(IIf(IsDBNull(dtDonation.Rows(intRow)("DonationAmt")), 0, dtDonation.Rows(intRow)("DonationAmt")))
                        spr80GC_Sheet1.Cells(k, 7).Value = Val(IIf(IsDBNull(dtDonation.Rows(intRow)("DonationDeductibleAmt")), 0, dtDonation.Rows(intRow)("DonationDeductibleAmt")))
                        k += 1
                    ' Records in this category fill the 80GD grid through counter l, using the
                    ' same column layout.
                    Case "Donations deductible 50% of Qualifying amount"
                        If l < spr80GD_Sheet1.RowCount Then
                        Else
                            spr80GD_Sheet1.RowCount += 1
                        End If

                        spr80GD_Sheet1.Cells(l, 0).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("DonationFor")), "", dtDonation.Rows(intRow)("DonationFor"))
                        spr80GD_Sheet1.Cells(l, 1).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("Address1")), "", dtDonation.Rows(intRow)("Address1"))
                        spr80GD_Sheet1.Cells(l, 2).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("City")), "", dtDonation.Rows(intRow)("City"))
                        spr80GD_Sheet1.Cells(l, 3).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("State")), "", dtDonation.Rows(intRow)("State"))
                        spr80GD_Sheet1.Cells(l, 4).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("PinCode")), "", dtDonation.Rows(intRow)("PinCode"))
                        spr80GD_Sheet1.Cells(l, 5).Text = IIf(IsDBNull(dtDonation.Rows(intRow)("PAN")), "", dtDonation.Rows(intRow)("PAN"))
                        spr80GD_Sheet1.Cells(l, 6).Value = Val(IIf(IsDBNull(dtDonation.Rows(intRow)("DonationAmt")), 0, dtDonation.Rows(intRow)("DonationAmt")))
                        spr80GD_Sheet1.Cells(l, 7).Value = Val(IIf(IsDBNull(dtDonation.Rows(intRow)("DonationDeductibleAmt")), 0, dtDonation.Rows(intRow)("DonationDeductibleAmt")))
                        l += 1
                End Select
            Next
        End If
        ' The handlers are called with Nothing for both sender and event arguments, so any use of
        ' those parameters inside them sees Nothing; they run in the order GB, GA, GC, GD.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub

End Class
