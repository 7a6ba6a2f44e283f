' Fills two parts of this form's grids from stored amounts. FillCGQuartlyBreakUp spreads one
' carried-forward amount across four current-year columns of the set-off grid. It keeps existing
' cell values while they fit, trims the column where the amount runs out, and puts any excess in
' the last column. FillDonations reads the donation rows for the current assessee and year through
' the shared Connect helper and class-level strsql. It sorts each row by donation type into one of
' four grids, then calls each grid's Change handler once the load is done.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''Offset fucntion

    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        ' Holds what is still left to place, starting from column 5 of the brought-forward row and
        ' shrinking as each of the columns 1 to 3 absorbs its share.
        Dim curCFAmt As Double
        curCFAmt = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        ' A column keeps its value only when the remaining amount is strictly larger. On a tie or
        ' a smaller amount the column is overwritten with what is left, and nothing remains for
        ' later columns.
        If curCFAmt > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
            curCFAmt = curCFAmt - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
        Else
            ' Also reached when the starting amount is zero or negative, so column 1 then takes
            ' that value and columns 2 to 4 are cleared just below.
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = curCFAmt
            curCFAmt = 0
        End If
        ' Each later step runs only if something remains. Otherwise it zeroes its own column and
        ' every column after it, so stale values cannot survive once the amount is used up.
        If curCFAmt > 0 Then
            If curCFAmt > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                curCFAmt = curCFAmt - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = curCFAmt
                curCFAmt = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
        ' Example: an amount of 100 with columns 30, 40, 50, 20 keeps 30 and 40 (70 used, 30
        ' left). Column 3 is cut to 30 and column 4 becomes 0, so the row sums to 100.
        If curCFAmt > 0 Then
            If curCFAmt > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                curCFAmt = curCFAmt - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = curCFAmt
                curCFAmt = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If

        ' Column 4 is never compared with its old value. It is simply replaced with the remainder,
        ' so an amount of 200 over 30, 40, 50, 20 leaves 80 here rather than 20.
        If curCFAmt > 0 Then
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = curCFAmt
            curCFAmt = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Each of the four grids has its own write counter starting at 0. Rows are written from the
    ''' top, and a grid grows only when its counter reaches its row count. Rows below the last
    ''' written one keep whatever they held before this call.
    ''' </summary>
    Private Sub FillDonations()
        Dim dTable As New DataTable
        Dim i As Integer
        Dim j As Integer = 0
        Dim intRowcnt_80ga As Integer = 0
        Dim intRowcnt_80gb As Integer = 0
        Dim intRowcnt_80gc As Integer = 0
        Dim intRowcnt_80gd As Integer = 0
        ' intAssesseeNo is formatted as a number, while strAY has single quotes doubled so it can
        ' sit inside the quoted literal.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dTable = Connect.GetTable(strsql)
        If dTable.Rows.Count > 0 Then
            For i = 0 To dTable.Rows.Count - 1 Step 1
                Dim strd_80gtype As String
                ' A null type becomes an empty string. The empty string is listed in the first
                ' Case, so such rows land in the 80GA grid.
                strd_80gtype = IIf(IsDBNull(dTable.Rows(i).Item("strDonation")), "", dTable.Rows(i).Item("strDonation"))
                ' The match is exact and case-sensitive. A type string not named in any Case drops
                ' the row entirely.
                Select Case strd_80gtype
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' Adds exactly one row when the next write position is at the end, so the
                        ' grid is at least as long as the rows written to it.
                        If intRowcnt_80ga >= spr80GA_Sheet1.RowCount Then
                            spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1
                        End If
                        ' Columns 0 to 5 carry text fields, each taking an empty string when the
                        ' database value is null.
                        spr80GA_Sheet1.Cells(intRowcnt_80ga, 0).Text = IIf(IsDBNull(dTable.Rows(i).Item("DonationFor")), "", dTable.Rows(i).Item("DonationFor"))
                        spr80GA_Sheet1.Cells(intRowcnt_80ga, 1).Text = IIf(IsDBNull(dTable.Rows(i).Item("Address1")), "", dTable.Rows(i).Item("Address1"))
                        spr80GA_Sheet1.Cells(intRowcnt_80ga, 2).Text = IIf(IsDBNull(dTable.Rows(i).Item("City")), "", dTable.Rows(i).Item("City"))
                        spr80GA_Sheet1.Cells(intRowcnt_80ga, 3).Text = IIf(IsDBNull(dTable.Rows(i).Item("State")), "", dTable.Rows(i).Item("State"))
                        spr80GA_Sheet1.Cells(intRowcnt_80ga, 4).Text = IIf(IsDBNull(dTable.Rows(i).Item("PinCode")), "", dTable.Rows(i).Item("PinCode"))
                        spr80GA_Sheet1.Cells(intRowcnt_80ga, 5).Text = IIf(IsDBNull(dTable.Rows(i).Item("PAN")), "", dTable.Rows(i).Item("PAN"))
                        ' Columns 6 and 7 hold numbers. A null gives 0, and Val turns any other
                        ' value into a Double.
                        spr80GA_Sheet1.Cells(intRowcnt_80ga, 6).Value = Val(IIf(IsDBNull(dTable.Rows(i).Item("DonationAmt")), 0, (dTable.Rows(i).Item("DonationAmt"))))
                        spr80GA_Sheet1.Cells(intRowcnt_80ga, 7).Value = Val(IIf(IsDBNull(dTable.Rows(i).Item("DonationDeductibleAmt")), 0, (dTable.Rows(i).Item("DonationDeductibleAmt"))))
                        intRowcnt_80ga = intRowcnt_80ga + 1

                    ' The same eight-column layout is repeated for each grid; only the target
                    ' sheet and its counter differ between branches.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If intRowcnt_80gb >= spr80GB_Sheet1.RowCount Then
                            spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1
                        End If
                        spr80GB_Sheet1.Cells(intRowcnt_80gb, 0).Text = IIf(IsDBNull(dTable.Rows(i).Item("DonationFor")), "", dTable.Rows(i).Item("DonationFor"))
                        spr80GB_Sheet1.Cells(intRowcnt_80gb, 1).Text = IIf(IsDBNull(dTable.Rows(i).Item("Address1")), "", dTable.Rows(i).Item("Address1"))
                        spr80GB_Sheet1.Cells(intRowcnt_80gb, 2).Text = IIf(IsDBNull(dTable.Rows(i).Item("City")), "", dTable.Rows(i).Item("City"))
                        spr80GB_Sheet1.Cells(intRowcnt_80gb, 3).Text = IIf(IsDBNull(dTable.Rows(i).Item("State")), "", dTable.Rows(i).Item("State"))
                        spr80GB_Sheet1.Cells(intRowcnt_80gb, 4).Text = IIf(IsDBNull(dTable.Rows(i).Item("PinCode")), "", dTable.Rows(i).Item("PinCode"))
                        spr80GB_Sheet1.Cells(intRowcnt_80gb, 5).Text = IIf(IsDBNull(dTable.Rows(i).Item("PAN")), "", dTable.Rows(i).Item("PAN"))
                        spr80GB_Sheet1.Cells(intRowcnt_80gb, 6).Value = Val(IIf(IsDBNull(dTable.Rows(i).Item("DonationAmt")), 0, (dTable.Rows(i).Item("DonationAmt"))))
                        spr80GB_Sheet1.Cells(intRowcnt_80gb, 7).Value = Val(IIf(IsDBNull(dTable.Rows(i).Item("DonationDeductibleAmt")), 0, (dTable.Rows(i).Item("DonationDeductibleAmt"))))
                        intRowcnt_80gb = intRowcnt_80gb + 1

                    ' Only the exact "100%" wording routes here, and only the exact "50%" wording
                    ' routes to the 80GD grid below.
                    Case "Donations deductible 100% of Qualifying amount"
                        If intRowcnt_80gc >= spr80GC_Sheet1.RowCount Then
                            spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1
                        End If
                        spr80GC_Sheet1.Cells(intRowcnt_80gc, 0).Text = IIf(IsDBNull(dTable.Rows(i).Item("DonationFor")), "", dTable.Rows(i).Item("DonationFor"))
                        spr80GC_Sheet1.Cells(intRowcnt_80gc, 1).Text = IIf(IsDBNull(dTable.Rows(i).Item("Address1")), "", dTable.Rows(i).Item("Address1"))
                        spr80GC_Sheet1.Cells(intRowcnt_80gc, 2).Text = IIf(IsDBNull(dTable.Rows(i).Item("City")), "", dTable.Rows(i).Item("City"))
                        spr80GC_Sheet1.Cells(intRowcnt_80gc, 3).Text = IIf(IsDBNull(dTable.Rows(i).Item("State")), "", dTable.Rows(i).Item("State"))
                        spr80GC_Sheet1.Cells(intRowcnt_80gc, 4).Text = IIf(IsDBNull(dTable.Rows(i).Item("PinCode")), "", dTable.Rows(i).Item("PinCode"))
                        spr80GC_Sheet1.Cells(intRowcnt_80gc, 5).Text = IIf(IsDBNull(dTable.Rows(i).Item("PAN")), "", dTable.Rows(i).Item("PAN"))
                        spr80GC_Sheet1.Cells(intRowcnt_80gc, 6).Value = Val(IIf(IsDBNull(dTable.Rows(i).Item("DonationAmt")), 0, (dTable.Rows(i).Item("DonationAmt"))))
                        spr80GC_Sheet1.Cells(intRowcnt_80gc, 7).Value = Val(IIf(IsDBNull(dTable.Rows(i).Item("DonationDeductibleAmt")), 0, (dTable.Rows(i).Item("DonationDeductibleAmt"))))
                        intRowcnt_80gc = intRowcnt_80gc + 1

                    Case "Donations deductible 50% of Qualifying amount"
                        If intRowcnt_80gd >= spr80GD_Sheet1.RowCount Then
                            spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1
                        End If
                        spr80GD_Sheet1.Cells(intRowcnt_80gd, 0).Text = IIf(IsDBNull(dTable.Rows(i).Item("DonationFor")), "", dTable.Rows(i).Item("DonationFor"))
                        spr80GD_Sheet1.Cells(intRowcnt_80gd, 1).Text = IIf(IsDBNull(dTable.Rows(i).Item("Address1")), "", dTable.Rows(i).Item("Address1"))
                        spr80GD_Sheet1.Cells(intRowcnt_80gd, 2).Text = IIf(IsDBNull(dTable.Rows(i).Item("City")), "", dTable.Rows(i).Item("City"))
                        spr80GD_Sheet1.Cells(intRowcnt_80gd, 3).Text = IIf(IsDBNull(dTable.Rows(i).Item("State")), "", dTable.Rows(i).Item("State"))
                        spr80GD_Sheet1.Cells(intRowcnt_80gd, 4).Text = IIf(IsDBNull(dTable.Rows(i).Item("PinCode")), "", dTable.Rows(i).Item("PinCode"))
                        spr80GD_Sheet1.Cells(intRowcnt_80gd, 5).Text = IIf(IsDBNull(dTable.Rows(i).Item("PAN")), "", dTable.Rows(i).Item("PAN"))
                        spr80GD_Sheet1.Cells(intRowcnt_80gd, 6).Value = Val(IIf(IsDBNull(dTable.Rows(i).Item("DonationAmt")), 0, (dTable.Rows(i).Item("DonationAmt"))))
                        spr80GD_Sheet1.Cells(intRowcnt_80gd, 7).Value = Val(IIf(IsDBNull(dTable.Rows(i).Item("DonationDeductibleAmt")), 0, (dTable.Rows(i).Item("DonationDeductibleAmt"))))
                        intRowcnt_80gd = intRowcnt_80gd + 1
                End Select
            Next
        End If
        ' These calls run even when the query returns no rows, so each handler sees the grids as
        ' they now stand. They pass Nothing for sender and arguments, and the 80GB handler runs
        ' before 80GA.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub
End Class
