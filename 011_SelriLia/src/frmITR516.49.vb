' Loads an assessee's saved deduction and donation records from the database into the form's
' spreadsheet grids for the selected assessment year. Both methods build a query from the
' form-level intAssesseeNo and strAY, fetch a DataTable through Connect.GetTable, route each
' record to one grid by a text key, and then call the grids' change handlers directly so they run
' on the loaded data. Each grid has its own write counter starting at row 0, and a grid gains one
' row only when its counter reaches the current row count, so rows are never removed. Both methods
' overwrite the shared strsql field.
Partial Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits BussAdjDetails rows between the 10A and 10AA grids by SectionName, writing
    ''' Description into column 0 and Amount into column 1; rows with any other section name are
    ''' ignored.
    ''' </summary>
    Private Sub FillScheduleDeductions()
        Dim i As Integer
        Dim intRow10A As Integer = 0
        Dim intRow10AA As Integer = 0
        Dim dt As New DataTable
        ' Single quotes in strAY are doubled so the year stays inside one quoted literal, e.g. O'X
        ' becomes 'O''X'; the assessee number is an integer and goes in unquoted.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("SectionName").ToString = "10A" Then
                    ' Rows are written top down from 0, so on a sheet of 3 rows the fourth 10A
                    ' record finds intRow10A = 3 and adds a fourth row before writing; rows below
                    ' the last one written keep whatever they already held.
                    If intRow10A >= sprSch10A_Sheet1.RowCount Then sprSch10A_Sheet1.RowCount += 1
                    sprSch10A_Sheet1.Cells(intRow10A, 0).Text = IIf(IsDBNull(dt.Rows(i)("Description")), "", dt.Rows(i)("Description"))
                    ' A null Amount becomes empty text, which Val turns into 0; otherwise Val
                    ' reads the value's leading numeric part, so 1500.5 shows as 1500.5.
                    sprSch10A_Sheet1.Cells(intRow10A, 1).Text = Val(IIf(IsDBNull(dt.Rows(i)("Amount")), "", dt.Rows(i)("Amount")))
                    intRow10A += 1
                ElseIf dt.Rows(i)("SectionName").ToString = "10AA" Then
                    If intRow10AA >= sprSch10AA_Sheet1.RowCount Then sprSch10AA_Sheet1.RowCount += 1
                    sprSch10AA_Sheet1.Cells(intRow10AA, 0).Text = IIf(IsDBNull(dt.Rows(i)("Description")), "", dt.Rows(i)("Description"))
                    sprSch10AA_Sheet1.Cells(intRow10AA, 1).Text = Val(IIf(IsDBNull(dt.Rows(i)("Amount")), "", dt.Rows(i)("Amount")))
                    intRow10AA += 1
                End If
            Next
        End If
        ' Both change handlers are invoked directly after every row is written, each with a
        ' ChangeEventArgs for cell 0,0 of a new SpreadView wrapping its control, so they run once
        ' over the finished contents of both grids.
        sprSch10A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))
    End Sub
    ''' <summary>
    ''' Sorts Donation rows into four grids by the exact donation name in strDonation, filling the
    ''' same eight columns in each: donee, address, city, state, PIN code, PAN, donation amount and
    ''' deductible amount.
    ''' </summary>
    Private Sub FillDonations()
        Dim i As Integer
        Dim dt As New DataTable
        Dim introw80GA As Integer = 0
        Dim introw80GB As Integer = 0
        Dim introw80GC As Integer = 0
        Dim introw80GD As Integer = 0
        Dim strDon As String

        ' Same quoting and assessee/year filter as the deductions query, against the Donation
        ' table.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt = Connect.GetTable(strsql)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' A null donation name is turned into text before matching, so Select Case never
                ' compares a DBNull.
                strDon = IIf(IsDBNull(dt.Rows(i)("strDonation")), "", dt.Rows(i)("strDonation"))

                ' Names are matched against fixed lists; a record whose name appears in none of
                ' the cases is skipped and shows up in no grid.
                Select Case strDon
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", _
                        "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", _
                        "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", _
                        "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", _
                        "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", _
                        "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", _
                         "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", _
                         "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", _
                         "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' Each grid keeps its own counter, so records for other grids leave no
                        ' gaps here; with two 80GA matches and one 80GB match, 80GA fills rows 0
                        ' and 1 and 80GB fills row 0.
                        If introw80GA >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1
                        spr80GA_Sheet1.Cells(introw80GA, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                        spr80GA_Sheet1.Cells(introw80GA, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                        spr80GA_Sheet1.Cells(introw80GA, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                        spr80GA_Sheet1.Cells(introw80GA, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                        spr80GA_Sheet1.Cells(introw80GA, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                        spr80GA_Sheet1.Cells(introw80GA, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                        ' Amounts are stored as numeric Value rather than Text, with a null amount
                        ' becoming 0 before Val.
                        spr80GA_Sheet1.Cells(introw80GA, 6).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationAmt")), 0, dt.Rows(i)("DonationAmt")))
                        spr80GA_Sheet1.Cells(introw80GA, 7).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationDeductibleAmt")), 0, dt.Rows(i)("DonationDeductibleAmt")))
                        introw80GA += 1
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If introw80GB >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1
                        spr80GB_Sheet1.Cells(introw80GB, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                        spr80GB_Sheet1.Cells(introw80GB, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                        spr80GB_Sheet1.Cells(introw80GB, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                        spr80GB_Sheet1.Cells(introw80GB, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                        spr80GB_Sheet1.Cells(introw80GB, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                        spr80GB_Sheet1.Cells(introw80GB, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                        spr80GB_Sheet1.Cells(introw80GB, 6).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationAmt")), 0, dt.Rows(i)("DonationAmt")))
                        spr80GB_Sheet1.Cells(introw80GB, 7).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationDeductibleAmt")), 0, dt.Rows(i)("DonationDeductibleAmt")))
                        introw80GB += 1
                    Case "Donations deductible 100% of Qualifying amount"
                        If introw80GC >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1
                        spr80GC_Sheet1.Cells(introw80GC, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                        spr80GC_Sheet1.Cells(introw80GC, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                        spr80GC_Sheet1.Cells(introw80GC, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                        spr80GC_Sheet1.Cells(introw80GC, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                        spr80GC_Sheet1.Cells(introw80GC, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                        spr80GC_Sheet1.Cells(introw80GC, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                        spr80GC_Sheet1.Cells(introw80GC, 6).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationAmt")), 0, dt.Rows(i)("DonationAmt")))
                        spr80GC_Sheet1.Cells(introw80GC, 7).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationDeductibleAmt")), 0, dt.Rows(i)("DonationDeductibleAmt")))
                        introw80GC += 1
                    Case "Donations deductible 50% of Qualifying amount"
                        If introw80GD >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1
                        spr80GD_Sheet1.Cells(introw80GD, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                        spr80GD_Sheet1.Cells(introw80GD, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                        spr80GD_Sheet1.Cells(introw80GD, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                        spr80GD_Sheet1.Cells(introw80GD, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                        spr80GD_Sheet1.Cells(introw80GD, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                        spr80GD_Sheet1.Cells(introw80GD, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                        spr80GD_Sheet1.Cells(introw80GD, 6).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationAmt")), 0, dt.Rows(i)("DonationAmt")))
                        spr80GD_Sheet1.Cells(introw80GD, 7).Value = Val(IIf(IsDBNull(dt.Rows(i)("DonationDeductibleAmt")), 0, dt.Rows(i)("DonationDeductibleAmt")))
                        introw80GD += 1
                End Select
            Next
        End If

        ' The four handlers run only after every record is placed, so each sees its grid's final
        ' rows; they receive Nothing for both sender and e, so they must not use either argument.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)

    End Sub

End Class
