' Builds section 5 of an assessee's report for one assessment year, income from other sources. It
' clears that section's stored rows, reads the assessee's own other-income rows and the expense,
' relative and minor tables, and writes formatted rows through AddRow. Each income row is laid out
' by its source name and by its amount, expenses and taxable figure. Running totals split the
' taxable figure into savings interest, deposit interest, exempt and other buckets. Common
' expenses are subtracted to give the chargeable figure, followed by relatives' and minors'
' income. All inputs come from shared fields, and dtReport is written back by UpdateDataSet at the
' end.
Partial Public Class clsSTIncome


    ''' <summary>
    ''' Takes no parameters. Every query filters on the shared intAssesseeNo and strAY, so both must
    ''' be set before the call.
    ''' </summary>
    Private Shared Sub STIncomeOS()
        ' Accumulates the taxable figure of every own-income row. Race-horse losses are clamped to
        ' zero before they reach it.
        Dim Total As Double = 0D
        ' Keeps the race-horse taxable figure before clamping, so a loss can still be reported
        ' after the chargeable line. With several race-horse rows, the last one wins.
        Dim NewAllowed As Double = 0D
        ' These four bucket totals feed only the optional summary block shown when ChkOSSOI is
        ' "Yes".
        Dim BankSavingIntTot As Double = 0D
        Dim BankFDRIntTot As Double = 0D
        Dim ExemptedIncTot As Double = 0D
        Dim OtherIncTot As Double = 0D

        Dim dt As DataTable
        dt = New DataTable
        Sec = 5
        ' The delete must run before dtReport is reloaded, otherwise rows from an earlier run of
        ' this section would be loaded and written back again.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 5 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)
        Dim Str As String
        Dim StrReport As String
        Dim Amount As Double
        Dim Expenses As Double
        Dim ExpensesDesc As String
        Dim Allowedded As Double
        Dim Remark As String
        Dim Exemption As String
        StrReport = "SELECT * FROM " & strReportTable & " WHERE Sec = 5 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        ' After the delete this query returns no section 5 rows for this assessee and year, so
        ' dtReport starts empty of them.
        dtReport = GetTable(StrReport)

        ' MinorNo '0' limits the loop to the assessee's own income; rows with another MinorNo are
        ' handled in the minors block at the end.
        StrSql = "SELECT * FROM OthIncome WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0' order by SrNo"
        dt = GetTable(StrSql)
        ' Only exactly one row sets this. Zero or several rows leave it False, which allows the
        ' subtotal row before common expenses.
        Dim blnOne As Boolean = False
        If dt.Rows.Count = 1 Then
            blnOne = True
        End If
        For I As Integer = 0 To dt.Rows.Count - 1
            Str = "• "
            ' Val returns 0 for blank or non-numeric text, so missing figures count as zero in
            ' every sum below.
            Amount = Val(dt.Rows(I)("OthIncome").ToString)
            Expenses = Val(dt.Rows(I)("OthIncExpenses").ToString)
            ' A blank expense description falls back to the word "Expenses" for the "Less :" rows.
            ExpensesDesc = IIf(dt.Rows(I)("OthIncExpensesDesc").ToString = "", "Expenses", dt.Rows(I)("OthIncExpensesDesc").ToString)
            Allowedded = Val(dt.Rows(I)("OthIncTaxable").ToString)
            Remark = dt.Rows(I)("OthIncOthInfo").ToString
            Exemption = "Exempt U/s"
            Select Case dt.Rows(I)("strOthIncomeSource").ToString
                Case "Dividend Income from Domestic Company u/s115BBDA", "Dividend"
                    ' AY values are compared as text. For the "YYYY-YY" form, text order matches
                    ' year order, so "2020-21" gets the 10(34) label and "2021-22" gets none.
                    If strAY < "2021-22" Then
                        Exemption = "Exempt u/s 10(34)"
                    Else
                        Exemption = ""
                    End If
                Case "PPF Interest"
                    Exemption = "Exempt u/s 10(11)"
                Case "Income from units of UTI / Mutual Fund / Specified Co."
                    Exemption = "Exempt u/s 10(35)"
                Case "Income from transfer of units of the Unit Scheme, 1964", "Allowances (other than daily) received by MLA"
                    Exemption = "Exempt u/s 10(17)"
                Case "Sum received under a Life Insurance Policy"
                    Exemption = "Exempt u/s Sec10(10D)"
                Case "Income Received by Foreign Company in Indian Currency for Import of Crude Oil"
                    Exemption = "Exempt u/s 10(11)"
                Case Else
                    Exemption = ""
            End Select

            ' Accrued NSC interest is itemised from AINSC. If that table has no rows, nothing is
            ' printed for this income row, but its taxable figure still reaches the totals below.
            If dt.Rows(I)("strOthIncomeSource").ToString = "Accrued Interest on NSC" Then
                Dim dt1 As DataTable
                StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and MinorNo='0'"
                dt1 = GetTable(StrSql)
                If dt1.Rows.Count > 0 Then
                    Str = dt.Rows(I)("strOthIncomeSource").ToString()
                    Str = "• " & Str.ToString
                    AddRow(Str, "", "", "", "", "", "", "")
                    For II As Int16 = 0 To dt1.Rows.Count - 1
                        Str = "    Interest ( " & dt1.Rows(II)("YearOfAccrual").ToString & "th year ) on NSC of Rs. " & dt1.Rows(II)("NSCPurchaseAmt").ToString & " Purchased on " & dt1.Rows(II)("NSCPurchaseDate").ToString
                        ' A single NSC entry puts its accrued interest in the third position. With
                        ' several entries, each goes in the second position.
                        If dt1.Rows.Count = 1 Then
                            AddRow(Str, "", dt1.Rows(II)("NSCAccruedInt").ToString, "", "", Line, "", "")
                        Else
                            ' The last NSC entry also carries this row's taxable figure, but only
                            ' when more than one own-income row exists.
                            If II = dt1.Rows.Count - 1 And dt.Rows.Count > 1 Then
                                AddRow(Str, dt1.Rows(II)("NSCAccruedInt").ToString, Allowedded, "", Line, "", "", "")
                            Else
                                AddRow(Str, dt1.Rows(II)("NSCAccruedInt").ToString, "", "", "", "", "", "")
                            End If
                        End If
                    Next
                End If
            ElseIf dt.Rows(I)("strOthIncomeSource").ToString = "Dividend Income from Domestic Company u/s115BBDA" And strAY <= "2020-21" Then
                ' Reached only for the 115BBDA dividend source in AY 2020-21 or earlier. An amount
                ' of 1500000, for example, prints the fixed "Less exempt upto" wording instead of
                ' the remark and exemption label.
                If Amount > 1000001 Then
                    AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString & " Rs." & Amount.ToString & " Less exempt upto Rs. 1,000,000", "", Allowedded, "", "", "", "", "")
                Else
                    AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString & " " & Remark & " Rs." & Amount.ToString & " " & Exemption, "", Allowedded, "", "", "", "", "")
                End If

            ElseIf dt.Rows(I)("strOthIncomeSource").ToString = "Family Pension" Then
                ' Family pension shows the gross amount, then the deduction as Amount minus
                ' Allowedded. For example, 30000 gross with 15000 taxable prints a deduction of
                ' 15000.
                AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString, Amount, "", "", "", "", "", "")
                ' The last row of the list omits the taxable figure here. Other rows repeat it in
                ' the third position.
                If I = dt.Rows.Count - 1 Then
                    AddRow("   Less :Standard deduction u/s 57", Amount - Allowedded, "", "", Line, "", "", "")
                Else
                    AddRow("   Less :Standard deduction u/s 57", Amount - Allowedded, Allowedded, "", Line, "", "", "")
                End If

            ElseIf dt.Rows(I)("strOthIncomeSource").ToString = "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)" Then
                ' Uses the same gross-then-deduction layout as family pension, with the deduction
                ' again taken as Amount minus Allowedded.
                AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString, Amount, "", "", "", "", "", "")
                If I = dt.Rows.Count - 1 Then
                    AddRow("   Less :deduction u/s 56(2)(viii)", Amount - Allowedded, "", "", Line, "", "", "")
                Else
                    AddRow("   Less :deduction u/s 56(2)(viii)", Amount - Allowedded, Allowedded, "", Line, "", "", "")
                End If
            ElseIf dt.Rows(I)("strOthIncomeSource").ToString = "Immovable property received for inadequate consideration" Then
                Dim dt2 As DataTable
                Dim strsql2 As String
                ' This query is not filtered by MinorNo. It runs once for each OthIncome row with
                ' this source.
                strsql2 = "Select * from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dt2 = GetTable(strsql2)
                For iI As Int16 = 0 To dt2.Rows.Count - 1
                    AddRow("Immovable Property Received-" & dt2.Rows(iI)("Description").ToString, "", "", "", "", "", "", "")
                    AddRow("   Valuation of Stamp Duty", dt2.Rows(iI)("StampDutyPaid").ToString, "", "", "", "", "", "")
                    AddRow("   Purchase Consideration", dt2.Rows(iI)("PurchaseConsideration").ToString, "", "", 1, "", "", "")
                    ' A single property puts its Difference directly in the third position.
                    ' Several properties list each in the second position and add a closing row
                    ' with Allowedded.
                    If dt2.Rows.Count - 1 = 0 Then
                        AddRow("   Consideration for Tax", "", dt2.Rows(iI)("Difference").ToString, "", "", "", "", "")
                    Else
                        AddRow("   Consideration for Tax", dt2.Rows(iI)("Difference").ToString, "", "", "", "", "", "")
                    End If
                Next
                If dt2.Rows.Count > 1 Then
                    AddRow("", "", Allowedded, "", "", "", "", "")
                End If
                dt2.Dispose()

            ElseIf dt.Rows(I)("strOthIncomeSource").ToString = "Income from owning Race Horses" Then
                ' Race-horse income shows the gross amount, the expenses when they are positive,
                ' and then the taxable figure.
                AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString, Amount, "", "", "", "", "", "")
                NewAllowed = Allowedded
                If Expenses > 0 Then
                    AddRow("   Less : " & ExpensesDesc, Expenses, "", "", Line, "", "", "")
                End If
                If I = dt.Rows.Count - 1 Then
                    AddRow("", "", Allowedded, "", "", Line, "", "")
                Else
                    AddRow("", "", Allowedded, "", "", "", "", "")
                End If
                ' Clamping happens after display and after NewAllowed is saved. A loss of -5000
                ' therefore prints as -5000 but adds 0 to Total and to the buckets.
                If Allowedded < 0 Then
                    Allowedded = 0
                End If
            ElseIf Allowedded + Amount <> 0 And Expenses <> 0 Then
                ' Covers any other source with expenses, as long as Amount plus Allowedded is
                ' nonzero. A row matching none of the branches prints nothing but still feeds the
                ' totals.
                AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString & " " & Remark, Amount, "", "", "", "", "", "")
                AddRow("   Less : " & ExpensesDesc, Expenses, "", "", Line, "", "", "")
                If I = dt.Rows.Count - 1 Then
                    AddRow("", "", Allowedded, "", "", Line, "", "")
                Else
                    AddRow("", "", Allowedded, "", "", "", "", "")
                End If
            ElseIf Allowedded <> 0 And Expenses = 0 Then
                ' The info column can hold "True" or "False" text. That text is blanked so it does
                ' not appear beside the source name.
                If Remark = "True" Or Remark = "False" Then
                    Remark = " "
                End If
                If I = dt.Rows.Count - 1 Then
                    AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString & " " & Remark, "", Allowedded, "", "", Line, "", "")
                Else
                    AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString & " " & Remark, "", Allowedded, "", "", "", "", "")
                End If
            ElseIf Allowedded = 0 And Expenses = 0 Then
                ' In this branch the boolean text is blanked to an empty string rather than a
                ' space.
                If Remark = "True" Or Remark = "False" Then
                    Remark = ""
                End If
                If I = dt.Rows.Count - 1 Then
                    ' With nothing taxable and no expenses, the amount and its exemption label go
                    ' into the description, and the taxable position shows 0.
                    AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString & " " & Remark & " Rs." & Amount.ToString & " " & Exemption & " " & dt.Rows(I)("OthIncExpensesDesc").ToString, "", Allowedded, "", "", Line, "", "")
                Else
                    AddRow(Str.ToString & dt.Rows(I)("strOthIncomeSource").ToString & " " & Remark & " Rs." & Amount.ToString & " " & Exemption & " " & dt.Rows(I)("OthIncExpensesDesc").ToString, "", Allowedded, "", "", "", "", "")
                End If


            End If
            ' Bucket selection depends on the source name only. Savings and deposit interest add
            ' the taxable figure whether or not an exemption label was set.
            If dt.Rows(I)("strOthIncomeSource").ToString = "Bank Saving A/c Interest" Then
                BankSavingIntTot += Allowedded
            ElseIf dt.Rows(I)("strOthIncomeSource").ToString = "Bank FDR Interest" Then
                BankFDRIntTot += Allowedded
            ElseIf Exemption <> "" Or Remark.Contains("Exempt") Or dt.Rows(I)("strOthIncomeSource").ToString.StartsWith("Exempt") Then
                ExemptedIncTot += Amount
            Else
                OtherIncTot += Allowedded
            End If
            ' Total takes every row's taxable figure regardless of bucket, so the buckets are only
            ' a breakdown of it.
            Total += Allowedded
        Next

        StrSql = "select ChkOSSOI from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)


        Dim CheckUnearned As String
        ' The summary block appears only when a relative record exists and its ChkOSSOI is exactly
        ' "Yes".
        If dt.Rows.Count > 0 Then
            CheckUnearned = IIf(dt.Rows(0)("ChkOSSOI").ToString = "Yes", "Yes", "No")
            If CheckUnearned = "Yes" Then
                AddRow("#  Other Source Income Summary  #", "", "", "", "", "", "", "")
                AddRow("• Total Bank Saving A/c Interest ", BankSavingIntTot, "", "", "", "", "", "")
                AddRow("• Total Bank FDR Interest ", BankFDRIntTot, "", "", "", "", "", "")
                AddRow("• Total Exempted Income ", ExemptedIncTot, "", "", "", "", "", "")
                AddRow("• Total Other Income ", OtherIncTot, "", "", "", "", "", "")
                AddRow("#-------------------------------#", "", "", "", "", "", "", "")
            End If
        End If


        Dim CommonExp As Double = 0D
        StrSql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt.Clear()
        dt = New DataTable

        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' The subtotal appears only when common expenses exist, Total is positive and there is
            ' not exactly one income row.
            If Total > 0 And Not blnOne Then
                AddRow("", "", Total, "", "", "", "", "")
            End If
        End If
        ' Two or more expenses get a heading, individual rows in the second position, and a summed
        ' row. A single expense is shown inline in the third position.
        If dt.Rows.Count > 1 Then
            AddRow("    Less: Expenses", "", "", "", "", "", "", "")
        End If

        For I As Integer = 0 To dt.Rows.Count - 1
            ' A null Amount gives empty text here, and Val turns that into 0. The IIf below maps
            ' the same null to 0 for display.
            CommonExp += Val(dt.Rows(I)("Amount").ToString)
            If dt.Rows.Count = 1 Then
                AddRow("    Less:  " & dt.Rows(I)("ExpenseDescription").ToString, "", IIf(IsDBNull(dt.Rows(I)("Amount")), 0, dt.Rows(I)("Amount")), "", "", 1, "", "")
            Else
                AddRow("           " & dt.Rows(I)("ExpenseDescription").ToString, IIf(IsDBNull(dt.Rows(I)("Amount")), 0, dt.Rows(I)("Amount")), "", "", "", "", "", "")
            End If
        Next
        If CommonExp > 0 And dt.Rows.Count > 1 Then
            AddRow("", "", CommonExp, "", "", Line, "", "")
        End If
        ' The chargeable figure is Total minus CommonExp. For example, 50000 of income less 2000
        ' of expenses prints 48000 in the fourth position.
        AddRow("   Income chargeable under the head 'Other Sources'", "", "", Total - CommonExp, "", "", "", "")
        ' This row appears only when the last race-horse row had a negative taxable figure.
        If NewAllowed < 0 Then
            AddRow("   Loss from Owning Race Horses to be carried forward", "", NewAllowed, "", "", "", "", "")
        End If


        dt.Clear()
        dt = New DataTable
        StrSql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            Dim SpouceIncome As Double
            Dim AssetToSpouce As Double
            Dim AssetToSunsWife As Double
            ' Only the first relative row is read, and the same first row was used for ChkOSSOI
            ' above.
            SpouceIncome = Val(dt.Rows(0)("SpouceIncome").ToString)
            AssetToSpouce = Val(dt.Rows(0)("AssetToSpouce").ToString)
            AssetToSunsWife = Val(dt.Rows(0)("AssetToSunsWife").ToString)
            ' True when at least two of the three amounts are positive. In that case the items are
            ' listed in the third position with a combined total, e.g. 10000 and 5000 give 15000.
            If (SpouceIncome > 0 And AssetToSpouce > 0) Or (SpouceIncome > 0 And AssetToSunsWife > 0) Or (AssetToSpouce > 0 And AssetToSunsWife > 0) Then
                Dim TotalForPerson1 As Double = 0

                If SpouceIncome > 0 Then
                    AddRow("• Income to the spouce from a concern in which the assessee has a substantial interest", "", SpouceIncome, "", "", "", "", "")
                    TotalForPerson1 += SpouceIncome
                End If
                ' This row is printed even when AssetToSpouce is zero, and adding that zero leaves
                ' the total unchanged.
                If AssetToSpouce > 0 And AssetToSunsWife = 0 Then
                    AddRow("• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", AssetToSpouce, "", "", Line, "", "")
                Else
                    AddRow("• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", AssetToSpouce, "", "", "", "", "")
                End If
                TotalForPerson1 += AssetToSpouce
                If AssetToSunsWife > 0 Then
                    AddRow("• Asset transfered to suns wife by the assessee otherwise than for adequate consideration", "", AssetToSunsWife, "", "", Line, "", "")
                    TotalForPerson1 += AssetToSunsWife
                End If
                AddRow("Income of Other Persons added", "", "", TotalForPerson1, "", "", "", "")
            Else
                ' With at most one positive amount, that amount goes straight to the fourth
                ' position and no combined row is printed.
                If SpouceIncome > 0 Then
                    AddRow("• Income to the spouce from a concern in which the assessee has a substantial interest", "", "", SpouceIncome, "", "", "", "")
                End If
                If AssetToSpouce > 0 Then
                    AddRow("• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", "", AssetToSpouce, "", "", "", "")
                End If
                If AssetToSunsWife > 0 Then
                    AddRow("• Asset transfered to suns wife by the assessee otherwise than for adequate consideration", "", "", AssetToSunsWife, "", "", "", "")
                End If
            End If
        End If

        Dim DTpOthPerson As New DataTable
        StrSql = "SELECT * FROM OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY.ToString & "'"
        DTpOthPerson = GetTable(StrSql)
        ' MinorNo<>0 selects the minors' income rows. These are matched below to OthPersonIncome
        ' rows by position.
        StrSql = "SELECT * FROM OthIncome WHERE AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY.ToString & "' AND MinorNo<>0"
        dt.Clear()
        dt = New DataTable
        dt = GetTable(StrSql)
        Dim TotalMinorAmt As Double = 0.0
        Dim MinorTotal As Double = 0.0

        For I As Integer = 0 To DTpOthPerson.Rows.Count - 1
            AddRow("Minor's Income - " & DTpOthPerson.Rows(I)("MinorName").ToString, "", "", "", "", "", "", "")
            ' The I-th OthPersonIncome row is paired with MinorNo I+1, so minors must be numbered
            ' from 1 in the same order as that table returns them.
            Dim items As DataRow() = dt.Select("MinorNo=" & (I + 1).ToString & "")
            MinorTotal = 0
            Exemption = ""

            For iTem As Integer = 0 To items.Length - 1
                Select Case items(iTem)("strOthIncomeSource").ToString
                    Case "Dividend"
                        Exemption = "Exempt u/s 10(34)"
                    Case "PPF Interest"
                        Exemption = "Exempt u/s 10(11)"
                    Case "Income from units of UTI / Mutual Fund / Specified Co."
                        Exemption = "Exempt u/s 10(35)"
                    Case "Income from transfer of units of the Unit Scheme, 1964", "Allowances (other than daily) received by MLA"
                        Exemption = "Exempt u/s 10(17)"
                    Case "Sum received under a Life Insurance Policy"
                        Exemption = "Exempt u/s Sec10(10D)"
                    Case Else
                        Exemption = ""
                End Select
                Amount = Val(items(iTem)("OthIncome").ToString)
                Expenses = Val(items(iTem)("OthIncExpenses").ToString)
                ExpensesDesc = items(iTem)("OthIncExpensesDesc").ToString
                Allowedded = Val(items(iTem)("OthIncTaxable").ToString)
                Remark = items(iTem)("OthIncOthInfo").ToString
                ' When expenses exist and the taxable figure is non-negative, the gross amount,
                ' the expenses and the taxable figure are shown, and the taxable figure is added
                ' to the minor's total.
                If Allowedded >= 0 And Expenses > 0 Then
                    AddRow("• " & items(iTem)("strOthIncomeSource").ToString & " " & Remark, Amount, "", "", "", "", "", "")
                    AddRow("Less :Expenses " & ExpensesDesc, Expenses, "", "", Line, "", "", "")
                    If items.Length - 1 = iTem And iTem >= 1 Then
                        AddRow("", "", Allowedded, "", "", "", "", "")
                    Else
                        AddRow("", "", Allowedded, "", "", "", "", "")
                    End If
                    MinorTotal += Allowedded
                ElseIf Allowedded > 0 And Expenses = 0 Then
                    MinorTotal += Allowedded
                    If items.Length - 1 = iTem And iTem > 0 Then
                        AddRow("• " & items(iTem)("strOthIncomeSource").ToString & " " & Remark, "", Allowedded, "", "", 1, "", "")
                        AddRow("", "", MinorTotal, "", "", "", "", "")
                    Else
                        AddRow("• " & items(iTem)("strOthIncomeSource").ToString & " " & Remark, "", Allowedded, "", "", "", "", "")
                    End If
                ElseIf Allowedded = 0 And Expenses = 0 Then
                    ' Items with nothing taxable still print their amount and exemption label, and
                    ' they add 0 to MinorTotal.
                    If items.Length - 1 = iTem Then
                        AddRow("• " & items(iTem)("strOthIncomeSource").ToString & " Rs." & Amount.ToString & " " & Exemption, "", Allowedded, "", "", Line, "", "")
                    Else
                        AddRow("• " & items(iTem)("strOthIncomeSource").ToString & " Rs." & Amount.ToString & " " & Exemption, "", Allowedded, "", "", "", "", "")
                    End If
                    MinorTotal += Allowedded
                End If
            Next
            If MinorTotal > 0 Then
                Dim Minorexamp As Double = 0
                ' The per-minor 10(32) exemption is 0 under the new regime from AY 2021-22, and
                ' 1500 otherwise.
                If blnNewTaxRegime And strAY >= "2021-22" Then
                    Minorexamp = 0
                Else
                    Minorexamp = 1500
                End If
                ' With a single minor, the taxable remainder goes directly to the fourth position.
                ' For example, MinorTotal 2000 shows 1500 exempt and 500 taxable, while 1000 shows
                ' 1000 exempt and 0 taxable.
                If DTpOthPerson.Rows.Count - 1 = 0 Then
                    AddRow("Less : Exempt u/s 10(32)", "", IIf(MinorTotal > Minorexamp, Minorexamp, MinorTotal), "", "", 1, "", "")
                    Allowedded = IIf(MinorTotal > Minorexamp, MinorTotal - Minorexamp, 0)
                    TotalMinorAmt += Allowedded
                    AddRow("", "", "", TotalMinorAmt, "", "", 1, "")
                Else
                    ' With several minors, each minor's remainder is shown in the third position
                    ' and accumulated for the combined row below.
                    AddRow("Less : Exempt u/s 10(32)", "", IIf(MinorTotal > Minorexamp, Minorexamp, MinorTotal), "", "", 1, "", "")
                    Allowedded = IIf(MinorTotal > Minorexamp, MinorTotal - Minorexamp, 0)
                    AddRow("", "", Allowedded, "", "", 1, "", "")
                    TotalMinorAmt += Allowedded
                End If
            End If
        Next
        ' The combined row appears only for more than one minor, since a single minor's figure was
        ' already printed above.
        If TotalMinorAmt <> 0.0 And DTpOthPerson.Rows.Count - 1 > 0 Then
            AddRow("Income of Other Persons added", "", "", TotalMinorAmt, "", "", Line, "")
        End If


        ' Writes dtReport back using the section query it was loaded from.
        UpdateDataSet(StrReport, dtReport)
    End Sub

End Class
