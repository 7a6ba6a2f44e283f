' Loads one assessee's saved schedule data for one assessment year into the form's FarPoint spread
' grids. FillScheduleDeductions reads BussAdjDetails rows and routes each one by SectionName to
' the 10A or 10AA grid. FillDonations reads Donation rows and routes each one by its strDonation
' text to one of four 80G grids. Both methods build their query from the form's shared
' intAssesseeNo, strAY and strsql, and fetch it through Connect.GetTable. Each method then calls
' the grids' Change handlers directly, so whatever those handlers derive is recomputed from the
' loaded values.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies deduction rows into two grids, keeping a separate write position for each grid. A
    ''' grid's existing rows are overwritten from the top, and it grows only when the records
    ''' outnumber its rows.
    ''' </summary>
    Private Sub FillScheduleDeductions()

        Dim i As Integer
        ' Separate counters are needed because 10A and 10AA records can be interleaved in the
        ' result. Each grid must fill its own rows consecutively, whatever order the records
        ' arrive in.
        Dim intRow10A As Integer = 0
        Dim intRow10AA As Integer = 0
        Dim tblScheduleDed As New DataTable

        ' AssesseeNo is numeric and goes in unquoted. The year is a string literal, so any single
        ' quote in it is doubled to keep the SQL well formed.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "'"
        tblScheduleDed = Connect.GetTable(strsql)
        If tblScheduleDed.Rows.Count > 0 Then
            For i = 0 To tblScheduleDed.Rows.Count - 1
                ' The match is exact and case-sensitive. Rows with any other SectionName are
                ' skipped and take up no grid row.
                If tblScheduleDed.Rows(i)("SectionName").ToString = "10A" Then
                    ' The grid grows by exactly one row when the counter reaches its current size.
                    ' For example, a grid with 2 rows receiving a third 10A record has intRow10A =
                    ' 2, which is >= 2, so RowCount becomes 3 before row index 2 is written.
                    If intRow10A >= sprSch10A_Sheet1.RowCount Then
                        sprSch10A_Sheet1.RowCount += 1
                    End If
                    sprSch10A_Sheet1.Cells(intRow10A, 0).Text = IIf(IsDBNull(tblScheduleDed.Rows(i)("Description")), "", tblScheduleDed.Rows(i)("Description"))
                    ' A null amount becomes "", and Val("") gives 0. A stored 1500.50 gives
                    ' 1500.5, which is then written back as text, so the cell always shows a
                    ' number.
                    sprSch10A_Sheet1.Cells(intRow10A, 1).Text = Val(IIf(IsDBNull(tblScheduleDed.Rows(i)("Amount")), "", tblScheduleDed.Rows(i)("Amount")))
                    intRow10A += 1
                ElseIf tblScheduleDed.Rows(i)("SectionName").ToString = "10AA" Then
                    If intRow10AA >= sprSch10AA_Sheet1.RowCount Then
                        sprSch10AA_Sheet1.RowCount += 1
                    End If
                    sprSch10AA_Sheet1.Cells(intRow10AA, 0).Text = IIf(IsDBNull(tblScheduleDed.Rows(i)("Description")), "", tblScheduleDed.Rows(i)("Description"))
                    sprSch10AA_Sheet1.Cells(intRow10AA, 1).Text = Val(IIf(IsDBNull(tblScheduleDed.Rows(i)("Amount")), "", tblScheduleDed.Rows(i)("Amount")))
                    intRow10AA += 1
                End If
            Next
        End If
        ' The handler is invoked as if cell (0,0) had just been edited, using a fresh SpreadView
        ' over the grid. This lets the handler's recalculation run after a load, which fires no
        ' user edit.
        sprSch10A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))

    End Sub

    ''' <summary>
    ''' Sorts each saved donation into one of four grids by its donation name, with one write
    ''' counter per grid. Every grid receives the same eight columns: recipient, address, city,
    ''' state, PIN, PAN, amount and deductible amount.
    ''' </summary>
    Private Sub FillDonations()

        Dim tblDonation As New DataTable
        Dim i As Integer
        ' These are independent row positions for the A, B, C and D grids respectively.
        Dim intCntA As Integer = 0
        Dim intCntB As Integer = 0
        Dim intCntC As Integer = 0
        Dim intCntD As Integer = 0


        ' The query is built the same way as in FillScheduleDeductions, with the assessee number
        ' unquoted and quotes in the year doubled.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        tblDonation = Connect.GetTable(strsql)
        If tblDonation.Rows.Count > 0 Then
            For i = 0 To tblDonation.Rows.Count - 1
                ' A null strDonation is turned into "" before matching. The comparison is exact,
                ' so a name whose spelling or case differs from every listed one falls through and
                ' is not shown in any grid.
                Select Case CStr(IIf(IsDBNull(tblDonation.Rows(i)("strDonation")), "", tblDonation.Rows(i)("strDonation")))
                    ' The empty string is in this list, so a donation with no name, or a null
                    ' name, lands in the first grid.
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse" '80G(a) Ins i
                        ' Uses the same grow-by-one rule as the deduction grids.
                        If intCntA >= spr80GA_Sheet1.RowCount Then
                            spr80GA_Sheet1.RowCount += 1
                        End If
                        spr80GA_Sheet1.Cells(intCntA, 0).Text = IIf(IsDBNull(tblDonation.Rows(i)("DonationFor")), "", tblDonation.Rows(i)("DonationFor"))
                        spr80GA_Sheet1.Cells(intCntA, 1).Text = IIf(IsDBNull(tblDonation.Rows(i)("Address1")), "", tblDonation.Rows(i)("Address1"))
                        spr80GA_Sheet1.Cells(intCntA, 2).Text = IIf(IsDBNull(tblDonation.Rows(i)("City")), "", tblDonation.Rows(i)("City"))
                        spr80GA_Sheet1.Cells(intCntA, 3).Text = IIf(IsDBNull(tblDonation.Rows(i)("State")), "", tblDonation.Rows(i)("State"))
                        spr80GA_Sheet1.Cells(intCntA, 4).Text = IIf(IsDBNull(tblDonation.Rows(i)("PinCode")), "", tblDonation.Rows(i)("PinCode"))
                        spr80GA_Sheet1.Cells(intCntA, 5).Text = IIf(IsDBNull(tblDonation.Rows(i)("PAN")), "", tblDonation.Rows(i)("PAN"))
                        ' Amounts go into Value rather than Text, so the cell holds a number. Null
                        ' becomes 0 before Val.
                        spr80GA_Sheet1.Cells(intCntA, 6).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationAmt")), 0, tblDonation.Rows(i)("DonationAmt")))
                        spr80GA_Sheet1.Cells(intCntA, 7).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationDeductibleAmt")), 0, tblDonation.Rows(i)("DonationDeductibleAmt")))
                        intCntA += 1
                    ' Only these four exact names go to the second grid.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation" '80G(a) Ins III E
                        If intCntB >= spr80GB_Sheet1.RowCount Then
                            spr80GB_Sheet1.RowCount += 1
                        End If
                        spr80GB_Sheet1.Cells(intCntB, 0).Text = IIf(IsDBNull(tblDonation.Rows(i)("DonationFor")), "", tblDonation.Rows(i)("DonationFor"))
                        spr80GB_Sheet1.Cells(intCntB, 1).Text = IIf(IsDBNull(tblDonation.Rows(i)("Address1")), "", tblDonation.Rows(i)("Address1"))
                        spr80GB_Sheet1.Cells(intCntB, 2).Text = IIf(IsDBNull(tblDonation.Rows(i)("City")), "", tblDonation.Rows(i)("City"))
                        spr80GB_Sheet1.Cells(intCntB, 3).Text = IIf(IsDBNull(tblDonation.Rows(i)("State")), "", tblDonation.Rows(i)("State"))
                        spr80GB_Sheet1.Cells(intCntB, 4).Text = IIf(IsDBNull(tblDonation.Rows(i)("PinCode")), "", tblDonation.Rows(i)("PinCode"))
                        spr80GB_Sheet1.Cells(intCntB, 5).Text = IIf(IsDBNull(tblDonation.Rows(i)("PAN")), "", tblDonation.Rows(i)("PAN"))
                        spr80GB_Sheet1.Cells(intCntB, 6).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationAmt")), 0, tblDonation.Rows(i)("DonationAmt")))
                        spr80GB_Sheet1.Cells(intCntB, 7).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationDeductibleAmt")), 0, tblDonation.Rows(i)("DonationDeductibleAmt")))
                        intCntB += 1
                    ' This single name selects the third grid.
                    Case "Donations deductible 100% of Qualifying amount" '80G(b) Ins C
                        If intCntC >= spr80GC_Sheet1.RowCount Then
                            spr80GC_Sheet1.RowCount += 1
                        End If
                        spr80GC_Sheet1.Cells(intCntC, 0).Text = IIf(IsDBNull(tblDonation.Rows(i)("DonationFor")), "", tblDonation.Rows(i)("DonationFor"))
                        spr80GC_Sheet1.Cells(intCntC, 1).Text = IIf(IsDBNull(tblDonation.Rows(i)("Address1")), "", tblDonation.Rows(i)("Address1"))
                        spr80GC_Sheet1.Cells(intCntC, 2).Text = IIf(IsDBNull(tblDonation.Rows(i)("City")), "", tblDonation.Rows(i)("City"))
                        spr80GC_Sheet1.Cells(intCntC, 3).Text = IIf(IsDBNull(tblDonation.Rows(i)("State")), "", tblDonation.Rows(i)("State"))
                        spr80GC_Sheet1.Cells(intCntC, 4).Text = IIf(IsDBNull(tblDonation.Rows(i)("PinCode")), "", tblDonation.Rows(i)("PinCode"))
                        spr80GC_Sheet1.Cells(intCntC, 5).Text = IIf(IsDBNull(tblDonation.Rows(i)("PAN")), "", tblDonation.Rows(i)("PAN"))
                        spr80GC_Sheet1.Cells(intCntC, 6).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationAmt")), 0, tblDonation.Rows(i)("DonationAmt")))
                        spr80GC_Sheet1.Cells(intCntC, 7).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationDeductibleAmt")), 0, tblDonation.Rows(i)("DonationDeductibleAmt")))
                        intCntC += 1
                    ' This single name selects the fourth grid.
                    Case "Donations deductible 50% of Qualifying amount"
                        If intCntD >= spr80GD_Sheet1.RowCount Then
                            spr80GD_Sheet1.RowCount += 1
                        End If
                        spr80GD_Sheet1.Cells(intCntD, 0).Text = IIf(IsDBNull(tblDonation.Rows(i)("DonationFor")), "", tblDonation.Rows(i)("DonationFor"))
                        spr80GD_Sheet1.Cells(intCntD, 1).Text = IIf(IsDBNull(tblDonation.Rows(i)("Address1")), "", tblDonation.Rows(i)("Address1"))
                        spr80GD_Sheet1.Cells(intCntD, 2).Text = IIf(IsDBNull(tblDonation.Rows(i)("City")), "", tblDonation.Rows(i)("City"))
                        spr80GD_Sheet1.Cells(intCntD, 3).Text = IIf(IsDBNull(tblDonation.Rows(i)("State")), "", tblDonation.Rows(i)("State"))
                        spr80GD_Sheet1.Cells(intCntD, 4).Text = IIf(IsDBNull(tblDonation.Rows(i)("PinCode")), "", tblDonation.Rows(i)("PinCode"))
                        spr80GD_Sheet1.Cells(intCntD, 5).Text = IIf(IsDBNull(tblDonation.Rows(i)("PAN")), "", tblDonation.Rows(i)("PAN"))
                        spr80GD_Sheet1.Cells(intCntD, 6).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationAmt")), 0, tblDonation.Rows(i)("DonationAmt")))
                        spr80GD_Sheet1.Cells(intCntD, 7).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationDeductibleAmt")), 0, tblDonation.Rows(i)("DonationDeductibleAmt")))
                        intCntD += 1
                End Select
            Next
        End If

        ' The handlers are called with Nothing for both sender and e, so they must not rely on
        ' either argument. They run in the order B, A, C, D.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)

    End Sub
End Class
