' Writes the income-tax computation for one assessee and one assessment year into a Syncfusion
' DocIO table, line by line, from gross total income down to the final payable or refundable
' balance. Almost every figure arrives precomputed, and the code mostly formats figures rather
' than recalculating them. Figures come from row 0 of the shared dtTaxDetails table, from many
' database tables keyed by intAssesseeNo and strAY, and from controls on frmTaxDetail. Shared
' state flows both ways: it reads flags such as blnShowSlabRate and blnNewTaxRegime, and it sets
' Sec, strDueDate, strReturnDate and the slab-rate strings. Enclosure descriptions not consumed by
' tax lines are appended to dtReport at the end.
Imports System.Math
Imports Syncfusion.DocIO.DLS
Imports BriteRexAPI
Imports WindowsApplication1.frmDisplayDocCmd
Partial Public Class clsSTIncWord
    ''' <summary>
    ''' Rows are appended to ComputationTable in the order the blocks run, so moving a block moves
    ''' its lines in the report. The method takes no keys as arguments. intAssesseeNo, strAY,
    ''' strAssesseeStatus, strResStatus, dtTaxDetails, dtOption and the frmTaxDetail controls must
    ''' all be populated before the call. A runtime error anywhere jumps to err_L, is logged, and
    ''' the method returns with whatever rows were already written left in the table.
    ''' </summary>
    Private Shared Sub STTaxDetailsFromAY2025(ByRef ComputationTable As IWTable)
            Dim Income As Double
            Dim Int1CY As Double
            Dim IncomeAfterSetOff As Double
            Dim TotLossSetOff As Double
            Dim Deduction As Double
            Dim CasualIncome As Double
            Dim BussIncome As Double
            Dim LTCGAfterSetOff As Double
            Dim DeductibleAmtTotal As Double
            Dim STCG111A As Double
            Dim STCG20 As Double
            ' Being Doubles, these start at zero. Each keeps zero unless a matching description is
            ' read from TaxDetailsOther or TaxLTCGDetails, and the many "> 0" checks below use
            ' that default to decide which special-rate lines appear at all.
            Dim dblTaxPayableOnRegularIncome, dblTaxOnVDA, dblTaxOnOSincome, dblTaxOnSTCG15, dblTaxOnSTCG20, dblTaxOnSTCG30, dblTaxOnLTCG20, dblTaxOnLTCG112, dblTaxOnLTCG125, dblTaxOnNRIIncome, dblTaxOnCasualIncome, dblNRIIncome As Double
            Dim dblTaxsection115BBD As Double, dblTaxsection115BBDA As Double, dblTaxsection115BBH As Double
            Dim dblTaxsection115A1bA As Double, dblTaxsection115E1a As Double, dblTaxCarbonCredit As Double, dblTaxsection115BBE As Double, dblTaxsection115BBF As Double
            Dim dblTaxOnDividend As Double, dblTaxOnDividend115A As Double, dblTaxOnDividend115ACA As Double, dblTaxOnDividend115AD As Double, dblTaxOnDividend115AC As Double
            Dim dblTaxInterest115A1ai As Double, dblTaxInterest115A1aiia As Double, dblTaxInterest115A1aiiaa As Double, dblTaxInterest115A1aiiab As Double
            Dim str As String
            ' These income buckets pair with the tax amounts above. For example, dblStcg15 holds
            ' the income whose tax is dblTaxOnSTCG15, and both come from the same TaxDetailsOther
            ' row.
            Dim dblStcg15 As Double, dblStcg20 As Double, dblStcg30 As Double, dblLtcg10 As Double, dblLtcg125 As Double, dblLtcg20 As Double
            Dim dblLossTot As Double
            Dim dblRemuneration As Double, dblInterest As Double
            Dim blnAOPBOIALlocationChecked As Boolean
            Dim strAOPBOIprev As String
            Dim strReturnFurnished As String
            ' Holds enclosure descriptions. It stays Nothing when the Enclosure query returns no
            ' rows, which is why every later access is guarded by blnEnc or an Is Nothing test.
            Dim r() As String
            Dim i As Integer, a As Integer
            Dim strWork As String
            ' Loss amounts are first filled from the current-year BfLosses row for the
            ' current-year listing. Further down, the preceding-years block resets them and
            ' refills them from a different row, so the same variables carry two meanings in
            ' sequence.
            Dim dblHpLoss As Double, dblDepositLoss As Double, dblRaceHorseLoss As Double, dblBussAllowanceLoss As Double, dblBussLoss As Double, dblSpeculationLoss As Double, dblSpecifiedLoss As Double
            ' The CSO variables hold capital-loss amounts per rate bucket (15, 20, 30, other, 10,
            ' 12.5 and 20 percent). These are read from BfLosses columns with the matching names.
            Dim dblStcg15CSO As Double, dblStcg20CSO As Double, dblStcg30CSO As Double, dblStcgOtherCSO As Double, dblLtcg10CSO As Double, dblLtcg125CSO As Double, dblLtcg20CSO As Double
            Dim dblTdsSal As Double, dblTdsHp As Double, dblTdsBp As Double, dblTdsCg As Double, dblTdsu194IA As Double, dblTdsOs As Double, dblTdsOth As Double
            Dim dtTax As New DataTable
            Dim ITRLossCF As DataRow()
            Dim ITRULosses As DataRow
            ' Unstructured error handling covers the whole body. Any exception, including indexing
            ' a missing row or converting a non-numeric string, transfers to err_L instead of
            ' propagating to the caller.
            On Error GoTo err_L
            ' bytRow is a cursor into r. Each special-rate tax line that is printed consumes the
            ' next enclosure and advances the cursor, and the final loop writes only r(bytRow)
            ' onward into dtReport. An enclosure is therefore used once, either beside a tax line
            ' or in the trailing list.
            Dim bytRow As Int16 = 0
            Dim strEnc As String = ""
            Dim blnEnc As Boolean = False
            ' Enclosure rows are copied in query order into r. ReDim Preserve grows the array by
            ' one element per row, so three rows give r(0) to r(2). blnEnc records that at least
            ' one exists.
            StrSql = "Select EnclosureDes From Enclosure where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim dtTemp As DataTable = GetTable(StrSql)
            If dtTemp.Rows.Count > 0 Then
                blnEnc = True
                For A = 0 To dtTemp.Rows.Count - 1
                    ReDim Preserve r(A)
                    r(A) = dtTemp.Rows(A).Item("EnclosureDes").ToString
                Next
            End If
            ' Reset discards both rows and columns, so the same variable can be pointed at a
            ' differently shaped query result further down.
            dtTemp.Reset()
            ' Val returns 0 for an empty or non-numeric cell, so a missing figure prints and
            ' compares as zero instead of raising. Row 0 of dtTaxDetails must exist, or the
            ' indexing raises and the method ends through err_L.
            IncomeAfterSetOff = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString)
            TotLossSetOff = Val(dtTaxDetails.Rows(0).Item("TotLossSetOff").ToString)
            Deduction = Val(dtTaxDetails.Rows(0).Item("Deduction").ToString)
            CasualIncome = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString)
            BussIncome = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
            LTCGAfterSetOff = Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            DeductibleAmtTotal = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
            STCG111A = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
            STCG20 = Val(dtTaxDetails.Rows(0).Item("STCG20").ToString)
            Dim AgriIncome As Double = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
            Dim AgriReceipts As Double = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
            Dim AgriExpenses As Double = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)
            Dim dblTaxOnTotalIncome As Double = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
            Dim dblLTCGTax As Double = Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString)
            Dim dblTaxRebate As Double = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString)
            Dim dblTaxAfterRebate As Double = Val(dtTaxDetails.Rows(0).Item("TaxAfterRebate").ToString)
            Dim dblSurcharge As Double = Val(dtTaxDetails.Rows(0).Item("Surcharge").ToString)
            Dim TaxPlusSurcharge As Double = Val(dtTaxDetails.Rows(0).Item("TaxPlusSurcharge").ToString)
            Dim EduCess As Double = Val(dtTaxDetails.Rows(0).Item("EduCess").ToString)
            Dim TaxPlusCess As Double = Val(dtTaxDetails.Rows(0).Item("TaxPlusCess").ToString)
            Dim Relief As Double = Val(dtTaxDetails.Rows(0).Item("Relief").ToString)
            Dim TaxAftRelief As Double = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
            Dim TDSTCS As Double = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString)
            Dim TaxAfterTDS As Double = Val(dtTaxDetails.Rows(0).Item("TaxAfterTDS").ToString)
            Dim AdvTaxPaid As Double = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
            Dim NetTaxPayable As Double = Val(dtTaxDetails.Rows(0).Item("NetTaxPayable").ToString)
            Dim SaTaxPayable As Double = Val(dtTaxDetails.Rows(0).Item("SAPayable").ToString)
            ' The doubled ToString is harmless, because the first call already yields a String and
            ' the second returns that same text.
            Dim SaTax As Double = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString.ToString)
            Dim dblTaxOtherTaxPaidBeforeSA As Double = Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)
            ' Self-assessment tax shown later is the sum of the SAPaid figure and TaxPaidBeforeSA.
            ' For example, 20000 and 5000 print as 25000.
            SaTax = SaTax + dblTaxOtherTaxPaidBeforeSA
            Dim TaxOrRefund As Double = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
            Dim TaxCredit As Double = Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)
            Dim TaxAftReliefAndCredit As Double = Val(dtTaxDetails.Rows(0).Item("TaxAftReliefAndCredit").ToString)
            Dim IntTotalPayable As Double = Val(dtTaxDetails.Rows(0).Item("InterestPayable").ToString)

            ' Int1CY starts as the sum of CurrYearIncome over all CurrSetOff rows for the assessee
            ' and year. GetSqlvalue is expected to return a single scalar, and Val turns an empty
            ' or null sum into 0.
            StrSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Int1CY = Val(GetSqlvalue(StrSql, Nothing))
            ' Casual income and several special-rate incomes below are added on top, so Int1CY
            ' becomes the gross total income printed further down and later reduced by
            ' brought-forward set-off.
            Int1CY = Int1CY + CasualIncome
            StrSql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dtTemp = New DataTable
            dtTemp = GetTable(StrSql)
            If dtTemp.Rows.Count > 0 Then
                For jj As Integer = 0 To dtTemp.Rows.Count - 1
                    ' Descriptions are matched as exact strings, including their spelling and
                    ' spacing. A row whose text matches no Case is ignored. For repeated
                    ' descriptions, plain assignments keep the last row, while the "Int1CY +="
                    ' additions accumulate across every matching row.
                    Select Case dtTemp.Rows(jj)("Description").ToString
                        Case "Regular Income"
                            ' Regular income is only the part taxed at slab rates. It is later
                            ' clamped to be non-negative and used in the basic-exemption
                            ' adjustment and the AOP/BOI remuneration deduction.
                            Income = Val(dtTemp.Rows(jj)("Income").ToString)
                            dblTaxPayableOnRegularIncome = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "STCG Taxable@15%"
                            dblStcg15 = Val(dtTemp.Rows(jj)("Income").ToString)
                            dblTaxOnSTCG15 = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "STCG Taxable@20%"
                            dblStcg20 = Val(dtTemp.Rows(jj)("Income").ToString)
                            dblTaxOnSTCG20 = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "STCG Taxable@30%"
                            dblStcg30 = Val(dtTemp.Rows(jj)("Income").ToString)
                            dblTaxOnSTCG30 = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "Virtual Asset u/s 115BBH"
                            ' dblTaxOnVDA receives the income column, not the tax. The tax goes
                            ' into dblTaxsection115BBH, and the income figure is what the "Virtual
                            ' Asset" line prints.
                            dblTaxOnVDA = Val(dtTemp.Rows(jj)("Income").ToString)
                            dblTaxsection115BBH = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Winning Receipts"
                            ' Only the tax is read for winning receipts. The income itself already
                            ' reached Int1CY through CasualIncome above, so it is not added a
                            ' second time here.
                            dblTaxOnCasualIncome = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "u/s 115BBD"
                            dblTaxsection115BBD = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "Dividend u/s 115BBDA"
                            dblTaxsection115BBDA = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Deemed Income u/s 115BBE"
                            dblTaxsection115BBE = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Income u/s 115BBF"
                            dblTaxsection115BBF = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "u/s 115A(1)(b)(A)"
                            dblTaxsection115A1bA = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "Investment Income u/s 115E(a)"
                            dblTaxsection115E1a = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "Carbon Credits u/s 115BBG"
                            dblTaxCarbonCredit = Val(dtTemp.Rows(jj)("Tax").ToString)
                        Case "Dividends u/s 115A(1)(a)(i)"
                            dblTaxOnDividend115A = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "OS income chargeable @ DTAA rates"
                            dblTaxOnOSincome = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Dividends u/s 115AC"
                            dblTaxOnDividend115AC = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Dividends u/s 115A(1)(a)(A)"
                            dblTaxOnDividend = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Dividends u/s 115ACA(1)(a)"
                            dblTaxOnDividend115ACA = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Dividends u/s 115AD(1)(i)"
                            dblTaxOnDividend115AD = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Interest Recieved u/s 115A(1)(a)(ii)"
                            dblTaxInterest115A1ai = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Interest Recieved u/s 115A(1)(a)(iia)"
                            dblTaxInterest115A1aiia = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Interest Recieved u/s 115A(1)(a)(iiaa)"
                            dblTaxInterest115A1aiiaa = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                        Case "Interest Recieved u/s 115A(1)(a)(iiab)"
                            dblTaxInterest115A1aiiab = Val(dtTemp.Rows(jj)("Tax").ToString)
                            Int1CY += Val(dtTemp.Rows(jj)("Income").ToString)
                    End Select
                Next
            End If
            dtTemp.Reset()
            ' The column is named Desctiption in this table and must be spelled that way in the
            ' query and the comparisons below.
            StrSql = "select Desctiption,LTCG,Tax from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTemp = New DataTable
            dtTemp = GetTable(StrSql)
            For i = 0 To dtTemp.Rows.Count - 1
                ' Two descriptions share the 10 percent bucket and are summed. For example, LTCG10
                ' at 100000 with tax 10000 and LTCG112A at 50000 with tax 5000 give dblLtcg10 =
                ' 150000 and dblTaxOnLTCG112 = 15000.
                If dtTemp.Rows(i)("Desctiption").ToString = "LTCG10" Or dtTemp.Rows(i)("Desctiption").ToString = "LTCG112A" Then
                    dblLtcg10 = dblLtcg10 + Val(dtTemp.Rows(i)("LTCG").ToString)
                    dblTaxOnLTCG112 = dblTaxOnLTCG112 + Val(dtTemp.Rows(i)("Tax").ToString)
                ElseIf dtTemp.Rows(i)("Desctiption").ToString = "LTCG20" Then
                    ' Unlike the other two buckets, LTCG20 is assigned rather than added, so if
                    ' several LTCG20 rows exist only the last row read is kept.
                    dblLtcg20 = Val(dtTemp.Rows(i)("LTCG").ToString)
                    dblTaxOnLTCG20 = Val(dtTemp.Rows(i)("Tax").ToString)
                ElseIf dtTemp.Rows(i)("Desctiption").ToString = "LTCG125" Or dtTemp.Rows(i)("Desctiption").ToString = "LTCG112A125" Then
                    ' LTCG125 and LTCG112A125 are summed into the 12.5 percent bucket in the same
                    ' way as the 10 percent pair above.
                    dblLtcg125 = dblLtcg125 + Val(dtTemp.Rows(i)("LTCG").ToString)
                    dblTaxOnLTCG125 = dblTaxOnLTCG125 + Val(dtTemp.Rows(i)("Tax").ToString)
                End If

            Next
            dtTemp.Reset()
            ' Negative regular income is shown as 0. It then also fails the "Income > 0" test that
            ' gates the basic-exemption adjustment block.
            Income = IIf(Income > 0, Income, 0)
            ' For AOP and BOI assessees, member remuneration and interest are fetched so they can
            ' be shown as deductions from regular income when allocation has been marked as
            ' determined.
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                StrSql = "select AOPSharesDetermined from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                strAOPBOIprev = GetSqlvalue(StrSql, Nothing).ToString
                ' An absent or empty config value is treated as "False". The string is then
                ' converted to Boolean by the assignment, so "True" or "False" text maps directly
                ' to the flag.
                If strAOPBOIprev = "" Then strAOPBOIprev = "False"
                blnAOPBOIALlocationChecked = IIf(strAOPBOIprev = "", False, strAOPBOIprev)
                ' The SUM query yields one row even when no allocations exist. In that case the
                ' columns are null and Val turns them into 0.
                StrSql = "Select sum(Remuneration) as Remuneration,sum(Interest)as Interest from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                dtTemp = New DataTable
                dtTemp = GetTable(StrSql)
                If dtTemp.Rows.Count > 0 Then
                    dblRemuneration = Val(dtTemp.Rows(0)("Remuneration").ToString)
                    dblInterest = Val(dtTemp.Rows(0)("Interest").ToString)
                End If
                dtTemp.Reset()
            End If
            Dim dtAOPTrust As New DataTable
            strReturnFurnished = ""
            strWork = ""
            ' Both trust statuses print a header and delegate the trust-specific rows to
            ' AOP_Trust2024, using the first AOPTrustDetails row. strWork is set here and reused
            ' later as a scratch variable in the TDS loop.
            If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                StrSql = "Select * From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"
                dtAOPTrust = GetTable(StrSql)
                If dtAOPTrust.Rows.Count > 0 Then
                    AddRowWithData(ComputationTable, "Trust Computation Details:", "", , , , , , , , , , , , , , , True)
                    strReturnFurnished = dtAOPTrust.Rows(0)("ReturnFurnished").ToString
                    strWork = dtAOPTrust.Rows(0)("Us10ExemptDesc1").ToString
                    AOP_Trust2024(dtAOPTrust)
                End If
            End If

            ' ITRCFTable holds every BfLosses row for the assessee and year. It is filtered three
            ' ways: by the current year's LossAY here, by an empty LossAY with RowID 11 for
            ' preceding-year totals, and by non-empty LossAY with RowID below 9 for per-year
            ' detail.
            StrSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Dim ITRCFTable As DataTable = GetTable(StrSql)
            ITRLossCF = ITRCFTable.Select("LossAY='" & strAY & "'")

            ' The loop assigns rather than adds, so with several rows for the current LossAY the
            ' last one in table order supplies every current-year loss figure.
            For Each ITRULosses In ITRLossCF
                dblHpLoss = Val(ITRULosses("HPLoss").ToString)
                dblSpeculationLoss = Val(ITRULosses("SpeculationLoss").ToString)
                dblBussLoss = Val(ITRULosses("BussLoss").ToString)
                dblDepositLoss = Val(ITRULosses("DepreciationLoss").ToString)
                dblBussAllowanceLoss = Val(ITRULosses("BussAllowanceLoss").ToString)
                dblSpecifiedLoss = Val(ITRULosses("SpecifiedLoss").ToString)
                dblStcg15CSO = Val(ITRULosses("STCG15").ToString)
                dblStcg20CSO = Val(ITRULosses("STCG20").ToString)
                dblStcg30CSO = Val(ITRULosses("STCG30").ToString)
                dblStcgOtherCSO = Val(ITRULosses("STCGOther").ToString)
                dblLtcg10CSO = Val(ITRULosses("LTCG10").ToString)
                dblLtcg125CSO = Val(ITRULosses("LTCG125").ToString)
                dblLtcg20CSO = Val(ITRULosses("LTCG20").ToString)
                dblRaceHorseLoss = Val(ITRULosses("RaceHorseLoss").ToString)
            Next
            ' dblDepCurrentYear is a shared value. Only house property, business and current-year
            ' depreciation enter this total, and the capital and other loss types are not part of
            ' it.
            dblLossTot = dblHpLoss + dblBussLoss + dblDepCurrentYear
            ' When there is no positive or negative income at all, the loss total becomes a
            ' negative gross figure so the loss branch below reports it. For example, an HP loss
            ' of 200000 and depreciation of 50000 make Int1CY equal -250000.
            If Int1CY = 0 Then Int1CY = -dblLossTot
            ' For one specific licensed user id the Gross Total Income line is printed whatever
            ' the sign of Int1CY. For every other user it appears only when Int1CY is positive.
            If LicenseUserId = "licensee@mail.example" Then
                AddRowWithData(ComputationTable, "Gross Total Income", "", "", CStr(Int1CY), True, , , , , , True, , , , , , , , , , True)
            ElseIf Int1CY > 0 Then
                AddRowWithData(ComputationTable, "Gross Total Income", "", "", CStr(Int1CY), True, , , , , , True, , , , , , , , , , True)
            End If

            ' The inner test is satisfied whenever the outer one is. Int1CY is reduced here so the
            ' later "Total Loss" line and the non-resident total income use the post-set-off
            ' figure. For example, 800000 less 150000 leaves 650000.
            If TotLossSetOff > 0 Then
                AddRowWithData(ComputationTable, "Less: Total brought forward losses adjusted", "", "", CStr(TotLossSetOff), True)
                If Deduction > 0 Or TotLossSetOff > 0 Then
                    Int1CY -= TotLossSetOff
                    AddRowWithData(ComputationTable, "Gross Total Income (After setoff of losses)", "", "", CStr(Int1CY), True, , , , , , True, , , , , , , , , , True)
                End If
            End If
            strDueDate = ""
            strReturnDate = ""
            ' dtOne is kept alive for the interest section further down. Row 0 must exist, or the
            ' indexing raises and the method ends through err_L. The due and filing dates are
            ' copied into shared strings used in the interest footnote.
            StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" + strAY + "' ;"
            Dim dtOne As DataTable = GetTable(StrSql)
            strDueDate = dtOne.Rows(0).Item("DueDate").ToString
            strReturnDate = dtOne.Rows(0).Item("ReturnFileOn").ToString
            ' This is the loss path, taken when income is negative after set-off or when
            ' current-year depreciation exists. The else path handles ordinary positive income.
            ' Sec tags the report section for enclosure rows written to dtReport at the end.
            If Int1CY < 0 Or dblDepCurrentYear > 0 Then
                Sec = 8
                ' Both dates are converted once either parses, so both columns must hold dates for
                ' this branch to continue past the CDate calls.
                If IsDate(dtOne.Rows(0).Item("ReturnFileOn").ToString) Or IsDate(dtOne.Rows(0).Item("DueDate").ToString) Then
                    Dim ReturnFileOn As Date = CDate(dtOne.Rows(0).Item("ReturnFileOn").ToString)
                    Dim DueDate As Date = CDate(dtOne.Rows(0).Item("DueDate").ToString)
                    ' For a return filed after the due date, only the income or loss line is
                    ' printed. The current-year carry-forward listing appears only in the on-time
                    ' branch below.
                    If ReturnFileOn > DueDate Then
                        If Int1CY > 0 Then
                            If Val(frmTaxDetail.txtAllowableDeduction.Text) > 0 Then AddRowWithData(ComputationTable, "Deductions Claimed under CHAPTER VI A", "", "", frmTaxDetail.txtAllowableDeduction.Text, True, , , , , , True)
                            ' Total income is rounded to the nearest 10 with Math.Round, which
                            ' rounds halves to even. For example, 123456 becomes 12345.6, then
                            ' 12346, then 123460, while 123445 becomes 12344.5, then 12344, then
                            ' 123440.
                            AddRowWithData(ComputationTable, "Total Income (rounded off u/s 288A)", "", "", CStr(Round((IncomeAfterSetOff + LTCGAfterSetOff) / 10) * 10), True, , , , , , True)
                        Else
                            'No need to print deduction 80 if there is a loss
                            AddRowWithData(ComputationTable, "Total Loss", "", "", CStr(Int1CY), True, , , , , , True)
                        End If
                    Else
                        If Int1CY > 0 Then
                            If Val(frmTaxDetail.txtAllowableDeduction.Text) > 0 Then AddRowWithData(ComputationTable, "Deductions Claimed under CHAPTER VI A", "", "", frmTaxDetail.txtAllowableDeduction.Text, True, , , , , , True)
                            AddRowWithData(ComputationTable, "Total Income (rounded off u/s 288A)", "", "", CStr(Round((IncomeAfterSetOff + LTCGAfterSetOff) / 10) * 10), True, , , , , , True)
                        Else
                            AddRowWithData(ComputationTable, "Total Loss", "", "", CStr(Int1CY), True, , , , , , True, , , , , , , , , , True)
                        End If
                        ' Each positive component gets its own bullet, and i counts the bullets
                        ' actually printed. The order of these If blocks fixes the order of the
                        ' bullets in the report.
                        If dblLossTot > 0 Or dblDepCurrentYear Then
                            i = 0
                            AddRowWithData(ComputationTable, "Current Years Losses Carried Forward ", "", "", "", True)
                            If dblHpLoss > 0 Then
                                AddRowWithData(ComputationTable, "•  House Property Loss Rs.", dblHpLoss.ToString)
                                i = i + 1
                            End If
                            If dblBussLoss > 0 Then
                                AddRowWithData(ComputationTable, "•  Business/Profession Loss Rs.", dblBussLoss.ToString)
                                i = i + 1
                            End If
                            If dblSpeculationLoss > 0 Then
                                AddRowWithData(ComputationTable, "•  Speculation Business Loss Rs.", dblSpeculationLoss.ToString)
                                i = i + 1
                            End If
                            If dblSpecifiedLoss > 0 Then
                                AddRowWithData(ComputationTable, "•  Specified Business Loss Rs.", dblSpecifiedLoss.ToString)
                                i = i + 1
                            End If
                            If dblDepCurrentYear > 0 Then
                                AddRowWithData(ComputationTable, "•  Business Depreciation Rs.", dblDepCurrentYear.ToString)
                                i = i + 1
                            End If
                            If dblBussAllowanceLoss > 0 Then
                                AddRowWithData(ComputationTable, "•  Allowance u/s 35(4) Rs.", dblBussAllowanceLoss.ToString)
                                i = i + 1
                            End If
                            If dblStcg15CSO > 0 Then
                                AddRowWithData(ComputationTable, "•  STCG (@ 15%) Loss Rs.", dblStcg15CSO.ToString)
                                i = i + 1
                            End If
                            If dblStcg20CSO > 0 Then
                                AddRowWithData(ComputationTable, "•  STCG (@ 20%) Loss Rs.", dblStcg20CSO.ToString)
                                i = i + 1
                            End If
                            If dblStcg30CSO > 0 Then
                                AddRowWithData(ComputationTable, "•  STCG (@ 30%) Loss Rs.", dblStcg30CSO.ToString)
                                i = i + 1
                            End If
                            If dblStcgOtherCSO > 0 Then
                                AddRowWithData(ComputationTable, "•  STCG (Applicable Rate) Loss Rs.", dblStcgOtherCSO.ToString)
                                i = i + 1
                            End If
                            If dblLtcg10CSO > 0 Then
                                AddRowWithData(ComputationTable, "•  LTCG (@ 10%) Loss Rs.", dblLtcg10CSO.ToString)
                                i = i + 1
                            End If
                            If dblLtcg125CSO > 0 Then
                                AddRowWithData(ComputationTable, "•  LTCG (@ 12.5%) Loss Rs.", dblLtcg125CSO.ToString)
                                i = i + 1
                            End If
                            If dblLtcg20CSO > 0 Then
                                AddRowWithData(ComputationTable, "•  LTCG (@ 20%) Loss Rs.", dblLtcg20CSO.ToString)
                                i = i + 1
                            End If
                            If dblRaceHorseLoss > 0 Then
                                AddRowWithData(ComputationTable, "•  Race Horses Loss Rs. ", dblRaceHorseLoss.ToString)
                                i = i + 1
                            End If
                            ' The total row appears only when two or more bullets were printed.
                            ' With a single component, the bullet already equals the total. For
                            ' example, HP 200000 and depreciation 50000 give two bullets and a
                            ' total of 250000.
                            If i >= 2 Then
                                AddRowWithData(ComputationTable, "Total Current Years Losses Carried Forward", CStr(dblHpLoss + dblBussLoss + dblSpeculationLoss + dblSpecifiedLoss + dblDepCurrentYear + dblBussAllowanceLoss + dblStcg15CSO + dblStcg30CSO + dblStcgOtherCSO + dblLtcg10CSO + dblLtcg20CSO + dblStcg20CSO + dblLtcg125CSO + dblRaceHorseLoss), "", "", True, , , , , , , , , True)
                            End If
                        End If
                    End If
                End If
            Else
                ' This is the positive-income path. The deduction comes straight from the form's
                ' text box rather than dtTaxDetails, so the frmTaxDetail form must be loaded with
                ' current values.
                If Val(frmTaxDetail.txtAllowableDeduction.Text) > 0 Then AddRowWithData(ComputationTable, "Deductions Claimed under CHAPTER VI A", "", "", frmTaxDetail.txtAllowableDeduction.Text, True, , , , , , True)
                If strResStatus = "Resident" Or strResStatus = "R-NOR" Then
                    ' Residents and R-NOR use the precomputed after-set-off income plus LTCG.
                    ' Every other residential status uses gross income less DeductibleAmtTotal,
                    ' rounded to the nearest 10.
                    AddRowWithData(ComputationTable, "Total Income (rounded off u/s 288A)", "", "", CStr(Round((IncomeAfterSetOff + LTCGAfterSetOff) / 10) * 10), True, , , , , , True)
                Else
                    ' For example, Int1CY 654321 less 150000 is 504321, which becomes 50432.1,
                    ' then 50432, then 504320.
                    AddRowWithData(ComputationTable, "Total Income (rounded off u/s 288A)", "", "", CStr(Round((Int1CY - DeductibleAmtTotal) / 10) * 10), True, , , , , , True)
                End If
                ' Unlike the loss path, this listing is also triggered when only certain
                ' capital-loss buckets are positive, even if the house property and business total
                ' is zero.
                If dblLossTot > 0 Or dblLtcg10CSO > 0 Or dblStcg15CSO > 0 Or dblLtcg125CSO > 0 Or dblStcg20CSO > 0 Then
                    i = 0
                    AddRowWithData(ComputationTable, "Current Years Losses Carried Forward ", "", "", "", True)
                    If dblHpLoss > 0 Then
                        AddRowWithData(ComputationTable, "•  House Property Loss Rs.", dblHpLoss.ToString)
                        i = i + 1
                    End If
                    If dblBussLoss > 0 Then
                        AddRowWithData(ComputationTable, "•  Business/Profession Loss Rs.", dblBussLoss.ToString)
                        i = i + 1
                    End If
                    If dblSpeculationLoss > 0 Then
                        AddRowWithData(ComputationTable, "•  Speculation Business Loss Rs.", dblSpeculationLoss.ToString)
                        i = i + 1
                    End If
                    If dblSpecifiedLoss > 0 Then
                        AddRowWithData(ComputationTable, "•  Specified Business Loss Rs.", dblSpecifiedLoss.ToString)
                        i = i + 1
                    End If
                    If dblDepCurrentYear > 0 Then
                        AddRowWithData(ComputationTable, "•  Business Depreciation Rs.", dblDepCurrentYear.ToString)
                        i = i + 1
                    End If
                    If dblBussAllowanceLoss > 0 Then
                        AddRowWithData(ComputationTable, "•  Allowance u/s 35(4) Rs.", dblBussAllowanceLoss.ToString)
                        i = i + 1
                    End If
                    If dblStcg15CSO > 0 Then
                        AddRowWithData(ComputationTable, "•  STCG (@ 15%) Loss Rs.", dblStcg15CSO.ToString)
                        i = i + 1
                    End If
                    If dblStcg20CSO > 0 Then
                        AddRowWithData(ComputationTable, "•  STCG (@ 20%) Loss Rs.", dblStcg20CSO.ToString)
                        i = i + 1
                    End If
                    If dblStcg30CSO > 0 Then
                        AddRowWithData(ComputationTable, "•  STCG (@ 30%) Loss Rs.", dblStcg30CSO.ToString)
                        i = i + 1
                    End If
                    If dblStcgOtherCSO > 0 Then
                        AddRowWithData(ComputationTable, "•  STCG (Applicable Rate) Loss Rs.", dblStcgOtherCSO.ToString)
                        i = i + 1
                    End If
                    If dblLtcg10CSO > 0 Then
                        AddRowWithData(ComputationTable, "•  LTCG (@ 10%) Loss Rs.", dblLtcg10CSO.ToString)
                        i = i + 1
                    End If
                    If dblLtcg125CSO > 0 Then
                        AddRowWithData(ComputationTable, "•  LTCG (@ 12.5%) Loss Rs.", dblLtcg125CSO.ToString)
                        i = i + 1
                    End If
                    If dblLtcg20CSO > 0 Then
                        AddRowWithData(ComputationTable, "•  LTCG (@ 20%) Loss Rs.", dblLtcg20CSO.ToString)
                        i = i + 1
                    End If
                    If dblRaceHorseLoss > 0 Then
                        AddRowWithData(ComputationTable, "•  Race Horses Loss Rs. ", dblRaceHorseLoss.ToString)
                        i = i + 1
                    End If
                    If i >= 2 Then
                        AddRowWithData(ComputationTable, "Total Current Years Losses Carried Forward", CStr(dblHpLoss + dblBussLoss + dblSpeculationLoss + dblSpecifiedLoss + dblDepositLoss + dblBussAllowanceLoss + dblStcg15CSO + dblStcg30CSO + dblStcgOtherCSO + dblLtcg10CSO + dblLtcg20CSO + dblStcg20CSO + dblLtcg125CSO + dblRaceHorseLoss), "", "", True, , , , , , , , , True)
                    End If
                End If
            End If
            ' The income is itemised by head only when some capital gain exists. Otherwise only
            ' the AOP/BOI deduction lines in the ElseIf below may appear.
            If LTCGAfterSetOff > 0 Or STCG111A > 0 Or STCG20 > 0 Then
                AddRowWithData(ComputationTable, "• Regular Income", "", CStr(Income))
                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                    If blnAOPBOIALlocationChecked = True Then
                        AddRowWithData(ComputationTable, "Less: Remuneration to Members:", "", CStr(dblRemuneration))
                        AddRowWithData(ComputationTable, "Less: Interest to Members:", "", CStr(dblInterest))
                        ' The net regular income is floored at zero. For example, Income 500000
                        ' less interest 80000 and remuneration 120000 gives 300000, and with
                        ' remuneration of 450000 it prints 0.
                        AddRowWithData(ComputationTable, "Total Regular Income after Interest and Remuneration:", "", CStr(IIf(Income - dblInterest - dblRemuneration > 0, Round((Income - dblInterest - dblRemuneration)), 0)), , , , , , , , , , , , , , , , , True)
                    End If
                End If
                If STCG111A > 0 Or STCG20 > 0 Then
                    ' The 15 and 20 percent short-term buckets are printed together as one section
                    ' 111A figure.
                    AddRowWithData(ComputationTable, "• Short Term Capital Gain u/s 111A ", "", CStr(dblStcg15 + dblStcg20))
                End If
                If dblTaxOnSTCG30 > 0 Then
                    AddRowWithData(ComputationTable, "• Short Term Capital Gain @30% ", "", CStr(dblStcg30))
                End If
                If dblTaxsection115BBH > 0 Then
                    AddRowWithData(ComputationTable, "• Virtual Asset u/s 115BBH @30% ", "", CStr(dblTaxOnVDA))
                End If
                ' The anonymous-donation sum is printed only for the two trust statuses, and only
                ' inside the LTCG branch, so a trust without LTCG does not show it here.
                StrSql = "select sum(AnonymousDonation) from OthIncOfRelative where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                Dim dblAnonymousDonation As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
                If dblNRIIncome > 0 Then
                    AddRowWithData(ComputationTable, "• NRI Income u/s 115A ", "", CStr(dblNRIIncome))
                End If
                If LTCGAfterSetOff > 0 Then
                    AddRowWithData(ComputationTable, "• Long Term Capital Gain", "", CStr(LTCGAfterSetOff))
                    If dblAnonymousDonation > 0 And (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") Then
                        AddRowWithData(ComputationTable, "   Anonymous Donation u/s 115BBC", "", CStr(dblAnonymousDonation))
                    End If
                End If
            ElseIf (strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI") And blnAOPBOIALlocationChecked = True Then
                AddRowWithData(ComputationTable, "Less: Remuneration to Members:", "", CStr(dblRemuneration))
                AddRowWithData(ComputationTable, "Less: Interest to Members:", "", CStr(dblInterest))
                AddRowWithData(ComputationTable, "Total Regular Income after Interest and Remuneration:", "", CStr(IIf(Income - dblInterest - dblRemuneration > 0, Round(Income - dblInterest - dblRemuneration), 0)), , , , , , , , , , , , , , , , , True)
            End If


            ' When regular income is below the basic exemption limit, the unused limit is offset
            ' against special-rate income in a fixed order: STCG at 30 percent, then 111A STCG,
            ' then LTCG. The VDA and casual items are listed as excluded and are never reduced.
            If blnShowSlabRate Then
                ' Check the basic exception is there then display the used and balance basic exemption
                If Income > 0 Then
                    If Income < dblBasicExemptionLimit Then
                        ' TempImcome is the unused exemption and is positive here because Income <
                        ' limit. For example, a limit of 300000 and income of 200000 leave 100000.
                        ' STCG30 of 60000 is fully absorbed, leaving 40000. STCG111A of 50000 then
                        ' leaves 10000 taxable, and LTCG is untouched.
                        Dim TempImcome = dblBasicExemptionLimit - Income
                        AddRowWithData(ComputationTable, " ★ Adjustment of Basic Exemption Limit with Special Rate Income")
                        AddRowWithData(ComputationTable, "    Regular Income ", Income)
                        AddRowWithData(ComputationTable, "    Basic Exemption Limit ", dblBasicExemptionLimit)
                        AddRowWithData(ComputationTable, "    Balance basic exemption Amount " & dblBasicExemptionLimit.ToString & "-" & Income.ToString, TempImcome)
                        AddRowWithData(ComputationTable, " ")
                        AddRowWithData(ComputationTable, " ✔ Adjustment Allowed From Higher Rate to Lower Rate (you can use Balance basic exemption limit):")
                        If dblStcg30 > 0 Then
                            Dim Income30 = dblStcg30
                            If Income30 > 0 Then
                                ' When the STCG exceeds the balance, the printed amount is the
                                ' STCG still taxable after the offset and the balance drops to
                                ' zero. Otherwise the whole STCG is absorbed and the reduced
                                ' balance carries into the next bucket.
                                If dblStcg30 > TempImcome Then
                                    Income30 = Income30 - TempImcome
                                    AddRowWithData(ComputationTable, "    STCG Income-@30%-" & dblStcg30.ToString & "-" & TempImcome.ToString, Income30)
                                    TempImcome = 0
                                Else
                                    AddRowWithData(ComputationTable, "    STCG Income-@30%-Adjust with Balance Basic exemption limit Amount    " & TempImcome.ToString & "-" & dblStcg30.ToString)
                                    TempImcome = TempImcome - dblStcg30
                                    AddRowWithData(ComputationTable, "    Balance Basic exemption Amount -", TempImcome)
                                    Income30 = 0
                                End If
                            End If
                        End If
                        'STCG Income
                        Dim IncomeSTCG = dblStcg15 + dblStcg20
                        ' The 111A bucket is reduced only if some balance survived the 30 percent
                        ' bucket, which is what enforces the higher-rate-first order.
                        If IncomeSTCG > 0 Then
                            If TempImcome > 0 Then
                                If IncomeSTCG > TempImcome Then
                                    IncomeSTCG = IncomeSTCG - TempImcome
                                    AddRowWithData(ComputationTable, "    STCG Income (u/s 111A)-" & IncomeSTCG.ToString & "-" & TempImcome.ToString, IncomeSTCG)
                                    AddRowWithData(ComputationTable, "    Balance Basic exemption Amount -", TempImcome)
                                    TempImcome = 0
                                Else
                                    AddRowWithData(ComputationTable, "    STCG Income (u/s 111A)-Adjust with Balance Basic exemption limit Amount    " & TempImcome.ToString & "-" & IncomeSTCG.ToString)
                                    TempImcome = TempImcome - IncomeSTCG
                                    AddRowWithData(ComputationTable, "    Balance Basic exemption Amount -", TempImcome)
                                    IncomeSTCG = 0
                                End If
                            End If
                        End If
                        'LTCG Income
                        Dim Ltcg11 = LTCGAfterSetOff
                        ' The comparison uses LTCGAfterSetOff while the subtraction uses its copy
                        ' Ltcg11. The two are equal at this point, so the result is the LTCG left
                        ' after using any remaining balance.
                        If Ltcg11 > 0 Then
                            If TempImcome > 0 Then
                                If LTCGAfterSetOff > TempImcome Then
                                    Ltcg11 = Ltcg11 - TempImcome
                                    AddRowWithData(ComputationTable, "    LTCG Income (including LTCG 112A)-" & LTCGAfterSetOff.ToString & "-" & TempImcome.ToString, Ltcg11)
                                    TempImcome = 0
                                Else
                                    AddRowWithData(ComputationTable, "    LTCG Income (including LTCG 112A)-Adjust with Balance Basic exemption limit Amount    " & TempImcome.ToString & "-" & LTCGAfterSetOff.ToString)
                                    TempImcome = TempImcome - LTCGAfterSetOff
                                    AddRowWithData(ComputationTable, "    Balance Basic exemption Amount -", TempImcome)
                                    Ltcg11 = 0
                                End If
                            End If
                        End If
                        'Specific Exclusion from Higher Rate to Lower Rate
                        AddRowWithData(ComputationTable, " ")
                        ' These rows are fixed explanatory text. They print whenever the
                        ' adjustment block runs, regardless of whether such income exists.
                        AddRowWithData(ComputationTable, " ❌ Adjustment Not Allowed (basic exemption limit cannot be used):")
                        AddRowWithData(ComputationTable, "    (i)  Winnings from lottery, crossword, betting, gambling")
                        AddRowWithData(ComputationTable, "    (ii) Income from horse races")
                        AddRowWithData(ComputationTable, "    (iii)Crypto or Virtual Digital Asset (VDA) income")
                        AddRowWithData(ComputationTable, "    (iv) Casual income (card games, gambling, etc.)")

                    End If

                End If
            End If

            ' Agricultural income is itemised only when both receipts and expenses are non-zero.
            ' Otherwise the stored AgriIncome is shown as a single line.
            If AgriReceipts <> 0 Then
                If Val(AgriExpenses) <> 0 Then
                    AddRowWithData(ComputationTable, "• Agricultural Income", , , , , , , , , , , , True)
                    AddRowWithData(ComputationTable, "   Gross Receipts", , CStr(AgriReceipts))
                    If Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "Less: Agricultural Expenses", , CStr(AgriExpenses))
                        AddRowWithData(ComputationTable, "Less: Unabsorbed Agricultural Loss ", , CStr(Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString)))
                    Else
                        AddRowWithData(ComputationTable, "Less: Agricultural Expenses", , CStr(AgriExpenses))
                    End If
                    ' The total is receipts less expenses less unabsorbed loss. For example,
                    ' 500000 less 200000 less 50000 gives 250000. When UnabAgriLoss is empty, Val
                    ' makes it 0 and the subtraction is unaffected.
                    AddRowWithData(ComputationTable, "• Total Agricultural Income", , CStr(AgriReceipts - AgriExpenses - Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString)), , True, , , , True, , , , , , , , , , , True)
                Else
                    AddRowWithData(ComputationTable, "• Agricultural Income", , CStr(AgriIncome), , True)
                End If
            End If

            ' The preceding-years listing runs by default. Only a dtOption row with KeyName
            ' PeviousYearLoss, spelled that way, and KeyValue exactly "True" suppresses it.
            Dim blnPreviousYearLoss As Boolean = True
            If dtOption.Select("KeyName = 'PeviousYearLoss'").Length > 0 Then
                If dtOption.Select("KeyName = 'PeviousYearLoss'")(0)("KeyValue").ToString = "True" Then blnPreviousYearLoss = False
            End If
            ' Every loss variable is cleared before refilling, so values left over from the
            ' current-year listing cannot leak into the preceding-years figures. dblDepositLoss
            ' stays cleared because the row read below does not supply it.
            If blnPreviousYearLoss = True Then
                dblHpLoss = 0
                dblBussLoss = 0
                dblSpeculationLoss = 0
                dblSpecifiedLoss = 0
                dblBussAllowanceLoss = 0
                dblStcg15CSO = 0
                dblStcg20CSO = 0
                dblStcg30CSO = 0
                dblStcgOtherCSO = 0
                dblLtcg10CSO = 0
                dblLtcg125CSO = 0
                dblLtcg20CSO = 0
                dblRaceHorseLoss = 0
                dblDepositLoss = 0
                ' The row with an empty LossAY and RowID 11 supplies the starting total per loss
                ' type. These totals are then reduced below by any RowId-0 remainders that are
                ' deducted instead of listed.
                Dim ITRLossSetOff As DataRow() = ITRCFTable.Select("LossAY='' and RowID=11")
                For Each ITRULosses In ITRLossSetOff
                    dblHpLoss = Val(ITRULosses("HPLoss").ToString)
                    dblSpeculationLoss = Val(ITRULosses("SpeculationLoss").ToString)
                    dblBussLoss = Val(ITRULosses("BussLoss").ToString)
                    dblBussAllowanceLoss = Val(ITRULosses("BussAllowanceLoss").ToString)
                    dblSpecifiedLoss = Val(ITRULosses("SpecifiedLoss").ToString)
                    dblStcg15CSO = Val(ITRULosses("STCG15").ToString)
                    dblStcg30CSO = Val(ITRULosses("STCG30").ToString)
                    dblStcgOtherCSO = Val(ITRULosses("STCGOther").ToString)
                    dblLtcg10CSO = Val(ITRULosses("LTCG10").ToString)
                    dblLtcg20CSO = Val(ITRULosses("LTCG20").ToString)
                    dblRaceHorseLoss = Val(ITRULosses("RaceHorseLoss").ToString)
                    dblStcg20CSO = Val(ITRULosses("STCG20").ToString)
                    dblLtcg125CSO = Val(ITRULosses("LTCG125").ToString)
                Next
                ' i counts the per-year lines printed in this section and decides whether a
                ' "Total" row follows.
                i = 0
                If ITRCFTable.Rows.Count > 0 Then
                    Dim cfSOAvailable As Double = 0
                    Dim CFSOCurYear As Double = 0
                    ' The header is printed only if at least one loss type or unabsorbed
                    ' depreciation has something to carry forward.
                    If dblDepCarryForwad > 0 Or dblHpLoss > 0 Or dblBussLoss > 0 Or dblSpeculationLoss > 0 Or dblSpecifiedLoss > 0 Or dblBussAllowanceLoss > 0 Or dblStcg15CSO > 0 Or dblStcg30CSO > 0 Or dblStcgOtherCSO > 0 Or dblLtcg10CSO > 0 Or dblLtcg20CSO > 0 Or dblRaceHorseLoss > 0 Or dblStcg20CSO > 0 Or dblLtcg125CSO > 0 Then
                        AddRowWithData(ComputationTable, "Preceding Years Losses Carried Forward  ")
                        'House Property Loss
                        If dblHpLoss > 0 Then
                            ' The same pattern repeats for each loss type. It subtracts this
                            ' year's set-off from the year-wise rows in table order until the
                            ' set-off is used up, then prints each year's remainder. For example,
                            ' a set-off of 100000 against rows of 60000 and 80000 absorbs the
                            ' first entirely, leaves 40000 of set-off, and reduces the second to
                            ' 40000.
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            ' Compute sums the column over rows whose LossAY is "SetOffCY", giving
                            ' this year's total set-off for the loss type that is spread across
                            ' the year-wise rows.
                            cfSOAvailable = ITRCFTable.Compute("sum(HPLoss)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("HPLoss").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("HPLoss").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    ' A row with RowId 0 is not listed. Its remainder is instead
                                    ' subtracted from the type total, so the total printed later
                                    ' leaves it out.
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblHpLoss = dblHpLoss - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  House Property Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' Business loss follows the same consume-then-list pattern as house
                        ' property, using the BussLoss column of the year-wise and SetOffCY rows.
                        If dblBussLoss > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(BussLoss)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("BussLoss").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("BussLoss").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblBussLoss = dblBussLoss - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  Business/Profession Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        If dblSpeculationLoss > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(SpeculationLoss)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("SpeculationLoss").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("SpeculationLoss").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    ' For speculation loss, any row with RowId up to 5 that has a
                                    ' remainder is deducted from the total instead of listed. This
                                    ' is wider than the RowId-0 rule the other loss types use.
                                    If Val(ITRULosses("RowId").ToString) <= 5 And CFSOCurYear > 0 Then
                                        dblSpeculationLoss = dblSpeculationLoss - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  Speculation Business Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        'Specified Business loss
                        If dblSpecifiedLoss > 0 Then
                            ' Specified business loss, the section 35(4) allowance, and each
                            ' capital-loss bucket below reuse the identical consume-then-list
                            ' loop, each on its own column.
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(SpecifiedLoss)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("SpecifiedLoss").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("SpecifiedLoss").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblSpecifiedLoss = dblSpecifiedLoss - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  Specified Business Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        If dblBussAllowanceLoss > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(BussAllowanceLoss)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("BussAllowanceLoss").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("BussAllowanceLoss").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblBussAllowanceLoss = dblBussAllowanceLoss - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  Allowance u/s 35(4) of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        'STCG 15
                        If dblStcg15CSO > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(STCG15)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("STCG15").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("STCG15").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblStcg15CSO = dblStcg15CSO - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  STCG (@ 15%) Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        'STCG 20
                        If dblStcg20CSO > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(STCG20)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("STCG20").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("STCG20").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblStcg20CSO = dblStcg20CSO - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  STCG (@ 20%) Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        'STCG 30
                        If dblStcg30CSO > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(STCG30)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("STCG30").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("STCG30").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblStcg30CSO = dblStcg30CSO - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  STCG (@ 30%) Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        'STCG Applicable Rate
                        If dblStcgOtherCSO > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(STCGOther)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("STCGOther").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("STCGOther").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblStcgOtherCSO = dblStcgOtherCSO - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  STCG (Applicable Rate) Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        'LTCG @10%
                        If dblLtcg10CSO > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(LTCG10)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("LTCG10").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("LTCG10").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblLtcg10CSO = dblLtcg10CSO - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  LTCG @ 10% Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        'LTCG @12.5%
                        If dblLtcg125CSO > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(LTCG125)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("LTCG125").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("LTCG125").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblLtcg125CSO = dblLtcg125CSO - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  LTCG @ 12.5% Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        'LTCG @20%
                        If dblLtcg20CSO > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(LTCG20)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("LTCG20").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("LTCG20").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblLtcg20CSO = dblLtcg20CSO - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  LTCG (@ 20%) Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        'Race Horses Loss carry Forward
                        If dblRaceHorseLoss > 0 Then
                            ITRLossCF = ITRCFTable.Select("LossAY<>'' and RowID<9")
                            cfSOAvailable = ITRCFTable.Compute("sum(RaceHorseLoss)", "LossAY='SetOffCY'")
                            For Each ITRULosses In ITRLossCF
                                If Val(ITRULosses("RaceHorseLoss").ToString) > 0 Then
                                    CFSOCurYear = Val(ITRULosses("RaceHorseLoss").ToString)
                                    If cfSOAvailable > 0 Then
                                        If cfSOAvailable >= CFSOCurYear Then
                                            cfSOAvailable = cfSOAvailable - CFSOCurYear
                                            CFSOCurYear = 0
                                        Else
                                            CFSOCurYear = CFSOCurYear - cfSOAvailable
                                            cfSOAvailable = 0
                                        End If
                                    End If
                                    If Val(ITRULosses("RowId").ToString) = 0 And CFSOCurYear > 0 Then
                                        dblRaceHorseLoss = dblRaceHorseLoss - CFSOCurYear
                                    Else
                                        If CFSOCurYear > 0 Then
                                            AddRowWithData(ComputationTable, "•  Race Horses Loss of A.Y. " & ITRULosses("LossAY").ToString & " Rs.", Val(CFSOCurYear))
                                            i = i + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        'Business Depreciation Carry Forward
                        If dblDepCarryForwad > 0 Then
                            ' Unabsorbed depreciation is listed per earlier year directly from its
                            ' own table. Only positive carried-forward amounts from years other
                            ' than strAY are shown.
                            StrSql = "Select DepYear,DepAmtCarriedForward from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DepYear<>'" & strAY & "' and DepAmtCarriedForward>0"
                            Dim dtSetOffDep As DataTable = GetTable(StrSql)
                            For b = 0 To dtSetOffDep.Rows.Count - 1
                                AddRowWithData(ComputationTable, "•  Business Depreciation of A.Y. " & dtSetOffDep.Rows(b)("DepYear").ToString & " Rs.", , Val(dtSetOffDep.Rows(b)("DepAmtCarriedForward").ToString).ToString)
                            Next b
                            ' i grows by one for the whole depreciation list, however many year
                            ' rows were printed.
                            i = i + 1
                        End If
                        ' The total adds dblDepCarryForwad to the per-type totals after their
                        ' RowId-0 deductions. It appears only when the counter reached two.
                        If i >= 2 Then
                            AddRowWithData(ComputationTable, "Total Preceding Years Losses Carried Forwar", CStr(dblHpLoss + dblDepCarryForwad + dblBussLoss + dblSpeculationLoss + dblSpecifiedLoss + dblDepositLoss + dblBussAllowanceLoss + dblStcg15CSO + dblStcg30CSO + dblStcgOtherCSO + dblLtcg10CSO + dblLtcg20CSO + dblLtcg125CSO + dblStcg20CSO + dblRaceHorseLoss), "", "", True, , , , , , , , , True)
                        End If
                    End If
                End If
            End If
            ' i is reset to 0 before the tax lines, and the normal-tax path below sets it to 1.
            i = 0
            'Minimum Alternate Tax
            StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" + strAY + "'"
            dtTemp = New DataTable
            dtTemp = GetTable(StrSql)
            Dim blBookProfit As Double
            Dim dblMatBookProfit As Double
            Dim dblMatNetProfit As Double
            If dtTemp.Rows.Count > 0 Then
                blBookProfit = Val(dtTemp.Rows(0).Item("CoBookProfit").ToString)
                dblMatBookProfit = Val(dtTemp.Rows(0).Item("CoMat").ToString)
                dblMatNetProfit = Val(dtTemp.Rows(0).Item("CoNetProfit").ToString)
            End If

            ' The button caption, compared in upper case, is the mode switch. "MAT" prints book
            ' profit under section 115JB, "AMT" prints adjusted total income under section 115JC,
            ' and any other caption takes the normal-tax path.
            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                Sec = 8
                AddRowWithData(ComputationTable, "Book Profit u/s 115JB (Deemed Income)", , "", CStr(blBookProfit))
            ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                Sec = 8
                AddRowWithData(ComputationTable, "Adjusted Total Income under section 115JC(1) (Deemed Income)", , "", CStr(blBookProfit))
            End If

            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                Sec = 9
                AddRowWithData(ComputationTable, "Tax @ Normal Rates", , CStr(dblTaxOnTotalIncome + dblLTCGTax), , True)
                ' Assessment years are compared as strings. This orders correctly only because
                ' every year has the same "YYYY-YY" shape, and the same applies to every strAY
                ' comparison below. The amount printed is CoMat in both cases, and only the
                ' label's rate changes.
                If strAY >= "2020-21" Then
                    AddRowWithData(ComputationTable, "Tax @ 15% of Book Profit", , CStr(dblMatBookProfit), , True)
                Else
                    AddRowWithData(ComputationTable, "Tax @ 18.5% of Book Profit", , CStr(dblMatBookProfit), , True)
                End If
                AddRowWithData(ComputationTable, "Gross Tax Payable", , , CStr(dblMatBookProfit), True, , , , , , , , , , , True, , , , True)
                strEnc = ""
            ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                Sec = 9
                AddRowWithData(ComputationTable, "Tax Payable u/s 115JC", , CStr(dblMatBookProfit), , True, , , , , , , , , , True, , , , , True)
            Else
                i = 1
                Sec = 9
                ' The label for normal tax depends on status and regime. Companies under the
                ' form's non-allowable-credit flag name the section held in str115BA, and
                ' individuals, HUFs and co-operatives name the new-regime section when
                ' blnNewTaxRegime is set from 2021-22.
                If strAssesseeStatus.Contains("Company") Then
                    If frmTaxDetail.bnlMATCreditNotAllowable Then
                        str = "Tax u/s " + frmTaxDetail.str115BA
                    Else
                        str = "Tax"
                    End If
                ElseIf strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                    If strAY >= "2021-22" And blnNewTaxRegime Then
                        str = "Tax (as per New Tax Regime u/s 115BAC )"
                    Else
                        str = "Tax"
                    End If
                ElseIf strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                    If strAY >= "2021-22" And blnNewTaxRegime Then
                        str = "Tax (as per New Tax Regime u/s 115BAD )"
                    Else
                        str = "Tax"
                    End If
                Else
                    str = "Tax"
                End If
                ' AOP and BOI show a single maximum-marginal-rate line and skip the slab breakdown
                ' and the regime comparison that other statuses get.
                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                    AddRowWithData(ComputationTable, str & " (at Maximum Marginal Rate)", , CStr(dblTaxPayableOnRegularIncome), , True, , , , True)
                Else
                    AddRowWithData(ComputationTable, str & " On Regular Income", , CStr(dblTaxPayableOnRegularIncome), , True, , , , True)
                    If blnShowSlabRate = True Then
                        ' The bracket characters are stripped before TaxCalculationAsPerSlabRate
                        ' reformats each string. The shared strings are overwritten with the
                        ' formatted result, so a second run of this method sees them already
                        ' stripped.
                        If strTaxSlabRateCalc <> "" Then ' Tax calculation as per slab rates
                            AddRowWithData(ComputationTable, "Tax Calculation As Per Income Tax Slab", , , , , , , , , , , , True)
                            strTaxSlabRateCalc = strTaxSlabRateCalc.Replace("[", "")
                            strTaxSlabRateCalc = strTaxSlabRateCalc.Replace("]", "")
                            strTaxSlabRateCalc = TaxCalculationAsPerSlabRate(strTaxSlabRateCalc)
                        End If
                        If strTaxSlabRateCalcNewRegime <> "" Then 'New regime calculation
                            strTaxSlabRateCalcNewRegime = strTaxSlabRateCalcNewRegime.Replace("[", "")
                            strTaxSlabRateCalcNewRegime = strTaxSlabRateCalcNewRegime.Replace("]", "")
                            strTaxSlabRateCalcNewRegime = TaxCalculationAsPerSlabRate(strTaxSlabRateCalcNewRegime)
                        End If

                        ' Only one slab breakdown is printed, either new or old regime according
                        ' to blnNewTaxRegime. When the form reports agricultural tax, a pointer to
                        ' the agriculture calculation replaces it.
                        If dblTaxOnTotalIncome > 0 Then
                            Dim dblAgriTax As Double
                            dblAgriTax = frmTaxDetail.dblAgriTax
                            If blnNewTaxRegime Then
                                If dblAgriTax > 0 Then
                                    AddRowWithData(ComputationTable, "*Refer Tax Calculation of Agriculture Income", , , , , , , , , , , , True)
                                Else
                                    AddRowWithData(ComputationTable, strTaxSlabRateCalcNewRegime)
                                End If
                            ElseIf blnNewTaxRegime = False Then
                                If dblAgriTax > 0 Then
                                    AddRowWithData(ComputationTable, "*Refer Tax Calculation of Agriculture Income", , , , , , , , , , , , True)
                                Else
                                    AddRowWithData(ComputationTable, strTaxSlabRateCalc)
                                End If
                            End If
                        End If
                    End If
                    ' blnPreviousYearLoss is reused here as a flag for the dtOption key
                    ' NewTaxRegime. When that option is not "True", the other regime's income and
                    ' tax are printed in brackets for comparison, except from 2023-24 under the
                    ' new regime, where the empty Then prints nothing.
                    If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                        blnPreviousYearLoss = False
                        If dtOption.Select("KeyName = 'NewTaxRegime'").Length > 0 Then
                            If dtOption.Select("KeyName = 'NewTaxRegime'")(0)("KeyValue").ToString = "True" Then blnPreviousYearLoss = True
                        End If
                        If Not blnPreviousYearLoss Then
                            If strAY >= "2023-24" And blnNewTaxRegime Then
                            Else
                                If blnNewTaxRegime Then
                                    AddRowWithData(ComputationTable, "[Taxable income as per Old Tax Regime Rs." + frmTaxDetail.dblNewRegimeIncome.ToString, , , , , , , , , , , , , , , , True)
                                    AddRowWithData(ComputationTable, "Tax + cess Rs." + frmTaxDetail.dblNewRegimTax.ToString + "]", , , , , , , , , , , , , , , , True)
                                Else
                                    AddRowWithData(ComputationTable, "[Taxable income as per New Tax Regime Rs." + frmTaxDetail.dblNewRegimeIncome.ToString, , , , , , , , , , , , , , , , True)
                                    AddRowWithData(ComputationTable, "Tax + cess Rs." + frmTaxDetail.dblNewRegimTax.ToString + "]", , , , , , , , , , , , , , , , True)
                                End If
                            End If
                        End If
                    End If
                End If
                ' The VDA tax line is computed here as 30 percent of TaxBeforeDet and then
                ' rounded. For example, 200000 gives 60000.
                If Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) > 0 Then
                    ' This guard-and-advance pattern repeats before every special-rate line. If an
                    ' enclosure remains, it is taken into strEnc and the cursor moves, and strEnc
                    ' is cleared after the row is added.
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on Virtual Digital Asset u/s 115BBH @30%", , CStr(Round(Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) * 0.3)), , True)
                    strEnc = ""
                End If
                If dblTaxOnCasualIncome > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on Casual Income", , CStr(dblTaxOnCasualIncome), , True)
                    strEnc = ""
                End If
                If dblTaxOnSTCG15 > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            ' The three STCG lines build strEnc with a one-based number prefix, so
                            ' the third enclosure becomes "3. " followed by its text. The other
                            ' special-rate lines take the bare description.
                            strEnc = (bytRow + 1).ToString & ". " & r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on STCG (" + dblStcg15.ToString + ") @ 15%", , CStr(dblTaxOnSTCG15), , True)
                    strEnc = ""
                End If
                If dblTaxOnSTCG20 > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = (bytRow + 1).ToString & ". " & r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on STCG (" + dblStcg20.ToString + ") @ 20%", , CStr(dblTaxOnSTCG20), , True)
                    strEnc = ""
                End If
                If dblTaxOnSTCG30 > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = (bytRow + 1).ToString & ". " & r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on STCG " + dblStcg30.ToString + " @ 30%", , CStr(dblTaxOnSTCG30), , True)
                    strEnc = ""
                End If
                If dblTaxOnNRIIncome > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on NRI Income @ 20%", , CStr(dblTaxOnNRIIncome), , True)
                    strEnc = ""
                End If
                If dblTaxOnLTCG20 > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on LTCG (" + dblLtcg20.ToString + ") @ 20%", , CStr(dblTaxOnLTCG20), , True)
                    strEnc = ""
                End If
                If dblTaxOnLTCG125 > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on LTCG (" & dblLtcg125.ToString & ") @ 12.5%", , CStr(dblTaxOnLTCG125), , True)
                    strEnc = ""
                End If
                If dblTaxOnLTCG112 > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on LTCG (" & dblLtcg10.ToString & ") @ 10%", , CStr(dblTaxOnLTCG112), , True)
                    strEnc = ""
                End If
                If dblTaxsection115BBD > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on u/s 115BBD @ 15%", , CStr(dblTaxsection115BBD), , True)
                    strEnc = ""
                End If
                If dblTaxsection115BBDA > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax on dividend u/s 115BBDA @ 10%", , CStr(dblTaxsection115BBDA), , True)
                    strEnc = ""
                End If
                If dblTaxsection115BBE > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax u/s 115BBE @ 60%", , CStr(dblTaxsection115BBE), , True)
                    strEnc = ""
                End If
                If dblTaxsection115BBF > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax u/s 115BBF @ 10%", , CStr(dblTaxsection115BBF), , True)
                    strEnc = ""
                End If
                If dblTaxsection115A1bA > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax u/s 115A(1)(b)(A) @ 10%", , CStr(dblTaxsection115A1bA), , True)
                    strEnc = ""
                End If
                If dblTaxsection115E1a > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax u/s 115E(a) @ 20%", , CStr(dblTaxsection115E1a), , True)
                    strEnc = ""
                End If
                If dblTaxCarbonCredit > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax u/s 115BBG @ 10%", , CStr(dblTaxCarbonCredit), , True)
                    strEnc = ""
                End If
                If dblTaxCarbonCredit > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Tax u/s 115BBG @ 10%", , CStr(dblTaxCarbonCredit), , True)
                    strEnc = ""
                End If
                ' The following dividend and interest lines print the stored tax as-is. The rates
                ' in the labels are fixed text and are not used in any calculation.
                If dblTaxOnDividend115A > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Dividends u/s 115A(1)(a)(i) @ 20%", , CStr(dblTaxOnDividend115A), , True)
                    strEnc = ""
                End If
                If dblTaxOnOSincome > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "OS income chargeable @ DTAA rates", , CStr(dblTaxOnOSincome), , True)
                    strEnc = ""
                End If
                If dblTaxOnDividend115AC > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Dividends u/s 115AC @ 10%", , CStr(dblTaxOnDividend115AC), , True)
                    strEnc = ""
                End If
                If dblTaxOnDividend > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Dividends u/s 115A(1)(a)(A) @ 10%", , CStr(dblTaxOnDividend), , True)
                    strEnc = ""
                End If
                If dblTaxOnDividend115ACA > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Dividends u/s 115ACA(1)(a) @ 10%", , CStr(dblTaxOnDividend115ACA), , True)
                    strEnc = ""
                End If
                If dblTaxOnDividend115AD > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Dividends u/s 115AD(1)(i)) @ 20%", , CStr(dblTaxOnDividend115AD), , True)
                    strEnc = ""
                End If
                If dblTaxInterest115A1ai > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Interest Recieved u/s 115A(1)(a)(ii) @20%", , CStr(dblTaxInterest115A1ai), , True)
                    strEnc = ""
                End If
                If dblTaxInterest115A1aiia > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Interest Recieved u/s 115A(1)(a)(iia) @5%", , CStr(dblTaxInterest115A1aiia), , True)
                    strEnc = ""
                End If
                If dblTaxInterest115A1aiiaa > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Interest Recieved u/s 115A(1)(a)(iiaa) @5%", , CStr(dblTaxInterest115A1aiiaa), , True)
                    strEnc = ""
                End If
                If dblTaxInterest115A1aiiab > 0 Then
                    If blnEnc Then
                        If r.Length > bytRow Then
                            strEnc = r(bytRow)
                            bytRow = bytRow + 1
                        End If
                    End If
                    AddRowWithData(ComputationTable, "Interest Recieved u/s 115A(1)(a)(iiab) @5%", , CStr(dblTaxInterest115A1aiiab), , True)
                    strEnc = ""
                End If
            End If
            ' This is the sum of the special-rate tax amounts named here. When positive, a "Tax on
            ' Income" subtotal taken from the form's returned-income text box is printed after the
            ' individual lines.
            Dim dblTaxIncomeOS As Double = dblTaxOnCasualIncome + dblTaxOnSTCG15 + dblTaxOnSTCG30 + dblTaxOnNRIIncome + dblTaxOnLTCG20 + dblTaxOnLTCG112 + dblTaxsection115BBD + dblTaxsection115BBE + dblTaxsection115A1bA + dblTaxsection115E1a + dblTaxCarbonCredit + dblTaxOnDividend115A + dblTaxOnOSincome + dblTaxOnDividend115ACA + dblTaxOnDividend115AC + dblTaxOnDividend115AD + dblTaxOnDividend + dblTaxOnLTCG125 + dblTaxOnSTCG20 + dblTaxInterest115A1aiia + dblTaxInterest115A1ai + dblTaxInterest115A1aiiaa + dblTaxInterest115A1aiiab
            If dblTaxIncomeOS > 0 Then
                AddRowWithData(ComputationTable, "Tax on Income", "", CStr(Val(frmTaxDetail.txtTaxOnReturnedIncome.Text)), "", True, , , , , , , , , , , , , , , True)
            End If
            ' Rebate lines appear only for a positive rebate. The new-regime note about
            ' special-rate incomes follows only under blnNewTaxRegime.
            If dblTaxRebate > 0 Then
                AddRowWithData(ComputationTable, "Less: Rebate u/s 87A", , CStr(dblTaxRebate), , True)
                AddRowWithData(ComputationTable, "Tax After Rebate", , CStr(dblTaxAfterRebate), , True, , , , True)
                If blnNewTaxRegime Then AddRowWithData(ComputationTable, "In New Tax Regime-Rebate of income-tax is not available on tax on incomes chargeable at special rates (for e.g.: capital gains u/s 111A, 112 etc.)", , , , True)
            End If


            ' The surcharge block also runs when only 115BBE tax exists, so the 25 percent line
            ' from the form can print even with zero general surcharge.
            If dblSurcharge > 0 Or dblTaxsection115BBE > 0 Then
                Dim SCratePer As Double = Round(dblSurcharge / dblTaxAfterRebate * 100)
                If dblTaxsection115BBE > 0 Then
                    AddRowWithData(ComputationTable, "Surcharge @ 25% on u/s 115BBE ", , frmTaxDetail.txtSurcharge115BBE.Text)
                End If
                ' Under marginal relief, the label shows the relief as the computed full surcharge
                ' minus the surcharge actually charged. For example, 500000 less 420000 shows a
                ' relief of 80000.
                If blnMarginalReliefOnSurcharge Then
                    AddRowWithData(ComputationTable, "Add: Surcharge@ " & strSCRate.ToString & " (Marginal Relief " & Round(dblTempTotalSurCharge - dblSurcharge).ToString & ")", , CStr(dblSurcharge))
                Else
                    AddRowWithData(ComputationTable, "Add: Surcharge @ " & strSCRate.ToString & "%", , CStr(dblSurcharge))
                End If
                ' The subtotal after surcharge is read from txtTaxPlusSC and labelled by the same
                ' MAT, AMT or normal switch used above.
                If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                    AddRowWithData(ComputationTable, "Minimum Alternative Tax", , Val(frmTaxDetail.txtTaxPlusSC.Text).ToString)
                ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                    AddRowWithData(ComputationTable, "Alternative Minimum Tax", , Val(frmTaxDetail.txtTaxPlusSC.Text).ToString)
                Else
                    AddRowWithData(ComputationTable, "Tax", , Val(frmTaxDetail.txtTaxPlusSC.Text).ToString)
                End If
            End If

            ' The cess label switches from 3 to 4 percent at assessment year 2019-20 by string
            ' comparison. The amount is the stored EduCess in both cases.
            If EduCess > 0 And strAY >= "2019-20" Then
                AddRowWithData(ComputationTable, "Add: Health and Education Cess @ 4%", , CStr(EduCess))
                AddRowWithData(ComputationTable, "Total Tax", , CStr(TaxPlusCess), , True, , , , , , , , , , True, , , , , True)
            ElseIf EduCess > 0 Then
                AddRowWithData(ComputationTable, "Add: Education Cess @ 3%", , CStr(EduCess))
                AddRowWithData(ComputationTable, "Total Tax", , CStr(TaxPlusCess), , True, , , , , , , , , , True, , , , , , True)
            End If
            If Relief > 0 Then
                ' The relief section is read from the first cell of the relief grid on
                ' frmTaxDetail, so that grid must be populated for the label to be complete.
                AddRowWithData(ComputationTable, "Less: Relief u/s " & frmTaxDetail.sprReliefDetails_Sheet1.Cells(0, 0).Text, , , CStr(Relief))
                AddRowWithData(ComputationTable, "Tax After Relief", , CStr(TaxAftRelief), , True, , , , True, , , , , , , , , , , True)
            End If
            If TaxCredit > 0 Then
                ' Statuses ending in "Company" are labelled section 115JAA, and all others section
                ' 115JD.
                If strAssesseeStatus.EndsWith("Company") Then
                    AddRowWithData(ComputationTable, "Less: Tax Credit u/s 115 JAA", , CStr(TaxCredit))
                Else
                    AddRowWithData(ComputationTable, "Less: Tax Credit u/s 115 JD", , CStr(TaxCredit))
                End If
                AddRowWithData(ComputationTable, "Tax After Tax Credit", , CStr(TaxAftRelief), , True, , , , True, , , , , , , , , , , True)
            End If


            If TDSTCS > 0 Then
                ' TDS is grouped by description, giving one row per distinct description with its
                ' summed claim.
                StrSql = "select Description,sum(AmountClaimed) as AmountClaimed from TDSDetails where AssesseeNo=" + intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' group by Description"
                dtTemp = New DataTable
                dtTemp = GetTable(StrSql)
                ' With exactly one description, only the total is printed, since a single sub-line
                ' would repeat it.
                If dtTemp.Rows.Count = 1 Then
                    AddRowWithData(ComputationTable, "Less: TDS / TCS", , CStr(TDSTCS))
                Else
                    For i = 0 To dtTemp.Rows.Count - 1
                        strWork = dtTemp.Rows(i)("Description").ToString
                        ' Known descriptions map to fixed buckets by exact text. Other Sources and
                        ' any unknown text accumulate, and only buckets with a positive amount get
                        ' a sub-line.
                        Select Case strWork
                            Case "from Salary"
                                dblTdsSal = Val(dtTemp.Rows(i)("AmountClaimed").ToString)
                            Case "from Rent", "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                dblTdsHp = Val(dtTemp.Rows(i)("AmountClaimed").ToString)
                            Case "from Business / Profession"
                                dblTdsBp = Val(dtTemp.Rows(i)("AmountClaimed").ToString)
                            Case "from Capital Gain"
                                dblTdsCg = Val(dtTemp.Rows(i)("AmountClaimed").ToString)
                            Case "Sales of Immovable Property u/s 194IA"
                                dblTdsu194IA = Val(dtTemp.Rows(i)("AmountClaimed").ToString)
                            Case "from Other Sources"
                                dblTdsOs = dblTdsOs + Val(dtTemp.Rows(i)("AmountClaimed").ToString)
                            Case Else
                                dblTdsOth = dblTdsOth + Val(dtTemp.Rows(i)("AmountClaimed").ToString)
                        End Select
                    Next
                    AddRowWithData(ComputationTable, "Less: TDS / TCS", , CStr(TDSTCS))
                    If dblTdsSal > 0 Then
                        AddRowWithData(ComputationTable, "from Salary", CStr(dblTdsSal))
                    End If
                    If dblTdsHp > 0 Then
                        AddRowWithData(ComputationTable, "from House Property", CStr(dblTdsHp))
                    End If
                    If dblTdsBp > 0 Then
                        AddRowWithData(ComputationTable, "from Business / Profession", CStr(dblTdsBp))
                    End If
                    If dblTdsCg > 0 Then
                        AddRowWithData(ComputationTable, "from Capital Gain", CStr(dblTdsCg))
                    End If
                    If dblTdsOs > 0 Then
                        AddRowWithData(ComputationTable, "from Other Sources", CStr(dblTdsOs))
                    End If
                    If dblTdsu194IA > 0 Then
                        AddRowWithData(ComputationTable, "from Sales of Immovable Property u/s 194IA", CStr(dblTdsu194IA))
                    End If
                    If dblTdsOth > 0 Then
                        AddRowWithData(ComputationTable, "Other than above", CStr(dblTdsOth))
                    End If
                End If
                AddRowWithData(ComputationTable, "Total Tax After TDS/TCS", , CStr(TaxAfterTDS), , True, , , , True, , , , , , , , , , , True)
            End If
            If AdvTaxPaid > 0 Then
                ' Only installments with a positive payment are fetched, ordered by installment
                ' number. Itemising happens only when more than one such installment exists.
                StrSql = "SELECT InstallmentNo, InstallmentPaid FROM AdvTax WHERE AssesseeNo = " + intAssesseeNo.ToString & " AND AY = '" & strAY & "' and InstallmentPaid>0 order by InstallmentNo"
                dtTemp.Clear()
                dtTemp = New DataTable
                dtTemp = GetTable(StrSql)
                If dtTemp.Rows.Count > 1 Then
                    AddRowWithData(ComputationTable, "Less: Advance Tax ", , CStr(AdvTaxPaid), , True, , , , True)
                    For i = 0 To dtTemp.Rows.Count - 1
                        ' From 2017-18 installment numbers start at 0, with 4 meaning paid after
                        ' 15 March. Earlier years number them 1 to 4. A number outside the Case
                        ' list leaves str holding its previous text.
                        If Not strAY < "2017-18" Then
                            Select Case dtTemp.Rows(i).Item("InstallmentNo").ToString
                                Case 0
                                    str = "1st"
                                Case 1
                                    str = "2nd"
                                Case 2
                                    str = "3rd"
                                Case 3
                                    str = "4th"
                                Case 4
                                    str = "Paid after 15th March"
                            End Select
                        Else
                            Select Case dtTemp.Rows(i).Item("InstallmentNo").ToString
                                Case 1
                                    str = "1st"
                                Case 2
                                    str = "2nd"
                                Case 3
                                    str = "3rd"
                                Case 4
                                    str = "4th"
                            End Select
                        End If
                        ' The Net Tax Payable line is placed right after the last installment, so
                        ' it follows the itemised list.
                        If i = dtTemp.Rows.Count - 1 Then
                            AddRowWithData(ComputationTable, str & " Installment", dtTemp.Rows(i).Item("InstallmentPaid"))
                            AddRowWithData(ComputationTable, "Net Tax Payable", , CStr(NetTaxPayable), , True, , , , True, , , , , , , , , , , True)
                        Else
                            AddRowWithData(ComputationTable, str & " Installment", dtTemp.Rows(i).Item("InstallmentPaid"))
                        End If
                    Next
                Else
                    AddRowWithData(ComputationTable, "Less: Advance Tax ", , CStr(AdvTaxPaid), , True, , , , True)
                    AddRowWithData(ComputationTable, "Net Tax Payable", , CStr(NetTaxPayable), , True, , , , True, , , , , , , , , , , True)
                End If
            End If
            If IntTotalPayable > 0 Then
                AddRowWithData(ComputationTable, "Add: Interest ", , CStr(IntTotalPayable), , True, , , , True)
                If dtOne.Rows.Count > 0 Then
                    Dim Int As Double
                    ' For each interest section, a Tic value of 1 or more selects the user-entered
                    ' amount, and otherwise the system-computed one is used.
                    If Val(dtOne.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                        Int = Val(dtOne.Rows(0).Item("Int234AUser").ToString)
                    Else
                        Int = Val(dtOne.Rows(0).Item("Int234ASystem").ToString)
                    End If
                    Dim IntB As Double
                    If Val(dtOne.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                        IntB = Val(dtOne.Rows(0).Item("Int234BUser").ToString)
                    Else
                        IntB = Val(dtOne.Rows(0).Item("Int234BSystem").ToString)
                    End If
                    Dim IntC As Double
                    If Val(dtOne.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                        IntC = Val(dtOne.Rows(0).Item("Int234CUser").ToString)
                    Else
                        IntC = Val(dtOne.Rows(0).Item("Int234CSystem").ToString)
                    End If
                    Dim IntF As Double
                    If Val(dtOne.Rows(0).Item("Int234FTic").ToString) >= 1 Then
                        IntF = Val(dtOne.Rows(0).Item("Int234FUser").ToString)
                    Else
                        IntF = Val(dtOne.Rows(0).Item("Int234FSystem").ToString)
                    End If


                    If Int > 0 Then
                        StrSql = "Select IntrestAmount,NoOfMonth FROM Interest234A WHERE AssesseeNo = " + intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                        dtTemp = New DataTable
                        dtTemp = GetTable(StrSql)
                        If dtTemp.Rows.Count > 0 Then
                            If Val(dtTemp.Rows(0)("IntrestAmount").ToString) > 0 Then
                                ' The 234A month count comes from the first Interest234A row, and
                                ' the line is printed only if that row's interest is positive.
                                AddRowWithData(ComputationTable, "u/s 234A(for " & Val(dtTemp.Rows(0)("NoOfMonth").ToString).ToString & " months)", CStr(Int))
                            End If
                        End If
                    End If
                    If IntB > 0 Then
                        ' The 234B month count is the number of Interest234B rows, not a stored
                        ' value.
                        StrSql = "Select Count(Month) FROM Interest234B WHERE AssesseeNo = " + intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                        AddRowWithData(ComputationTable, "u/s 234B(for " & Val(GetSqlvalue(StrSql, Nothing).ToString).ToString & " months)", CStr(IntB))
                    End If
                    If IntC > 0 Then
                        AddRowWithData(ComputationTable, "u/s 234C", CStr(IntC))
                    End If
                    If IntF > 0 Then
                        AddRowWithData(ComputationTable, "u/s 234F", CStr(IntF))
                    End If
                End If
                ' The footnote uses the shared date strings captured from InterestDetails earlier.
                AddRowWithData(ComputationTable, "# Interest calculated upto-" & strReturnDate & " , Due Date for filing of Return-" & strDueDate, , , , True)
            End If
            ' The detailed working always uses the system-computed 234A, 234B and 234C amounts,
            ' even where the summary above printed user overrides. CDbl raises on an empty cell,
            ' which would end the method through err_L.
            If IntTotalPayable > 0 And blnShowInterestAgriWorking Then
                Dim Int As Double
                Dim IntB As Double
                Dim IntC As Double
                If dtOne.Rows.Count > 0 Then
                    AddRowWithData(ComputationTable, "# Interest Calculation Details:", , , , , , , , , , , , , , , , True)
                    Int = CDbl(dtOne.Rows(0).Item("Int234ASystem").ToString)
                    IntB = CDbl(dtOne.Rows(0).Item("Int234BSystem").ToString)
                    IntC = CDbl(dtOne.Rows(0).Item("Int234CSystem").ToString)
                    Sec = 10
                    If Int > 0 Then
                        dtTax.Clear()
                        dtTax = New DataTable
                        StrSql = "Select * FROM Interest234A WHERE AssesseeNo = " + intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                        dtTax = GetTable(StrSql)
                        Dim NoOfMonth, Rate As Object
                        For i = 0 To dtTax.Rows.Count - 1
                            If Not IsDBNull(dtTax.Rows(i).Item("IntrestAmount")) Then
                                ' A null month count defaults to "0" and a null rate to "1". Rows
                                ' with null interest are skipped entirely.
                                NoOfMonth = IIf(IsDBNull(dtTax.Rows(i).Item("NoOfMonth")), "0", dtTax.Rows(i).Item("NoOfMonth").ToString)
                                Rate = IIf(IsDBNull(dtTax.Rows(i).Item("Rate")), "1", dtTax.Rows(i).Item("Rate").ToString)
                                If i = dtTax.Rows.Count - 1 Then
                                    AddRowWithData(ComputationTable, "Interest u/s 234A on Rs." & dtTax.Rows(i).Item("TaxAmount").ToString & " @ " & Rate + "% for " + NoOfMonth.ToString + " month(s)", CStr(dtTax.Rows(i).Item("IntrestAmount")))
                                Else
                                    AddRowWithData(ComputationTable, "Interest u/s 234A on Rs." & dtTax.Rows(i).Item("TaxAmount").ToString & " @ " & Rate + "% for " + NoOfMonth.ToString + " month(s)", CStr(dtTax.Rows(i).Item("IntrestAmount")))
                                End If
                            End If
                        Next
                    End If
                    If IntB > 0 Then
                        dtTax.Clear()
                        dtTax = New DataTable
                        StrSql = "Select * FROM Interest234B WHERE AssesseeNo = " + intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                        dtTax = GetTable(StrSql)
                        ' Only the last Interest234B row is shown. Its balance is the base, and
                        ' the row count is used as the month count. For example, five rows produce
                        ' "for 5 month(s)".
                        i = dtTax.Rows.Count - 1
                        AddRowWithData(ComputationTable, "Interest u/s 234B on Rs." & dtTax.Rows(i).Item("BalTaxPayable").ToString & " @ 1% for " & (i + 1).ToString & " month(s)", CStr(IntB))
                    End If
                    If IntC > 0 Then
                        Dim Count As Integer = 0
                        ' The 234C working reads the advance-tax grid on frmTaxDetail, using
                        ' column 5 as the shortfall and column 6 as the interest, and skips rows
                        ' with zero shortfall. Grid rows 3 and 4 are labelled one month and the
                        ' others three months.
                        For i = 0 To frmTaxDetail.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                            Dim Value As Object = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 5).Value
                            If Val(Value) = 0 Then Continue For
                            Dim Total As Object = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 6).Value
                            Dim Head As Object = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 2).Value
                            If i = 4 Or i = 3 Then
                                AddRowWithData(ComputationTable, "Interest u/s 234C on Rs." & Value.ToString & " @ 1% for 1 month(s)", Total)
                            Else
                                AddRowWithData(ComputationTable, "Interest u/s 234C on Rs." & Value.ToString & " @ 1% for 3 month(s)", Total)
                            End If
                            Count = Count + Total
                        Next
                    End If

                    AddRowWithData(ComputationTable, "Total Interest", IntTotalPayable.ToString, , , True, , , , , , , , , True)
                End If
            End If

            ' From here the remaining tax rows are tagged with section 9 for any enclosures
            ' written afterwards.
            Sec = 9
            ' When tax paid before self-assessment is non-zero, the combined self-assessment
            ' figure prints before the payable line. Otherwise it prints after it as "S.A. Tax
            ' Paid".
            If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) <> 0 Then
                If SaTax > 0 Then AddRowWithData(ComputationTable, "Less S.A. Tax Paid", , , CStr(SaTax), True)
            End If
            ' The sign of SAPayable picks the label. Zero counts as payable, and a refund prints
            ' as a negative amount.
            If SaTaxPayable >= 0 Then
                AddRowWithData(ComputationTable, "Tax Payable (rounded off u/s 288B)", "", SaTaxPayable.ToString, , True, , , , True, , , , , , , , , , , True)
            Else
                AddRowWithData(ComputationTable, "Tax Refundable (rounded off u/s 288B)", "", SaTaxPayable.ToString, , True, , , , True, , , , , , , , , , , True)
            End If
            If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) = 0 Then
                If SaTax > 0 Then AddRowWithData(ComputationTable, "S.A. Tax Paid", , CStr(SaTax), , True, , , , True)
            End If
            ' As above, a zero balance is reported as "Balance Tax Payable".
            If TaxOrRefund >= 0 Then
                AddRowWithData(ComputationTable, "Balance Tax Payable", "", TaxOrRefund.ToString, , True, , , , , , , , , , True, , , , , True)
            End If
            If TaxOrRefund < 0 Then
                AddRowWithData(ComputationTable, "Balance Tax Refundable", "", TaxOrRefund.ToString, , True, , , , , , , , , , True, , , , , True)
            End If
            '' User defined Surcharges Calculation
            If blnShowSurchargeCalc Then
                ' The user-defined surcharge text is printed in brackets as supplied, only when
                ' the option is on and the text is non-empty.
                If strSurchargesCalculation <> "" Then
                    AddRowWithData(ComputationTable, "Surcharge Calculation", "", "", "", True)
                    AddRowWithData(ComputationTable, "[ " & strSurchargesCalculation & "]", "", "", "")
                End If
            End If
            ' The marginal-relief working repeats the total-income rule used earlier: the
            ' after-set-off figure for residents and gross less deductions for others, each
            ' rounded to the nearest 10. It then shows full surcharge, relief and net surcharge.
            If blnMarginalReliefOnSurcharge = True Then
                AddRowWithData(ComputationTable, "Surcharge Calculation As Per Marginal Relief", "", "", "", True)
                If strResStatus = "Resident" Or strResStatus = "R-NOR" Then
                    AddRowWithData(ComputationTable, "Total Income", CStr(Round((IncomeAfterSetOff + LTCGAfterSetOff) / 10) * 10), "")
                Else
                    AddRowWithData(ComputationTable, "Total Income", CStr(Round((Int1CY - DeductibleAmtTotal) / 10) * 10), "")
                End If
                AddRowWithData(ComputationTable, "Total tax", CStr(dblTaxAfterRebate), "")
                AddRowWithData(ComputationTable, "Surcharge@" & strSCRate.ToString & "on Total Tax", CStr(Round(dblTempTotalSurCharge)), "")
                AddRowWithData(ComputationTable, "Marginal Relief", Round(dblTempTotalSurCharge - dblSurcharge).ToString, , , , , , True)
                AddRowWithData(ComputationTable, "Net Surcharge", CStr(dblSurcharge), "")
                AddRowWithData(ComputationTable, "Note-Marginal Relief=Calculated Surcharge−70%×(Total Income−Threshold for surcharge#) #Threshold for Surcharge: The income level at which the surcharge starts (e.g., ₹50 lakh, ₹1 crore, etc.)", "", "", "")
            End If
            ' Enclosures not consumed by special-rate lines are written to dtReport with their
            ' one-based position and the current Sec. For example, five enclosures with two
            ' consumed produce rows numbered 3, 4 and 5.
            If Not r Is Nothing Then
                For index As Integer = bytRow To r.Length - 1
                    Dim drEnc As DataRow = dtReport.NewRow
                    With drEnc
                        .Item("Sec") = Sec
                        .Item("AssesseeNo") = intAssesseeNo
                        .Item("AY") = strAY
                        .Item("Encloser") = index + 1 & ". " & r(index)
                    End With
                    dtReport.Rows.Add(drEnc)
                Next
            End If

            ' ITRU holds the updated-return figures. The block runs only when a row exists for
            ' this assessee and year.
            StrSql = "select Incsal,Inchp,IncBp,Inccg,Incothe,TotaddInc,Updretu,Totinc,TotBTI,Amtpay,Amtref,Amtvalidret,Refuclaime,Totrefissue,Retofinc,Regasstax,Refuissue ,Refunotissue,Addinc,Netmt,Taxpaid,Taxdue,IntUS234B from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim dtitru As DataTable = GetTable(StrSql)
            If dtitru.Rows.Count > 0 Then
                ' The first character of Updretu picks the percentage shown in the label: 1 gives
                ' 25, 2 gives 50, 3 gives 60, and anything else, including an empty value, gives
                ' 70. The amount is always the stored Addinc.
                If dtitru.Rows(0)("Updretu").ToString.StartsWith("1") Then
                    AddRowWithData(ComputationTable, "Additional Tax u/s 140B [25% *( Tax payable - penalty u/s 234F)] ", , , dtitru.Rows(0)("Addinc").ToString, True)
                ElseIf dtitru.Rows(0)("Updretu").ToString.StartsWith("2") Then
                    AddRowWithData(ComputationTable, "Additional Tax u/s 140B [50% *( Tax payable - penalty u/s 234F)] ", , , dtitru.Rows(0)("Addinc").ToString, True)
                ElseIf dtitru.Rows(0)("Updretu").ToString.StartsWith("3") Then
                    AddRowWithData(ComputationTable, "Additional Tax u/s 140B [60% *( Tax payable - penalty u/s 234F)] ", , , dtitru.Rows(0)("Addinc").ToString, True)
                Else
                    AddRowWithData(ComputationTable, "Additional Tax u/s 140B [70% *( Tax payable - penalty u/s 234F)] ", , , dtitru.Rows(0)("Addinc").ToString, True)
                End If
                AddRowWithData(ComputationTable, "Total Tax Payable", , , CStr(dtitru.Rows(0)("Netmt").ToString), True, , , , , , , , , , , , , , , , True)
                AddRowWithData(ComputationTable, "Tax paid u/s 140B", , , CStr(dtitru.Rows(0)("Taxpaid").ToString), True)
                AddRowWithData(ComputationTable, "Tax due", , , CStr(dtitru.Rows(0)("Taxdue").ToString), True, , , , , , , , , , , , , , , , True)

                ' The full numbered schedule prints only once the frmITR_U form's window handle
                ' exists, meaning that form has been shown in this session.
                If frmITR_U.IsHandleCreated Then
                    Sec = 12
                    ' The additional income heads are itemised only when TotaddInc is non-zero,
                    ' and zero heads are skipped.
                    If Val(dtitru.Rows(0)("TotaddInc").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, "1. Additional Income -", "", "", "", False)
                        If Val(dtitru.Rows(0)("Incsal").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "Income From Salary", dtitru.Rows(0)("Incsal").ToString)
                        End If
                        If Val(dtitru.Rows(0)("Inchp").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "Income From House Property", dtitru.Rows(0)("Inchp").ToString)
                        End If
                        If Val(dtitru.Rows(0)("IncBp").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "Income From Business Or Profession", dtitru.Rows(0)("IncBp").ToString)
                        End If
                        If Val(dtitru.Rows(0)("Inccg").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "Income From Capital Gains", dtitru.Rows(0)("Inccg").ToString)
                        End If
                        If Val(dtitru.Rows(0)("Incothe").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "Income From Other Sources", dtitru.Rows(0)("Incothe").ToString)
                        End If
                        AddRowWithData(ComputationTable, "Total Additional Income", , dtitru.Rows(0)("TotaddInc").ToString, , , , , , , , , , , , , , , , , True)
                        AddRowWithData(ComputationTable, "(B) Total income As per last valid Return", , dtitru.Rows(0)("Totinc").ToString)
                    Else
                        AddRowWithData(ComputationTable, "1. Additional Income", 0)
                    End If
                    AddRowWithData(ComputationTable, "2.Total income", "", dtitru.Rows(0)("TotBTI").ToString)
                    ' When 234B interest on an earlier refund applies, the footnote explains the
                    ' adjusted figure on whichever side is positive. In the refund case
                    ' TaxOrRefund is negated so the footnote shows a positive refund.
                    If Val(dtitru.Rows(0)("IntUS234B").ToString) > 0 Then
                        If Val(dtitru.Rows(0)("Amtpay").ToString) > 0 Then
                            AddRowWithData(ComputationTable, "3. Tax payable On Total Income*", dtitru.Rows(0)("Amtpay").ToString)
                            AddRowWithData(ComputationTable, "* Balance Tax Payable(" & TaxOrRefund.ToString & ")+Int u/s 234B On Refund issued by DIT( " & dtitru.Rows(0)("IntUS234B").ToString & ")")
                            AddRowWithData(ComputationTable, "4. Amount refundable", dtitru.Rows(0)("Amtref").ToString)
                        End If
                        If Val(dtitru.Rows(0)("Amtref").ToString) > 0 Then
                            AddRowWithData(ComputationTable, "3. Tax payable On Total Income", dtitru.Rows(0)("Amtpay").ToString)
                            AddRowWithData(ComputationTable, "4. Amount refundable*", dtitru.Rows(0)("Amtref").ToString)
                            TaxOrRefund = -TaxOrRefund
                            AddRowWithData(ComputationTable, "* Balance Tax Refundable(" & TaxOrRefund.ToString & ")-Int u/s 234B On Refund issued by DIT( " & dtitru.Rows(0)("IntUS234B").ToString & ")")
                        End If
                    Else
                        AddRowWithData(ComputationTable, "3. Tax payable On Total Income", dtitru.Rows(0)("Amtpay").ToString)
                        AddRowWithData(ComputationTable, "4. Amount refundable", dtitru.Rows(0)("Amtref").ToString)
                    End If

                    AddRowWithData(ComputationTable, "5. Tax payable On the basis Of last valid Return", dtitru.Rows(0)("Amtvalidret").ToString)
                    AddRowWithData(ComputationTable, "6.(i) Refund claimed As per last valid Return", dtitru.Rows(0)("Refuclaime").ToString)
                    AddRowWithData(ComputationTable, "6.(ii)Total Refund issued As per last valid Return, If any (including interest u/s 244A received)", dtitru.Rows(0)("Totrefissue").ToString)
                    AddRowWithData(ComputationTable, "7. Fee For Default In furnishing Return Of income u/s 234F", dtitru.Rows(0)("Retofinc").ToString)
                    AddRowWithData(ComputationTable, "8. Regular Assessment Tax", dtitru.Rows(0)("Regasstax").ToString)
                    ' The Refuissue amount is shown under 9I when positive. Otherwise Refunotissue
                    ' is shown under 9Ii.
                    If Val(dtitru.Rows(0)("Refuissue").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "9I. Aggregate Tax liability On additional income [3+6Ii-(5+8+4)])", dtitru.Rows(0)("Refuissue").ToString)
                    Else
                        AddRowWithData(ComputationTable, "9Ii. Aggregate Tax liability On additional income [3+6I–(5+8+4)])", dtitru.Rows(0)("Refunotissue").ToString)
                    End If
                    If dtitru.Rows(0)("Updretu").ToString.StartsWith("1") Then
                        AddRowWithData(ComputationTable, "10. Additional Tax liability On updated income [25% Of (9-7)]", dtitru.Rows(0)("Addinc").ToString)
                    ElseIf dtitru.Rows(0)("Updretu").ToString.StartsWith("2") Then
                        AddRowWithData(ComputationTable, "10. Additional Tax liability On updated income [50% Of (9-7)]", dtitru.Rows(0)("Addinc").ToString)
                    ElseIf dtitru.Rows(0)("Updretu").ToString.StartsWith("3") Then
                        AddRowWithData(ComputationTable, "10. Additional Tax liability On updated income [60% Of (9-7)]", dtitru.Rows(0)("Addinc").ToString)
                    Else
                        AddRowWithData(ComputationTable, "10. Additional Tax liability On updated income [70% Of (9-7)]", dtitru.Rows(0)("Addinc").ToString)
                    End If
                    AddRowWithData(ComputationTable, "11. Net Tax payable (9+10) ", , dtitru.Rows(0)("Netmt").ToString, , , , , , , , , , , , , , , , , True)
                    AddRowWithData(ComputationTable, "12. Tax paid u/s 140B", , dtitru.Rows(0)("Taxpaid").ToString)
                    AddRowWithData(ComputationTable, "13. Tax due (11-12)", , dtitru.Rows(0)("Taxdue").ToString, , , , , , , , , , , , , , , , , True)
                End If
            End If
            ' Only the rows are cleared, and the table is not reused after this point.
            dtitru.Clear()

Exit_L:
            Exit Sub
' Every error in the method arrives here. It is logged under the method name, reported, and Resume
' Exit_L leaves the sub normally so the caller does not see the exception.
err_L:
            ClsError.LogError("clsSTInWord - STTaxDetailsFromAY2025()")
            ClsError.ReportErrors() : Resume Exit_L

    End Sub

End Class
