' Loads one assessee's saved donations and special-rate income for the year held in intAssesseeNo
' and strAY into the form's spreadsheet grids. FillDonations reads the Donation table, sends each
' row to one of four grids according to its strDonation category, and then calls each of those
' grids' Change handlers. FillScheduleSI_SPI builds the special-rate schedule grid from
' TaxLTCGDetails and TaxDetailsOther and then calls that grid's Change handler. Some of its
' amounts are read from sprSetoffBfLosses, so that grid must be filled before it runs. Both
' methods use form-level state: the assessee number, the assessment year, the shared strsql string
' and Connect.GetTable.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts each donation row at the next free row of the grid that matches its category. flag1 to
    ''' flag4 are separate next-row counters for the four grids, and all start at 0. Rows are
    ''' written from the top without clearing the grid first, so a grid that already held more rows
    ''' keeps the extra rows below the new data.
    ''' </summary>
    Private Sub FillDonations()
        Dim dttemp As New DataTable
        Dim i As Integer
        Dim flag1 As Integer = 0
        Dim flag2 As Integer = 0
        Dim flag3 As Integer = 0
        Dim flag4 As Integer = 0
        ' AssesseeNo is compared as an unquoted number and AY as quoted text. Connect.GetTable
        ' returns the matching rows as a DataTable.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttemp = Connect.GetTable(strsql)
        If dttemp.Rows.Count > 0 Then
            Dim s As String
            For i = 0 To dttemp.Rows.Count - 1
                ' A null category becomes the empty string, which the first Case lists, so
                ' donations with no category go to the first grid. A category that matches no Case
                ' is skipped, and no counter moves.
                s = IIf(IsDBNull(dttemp.Rows(i)("strDonation")), "", dttemp.Rows(i)("strDonation"))
                Select Case s
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony",
                         "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling",
                         "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' The sheet grows by one row only when the counter has reached its current
                        ' RowCount, so existing rows are reused first. Example: with RowCount 3,
                        ' the fourth matching donation (flag1 = 3) adds row 3.
                        If flag1 >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1
                        spr80GA_Sheet1.Cells(flag1, 0).Text = dttemp.Rows(i)("DonationFor").ToString
                        spr80GA_Sheet1.Cells(flag1, 1).Text = dttemp.Rows(i)("Address1").ToString
                        spr80GA_Sheet1.Cells(flag1, 2).Text = dttemp.Rows(i)("City").ToString
                        spr80GA_Sheet1.Cells(flag1, 3).Text = dttemp.Rows(i)("State").ToString
                        spr80GA_Sheet1.Cells(flag1, 4).Text = dttemp.Rows(i)("PinCode").ToString
                        spr80GA_Sheet1.Cells(flag1, 5).Text = dttemp.Rows(i)("PAN").ToString
                        ' Amounts pass through Val, so a null value (whose ToString is empty)
                        ' becomes 0 and text such as "1500abc" becomes 1500. They are stored
                        ' through Value rather than Text, so the cells hold numbers.
                        spr80GA_Sheet1.Cells(flag1, 6).Value = Val(dttemp.Rows(i)("DonationAmt").ToString)
                        spr80GA_Sheet1.Cells(flag1, 7).Value = Val(dttemp.Rows(i)("DonationDeductibleAmt").ToString)
                        flag1 = flag1 + 1
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If flag2 >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1
                        spr80GB_Sheet1.Cells(flag2, 0).Text = dttemp.Rows(i)("DonationFor").ToString
                        spr80GB_Sheet1.Cells(flag2, 1).Text = dttemp.Rows(i)("Address1").ToString
                        spr80GB_Sheet1.Cells(flag2, 2).Text = dttemp.Rows(i)("City").ToString
                        spr80GB_Sheet1.Cells(flag2, 3).Text = dttemp.Rows(i)("State").ToString
                        spr80GB_Sheet1.Cells(flag2, 4).Text = dttemp.Rows(i)("PinCode").ToString
                        spr80GB_Sheet1.Cells(flag2, 5).Text = dttemp.Rows(i)("PAN").ToString
                        spr80GB_Sheet1.Cells(flag2, 6).Value = Val(dttemp.Rows(i)("DonationAmt").ToString)
                        spr80GB_Sheet1.Cells(flag2, 7).Value = Val(dttemp.Rows(i)("DonationDeductibleAmt").ToString)
                        flag2 = flag2 + 1
                    Case "Donations deductible 100% of Qualifying amount"
                        If flag3 >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1
                        spr80GC_Sheet1.Cells(flag3, 0).Text = dttemp.Rows(i)("DonationFor").ToString
                        spr80GC_Sheet1.Cells(flag3, 1).Text = dttemp.Rows(i)("Address1").ToString
                        spr80GC_Sheet1.Cells(flag3, 2).Text = dttemp.Rows(i)("City").ToString
                        spr80GC_Sheet1.Cells(flag3, 3).Text = dttemp.Rows(i)("State").ToString
                        spr80GC_Sheet1.Cells(flag3, 4).Text = dttemp.Rows(i)("PinCode").ToString
                        spr80GC_Sheet1.Cells(flag3, 5).Text = dttemp.Rows(i)("PAN").ToString
                        spr80GC_Sheet1.Cells(flag3, 6).Value = Val(dttemp.Rows(i)("DonationAmt").ToString)
                        spr80GC_Sheet1.Cells(flag3, 7).Value = Val(dttemp.Rows(i)("DonationDeductibleAmt").ToString)
                        flag3 = flag3 + 1
                    Case "Donations deductible 50% of Qualifying amount"
                        If flag4 >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1
                        spr80GD_Sheet1.Cells(flag4, 0).Text = dttemp.Rows(i)("DonationFor").ToString
                        spr80GD_Sheet1.Cells(flag4, 1).Text = dttemp.Rows(i)("Address1").ToString
                        spr80GD_Sheet1.Cells(flag4, 2).Text = dttemp.Rows(i)("City").ToString
                        spr80GD_Sheet1.Cells(flag4, 3).Text = dttemp.Rows(i)("State").ToString
                        spr80GD_Sheet1.Cells(flag4, 4).Text = dttemp.Rows(i)("PinCode").ToString
                        spr80GD_Sheet1.Cells(flag4, 5).Text = dttemp.Rows(i)("PAN").ToString
                        spr80GD_Sheet1.Cells(flag4, 6).Value = Val(dttemp.Rows(i)("DonationAmt").ToString)
                        spr80GD_Sheet1.Cells(flag4, 7).Value = Val(dttemp.Rows(i)("DonationDeductibleAmt").ToString)
                        flag4 = flag4 + 1
                End Select
            Next
        End If
        ' Each handler is called directly with Nothing for sender and event arguments after all
        ' rows are placed. This makes whatever the handler derives from its cells run once per
        ' grid, even when no donations were found, so each handler must accept Nothing arguments.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Writes rows by index j into sprIncChargebleIT3_Sheet1 without growing the sheet, so it must
    ''' already have enough rows for the two fixed rows plus every matched entry. Column 0 holds the
    ''' label, 1 the rate, 2 the amount and 3 the rounded tax. For the capital-gains rows, column 4
    ''' holds the figure the tax was computed from.
    ''' </summary>
    Private Sub FillScheduleSI_SPI()
        Dim d, e As Double
        ' Any runtime error jumps to err1. Cells written before the failure stay in the grid, and
        ' the final Change call is skipped.
        On Error GoTo err1
        strsql = "select Desctiption,LTCG from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        Dim j As Short
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                ' Only descriptions that are exactly "LTCG10" or "LTCG20" are used, and if several
                ' rows share one, the last row wins. d and e stay 0 when their row is absent.
                If dt1.Rows(intM)("Desctiption").ToString = "LTCG10" Then
                    d = Val(dt1.Rows(intM)("LTCG").ToString)
                ElseIf dt1.Rows(intM)("Desctiption").ToString = "LTCG20" Then
                    e = Val(dt1.Rows(intM)("LTCG").ToString)
                End If
            Next
        End If
        j = 0
        ' Only the label depends on residential status; the rate, amount and tax are filled the
        ' same way in both cases.
        If cboResStatus.Text = "Non-Resident" Then
            sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "112(1)(c)(iii)(Long term capital gains on transfer of unlisted securities in the case of non-residents)"
        Else
            sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
        End If

        sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.1
        ' The amount column is copied from row 5, column 3 of the set-off grid, whereas the tax
        ' below is computed from d, the value read above.
        sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value)
        ' When d is 0 or negative, columns 3 and 4 keep whatever they held before and are not
        ' cleared. Example: d = 250000 gives Math.Round(25000) = 25000. Math.Round without a mode
        ' rounds exact halves to the nearest even number.
        If d > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(d * 0.1)
            sprIncChargebleIT3_Sheet1.Cells(j, 4).Text = d
        End If
        ' The two capital-gains rows always take rows 0 and 1, so the entries from TaxDetailsOther
        ' start at row 2.
        j += 1

        sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "112 (LTCG on others)"

        sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.2
        ' Same pattern as the first row, but the amount comes from row 6 of the set-off grid and
        ' the tax from e at 20%. Example: e = 40000 gives 8000.
        sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value)
        If e > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(e * 0.2)
            sprIncChargebleIT3_Sheet1.Cells(j, 4).Text = e
        End If
        j += 1
        strsql = "select Description,Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM)("Description").ToString
                    ' This row takes a grid row whenever the description appears, even with zero
                    ' tax, while every later case takes a row only when Tax is positive. Its
                    ' amount comes from the set-off grid (row 2, column 3), but its tax comes from
                    ' this row's Income. Example: Income 100000 gives 15000.
                    Case "STCG Taxable@15%"
                        sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "111A (STCG on shares where STT paid)"

                        sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.15
                        sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value)
                        If Val(dt1.Rows(intM)("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.15)
                            sprIncChargebleIT3_Sheet1.Cells(j, 4).Text = Val(dt1.Rows(intM)("Income").ToString)
                        End If
                        j += 1
                    Case "Winning Receipts"
                        ' Each of the remaining cases uses Tax > 0 only as a switch and computes
                        ' the shown tax from Income times its own rate. Example: Income 50000 at
                        ' 0.3 gives 15000. These rows leave column 4 unset.
                        If Val(dt1.Rows(intM)("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                            sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.3
                            sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.3)
                            j += 1
                        End If
                    Case "Dividend u/s 115BBDA"
                        If Val(dt1.Rows(intM)("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "115BBDA -Dividend income from domestic company"
                            sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.1
                            sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.1)
                            j += 1
                        End If
                    Case "Deemed Income u/s 115BBE"
                        If Val(dt1.Rows(intM)("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
                            ' The same pattern at a 0.6 rate. Example: Income 20000 gives 12000.
                            sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.6
                            sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.6)
                            j += 1
                        End If
                    Case "Income u/s 115BBF"
                        If Val(dt1.Rows(intM)("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "115BBF -Tax on income from patent"
                            sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.1
                            sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.1)
                            j += 1
                        End If
                    Case "Carbon Credits u/s 115BBG"
                        If Val(dt1.Rows(intM)("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "115BBG -Tax on income from transfer of carbon credits"
                            sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.1
                            sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.1)
                            j += 1
                        End If
                    Case "Investment Income u/s 115E(a)"
                        If Val(dt1.Rows(intM)("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = "115E(a) - Investment income"
                            sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = 0.2
                            sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.2)
                            j += 1
                        End If
                End Select
            Next

        End If
        ' The handler is called directly with Nothing arguments so that it runs over the finished
        ' rows. It runs only when no error occurred.
        sprIncChargebleIT3_Change(Nothing, Nothing)
exit1:
        Exit Sub
err1:
        ' The logged text is this fixed string. Resume exit1 clears the error and leaves through
        ' Exit Sub, so the caller receives no exception.
        ClsError.LogError("frmITR3 - FillScheduleSI")
        ClsError.ReportErrors()
        Resume exit1
    End Sub
End Class
