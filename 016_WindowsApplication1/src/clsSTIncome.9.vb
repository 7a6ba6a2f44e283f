' Builds the tax-computation part of a report for one assessee and assessment year as rows in the
' shared dtReport table, then saves them. Ready-made figures come from the first row of
' dtTaxDetails. Further detail comes from database tables (other-rate taxes, brought-forward
' losses, interest, TDS, advance tax, updated return) and from controls on frmTaxDetail and
' frmITR_U. Before each group of rows the code sets the shared Sec value, which the enclosure rows
' at the end copy straight into their Sec column. The report rows for sections 6, 8, 9, 10 and 12
' are first deleted. The rows are then rebuilt in report order and written back through
' UpdateDataSet.
Imports System.Drawing.Text
Imports BriteRexAPI.model
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports WindowsApplication1.AuditReport

Partial Public Class clsSTIncome

    ''' <summary>
    ''' Emits the report rows in report order: gross total income, total income or loss with
    ''' carried-forward losses, the tax computation down to the balance payable or refundable, the
    ''' optional interest working, and the updated-return block. It relies on shared state set
    ''' elsewhere: intAssesseeNo, strAY, strAssesseeStatus, strResStatus, blnNewTaxRegime, dtOption,
    ''' dtDepCurrentYear-style fields and dtTaxDetails. Both dtTaxDetails and the InterestDetails
    ''' query must return at least one row, because row 0 is read without a count check.
    ''' </summary>
    Private Shared Sub STTaxDetails2023()
        ' RowId is the index in str1 of the next enclosure description not yet used. Each
        ' special-rate tax row that finds one left takes it and advances the index. Whatever
        ' remains at the end is appended as numbered enclosure rows.
        Dim RowId As Int16 = 0
        Dim strPage As String = ""
        Dim strEnclNo As String = ""
        Dim blnEncl As Boolean = False
        ' Enclosure descriptions for this assessee and year. The query has no ORDER BY, so they
        ' are used in the order the database returns them.
        StrSql = "Select EnclosureDes From Enclosure where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtent As DataTable = GetTable(StrSql)
        Dim str1() As String
        ' When the query returns no rows, str1 is never dimensioned and stays Nothing. That is why
        ' each later use is guarded by blnEncl or by an IsNot Nothing test.
        If dtent.Rows.Count > 0 Then
            blnEncl = True
            For x As Integer = 0 To dtent.Rows.Count - 1
                ' The array grows by one slot per row, so after the loop its length equals the row
                ' count. For example, 3 enclosure rows give indexes 0 to 2.
                ReDim Preserve str1(x)
                str1(x) = dtent.Rows(x).Item("EnclosureDes").ToString
            Next
        End If
        ' Reset discards both the rows and the schema of this table; it is not read again after
        ' the descriptions are copied.
        dtent.Reset()


        Dim dblTotalIncome, dblCasualIncome, dblIncomeAfterSetOff As Double
        Dim dblLTCG1, dblBussIncome, dblLTCGTax, dblLTCG2, dblNRITax As Double
        Dim dblCYLoss, dblLTCGAfterSetOff, dblDeductibleAmtTotal As Double
        Dim dblSTCG111A, dblRegularIncome As Double
        Dim dblIncome As Double
        Dim dblAgriIncome, dblAgriReceipts, dblAgriExpenses As Double
        Dim dblTaxOnTotalIncome As Double
        Dim dblCGTaxPT As Double
        Dim dblRebate87A As Double
        Dim dblTaxAfterRebate As Double
        Dim dblSurcharge, dblTaxPlusSurcharge As Double
        Dim dblEduCess, dblTaxPlusCess As Double
        Dim dblRelief, dblTaxAftRelief As Double
        Dim dblTDS, dblTaxAfterTDS As Double
        Dim dblAdvTaxPaid, dblNetTaxPayable As Double
        Dim dblSAPayable, dblSAPaid As Double
        Dim dblTaxPayable, dblTaxCredit, dblTaxAftReliefAndCredit As Double
        Dim dblInterestPayable As Double
        Dim dblRegularTax, dblSTCG15Tax, dblSTCG30Tax, dblWinningTax, dblLTCG20Tax, dblCarbonCreditTax As Double
        Dim dblInterest_FIIs_Other As Double

        Dim SgAssesseeStatus As String
        Dim dtPrevious As DataTable
        Dim rowTaxDetails As DataRow
        Dim rowReturnDetail As DataRow
        Dim rowReport As DataRow
        Dim intRow As Integer
        Dim SerialNo As Int16 = 0
        Dim strTaxCalculation As String = ""
        ' The old rows for these report sections are removed before the Try block, outside its
        ' error handling. If anything later throws, the sections stay empty until the routine next
        ' completes.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10,12) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        Try
            Dim StrAllrows As String
            Dim intAllRow As Integer

            Dim dt As DataTable
            ' Sec 6 is the section for the gross-total-income rows added first below.
            Sec = 6
            ' Because the matching rows were just deleted, this normally fetches an empty table
            ' that still carries the report schema. The same query text is kept in StrAllrows and
            ' handed to UpdateDataSet at the end together with the filled dtReport.
            StrSql = "SELECT * FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
            StrAllrows = StrSql
            intAllRow = 0
            dtReport.Clear()
            dtReport = GetTable(StrAllrows)
            intAllRow = dtReport.Rows.Count

            Dim dblDeemedIncome As Double
            Dim dblLoss As Double
            Dim dblRemunerationMember, dblInterestMember As Double
            Dim dblInterest_194A_194K_193, dblDividend_Sh_Other, dblUnabAgriLoss As Double
            Dim strAMTMAT As String
            Dim bnlShowHandlingOFAMalgamationForMAT As Boolean
            Dim dblMoratoriumInterest, dblSecurityHoldInterest As Double
            Dim dblNRITaxPT As Double
            Dim dblInterestAccretion, dblNRITaxCG As Double
            Dim intErrorCode As Integer = 0
            Dim dtOld As DataTable

            ' All headline figures come from row 0 of dtTaxDetails. Val on the ToString text turns
            ' a DBNull or blank cell into 0, and reads only the leading numeric part of any other
            ' text.
            dblIncomeAfterSetOff = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString)
            dblLoss = Val(dtTaxDetails.Rows(0).Item("TotLossSetOff").ToString)
            dblDeductibleAmtTotal = Val(dtTaxDetails.Rows(0).Item("Deduction").ToString)
            dblCasualIncome = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString)
            dblBussIncome = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
            dblLTCG1 = Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            ' dblIncome holds the DeductibleAmtTotal column. For non-residents it is subtracted
            ' from gross total income to get the rounded total income.
            dblIncome = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
            dblSTCG111A = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
            dblAgriIncome = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
            dblAgriReceipts = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
            dblAgriExpenses = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)
            dblTaxOnTotalIncome = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
            dblLTCGTax = Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString)
            ' The 87A rebate shown later is taken from the Rebate88E column.
            dblRebate87A = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString)
            dblTaxAfterRebate = Val(dtTaxDetails.Rows(0).Item("TaxAfterRebate").ToString)
            dblSurcharge = Val(dtTaxDetails.Rows(0).Item("Surcharge").ToString)
            dblTaxPlusSurcharge = Val(dtTaxDetails.Rows(0).Item("TaxPlusSurcharge").ToString)
            dblEduCess = Val(dtTaxDetails.Rows(0).Item("EduCess").ToString)
            dblTaxPlusCess = Val(dtTaxDetails.Rows(0).Item("TaxPlusCess").ToString)
            dblRelief = Val(dtTaxDetails.Rows(0).Item("Relief").ToString)
            dblTaxAftRelief = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
            dblTDS = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString)
            dblTaxAfterTDS = Val(dtTaxDetails.Rows(0).Item("TaxAfterTDS").ToString)
            dblAdvTaxPaid = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
            dblNetTaxPayable = Val(dtTaxDetails.Rows(0).Item("NetTaxPayable").ToString)
            dblSAPayable = Val(dtTaxDetails.Rows(0).Item("SAPayable").ToString)
            dblSAPaid = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString.ToString)
            ' Self-assessment tax paid before the computation is folded into the same figure. So
            ' dblSAPaid is the sum of SAPaid and TaxPaidBeforeSA, and later rows decide where it
            ' is shown by testing TaxPaidBeforeSA on its own.
            dblSAPaid = dblSAPaid + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)
            dblTaxPayable = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
            dblTaxCredit = Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)
            dblTaxAftReliefAndCredit = Val(dtTaxDetails.Rows(0).Item("TaxAftReliefAndCredit").ToString)
            dblInterestPayable = Val(dtTaxDetails.Rows(0).Item("InterestPayable").ToString)

            ' Gross total income starts as the sum of current-year income across all CurrSetOff
            ' rows, plus casual income. A NULL sum becomes 0 through Val.
            StrSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dblTotalIncome = Val(GetSqlvalue(StrSql))
            dblTotalIncome = dblTotalIncome + dblCasualIncome

            ' Each TaxDetailsOther row is routed by its exact Description text. Rows whose text
            ' matches no case are ignored, and a repeated description overwrites the earlier
            ' value. Only the Tax column is kept for most categories, and it is printed later as a
            ' separate "Tax on ..." row.
            StrSql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dtOld = New DataTable
            dtOld = GetTable(StrSql)
            If dtOld.Rows.Count > 0 Then
                For intRow = 0 To dtOld.Rows.Count - 1
                    Select Case dtOld.Rows(intRow).Item("Description").ToString
                        Case "Regular Income"
                            dblRegularIncome = Val(dtOld.Rows(intRow).Item("Income").ToString)
                            dblRegularTax = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        ' The income taxed at 15% is stored in dblCGTaxPT. That is the amount
                        ' later printed as the Short Term Capital Gain u/s 111A line.
                        Case "STCG Taxable@15%"
                            dblCGTaxPT = Val(dtOld.Rows(intRow).Item("Income").ToString)
                            dblSTCG15Tax = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        Case "STCG Taxable@30%"
                            dblLTCG2 = Val(dtOld.Rows(intRow).Item("Income").ToString)
                            dblSTCG30Tax = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        Case "Winning Receipts"
                            dblWinningTax = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        Case "u/s 115BBD"
                            dblInterestAccretion = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        Case "Dividend u/s 115BBDA"
                            dblNRITaxPT = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                            ' For these three categories (115BBDA dividends, 115BBE deemed income
                            ' and 115A(1)(a)(i) dividends) the income is added to the gross total
                            ' income as well as the tax being kept.
                            dblTotalIncome = dblTotalIncome + Val(Val(dtOld.Rows(intRow).Item("Income").ToString))

                        Case "Deemed Income u/s 115BBE"
                            dblNRITaxCG = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                            dblTotalIncome = dblTotalIncome + Val(Val(dtOld.Rows(intRow).Item("Income").ToString))
                        Case "Income u/s 115BBF"
                            dblSecurityHoldInterest = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        Case "u/s 115A(1)(b)(A)"
                            dblMoratoriumInterest = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        Case "Investment Income u/s 115E(a)"
                            dblInterest_FIIs_Other = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        Case "Carbon Credits u/s 115BBG"
                            dblCarbonCreditTax = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                        Case "Dividends u/s 115A(1)(a)(i)"
                            dblDividend_Sh_Other = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                            dblTotalIncome = dblTotalIncome + Val(Val(dtOld.Rows(intRow).Item("Income").ToString))

                    End Select
                Next
            End If
            dtOld.Reset()

            ' Desctiption is the column name as spelled in TaxLTCGDetails; the query and the
            ' comparisons below must keep that spelling.
            StrSql = "select Desctiption,Tax from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtOld = New DataTable
            dtOld = GetTable(StrSql)
            For intRow = 0 To dtOld.Rows.Count - 1
                ' Tax on both LTCG10 and LTCG112A rows is accumulated into dblCYLoss, which is
                ' later printed as "Tax on LTCG @ 10%". The LTCG20 tax is kept separately and
                ' assigned, not added.
                If dtOld.Rows(intRow).Item("Desctiption").ToString = "LTCG10" Or dtOld.Rows(intRow).Item("Desctiption").ToString = "LTCG112A" Then
                    dblCYLoss = dblCYLoss + Val(dtOld.Rows(intRow).Item("Tax").ToString)
                ElseIf dtOld.Rows(intRow).Item("Desctiption").ToString = "LTCG20" Then
                    dblLTCG20Tax = Val(dtOld.Rows(intRow).Item("Tax").ToString)
                End If
            Next
            dtOld.Reset()

            ' A negative regular income is shown as 0. IIf evaluates both branches and returns
            ' Object, which is converted back to Double on assignment.
            dblRegularIncome = IIf(dblRegularIncome > 0, dblRegularIncome, 0)


            ''Added for MAT Income As Per Working Notes

            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                ' For AOP/BOI the AOPBOIConfig flag decides whether member remuneration and
                ' interest are shown as deductions from regular income.
                StrSql = "select AOPSharesDetermined from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                strAMTMAT = GetSqlvalue(StrSql).ToString
                ' A blank result is replaced by "False" so that the implicit String-to-Boolean
                ' conversion on the next line receives text it can parse. Converting an empty
                ' string to Boolean would throw.
                If strAMTMAT = "" Then strAMTMAT = "False"
                bnlShowHandlingOFAMalgamationForMAT = IIf(strAMTMAT = "", False, strAMTMAT)

                ' Remuneration and interest are summed across all member allocation rows for the
                ' year. An aggregate query returns one row even when no allocations exist, and the
                ' NULL sums then become 0.
                StrSql = "Select sum(Remuneration) as Remuneration,sum(Interest)as Interest from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                dtOld = New DataTable
                dtOld = GetTable(StrSql)
                If dtOld.Rows.Count > 0 Then
                    dblRemunerationMember = Val(dtOld.Rows(0).Item("Remuneration").ToString)
                    dblInterestMember = Val(dtOld.Rows(0).Item("Interest").ToString)
                End If
                dtOld.Reset()

            End If

            Dim dtscope As New DataTable
            Dim strTrustName As String = ""
            Dim strExemptDesc1 As String = ""
            Dim dblAnnuity, dblInterest_VGF As Double
            Dim dblSharesOfDebenters, dblDaviatorsInterest As Double
            Dim dblLosseSetOff As Double
            Dim dblRent, dblcash25 As Double
            Dim dblCapitalGain15_30, dblCapitalGainOthers As Double
            Dim dblCashDeposit, dblPurAssetInCash As Double

            ' Trust assessees get their trust-specific block from a routine chosen by assessment
            ' year. The AOPTrustDetails row is passed through to it.
            If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then

                StrSql = "Select * From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"
                dtscope = GetTable(StrSql)
                If dtscope.Rows.Count > 0 Then
                    strTrustName = dtscope.Rows(0).Item("ReturnFurnished").ToString
                    strExemptDesc1 = dtscope.Rows(0).Item("Us10ExemptDesc1").ToString
                    ' Assessment years are compared as strings. This orders them correctly because
                    ' every value has the fixed form of a four-digit year, a dash and two digits.
                    ' For example, "2023-24" >= "2022-23" is True because the fourth character '3'
                    ' sorts after '2'.
                    If strAY >= "2023-24" Then

                        AOP_Trust2023(dtscope)

                    ElseIf strAY >= "2022-23" Then

                        AOP_Trust2022(dtscope)

                    Else

                        AOP_Trust(dtscope)

                    End If

                End If


            End If

            ' BfLosses holds one row per loss year, plus rows with special LossAY markers. The
            ' rows for the current year and the totals are picked out with DataTable.Select, so
            ' the database is queried only once.
            StrSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtPrevious = GetTable(StrSql)
            Dim dblHPCYLoss, dblSpecLoss, dblbussLoss, dblDeprLoss, dblBusAllow, dblSpcldepLoss As Double
            Dim dblSTCG15, dblSTCG30, dblSTCGOther, dblLTCGOther, dblLTCG20, dblLTCG10, dblRaceHorseLoss As Double

            ' Rows whose LossAY equals the current year carry this year's losses by head. If
            ' several rows match, the values of the last one are kept, since each field is
            ' assigned rather than added.
            Dim rowsBfLosses() As DataRow = dtPrevious.Select("LossAY='" & strAY & "'")
            For Each row As DataRow In rowsBfLosses
                dblHPCYLoss = Val(row("HPLoss").ToString)
                dblSpecLoss = Val(row("SpeculationLoss").ToString)
                dblbussLoss = Val(row("BussLoss").ToString)
                dblDeprLoss = Val(row("DepreciationLoss").ToString)
                dblSpcldepLoss = Val(row("BussAllowanceLoss").ToString)
                dblLosseSetOff = Val(row("SpecifiedLoss").ToString)
                dblSTCG15 = Val(row("STCG15").ToString)
                dblSTCG30 = Val(row("STCG30").ToString)
                dblSTCGOther = Val(row("STCGOther").ToString)
                dblLTCG10 = Val(row("LTCG10").ToString)
                dblLTCG20 = Val(row("LTCG20").ToString)
                dblRaceHorseLoss = Val(row("RaceHorseLoss").ToString)
            Next

            Dim dblCYBroughtforwardloss As Double
            ' The current-year loss total used for display combines house property loss, business
            ' loss and dblDepCurrentYear, the shared current-year depreciation figure.
            dblCYBroughtforwardloss = dblHPCYLoss + dblbussLoss + dblDepCurrentYear

            ' When no income was recorded, gross total income is shown as the negated current-year
            ' loss. For example, an HP loss of 200,000 plus a business loss of 50,000 and no
            ' depreciation gives -250,000.
            If dblTotalIncome = 0 Then
                dblTotalIncome = dblCYBroughtforwardloss * (-1)
            End If
            ' For one fixed licence identifier, the gross total income row is always shown, even
            ' when it is zero or negative. For every other user it is shown only when positive.
            If LicenseUserId = "client.office@mail.example" Then
                AddRow("Gross Total Income", "", "", dblTotalIncome, "", "", 4)
            ElseIf dblTotalIncome > 0 Then
                AddRow("Gross Total Income", "", "", dblTotalIncome, "", "", 4)
            End If

            ' Brought-forward losses adjusted this year are listed and subtracted only when
            ' positive. The gross total income after set-off is then shown under its own heading.
            If dblLoss > 0 Then
                AddRow("Less: Total brought forward losses adjusted", "", "", dblLoss)
                If dblDeductibleAmtTotal > 0 Or dblLoss > 0 Then
                    dblTotalIncome = dblTotalIncome - dblLoss
                    AddRow("Gross Total Income (After setoff of losses)", "", "", dblTotalIncome, "", "", 4)
                End If
            End If


            strDueDate = ""
            Dim dtInterest As DataTable

            StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            dtInterest = GetTable(StrSql)

            ' strDueDate is a shared field, reset above and reloaded here from the first
            ' InterestDetails row. Row 0 must exist, so a year without an InterestDetails record
            ' raises an error that the Catch reports.
            strDueDate = dtInterest.Rows(0).Item("DueDate").ToString

            ' A loss, or any current-year depreciation, takes the branch that can list
            ' carried-forward losses. That listing is then shown only when the filing and due
            ' dates allow it.
            If dblTotalIncome < 0 Or dblDepCurrentYear > 0 Then
                Sec = 8
                ' The comparison below is reached only if at least one of the two cells parses as
                ' a date. Both strings are then converted to Date implicitly.
                If IsDate(dtInterest.Rows(0).Item("ReturnFileOn").ToString) Or IsDate(dtInterest.Rows(0).Item("DueDate").ToString) Then
                    Dim ReturnFileOn, DueDate As Date
                    ReturnFileOn = dtInterest.Rows(0).Item("ReturnFileOn").ToString
                    DueDate = dtInterest.Rows(0).Item("DueDate").ToString
                    ' When the return was filed after the due date, only the total income or loss
                    ' is shown. The current-year carried-forward loss list appears only in the
                    ' on-time branch below.
                    If (ReturnFileOn > DueDate) Then

                        If dblTotalIncome > 0 Then
                            ' Total income is rounded to the nearest 10 using Math.Round, which
                            ' rounds halves to even. For example, 452,345 + 20,000 = 472,345;
                            ' divided by 10 this is 47,234.5, which rounds to 47,234, giving
                            ' 472,340.
                            AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblIncomeAfterSetOff + dblLTCG1) / 10) * 10, "", "", 4)
                            AddRow("", "", "", "", "", "", 8)
                        Else
                            AddRow("Total Loss", "", "", dblTotalIncome, "", "", 4)
                            AddRow("", "", "", "", "", "", 8)
                        End If

                    Else

                        If dblTotalIncome > 0 Then
                            AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblIncomeAfterSetOff + dblLTCG1) / 10) * 10, "", "", 4)
                            AddRow("", "", "", "", "", "", 8)
                        Else
                            AddRow("Total Loss", "", "", dblTotalIncome, "", "", 4)
                            AddRow("", "", "", "", "", "", 8)
                        End If

                        ' dblDepCurrentYear is used here as a Boolean condition, so any nonzero
                        ' depreciation counts as True.
                        If dblCYBroughtforwardloss > 0 Or dblDepCurrentYear Then

                            ' Counts the loss heads printed so that a total line is added only
                            ' when there are at least two of them. A single head needs no sum.
                            Dim dblLCNT As Integer = 0

                            AddRow("Current Years Losses Carried Forward ")
                            If dblHPCYLoss > 0 Then
                                AddRow("•  House Property Loss Rs.", dblHPCYLoss.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblbussLoss > 0 Then
                                AddRow("•  Business/Profession Loss Rs.", dblbussLoss.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblSpecLoss > 0 Then
                                AddRow("•  Speculation Business Loss Rs.", dblSpecLoss.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblLosseSetOff > 0 Then
                                AddRow("•  Specified Business Loss Rs.", dblLosseSetOff.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblDepCurrentYear > 0 Then
                                AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblSpcldepLoss > 0 Then
                                AddRow("•  Allowance u/s 35(4) Rs.", dblSpcldepLoss.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblSTCG15 > 0 Then
                                AddRow("•  STCG (@ 15%) Loss Rs.", dblSTCG15.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblSTCG30 > 0 Then
                                AddRow("•  STCG (@ 30%) Loss Rs.", dblSTCG30.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblSTCGOther > 0 Then
                                AddRow("•  STCG (Applicable Rate) Loss Rs.", dblSTCGOther.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblLTCG10 > 0 Then
                                AddRow("•  LTCG (@ 10%) Loss Rs.", dblLTCG10.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblLTCG20 > 0 Then
                                AddRow("•  LTCG (@ 20%) Loss Rs.", dblLTCG20.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblRaceHorseLoss > 0 Then
                                AddRow("•  Race Horses Loss Rs. ", dblRaceHorseLoss.ToString)
                                dblLCNT = dblLCNT + 1
                            End If

                            If dblLCNT >= 2 Then
                                ' The total row places the sum of all twelve loss heads in the
                                ' second column; heads that were not printed are zero or negative
                                ' and add nothing meaningful.
                                AddRow("", dblHPCYLoss + dblbussLoss + dblSpecLoss + dblLosseSetOff + dblDepCurrentYear + dblSpcldepLoss + dblSTCG15 + dblSTCG30 + dblSTCGOther + dblLTCG10 + dblLTCG20 + dblRaceHorseLoss, "", , 4)
                            End If

                        End If

                    End If
                End If
            Else
                ' Positive income with no current-year depreciation lands here: total income is
                ' shown regardless of filing date, followed by the current-year loss list when any
                ' listed loss exists.
                Sec = 8
                If strResStatus = "Resident" Or strResStatus = "R-NOR" Then

                    AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblIncomeAfterSetOff + dblLTCG1) / 10) * 10, "", "", 4)
                    AddRow("", "", "", "", "", "", 8)
                Else
                    ' For non-residents the rounded total is gross total income less the
                    ' DeductibleAmtTotal figure. For example, 610,000 - 150,000 = 460,000, divided
                    ' by 10 gives 46,000, which rounds to 46,000, giving 460,000.
                    AddRow("Total Income (rounded off u/s 288A)", "", "", Math.Round((dblTotalIncome - dblIncome) / 10) * 10, "", "", 4)
                    AddRow("", "", "", "", "", "", 8)

                End If

                ' Beyond the combined current-year loss, a positive LTCG @10% or STCG @15% loss
                ' alone is enough to open the carried-forward list here.
                If dblCYBroughtforwardloss > 0 Or dblLTCG10 > 0 Or dblSTCG15 > 0 Then
                    Dim dblLCNT As Integer = 0

                    AddRow("Current Years Losses Carried Forward ")
                    If dblHPCYLoss > 0 Then
                        AddRow("•  House Property Loss Rs.", dblHPCYLoss.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblbussLoss > 0 Then
                        AddRow("•  Business/Profession Loss Rs.", dblbussLoss.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblSpecLoss > 0 Then
                        AddRow("•  Speculation Business Loss Rs.", dblSpecLoss.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblLosseSetOff > 0 Then
                        AddRow("•  Specified Business Loss Rs.", dblLosseSetOff.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblDepCurrentYear > 0 Then
                        AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblSpcldepLoss > 0 Then
                        AddRow("•  Allowance u/s 35(4) Rs.", dblSpcldepLoss.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblSTCG15 > 0 Then
                        AddRow("•  STCG (@ 15%) Loss Rs.", dblSTCG15.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblSTCG30 > 0 Then
                        AddRow("•  STCG (@ 30%) Loss Rs.", dblSTCG30.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblSTCGOther > 0 Then
                        AddRow("•  STCG (Applicable Rate) Loss Rs.", dblSTCGOther.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblLTCG10 > 0 Then
                        AddRow("•  LTCG (@ 10%) Loss Rs.", dblLTCG10.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblLTCG20 > 0 Then
                        AddRow("•  LTCG (@ 20%) Loss Rs.", dblLTCG20.ToString)
                        dblLCNT = dblLCNT + 1
                    End If

                    If dblRaceHorseLoss > 0 Then
                        AddRow("•  Race Horses Loss Rs. ", dblRaceHorseLoss.ToString)
                        dblLCNT = dblLCNT + 1
                    End If


                    If dblLCNT >= 2 Then
                        ' Same total as in the on-time branch, except that this sum uses
                        ' dblDeprLoss from the BfLosses row in place of dblDepCurrentYear.
                        AddRow("", dblHPCYLoss + dblbussLoss + dblSpecLoss + dblLosseSetOff + dblDeprLoss + dblSpcldepLoss + dblSTCG15 + dblSTCG30 + dblSTCGOther + dblLTCG10 + dblLTCG20 + dblRaceHorseLoss, "", , 4)
                    End If

                End If

            End If

            ' The split of income by rate is shown only when there are capital gains at special
            ' rates (LTCG or STCG u/s 111A). Otherwise only the AOP/BOI member deductions below
            ' can appear.
            If dblLTCG1 > 0 Or dblSTCG111A > 0 Then
                AddRow("   Regular Income", "", "", dblRegularIncome)

                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                    If bnlShowHandlingOFAMalgamationForMAT = True Then
                        AddRow("   Less: Remuneration to Members:", "", "", dblRemunerationMember)
                        AddRow("   Less: Interest to Members:", "", "", dblInterestMember)
                        ' The regular income after members' interest and remuneration is rounded
                        ' and floored at 0. For example, 500,000 - 60,000 - 100,000 = 340,000,
                        ' while 100,000 - 60,000 - 100,000 is shown as 0.
                        AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf(dblRegularIncome - dblInterestMember - dblRemunerationMember > 0, Math.Round(dblRegularIncome - dblInterestMember - dblRemunerationMember), 0))
                    End If

                End If

                If dblSTCG111A > 0 Then
                    AddRow("   Short Term Capital Gain u/s 111A ", "", "", dblCGTaxPT)
                End If

                If dblSTCG30Tax > 0 Then
                    ' The 30% STCG line is driven by the tax figure being positive, but prints the
                    ' income amount stored from the same TaxDetailsOther row.
                    AddRow("   Short Term Capital Gain @30% ", "", "", dblLTCG2)
                End If

                Dim dblAnonymousDonation As Double
                ' Anonymous donations are summed across all OthIncOfRelative rows for the year.
                ' They are printed only under long-term capital gain, and only for trust statuses.
                StrSql = "select sum(AnonymousDonation) from OthIncOfRelative where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dblAnonymousDonation = Val(GetSqlvalue(StrSql).ToString)


                If dblDeemedIncome > 0 Then
                    AddRow("   NRI Income u/s 115A ", "", "", dblDeemedIncome)
                End If

                If dblLTCG1 > 0 Then
                    AddRow("   Long Term Capital Gain", "", "", dblLTCG1)

                    If dblAnonymousDonation > 0 And (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") Then
                        AddRow("   Anonymous Donation u/s 115BBC", "", "", dblAnonymousDonation)
                    End If

                End If

            Else
                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                    If bnlShowHandlingOFAMalgamationForMAT = True Then
                        AddRow("   Less: Remuneration to Members:", "", "", dblRemunerationMember)
                        AddRow("   Less: Interest to Members:", "", "", dblInterestMember)
                        AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf(dblRegularIncome - dblInterestMember - dblRemunerationMember > 0, Math.Round(dblRegularIncome - dblInterestMember - dblRemunerationMember), 0))
                    End If
                End If
            End If

            Dim dblPCVatr As Double
            ' The agricultural block is shown only when there are receipts. With nonzero expenses
            ' the receipts, expenses and unabsorbed loss are itemised; otherwise only the stored
            ' net AgriIncome is printed.
            If dblAgriReceipts <> 0 Then
                AddRow("", "", "", "", "", "", "")
                If Val(dblAgriExpenses) <> 0 Then
                    AddRow("• Agricultural Income")
                    AddRow("   Gross Receipts", "", dblAgriReceipts)
                    If Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString) > 0 Then
                        AddRow("   Less: Agricultural Expenses", "", dblAgriExpenses)
                        AddRow("   Less: Unabsorbed Agricultural Loss ", "", Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString), "", "", Line)
                    Else
                        AddRow("   Less: Agricultural Expenses", "", dblAgriExpenses, "", "", Line)
                    End If
                    ' The total is computed here rather than read from AgriIncome. For example,
                    ' receipts 300,000 minus expenses 120,000 minus unabsorbed loss 30,000 gives
                    ' 150,000.
                    AddRow("• Total Agricultural Income", "", "", dblAgriReceipts - dblAgriExpenses - Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString))
                Else
                    AddRow("• Agricultural Income", "", "", dblAgriIncome)
                End If
            End If

            Dim blnBFLLoss As Boolean = True
            ' The option row named 'PeviousYearLoss' (spelled as stored in dtOption) set to "True"
            ' hides the whole preceding-years loss section. A missing option leaves it shown.
            If dtOption.Select("KeyName = 'PeviousYearLoss'").Length > 0 Then
                If dtOption.Select("KeyName = 'PeviousYearLoss'").Item(0).Item("KeyValue").ToString = "True" Then
                    blnBFLLoss = False
                End If
            End If


            If blnBFLLoss = True Then
                Dim dblSTCG112A, dblSTCG20 As Double
                ' The loss variables are cleared so that values from the current-year rows read
                ' earlier cannot leak into the preceding-years section when no totals row exists.
                dblHPCYLoss = 0
                dblbussLoss = 0
                dblDeprLoss = 0
                dblBusAllow = 0
                dblLosseSetOff = 0
                dblSpecLoss = 0
                dblSTCG15 = 0
                dblSTCG30 = 0
                dblSTCGOther = 0
                dblLTCG10 = 0
                dblLTCG20 = 0
                dblRaceHorseLoss = 0
                dblSTCG112A = 0

                ' The row with an empty LossAY and RowID 11 carries the total of each loss head
                ' still to be carried forward. These totals decide which heads get a per-year
                ' breakdown.
                Dim rowsprecedingloss() As DataRow = dtPrevious.Select("LossAY='' and RowID=11")
                For Each row As DataRow In rowsprecedingloss
                    dblHPCYLoss = Val(row("HPLoss").ToString)
                    dblSpecLoss = Val(row("SpeculationLoss").ToString)
                    dblbussLoss = Val(row("BussLoss").ToString)
                    dblBusAllow = Val(row("BussAllowanceLoss").ToString)
                    dblLosseSetOff = Val(row("SpecifiedLoss").ToString)
                    dblSTCG15 = Val(row("STCG15").ToString)
                    dblSTCG30 = Val(row("STCG30").ToString)
                    dblSTCGOther = Val(row("STCGOther").ToString)
                    dblLTCG10 = Val(row("LTCG10").ToString)
                    dblLTCG20 = Val(row("LTCG20").ToString)
                    dblRaceHorseLoss = Val(row("RaceHorseLoss").ToString)
                Next

                Dim dblTotLoss As Double = 0
                Dim intcnt As Integer = 0

                If dtPrevious.Rows.Count > 0 Then

                    Dim Preceding, mod1 As Double
                    Preceding = 0
                    mod1 = 0

                    ' The section header is printed if any head has a positive total, or if there
                    ' is unabsorbed depreciation carried forward (dblDepCarryForwad, a shared
                    ' field).
                    If dblDepCarryForwad > 0 Or dblHPCYLoss > 0 Or dblbussLoss > 0 Or _
                   dblSpecLoss > 0 Or dblLosseSetOff > 0 Or dblBusAllow > 0 Or dblSTCG15 > 0 Or dblSTCG30 > 0 Or _
                   dblSTCGOther > 0 Or dblLTCG10 > 0 Or dblLTCG20 > 0 Or dblRaceHorseLoss > 0 Then

                        AddRow("Preceding Years Losses Carried Forward  ")

                        'House Property Loss

                        If dblHPCYLoss > 0 Then

                            ' Per-year rows have a non-empty LossAY and a RowID below 9, which
                            ' excludes the totals row. No sort is given, so the rows are visited
                            ' in table order.
                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            ' The amount of this head already set off in the current year, taken
                            ' from the rows marked 'SetOffCY'. It is consumed against the year
                            ' rows in the order they are visited.
                            Preceding = dtPrevious.Compute("sum(HPLoss)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("HPLoss").ToString) > 0 Then
                                    mod1 = Val(row("HPLoss").ToString)
                                    If Preceding > 0 Then
                                        ' The set-off amount is used up year by year. For example,
                                        ' with 30,000 set off and years of 20,000 and 25,000, the
                                        ' first year's remainder becomes 0 and 10,000 stays to set
                                        ' off; the second year then shows 15,000.
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    ' A row with RowId 0 is not printed; any remainder it still
                                    ' has is taken off the head's total instead, so that the total
                                    ' line matches the years actually listed.
                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblHPCYLoss = dblHPCYLoss - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  House Property Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If

                                End If
                            Next

                        End If

                        'Business/Profession Loss

                        If dblbussLoss > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(BussLoss)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("BussLoss").ToString) > 0 Then
                                    mod1 = Val(row("BussLoss").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblbussLoss = dblbussLoss - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  Business/Profession Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If

                                End If
                            Next

                        End If

                        'Speculation Business Loss

                        If dblSpecLoss > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(SpeculationLoss)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("SpeculationLoss").ToString) > 0 Then
                                    mod1 = Val(row("SpeculationLoss").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    ' For speculation loss, every row with RowId up to 5 is
                                    ' treated as an unlisted row and reduces the total, not only
                                    ' RowId 0.
                                    If Val(row("RowId").ToString) <= 5 And mod1 > 0 Then
                                        dblSpecLoss = dblSpecLoss - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  Speculation Business Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' Specified Business Loss

                        If dblLosseSetOff > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(SpecifiedLoss)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("SpecifiedLoss").ToString) > 0 Then
                                    mod1 = Val(row("SpecifiedLoss").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblLosseSetOff = dblLosseSetOff - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  Specified Business Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' Allowance u/s 35(4) & 35(5)
                        If dblBusAllow > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(BussAllowanceLoss)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("BussAllowanceLoss").ToString) > 0 Then
                                    mod1 = Val(row("BussAllowanceLoss").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblBusAllow = dblBusAllow - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  Allowance u/s 35(4) of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If

                                End If
                            Next

                        End If

                        If dblSTCG15 > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(STCG15)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("STCG15").ToString) > 0 Then
                                    mod1 = Val(row("STCG15").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblSTCG15 = dblSTCG15 - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  STCG (@ 15%) Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If

                                End If
                            Next

                        End If
                        ' STCG (@ 30%) Loss

                        If dblSTCG30 > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(STCG30)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("STCG30").ToString) > 0 Then
                                    mod1 = Val(row("STCG30").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblSTCG30 = dblSTCG30 - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  STCG (@ 30%) Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If

                                End If
                            Next

                        End If


                        ' STCG (Applicable Rate)

                        If dblSTCGOther > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(STCGOther)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("STCGOther").ToString) > 0 Then
                                    mod1 = Val(row("STCGOther").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblSTCGOther = dblSTCGOther - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  STCG (Applicable Rate) Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If


                                End If
                            Next

                        End If

                        'Added for LTCG @ 10%
                        If dblLTCG10 > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(LTCG10)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("LTCG10").ToString) > 0 Then
                                    mod1 = Val(row("LTCG10").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblLTCG10 = dblLTCG10 - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  LTCG @ 10% Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If

                                End If
                            Next

                        End If

                        'Added for LTCG @ 20%
                        If dblLTCG20 > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(LTCG20)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("LTCG20").ToString) > 0 Then
                                    mod1 = Val(row("LTCG20").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblLTCG20 = dblLTCG20 - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  LTCG (@ 20%) Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If

                                End If
                            Next

                        End If

                        'Race Horses Loss

                        If dblRaceHorseLoss > 0 Then

                            rowsprecedingloss = dtPrevious.Select("LossAY<>'' and RowID<9")

                            Preceding = dtPrevious.Compute("sum(RaceHorseLoss)", "LossAY='SetOffCY'")

                            For Each row As DataRow In rowsprecedingloss
                                If Val(row("RaceHorseLoss").ToString) > 0 Then
                                    mod1 = Val(row("RaceHorseLoss").ToString)
                                    If Preceding > 0 Then
                                        If Preceding >= mod1 Then
                                            Preceding = Preceding - mod1
                                            mod1 = 0
                                        Else
                                            mod1 = mod1 - Preceding
                                            Preceding = 0
                                        End If
                                    End If

                                    If Val(row("RowId").ToString) = 0 And mod1 > 0 Then
                                        dblRaceHorseLoss = dblRaceHorseLoss - mod1
                                    Else
                                        If mod1 > 0 Then
                                            AddRow("•  Race Horses Loss of A.Y. " & row("LossAY").ToString & " Rs.", Val(mod1), , , , , , )
                                            intcnt = intcnt + 1
                                        End If
                                    End If
                                End If
                            Next

                        End If

                        'Business Depreciation

                        If dblDepCarryForwad > 0 Then

                            ' Unabsorbed depreciation is listed year by year from
                            ' UnabsorbedDepreciation, excluding the current year and any year with
                            ' nothing carried forward.
                            StrSql = "Select DepYear,DepAmtCarriedForward from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DepYear<>'" & strAY & "' and DepAmtCarriedForward>0"
                            Dim dtdepOld As DataTable = GetTable(StrSql)
                            For j As Int16 = 0 To dtdepOld.Rows.Count - 1
                                AddRow("•  Business Depreciation of A.Y. " & dtdepOld.Rows(j).Item("DepYear").ToString & " Rs.", Val(dtdepOld.Rows(j).Item("DepAmtCarriedForward").ToString).ToString)
                            Next

                            ' The whole depreciation block counts once toward the total-line
                            ' threshold, however many years it lists.
                            intcnt = intcnt + 1
                        End If

                        ' Total

                        If intcnt >= 2 Then
                            ' The combined total of all heads, including carried-forward
                            ' depreciation, goes in the second column; it appears only when at
                            ' least two entries were counted.
                            AddRow("", dblHPCYLoss + dblDepCarryForwad + dblbussLoss + dblSpecLoss + dblLosseSetOff + dblDeprLoss + dblBusAllow + dblSTCG15 + dblSTCG30 + _
                                        dblSTCGOther + dblLTCG10 + dblLTCG20 + dblRaceHorseLoss, "", , 4, , , )
                        End If

                    End If

                End If

            End If

            ' Company/trust general info supplies the book profit (or adjusted total income) and
            ' the MAT/AMT tax, used when the computation is in MAT or AMT mode. Without a row they
            ' stay 0.
            StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtOld = New DataTable
            dtOld = GetTable(StrSql)
            Dim dblMATCoBookProfit, dblCoMat, dblCoNetProfit As Double

            If dtOld.Rows.Count > 0 Then
                dblMATCoBookProfit = Val(dtOld.Rows(0).Item("CoBookProfit").ToString)
                dblCoMat = Val(dtOld.Rows(0).Item("CoMat").ToString)
                dblCoNetProfit = Val(dtOld.Rows(0).Item("CoNetProfit").ToString)
            End If

            ' The mode is read from the caption of the MAT button on frmTaxDetail, compared
            ' case-insensitively. "MAT" and "AMT" print the deemed-income row in section 8; any
            ' other caption falls through to the normal computation.
            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                Sec = 8
                AddRow("Book Profit u/s 115JB (Deemed Income)", "", "", dblMATCoBookProfit, "", "", 2)
            ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                Sec = 8
                AddRow("Adjusted Total Income under section 115JC(1) (Deemed Income)", "", "", dblMATCoBookProfit, "", "", 2)
            End If

            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then

                Sec = 9
                AddRow("Tax @ Normal Rates", "", "", dblTaxOnTotalIncome + dblLTCGTax)
                ' The Book Profit rate label is chosen by assessment year: 15% from 2020-21
                ' onward, 18.5% before. The amount printed is always the stored CoMat figure.
                If strAY >= "2020-21" Then
                    AddRow("Tax @ 15% of Book Profit", "", "", dblCoMat, "", "", Line, strEnclNo)
                Else
                    AddRow("Tax @ 18.5% of Book Profit", "", "", dblCoMat, "", "", Line, strEnclNo)
                End If
                AddRow("Gross Tax Payable", "", "", dblCoMat)
                strEnclNo = ""

            ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                Sec = 9
                AddRow("Tax Payable u/s 115JC", "", "", dblCoMat)

            Else

                Dim intRowSerial As Integer = 1
                Sec = 9
                ' The heading of the main tax line depends on status and regime. A company whose
                ' MAT credit is not allowable names the section held in frmTaxDetail.str115BA;
                ' individuals, HUFs and co-operatives under the new regime from 2021-22 name
                ' 115BAC or 115BAD.
                If strAssesseeStatus.Contains("Company") Then
                    If frmTaxDetail.bnlMATCreditNotAllowable = True Then
                        strTaxCalculation = "Tax u/s " & frmTaxDetail.str115BA
                    Else
                        strTaxCalculation = "Tax"
                    End If
                ElseIf strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                    If strAY >= "2021-22" And blnNewTaxRegime = True Then
                        strTaxCalculation = "Tax (as per New Tax Regime u/s 115BAC )"
                    Else
                        strTaxCalculation = "Tax"
                    End If
                ElseIf strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or _
                    strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                    If strAY >= "2021-22" And blnNewTaxRegime = True Then
                        strTaxCalculation = "Tax (as per New Tax Regime u/s 115BAD )"
                    Else
                        strTaxCalculation = "Tax"
                    End If
                Else
                    strTaxCalculation = "Tax"
                End If

                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                    AddRow(strTaxCalculation & " (at Maximum Marginal Rate)", "", "", dblRegularTax)
                Else
                    AddRow(strTaxCalculation, "", "", dblRegularTax)

                    ' When slab-rate display is enabled and a slab text exists, the old-regime or
                    ' new-regime slab text is printed, depending on blnNewTaxRegime.
                    If blnShowSlabRate = True Then
                        If strTaxSlabRateCalc <> "" Then
                            AddRow("Tax Calculation " & IIf(blnNewTaxRegime = False, strTaxSlabRateCalc, strTaxSlabRateCalcNewRegime))
                        End If
                    End If

                    If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then

                        Dim bnlTEMP As Boolean = False

                        ' An option 'NewTaxRegime' set to "True" suppresses the bracketed
                        ' comparison with the other regime.
                        If dtOption.Select("KeyName = 'NewTaxRegime'").Length > 0 Then
                            If dtOption.Select("KeyName = 'NewTaxRegime'").Item(0).Item("KeyValue").ToString = "True" Then
                                bnlTEMP = True
                            End If
                        End If

                        If bnlTEMP = False Then

                            ' From 2023-24, an assessee already under the new regime gets no
                            ' comparison note; the empty branch is intentional control flow.
                            If strAY >= "2023-24" And blnNewTaxRegime = True Then

                            Else

                                ' The note quotes the other regime's taxable income and tax plus
                                ' cess, taken from the dblNewRegimeIncome and dblNewRegimTax
                                ' fields of frmTaxDetail. The label names the regime that was not
                                ' chosen.
                                If blnNewTaxRegime = True Then
                                    AddRow("[Taxable income as per Old Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]")
                                Else
                                    AddRow("[Taxable income as per New Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]")
                                End If

                            End If


                        End If



                    End If


                End If

                ' TaxBeforeDet is used as the base for the 30% virtual-digital-asset tax row,
                ' shown only when that base is positive.
                If Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) > 0 Then

                    If blnEncl = True Then
                        ' An enclosure is attached to this row only while unused descriptions
                        ' remain; once str1 is exhausted the row gets an empty reference.
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    ' The 30% tax is computed here and rounded half to even. For example, 100,005
                    ' × 0.3 = 30,001.5, which rounds to 30,002.
                    AddRow("Tax on Virtual Digital Asset u/s 115BBH @30%", "", "", Math.Round(Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) * 0.3), "", "", , strEnclNo)
                    strEnclNo = ""

                End If


                If dblWinningTax > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax on Casual Income", "", "", dblWinningTax, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                If dblSTCG15Tax > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            ' For the two STCG rows the enclosure text is prefixed with its
                            ' 1-based number. For example, with RowId 2 the text becomes "3. "
                            ' followed by the third description. The other special-rate rows use
                            ' the bare description.
                            strEnclNo = (RowId + 1).ToString & ". " & str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax on STCG @ 15%", "", "", dblSTCG15Tax, "", "", , strEnclNo)
                    strEnclNo = ""

                End If

                If dblSTCG30Tax > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = (RowId + 1).ToString & ". " & str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax on STCG @ 30%", "", "", dblSTCG30Tax, "", "", , strEnclNo)
                    strEnclNo = ""

                End If

                If dblNRITax > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax on NRI Income @ 20%", "", "", dblNRITax, "", "", , strEnclNo)
                    strEnclNo = ""
                End If

                If dblLTCG20Tax > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax on LTCG @ 20%", "", "", dblLTCG20Tax, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                ' dblCYLoss here is the LTCG10 plus LTCG112A tax accumulated from TaxLTCGDetails,
                ' printed as the 10% LTCG tax.
                If dblCYLoss > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax on LTCG @ 10%", "", "", dblCYLoss, "", "", , strEnclNo)
                    strEnclNo = ""
                End If

                If dblInterestAccretion > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax on u/s 115BBD @ 15%", "", "", dblInterestAccretion, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                If dblNRITaxPT > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax on dividend u/s 115BBDA @ 10%", "", "", dblNRITaxPT, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                If dblNRITaxCG > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax u/s 115BBE @ 60%", "", "", dblNRITaxCG, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                If dblSecurityHoldInterest > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax u/s 115BBF @ 10%", "", "", dblSecurityHoldInterest, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                If dblMoratoriumInterest > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax u/s 115A(1)(b)(A) @ 10%", "", "", dblMoratoriumInterest, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                If dblInterest_FIIs_Other > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax u/s 115E(a) @ 20%", "", "", dblInterest_FIIs_Other, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                If dblCarbonCreditTax > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Tax u/s 115BBG @ 10%", "", "", dblCarbonCreditTax, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
                If dblDividend_Sh_Other > 0 Then
                    If blnEncl = True Then
                        If str1.Length > RowId Then
                            strEnclNo = str1(RowId)
                            RowId = RowId + 1
                        End If
                    End If

                    AddRow("Dividends u/s 115A(1)(a)(i) @ 20%", "", "", dblDividend_Sh_Other, "", "", , strEnclNo)
                    strEnclNo = ""
                End If
            End If

            Dim dblIncome_Spec, dblTotal As Double
            ' Adds up the special-rate taxes listed in this expression. Any positive amount means
            ' a sub-total row is needed beneath the individual tax lines.
            dblIncome_Spec = dblWinningTax + dblSTCG15Tax + dblSTCG30Tax + dblNRITax + dblLTCG20Tax + _
                dblCYLoss + dblInterestAccretion + dblNRITaxCG + _
                dblMoratoriumInterest + dblInterest_FIIs_Other + _
                dblCarbonCreditTax + dblDividend_Sh_Other

            If dblIncome_Spec > 0 Then
                ' This reaches back to the row most recently added to dtReport and sets its Und3
                ' column to Line. The underline therefore sits under the last tax line before the
                ' total is printed.
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und3") = Line
                ' The total of all taxes is taken from the form's tax-on-returned-income text box,
                ' not from dblIncome_Spec.
                AddRow("Total Of All Above Tax", "", "", Val(frmTaxDetail.txtTaxOnReturnedIncome.Text))
            End If

            If dblRebate87A > 0 Then
                ' The rebate row is underlined and followed by the tax remaining after the rebate,
                ' both stored figures.
                AddRow("Less: Rebate u/s 87A", "", "", dblRebate87A, "", "", Line)
                AddRow("Tax After Rebate", "", "", dblTaxAfterRebate)
            End If

            If dblSurcharge > 0 Or dblNRITaxCG > 0 Then
                Dim iPer As Double
                ' The surcharge rate label is derived, not stored. For example, a surcharge of
                ' 15,000 on a tax after rebate of 100,000 gives 15%. With a zero tax after rebate
                ' the floating-point division does not throw.
                iPer = Math.Round(((dblSurcharge / dblTaxAfterRebate) * 100))
                If dblNRITaxCG > 0 Then
                    AddRow("   Surcharge @ 25% on u/s 115BBE ", "", "", frmTaxDetail.txtSurcharge115BBE.Text)
                End If
                AddRow("Add: Surcharge @ " & (iPer).ToString & "%", "", "", dblSurcharge, "", "", Line)

                ' The line after the surcharge is labelled by the MAT/AMT mode and shows the
                ' form's tax-plus-surcharge text converted with Val.
                If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                    AddRow("Minimum Alternative Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString)
                ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                    AddRow("Alternative Minimum Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString)
                Else
                    AddRow("", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString)
                End If
            End If

            ' The cess label depends on assessment year: health and education cess at 4% from
            ' 2019-20, education cess at 3% before. The amount printed is the stored EduCess.
            If dblEduCess > 0 And strAY >= "2019-20" Then
                AddRow("Add: Health and Education Cess @ 4%", "", "", dblEduCess, "", "", Line)
                AddRow("", "", "", dblTaxPlusCess)

            ElseIf dblEduCess > 0 Then
                AddRow("Add: Education Cess @ 3%", "", "", dblEduCess, "", "", Line)
                AddRow("", "", "", dblTaxPlusCess)
            End If

            If dblRelief > 0 Then
                ' The relief section text is taken from the first cell of the relief grid on
                ' frmTaxDetail.
                AddRow("Less: Relief u/s " & frmTaxDetail.sprReliefDetails_Sheet1.Cells(0, 0).Text, "", "", dblRelief, "", "", Line)
                AddRow("", "", "", dblTaxAftRelief)
            End If

            If dblTaxCredit > 0 Then
                ' Statuses ending in "Company" get the 115 JAA label; all others get 115 JD.
                If strAssesseeStatus.EndsWith("Company") Then
                    AddRow("Less: Tax Credit u/s 115 JAA", "", "", dblTaxCredit, "", "", Line)
                Else
                    AddRow("Less: Tax Credit u/s 115 JD", "", "", dblTaxCredit, "", "", Line)
                End If
                AddRow("", "", "", dblTaxAftRelief)

            End If

            Dim dblTDSTCS_194IA, dblTDSTCS_194IB, dblTDSTCS_194CB, dblTDSTCS_194LA, dblKharcha As Double
            Dim dblTDSTCS_ReadingFromBalance, dblTDSTCS_194LBA, dblTDSTCS_194A As Double
            If dblTDS > 0 Then
                ' TDS is grouped by description. A single group is printed as one line with the
                ' stored total; several groups are itemised by source.
                StrSql = "select Description,sum(AmountClaimed) as AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' group by Description"
                dtOld = New DataTable
                dtOld = GetTable(StrSql)
                If dtOld.Rows.Count = 1 Then
                    AddRow("Less: TDS / TCS", "", "", dblTDS, "", "", Line)
                Else
                    For intRow = 0 To dtOld.Rows.Count - 1
                        Select Case dtOld.Rows(intRow).Item("Description").ToString
                            Case "from Salary"
                                dblTDSTCS_ReadingFromBalance = Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                            Case "from Rent"
                                ' Rent, house property and 194IB rent payments all share one
                                ' variable, which is printed as the house-property line.
                                dblTDSTCS_194IB = Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                            Case "from House Property"
                                dblTDSTCS_194IB = Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                            Case "from Business / Profession"
                                dblTDSTCS_194CB = Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                            Case "from Capital Gain"
                                dblTDSTCS_194LBA = Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                            Case "Sales of Immovable Property u/s 194IA"
                                dblTDSTCS_194IA = Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                            Case "from Other Sources"
                                dblTDSTCS_194A = dblTDSTCS_194A + Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                            Case "Rent Paid by Ind/HUF u/s 194IB"
                                dblTDSTCS_194IB = Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                            Case Else
                                ' Any description not listed above is added into dblKharcha and
                                ' shown as "Other than above".
                                dblKharcha = dblKharcha + Val(dtOld.Rows(intRow).Item("AmountClaimed").ToString)
                        End Select
                    Next

                    ' The heading row carries no amount. The TDS total is written afterwards onto
                    ' the last itemised row, in Col3 and underlined, so it lines up with the final
                    ' detail line.
                    AddRow("Less: TDS / TCS", "", "", "", "", "", )

                    If dblTDSTCS_ReadingFromBalance > 0 Then
                        AddRow("from Salary", "", dblTDSTCS_ReadingFromBalance, "", "", "", "", )
                    End If

                    If dblTDSTCS_194IB > 0 Then
                        AddRow("from House Property", "", dblTDSTCS_194IB, "", "", "", "", )
                    End If

                    If dblTDSTCS_194CB > 0 Then
                        AddRow("from Business / Profession", "", dblTDSTCS_194CB, "", "", "", "", )
                    End If

                    If dblTDSTCS_194LBA > 0 Then
                        AddRow("from Capital Gain", "", dblTDSTCS_194LBA, "", "", "", "", )
                    End If

                    If dblTDSTCS_194A > 0 Then
                        AddRow("from Other Sources", "", dblTDSTCS_194A, "", "", "", "", )
                    End If

                    If (dblTDSTCS_194IA > 0) Then
                        AddRow("from Sales of Immovable Property u/s 194IA", "", dblTDSTCS_194IA, "", "", "", "", )
                    End If

                    If (dblKharcha > 0) Then
                        AddRow("Other than above", "", dblKharcha, "", "", "", "", )
                    End If

                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Col3") = dblTDS
                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Und3") = Line

                End If
                ' The running total after TDS is printed for both the single-line and the itemised
                ' form.
                AddRow("", "", "", dblTaxAfterTDS)

            End If


            If dblAdvTaxPaid > 0 Then
                Dim dtAdv As New DataTable

                ' Only installments actually paid are fetched, in installment order.
                StrSql = "SELECT InstallmentNo, InstallmentPaid FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' and InstallmentPaid>0 order by InstallmentNo"
                dtAdv.Clear()
                dtAdv = New DataTable
                dtAdv = GetTable(StrSql)
                ' A breakdown is printed only when more than one installment was paid. A single
                ' payment is shown as one underlined line followed by the net tax payable.
                If dtAdv.Rows.Count > 1 Then

                    AddRow("Less: Advance Tax ", "", "", dblAdvTaxPaid)

                    For intRow = 0 To dtAdv.Rows.Count - 1

                        ' Installment numbering depends on assessment year. From 2017-18 the
                        ' numbers run from 0 (0 = 1st, up to 4 = "Paid after 15th March"); before
                        ' that they run from 1 to 4. An unmatched number keeps the previous label.
                        If strAY >= "2017-18" Then
                            Select Case dtAdv.Rows(intRow).Item("InstallmentNo").ToString
                                Case Is = 0
                                    strPage = "1st"
                                Case Is = 1
                                    strPage = "2nd"
                                Case Is = 2
                                    strPage = "3rd"
                                Case Is = 3
                                    strPage = "4th"
                                Case Is = 4
                                    strPage = "Paid after 15th March"
                            End Select
                        Else
                            Select Case dtAdv.Rows(intRow).Item("InstallmentNo").ToString
                                Case Is = 1
                                    strPage = "1st"
                                Case Is = 2
                                    strPage = "2nd"
                                Case Is = 3
                                    strPage = "3rd"
                                Case Is = 4
                                    strPage = "4th"
                            End Select
                        End If

                        ' The last installment is underlined and followed by the net tax payable,
                        ' so the running total appears once, under the final line.
                        If intRow = dtAdv.Rows.Count - 1 Then
                            AddRow(strPage & " Installment", "", dtAdv.Rows(intRow).Item("InstallmentPaid"), "", "", "", Line)
                            AddRow("", "", "", dblNetTaxPayable)
                        Else
                            AddRow(strPage & " Installment", "", dtAdv.Rows(intRow).Item("InstallmentPaid"))
                        End If

                    Next

                Else
                    AddRow("Less: Advance Tax ", "", "", dblAdvTaxPaid, , , 1)
                    AddRow("", "", "", dblNetTaxPayable)
                End If
            End If

            If dblInterestPayable > 0 Then
                AddRow("Add: Interest ", "", "", dblInterestPayable)
                If dtInterest.Rows.Count > 0 Then
                    Dim dblIntrestSA, dblIntrestSB, dblIntrestSC, dblIntrestSF As Double
                    Dim AddSAInterest, AddSBInterest, AddSCInterest, AddSFInterestt As Double

                    ' For each interest section, a ticked flag (Tic at least 1) selects the
                    ' user-entered amount; otherwise the system-computed amount is used.
                    If Val(dtInterest.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                        dblIntrestSA = Val(dtInterest.Rows(0).Item("Int234AUser").ToString)
                    Else
                        dblIntrestSA = Val(dtInterest.Rows(0).Item("Int234ASystem").ToString)
                    End If

                    If Val(dtInterest.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                        dblIntrestSB = Val(dtInterest.Rows(0).Item("Int234BUser").ToString)
                    Else
                        dblIntrestSB = Val(dtInterest.Rows(0).Item("Int234BSystem").ToString)
                    End If
                    If Val(dtInterest.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                        dblIntrestSC = Val(dtInterest.Rows(0).Item("Int234CUser").ToString)
                    Else
                        dblIntrestSC = Val(dtInterest.Rows(0).Item("Int234CSystem").ToString)
                    End If
                    If Val(dtInterest.Rows(0).Item("Int234FTic").ToString) >= 1 Then
                        dblIntrestSF = Val(dtInterest.Rows(0).Item("Int234FUser").ToString)
                    Else
                        dblIntrestSF = Val(dtInterest.Rows(0).Item("Int234FSystem").ToString)
                    End If


                    If dblIntrestSA > 0 Then
                        ' The 234A line is shown only when the first Interest234A row has a
                        ' positive amount; its month count is taken from that row.
                        StrSql = "Select IntrestAmount,NoOfMonth FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                        Dim dtSource As New DataTable
                        dtSource = GetTable(StrSql)

                        If dtSource.Rows.Count > 0 Then
                            If Val(dtSource.Rows(0).Item("IntrestAmount").ToString) > 0 Then
                                Dim dblNoOfMonth As Double = Val(dtSource.Rows(0).Item("NoOfMonth").ToString)
                                AddRow("u/s 234A" & "(for " & dblNoOfMonth.ToString & " months)", "", dblIntrestSA, , , , , )
                            End If
                        End If
                    End If

                    If dblIntrestSB > 0 Then

                        ' The number of months for 234B is the count of rows in Interest234B for
                        ' the year. For example, 5 rows give "(for 5 months)".
                        StrSql = "Select Count(Month) FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                        Dim dblNoOfMonth As Double = Val(GetSqlvalue(StrSql).ToString)

                        AddRow("u/s 234B" & "(for " & dblNoOfMonth.ToString & " months)", "", dblIntrestSB, , , , , )
                    End If

                    If dblIntrestSC > 0 Then
                        AddRow("u/s 234C", "", dblIntrestSC, , , , , )
                    End If

                    If dblIntrestSF > 0 Then
                        AddRow("u/s 234F", "", dblIntrestSF, , , , , )
                    End If
                End If

            End If

            ' The detailed interest working (section 10) is shown only when interest is payable
            ' and blnShowInterestAgriWorking is set.
            If dblInterestPayable > 0 And blnShowInterestAgriWorking = True Then
                If dtInterest.Rows.Count > 0 Then
                    Dim dblIntrestSA, dblIntrestSB, dblIntrestSC As Double
                    ' This working reads the system-computed columns through an implicit
                    ' String-to-Double conversion. It does not use the user overrides chosen
                    ' above.
                    dblIntrestSA = dtInterest.Rows(0).Item("Int234ASystem").ToString()
                    dblIntrestSB = dtInterest.Rows(0).Item("Int234BSystem").ToString()
                    dblIntrestSC = dtInterest.Rows(0).Item("Int234CSystem").ToString()

                    Sec = 10
                    If dblIntrestSA > 0 Then
                        dtOld.Clear()
                        dtOld = New DataTable
                        StrSql = "Select * FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                        dtOld = GetTable(StrSql)
                        For intRow = 0 To dtOld.Rows.Count - 1
                            If Not IsDBNull(dtOld.Rows(intRow).Item("IntrestAmount")) Then

                                Dim IntrestAmount, NoOfMonth, TaxAmount, Rate As Object
                                ' A missing month count defaults to "0" and a missing rate to "1"
                                ' in the printed text.
                                NoOfMonth = IIf(IsDBNull(dtOld.Rows(intRow).Item("NoOfMonth")) = True, "0", dtOld.Rows(intRow).Item("NoOfMonth").ToString)
                                Rate = IIf(IsDBNull(dtOld.Rows(intRow).Item("Rate")) = True, "1", dtOld.Rows(intRow).Item("Rate").ToString)

                                ' The last 234A line puts its amount in the total column; earlier
                                ' lines put it in the detail column, so the final line closes the
                                ' block.
                                If intRow = dtOld.Rows.Count - 1 Then
                                    AddRow("Interest u/s 234A on Rs." & dtOld.Rows(intRow).Item("TaxAmount").ToString & " @ " & Rate & "% for " & NoOfMonth.ToString & " month(s)", "", "", dtOld.Rows(intRow).Item("IntrestAmount"))
                                Else
                                    AddRow("Interest u/s 234A on Rs." & dtOld.Rows(intRow).Item("TaxAmount").ToString & " @ " & Rate & "% for " & NoOfMonth.ToString & " month(s)", "", dtOld.Rows(intRow).Item("IntrestAmount"))
                                End If

                            End If
                        Next
                    End If

                    If dblIntrestSB > 0 Then
                        dtOld.Clear()
                        dtOld = New DataTable
                        StrSql = "Select * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                        dtOld = GetTable(StrSql)
                        ' Only the last Interest234B row is used: its BalTaxPayable is quoted, and
                        ' the row count gives the months. For example, 4 rows give "for 4
                        ' month(s)".
                        intRow = dtOld.Rows.Count - 1
                        AddRow("Interest u/s 234B on Rs." & dtOld.Rows(intRow).Item("BalTaxPayable").ToString & " @ 1% for " & (intRow + 1).ToString & " month(s)", "", "", dblIntrestSB)
                    End If

                    If dblIntrestSC > 0 Then
                        Dim dblAdvTaxSum As Integer = 0
                        ' The 234C lines come from the advance-tax grid on frmTaxDetail. Each row
                        ' with a nonzero shortfall in column 5 prints the interest from column 6.
                        For intRow = 0 To frmTaxDetail.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                            If Val(frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intRow, 5).Value) <> 0 Then
                                Dim strReqAdvanceTax As Object = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intRow, 6).Value
                                Dim strReqAdvanceTax94C As Object = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intRow, 2).Value
                                ' Grid rows 3 and 4 are described as one month of interest; all
                                ' other rows as three months.
                                If intRow = 4 Or intRow = 3 Then
                                    AddRow("Interest u/s 234C on Rs." & frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intRow, 5).Value.ToString & " @ 1% for 1 month(s)", "", strReqAdvanceTax)
                                Else
                                    AddRow("Interest u/s 234C on Rs." & frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intRow, 5).Value.ToString & " @ 1% for 3 month(s)", "", strReqAdvanceTax)
                                End If
                                ' The sum is kept in an Integer, so each interest value is
                                ' converted to a whole number as it is added. It is then written
                                ' into Col3 of the last 234C row.
                                dblAdvTaxSum += strReqAdvanceTax
                            End If
                        Next
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col3") = dblAdvTaxSum
                    End If
                    ' The closing interest total adds the system 234A, 234B and 234C amounts; 234F
                    ' is not part of this working.
                    AddRow("Interest", "", "", dblIntrestSA + dblIntrestSB + dblIntrestSC)
                End If
            End If

            ' The balance rows go back to section 9, after the optional section 10 working.
            Sec = 9

            ' When tax was paid before the self-assessment step, the combined amount paid is shown
            ' before the rounded payable or refundable line. Otherwise it is shown after that
            ' line.
            If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) <> 0 Then

                If dblSAPaid > 0 Then
                    AddRow("Less S.A. Tax Paid", "", "", dblSAPaid, "", "", 1)
                End If

            End If

            If dblSAPayable >= 0 Then
                ' A zero or positive SAPayable is labelled payable, a negative one refundable;
                ' both are rounded by RoundNumberToNearest10.
                AddRow("Tax Payable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(dblSAPayable))
            Else
                AddRow("Tax Refundable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(dblSAPayable))
            End If

            If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) = 0 Then

                If dblSAPaid > 0 Then
                    AddRow("S.A. Tax Paid", "", "", dblSAPaid)
                End If


            End If

            ' The final balance is labelled by its sign. Zero counts as payable, so exactly one of
            ' these two rows is always added.
            If dblTaxPayable >= 0 Then
                AddRow("Balance Tax Payable", "", "", dblTaxPayable)
            End If

            If dblTaxPayable < 0 Then
                AddRow("Balance Tax Refundable", "", "", dblTaxPayable)
            End If


            ' Enclosures not attached to a tax line are appended as separate rows, numbered from
            ' their 1-based position in str1. They are given the current Sec and the assessee and
            ' year keys.
            If str1 IsNot Nothing Then

                For rp As Integer = RowId To str1.Length - 1
                    rowReport = dtReport.NewRow()
                    rowReport("Sec") = Sec
                    rowReport("AssesseeNo") = intAssesseeNo
                    rowReport("AY") = strAY
                    ' For example, with three enclosures of which two were used, RowId is 2 and
                    ' one row is added with "3. " followed by the third description.
                    rowReport("Encloser") = (rp + 1).ToString & ". " & str1(rp)
                    dtReport.Rows.Add(rowReport)
                Next

            End If

#Region "Updated return"
            Dim dtu As DataTable
            ' The updated-return figures come from ITRU. Refuclaime is computed in the query as
            ' the sum of the claimed and issued refund columns.
            StrSql = "select Incsal,Inchp,IncBp,Inccg,Incothe,TotaddInc,Updretu,Totinc,TotBTI,Amtpay,Amtref,Amtvalidret,(Refuclaime + Totrefissue) as Refuclaime,Retofinc,Regasstax,Refuissue ,Refunotissue,Addinc,Netmt,Taxpaid,Taxdue from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtu = GetTable(StrSql)
            If dtu.Rows.Count > 0 Then
                ' An Updretu value starting with "1" selects the 25% additional-tax wording; any
                ' other value selects 50%. The amount printed is the stored Addinc either way.
                If dtu.Rows(0).Item("Updretu").ToString.StartsWith("1") Then
                    AddRow("Additional Tax u/s 140B [25% *( Tax payable - penalty u/s 234F)] ", "", "", dtu.Rows(0).Item("Addinc").ToString, "", "", Line)
                Else
                    AddRow("Additional Tax u/s 140B [50% *( Tax payable - penalty u/s 234F)] ", "", "", dtu.Rows(0).Item("Addinc").ToString, "", "", Line)
                End If
                AddRow("Total Tax Payable", "", "", dtu.Rows(0).Item("Netmt").ToString)
                AddRow("Tax paid u/s 140B", "", "", dtu.Rows(0).Item("Taxpaid").ToString, "", "", Line)
                AddRow("Tax due", "", "", dtu.Rows(0).Item("Taxdue").ToString)
                ' The itemised updated-return statement (section 12) is added only when the
                ' frmITR_U window handle has been created.
                If frmITR_U.IsHandleCreated Then
                    Sec = 12
                    ' Heads of additional income are itemised only when the total additional
                    ' income is nonzero, and each head only when it is nonzero. Otherwise a single
                    ' zero line is shown.
                    If Val(dtu.Rows(0).Item("TotaddInc").ToString) <> 0 Then
                        AddRow("1. Additional Income -")
                        If Val(dtu.Rows(0).Item("Incsal").ToString) <> 0 Then
                            AddRow("Income From Salary", dtu.Rows(0).Item("Incsal").ToString)
                        End If
                        If Val(dtu.Rows(0).Item("Inchp").ToString) <> 0 Then
                            AddRow("Income From House Property", dtu.Rows(0).Item("Inchp").ToString)
                        End If
                        If Val(dtu.Rows(0).Item("IncBp").ToString) <> 0 Then
                            AddRow("Income From Business Or Profession", dtu.Rows(0).Item("IncBp").ToString)
                        End If
                        If Val(dtu.Rows(0).Item("Inccg").ToString) <> 0 Then
                            AddRow("Income From Capital Gains", dtu.Rows(0).Item("Inccg").ToString)
                        End If
                        If Val(dtu.Rows(0).Item("Incothe").ToString) <> 0 Then
                            AddRow("Income From Other Sources", dtu.Rows(0).Item("Incothe").ToString)
                        End If
                        AddRow("Total Additional Income", "", dtu.Rows(0).Item("TotaddInc").ToString)
                        AddRow("B) Total income as per last valid return", "", dtu.Rows(0).Item("Totinc").ToString)
                    Else
                        AddRow("1. Additional Income", 0)
                    End If
                    AddRow("2.Total income", "", dtu.Rows(0).Item("TotBTI").ToString)
                    AddRow("3. Tax payable on Total Income", dtu.Rows(0).Item("Amtpay").ToString)
                    AddRow("4. Amount refundable", dtu.Rows(0).Item("Amtref").ToString)
                    AddRow("5. Tax payable on the basis of last valid Return", dtu.Rows(0).Item("Amtvalidret").ToString)
                    AddRow("6. Refund claimed as per last valid return", dtu.Rows(0).Item("Refuclaime").ToString)
                    AddRow("7. Fee for default in furnishing return of income u/s 234F", dtu.Rows(0).Item("Retofinc").ToString)
                    AddRow("8. Regular Assessment Tax", dtu.Rows(0).Item("Regasstax").ToString)
                    If Val(dtu.Rows(0).Item("Refuissue").ToString) > 0 Then
                        AddRow("9i. Aggregate Tax liability on additional income [3+6ii-(5+8+4)])", dtu.Rows(0).Item("Refuissue").ToString)
                    Else
                        AddRow("9ii. Aggregate Tax liability on additional income [3+6i–(5+8+4)])", dtu.Rows(0).Item("Refunotissue").ToString)
                    End If
                    If dtu.Rows(0).Item("Updretu").ToString.StartsWith("1") Then
                        AddRow("10. Additional Tax liability on updated income [25% of (9-7)]", dtu.Rows(0).Item("Addinc").ToString, "", "", Line)
                    Else
                        AddRow("10. Additional Tax liability on updated income [50% of (9-7)]", dtu.Rows(0).Item("Addinc").ToString, "", "", Line)
                    End If

                    AddRow("11. Net Tax payable (9+10) ", "", dtu.Rows(0).Item("Netmt").ToString)
                    AddRow("12. Tax paid u/s 140B", "", dtu.Rows(0).Item("Taxpaid").ToString, "", "", Line)
                    AddRow("13. Tax due (11-12)", "", dtu.Rows(0).Item("Taxdue").ToString, "", "", Line)
                End If
            End If
            dtu.Clear()
            ' All rows added to dtReport are written back using the original select text, which
            ' defines the target table and key columns.
            UpdateDataSet(StrAllrows, dtReport)
#End Region

        Catch ex As Exception
            ' Any failure in the Try block shows the full exception text and skips the save. The
            ' earlier DELETE has already run.
            MsgBox(ex.ToString)

        End Try

    End Sub

End Class
