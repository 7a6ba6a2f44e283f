' Builds the tax-computation rows of a report for one assessee and one assessment year.
' STTaxDetails first clears earlier rows, then reads the figures already worked out in
' dtTaxDetails and several per-assessee tables, and appends labelled rows through AddRow. It then
' writes dtReport back with UpdateDataSet. Control runs straight down through fixed blocks: gross
' and total income, current and earlier losses, agricultural income, normal or MAT/AMT tax,
' special-rate taxes, rebate, surcharge, cess, relief, credits, TDS, advance tax, interest,
' self-assessment tax, balance, enclosures, trust notes and updated-return figures. The shared Sec
' value changes between blocks, and intCount threads enclosure texts onto the tax rows.
Partial Public Class clsSTIncome

    ''' <summary>
    ''' Shared and parameterless, so it depends on shared fields (intAssesseeNo, strAY,
    ''' strAssesseeStatus, strResStatus, dtTaxDetails, dtOption, dtReport and others) and on values
    ''' read straight from frmTaxDetail's controls. Its only output is the rows added to dtReport,
    ''' which are saved at the very end. dtTaxDetails and the InterestDetails table must each hold a
    ''' row for this assessee and year, because Rows(0) is read from both without a check.
    ''' </summary>
    Private Shared Sub STTaxDetails()

        Dim dblTotalIncome, dblTotalInc, dblTaxOnTotalIncome, dblSurcharge, dblTaxPlusSurcharge, dblEduCess, dblTaxPlusCess,
           dblTDSTCS, dblAdvTaxPaid, dblNetTaxPayable, dblNetDemandRefund, dblTaxPaidBeforeSA, dblTaxCredit, dblTaxALR, dblInterestPayable, dblTaxLiabilityFuture, dblLTCGTax, dblRebate,
           dblRegularIncome, dblLTCGGross, dblSTCG111A, dblSTCG15, dblSTCG30, dblDepAgainstProfit, dblDeductionTotal,
           dblCasualIncome, dblBussIncome As Double
        Dim dblAgriIncome, dblAgriReceipts, dblAgriExpenses,
            dblBfHPLoss, dblBfSpecLoss, dblBfBussLoss, dblBfDepLoss, dblBfBussAllowLoss, dblBfSpecifiedLoss,
            dblBfUnabAgriLoss, dblBfRaceHorseLoss, dblBfLTCG10Loss, dblBfLTCG20Loss, dblBfCurrYrLoss, dblBfSTCG15, dblBfSTCG30, dblBfSTCGOther,
            dblCurrHPLoss, dblCurrSpecLoss, dblCurrBussLoss, dblCurrDepLoss, dblCurrBussAllowLoss, dblCurrSpecifedLoss,
            dblCurrSTCG15Loss, dblCurrSTCG30Loss, dblCurrSTCGOtherLoss,
            dblCurrRaceHorseLoss, dblCurrLTCG10Loss, dblCurrLTCG20Loss, dblFutureTaxLoss As Double
        Dim double1, dblRelief, dblTaxAR, dblTaxATDS, dblTaxAReliefCredit As Double
        Dim dblIncomeTaxRegular, dblSTCG15Tax, dblSTCG30Tax, dblTaxCasualIncome, dblInc115BBD, dblIncome115BBDA, dblInc115BBE, dblInc115BBF,
            dblInc115A, dblInc115E, dblInc115BBG, dblInc115AI, dblLTCG10Tax, dblLTCG20Tax, dblIncome115A, dblIncomeTax115A As Double
        Dim dblRemuneration, dblBSInterest, dblBookProfit, dblCoMatTax, dblReportNetProfit As Double
        Dim dblTDSTCS112, dblTDSTCS115, dblTDSTCS116, dblTDSTCS117, dblTDSTCS118, dblTDSTCS119, dblTDSTCS120 As Double
        Dim str1 As String
        Dim blnPart1 As Boolean
        Dim intIndex, intE As Integer
        Dim arArray() As String
        Dim intCount As Short = 0
        Dim strESOP As String = ""
        Dim blnESOP As Boolean = False
        ' Enclosure descriptions for this assessee and year are collected in arArray in query
        ' order. Later tax rows take them one at a time as side notes, and any that are left over
        ' are appended as numbered rows at the end. blnESOP records that at least one exists.
        StrSql = "Select EnclosureDes From Enclosure where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtENC As DataTable = GetTable(StrSql)
        If dtENC.Rows.Count > 0 Then
            blnESOP = True
            For intIndex = 0 To dtENC.Rows.Count - 1
                ' ReDim Preserve grows the array by one slot per row and keeps the earlier
                ' entries. When the query returns no rows, arArray stays Nothing, which the final
                ' enclosure loop tests for.
                ReDim Preserve arArray(intIndex)
                arArray(intIndex) = dtENC.Rows(intIndex).Item("EnclosureDes").ToString
            Next
        End If
        dtENC.Reset()
        ' Sec is a shared section value that is changed before each block of rows. It starts at 6
        ' for the gross total income part and is later moved to 8, 9, 10 and 12.
        Sec = 6
        ' Earlier rows of sections 6, 8, 9, 10 and 12 for this assessee and year are deleted
        ' first, so running the computation again replaces the output rather than adding a second
        ' copy.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10,12) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        'SELECT Statement
        Dim StrSql2 As String = "SELECT * FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        ' StrSql2 is kept until the last line, where UpdateDataSet uses it with dtReport to save
        ' every row added here. Right after the delete this select normally returns no rows, so
        ' dtReport starts empty but carries the report table's columns.
        dtReport = GetTable(StrSql2)

        ' Every amount below comes from the single precomputed row dtTaxDetails.Rows(0). Val turns
        ' blank or non-numeric text into 0, so a missing amount simply suppresses its row later
        ' rather than failing.
        dblTotalInc = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString)

        ' dblTotalIncome holds TotLossSetOff, the brought-forward losses adjusted this year.
        ' Further down it is shown and subtracted from gross total income; it is not a total
        ' income figure.
        dblTotalIncome = Val(dtTaxDetails.Rows(0).Item("TotLossSetOff").ToString)
        dblDeductionTotal = Val(dtTaxDetails.Rows(0).Item("Deduction").ToString)
        dblCasualIncome = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString)

        dblBussIncome = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
        dblLTCGGross = Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
        ' DeductibleAmtTotal is subtracted from gross total income for non-resident statuses when
        ' the total income row is built.
        dblDepAgainstProfit = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
        dblSTCG111A = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)

        dblAgriIncome = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
        dblAgriReceipts = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
        dblAgriExpenses = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)

        dblTaxOnTotalIncome = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
        dblLTCGTax = Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString)
        dblRebate = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString)
        dblTaxALR = Val(dtTaxDetails.Rows(0).Item("TaxAfterRebate").ToString)
        dblSurcharge = Val(dtTaxDetails.Rows(0).Item("Surcharge").ToString)
        dblTaxPlusSurcharge = Val(dtTaxDetails.Rows(0).Item("TaxPlusSurcharge").ToString)
        dblEduCess = Val(dtTaxDetails.Rows(0).Item("EduCess").ToString)
        dblTaxPlusCess = Val(dtTaxDetails.Rows(0).Item("TaxPlusCess").ToString)
        dblRelief = Val(dtTaxDetails.Rows(0).Item("Relief").ToString)
        dblTaxAR = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
        dblTDSTCS = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString)
        dblTaxATDS = Val(dtTaxDetails.Rows(0).Item("TaxAfterTDS").ToString)
        dblAdvTaxPaid = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
        dblNetTaxPayable = Val(dtTaxDetails.Rows(0).Item("NetTaxPayable").ToString)
        dblTaxLiabilityFuture = Val(dtTaxDetails.Rows(0).Item("SAPayable").ToString)
        ' Self-assessment tax already paid is the sum of the SAPaid and TaxPaidBeforeSA columns,
        ' e.g. 5000 + 2000 = 7000. The raw TaxPaidBeforeSA column is read again near the end to
        ' decide whether this amount is shown before or after the Tax Payable line.
        dblTaxPaidBeforeSA = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString().ToString)
        dblTaxPaidBeforeSA = dblTaxPaidBeforeSA + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString())


        ' TaxOrRefund is signed: zero or positive means a balance payable, negative means a
        ' refund. The sign chooses the closing balance row and the updated-return notes.
        dblNetDemandRefund = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
        dblTaxCredit = Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)
        dblTaxAReliefCredit = Val(dtTaxDetails.Rows(0).Item("TaxAftReliefAndCredit").ToString)
        dblInterestPayable = Val(dtTaxDetails.Rows(0).Item("InterestPayable").ToString)

        ' double1 becomes gross total income: current-year income after intra-year set-off from
        ' CurrSetOff, plus casual income, plus the income of three TaxDetailsOther heads added in
        ' the loop below. For example, 500000 + 20000 casual + 10000 under 115BBDA gives 530000.
        StrSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        double1 = Val(GetSqlvalue(StrSql, Nothing))
        double1 = double1 + dblCasualIncome
        StrSql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtENC = New DataTable
        dtENC = GetTable(StrSql)
        If dtENC.Rows.Count > 0 Then
            For intE = 0 To dtENC.Rows.Count - 1
                ' Each TaxDetailsOther row is matched by its exact Description text, and a row
                ' whose text matches no case is ignored. If a description repeats, the last row
                ' wins, because every case assigns rather than adds.
                Select Case dtENC.Rows(intE).Item("Description").ToString
                    Case "Regular Income"
                        dblRegularIncome = Val(dtENC.Rows(intE).Item("Income").ToString)
                        dblIncomeTaxRegular = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "STCG Taxable@15%"
                        dblSTCG15 = Val(dtENC.Rows(intE).Item("Income").ToString)
                        dblSTCG15Tax = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "STCG Taxable@30%"
                        dblSTCG30 = Val(dtENC.Rows(intE).Item("Income").ToString)
                        dblSTCG30Tax = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "Winning Receipts"
                        dblTaxCasualIncome = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "u/s 115BBD"
                        dblInc115BBD = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "Dividend u/s 115BBDA"
                        dblIncome115BBDA = Val(dtENC.Rows(intE).Item("Tax").ToString)
                        ' Only the 115BBDA, 115BBE and 115A(1)(a)(i) heads add their income into
                        ' double1. The other heads contribute only their tax, which is shown later
                        ' as a separate tax row.
                        double1 = double1 + Val(Val(dtENC.Rows(intE).Item("Income").ToString))
                    Case "Deemed Income u/s 115BBE"
                        dblInc115BBE = Val(dtENC.Rows(intE).Item("Tax").ToString)
                        double1 = double1 + Val(Val(dtENC.Rows(intE).Item("Income").ToString))
                    Case "Income u/s 115BBF"
                        dblInc115BBF = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "u/s 115A(1)(b)(A)"
                        dblInc115A = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "Investment Income u/s 115E(a)"
                        dblInc115E = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "Carbon Credits u/s 115BBG"
                        dblInc115BBG = Val(dtENC.Rows(intE).Item("Tax").ToString)
                    Case "Dividends u/s 115A(1)(a)(i)"
                        dblInc115AI = Val(dtENC.Rows(intE).Item("Tax").ToString)
                        double1 = double1 + Val(Val(dtENC.Rows(intE).Item("Income").ToString))
                End Select
            Next
        End If
        dtENC.Reset()

        ' LTCG tax is split by the Desctiption column, spelled as it is in the table. LTCG10 and
        ' LTCG112A rows are summed into the 10% figure (e.g. 4000 + 6000 = 10000), while the
        ' LTCG20 figure takes the tax of the last LTCG20 row.
        StrSql = "select Desctiption,Tax from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtENC = New DataTable
        dtENC = GetTable(StrSql)
        For intE = 0 To dtENC.Rows.Count - 1
            If dtENC.Rows(intE).Item("Desctiption").ToString = "LTCG10" Or dtENC.Rows(intE).Item("Desctiption").ToString = "LTCG112A" Then
                dblLTCG10Tax = dblLTCG10Tax + Val(dtENC.Rows(intE).Item("Tax").ToString)
            ElseIf dtENC.Rows(intE).Item("Desctiption").ToString = "LTCG20" Then
                dblLTCG20Tax = Val(dtENC.Rows(intE).Item("Tax").ToString)
            End If
        Next intE
        dtENC.Reset()
        ' A negative regular income is shown as 0. IIf evaluates both branches, which is harmless
        ' here because both are plain values.
        dblRegularIncome = IIf(dblRegularIncome > 0, dblRegularIncome, 0)
        ' For an AOP or BOI, blnPart1 comes from the AOPSharesDetermined text. A blank value
        ' becomes False; otherwise the text is converted to Boolean, so it is expected to read
        ' True or False. blnPart1 gates the member remuneration and interest rows shown later.
        If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            StrSql = "select AOPSharesDetermined from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            str1 = GetSqlvalue(StrSql, Nothing).ToString
            str1 = IIf(str1 = "", "False", str1)
            blnPart1 = IIf(str1 = "", False, str1)
            ' Remuneration and interest to members are summed over all allocation rows. An
            ' aggregate query returns one row even when nothing matches, and its empty sums read
            ' as 0 through Val.
            StrSql = "Select sum(Remuneration) as Remuneration,sum(Interest)as Interest from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dtENC = New DataTable
            dtENC = GetTable(StrSql)
            If dtENC.Rows.Count > 0 Then
                dblRemuneration = Val(dtENC.Rows(0).Item("Remuneration").ToString)
                dblBSInterest = Val(dtENC.Rows(0).Item("Interest").ToString)
            End If
            dtENC.Reset()
        End If
        '----Trust Capital Gain-----
        Dim dt115BBC As New DataTable
        Dim strReturnFurnished As String = ""
        Dim strNatureOfInstituation As String = ""
        ' Trust statuses read the first AOPTrustDetails row. The section the return was furnished
        ' under and the exemption text are kept for the notes near the end, and the detailed trust
        ' computation is handed to AOP_Trust2022 or AOP_Trust.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            StrSql = "Select * From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"
            dt115BBC = GetTable(StrSql)
            If dt115BBC.Rows.Count > 0 Then
                strReturnFurnished = dt115BBC.Rows(0)("ReturnFurnished").ToString
                strNatureOfInstituation = dt115BBC.Rows(0)("Us10ExemptDesc1").ToString
                ' Assessment years are compared as text. With the fixed YYYY-YY form this orders
                ' years correctly: "2023-24" >= "2022-23" is True, while "2021-22" >= "2022-23" is
                ' False.
                If strAY >= "2022-23" Then
                    AOP_Trust2022(dt115BBC)
                Else
                    AOP_Trust(dt115BBC)
                End If
            End If
        End If

        '----Bf Loss ---------
        StrSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        ' All loss rows for the assessee and year are loaded once. Later filters on LossAY and
        ' RowID pick the current-year row, the brought-forward total row, the year-wise rows and
        ' the set-off rows out of this same table.
        Dim dtbfloss As DataTable = GetTable(StrSql)
        ' Rows whose LossAY equals the current year hold this year's losses by head. If several
        ' rows match, the last one's values are kept, because each field is assigned rather than
        ' added.
        Dim drCurrYr() As DataRow = dtbfloss.Select("LossAY='" & strAY & "'")
        For Each dr As DataRow In drCurrYr
            dblCurrHPLoss = Val(dr!HPLoss.ToString)
            dblCurrSpecLoss = Val(dr!SpeculationLoss.ToString)
            dblCurrBussLoss = Val(dr!BussLoss.ToString)
            dblCurrDepLoss = Val(dr!DepreciationLoss.ToString)
            dblCurrBussAllowLoss = Val(dr!BussAllowanceLoss.ToString)
            dblCurrSpecifedLoss = Val(dr!SpecifiedLoss.ToString)
            dblCurrSTCG15Loss = Val(dr!STCG15.ToString)
            dblCurrSTCG30Loss = Val(dr!STCG30.ToString)
            dblCurrSTCGOtherLoss = Val(dr!STCGOther.ToString)
            dblCurrLTCG10Loss = Val(dr!LTCG10.ToString)
            dblCurrLTCG20Loss = Val(dr!LTCG20.ToString)
            dblCurrRaceHorseLoss = Val(dr!RaceHorseLoss.ToString)
        Next
        ' dblFutureTaxLoss adds house property loss, business loss and current-year depreciation
        ' from the shared dblDepCurrentYear. When gross income is exactly 0, its negation is shown
        ' as the gross figure: 40000 + 60000 + 0 gives -100000.
        dblFutureTaxLoss = dblCurrHPLoss + dblCurrBussLoss + dblDepCurrentYear
        If double1 = 0 Then
            double1 = -dblFutureTaxLoss
        End If
        ' For one particular license user id, the gross total income row is always shown, even
        ' when it is zero or negative. For every other user it appears only when positive.
        If LicenseUserId = "accounts@firm.example" Then
            AddRow("Gross Total Income", "", "", double1, "", "", 4, "")
        Else
            If (double1 > 0) Then
                AddRow("Gross Total Income", "", "", double1, "", "", 4, "")
            End If
        End If
        ' When brought-forward losses were adjusted, they are shown and deducted from double1,
        ' which then holds gross total income after set-off, e.g. 530000 - 80000 = 450000. That
        ' reduced figure drives the loss or income branch below.
        If dblTotalIncome > 0 Then
            AddRow("Less: Total brought forward losses adjusted", "", "", dblTotalIncome, "", "", "", "")
            If dblDeductionTotal > 0 Or dblTotalIncome > 0 Then
                double1 = double1 - dblTotalIncome
                AddRow("Gross Total Income (After setoff of losses)", "", "", double1, "", "", 4, "")
            End If
        End If


        strDueDate = ""
        ' InterestDetails supplies the due date, kept in the shared strDueDate, the filing date
        ' and the 234A, 234B, 234C and 234F figures used in the interest block later. The same
        ' table is reused there through dtInt.
        StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        Dim dtInt As DataTable = GetTable(StrSql)
        strDueDate = dtInt.Rows(0).Item("DueDate").ToString
        ' A loss, or any current-year depreciation, takes this branch; otherwise the income branch
        ' further down runs. Both branches set Sec to 8. If neither date in InterestDetails
        ' parses, this branch adds no rows at all.
        If double1 < 0 Or dblDepCurrentYear > 0 Then
            Sec = 8
            ' Once either date parses, both are converted to Date. A return filed after the due
            ' date shows only the total income or loss, with no carried-forward list. A return
            ' filed by the due date also lists this year's losses to be carried forward.
            If IsDate(dtInt.Rows(0).Item("ReturnFileOn").ToString) Or IsDate(dtInt.Rows(0).Item("DueDate").ToString) Then
                Dim date1 As Date = dtInt.Rows(0).Item("ReturnFileOn").ToString
                Dim date2 As Date = dtInt.Rows(0).Item("DueDate").ToString
                If date1 > date2 Then
                    If double1 > 0 Then
                        ' Total income is rounded to the nearest 10 by dividing, rounding and
                        ' multiplying. Math.Round uses banker's rounding, so 12345 becomes 1234.5,
                        ' rounds to 1234 and shows 12340, while 12355 becomes 1235.5, rounds to
                        ' 1236 and shows 12360.
                        AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblTotalInc + dblLTCGGross) / 10) * 10, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    Else
                        ' double1 is zero or negative here and is shown as it stands, for example
                        ' -100000 when only house property and business losses exist.
                        AddRow("Total Loss", "", "", double1, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    End If
                Else
                    If double1 > 0 Then
                        AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblTotalInc + dblLTCGGross) / 10) * 10, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    Else
                        AddRow("Total Loss", "", "", double1, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    End If
                    ' dblDepCurrentYear is used directly as a condition, so under implicit
                    ' conversion any non-zero amount counts as True.
                    If dblFutureTaxLoss > 0 Or dblDepCurrentYear Then
                        ' intCount counts how many loss heads were listed. A total row is added
                        ' only when at least two heads appear, because a single item already shows
                        ' its own amount.
                        intCount = 0
                        AddRow("Current Years Losses Carried Forward ", "", "", "", "", "", "", "")
                        If dblCurrHPLoss > 0 Then
                            AddRow("•  House Property Loss Rs.", dblCurrHPLoss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrBussLoss > 0 Then
                            AddRow("•  Business/Profession Loss Rs.", dblCurrBussLoss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrSpecLoss > 0 Then
                            AddRow("•  Speculation Business Loss Rs.", dblCurrSpecLoss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrSpecifedLoss > 0 Then
                            AddRow("•  Specified Business Loss Rs.", dblCurrSpecifedLoss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblDepCurrentYear > 0 Then
                            AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrBussAllowLoss > 0 Then
                            AddRow("•  Allowance u/s 35(4) Rs.", dblCurrBussAllowLoss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrSTCG15Loss > 0 Then
                            AddRow("•  STCG (@ 15%) Loss Rs.", dblCurrSTCG15Loss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrSTCG30Loss > 0 Then
                            AddRow("•  STCG (@ 30%) Loss Rs.", dblCurrSTCG30Loss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrSTCGOtherLoss > 0 Then
                            AddRow("•  STCG (Applicable Rate) Loss Rs.", dblCurrSTCGOtherLoss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrLTCG10Loss > 0 Then
                            AddRow("•  LTCG (@ 10%) Loss Rs.", dblCurrLTCG10Loss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrLTCG20Loss > 0 Then
                            AddRow("•  LTCG (@ 20%) Loss Rs.", dblCurrLTCG20Loss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If dblCurrRaceHorseLoss > 0 Then
                            AddRow("•  Race Horses Loss Rs. ", dblCurrRaceHorseLoss.ToString, "", "", "", "", "", "")
                            intCount += 1
                        End If
                        If intCount >= 2 Then
                            ' This total includes dblDepCurrentYear, the same value as the
                            ' depreciation item listed above. For example, HP 40000 + business
                            ' 60000 + depreciation 25000 gives 125000.
                            AddRow("", (dblCurrHPLoss + dblCurrBussLoss + dblCurrSpecLoss + dblCurrSpecifedLoss + dblDepCurrentYear + dblCurrBussAllowLoss + dblCurrSTCG15Loss + dblCurrSTCG30Loss + dblCurrSTCGOtherLoss + dblCurrLTCG10Loss + dblCurrLTCG20Loss + dblCurrRaceHorseLoss), "", "", 4, "", "", "")
                        End If
                    End If
                End If
            End If
        Else
            Sec = 8
            ' Residents and R-NOR show rounded income after set-off plus LTCG from dtTaxDetails.
            ' Any other residential status shows gross total income less DeductibleAmtTotal,
            ' rounded the same way, e.g. 450000 - 150000 = 300000.
            If strResStatus = "Resident" Or strResStatus = "R-NOR" Then
                AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblTotalInc + dblLTCGGross) / 10) * 10, "", "", 4, "")
                AddRow("", "", "", "", "", "", 8, "")


            Else
                AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((double1 - dblDepAgainstProfit) / 10) * 10, "", "", 4, "")
                AddRow("", "", "", "", "", "", 8, "")

            End If
            ' In the income branch the carried-forward list appears when there is a house
            ' property, business or depreciation loss, or a current-year LTCG 10% or STCG 15%
            ' loss. Other heads, such as speculation loss, are listed only if one of these opens
            ' the block.
            If (dblFutureTaxLoss > 0 Or dblCurrLTCG10Loss > 0 Or dblCurrSTCG15Loss > 0) Then
                intCount = 0
                AddRow("Current Years Losses Carried Forward ", "", "", "", "", "", "", "")
                If dblCurrHPLoss > 0 Then
                    AddRow("•  House Property Loss Rs.", dblCurrHPLoss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrBussLoss > 0 Then
                    AddRow("•  Business/Profession Loss Rs.", dblCurrBussLoss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrSpecLoss > 0 Then
                    AddRow("•  Speculation Business Loss Rs.", dblCurrSpecLoss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrSpecifedLoss > 0 Then
                    AddRow("•  Specified Business Loss Rs.", dblCurrSpecifedLoss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblDepCurrentYear > 0 Then
                    AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrBussAllowLoss > 0 Then
                    AddRow("•  Allowance u/s 35(4) Rs.", dblCurrBussAllowLoss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrSTCG15Loss > 0 Then
                    AddRow("•  STCG (@ 15%) Loss Rs.", dblCurrSTCG15Loss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrSTCG30Loss > 0 Then
                    AddRow("•  STCG (@ 30%) Loss Rs.", dblCurrSTCG30Loss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrSTCGOtherLoss > 0 Then
                    AddRow("•  STCG (Applicable Rate) Loss Rs.", dblCurrSTCGOtherLoss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrLTCG10Loss > 0 Then
                    AddRow("•  LTCG (@ 10%) Loss Rs.", dblCurrLTCG10Loss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrLTCG20Loss > 0 Then
                    AddRow("•  LTCG (@ 20%) Loss Rs.", dblCurrLTCG20Loss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If dblCurrRaceHorseLoss > 0 Then
                    AddRow("•  Race Horses Loss Rs. ", dblCurrRaceHorseLoss.ToString, "", "", "", "", "", "")
                    intCount += 1
                End If
                If intCount >= 2 Then
                    ' This total uses dblCurrDepLoss from the current-year loss row, while the
                    ' depreciation item listed above shows dblDepCurrentYear.
                    AddRow("", (dblCurrHPLoss + dblCurrBussLoss + dblCurrSpecLoss + dblCurrSpecifedLoss + dblCurrDepLoss + dblCurrBussAllowLoss + dblCurrSTCG15Loss + dblCurrSTCG30Loss + dblCurrSTCGOtherLoss + dblCurrLTCG10Loss + dblCurrLTCG20Loss + dblCurrRaceHorseLoss), "", "", 4, "", "", "")
                End If

            End If
        End If

        ' An income-by-rate breakdown is added only when there are LTCG or section 111A gains.
        ' Otherwise only the AOP/BOI member deduction rows can appear here.
        If dblLTCGGross > 0 Or dblSTCG111A > 0 Then
            AddRow("   Regular Income", "", "", dblRegularIncome, "", "", "", "")
            ''''Below IF Is Added to Show Remuneration And Interests In Regular Income Specific For TaxDetail Forms
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                If blnPart1 = True Then
                    AddRow("   Less: Remuneration to Members:", "", "", dblRemuneration, "", "", "", "")
                    AddRow("   Less: Interest to Members:", "", "", dblBSInterest, "", "", "", "")
                    ' Regular income less member interest and remuneration is floored at 0 and
                    ' rounded. For example, 300000 - 50000 - 100000 shows 150000, while 100000 -
                    ' 50000 - 100000 shows 0.
                    AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf(dblRegularIncome - dblBsInterest - dblRemuneration > 0, Math.Round(dblRegularIncome - dblBsInterest - dblRemuneration), 0), "", "", "", "")

                End If
            End If
            If dblSTCG111A > 0 Then
                ' The 111A row is gated on STCG111A from dtTaxDetails, but it shows the income of
                ' the TaxDetailsOther "STCG Taxable@15%" row.
                AddRow("   Short Term Capital Gain u/s 111A ", "", "", dblSTCG15, "", "", "", "")
            End If
            ' The 30% row is gated on its tax rather than its income, so 30% income that carries
            ' nil tax is not listed.
            If dblSTCG30Tax > 0 Then
                AddRow("   Short Term Capital Gain @30% ", "", "", dblSTCG30, "", "", "", "")
            End If
            StrSql = "select sum(AnonymousDonation) from OthIncOfRelative where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            ' double1 is reused here for total anonymous donations. The gross total income it held
            ' is not read again after this point.
            double1 = Val(GetSqlvalue(StrSql, Nothing).ToString)
            If dblIncome115A > 0 Then
                AddRow("   NRI Income u/s 115A ", "", "", dblIncome115A, "", "", "", "")
            End If
            If dblLTCGGross > 0 Then
                AddRow("   Long Term Capital Gain", "", "", dblLTCGGross, "", "", "", "")
                ' And binds more tightly than Or in Visual Basic, so this reads as (donation > 0
                ' And status "AOP(Trust)") Or status "Trust/Institution Regd u/s 12A".
                If double1 > 0 And strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    AddRow("   Anonymous Donation u/s 115BBC", "", "", double1, "", "", "", "")
                End If
            End If
        Else
            If (strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI") And blnPart1 = True Then
                AddRow("   Less: Remuneration to Members:", "", "", dblRemuneration, "", "", "", "")
                AddRow("   Less: Interest to Members:", "", "", dblBSInterest, "", "", "", "")
                AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf(dblRegularIncome - dblBsInterest - dblRemuneration > 0, Math.Round(dblRegularIncome - dblBsInterest - dblRemuneration), 0), "", "", "", "")
            End If

        End If
        ' Agricultural income appears only when there are gross receipts. When expenses are
        ' recorded, the full working is shown: receipts 100000 less expenses 30000 less unabsorbed
        ' loss 10000 gives 60000. Otherwise the precomputed AgriIncome is shown alone.
        If dblAgriReceipts <> 0 Then
            AddRow("", "", "", "", "", "", "", "")
            If Val(dblAgriExpenses) <> 0 Then
                AddRow("• Agricultural Income", "", "", "", "", "", "", "")
                AddRow("   Gross Receipts", "", dblAgriReceipts, "", "", "", "", "")
                ' Line is passed on whichever deduction row is last: the unabsorbed agricultural
                ' loss when there is one, otherwise the expenses row.
                If Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString) > 0 Then
                    AddRow("   Less: Agricultural Expenses", "", dblAgriExpenses, "", "", "", "", "")
                    AddRow("   Less: Unabsorbed Agricultural Loss ", "", Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString), "", "", Line, "", "")

                Else
                    AddRow("   Less: Agricultural Expenses", "", dblAgriExpenses, "", "", Line, "", "")
                End If
                AddRow("• Total Agricultural Income", "", "", dblAgriReceipts - dblAgriExpenses - Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString), "", "", "", "")
            Else
                AddRow("• Agricultural Income", "", "", dblAgriIncome, "", "", "", "")
            End If
        End If

        ' blnPrevYrLoss starts True and is turned off only by a 'PeviousYearLoss' option whose
        ' value is the text True. That option therefore hides the preceding years' loss listing.
        ' The key is matched exactly as spelled.
        Dim blnPrevYrLoss As Boolean = True
        If dtOption.Select("KeyName = 'PeviousYearLoss'").Length > 0 Then
            If dtOption.Select("KeyName = 'PeviousYearLoss'")(0).Item("KeyValue").ToString = "True" Then
                blnPrevYrLoss = False
            End If
        End If
        ' All brought-forward totals are reset, then loaded from the row with empty LossAY and
        ' RowID 11. If no such row exists they stay 0, and only unabsorbed depreciation can still
        ' open the listing. dblBfDepLoss and dblBfUnabAgriLoss are not read from that row.
        If blnPrevYrLoss = True Then
            dblBfSpecLoss = 0
            dblBfBussLoss = 0
            dblBfDepLoss = 0
            dblBfBussAllowLoss = 0
            dblBfSpecifiedLoss = 0
            dblBfHPLoss = 0
            dblBfSTCG15 = 0
            dblBfSTCG30 = 0
            dblBfSTCGOther = 0
            dblBfLTCG10Loss = 0
            dblBfLTCG20Loss = 0
            dblBfUnabAgriLoss = 0
            dblBfRaceHorseLoss = 0
            dblBfCurrYrLoss = 0
            Dim drBfCurrYr() As DataRow = dtbfloss.Select("LossAY='' and RowID=11")
            For Each dr As DataRow In drBfCurrYr
                dblBfHPLoss = Val(dr!HPLoss.ToString)
                dblBfSpecLoss = Val(dr!SpeculationLoss.ToString)
                dblBfBussLoss = Val(dr!BussLoss.ToString)
                dblBfBussAllowLoss = Val(dr!BussAllowanceLoss.ToString)
                dblBfSpecifiedLoss = Val(dr!SpecifiedLoss.ToString)
                dblBfSTCG15 = Val(dr!STCG15.ToString)
                dblBfSTCG30 = Val(dr!STCG30.ToString)
                dblBfSTCGOther = Val(dr!STCGOther.ToString)
                dblBfLTCG10Loss = Val(dr!LTCG10.ToString)
                dblBfLTCG20Loss = Val(dr!LTCG20.ToString)
                dblBfRaceHorseLoss = Val(dr!RaceHorseLoss.ToString)
            Next dr

            intCount = 0
            ' The listing needs at least one loss row, plus either a positive brought-forward
            ' total or unabsorbed depreciation carried forward in the shared dblDepCarryForwad.
            If dtbfloss.Rows.Count > 0 Then
                Dim dblLsum As Double = 0
                Dim dblsumcurrLoss As Double = 0
                If dblDepCarryForwad > 0 Or dblBfHPLoss > 0 Or dblBfBussLoss > 0 Or dblBfSpecLoss > 0 Or dblBfSpecifiedLoss > 0 Or dblBfBussAllowLoss > 0 Or dblBfSTCG15 > 0 Or dblBfSTCG30 > 0 Or dblBfSTCGOther > 0 Or dblBfLTCG10Loss > 0 Or dblBfLTCG20Loss > 0 Or dblBfRaceHorseLoss > 0 Then
                    AddRow("Preceding Years Losses Carried Forward  ", "", "", "", "", "", "", "")
                    ' Each head follows the same pattern. The year-wise rows (non-empty LossAY,
                    ' RowID below 9) are walked in table order, and this year's set-off, summed
                    ' from the 'SetOffCY' rows, is consumed against them first. For example, a
                    ' set-off of 50000 against rows of 30000 and 40000 leaves 0 and 20000, so only
                    ' 20000 is listed.
                    If dblBfHPLoss > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(HPLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("HPLoss").ToString) > 0 Then
                                dblLsum = Val(dr("HPLoss").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                ' A remainder on RowId 1 is not listed. Instead it is taken off
                                ' the brought-forward total, so the grand total at the end leaves
                                ' it out as well.
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfHPLoss = dblBfHPLoss - dblLsum
                                Else

                                    If dblLsum > 0 Then
                                        AddRow("•  House Property Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Business loss repeats the house property pattern on the BussLoss column,
                    ' with its own set-off sum from the 'SetOffCY' rows.
                    If dblBfBussLoss > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(BussLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("BussLoss").ToString) > 0 Then
                                dblLsum = Val(dr("BussLoss").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfBussLoss = dblBfBussLoss - dblLsum
                                ElseIf dblLsum > 0 Then
                                    AddRow("•  Business/Profession Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                    intCount += 1
                                End If
                            End If

                        Next
                    End If
                    If dblBfSpecLoss > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(SpeculationLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("SpeculationLoss").ToString) > 0 Then
                                dblLsum = Val(dr("SpeculationLoss").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                ' Speculation loss treats RowId 1 to 5 this way rather than only
                                ' RowId 1. Remainders on those rows are kept out of both the
                                ' listing and the total.
                                If Val(dr("RowId").ToString) <= 5 And dblLsum > 0 Then
                                    dblBfSpecLoss = dblBfSpecLoss - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        AddRow("•  Speculation Business Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' Specified business loss, the 35(4) allowance, the three STCG heads and the
                    ' two LTCG heads below all repeat the same set-off pattern, each on its own
                    ' column with RowId 1 excluded.
                    If dblBfSpecifiedLoss > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(SpecifiedLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("SpecifiedLoss").ToString) > 0 Then
                                dblLsum = Val(dr("SpecifiedLoss").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfSpecifiedLoss = dblBfSpecifiedLoss - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        AddRow("•  Specified Business Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblBfBussAllowLoss > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(BussAllowanceLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("BussAllowanceLoss").ToString) > 0 Then
                                dblLsum = Val(dr("BussAllowanceLoss").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfBussAllowLoss = dblBfBussAllowLoss - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        AddRow("•  Allowance u/s 35(4) of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblBfSTCG15 > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(STCG15)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("STCG15").ToString) > 0 Then
                                dblLsum = Val(dr("STCG15").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfSTCG15 = dblBfSTCG15 - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        AddRow("•  STCG (@ 15%) Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If dblBfSTCG30 > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(STCG30)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("STCG30").ToString) > 0 Then
                                dblLsum = Val(dr("STCG30").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfSTCG30 = dblBfSTCG30 - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        AddRow("•  STCG (@ 30%) Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblBfSTCGOther > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(STCGOther)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("STCGOther").ToString) > 0 Then
                                dblLsum = Val(dr("STCGOther").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfSTCGOther = dblBfSTCGOther - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        AddRow("•  STCG (Applicable Rate) Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblBfLTCG10Loss > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(LTCG10)", "LossAY='SetOffCY'")

                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("LTCG10").ToString) > 0 Then
                                dblLsum = Val(dr("LTCG10").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If

                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfLTCG10Loss = dblBfLTCG10Loss - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        AddRow("•  LTCG @ 10% Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblBfLTCG20Loss > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(LTCG20)", "LossAY='SetOffCY'")

                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("LTCG20").ToString) > 0 Then
                                dblLsum = Val(dr("LTCG20").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfLTCG20Loss = dblBfLTCG20Loss - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        AddRow("•  LTCG (@ 20%) Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dblLsum), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If dblBfRaceHorseLoss > 0 Then
                        drBfCurrYr = dtbfloss.Select("LossAY<>'' and RowID<9")
                        dblsumcurrLoss = dtbfloss.Compute("sum(RaceHorseLoss)", "LossAY='SetOffCY'")
                        For Each dr As DataRow In drBfCurrYr
                            If Val(dr("RaceHorseLoss").ToString) > 0 Then
                                dblLsum = Val(dr("RaceHorseLoss").ToString)
                                If dblsumcurrLoss > 0 Then
                                    If dblsumcurrLoss >= dblLsum Then
                                        dblsumcurrLoss = dblsumcurrLoss - dblLsum
                                        dblLsum = 0
                                    Else
                                        dblLsum = dblLsum - dblsumcurrLoss
                                        dblsumcurrLoss = 0
                                    End If
                                End If
                                If Val(dr("RowId").ToString) = 1 And dblLsum > 0 Then
                                    dblBfRaceHorseLoss = dblBfRaceHorseLoss - dblLsum
                                Else
                                    If dblLsum > 0 Then
                                        ' Race horse rows print the year's stored RaceHorseLoss
                                        ' rather than the remainder after set-off, although the
                                        ' remainder still decides whether the row appears.
                                        AddRow("•  Race Horses Loss of A.Y. " & dr("LossAY").ToString & " Rs.", Val(dr("RaceHorseLoss").ToString), "", "", "", "", "", "")
                                        intCount += 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Unabsorbed depreciation of earlier years is listed from its own table, one
                    ' row per year that has a positive amount carried forward. The count rises by
                    ' one for the whole block, not once per year.
                    If dblDepCarryForwad > 0 Then
                        StrSql = "Select DepYear,DepAmtCarriedForward from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DepYear<>'" & strAY & "' and DepAmtCarriedForward>0"
                        Dim dtDepBroughtForward As DataTable = GetTable(StrSql)
                        For i As Int16 = 0 To dtDepBroughtForward.Rows.Count - 1
                            AddRow("•  Business Depreciation of A.Y. " & dtDepBroughtForward.Rows(i).Item("DepYear").ToString & " Rs.", Val(dtDepBroughtForward.Rows(i).Item("DepAmtCarriedForward").ToString).ToString, "", "", "", "", "", "")
                        Next
                        intCount += 1
                    End If
                    ' The closing total adds the brought-forward totals after the RowId
                    ' reductions, plus dblDepCarryForwad. dblBfDepLoss stays at the 0 it was reset
                    ' to above.
                    If intCount >= 2 Then
                        AddRow("", (dblBfHPLoss + dblDepCarryForwad + dblBfBussLoss + dblBfSpecLoss + dblBfSpecifiedLoss + dblBfDepLoss + dblBfBussAllowLoss + dblBfSTCG15 + dblBfSTCG30 + dblBfSTCGOther + dblBfLTCG10Loss + dblBfLTCG20Loss + dblBfRaceHorseLoss), "", "", 4, "", "", "")
                    End If
                End If
            End If
        End If
        ' intCount is reset here. From now on it is the index of the next unused enclosure in
        ' arArray, shared by all the tax rows and by the final enclosure loop.
        intCount = 0

        ' Book profit, MAT and net profit come from AOPCoTrustGenInfo. With no row they stay 0,
        ' and the MAT/AMT rows then show 0.
        StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dtENC = New DataTable
        dtENC = GetTable(StrSql)

        If dtENC.Rows.Count > 0 Then
            dblBookProfit = Val(dtENC.Rows(0).Item("CoBookProfit").ToString)
            dblCoMatTax = Val(dtENC.Rows(0).Item("CoMat").ToString)
            dblReportNetProfit = Val(dtENC.Rows(0).Item("CoNetProfit").ToString)
        End If

        ' Which tax block runs depends on the caption of frmTaxDetail's MAT button, compared in
        ' upper case: "MAT", "AMT", or anything else for tax at normal rates.
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 8
            AddRow("Book Profit u/s 115JB (Deemed Income)", "", "", dblBookProfit, "", "", 2, "")
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 8
            AddRow("Adjusted Total Income under section 115JC(1) (Deemed Income)", "", "", dblBookProfit, "", "", 2, "")
        End If

        '///MAT And AMT Calculation
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 9
            AddRow("Tax @ Normal Rates", "", "", dblTaxOnTotalIncome + dblLTCGTax, "", "", "", "")
            ' String.CompareOrdinal orders the year strings by character code. Years before
            ' 2020-21 get the 18.5% label and later years the 15% label, but the amount is
            ' dblCoMatTax either way.
            If String.CompareOrdinal(strAY, "2020-21") < 0 Then
                AddRow("Tax @ 18.5% of Book Profit", "", "", dblCoMatTax, "", "", Line, strESOP)
            Else
                AddRow("Tax @ 15% of Book Profit", "", "", dblCoMatTax, "", "", Line, strESOP)
            End If

            ' Under MAT the gross tax payable row shows the MAT amount, not the normal-rate tax
            ' shown above it.
            AddRow("Gross Tax Payable", "", "", dblCoMatTax, "", "", "", "")
            strESOP = ""
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 9
            AddRow("Tax Payable u/s 115JC", "", "", dblCoMatTax, "", "", "", "")
        Else
            Sec = 9
            ' The tax caption depends on status, year and regime. Companies may cite the section
            ' in frmTaxDetail.str115BA when MAT credit is not allowable. From 2021-22 under the
            ' new regime, individuals and HUFs cite 115BAC, and the listed co-operatives and
            ' societies cite 115BAD.
            If strAssesseeStatus.Contains("Company") Then
                If frmTaxDetail.bnlMATCreditNotAllowable Then
                    str1 = "Tax u/s " & frmTaxDetail.str115BA
                Else
                    str1 = "Tax"
                End If
            ElseIf strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then

                If strAY >= "2021-22" And blnNewTaxRegime = True Then
                    str1 = "Tax (as per New Tax Regime u/s 115BAC )"
                Else
                    str1 = "Tax"
                End If

            ElseIf strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                If strAY >= "2021-22" And blnNewTaxRegime = True Then
                    str1 = "Tax (as per New Tax Regime u/s 115BAD )"
                Else
                    str1 = "Tax"
                End If
            Else
                str1 = "Tax"
            End If
            ' AOP and BOI show regular tax at the maximum marginal rate, and skip both the slab
            ' working and the regime comparison that the other statuses can get.
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                AddRow(str1 & " (at Maximum Marginal Rate)", "", "", dblIncomeTaxRegular, "", "", "", "")
            Else
                AddRow(str1, "", "", dblIncomeTaxRegular, "", "", "", "")
                ' Slab working is shown only when that setting is on: under the new regime only if
                ' there is tax on total income, under the old regime always.
                If blnShowSlabRate = True Then
                    If blnNewTaxRegime = True And dblTaxOnTotalIncome > 0 Then
                        AddRow("Tax Calculation " & strTaxSlabRateCalcNewRegime, "", "", "", "", "", "", "")
                    ElseIf blnNewTaxRegime = False Then
                        AddRow("Tax Calculation " & strTaxSlabRateCalc, "", "", "", "", "", "", "")
                    End If
                End If
                ' blnPrevYrLoss is reused here as a plain flag, set True by a 'NewTaxRegime'
                ' option with value True, which hides the comparison line. Otherwise a bracketed
                ' note gives the income and tax plus cess from frmTaxDetail, labelled as the
                ' regime not in use.
                If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                    blnPrevYrLoss = False
                    If dtOption.Select("KeyName = 'NewTaxRegime'").Length > 0 Then
                        If dtOption.Select("KeyName = 'NewTaxRegime'")(0).Item("KeyValue").ToString = "True" Then
                            blnPrevYrLoss = True
                        End If
                    End If
                    If blnPrevYrLoss = False Then
                        If blnNewTaxRegime = True Then
                            AddRow("[Taxable income as per Old Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", "", "", "", "", "", "", "")
                        Else
                            AddRow("[Taxable income as per New Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", "", "", "", "", "", "", "")
                        End If
                    End If
                End If
            End If
            ' Tax on virtual digital assets is computed here rather than read: TaxBeforeDet times
            ' 0.3, rounded with Math.Round. For example, 12345 gives 3703.5, which banker's
            ' rounding takes to 3704.
            If Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) > 0 Then
                ' Each special-rate tax row takes the next enclosure text, if any remain, as its
                ' note and advances intCount. strESOP is cleared after the row so the note is not
                ' repeated on later rows.
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on Virtual Digital Asset u/s 115BBH", "", "", Math.Round(Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) * 0.3), "", "", "", strESOP)
                strESOP = ""
            End If
            If dblTaxCasualIncome > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on Casual Income", "", "", dblTaxCasualIncome, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblSTCG15Tax > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        ' Here the note is numbered. + binds before &, so with intCount 0 the note
                        ' reads "1. " followed by the first enclosure, and intCount then becomes
                        ' 1.
                        strESOP = intCount + 1 & ". " & arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on STCG @ 15%", "", "", dblSTCG15Tax, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblSTCG30Tax > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = intCount + 1 & ". " & arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on STCG @ 30%", "", "", dblSTCG30Tax, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblIncomeTax115A > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on NRI Income @ 20%", "", "", dblIncomeTax115A, "", "", "", strESOP)
                strESOP = ""
            End If
            ' The LTCG20 tax row and the 10% LTCG row below use the figures gathered from
            ' TaxLTCGDetails, including the summed LTCG112A amount.
            If dblLTCG20Tax > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on LTCG", "", "", dblLTCG20Tax, "", "", "", strESOP)
                strESOP = ""

            End If
            If dblLTCG10Tax > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on LTCG @ 10%", "", "", dblLTCG10Tax, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblInc115BBD > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on u/s 115BBD @ 15%", "", "", dblInc115BBD, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblIncome115BBDA > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax on dividend u/s 115BBDA @ 10%", "", "", dblIncome115BBDA, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblInc115BBE > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax u/s 115BBE @ 60%", "", "", dblInc115BBE, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblInc115BBF > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax u/s 115BBF @ 10%", "", "", dblInc115BBF, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblInc115A > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax u/s 115A(1)(b)(A) @ 10%", "", "", dblInc115A, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblInc115E > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax u/s 115E(a) @ 20%", "", "", dblInc115E, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblInc115BBG > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Tax u/s 115BBG @ 10%", "", "", dblInc115BBG, "", "", "", strESOP)
                strESOP = ""
            End If
            If dblInc115AI > 0 Then
                If blnESOP Then
                    If arArray.Length > intCount Then
                        strESOP = arArray(intCount)
                        intCount = intCount + 1
                    End If
                End If
                AddRow("Dividends u/s 115A(1)(a)(i) @ 20%", "", "", dblInc115AI, "", "", "", strESOP)
                strESOP = ""
            End If
        End If


        ' The rebate pair appears only when there is a rebate; otherwise the tax moves straight on
        ' to the surcharge block.
        If dblRebate > 0 Then
            AddRow("Less: Rebate u/s 87A", "", "", dblRebate, "", "", Line, "")
            AddRow("Tax After Rebate", "", "", dblTaxALR, "", "", "", "")
        End If
        ' The surcharge block also runs when only 115BBE tax exists, so the 25% surcharge line,
        ' whose text comes from frmTaxDetail, shows even with no general surcharge.
        If dblSurcharge > 0 Or dblInc115BBE > 0 Then
            If dblInc115BBE > 0 Then
                AddRow("   Surcharge @ 25% on u/s 115BBE ", "", "", frmTaxDetail.txtSurcharge115BBE.Text, "", "", "", "")
            End If
            If blnMarginalReliefOnSurcharge Then
                ' With marginal relief, the caption shows the relief as dblTempTotalSurCharge
                ' minus dblSurcharge, rounded, e.g. 150000 - 120000 = 30000.
                AddRow("Add: Surcharge@ " & strSCRate.ToString & " (Marginal Relief " & Math.Round(dblTempTotalSurCharge - dblSurcharge).ToString & ")", "", "", dblSurcharge, "", "", Line, "")
            Else
                AddRow("Add: Surcharge @ " & strSCRate.ToString & "%", "", "", dblSurcharge, "", "", Line, "")
            End If


            ' The subtotal after surcharge is read from frmTaxDetail's tax-plus-surcharge text
            ' box, with a MAT or AMT caption when that mode is selected.
            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                AddRow("Minimum Alternative Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
            ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                AddRow("Alternative Minimum Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
            Else
                AddRow("", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
            End If
        End If
        ' From AY 2019-20 the cess is labelled as 4% health and education cess; earlier years are
        ' labelled 3% education cess. The amount shown is dblEduCess either way.
        If dblEduCess > 0 And strAY >= "2019-20" Then
            AddRow("Add: Health and Education Cess @ 4%", "", "", dblEduCess, "", "", Line, "")
            AddRow("", "", "", dblTaxPlusCess, "", "", "", "")
        ElseIf dblEduCess > 0 Then
            AddRow("Add: Education Cess @ 3%", "", "", dblEduCess, "", "", Line, "")
            AddRow("", "", "", dblTaxPlusCess, "", "", "", "")
        End If
        If dblRelief > 0 Then
            ' The section cited for relief is the text of the first cell of frmTaxDetail's relief
            ' grid.
            AddRow("Less: Relief u/s " & frmTaxDetail.sprReliefDetails_Sheet1.Cells(0, 0).Text, "", "", dblRelief, "", "", Line, "")
            AddRow("", "", "", dblTaxAR, "", "", "", "")
        End If
        If (dblTaxCredit > 0) Then
            ' Statuses ending in Company cite 115JAA; all others cite 115JD.
            If strAssesseeStatus.EndsWith("Company") Then
                AddRow("Less: Tax Credit u/s 115 JAA", "", "", dblTaxCredit, "", "", Line, "")
            Else
                AddRow("Less: Tax Credit u/s 115 JD", "", "", dblTaxCredit, "", "", Line, "")
            End If
            AddRow("", "", "", dblTaxAReliefCredit, "", "", "", "")
        End If

        If dblTDSTCS > 0 Then
            ' TDS is grouped by description. A single group gives one line; otherwise the amounts
            ' are put into buckets by source and each non-zero bucket is listed under a header.
            StrSql = "select Description,sum(AmountClaimed) as AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' group by Description"
            dt115BBC = New DataTable
            dt115BBC = GetTable(StrSql)
            If dt115BBC.Rows.Count = 1 Then
                AddRow("Less: TDS / TCS", "", "", dblTDSTCS, "", "", Line, "")
            Else

                For intE = 0 To dt115BBC.Rows.Count - 1
                    Select Case dt115BBC.Rows(intE).Item("Description").ToString
                        Case "from Salary"
                            dblTDSTCS115 = Val(dt115BBC.Rows(intE).Item("AmountClaimed").ToString)
                        Case "from Rent", "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                            dblTDSTCS116 = Val(dt115BBC.Rows(intE).Item("AmountClaimed").ToString)
                        Case "from Business / Profession"
                            dblTDSTCS117 = Val(dt115BBC.Rows(intE).Item("AmountClaimed").ToString)
                        Case "from Capital Gain"
                            dblTDSTCS118 = Val(dt115BBC.Rows(intE).Item("AmountClaimed").ToString)
                        Case "Sales of Immovable Property u/s 194IA"
                            dblTDSTCS112 = Val(dt115BBC.Rows(intE).Item("AmountClaimed").ToString)
                        Case "from Other Sources"
                            ' Other Sources and any unmatched description are added up with +=;
                            ' the other buckets take their group's amount directly.
                            dblTDSTCS119 += Val(dt115BBC.Rows(intE).Item("AmountClaimed").ToString)
                        Case Else
                            dblTDSTCS120 += Val(dt115BBC.Rows(intE).Item("AmountClaimed").ToString)
                    End Select
                Next
                AddRow("Less: TDS / TCS", "", "", "", "", "", "", "")
                If dblTDSTCS115 > 0 Then
                    AddRow("from Salary", "", dblTDSTCS115, "", "", "", "", "")
                End If
                If dblTDSTCS116 > 0 Then
                    AddRow("from House Property", "", dblTDSTCS116, "", "", "", "", "")
                End If
                If dblTDSTCS117 > 0 Then
                    AddRow("from Business / Profession", "", dblTDSTCS117, "", "", "", "", "")
                End If
                If dblTDSTCS118 > 0 Then
                    AddRow("from Capital Gain", "", dblTDSTCS118, "", "", "", "", "")
                End If
                If dblTDSTCS119 > 0 Then
                    AddRow("from Other Sources", "", dblTDSTCS119, "", "", "", "", "")
                End If
                If dblTDSTCS112 > 0 Then
                    AddRow("from Sales of Immovable Property u/s 194IA", "", dblTDSTCS112, "", "", "", "", "")
                End If
                If dblTDSTCS120 > 0 Then
                    AddRow("Other than above", "", dblTDSTCS120, "", "", "", "", "")
                End If
                ' The overall TDS total and Line are written onto the last row added. That is the
                ' last non-zero bucket, or the header row if no bucket was positive.
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Col3") = dblTDSTCS
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und3") = Line
            End If

            ' After the TDS lines, the tax after TDS from dtTaxDetails closes the block.
            AddRow("", "", "", dblTaxATDS, "", "", "", "")
        End If


        If dblAdvTaxPaid > 0 Then
            ' Only installments with a positive amount are read, in installment order. Several
            ' give a header and one line each; a single one gives one combined line.
            StrSql = "SELECT InstallmentNo, InstallmentPaid FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' and InstallmentPaid>0 order by InstallmentNo"
            dt115BBC.Clear()
            dt115BBC = New DataTable
            dt115BBC = GetTable(StrSql)
            If dt115BBC.Rows.Count > 1 Then
                AddRow("Less: Advance Tax ", "", "", dblAdvTaxPaid, "", "", "", "")
                For i As Integer = 0 To dt115BBC.Rows.Count - 1
                    ' From AY 2017-18 installments are numbered 0 to 4, with 4 meaning paid after
                    ' 15th March; earlier years use 1 to 4. The string value is matched against
                    ' numeric cases through implicit conversion, and str1 keeps its previous text
                    ' if no case matches.
                    If strAY >= "2017-18" Then
                        Select Case dt115BBC.Rows(i).Item("InstallmentNo").ToString
                            Case 0
                                str1 = "1st"
                            Case 1
                                str1 = "2nd"
                            Case 2
                                str1 = "3rd"
                            Case 3
                                str1 = "4th"
                            Case 4
                                str1 = "Paid after 15th March"
                        End Select
                    Else
                        Select Case dt115BBC.Rows(i).Item("InstallmentNo").ToString
                            Case 1
                                str1 = "1st"
                            Case 2
                                str1 = "2nd"
                            Case 3
                                str1 = "3rd"
                            Case 4
                                str1 = "4th"
                        End Select
                    End If
                    ' The last installment carries Line and is followed by the net tax payable
                    ' from dtTaxDetails.
                    If i = dt115BBC.Rows.Count - 1 Then
                        AddRow(str1 & " Installment", "", dt115BBC.Rows(i).Item("InstallmentPaid"), "", "", "", Line, "")
                        AddRow("", "", "", dblNetTaxPayable, "", "", "", "")
                    Else
                        AddRow(str1 & " Installment", "", dt115BBC.Rows(i).Item("InstallmentPaid"), "", "", "", "", "")
                    End If
                Next
            Else
                AddRow("Less: Advance Tax ", "", "", dblAdvTaxPaid, "", "", 1, "")
                AddRow("", "", "", dblNetTaxPayable, "", "", "", "")
            End If
        End If

        If dblInterestPayable > 0 Then
            AddRow("Add: Interest ", "", "", dblInterestPayable, "", "", "", "")

            ' Each interest head uses the user-entered amount when its Tic column is 1 or more,
            ' otherwise the system amount. Heads whose chosen amount is 0 are left out.
            If dtInt.Rows.Count > 0 Then
                Dim dbl234AInt, dbl234BInt, dbl234CInt, dbl234FInt As Double
                If Val(dtInt.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                    dbl234AInt = Val(dtInt.Rows(0).Item("Int234AUser").ToString)
                Else
                    dbl234AInt = Val(dtInt.Rows(0).Item("Int234ASystem").ToString)
                End If
                If Val(dtInt.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                    dbl234BInt = Val(dtInt.Rows(0).Item("Int234BUser").ToString)
                Else
                    dbl234BInt = Val(dtInt.Rows(0).Item("Int234BSystem").ToString)
                End If
                If Val(dtInt.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                    dbl234CInt = Val(dtInt.Rows(0).Item("Int234CUser").ToString)
                Else
                    dbl234CInt = Val(dtInt.Rows(0).Item("Int234CSystem").ToString)
                End If
                If Val(dtInt.Rows(0).Item("Int234FTic").ToString) >= 1 Then
                    dbl234FInt = Val(dtInt.Rows(0).Item("Int234FUser").ToString)
                Else
                    dbl234FInt = Val(dtInt.Rows(0).Item("Int234FSystem").ToString)
                End If
                If dbl234AInt > 0 Then
                    StrSql = "Select IntrestAmount,NoOfMonth FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    dtENC = New DataTable
                    dtENC = GetTable(StrSql)
                    If dtENC.Rows.Count > 0 Then
                        If Val(dtENC.Rows(0).Item("IntrestAmount").ToString) > 0 Then
                            ' The 234A month count comes from the first Interest234A row, and the
                            ' line appears only if that row's interest is positive.
                            AddRow("u/s 234A(for " & Val(dtENC.Rows(0).Item("NoOfMonth").ToString).ToString & " months)", "", dbl234AInt, "", "", "", "", "")
                        End If
                    End If
                End If
                If dbl234BInt > 0 Then
                    ' The 234B month count is the number of rows in Interest234B for this assessee
                    ' and year.
                    StrSql = "Select Count(Month) FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    AddRow("u/s 234B(for " & Val(GetSqlvalue(StrSql, Nothing).ToString).ToString & " months)", "", dbl234BInt, "", "", "", "", "")
                End If
                If dbl234CInt > 0 Then
                    AddRow("u/s 234C", "", dbl234CInt, "", "", "", "", "")
                End If
                If dbl234FInt > 0 Then
                    AddRow("u/s 234F", "", dbl234FInt, "", "", "", "", "")
                End If
            End If
        End If

        ' The detailed interest working uses only the system figures, under Sec 10, and is shown
        ' when blnShowInterestAgriWorking is on. The Double declarations convert the column text
        ' implicitly.
        If dblInterestPayable > 0 And blnShowInterestAgriWorking = True Then
            If dtInt.Rows.Count > 0 Then
                Dim int234ASystem As Double = dtInt.Rows(0).Item("Int234ASystem").ToString
                Dim int234BSystem As Double = dtInt.Rows(0).Item("Int234BSystem").ToString
                Dim int234CSystem As Double = dtInt.Rows(0).Item("Int234CSystem").ToString
                Sec = 10
                If int234ASystem > 0 Then
                    dt115BBC.Clear()
                    dt115BBC = New DataTable
                    StrSql = "Select * FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    dt115BBC = GetTable(StrSql)
                    ' Each 234A row that has an amount is listed. A missing month count shows as 0
                    ' and a missing rate as 1. Only the last row passes its interest as the fourth
                    ' AddRow argument; the others pass it as the third.
                    For intE = 0 To dt115BBC.Rows.Count - 1
                        If Not IsDBNull(dt115BBC.Rows(intE).Item("IntrestAmount")) Then
                            Dim strMonth = IIf(IsDBNull(dt115BBC.Rows(intE).Item("NoOfMonth")), "0", dt115BBC.Rows(intE).Item("NoOfMonth").ToString)
                            Dim dblRate = IIf(IsDBNull(dt115BBC.Rows(intE).Item("Rate")), "1", dt115BBC.Rows(intE).Item("Rate").ToString)
                            If intE = dt115BBC.Rows.Count - 1 Then
                                AddRow("Interest u/s 234A on Rs." & dt115BBC.Rows(intE).Item("TaxAmount").ToString & " @ " + dblRate + "% for " + strMonth.ToString + " month(s)", "", "", dt115BBC.Rows(intE).Item("IntrestAmount"), "", "", "", "")
                            Else
                                AddRow("Interest u/s 234A on Rs." & dt115BBC.Rows(intE).Item("TaxAmount").ToString & " @ " + dblRate + "% for " + strMonth.ToString + " month(s)", "", dt115BBC.Rows(intE).Item("IntrestAmount"), "", "", "", "", "")
                            End If
                        End If
                    Next
                End If
                If int234BSystem > 0 Then
                    dt115BBC.Clear()
                    dt115BBC = New DataTable
                    StrSql = "Select * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    dt115BBC = GetTable(StrSql)
                    ' Only the last 234B row is shown: its balance tax and interest, with the
                    ' month count equal to the number of rows (intE + 1).
                    intE = dt115BBC.Rows.Count - 1
                    AddRow("Interest u/s 234B on Rs." & dt115BBC.Rows(intE).Item("BalTaxPayable").ToString & " @ 1% for " & (intE + 1).ToString & " month(s)", "", "", dt115BBC.Rows(intE).Item("BalInterest"), "", "", "", "")
                End If
                If int234CSystem > 0 Then
                    Dim intI As Integer = 0
                    ' 234C comes from frmTaxDetail's advance tax grid: column 5 holds the amount
                    ' the interest is charged on and column 6 the interest. Rows 3 and 4 are
                    ' charged for 1 month, the others for 3.
                    For intE = 0 To frmTaxDetail.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                        Dim dblAdTax1 As Object = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intE, 5).Value
                        If Not Val(dblAdTax1) = 0 Then
                            Dim dblAdTax3 As Object = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intE, 6).Value
                            Dim dbldates As Object = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intE, 2).Value
                            If intE = 4 Or intE = 3 Then
                                AddRow("Interest u/s 234C on Rs." & dblAdTax1.ToString & " @ 1% for 1 month(s)", "", dblAdTax3, "", "", "", "", "")
                            Else
                                AddRow("Interest u/s 234C on Rs." & dblAdTax1.ToString & " @ 1% for 3 month(s)", "", dblAdTax3, "", "", "", "", "")
                            End If
                            ' intI is an Integer, so each interest amount becomes a whole number
                            ' as it is added. The sum then replaces Col3 on the last row added.
                            intI = intI + dblAdTax3
                        End If
                    Next
                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Col3") = intI
                End If
                ' The closing interest row adds the three system figures, e.g. 1200 + 3400 + 500 =
                ' 5100.
                AddRow("Interest", "", "", int234ASystem + int234BSystem + int234CSystem, "", "", "", "")
            End If
        End If

        'Show Paid Tax only when "Less S.A. Tax Paid" is there
        Sec = 9
        ' Sec goes back to 9. Where the TaxPaidBeforeSA column is non-zero, the combined S.A.
        ' payment is deducted before the Tax Payable line. Where it is zero, any SAPaid amount is
        ' shown after that line instead.
        If Not Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) = 0 Then
            If dblTaxPaidBeforeSA > 0 Then
                AddRow("Less S.A. Tax Paid", "", "", dblTaxPaidBeforeSA, "", "", 1, "")
            End If
        End If

        ' A zero liability still shows as payable. A negative value gives the refundable row, with
        ' both rounded through RoundNumberToNearest10.
        If dblTaxLiabilityFuture >= 0 Then
            AddRow("Tax Payable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(dblTaxLiabilityFuture), "", "", "", "")
        Else
            AddRow("Tax Refundable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(dblTaxLiabilityFuture), "", "", "", "")
        End If

        If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) = 0 Then
            If dblTaxPaidBeforeSA > 0 Then
                AddRow("S.A. Tax Paid", "", "", dblTaxPaidBeforeSA, "", "", "", "")
            End If
        End If
        ' The balance row uses the signed TaxOrRefund value: zero or positive is payable, negative
        ' is refundable.
        If dblNetDemandRefund >= 0 Then
            AddRow("Balance Tax Payable", "", "", dblNetDemandRefund, "", "", "", "")
        End If
        If dblNetDemandRefund < 0 Then
            AddRow("Balance Tax Refundable", "", "", dblNetDemandRefund, "", "", "", "")
        End If
        ''''''' Surcharge Calculation

        If blnShowSurchargeCalc = True Then

            ' Surcharge working appears when enabled. First comes the prepared summary text; then,
            ' with marginal relief, a small table of income, tax, surcharge before relief, relief
            ' and net surcharge.
            If strSurchargesCalculation <> "" Then
                AddRow("# Surcharge Calculation-[ " & strSurchargesCalculation & "]", "", "", "", "", "", "", "")
            End If

            If blnMarginalReliefOnSurcharge Then
                AddRow("# Surcharge Calculation As Per Marginal Relief", "", "", "", "", "", "", "")
                ' Total income here is rounded exactly as in the total income row earlier, with
                ' banker's rounding on the tenths.
                AddRow("Total Income", "", Math.Round((dblTotalInc + dblLTCGGross) / 10) * 10, "", "", "", "", "") 'Total Income
                AddRow("Total tax", "", dblTaxALR, "", "", "", "", "") ' Total tax
                AddRow("Surcharge@" & strSCRate.ToString & "on Total Tax ", "", Math.Round(dblTempTotalSurCharge).ToString, "", "", "", "", "") 'here dblTempTotalSurCharge is Surcharge before marginal relief
                AddRow("Marginal Relief", "", Math.Round(dblTempTotalSurCharge - dblSurcharge).ToString, "", "", Line, "", "") ' here dblSurcharge is Surcharge after marginal relief
                AddRow("Net Surcharge ", "", dblSurcharge.ToString, "", "", "", "", "")
                AddRow("Note-Marginal Relief=Calculated" & ChrW(160) & "Surcharge−70%×(Total Income−Threshold" & ChrW(160) & "for" & ChrW(160) & "surcharge*)" & vbCrLf & "*Threshold for Surcharge: The income level at which the surcharge starts (e.g., ₹50 lakh, ₹1 crore, etc.)", "", "", "", "", "", "", "")

            End If
        End If

        ' Enclosures not used as notes on tax rows are appended as numbered rows, continuing from
        ' intCount. With three enclosures and one used, they read "2. …" and "3. …". Each carries
        ' the current Sec, assessee and year so it is saved with the rest.
        If Not arArray Is Nothing Then
            For intEsop As Integer = intCount To arArray.Length - 1
                Dim rowReport As DataRow = dtReport.NewRow()
                rowReport("Sec") = Sec
                rowReport("AssesseeNo") = intAssesseeNo
                rowReport("AY") = strAY
                rowReport("Encloser") = intEsop + 1 & ". " & arArray(intEsop)
                dtReport.Rows.Add(rowReport)
            Next
        End If

        ' Trust notes go under Sec 10: the section the return was furnished under and, when the
        ' exemption text contains a colon, that text from its fourth character on.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            Sec = 10
            AddRow("• Return Furnished u/s - " & strReturnFurnished.ToString, "", "", "", "", "", "", "")
            If strNatureOfInstituation.Contains(":") Then
                AddRow("• Exemption claimed u/s - " & strNatureOfInstituation.Substring(3), "", "", "", "", "", "", "")
            End If
        End If

        Dim dtItrU As DataTable
        ' ITRU holds the updated-return figures. When a row exists, its additional-tax summary
        ' follows the balance rows.
        StrSql = "select Incsal,Inchp,IncBp,Inccg,Incothe,TotaddInc,Updretu,Totinc,TotBTI,Amtpay,Amtref,Amtvalidret,Refuclaime,Totrefissue,Retofinc,Regasstax,Refuissue ,Refunotissue,Addinc,Netmt,Taxpaid,Taxdue,IntUS234B from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtItrU = GetTable(StrSql)
        If dtItrU.Rows.Count > 0 Then
            ' The first character of Updretu picks the percentage in the label: 1 gives 25%, 2
            ' gives 50%, 3 gives 60% and anything else 70%. The amount always comes from Addinc,
            ' so the label computes nothing.
            If dtItrU.Rows(0).Item("Updretu").ToString.StartsWith("1") Then
                AddRow("Additional Tax u/s 140B [25% *( Tax payable - penalty u/s 234F)] ", "", "", dtItrU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            ElseIf dtItrU.Rows(0).Item("Updretu").ToString.StartsWith("2") Then
                AddRow("Additional Tax u/s 140B [50% *( Tax payable - penalty u/s 234F)] ", "", "", dtItrU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            ElseIf dtItrU.Rows(0).Item("Updretu").ToString.StartsWith("3") Then
                AddRow("Additional Tax u/s 140B [60% *( Tax payable - penalty u/s 234F)] ", "", "", dtItrU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            Else
                AddRow("Additional Tax u/s 140B [70% *( Tax payable - penalty u/s 234F)] ", "", "", dtItrU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            End If
            AddRow("Total Tax Payable", "", "", dtItrU.Rows(0).Item("Netmt").ToString, "", "", "", "")
            AddRow("Tax paid u/s 140B", "", "", dtItrU.Rows(0).Item("Taxpaid").ToString, "", "", Line, "")
            AddRow("Tax due", "", "", dtItrU.Rows(0).Item("Taxdue").ToString, "", "", "", "")


            ' The numbered updated-return working under Sec 12 is added only when frmITR_U has a
            ' window handle.
            If frmITR_U.IsHandleCreated Then

                Sec = 12
                If Val(dtItrU.Rows(0).Item("TotaddInc").ToString) <> 0 Then
                    AddRow("1. Additional Income -", "", "", "", "", "", "", "")
                    If Val(dtItrU.Rows(0).Item("Incsal").ToString) <> 0 Then
                        AddRow("Income From Salary", dtItrU.Rows(0).Item("Incsal").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtItrU.Rows(0).Item("Inchp").ToString) <> 0 Then
                        AddRow("Income From House Property", dtItrU.Rows(0).Item("Inchp").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtItrU.Rows(0).Item("IncBp").ToString) <> 0 Then
                        AddRow("Income From Business Or Profession", dtItrU.Rows(0).Item("IncBp").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtItrU.Rows(0).Item("Inccg").ToString) <> 0 Then
                        AddRow("Income From Capital Gains", dtItrU.Rows(0).Item("Inccg").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtItrU.Rows(0).Item("Incothe").ToString) <> 0 Then
                        AddRow("Income From Other Sources", dtItrU.Rows(0).Item("Incothe").ToString, "", "", "", "", "", "")
                    End If
                    AddRow("Total Additional Income", "", dtItrU.Rows(0).Item("TotaddInc").ToString, "", "", "", "", "")
                    AddRow("B) Total income as per last valid return", "", dtItrU.Rows(0).Item("Totinc").ToString, "", "", "", "", "")

                Else
                    AddRow("1. Additional Income", 0, "", "", "", "", "", "")
                End If
                AddRow("2.Total income", "", dtItrU.Rows(0).Item("TotBTI").ToString, "", "", "", "", "")

                ' When there is 234B interest on an issued refund, notes explain the payable or
                ' refundable figure. dblNetDemandRefund is negated before the refund note so a
                ' refund shows as positive, e.g. -8000 shows as 8000. Both notes can appear if
                ' both amounts are positive.
                If Val(dtItrU.Rows(0).Item("IntUS234B").ToString) > 0 Then
                    If Val(dtItrU.Rows(0).Item("Amtpay").ToString) > 0 Then
                        AddRow("3. Tax payable on Total Income*", dtItrU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                        AddRow("* Balance Tax Payable(" & dblNetDemandRefund.ToString() & ")+Int u/s 234B on Refund issued by DIT( " & dtItrU.Rows(0).Item("IntUS234B").ToString & ")", "", "", "", "", "", "", "")
                        AddRow("4. Amount refundable", dtItrU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")

                    End If

                    If Val(dtItrU.Rows(0).Item("Amtref").ToString) > 0 Then
                        AddRow("3. Tax payable On Total Income", dtItrU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                        AddRow("4. Amount refundable*", dtItrU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")
                        dblNetDemandRefund = -dblNetDemandRefund
                        AddRow("* Balance Tax Refundable(" & dblNetDemandRefund.ToString() & ")-Int u/s 234B on Refund issued by DIT( " & dtItrU.Rows(0).Item("IntUS234B").ToString & ")", "", "", "", "", "", "", "")

                    End If
                Else
                    AddRow("3. Tax payable On Total Income", dtItrU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                    AddRow("4. Amount refundable", dtItrU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")
                End If
                AddRow("5. Tax payable on the basis of last valid Return", dtItrU.Rows(0).Item("Amtvalidret").ToString, "", "", "", "", "", "")
                AddRow("6.(i) Refund claimed as per last valid return", dtItrU.Rows(0).Item("Refuclaime").ToString, "", "", "", "", "", "")
                AddRow("6.(ii)Total Refund issued as per last valid return, if any (including interest u/s 244A received)", dtItrU.Rows(0).Item("Totrefissue").ToString, "", "", "", "", "", "")
                AddRow("7. Fee for default in furnishing return of income u/s 234F", dtItrU.Rows(0).Item("Retofinc").ToString, "", "", "", "", "", "")
                AddRow("8. Regular Assessment Tax", dtItrU.Rows(0).Item("Regasstax").ToString, "", "", "", "", "", "")

                ' Item 9i is used when a refund was issued; otherwise 9ii shows the figure for a
                ' refund not issued.
                If Val(dtItrU.Rows(0).Item("Refuissue").ToString) > 0 Then
                    AddRow("9i. Aggregate Tax liability on additional income [3+6ii-(5+8+4)])", dtItrU.Rows(0).Item("Refuissue").ToString, "", "", "", "", "", "")
                Else
                    AddRow("9ii. Aggregate Tax liability on additional income [3+6i–(5+8+4)])", dtItrU.Rows(0).Item("Refunotissue").ToString, "", "", "", "", "", "")
                End If
                ' The same first-character rule as the summary picks the percentage label for item
                ' 10, and again the amount is Addinc.
                If dtItrU.Rows(0).Item("Updretu").ToString.StartsWith("1") Then
                    AddRow("10. Additional Tax liability on updated income [25% of (9-7)]", dtItrU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                ElseIf dtItrU.Rows(0).Item("Updretu").ToString.StartsWith("2") Then
                    AddRow("10. Additional Tax liability on updated income [50% of (9-7)]", dtItrU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                ElseIf dtItrU.Rows(0).Item("Updretu").ToString.StartsWith("3") Then
                    AddRow("10. Additional Tax liability on updated income [60% of (9-7)]", dtItrU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                Else
                    AddRow("10. Additional Tax liability on updated income [70% of (9-7)]", dtItrU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                End If
                AddRow("11. Net Tax payable (9+10) ", "", dtItrU.Rows(0).Item("Netmt").ToString, "", "", "", "", "")
                AddRow("12. Tax paid u/s 140B", "", dtItrU.Rows(0).Item("Taxpaid").ToString, "", "", Line, "", "")
                AddRow("13. Tax due (11-12)", "", dtItrU.Rows(0).Item("Taxdue").ToString, "", "", Line, "", "")

            End If

        End If
        dtItrU.Clear()

        ' The rows collected in dtReport exist only in memory until this call saves them back
        ' through StrSql2.
        Call UpdateDataSet(StrSql2, dtReport)

    End Sub

End Class
