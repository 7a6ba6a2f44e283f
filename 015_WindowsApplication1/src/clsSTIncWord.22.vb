' Builds the "Income from Other Sources" part of a Syncfusion DocIO computation table. It reads
' the assessee's records for the current assessment year through GetTable and appends each line
' through AddRowWithData. STIncomeOS makes four passes, reusing one DataTable variable: the
' assessee's own entries (MinorNo 0), common expenses that are subtracted to give the chargeable
' figure, income of other persons taken from OthIncOfRelative, and each minor's income after the
' section 10(32) exemption. It relies on intAssesseeNo, strAY and blnNewTaxRegime being set before
' the call, and it overwrites StrSql as it goes. Running totals such as OtherIncome and
' TotOthIncomeSource carry results from the first pass into the chargeable and carry-forward rows.
Imports Syncfusion.DocIO.DLS

Partial Public Class clsSTIncWord
    ''' <summary>
    ''' Rows are appended in the order the code below reaches them. On a runtime error the handler
    ''' at the end logs, reports and leaves, so rows added before the error stay in the table and
    ''' the rest of the section is skipped.
    ''' </summary>
    Private Shared Sub STIncomeOS(ByRef ComputationTable As IWTable)
        ' OtherIncome is the running sum of the taxable amounts of the assessee's own entries.
        ' TotOthIncomeSource holds the race-horse result, which may be negative and is reported
        ' separately as a loss; both start at 0.
        Dim OtherIncome, TotOthIncomeSource As Double
        On Error GoTo err_Renamed
        'Other Source Income
        Dim dtOtherIncome As New DataTable
        ' Selects only the assessee's own entries (MinorNo '0') for the current year, in SrNo
        ' order, so lines print in entry order; minors' entries are read later with MinorNo<>0.
        StrSql = "SELECT * FROM OthIncome WHERE AssesseeNo='" & intAssesseeNo.ToString & "' " & _
        " and AY='" & strAY.ToString & "' " & _
        " and MinorNo='0' order by SrNo"
        dtOtherIncome = GetTable(StrSql)
        Dim TotalOthIncome, ExpectedTotIncome, OthIncTaxable As Double
        Dim SIOS, EpectedIncomeDesc, Exempt_us, Message As String
        Dim STemp As Boolean = False

        ' STemp marks the single-entry case: with exactly one entry its own line already shows the
        ' amount, so the combined Total row before the common expenses is left out.
        If CInt(dtOtherIncome.Rows.Count) = 1 Then
            STemp = True
        End If

        Dim TblAccruedinterest As DataTable
        Dim TempDRows() As DataRow
        ' Each pass of this loop prints one entry in a layout chosen by its source text and then
        ' adds its stored taxable amount to OtherIncome.
        For i1 As Integer = 0 To dtOtherIncome.Rows.Count - 1
            ' Each entry's label starts again from the bullet prefix; the NSC branch replaces it
            ' with its own heading text.
            SIOS = "• "
            ' Val of ToString turns a DBNull or empty cell into 0 and keeps only the leading
            ' numeric part of text, so a missing amount counts as zero instead of raising an
            ' error.
            TotalOthIncome = Val(dtOtherIncome.Rows(i1).Item("OthIncome").ToString)
            ExpectedTotIncome = Val(dtOtherIncome.Rows(i1).Item("OthIncExpenses").ToString)
            ' A blank expense description falls back to the generic word used in the "Less :"
            ' lines.
            If dtOtherIncome.Rows(i1).Item("OthIncExpensesDesc").ToString = "" Then
                EpectedIncomeDesc = "Expenses"
            Else
                EpectedIncomeDesc = dtOtherIncome.Rows(i1).Item("OthIncExpensesDesc").ToString
            End If
            ' OthIncTaxable is the stored net amount; the code does not recompute it from income
            ' minus expenses, it only prints, derives deductions from and sums it.
            OthIncTaxable = Val(dtOtherIncome.Rows(i1).Item("OthIncTaxable").ToString)
            ' OthIncOthInfo is free text appended to some labels; when it holds "True" or "False",
            ' the generic branches below blank it out.
            Message = dtOtherIncome.Rows(i1).Item("OthIncOthInfo").ToString()
            Exempt_us = "Exempt U/s"

            ' Picks the exemption note that is printed only in the label paths that include
            ' Exempt_us, mainly entries with nothing taxable.
            Select Case dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString
                Case "Dividend", "Dividend Income from Domestic Company u/s115BBDA"
                    ' Assessment years are compared as text, which orders correctly while they
                    ' share the "YYYY-YY" form: "2022-23" >= "2021-22" is true, so from that year
                    ' dividends get no exemption note.
                    If strAY >= "2021-22" Then
                        Exempt_us = ""
                    Else
                        Exempt_us = "Exempt u/s 10(34)"
                    End If
                Case "PPF Interest"
                    Exempt_us = "Exempt u/s 10(11)"
                Case "Income from units of UTI / Mutual Fund / Specified Co."
                    Exempt_us = "Exempt u/s 10(35)"
                Case "Income from transfer of units of the Unit Scheme, 1964", "Allowances (other than daily) received by MLA"
                    Exempt_us = "Exempt u/s 10(17)"
                Case "Sum received under a Life Insurance Policy"
                    Exempt_us = "Exempt u/s Sec10(10D)"
                Case "Income Received by Foreign Company in Indian Currency for Import of Crude Oil"
                    Exempt_us = "Exempt u/s 10(11)"
                Case Else
                    Exempt_us = ""
            End Select

            ' The source text selects one layout branch; every source not named in these tests,
            ' including the dividend and exempt ones above, goes to the final Else.
            If dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString = "Accrued Interest on NSC" Then

                ' The certificates are read per assessee and year, not per entry. Each becomes an
                ' indented line giving its accrual year, purchase amount and date, with its
                ' accrued interest as the amount.
                StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and MinorNo='0'"
                TblAccruedinterest = GetTable(StrSql)
                ' When no certificate rows exist nothing is printed for this entry, but its
                ' taxable amount is still added to OtherIncome after the branches.
                If TblAccruedinterest.Rows.Count > 0 Then
                    SIOS = dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString
                    SIOS = "• " & SIOS.ToString

                    AddRowWithData(ComputationTable, SIOS, "", "", "", False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                    For iTemp As Short = 0 To TblAccruedinterest.Rows.Count - 1
                        ' The "th year" suffix is appended to whatever YearOfAccrual holds, e.g. 3
                        ' gives "( 3th year )".
                        SIOS = "    Interest ( " & TblAccruedinterest.Rows(iTemp).Item("YearOfAccrual").ToString & "th year ) on NSC of Rs. " & TblAccruedinterest.Rows(iTemp).Item("NSCPurchaseAmt").ToString & " Purchased on " & TblAccruedinterest.Rows(iTemp).Item("NSCPurchaseDate").ToString
                        ' Placement depends on counts. A lone certificate puts its interest in the
                        ' third argument. With several, the last one, when there are other entries
                        ' too, moves its interest to the second argument and puts the entry's
                        ' taxable amount in the third as a subtotal.
                        If TblAccruedinterest.Rows.Count = 1 Then

                            AddRowWithData(ComputationTable, SIOS, "", TblAccruedinterest.Rows(iTemp).Item("NSCAccruedInt").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                        Else
                            If iTemp = TblAccruedinterest.Rows.Count - 1 And dtOtherIncome.Rows.Count > 1 Then

                                AddRowWithData(ComputationTable, SIOS, TblAccruedinterest.Rows(iTemp).Item("NSCAccruedInt").ToString, OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                            Else

                                AddRowWithData(ComputationTable, SIOS, "", TblAccruedinterest.Rows(iTemp).Item("NSCAccruedInt").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                            End If

                        End If
                    Next
                End If
            ElseIf dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString = "Dividend Income from Domestic Company u/s115BBDA" And strAY <= "2020-21" Then
                ' Applies only up to AY 2020-21. When the gross exceeds Rs. 1,000,000 the label
                ' states that cap; e.g. 1,200,000 prints with "Less exempt upto Rs. 1,000,000"
                ' beside the stored taxable amount. Otherwise the label carries the 10(34) note
                ' chosen above.
                If TotalOthIncome > 1000000 Then
                    AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString & " Rs." & TotalOthIncome.ToString & " Less exempt upto Rs. 1,000,000", "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString & " " & Message & " Rs." & TotalOthIncome.ToString & " " & Exempt_us, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

            ElseIf dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString = "Family Pension" Then
                ' Prints the gross, then a deduction derived as gross minus taxable: 90,000 gross
                ' with 75,000 taxable shows a deduction of 15,000.
                AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString, "", TotalOthIncome, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' On the last entry the deduction stands alone in the third argument. On earlier
                ' entries it moves to the second argument and the taxable amount goes in the
                ' third.
                If i1 = dtOtherIncome.Rows.Count - 1 Then
                    AddRowWithData(ComputationTable, "Less :Standard deduction u/s 57", "", TotalOthIncome - OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    AddRowWithData(ComputationTable, "Less :Standard deduction u/s 57", TotalOthIncome - OthIncTaxable, OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            ElseIf dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString = "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)" Then
                ' Uses the same gross-then-deduction layout as family pension, with the deduction
                ' again taken as gross minus the stored taxable amount.
                AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString, "", TotalOthIncome, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                If i1 = dtOtherIncome.Rows.Count - 1 Then
                    AddRowWithData(ComputationTable, "Less :deduction u/s 56(2)(viii)", "", TotalOthIncome - OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    AddRowWithData(ComputationTable, "Less :deduction u/s 56(2)(viii)", TotalOthIncome - OthIncTaxable, OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            ElseIf dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString = "Immovable property received for inadequate consideration" Then
                Dim TblImmovable As DataTable
                Dim TempImmovableTable As String
                ' Property details are read for the assessee and year without a MinorNo filter.
                ' Each property gets a heading, its stamp duty value, its purchase consideration
                ' and the stored Difference as the amount taxed.
                TempImmovableTable = "Select * from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                TblImmovable = GetTable(TempImmovableTable)
                For j1 As Short = 0 To TblImmovable.Rows.Count - 1
                    AddRowWithData(ComputationTable, "Immovable Property Received-" & TblImmovable.Rows(j1).Item("Description").ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Valuation of Stamp Duty", "", TblImmovable.Rows(j1).Item("StampDutyPaid").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Purchase Consideration", "", TblImmovable.Rows(j1).Item("PurchaseConsideration").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If TblImmovable.Rows.Count - 1 = 0 Then
                        AddRowWithData(ComputationTable, "Consideration for Tax", "", TblImmovable.Rows(j1).Item("Difference").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Consideration for Tax", "", TblImmovable.Rows(j1).Item("Difference").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                Next

                ' With more than one property, a closing row puts the entry's taxable amount in
                ' the fourth argument; a single property relies on its own Difference line.
                If TblImmovable.Rows.Count > 1 Then
                    AddRowWithData(ComputationTable, "", "", "", OthIncTaxable, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                TblImmovable.Dispose()
            ElseIf dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString = "Income from owning Race Horses" Then
                'Income from owning Race Horses
                AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString, "", TotalOthIncome, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' The race-horse result is captured before the clamp below, so a loss is kept here
                ' for the carry-forward row at the end.
                TotOthIncomeSource = OthIncTaxable
                If ExpectedTotIncome > 0 Then
                    AddRowWithData(ComputationTable, "Less : " & EpectedIncomeDesc, ExpectedTotIncome, "", "", False, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
                End If

                ' The Total shows the stored taxable amount before clamping, so a loss appears
                ' here as a negative figure.
                If i1 = dtOtherIncome.Rows.Count - 1 Then
                    AddRowWithData(ComputationTable, "Total", "", OthIncTaxable, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    AddRowWithData(ComputationTable, "Total", "", OthIncTaxable, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
                ' Clamping happens after the rows are printed. A taxable amount of -5,000 prints
                ' as -5,000 and is kept in TotOthIncomeSource, while 0 is added to OtherIncome.
                If OthIncTaxable < 0 Then
                    OthIncTaxable = 0
                End If
            Else
                ' Generic sources use one of three layouts. With expenses: gross, then "Less",
                ' then Total. With a taxable amount and no expenses: one line. With nothing
                ' taxable and no expenses: an exempt line quoting the gross and the note. An entry
                ' with expenses whose taxable and gross sum to 0 prints nothing but is still
                ' summed.
                If OthIncTaxable + TotalOthIncome <> 0 And ExpectedTotIncome <> 0 Then
                    AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString & " " & Message, TotalOthIncome, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "   Less : " & EpectedIncomeDesc, ExpectedTotIncome, "", "", True, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
                    If i1 = dtOtherIncome.Rows.Count - 1 Then
                        AddRowWithData(ComputationTable, "Total", "", OthIncTaxable, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Total", "", OthIncTaxable, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                ElseIf OthIncTaxable <> 0 And ExpectedTotIncome = 0 Then
                    ' A boolean stored as text in the info column is replaced with a blank, so
                    ' "True" or "False" does not show in this label.
                    If Message = "True" Or Message = "False" Then
                        Message = " "
                    End If

                    If i1 = dtOtherIncome.Rows.Count - 1 Then
                        AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString & " " & Message, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString & " " & Message, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If

                ElseIf OthIncTaxable = 0 And ExpectedTotIncome = 0 Then
                    ' Same blanking of a text boolean as above, here replaced by an empty string
                    ' before the exempt label is built.
                    If Message = "True" Or Message = "False" Then
                        Message = ""
                    End If
                    If i1 = dtOtherIncome.Rows.Count - 1 Then
                        AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString & " " & Message & " Rs." & TotalOthIncome.ToString & " " & Exempt_us, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, SIOS.ToString & dtOtherIncome.Rows(i1).Item("strOthIncomeSource").ToString & " " & Message & " Rs." & TotalOthIncome.ToString & " " & Exempt_us, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If
            End If

            ' The entry's taxable amount is summed here whichever branch printed it. This sum is
            ' the base for the chargeable figure below.
            OtherIncome = OtherIncome + OthIncTaxable
        Next

        Dim Expenses As Double = 0
        ' Common expenses are recorded per assessee and year, not per source, and are deducted
        ' from the combined total of all entries.
        StrSql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
        " and AY='" & strAY.ToString & "'"
        dtOtherIncome.Clear()
        dtOtherIncome = New DataTable
        dtOtherIncome = GetTable(StrSql)
        If dtOtherIncome.Rows.Count > 0 Then
            ' The combined Total appears only when there are common expenses to subtract, the sum
            ' is positive and there was more than one entry.
            If OtherIncome > 0 And STemp = False Then
                AddRowWithData(ComputationTable, "Total", "", OtherIncome, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
            End If

        End If

        ' Several expense rows are listed under one heading and closed by a Total Expenses row; a
        ' single row is printed inline with its own "Less:" prefix.
        If dtOtherIncome.Rows.Count > 1 Then
            AddRowWithData(ComputationTable, "Less: Expenses", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        End If

        For i2 As Integer = 0 To dtOtherIncome.Rows.Count - 1
            ' Expenses is summed through Val, so a DBNull amount counts as 0, matching the IIf
            ' below that prints 0 for it.
            Expenses += Val(dtOtherIncome.Rows(i2).Item("Amount").ToString)

            If dtOtherIncome.Rows.Count = 1 Then
                AddRowWithData(ComputationTable, "Less:  " & dtOtherIncome.Rows(i2).Item("ExpenseDescription").ToString, "", IIf(IsDBNull(dtOtherIncome.Rows(i2).Item("Amount")), 0, dtOtherIncome.Rows(i2).Item("Amount")), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            Else
                AddRowWithData(ComputationTable, dtOtherIncome.Rows(i2).Item("ExpenseDescription").ToString, "", IIf(IsDBNull(dtOtherIncome.Rows(i2).Item("Amount")), 0, dtOtherIncome.Rows(i2).Item("Amount")), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If
        Next
        If Expenses > 0 And dtOtherIncome.Rows.Count > 1 Then
            AddRowWithData(ComputationTable, "Total Expenses", "", Expenses, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
        End If

        ' The chargeable figure is the entry total less common expenses, put in the fourth
        ' argument; entries totalling 50,000 with expenses of 2,000 and 3,000 give 45,000. It is
        ' printed even with no entries, showing 0.
        AddRowWithData(ComputationTable, "Income chargeable under the head 'Other Sources'", "", "", OtherIncome - Expenses, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)
        ' Only a negative race-horse result prints this row. Because it was clamped out of
        ' OtherIncome, the loss is not set off against the other sources.
        If TotOthIncomeSource < 0 Then
            AddRowWithData(ComputationTable, "Loss from Owning Race Horses to be carried forward", "", TotOthIncomeSource, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
        End If


        ' The same DataTable variable is reused for each source table, and each pass replaces it
        ' with a fresh query result.
        dtOtherIncome.Clear()
        dtOtherIncome = New DataTable
        StrSql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                " and AY='" & strAY.ToString & "'"

        ' Only the first OthIncOfRelative row for the assessee and year is read below.
        dtOtherIncome = GetTable(StrSql)

        If dtOtherIncome.Rows.Count > 0 Then
            Dim IncTransferredToSpouce As Double = Val(dtOtherIncome.Rows(0).Item("SpouceIncome").ToString)
            Dim AssetTransfredToSpouce As Double = Val(dtOtherIncome.Rows(0).Item("AssetToSpouce").ToString)
            Dim AssetTransfredToSunsWife As Double = Val(dtOtherIncome.Rows(0).Item("AssetToSunsWife").ToString)

            ' When at least two of the three amounts are positive, the items are listed and closed
            ' with an "Income of Other Persons added" total. E.g. SpouceIncome 10,000,
            ' AssetToSpouce 0 and AssetToSunsWife 5,000 list 10,000, 0 and 5,000 with a total of
            ' 15,000. Otherwise only the positive items are listed and no total is printed.
            If (IncTransferredToSpouce > 0 And AssetTransfredToSpouce > 0) Or (IncTransferredToSpouce > 0 And AssetTransfredToSunsWife > 0) Or (AssetTransfredToSpouce > 0 And AssetTransfredToSunsWife > 0) Then
                Dim OtherPersonsIncome As Double = 0
                If IncTransferredToSpouce > 0 Then
                    AddRowWithData(ComputationTable, " • Income to the spouce from a concern in which the assessee has a substantial interest", "", IncTransferredToSpouce, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    OtherPersonsIncome += IncTransferredToSpouce
                End If
                ' Both paths add the same row, so in this grouped case the spouse-asset line
                ' appears even when its amount is 0, and that amount is added to the total in
                ' every case.
                If AssetTransfredToSpouce > 0 And AssetTransfredToSunsWife = 0 Then
                    AddRowWithData(ComputationTable, "• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", AssetTransfredToSpouce, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    AddRowWithData(ComputationTable, "• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", AssetTransfredToSpouce, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
                OtherPersonsIncome += AssetTransfredToSpouce

                If AssetTransfredToSunsWife > 0 Then
                    AddRowWithData(ComputationTable, "• Asset transfered to suns wife by the assessee otherwise than for adequate consideration", "", AssetTransfredToSunsWife, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    OtherPersonsIncome += AssetTransfredToSunsWife
                End If

                AddRowWithData(ComputationTable, "Income of Other Persons added", "", OtherPersonsIncome, "", True, False, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False)
            Else
                If IncTransferredToSpouce > 0 Then
                    AddRowWithData(ComputationTable, "• Income to the spouce from a concern in which the assessee has a substantial interest", "", IncTransferredToSpouce, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                If AssetTransfredToSpouce > 0 Then
                    AddRowWithData(ComputationTable, "• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", AssetTransfredToSpouce, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                If AssetTransfredToSunsWife > 0 Then
                    AddRowWithData(ComputationTable, "• Asset transfered to suns wife by the assessee otherwise than for adequate consideration", "", AssetTransfredToSunsWife, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            End If
        End If

        Dim dtPersonIncome As New DataTable
        StrSql = "SELECT * FROM OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "' AND " & _
          " AY='" & strAY.ToString & "'"
        ' OthPersonIncome supplies one row per minor, giving the name used as that minor's
        ' heading.
        dtPersonIncome = GetTable(StrSql)

        StrSql = "SELECT * FROM OthIncome WHERE AssesseeNo='" & intAssesseeNo.ToString & "' " & _
      " AND AY='" & strAY.ToString & "' AND MinorNo<>0"
        dtOtherIncome.Clear()
        dtOtherIncome = New DataTable
        ' All minors' entries are read at once and split per minor below with DataTable.Select.
        dtOtherIncome = GetTable(StrSql)
        ' TotalOthIncomeMinorAmt collects each minor's taxable amount after the exemption.
        ' TotalMinorIncomeAfterExempt is the per-minor sum the exemption is taken from.
        Dim TotalOthIncomeMinorAmt As Double = 0
        Dim TotalMinorIncomeAfterExempt As Double = 0
        For i1 As Integer = 0 To dtPersonIncome.Rows.Count - 1

            AddRowWithData(ComputationTable, "Minor's Income - " & dtPersonIncome.Rows(i1).Item("MinorName").ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ' Minors are matched by position: the Nth OthPersonIncome row takes the entries whose
            ' MinorNo is N, so that row order must follow MinorNo for each minor to get the right
            ' entries.
            TempDRows = dtOtherIncome.Select("MinorNo=" & (i1 + 1).ToString)
            TotalMinorIncomeAfterExempt = 0
            ' The per-minor total and exemption note are reset for each minor, so nothing carries
            ' over from the previous one.
            Exempt_us = ""

            For iTemp As Integer = 0 To TempDRows.Length - 1
                ' These are the same notes as for the assessee's own entries, but without the
                ' assessment-year rule for dividends and without the crude-oil case.
                Select Case TempDRows(iTemp).Item("strOthIncomeSource").ToString
                    Case "Dividend"
                        Exempt_us = "Exempt u/s 10(34)"
                    Case "PPF Interest"
                        Exempt_us = "Exempt u/s 10(11)"
                    Case "Income from units of UTI / Mutual Fund / Specified Co."
                        Exempt_us = "Exempt u/s 10(35)"
                    Case "Income from transfer of units of the Unit Scheme, 1964", "Allowances (other than daily) received by MLA"
                        Exempt_us = "Exempt u/s 10(17)"
                    Case "Sum received under a Life Insurance Policy"
                        Exempt_us = "Exempt u/s Sec10(10D)"
                    Case Else
                        Exempt_us = ""
                End Select
                TotalOthIncome = Val(TempDRows(iTemp).Item("OthIncome").ToString)
                ExpectedTotIncome = Val(TempDRows(iTemp).Item("OthIncExpenses").ToString)
                EpectedIncomeDesc = TempDRows(iTemp).Item("OthIncExpensesDesc").ToString
                OthIncTaxable = Val(TempDRows(iTemp).Item("OthIncTaxable").ToString)
                Message = TempDRows(iTemp).Item("OthIncOthInfo").ToString()

                ' Uses three layouts as for the assessee. With expenses: gross, "Less", then the
                ' net as "Other Source Income". With a positive taxable amount and no expenses:
                ' one line. With both amounts zero: an exempt line quoting the gross.
                If OthIncTaxable >= 0 And ExpectedTotIncome > 0 Then
                    AddRowWithData(ComputationTable, "• " & TempDRows(iTemp).Item("strOthIncomeSource").ToString & " " & Message, "", TotalOthIncome, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Less :Expenses " & EpectedIncomeDesc, ExpectedTotIncome, "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                    If (TempDRows.Length - 1 = iTemp) And iTemp >= 1 Then
                        AddRowWithData(ComputationTable, "Other Source Income", "", OthIncTaxable, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Other Source Income", "", OthIncTaxable, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                        TotalMinorIncomeAfterExempt += OthIncTaxable

                    End If

                ElseIf OthIncTaxable > 0 And ExpectedTotIncome = 0 Then
                    ' Taxable amounts are accumulated per minor for the exemption. On the last of
                    ' several entries, a subtotal row puts the running sum in the fourth argument.
                    TotalMinorIncomeAfterExempt += OthIncTaxable
                    If (TempDRows.Length - 1 = iTemp) And iTemp > 0 Then
                        AddRowWithData(ComputationTable, "• " & TempDRows(iTemp).Item("strOthIncomeSource").ToString & " " & Message, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(ComputationTable, "", "", "", TotalMinorIncomeAfterExempt, False, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "• " & TempDRows(iTemp).Item("strOthIncomeSource").ToString & " " & Message, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                ElseIf OthIncTaxable = 0 And ExpectedTotIncome = 0 Then

                    If (TempDRows.Length - 1 = iTemp) Then
                        AddRowWithData(ComputationTable, "• " & TempDRows(iTemp).Item("strOthIncomeSource").ToString & " Rs." & TotalOthIncome.ToString & " " & Exempt_us, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "• " & TempDRows(iTemp).Item("strOthIncomeSource").ToString & " Rs." & TotalOthIncome.ToString & " " & Exempt_us, "", OthIncTaxable, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If

                    TotalMinorIncomeAfterExempt += OthIncTaxable

                End If
            Next

            ' The exemption is taken only when the minor's total is positive. The allowance is
            ' 1,500 per minor, or 0 under the new regime from AY 2021-22, where the text
            ' comparison works as explained above.
            If TotalMinorIncomeAfterExempt > 0 Then
                Dim ExemptReducedAmt As Double = 0
                If blnNewTaxRegime And strAY >= "2021-22" Then
                    ExemptReducedAmt = 0
                Else
                    ExemptReducedAmt = 1500
                End If
                ' With one minor, the running total across minors equals that minor's figure and
                ' is shown directly. With several, each minor shows its own figure and a grand
                ' total follows after the loop.
                If dtPersonIncome.Rows.Count - 1 = 0 Then
                    ' The deduction is the smaller of the total and the allowance, and the
                    ' remainder is taxable: a total of 2,000 gives 1,500 off and 500 taxable,
                    ' while 1,000 gives 1,000 off and 0 taxable.
                    AddRowWithData(ComputationTable, "Less : Exempt u/s 10(32)", "", IIf(TotalMinorIncomeAfterExempt > ExemptReducedAmt, ExemptReducedAmt, TotalMinorIncomeAfterExempt), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    OthIncTaxable = IIf(TotalMinorIncomeAfterExempt > ExemptReducedAmt, TotalMinorIncomeAfterExempt - ExemptReducedAmt, 0)
                    TotalOthIncomeMinorAmt += OthIncTaxable
                    AddRowWithData(ComputationTable, "Other Source Income", "", TotalOthIncomeMinorAmt, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    AddRowWithData(ComputationTable, "Less : Exempt u/s 10(32)", "", IIf(TotalMinorIncomeAfterExempt > ExemptReducedAmt, ExemptReducedAmt, TotalMinorIncomeAfterExempt), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    OthIncTaxable = IIf(TotalMinorIncomeAfterExempt > ExemptReducedAmt, TotalMinorIncomeAfterExempt - ExemptReducedAmt, 0)
                    AddRowWithData(ComputationTable, "Other Source Income", "", OthIncTaxable, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                    TotalOthIncomeMinorAmt += OthIncTaxable
                End If

            End If
        Next
        ' The grand "Income of Other Persons added" row appears only with more than one minor and
        ' a nonzero total, since a single minor's figure is already shown above.
        If TotalOthIncomeMinorAmt <> 0 And dtPersonIncome.Rows.Count - 1 > 0 Then
            AddRowWithData(ComputationTable, "Income of Other Persons added", "", TotalOthIncomeMinorAmt, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
        End If

exit_Renamed:
        Exit Sub
err_Renamed:
        ' Logs the failure under this method's name and reports it, then resumes at the exit label
        ' so the caller continues with the rows already added.
        ClsError.LogError("clsSTIncWord - STIncomeOS()")
        ClsError.ReportErrors()
        Resume exit_Renamed
    End Sub
End Class
