' Two routines of this form move figures into spreadsheet grids. FillCGQuartlyBreakUp takes one
' brought-forward set-off amount and spreads it across the columns of one current-year set-off
' row, left to right. Each column is capped at the value it already holds, and the last column
' takes whatever is left. FillDonations loads the donation records for the current assessee and
' year through Connect.GetTable, sorts them by name into four grids, and then fires each grid's
' change handler. Both rely on the shared fields strAY, intAssesseeNo and strsql, and the target
' grid rows must already be filled before the break-up runs.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Greedy allocation that works column by column. If the amount is larger than a column, the
    ''' column keeps its value and the amount drops by it. Otherwise the column is overwritten with
    ''' the amount and every later column is zeroed. Example: amount 1000 with columns 400, 300, 500
    ''' and 200 gives 400 (600 left), then 300 (300 left), then 300 (0 left), then 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)

        ' Running remainder, always read from column 3 of the brought-forward grid row intBFLARow.
        Dim dbSetOffAmount As Double
        ' Plain string comparison of the year labels. For labels in the same "yyyy-yy" form this
        ' orders them by year, so earlier years use the four-column grid and later ones the
        ' five-column grid.
        If strAY < "2017-18" Then
            ' Val turns an empty or non-numeric cell into 0. A blank source therefore sets column
            ' 1 to 0 and clears the rest of the row.
            dbSetOffAmount = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 3).Value)
            ' Strictly greater: an amount exactly equal to the column falls to the Else branch,
            ' which writes the same value back and ends the allocation.
            If dbSetOffAmount > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
                dbSetOffAmount = dbSetOffAmount - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dbSetOffAmount
                dbSetOffAmount = 0
            End If
            If dbSetOffAmount > 0 Then
                If dbSetOffAmount > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                    dbSetOffAmount = dbSetOffAmount - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
                Else
                    sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dbSetOffAmount
                    dbSetOffAmount = 0
                End If
            Else
                ' Nothing is left after column 1, so every later column is reset to 0. The
                ' matching Else branches further down repeat the reset for the columns they cover.
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            End If
            If dbSetOffAmount > 0 Then
                If dbSetOffAmount > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                    dbSetOffAmount = dbSetOffAmount - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
                Else
                    sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dbSetOffAmount
                    dbSetOffAmount = 0
                End If
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            End If
            ' The last column is assigned the whole remainder, whatever it held before, so it is
            ' never capped.
            If dbSetOffAmount > 0 Then
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dbSetOffAmount
                dbSetOffAmount = 0
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
            End If
        Else
            ' The same cascade as above, but over the five-column grid sprSetOffCY17. A column 4
            ' step sits between column 3 and the final column 5.
            dbSetOffAmount = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 3).Value)
            If dbSetOffAmount > Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 1).Value) Then
                dbSetOffAmount = dbSetOffAmount - Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 1).Value)
            Else
                sprSetOffCY17_Sheet1.Cells(intCGRow, 1).Value = dbSetOffAmount
                dbSetOffAmount = 0
            End If
            If dbSetOffAmount > 0 Then
                If dbSetOffAmount > Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value) Then
                    dbSetOffAmount = dbSetOffAmount - Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value)
                Else
                    sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value = dbSetOffAmount
                    dbSetOffAmount = 0
                End If
            Else
                ' Exhausted after column 1: columns 2 to 5 of the five-column row are reset to 0.
                sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value = 0
                sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value = 0
                sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value = 0
                sprSetOffCY17_Sheet1.Cells(intCGRow, 5).Value = 0
            End If
            If dbSetOffAmount > 0 Then
                If dbSetOffAmount > Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value) Then
                    dbSetOffAmount = dbSetOffAmount - Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value)
                Else
                    sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value = dbSetOffAmount
                    dbSetOffAmount = 0
                End If
            Else
                sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value = 0
                sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value = 0
                sprSetOffCY17_Sheet1.Cells(intCGRow, 5).Value = 0
            End If
            If dbSetOffAmount > 0 Then
                If dbSetOffAmount > Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value) Then
                    dbSetOffAmount = dbSetOffAmount - Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value)
                Else
                    sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value = dbSetOffAmount
                    dbSetOffAmount = 0
                End If
            Else
                sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value = 0
                sprSetOffCY17_Sheet1.Cells(intCGRow, 5).Value = 0
            End If
            ' Column 5 is the uncapped last column in this layout.
            If dbSetOffAmount > 0 Then
                sprSetOffCY17_Sheet1.Cells(intCGRow, 5).Value = dbSetOffAmount
                dbSetOffAmount = 0
            Else
                sprSetOffCY17_Sheet1.Cells(intCGRow, 5).Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the four donation grids from the database. Each record goes to one grid only,
    ''' chosen by its donation name, and receives the same eight columns of payee details and
    ''' amounts.
    ''' </summary>
    Private Sub FillDonations()

        ' Separate counters give each grid its own next free row, so records for different grids
        ' can interleave in the table without leaving gaps.
        Dim dtblDonation As New DataTable
        Dim i As Integer
        Dim Row80GA As Integer = 0
        Dim Row80GB As Integer = 0
        Dim Row80GC As Integer = 0
        Dim Row80GD As Integer = 0

        ' Single quotes in the year are doubled before it is embedded in the literal. The assessee
        ' number goes in as its numeric string.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dtblDonation = Connect.GetTable(strsql)

        ' With no records, the loop is skipped but the change handlers at the end still run.
        If dtblDonation.Rows.Count > 0 Then
            For i = 0 To dtblDonation.Rows.Count - 1
                Dim strDonation As String
                ' A null donation name becomes "". That matches the empty string in the first Case
                ' list, so unnamed records land in the 80G(A) grid.
                strDonation = IIf(IsDBNull(dtblDonation.Rows(i)("strDonation")), "", dtblDonation.Rows(i)("strDonation"))
                ' Names must match exactly, including case and punctuation. A name in none of the
                ' lists is skipped without being shown anywhere.
                Select Case strDonation
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", _
                    "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", _
                    "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", _
                    "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", _
                    "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", _
                    "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", _
                    "National fund for control of Drug Abuse"
                        'Condition for 80G(A)fill

                        If Not Row80GA < spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1
                        ' Rows are written from row 0 over any existing rows. The grid gains a row
                        ' only when the counter reaches its current RowCount.
                        spr80GA_Sheet1.Cells(Row80GA, 0).Text = dtblDonation.Rows(i)("DonationFor").ToString
                        spr80GA_Sheet1.Cells(Row80GA, 1).Text = dtblDonation.Rows(i)("Address1").ToString
                        spr80GA_Sheet1.Cells(Row80GA, 2).Text = dtblDonation.Rows(i)("City").ToString
                        spr80GA_Sheet1.Cells(Row80GA, 3).Text = dtblDonation.Rows(i)("State").ToString
                        spr80GA_Sheet1.Cells(Row80GA, 4).Text = dtblDonation.Rows(i)("PinCode").ToString
                        spr80GA_Sheet1.Cells(Row80GA, 5).Text = dtblDonation.Rows(i)("PAN").ToString
                        ' Amounts pass through ToString and Val: a DBNull gives 0, and text gives
                        ' its leading number.
                        spr80GA_Sheet1.Cells(Row80GA, 6).Value = Val(dtblDonation.Rows(i)("DonationAmt").ToString)
                        spr80GA_Sheet1.Cells(Row80GA, 7).Value = Val(dtblDonation.Rows(i)("DonationDeductibleAmt").ToString)
                        Row80GA += 1

                    ' Four fixed names route to the 80-GB grid, using the same column layout as
                    ' 80G(A).
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        'Condition for 80-GB fill
                        If Not Row80GB < spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1
                        spr80GB_Sheet1.Cells(Row80GB, 0).Text = dtblDonation.Rows(i)("DonationFor").ToString
                        spr80GB_Sheet1.Cells(Row80GB, 1).Text = dtblDonation.Rows(i)("Address1").ToString
                        spr80GB_Sheet1.Cells(Row80GB, 2).Text = dtblDonation.Rows(i)("City").ToString
                        spr80GB_Sheet1.Cells(Row80GB, 3).Text = dtblDonation.Rows(i)("State").ToString
                        spr80GB_Sheet1.Cells(Row80GB, 4).Text = dtblDonation.Rows(i)("PinCode").ToString
                        spr80GB_Sheet1.Cells(Row80GB, 5).Text = dtblDonation.Rows(i)("PAN").ToString
                        spr80GB_Sheet1.Cells(Row80GB, 6).Value = Val(dtblDonation.Rows(i)("DonationAmt").ToString)
                        spr80GB_Sheet1.Cells(Row80GB, 7).Value = Val(dtblDonation.Rows(i)("DonationDeductibleAmt").ToString)
                        Row80GB += 1
                    ' Only this exact label routes to the 80G(C) grid.
                    Case "Donations deductible 100% of Qualifying amount"
                        'Condition for 80G(C) fill
                        If Not Row80GC < spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1
                        spr80GC_Sheet1.Cells(Row80GC, 0).Text = dtblDonation.Rows(i)("DonationFor").ToString
                        spr80GC_Sheet1.Cells(Row80GC, 1).Text = dtblDonation.Rows(i)("Address1").ToString
                        spr80GC_Sheet1.Cells(Row80GC, 2).Text = dtblDonation.Rows(i)("City").ToString
                        spr80GC_Sheet1.Cells(Row80GC, 3).Text = dtblDonation.Rows(i)("State").ToString
                        spr80GC_Sheet1.Cells(Row80GC, 4).Text = dtblDonation.Rows(i)("PinCode").ToString
                        spr80GC_Sheet1.Cells(Row80GC, 5).Text = dtblDonation.Rows(i)("PAN").ToString
                        spr80GC_Sheet1.Cells(Row80GC, 6).Value = Val(dtblDonation.Rows(i)("DonationAmt").ToString)
                        spr80GC_Sheet1.Cells(Row80GC, 7).Value = Val(dtblDonation.Rows(i)("DonationDeductibleAmt").ToString)
                        Row80GC += 1
                    ' Only this exact label routes to the 80G(D) grid.
                    Case "Donations deductible 50% of Qualifying amount"
                        'Condition for 80G(D) fill
                        If Not Row80GD < spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1
                        spr80GD_Sheet1.Cells(Row80GD, 0).Text = dtblDonation.Rows(i)("DonationFor").ToString
                        spr80GD_Sheet1.Cells(Row80GD, 1).Text = dtblDonation.Rows(i)("Address1").ToString
                        spr80GD_Sheet1.Cells(Row80GD, 2).Text = dtblDonation.Rows(i)("City").ToString
                        spr80GD_Sheet1.Cells(Row80GD, 3).Text = dtblDonation.Rows(i)("State").ToString
                        spr80GD_Sheet1.Cells(Row80GD, 4).Text = dtblDonation.Rows(i)("PinCode").ToString
                        spr80GD_Sheet1.Cells(Row80GD, 5).Text = dtblDonation.Rows(i)("PAN").ToString
                        spr80GD_Sheet1.Cells(Row80GD, 6).Value = Val(dtblDonation.Rows(i)("DonationAmt").ToString)
                        spr80GD_Sheet1.Cells(Row80GD, 7).Value = Val(dtblDonation.Rows(i)("DonationDeductibleAmt").ToString)
                        Row80GD += 1
                End Select
            Next i
        End If
    ' Each handler is called directly with Nothing for sender and arguments, so it must not depend
    ' on them. The calls run after every grid is filled, in the order GB, GA, GC, GD.
    Call spr80GB_Change(Nothing, Nothing)
    Call spr80GA_Change(Nothing, Nothing)
    Call spr80GC_Change(Nothing, Nothing)
    Call spr80GD_Change(Nothing, Nothing)
    End Sub

End Class
