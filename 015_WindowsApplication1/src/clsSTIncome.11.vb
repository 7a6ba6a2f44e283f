' Turns the tax figures already computed for one assessee and assessment year into the rows of a
' printed tax computation. The rows cover gross and total income, losses carried forward, tax at
' normal and special rates, surcharge, cess, relief, tax credit, TDS, advance tax, interest, the
' final payable or refundable amount, and the additional tax of an updated return.
' STTaxDetails2023 first deletes the report rows of sections 6, 8, 9, 10 and 12 and reloads
' dtReport. It then appends rows through AddRow while switching the shared Sec value between
' blocks, and ends by writing dtReport back through Connect.UpdateDataSet. Many amounts come from
' row 0 of the shared dtTaxDetails table and from fields and controls of frmTaxDetail, so those
' must already hold this assessee and year's computation. Everything else is read directly from
' tables filtered by intAssesseeNo and strAY.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb

Partial Public Class clsSTIncome

    ''' <summary>
    ''' Builds the schedule strictly top to bottom, and the order of the blocks is the printed order
    ''' of the rows, so moving a block moves it in the report. The enclosure list is loaded before
    ''' anything is written because the special-rate tax lines consume its entries one by one. The
    ''' report rows are deleted and reloaded before the first AddRow so rows from an earlier run do
    ''' not survive. The save at the end must follow every AddRow call and every direct edit of the
    ''' last dtReport row.
    ''' </summary>
    Private Shared Sub STTaxDetails2023()
        'this function is used to genreate tax details for AY 2023-24
        Dim str115BA As String
        ' Amounts left at zero are set only by the branch that finds their category, so a category
        ' with no data stays 0 and its report line is skipped by the later "> 0" tests.
        Dim CoRem = 0.0, CoInt = 0.0, Tax10 = 0.0, LTCGTax As Double
        Dim Tax15 = 0.0, Tax30 = 0.0, TaxLTCG10 = 0.0, TaxLTCG20 = 0.0, IncNRIdtaa = 0.0, dblTax115BBH_22 As Double
        Dim Tax1158 = 0.0, Tax115BBDA = 0.0, Tax115BBE = 0.0, Tax115BBF = 0.0, Tax115BBG = 0.0, Tax115E As Double
        Dim Tax115A = 0.0, Tax115AC = 0.0, Tax115ACA = 0.0, Tax115AD = 0.0, Tax115A1AA = 0.0, TaxNRI As Double
        ' NRIIncome115A and TaxNRI receive no value in this routine, so the lines that test them
        ' stay at zero here.
        Dim TaxMisc, TaxMisc2, TaxMisc3, TaxMisc5, NRIIncome115A, STCG30Income, CapGainTax1, TotTaxDueArrears As Double
        Dim Tax2, TotalIncome, IncomeAfterSetOff, Surcharge, TaxCredit, AcTaxIncome, SAPayable, SAPaid As Double
        Dim IntPayable, TotalTaxOnIncome, Rebate87A, EducationCess, TaxPlusCess, TaxPlusSurcharge As Double
        Dim TaxReliefTotal, TDSInsert, TaxAfterTDS, TaxPaidTot, NetTaxPayable, TaxOrRefund, TaxAftReliefCredit As Double
        Dim IncomeSetOff, Deduction, DeductibleAmtTotal, CasualIncome, BussIncome, LTCGAfterSetOff As Double
        Dim AgriIncome, AgriReceipts, AgriExpenses As Double
        Dim RaceHorseLoss As Double
        Dim HPLossCF As Double, BussLossCF As Double, SpecLossCF As Double, BAllowanceCF As Double, SpecifiedLossCF As Double, DepLossCF As Double
        Dim STCG15Loss As Double, STCG30Loss As Double, STCGOtherLoss As Double, LTCG10Loss As Double, LTCG20Loss As Double
        ' EncloserNo is the index of the next enclosure description not yet attached to a row.
        ' TaxSchedule carries that description into exactly one AddRow call and is cleared
        ' straight after, so it never leaks onto the following line.
        Dim DocISRow As DataRow, strAOPisAgricIncome, AdvTaxIns As String, EncloserNo As Short = 0, TaxSchedule As String = ""
        Dim j As Integer
        Dim blnEncloser As Boolean = False, blnSlabRateCalc, blnIsAgricIncome As Boolean
        Dim arrEncloser() As String
        Dim dtITRU As DataTable
        ' Used as divisor and multiplier to round total income to the nearest 10: 523,456 / 10 =
        ' 52,345.6, Math.Round gives 52,346, times 10 is 523,460. Math.Round sends an exact .5 to
        ' the even neighbour, so 523,445 becomes 523,440 while 523,455 becomes 523,460.
        Const RoundNumber As Double = 10

        ' The enclosure descriptions for this assessee and year are copied into arrEncloser in the
        ' order the query returns them, and that order decides which special-rate tax line
        ' receives which enclosure. With no rows, arrEncloser stays Nothing and blnEncloser stays
        ' False; later uses test one of the two before touching the array.
        StrSql = "Select EnclosureDes From Enclosure where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtISRow As DataTable = GetTable(StrSql)
        If dtISRow.Rows.Count > 0 Then
            blnEncloser = True
            For rowEncloser As Integer = 0 To dtISRow.Rows.Count - 1
                ' The array grows by one slot per row, and Preserve keeps the descriptions already
                ' copied.
                ReDim Preserve arrEncloser(rowEncloser)
                arrEncloser(rowEncloser) = dtISRow.Rows(rowEncloser).Item("EnclosureDes").ToString
            Next
        End If
        ' Reset drops rows and columns so the variable can take the next query's result, which has
        ' different columns.
        dtISRow.Reset()

        ' Sec is the section number that the report rows belong to; the enclosure rows at the end
        ' write it into their Sec column explicitly. It moves through 8, 9, 10 and 12 as the
        ' schedule passes from block to block.
        Sec = 6 ' used in setincreportline
        'delete previous data and get the blank table
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10,12) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        ' Run after the delete, this select should return the report's columns with no rows for
        ' this assessee and year. The same statement is handed to Connect.UpdateDataSet at the end
        ' to store what is built here.
        Dim strReportSql As String = "SELECT * FROM " & strReportTable & " WHERE Sec In (6, 8, 9,10) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        dtReport = GetTable(strReportSql)

        ' Every figure in this block comes from row 0 of dtTaxDetails, so that table must already
        ' hold the computed totals. Val of the cell text yields 0 for an empty, null or
        ' non-numeric cell, so a missing figure reads as zero instead of raising an error.
        IncomeAfterSetOff = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString)
        IncomeSetOff = Val(dtTaxDetails.Rows(0).Item("TotLossSetOff").ToString)
        Deduction = Val(dtTaxDetails.Rows(0).Item("Deduction").ToString)
        CasualIncome = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString)
        BussIncome = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
        LTCGAfterSetOff = Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
        DeductibleAmtTotal = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
        ' IncNRIdtaa is filled from the STCG111A column and is used further down only in tests for
        ' a short-term gain under section 111A.
        IncNRIdtaa = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
        AgriIncome = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
        AgriReceipts = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
        AgriExpenses = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)
        ' Tax10 and LTCGTax are added together only for the MAT comparison line; the normal-rate
        ' tax line prints TotTaxDueArrears from TaxDetailsOther instead.
        Tax10 = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
        LTCGTax = Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString)
        Rebate87A = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString)
        TotalTaxOnIncome = Val(dtTaxDetails.Rows(0).Item("TaxAfterRebate").ToString)
        Surcharge = Val(dtTaxDetails.Rows(0).Item("Surcharge").ToString)
        TaxPlusSurcharge = Val(dtTaxDetails.Rows(0).Item("TaxPlusSurcharge").ToString)
        EducationCess = Val(dtTaxDetails.Rows(0).Item("EduCess").ToString)
        TaxPlusCess = Val(dtTaxDetails.Rows(0).Item("TaxPlusCess").ToString)
        ' AcTaxIncome, the tax after relief, is printed after both the relief line and the tax
        ' credit line.
        TaxReliefTotal = Val(dtTaxDetails.Rows(0).Item("Relief").ToString)
        AcTaxIncome = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
        TDSInsert = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString)
        TaxAfterTDS = Val(dtTaxDetails.Rows(0).Item("TaxAfterTDS").ToString)
        TaxPaidTot = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
        NetTaxPayable = Val(dtTaxDetails.Rows(0).Item("NetTaxPayable").ToString)
        SAPayable = Val(dtTaxDetails.Rows(0).Item("SAPayable").ToString)
        SAPaid = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
        ' SAPaid becomes self-assessment tax paid plus tax paid before self-assessment. Whether
        ' TaxPaidBeforeSA is zero later decides if the combined amount is printed above or below
        ' the payable line.
        SAPaid = SAPaid + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)
        TaxOrRefund = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
        TaxCredit = Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)
        TaxAftReliefCredit = Val(dtTaxDetails.Rows(0).Item("TaxAftReliefAndCredit").ToString)
        IntPayable = Val(dtTaxDetails.Rows(0).Item("InterestPayable").ToString)

        ' Gross total income starts as the sum of current-year income over the CurrSetOff rows,
        ' with casual income added on top. For example, 640,000 from CurrSetOff plus 25,000 casual
        ' income gives 665,000 before the special-rate incomes below are added.
        StrSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        TotalIncome = Val(GetSqlvalue(StrSql, Nothing))
        TotalIncome = TotalIncome + CasualIncome

        ' Each TaxDetailsOther row names a special-rate category in Description, and the Select
        ' Case copies its income and tax into the matching variables. Only virtual assets, 115BBDA
        ' and 115BBE income, the listed dividend sections and DTAA income also add their Income to
        ' TotalIncome; the other categories contribute only their tax. A description that matches
        ' no Case is ignored. A repeated description overwrites the stored tax, while any income
        ' it adds to TotalIncome accumulates.
        StrSql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtISRow = New DataTable
        dtISRow = GetTable(StrSql)
        If dtISRow.Rows.Count > 0 Then
            For rowInsert As Integer = 0 To dtISRow.Rows.Count - 1
                Select Case dtISRow.Rows(rowInsert).Item("Description").ToString
                    Case "Regular Income"
                        ' Tax2 is the regular income shown as "Regular Income". TotTaxDueArrears
                        ' is the tax on it and becomes the main tax line of the normal
                        ' computation.
                        Tax2 = Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                        TotTaxDueArrears = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "STCG Taxable@15%"
                        ' The 15% short-term gain's income is kept in CapGainTax1; that is the
                        ' amount printed on the "Short Term Capital Gain u/s 111A" line.
                        CapGainTax1 = Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                        Tax15 = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "STCG Taxable@30%"
                        STCG30Income = Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                        Tax30 = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "Virtual Asset u/s 115BBH"
                        TaxMisc2 = Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                        dblTax115BBH_22 = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                    Case "Winning Receipts"
                        TaxMisc = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "u/s 115BBD"
                        Tax1158 = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "Dividend u/s 115BBDA"
                        Tax115BBDA = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                    Case "Deemed Income u/s 115BBE"
                        Tax115BBE = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                    Case "Income u/s 115BBF"
                        Tax115BBF = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "u/s 115A(1)(b)(A)"
                        Tax115A1AA = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "Investment Income u/s 115E(a)"
                        Tax115E = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "Carbon Credits u/s 115BBG"
                        Tax115BBG = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                    Case "Dividends u/s 115A(1)(a)(i)"
                        TaxMisc3 = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                    Case "OS income chargeable @ DTAA rates"
                        TaxMisc5 = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                    Case "Dividends u/s 115AC"
                        Tax115AC = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                    Case "Dividends u/s 115A(1)(a)(A)"
                        Tax115A = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                    Case "Dividends u/s 115ACA(1)(a)"
                        Tax115ACA = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                    Case "Dividends u/s 115AD(1)(i)"
                        Tax115AD = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
                        TotalIncome = TotalIncome + Val(dtISRow.Rows(rowInsert).Item("Income").ToString)
                End Select
            Next
        End If
        dtISRow.Reset()
        'Tax on LTCG 10% as agreed upon 06.06.2022
        StrSql = "select Desctiption,Tax from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtISRow = New DataTable
        dtISRow = GetTable(StrSql)
        For rowInsert As Integer = 0 To dtISRow.Rows.Count - 1
            If dtISRow.Rows(rowInsert).Item("Desctiption").ToString = "LTCG10" Or dtISRow.Rows(rowInsert).Item("Desctiption").ToString = "LTCG112A" Then
                TaxLTCG10 = TaxLTCG10 + Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
            ElseIf dtISRow.Rows(rowInsert).Item("Desctiption").ToString = "LTCG20" Then
                TaxLTCG20 = Val(dtISRow.Rows(rowInsert).Item("Tax").ToString)
            End If
        Next
        dtISRow.Reset()

        ' Regular income is floored at zero for display: IIf(-5000 > 0, -5000, 0) gives 0.
        Tax2 = IIf(Tax2 > 0, Tax2, 0)

        ' For AOP and BOI, the AOPSharesDetermined setting and the members' total remuneration and
        ' interest decide whether regular income is later shown net of those payments. An empty
        ' setting is turned into "False" before IIf converts the text to Boolean, which Option
        ' Strict Off allows.
        If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            'if flag is true the remove salary of member and directors
            StrSql = "select AOPSharesDetermined from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            strAOPisAgricIncome = GetSqlvalue(StrSql, Nothing).ToString
            If strAOPisAgricIncome = "" Then strAOPisAgricIncome = "False"
            blnIsAgricIncome = IIf(strAOPisAgricIncome = "", False, strAOPisAgricIncome)
            ' An aggregate query without GROUP BY returns one row even when no allocation rows
            ' exist; its sums are then null, and Val of their text gives 0.
            StrSql = "Select sum(Remuneration) as Remuneration,sum(Interest)as Interest from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            dtISRow = New DataTable
            dtISRow = GetTable(StrSql)
            If dtISRow.Rows.Count > 0 Then
                CoRem = Val(dtISRow.Rows(0).Item("Remuneration").ToString)
                CoInt = Val(dtISRow.Rows(0).Item("Interest").ToString)
            End If
            dtISRow.Reset()
        End If

        'aopcotrust
        Dim dtAOPCoTrust As New DataTable
        Dim ReturnFurnished As String = ""
        Dim Us10ExemptDesc1 As String = ""
        ' Trust statuses also get their own schedule from AOPTrustDetails, chosen by assessment
        ' year. Year strings in the fixed "YYYY-YY" form compare correctly as text, so "2024-25"
        ' >= "2023-24" selects AOP_Trust2023 and "2022-23" selects AOP_Trust2022.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            StrSql = "Select * From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"
            dtAOPCoTrust = GetTable(StrSql)
            If dtAOPCoTrust.Rows.Count > 0 Then
                ReturnFurnished = dtAOPCoTrust.Rows(0).Item("ReturnFurnished").ToString()
                Us10ExemptDesc1 = dtAOPCoTrust.Rows(0).Item("Us10ExemptDesc1").ToString()
                If strAY >= "2023-24" Then
                    AOP_Trust2023(dtAOPCoTrust)
                ElseIf strAY >= "2022-23" Then
                    AOP_Trust2022(dtAOPCoTrust)
                Else
                    AOP_Trust(dtAOPCoTrust)
                End If
            End If
        End If

        ' Only BfLosses rows whose LossAY equals the current year are read here, giving this
        ' year's losses to carry forward. The values are assigned and not summed, so with several
        ' matching rows the last one wins. The full table is kept for the preceding-years section
        ' further down.
        StrSql = "Select * From BfLosses Where  AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        Dim dtBfLosses As DataTable = GetTable(StrSql)
        Dim drBfLosses() As DataRow = dtBfLosses.Select("LossAY='" & strAY & "'")
        For Each tmpRow As DataRow In drBfLosses
            HPLossCF = Val(tmpRow.Item("HPLoss").ToString())
            SpecLossCF = Val(tmpRow.Item("SpeculationLoss").ToString())
            BussLossCF = Val(tmpRow.Item("BussLoss").ToString())
            DepLossCF = Val(tmpRow.Item("DepreciationLoss").ToString())
            BAllowanceCF = Val(tmpRow.Item("BussAllowanceLoss").ToString())
            SpecifiedLossCF = Val(tmpRow.Item("SpecifiedLoss").ToString())
            STCG15Loss = Val(tmpRow.Item("STCG15").ToString())
            STCG30Loss = Val(tmpRow.Item("STCG30").ToString())
            STCGOtherLoss = Val(tmpRow.Item("STCGOther").ToString())
            LTCG10Loss = Val(tmpRow.Item("LTCG10").ToString())
            LTCG20Loss = Val(tmpRow.Item("LTCG20").ToString())
            RaceHorseLoss = Val(tmpRow.Item("RaceHorseLoss").ToString())
        Next
        'above is for CY only setoff carry forward
        Dim CYLossesCF As Double = HPLossCF + BussLossCF + dblDepCurrentYear
        If TotalIncome = 0 Then
            TotalIncome = -CYLossesCF
        End If

        '============Insert Length of Total Income Schedule

        If LicenseUserId = "licensee@mail.example" Then
            ' For one licence the gross total income line is printed even when it is zero or
            ' negative; for every other user it is printed only when positive.
            AddRow("Gross Total Income", "", "", TotalIncome, "", "", 4, "")
        Else
            If TotalIncome > 0 Then
                AddRow("Gross Total Income", "", "", TotalIncome, "", "", 4, "")
            End If
        End If

        ' Brought-forward losses set off are shown and then subtracted from gross total income.
        ' For example, 900,000 less 150,000 prints 750,000 as income after setoff. The inner test
        ' is already true whenever this outer one is.
        If IncomeSetOff > 0 Then
            AddRow("Less: Total brought forward losses adjusted", "", "", IncomeSetOff, "", "", "", "")
            If Deduction > 0 Or IncomeSetOff > 0 Then
                TotalIncome = TotalIncome - IncomeSetOff
                AddRow("Gross Total Income (After setoff of losses)", "", "", TotalIncome, "", "", 4, "")
            End If
        End If

        ' strDueDate is shared with the interest details screen. Row 0 of InterestDetails is read
        ' directly, so an InterestDetails row for this assessee and year is expected here. The
        ' same table later supplies the 234A to 234F interest choices.
        strDueDate = "" 'used in the interst details screen  
        StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        Dim dtCheckData234B As DataTable = GetTable(StrSql)
        strDueDate = dtCheckData234B.Rows(0).Item("DueDate").ToString
        '=========================================================
        If TotalIncome < 0 Or dblDepCurrentYear > 0 Then
            Sec = 8
            ' The filing date and due date are converted from text. When the return was filed
            ' after the due date, only the total or total loss is printed and no current-year
            ' losses are listed as carried forward. Filing on or before the due date also produces
            ' the carry-forward list.
            If IsDate(dtCheckData234B.Rows(0).Item("ReturnFileOn").ToString) Or IsDate(dtCheckData234B.Rows(0).Item("DueDate").ToString) Then
                Dim ReturnFilingDate As Date = dtCheckData234B.Rows(0).Item("ReturnFileOn").ToString
                Dim ReturnDueDate As Date = dtCheckData234B.Rows(0).Item("DueDate").ToString
                If ReturnFilingDate > ReturnDueDate Then
                    If TotalIncome > 0 Then
                        ' The rounded total is built from IncomeAfterSetOff + LTCGAfterSetOff, not
                        ' from the TotalIncome shown above, so the two lines can differ by more
                        ' than the rounding.
                        AddRow("Total Income (rounded off u/s 288A)", "", "", (Math.Round((IncomeAfterSetOff + LTCGAfterSetOff) / RoundNumber) * RoundNumber), "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    Else
                        ' In the loss case TotalIncome is printed as it stands, negative and
                        ' unrounded.
                        AddRow("Total Loss", "", "", TotalIncome, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    End If
                Else
                    If TotalIncome > 0 Then
                        AddRow("Total Income (rounded off u/s 288A)", "", "", (Math.Round((IncomeAfterSetOff + LTCGAfterSetOff) / RoundNumber) * RoundNumber), "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    Else
                        AddRow("Total Loss", "", "", TotalIncome, "", "", 4, "")
                        AddRow("", "", "", "", "", "", 8, "")
                    End If
                    ' j counts the loss heads printed, so the closing total is added only when two
                    ' or more heads are listed; a single head already shows its own amount.
                    If CYLossesCF > 0 Or dblDepCurrentYear Then
                        j = 0
                        AddRow("Current Years Losses Carried Forward ", "", "", "", "", "", "", "")
                        If HPLossCF > 0 Then
                            AddRow("•  House Property Loss Rs." & "", HPLossCF.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If BussLossCF > 0 Then
                            AddRow("•  Business/Profession Loss Rs." & "", BussLossCF.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If SpecLossCF > 0 Then
                            AddRow("•  Speculation Business Loss Rs.", SpecLossCF.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If SpecifiedLossCF > 0 Then
                            AddRow("•  Specified Business Loss Rs.", SpecifiedLossCF.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If dblDepCurrentYear > 0 Then
                            AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If BAllowanceCF > 0 Then
                            AddRow("•  Allowance u/s 35(4) Rs.", BAllowanceCF.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If STCG15Loss > 0 Then
                            AddRow("•  STCG (@ 15%) Loss Rs." & "", STCG15Loss.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If STCG30Loss > 0 Then
                            AddRow("•  STCG (@ 30%) Loss Rs." & "", STCG30Loss.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If STCGOtherLoss > 0 Then
                            AddRow("•  STCG (Applicable Rate) Loss Rs." & "", STCGOtherLoss.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If LTCG10Loss > 0 Then
                            AddRow("•  LTCG (@ 10%) Loss Rs." & "", LTCG10Loss.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If LTCG20Loss > 0 Then
                            AddRow("•  LTCG (@ 20%) Loss Rs." & "", LTCG20Loss.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If RaceHorseLoss > 0 Then
                            AddRow("•  Race Horses Loss Rs. ", RaceHorseLoss.ToString, "", "", "", "", "", "")
                            j = j + 1
                        End If
                        If j >= 2 Then
                            ' The closing total sums every head, using dblDepCurrentYear for
                            ' depreciation; heads that were not printed are zero or negative and
                            ' add nothing positive.
                            AddRow("", HPLossCF + BussLossCF + SpecLossCF + SpecifiedLossCF + dblDepCurrentYear + BAllowanceCF + STCG15Loss + STCG30Loss + STCGOtherLoss + LTCG10Loss + LTCG20Loss + RaceHorseLoss, "", "", 4, "", "", "")
                        End If
                    End If
                End If
            End If
        Else
            Sec = 8
            ' Resident and R-NOR assessees are rounded from IncomeAfterSetOff + LTCGAfterSetOff;
            ' every other residential status from TotalIncome less DeductibleAmtTotal. Example:
            ' 812,344 - 50,000 = 762,344, divided by 10 is 76,234.4, rounded to 76,234, printed as
            ' 762,340.
            If strResStatus = "Resident" Or strResStatus = "R-NOR" Then
                AddRow("Total Income (rounded off u/s 288A)", "", "", (Math.Round((IncomeAfterSetOff + LTCGAfterSetOff) / RoundNumber) * RoundNumber), "", "", 4, "")
                AddRow("", "", "", "", "", "", 8, "")
            Else
                AddRow("Total Income (rounded off u/s 288A)", "", "", (Math.Round((TotalIncome - DeductibleAmtTotal) / RoundNumber) * RoundNumber), "", "", 4, "")
                AddRow("", "", "", "", "", "", 8, "")
            End If
            ' In the positive-income layout the carry-forward list also opens when the only loss
            ' is an LTCG @ 10% or STCG @ 15% loss. Its closing total uses DepLossCF where the loss
            ' layout used dblDepCurrentYear.
            If CYLossesCF > 0 Or LTCG10Loss > 0 Or STCG15Loss > 0 Then
                j = 0
                AddRow("Current Years Losses Carried Forward ", "", "", "", "", "", "", "")
                If HPLossCF > 0 Then
                    AddRow("•  House Property Loss Rs." & "", HPLossCF.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If BussLossCF > 0 Then
                    AddRow("•  Business/Profession Loss Rs." & "", BussLossCF.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If SpecLossCF > 0 Then
                    AddRow("•  Speculation Business Loss Rs.", SpecLossCF.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If SpecifiedLossCF > 0 Then
                    AddRow("•  Specified Business Loss Rs.", SpecifiedLossCF.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If dblDepCurrentYear > 0 Then
                    AddRow("•  Business Depreciation Rs.", dblDepCurrentYear.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If BAllowanceCF > 0 Then
                    AddRow("•  Allowance u/s 35(4) Rs.", BAllowanceCF.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If STCG15Loss > 0 Then
                    AddRow("•  STCG (@ 15%) Loss Rs." & "", STCG15Loss.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If STCG30Loss > 0 Then
                    AddRow("•  STCG (@ 30%) Loss Rs." & "", STCG30Loss.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If STCGOtherLoss > 0 Then
                    AddRow("•  STCG (Applicable Rate) Loss Rs." & "", STCGOtherLoss.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If LTCG10Loss > 0 Then
                    AddRow("•  LTCG (@ 10%) Loss Rs." & "", LTCG10Loss.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If LTCG20Loss > 0 Then
                    AddRow("•  LTCG (@ 20%) Loss Rs." & "", LTCG20Loss.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If RaceHorseLoss > 0 Then
                    AddRow("•  Race Horses Loss Rs. ", RaceHorseLoss.ToString, "", "", "", "", "", "")
                    j = j + 1
                End If
                If j >= 2 Then
                    AddRow("", HPLossCF + BussLossCF + SpecLossCF + SpecifiedLossCF + DepLossCF + BAllowanceCF + STCG15Loss + STCG30Loss + STCGOtherLoss + LTCG10Loss + LTCG20Loss + RaceHorseLoss, "", "", 4, "", "", "")
                End If
            End If
        End If


        'If either Long Term capital gain or short Term capital gain 111A
        If LTCGAfterSetOff > 0 Or IncNRIdtaa > 0 Then
            AddRow("   Regular Income", "", "", Tax2, "", "", "", "")
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                If blnIsAgricIncome = True Then
                    AddRow("   Less: Remuneration to Members:", "", "", CoRem, "", "", "", "")
                    AddRow("   Less: Interest to Members:", "", "", CoInt, "", "", "", "")
                    ' Income after members' interest and remuneration is floored at zero and
                    ' rounded: 500,000 - 120,000 - 80,000 = 300,000; if the payments exceed the
                    ' income, 0 is shown.
                    AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf(Tax2 - CoInt - CoRem > 0, System.Math.Round(Tax2 - CoInt - CoRem), 0), "", "", "", "")
                End If
            End If
            If IncNRIdtaa > 0 Then AddRow("   Short Term Capital Gain u/s 111A ", "", "", CapGainTax1, "", "", "", "")
            If Tax30 > 0 Then AddRow("   Short Term Capital Gain @30% ", "", "", STCG30Income, "", "", "", "")
            If dblTax115BBH_22 > 0 Then AddRow("  Virtual Asset u/s 115BBH @30% ", "", "", TaxMisc2, "", "", "", "")
            ' Anonymous donations are summed from OthIncOfRelative and shown under the LTCG line
            ' only for the two trust statuses and only when the sum is positive. A null sum reads
            ' as 0.
            StrSql = "select sum(AnonymousDonation) from OthIncOfRelative where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            Dim AnonymousDonationsutax As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
            If NRIIncome115A > 0 Then AddRow("   NRI Income u/s 115A ", "", "", NRIIncome115A, "", "", "", "")
            If LTCGAfterSetOff > 0 Then
                AddRow("   Long Term Capital Gain", "", "", LTCGAfterSetOff, "", "", "", "")
                If AnonymousDonationsutax > 0 And (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") Then AddRow("   Anonymous Donation u/s 115BBC", "", "", AnonymousDonationsutax, "", "", "", "")
            End If
        Else
            ' Without capital gains the regular income line itself is not printed, but AOP and BOI
            ' assessees with the AOPSharesDetermined flag set still get the remuneration and
            ' interest lines.
            If (strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI") And blnIsAgricIncome = True Then
                AddRow("   Less: Remuneration to Members:", "", "", CoRem, "", "", "", "")
                AddRow("   Less: Interest to Members:", "", "", CoInt, "", "", "", "")
                AddRow("   Total Regular Income after Interest and Remuneration:", "", "", IIf(Tax2 - CoInt - CoRem > 0, System.Math.Round(Tax2 - CoInt - CoRem), 0), "", "", "", "")
            End If
        End If
        '========Added Code for Show Agriculture Income in Schedule 
        If AgriReceipts = 0 Then 'Not Any Agriculture Income
            'No break line - Not Show in ITR Schedule
        Else
            AddRow("", "", "", "", "", "", "", "")
            ' When expenses are recorded, the net is worked out on the report as receipts -
            ' expenses - unabsorbed agricultural loss, e.g. 500,000 - 120,000 - 30,000 = 350,000.
            ' The Line marker is placed under whichever deduction is printed last. With no
            ' expenses, only the AgriIncome figure is printed.
            If Val(AgriExpenses) <> 0 Then
                AddRow("• Agricultural Income", "", "", "", "", "", "", "")
                AddRow("   Gross Receipts", "", AgriReceipts, "", "", "", "", "")
                If Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString) > 0 Then
                    AddRow("   Less: Agricultural Expenses", "", AgriExpenses, "", "", "", "", "")
                    AddRow("   Less: Unabsorbed Agricultural Loss ", "", Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString), "", "", Line, "", "")
                Else
                    AddRow("   Less: Agricultural Expenses", "", AgriExpenses, "", "", Line, "", "")
                End If
                AddRow("• Total Agricultural Income", "", "", AgriReceipts - AgriExpenses - Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString), "", "", "", "")
            Else
                AddRow("• Agricultural Income", "", "", AgriIncome, "", "", "", "")
            End If
        End If
        'added code for previous years loss
        Dim blnPeviousYearLoss As Boolean = True
        ' The PeviousYearLoss option works in reverse: a KeyValue of exactly "True" hides the
        ' preceding years' loss section. A missing key or any other value leaves the section
        ' switched on.
        If dtOption.Select("KeyName = 'PeviousYearLoss'").Length > 0 Then
            'if logic is reversed so that key value=true will set the option dis
            If dtOption.Select("KeyName = 'PeviousYearLoss'")(0).Item("KeyValue").ToString = "True" Then
                blnPeviousYearLoss = False
            End If
        End If

        ' The loss variables are cleared and then reloaded from the BfLosses row with an empty
        ' LossAY and RowID 11. Those reloaded figures decide which heads are examined below and
        ' feed the closing total. DepLossCF is cleared but not reloaded, so in this section
        ' depreciation reaches the total only through dblDepCarryForwad.
        If blnPeviousYearLoss = True Then
            SpecLossCF = 0
            BussLossCF = 0
            DepLossCF = 0
            BAllowanceCF = 0
            SpecifiedLossCF = 0
            HPLossCF = 0
            STCG15Loss = 0
            STCG30Loss = 0
            STCGOtherLoss = 0
            LTCG10Loss = 0
            LTCG20Loss = 0
            RaceHorseLoss = 0
            Dim RowId As Double = 0
            Dim dr() As DataRow
            '===========preceding losses and business deperciation setoff
            dr = dtBfLosses.Select("LossAY='' and RowID=11")
            For Each tmpRow As DataRow In dr
                HPLossCF = Val(tmpRow.Item("HPLoss").ToString())
                SpecLossCF = Val(tmpRow.Item("SpeculationLoss").ToString())
                BussLossCF = Val(tmpRow.Item("BussLoss").ToString())
                BAllowanceCF = Val(tmpRow.Item("BussAllowanceLoss").ToString())
                SpecifiedLossCF = Val(tmpRow.Item("SpecifiedLoss").ToString())
                STCG15Loss = Val(tmpRow.Item("STCG15").ToString())
                STCG30Loss = Val(tmpRow.Item("STCG30").ToString())
                STCGOtherLoss = Val(tmpRow.Item("STCGOther").ToString())
                LTCG10Loss = Val(tmpRow.Item("LTCG10").ToString())
                LTCG20Loss = Val(tmpRow.Item("LTCG20").ToString())
                RaceHorseLoss = Val(tmpRow.Item("RaceHorseLoss").ToString())
            Next
            ' j restarts so that only heads printed in this section count toward the two-head rule
            ' for the closing total.
            j = 0
            ' Every head below follows one pattern. Rows with a non-empty LossAY and RowID under 9
            ' hold that head's loss by year. The sum of the head over rows whose LossAY is
            ' "SetOffCY" is the amount already set off this year. The setoff is used up row by row
            ' in the order Select returns them, and any loss left in a row is printed with that
            ' row's LossAY.
            If dtBfLosses.Rows.Count > 0 Then
                Dim HPLossSetoff As Double = 0
                Dim SpeculationLossSetoff As Double = 0
                Dim BussLossSetoff As Double = 0
                Dim BAllowanceLossSetoff As Double = 0
                Dim SpecifiedLossSetoff As Double = 0
                Dim STCG15LossSetoff As Double = 0
                Dim STCG30LossSetoff As Double = 0
                Dim STCGOtherLossSetoff As Double = 0
                Dim LTCG10LossSetoff As Double = 0
                Dim LTCG20LossSetoff As Double = 0
                Dim RaceHorseLossSetoff As Double = 0
                Dim LossSetoff As Double = 0
                ' The heading is printed when any head or brought-forward depreciation is
                ' positive; a head that is zero is skipped entirely, including its setoff pass.
                If dblDepCarryForwad > 0 Or HPLossCF > 0 Or BussLossCF > 0 Or SpecLossCF > 0 Or SpecifiedLossCF > 0 Or BAllowanceCF > 0 Or STCG15Loss > 0 Or STCG30Loss > 0 Or STCGOtherLoss > 0 Or LTCG10Loss > 0 Or LTCG20Loss > 0 Or RaceHorseLoss > 0 Then
                    AddRow("Preceding Years Losses Carried Forward  ", "", "", "", "", "", "", "")
                    If HPLossCF > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        ' Worked example: setoff 30,000 against rows of 20,000 and 25,000. The
                        ' first row is fully absorbed, leaving 10,000 of setoff and printing
                        ' nothing; the second drops to 15,000 and is printed. Once the setoff
                        ' reaches zero, later rows print their full loss.
                        HPLossSetoff = dtBfLosses.Compute("sum(HPLoss)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("HPLoss").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("HPLoss").ToString())
                                If HPLossSetoff > 0 Then
                                    If HPLossSetoff >= LossSetoff Then
                                        HPLossSetoff = HPLossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - HPLossSetoff
                                        HPLossSetoff = 0
                                    End If
                                End If
                                ' A row with RowId 0 is never printed. If any of its loss remains
                                ' after setoff, that remainder is subtracted from HPLossCF, the
                                ' figure used in the closing total, and it is not counted in j.
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    HPLossCF = HPLossCF - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  House Property Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If

                    If BussLossCF > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        ' Business loss uses the same setoff pass, with its own SetOffCY total and
                        ' the same RowId 0 rule.
                        BussLossSetoff = dtBfLosses.Compute("sum(BussLoss)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("BussLoss").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("BussLoss").ToString())
                                If BussLossSetoff > 0 Then
                                    If BussLossSetoff >= LossSetoff Then
                                        BussLossSetoff = BussLossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - BussLossSetoff
                                        BussLossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    BussLossCF = BussLossCF - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  Business/Profession Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If SpecLossCF > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        ' Speculation loss differs from the other heads: every row with RowId up
                        ' to 5 is subtracted from SpecLossCF instead of being printed. Only rows
                        ' with RowId from 6 up to the RowID < 9 limit can appear as separate
                        ' years.
                        SpeculationLossSetoff = dtBfLosses.Compute("sum(SpeculationLoss)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("SpeculationLoss").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("SpeculationLoss").ToString())
                                If SpeculationLossSetoff > 0 Then
                                    If SpeculationLossSetoff >= LossSetoff Then
                                        SpeculationLossSetoff = SpeculationLossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - SpeculationLossSetoff
                                        SpeculationLossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) <= 5 And LossSetoff > 0 Then
                                    SpecLossCF = SpecLossCF - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  Speculation Business Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If SpecifiedLossCF > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        ' Specified business loss, the 35(4) allowance and the capital gain and
                        ' race horse heads below repeat the house property pass, each against its
                        ' own SetOffCY column.
                        SpecifiedLossSetoff = dtBfLosses.Compute("sum(SpecifiedLoss)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("SpecifiedLoss").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("SpecifiedLoss").ToString())
                                If SpecifiedLossSetoff > 0 Then
                                    If SpecifiedLossSetoff >= LossSetoff Then
                                        SpecifiedLossSetoff = SpecifiedLossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - SpecifiedLossSetoff
                                        SpecifiedLossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    SpecifiedLossCF = SpecifiedLossCF - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  Specified Business Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If BAllowanceCF > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        BAllowanceLossSetoff = dtBfLosses.Compute("sum(BussAllowanceLoss)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("BussAllowanceLoss").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("BussAllowanceLoss").ToString())
                                If BAllowanceLossSetoff > 0 Then
                                    If BAllowanceLossSetoff >= LossSetoff Then
                                        BAllowanceLossSetoff = BAllowanceLossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - BAllowanceLossSetoff
                                        BAllowanceLossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    BAllowanceCF = BAllowanceCF - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  Allowance u/s 35(4) of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If STCG15Loss > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        ' Capital gain losses are kept in separate rate buckets, so a 15%
                        ' short-term setoff reduces only 15% short-term rows and never a 30% or
                        ' other-rate row.
                        STCG15LossSetoff = dtBfLosses.Compute("sum(STCG15)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("STCG15").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("STCG15").ToString())
                                If STCG15LossSetoff > 0 Then
                                    If STCG15LossSetoff >= LossSetoff Then
                                        STCG15LossSetoff = STCG15LossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - STCG15LossSetoff
                                        STCG15LossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    STCG15Loss = STCG15Loss - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  STCG (@ 15%) Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If STCG30Loss > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        STCG30LossSetoff = dtBfLosses.Compute("sum(STCG30)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("STCG30").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("STCG30").ToString())
                                If STCG30LossSetoff > 0 Then
                                    If STCG30LossSetoff >= LossSetoff Then
                                        STCG30LossSetoff = STCG30LossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - STCG30LossSetoff
                                        STCG30LossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    STCG30Loss = STCG30Loss - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  STCG (@ 30%) Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If STCGOtherLoss > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        STCGOtherLossSetoff = dtBfLosses.Compute("sum(STCGOther)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("STCGOther").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("STCGOther").ToString())
                                If STCGOtherLossSetoff > 0 Then
                                    If STCGOtherLossSetoff >= LossSetoff Then
                                        STCGOtherLossSetoff = STCGOtherLossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - STCGOtherLossSetoff
                                        STCGOtherLossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    STCGOtherLoss = STCGOtherLoss - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  STCG (Applicable Rate) Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If LTCG10Loss > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        LTCG10LossSetoff = dtBfLosses.Compute("sum(LTCG10)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("LTCG10").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("LTCG10").ToString())
                                If LTCG10LossSetoff > 0 Then
                                    If LTCG10LossSetoff >= LossSetoff Then
                                        LTCG10LossSetoff = LTCG10LossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - LTCG10LossSetoff
                                        LTCG10LossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    LTCG10Loss = LTCG10Loss - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  LTCG @ 10% Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If LTCG20Loss > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        LTCG20LossSetoff = dtBfLosses.Compute("sum(LTCG20)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("LTCG20").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("LTCG20").ToString())
                                If LTCG20LossSetoff > 0 Then
                                    If LTCG20LossSetoff >= LossSetoff Then
                                        LTCG20LossSetoff = LTCG20LossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - LTCG20LossSetoff
                                        LTCG20LossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    LTCG20Loss = LTCG20Loss - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  LTCG (@ 20%) Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If RaceHorseLoss > 0 Then
                        dr = dtBfLosses.Select("LossAY<>'' and RowID<9")
                        RaceHorseLossSetoff = dtBfLosses.Compute("sum(RaceHorseLoss)", "LossAY='SetOffCY'")
                        For Each tmpRow As DataRow In dr
                            If Val(tmpRow.Item("RaceHorseLoss").ToString()) > 0 Then
                                LossSetoff = Val(tmpRow.Item("RaceHorseLoss").ToString())
                                If RaceHorseLossSetoff > 0 Then
                                    If RaceHorseLossSetoff >= LossSetoff Then
                                        RaceHorseLossSetoff = RaceHorseLossSetoff - LossSetoff
                                        LossSetoff = 0
                                    Else
                                        LossSetoff = LossSetoff - RaceHorseLossSetoff
                                        RaceHorseLossSetoff = 0
                                    End If
                                End If
                                If Val(tmpRow.Item("RowId").ToString) = 0 And LossSetoff > 0 Then
                                    RaceHorseLoss = RaceHorseLoss - LossSetoff
                                Else
                                    If LossSetoff > 0 Then
                                        AddRow("•  Race Horses Loss of A.Y. " & tmpRow.Item("LossAY").ToString & " Rs.", Val(LossSetoff), "", "", "", "", "", "")
                                        j = j + 1
                                    End If
                                End If

                            End If
                        Next
                    End If
                    'ends for each loop loop for previous loss calculatin
                    'condition for previous depriciation 
                    If dblDepCarryForwad > 0 Then
                        ' Each earlier year's unabsorbed depreciation with a positive
                        ' carried-forward amount gets its own line; DepYear <> strAY leaves out
                        ' the current year. j rises by one for the whole block however many years
                        ' are listed.
                        StrSql = "Select DepYear,DepAmtCarriedForward from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DepYear<>'" & strAY & "' and DepAmtCarriedForward>0"
                        Dim dtOpDepreciation As DataTable = GetTable(StrSql)
                        ' Rows.Count - 1 is -1 for an empty result, so the loop body does not run.
                        Dim TotDepBF As Short = dtOpDepreciation.Rows.Count - 1
                        For i1 As Short = 0 To TotDepBF
                            AddRow("•  Business Depreciation of A.Y. " & dtOpDepreciation.Rows(i1).Item("DepYear").ToString & " Rs.", Val(dtOpDepreciation.Rows(i1).Item("DepAmtCarriedForward").ToString).ToString, "", "", "", "", "", "")
                        Next
                        j = j + 1
                    End If
                    'to close total netincome row
                    If j >= 2 Then
                        ' The closing total combines the reloaded head figures, after RowId 0
                        ' remainders were taken off, with dblDepCarryForwad. It need not equal the
                        ' sum of the per-year amounts printed above, because those come from the
                        ' individual rows after setoff.
                        AddRow("", HPLossCF + dblDepCarryForwad + BussLossCF + SpecLossCF + SpecifiedLossCF + DepLossCF + BAllowanceCF + STCG15Loss + STCG30Loss + STCGOtherLoss + LTCG10Loss + LTCG20Loss + RaceHorseLoss, "", "", 4, "", "", "")
                    End If
                End If
            End If
        End If

        ' j is reset before the tax block; in the normal computation it is set to 1 and is not
        ' read again there.
        j = 0
        ' Book profit and MAT come from AOPCoTrustGenInfo; with no row they stay 0, so a MAT or
        ' AMT line then prints zero.
        StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        dtISRow = New DataTable
        dtISRow = GetTable(StrSql)
        Dim CoMat As Double, CoBookProfit As Double, CoNP As Double
        If dtISRow.Rows.Count > 0 Then
            CoBookProfit = Val(dtISRow.Rows(0).Item("CoBookProfit").ToString())
            CoMat = Val(dtISRow.Rows(0).Item("CoMat").ToString())
            CoNP = Val(dtISRow.Rows(0).Item("CoNetProfit").ToString()) 'FIGURE EQUALS TO CO NP as per Return
        End If

        '========================
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 8
            AddRow("Book Profit u/s 115JB (Deemed Income)", "", "", CoBookProfit, "", "", 2, "")
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 8
            AddRow("Adjusted Total Income under section 115JC(1) (Deemed Income)", "", "", CoBookProfit, "", "", 2, "")
        End If

        ' Under MAT the normal-rate tax is shown first for comparison, then CoMat as the tax on
        ' book profit and as the gross payable. The 18.5% or 15% in the label only follows the
        ' year; CoMat itself is not recalculated here.
        If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
            Sec = 9
            AddRow("Tax @ Normal Rates", "", "", Tax10 + LTCGTax, "", "", "", "")
            ' taxDue should be based on MAT credit not available or available
            If strAY < "2020-21" Then
                AddRow("Tax @ 18.5% of Book Profit", "", "", CoMat, "", "", Line, TaxSchedule)
            Else
                AddRow("Tax @ 15% of Book Profit", "", "", CoMat, "", "", Line, TaxSchedule)
            End If
            AddRow("Gross Tax Payable", "", "", CoMat, "", "", "", "")
            ' The MAT lines pass TaxSchedule, which is still empty at this point, and clearing it
            ' keeps that true for the lines that follow.
            TaxSchedule = ""
        ElseIf UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
            Sec = 9
            AddRow("Tax Payable u/s 115JC", "", "", CoMat, "", "", "", "")
        Else
            ' In the normal computation the label of the main tax line depends on status, year and
            ' regime.
            j = 1
            Sec = 9 'used in setincreportline

            ' Companies cite the section held in frmTaxDetail.str115BA when MAT credit is flagged
            ' not allowable. Individuals and HUFs on the new regime from 2021-22 cite 115BAC, and
            ' the listed co-operative and society statuses on the new regime cite 115BAD. Every
            ' other case prints plain "Tax".
            If strAssesseeStatus.Contains("Company") Then
                If frmTaxDetail.bnlMATCreditNotAllowable = True Then
                    str115BA = "Tax u/s " & frmTaxDetail.str115BA
                Else
                    str115BA = "Tax"
                End If
            Else
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                    If strAY >= "2021-22" Then
                        If blnNewTaxRegime = True Then
                            str115BA = "Tax (as per New Tax Regime u/s 115BAC )"
                        Else
                            str115BA = "Tax"
                        End If
                    Else
                        str115BA = "Tax"
                    End If
                Else
                    If strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                        If strAY >= "2021-22" Then
                            If blnNewTaxRegime = True Then
                                str115BA = "Tax (as per New Tax Regime u/s 115BAD )"
                            Else
                                str115BA = "Tax"
                            End If
                        Else
                            str115BA = "Tax"
                        End If
                    Else
                        str115BA = "Tax"
                    End If
                End If
            End If


            ' AOP and BOI show the tax at maximum marginal rate and get neither the slab working
            ' nor the regime comparison note.
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                AddRow(str115BA & " (at Maximum Marginal Rate)", "", "", TotTaxDueArrears, "", "", "", "")
            Else
                AddRow(str115BA, "", "", TotTaxDueArrears, "", "", "", "")
                ' The slab working is printed only when enabled and non-empty, and blnNewTaxRegime
                ' picks the text for the regime actually used.
                If blnShowSlabRate Then
                    If strTaxSlabRateCalc <> "" Then
                        AddRow("Tax Calculation " + IIf(blnNewTaxRegime = False, strTaxSlabRateCalc, strTaxSlabRateCalcNewRegime), "", "", "", "", "", "", "")
                    End If
                End If
                ' For individuals and HUFs from 2021-22, a bracketed note gives the income and tax
                ' under the other regime from frmTaxDetail.dblNewRegimeIncome and dblNewRegimTax.
                ' The NewTaxRegime option works in reverse, so a KeyValue of "True" hides the
                ' note.
                If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                    blnSlabRateCalc = False
                    If dtOption.Select("KeyName = 'NewTaxRegime'").Length > 0 Then
                        'if logic is reversed so that key value=true will set the option dis
                        If dtOption.Select("KeyName = 'NewTaxRegime'")(0).Item("KeyValue").ToString = "True" Then
                            blnSlabRateCalc = True
                        End If
                    End If
                    If blnSlabRateCalc = False Then
                        ' From 2023-24 the empty Then branch leaves the note out when the new
                        ' regime is chosen; only the old regime still gets the comparison.
                        If strAY >= "2023-24" And blnNewTaxRegime = True Then
                        Else
                            If blnNewTaxRegime = True Then
                                AddRow("[Taxable income as per Old Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", "", "", "", "", "", "", "")
                            Else
                                AddRow("[Taxable income as per New Tax Regime Rs." & frmTaxDetail.dblNewRegimeIncome.ToString & " and Tax + cess Rs." & frmTaxDetail.dblNewRegimTax.ToString & "]", "", "", "", "", "", "", "")
                            End If
                        End If
                    End If
                End If


            End If

            ' Tax on TaxBeforeDet is worked out on the report at 30% and rounded, e.g. 100,000 x
            ' 0.3 = 30,000. Every special-rate line below repeats the same steps: if enclosures
            ' remain, take the next description, attach it to this line, advance EncloserNo, then
            ' clear TaxSchedule.
            If Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) > 0 Then
                If blnEncloser Then
                    ' arrEncloser.Length > EncloserNo stops the assignment once every enclosure
                    ' has been used, so extra tax lines simply carry no schedule text.
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on Virtual Digital Asset u/s 115BBH @30%", "", "", Math.Round(Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) * 0.3), "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If TaxMisc > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on Casual Income", "", "", TaxMisc, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            ' The two short-term gain lines prefix the enclosure with its 1-based number, e.g.
            ' EncloserNo 2 gives "3. " followed by the third description; the other special-rate
            ' lines attach the bare description.
            If Tax15 > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = (EncloserNo + 1).ToString & ". " & arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on STCG @ 15%", "", "", Tax15, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax30 > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = (EncloserNo + 1).ToString & ". " & arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on STCG @ 30%", "", "", Tax30, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If TaxNRI > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on NRI Income @ 20%", "", "", TaxNRI, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If TaxLTCG20 > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on LTCG @ 20%", "", "", TaxLTCG20, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If TaxLTCG10 > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on LTCG @ 10%", "", "", TaxLTCG10, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If

            ' The special-rate amounts are printed as read from TaxDetailsOther; the percentages
            ' in these labels are text and are not applied here.
            If Tax1158 > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on u/s 115BBD @ 15%", "", "", Tax1158, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115BBDA > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax on dividend u/s 115BBDA @ 10%", "", "", Tax115BBDA, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115BBE > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax u/s 115BBE @ 60%", "", "", Tax115BBE, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115BBF > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax u/s 115BBF @ 10%", "", "", Tax115BBF, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115A1AA > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax u/s 115A(1)(b)(A) @ 10%", "", "", Tax115A1AA, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115E > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax u/s 115E(a) @ 20%", "", "", Tax115E, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115BBG > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Tax u/s 115BBG @ 10%", "", "", Tax115BBG, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If TaxMisc3 > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Dividends u/s 115A(1)(a)(i) @ 20%", "", "", TaxMisc3, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If TaxMisc5 > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("OS income chargeable @ DTAA rates", "", "", TaxMisc5, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115AC > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Dividends u/s 115AC @ 10%", "", "", Tax115AC, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115A > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Dividends u/s 115A(1)(a)(A) @ 10%", "", "", Tax115A, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115ACA > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Dividends u/s 115ACA(1)(a) @ 10%", "", "", Tax115ACA, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If
            If Tax115AD > 0 Then
                If blnEncloser Then
                    If arrEncloser.Length > EncloserNo Then
                        TaxSchedule = arrEncloser(EncloserNo)
                        EncloserNo += 1
                    End If
                End If
                AddRow("Dividends u/s 115AD(1)(i)) @ 20%", "", "", Tax115AD, "", "", "", TaxSchedule)
                TaxSchedule = ""
            End If


        End If
        'total All Special rate taxableint. 
        Dim dblTotalAllSpecialRateTax As Double
        ' The sum of special-rate taxes only decides whether a total line is needed; the amount
        ' printed comes from frmTaxDetail.txtTaxOnReturnedIncome. Tax115BBDA and dblTax115BBH_22
        ' are not part of this sum.
        dblTotalAllSpecialRateTax = TaxMisc + Tax15 + Tax30 + TaxNRI + TaxLTCG20 + TaxLTCG10 + Tax1158 + Tax115BBE + Tax115A1AA + Tax115E + Tax115BBG + TaxMisc3 + TaxMisc5 + Tax115ACA + Tax115AC + Tax115AD + Tax115A
        If dblTotalAllSpecialRateTax > 0 Then
            ' Before the total, the Und3 column of the row added last is set to Line, underlining
            ' the last tax amount. This relies on the row just added through AddRow being the last
            ' row of dtReport.
            dtReport.Rows(dtReport.Rows.Count - 1).Item("Und3") = Line
            AddRow("Total Of All Above Tax", "", "", Val(frmTaxDetail.txtTaxOnReturnedIncome.Text), "", "", "", "")
        End If

        ' The rebate and the tax after it appear only when a rebate applies; TotalTaxOnIncome is
        ' the TaxAfterRebate figure.
        If Rebate87A > 0 Then
            AddRow("Less: Rebate u/s 87A", "", "", Rebate87A, "", "", Line, "")
            AddRow("Tax After Rebate", "", "", TotalTaxOnIncome, "", "", "", "")
        End If
        ' Surcharge lines print when there is surcharge or any 115BBE tax, and 115BBE tax gets an
        ' extra line whose amount is read from frmTaxDetail.txtSurcharge115BBE.
        If Surcharge > 0 Or Tax115BBE > 0 Then
            Dim Surcharge0 As Double = Math.Round((Surcharge / TotalTaxOnIncome) * 100)
            If Tax115BBE > 0 Then
                AddRow("   Surcharge @ 25% on u/s 115BBE ", "", "", frmTaxDetail.txtSurcharge115BBE.Text, "", "", "", "")
            End If
            If blnMarginalReliefOnSurcharge Then
                ' With marginal relief the label shows the relief as full surcharge minus net
                ' surcharge, e.g. 120,000 - 90,000 gives "(Marginal Relief 30000)", while the
                ' amount column carries the net surcharge.
                AddRow("Add: Surcharge@ " & strSCRate.ToString & " (Marginal Relief " & Math.Round(dblTempTotalSurCharge - Surcharge).ToString & ")", "", "", Surcharge, "", "", Line, "")
            Else
                AddRow("Add: Surcharge @ " & strSCRate.ToString & "%", "", "", Surcharge, "", "", Line, "")
            End If
            ' The subtotal of tax plus surcharge comes from frmTaxDetail.txtTaxPlusSC and is
            ' labelled by the MAT or AMT caption, or left without a label in the normal
            ' computation.
            If UCase(frmTaxDetail.btnMAT.Text) = "MAT" Then
                AddRow("Minimum Alternative Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
            Else
                If UCase(frmTaxDetail.btnMAT.Text) = "AMT" Then
                    AddRow("Alternative Minimum Tax", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
                Else
                    AddRow("", "", "", Val(frmTaxDetail.txtTaxPlusSC.Text).ToString, "", "", "", "")
                End If
            End If
        End If
        ' From 2019-20 the cess is labelled as 4% health and education cess, before that as 3%
        ' education cess. The rate is only a label; EducationCess and TaxPlusCess come from
        ' dtTaxDetails.
        If EducationCess > 0 And strAY >= "2019-20" Then
            AddRow("Add: Health and Education Cess @ 4%", "", "", EducationCess, "", "", Line, "")
            AddRow("", "", "", TaxPlusCess, "", "", "", "")
        ElseIf EducationCess > 0 Then
            AddRow("Add: Education Cess @ 3%", "", "", EducationCess, "", "", Line, "")
            AddRow("", "", "", TaxPlusCess, "", "", "", "")
        End If
        If TaxReliefTotal > 0 Then
            ' The section in the label is the text of cell (0,0) of frmTaxDetail's relief grid, so
            ' only the first row's section is named even when TaxReliefTotal covers several
            ' reliefs.
            AddRow("Less: Relief u/s " & frmTaxDetail.sprReliefDetails_Sheet1.Cells(0, 0).Text, "", "", TaxReliefTotal, "", "", Line, "")
            AddRow("", "", "", AcTaxIncome, "", "", "", "")
        End If

        If TaxCredit > 0 Then
            ' Statuses ending in "Company" cite 115JAA and all others 115JD. The line that follows
            ' prints AcTaxIncome, the TaxAftRelief figure.
            If strAssesseeStatus.EndsWith("Company") Then
                AddRow("Less: Tax Credit u/s 115 JAA", "", "", TaxCredit, "", "", Line, "")
            Else
                AddRow("Less: Tax Credit u/s 115 JD", "", "", TaxCredit, "", "", Line, "")
            End If
            AddRow("", "", "", AcTaxIncome, "", "", "", "")
        End If
        ' TDS is itemised by source only when TDSDetails has something other than one Description
        ' group; exactly one group gives a single line. "from Other Sources" and unmatched
        ' descriptions accumulate, while the named sources are assigned.
        If TDSInsert > 0 Then
            StrSql = "select Description,sum(AmountClaimed) as AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' group by Description"
            dtAOPCoTrust = New DataTable
            dtAOPCoTrust = GetTable(StrSql)
            If dtAOPCoTrust.Rows.Count = 1 Then
                AddRow("Less: TDS / TCS", "", "", TDSInsert, "", "", Line, "")
            Else
                Dim SalIncomeTDS, PropIncomeTDS, BussIncomeTDS, CGIncomeTDS, OSIncomeTDS, OtherIncomeTDS As Double
                Dim ImmovablePropIncomeTDS As Double
                For i1 As Integer = 0 To dtAOPCoTrust.Rows.Count - 1
                    Select Case dtAOPCoTrust.Rows(i1).Item("Description").ToString
                        Case "from Salary"
                            SalIncomeTDS = Val(dtAOPCoTrust.Rows(i1).Item("AmountClaimed").ToString)
                        Case "from Rent", "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                            PropIncomeTDS = Val(dtAOPCoTrust.Rows(i1).Item("AmountClaimed").ToString)
                        Case "from Business / Profession"
                            BussIncomeTDS = Val(dtAOPCoTrust.Rows(i1).Item("AmountClaimed").ToString)
                        Case "from Capital Gain"
                            CGIncomeTDS = Val(dtAOPCoTrust.Rows(i1).Item("AmountClaimed").ToString)
                        Case "Sales of Immovable Property u/s 194IA"
                            ImmovablePropIncomeTDS = Val(dtAOPCoTrust.Rows(i1).Item("AmountClaimed").ToString)
                        Case "from Other Sources"
                            OSIncomeTDS = OSIncomeTDS + Val(dtAOPCoTrust.Rows(i1).Item("AmountClaimed").ToString)
                        Case Else
                            OtherIncomeTDS = OtherIncomeTDS + Val(dtAOPCoTrust.Rows(i1).Item("AmountClaimed").ToString)
                    End Select
                Next
                AddRow("Less: TDS / TCS", "", "", "", "", "", "", "")
                If SalIncomeTDS > 0 Then
                    AddRow("from Salary", "", SalIncomeTDS, "", "", "", "", "")
                End If
                If PropIncomeTDS > 0 Then
                    AddRow("from House Property", "", PropIncomeTDS, "", "", "", "", "")
                End If
                If BussIncomeTDS > 0 Then
                    AddRow("from Business / Profession", "", BussIncomeTDS, "", "", "", "", "")
                End If
                If CGIncomeTDS > 0 Then
                    AddRow("from Capital Gain", "", CGIncomeTDS, "", "", "", "", "")
                End If
                If OSIncomeTDS > 0 Then
                    AddRow("from Other Sources", "", OSIncomeTDS, "", "", "", "", "")
                End If
                If ImmovablePropIncomeTDS > 0 Then
                    AddRow("from Sales of Immovable Property u/s 194IA", "", ImmovablePropIncomeTDS, "", "", "", "", "")
                End If
                If OtherIncomeTDS > 0 Then
                    AddRow("Other than above", "", OtherIncomeTDS, "", "", "", "", "")
                End If
                ' After the items, the last source row receives the TDS total in Col3 and an
                ' underline, so the total sits level with the last source; again the last row of
                ' dtReport is taken to be the one just added.
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Col3") = TDSInsert
                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und3") = Line
            End If
            AddRow("", "", "", TaxAfterTDS, "", "", "", "")
        End If

        ' Advance tax is itemised when more than one paid installment exists, in InstallmentNo
        ' order. The last installment is underlined and followed by NetTaxPayable; a single
        ' installment gives one line followed by NetTaxPayable.
        If TaxPaidTot > 0 Then
            StrSql = "SELECT InstallmentNo, InstallmentPaid FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' and InstallmentPaid>0 order by InstallmentNo"
            dtAOPCoTrust.Clear()
            dtAOPCoTrust = New DataTable
            dtAOPCoTrust = GetTable(StrSql)
            If dtAOPCoTrust.Rows.Count > 1 Then
                AddRow("Less: Advance Tax ", "", "", TaxPaidTot, "", "", "", "")
                Dim TaxPaidCondition As String
                For i As Integer = 0 To dtAOPCoTrust.Rows.Count - 1
                    ' From 2017-18 installments are numbered from 0 (0 to 3 are the four
                    ' installments, 4 gets the "Paid after" label); earlier years number them from
                    ' 1. A number outside the listed cases leaves AdvTaxIns as the previous row
                    ' set it.
                    If strAY >= "2017-18" Then
                        TaxPaidCondition = dtAOPCoTrust.Rows(i).Item("InstallmentNo").ToString
                        Select Case TaxPaidCondition
                            Case 0
                                AdvTaxIns = "1st"
                            Case 1
                                AdvTaxIns = "2nd"
                            Case 2
                                AdvTaxIns = "3rd"
                            Case 3
                                AdvTaxIns = "4th"
                            Case 4
                                AdvTaxIns = "Paid after 15th March"
                        End Select
                    Else
                        TaxPaidCondition = dtAOPCoTrust.Rows(i).Item("InstallmentNo").ToString
                        Select Case TaxPaidCondition
                            Case 1
                                AdvTaxIns = "1st"
                            Case 2
                                AdvTaxIns = "2nd"
                            Case 3
                                AdvTaxIns = "3rd"
                            Case 4
                                AdvTaxIns = "4th"
                        End Select
                    End If

                    If i = dtAOPCoTrust.Rows.Count - 1 Then
                        AddRow(AdvTaxIns & " Installment", "", dtAOPCoTrust.Rows(i).Item("InstallmentPaid"), "", "", "", Line, "")
                        AddRow("", "", "", NetTaxPayable, "", "", "", "")
                    Else
                        AddRow(AdvTaxIns & " Installment", "", dtAOPCoTrust.Rows(i).Item("InstallmentPaid"), "", "", "", "", "")
                    End If
                Next
            Else
                AddRow("Less: Advance Tax ", "", "", TaxPaidTot, "", "", 1, "")
                AddRow("", "", "", NetTaxPayable, "", "", "", "")
            End If
        End If
        ' For each of 234A, 234B, 234C and 234F, a Tic value of 1 or more means the user-entered
        ' amount replaces the system amount.
        If IntPayable > 0 Then
            AddRow("Add: Interest ", "", "", IntPayable, "", "", "", "")
            If dtCheckData234B.Rows.Count > 0 Then
                Dim Int234ATic As Double
                If Val(dtCheckData234B.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                    Int234ATic = Val(dtCheckData234B.Rows(0).Item("Int234AUser").ToString)
                Else
                    Int234ATic = Val(dtCheckData234B.Rows(0).Item("Int234ASystem").ToString)
                End If
                Dim Int234BTic As Double
                If Val(dtCheckData234B.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                    Int234BTic = Val(dtCheckData234B.Rows(0).Item("Int234BUser").ToString)
                Else
                    Int234BTic = Val(dtCheckData234B.Rows(0).Item("Int234BSystem").ToString)
                End If
                Dim Int234CTic As Double
                If Val(dtCheckData234B.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                    Int234CTic = Val(dtCheckData234B.Rows(0).Item("Int234CUser").ToString)
                Else
                    Int234CTic = Val(dtCheckData234B.Rows(0).Item("Int234CSystem").ToString)
                End If
                Dim Int234FTic As Double
                If Val(dtCheckData234B.Rows(0).Item("Int234FTic").ToString) >= 1 Then
                    Int234FTic = Val(dtCheckData234B.Rows(0).Item("Int234FUser").ToString)
                Else
                    Int234FTic = Val(dtCheckData234B.Rows(0).Item("Int234FSystem").ToString)
                End If
                ' The 234A line also needs a positive IntrestAmount in Interest234A, and its month
                ' count comes from that row; 234B's month count is the number of Interest234B
                ' rows, e.g. 4 rows give "for 4 months".
                If Int234ATic > 0 Then
                    StrSql = "Select IntrestAmount,NoOfMonth FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    dtISRow = New DataTable
                    dtISRow = GetTable(StrSql)
                    If dtISRow.Rows.Count > 0 Then
                        If Val(dtISRow.Rows(0).Item("IntrestAmount").ToString) > 0 Then
                            AddRow("u/s 234A(for " & Val(dtISRow.Rows(0).Item("NoOfMonth").ToString).ToString & " months)", "", Int234ATic, "", "", "", "", "")
                        End If
                    End If
                End If
                If Int234BTic > 0 Then
                    StrSql = "Select Count(Month) FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    Dim NoOfMonth As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    AddRow("u/s 234B(for " & NoOfMonth.ToString & " months)", "", Int234BTic, "", "", "", "", "")
                End If
                If Int234CTic > 0 Then
                    AddRow("u/s 234C", "", Int234CTic, "", "", "", "", "")
                End If
                If Int234FTic > 0 Then
                    AddRow("u/s 234F", "", Int234FTic, "", "", "", "", "")
                End If
            End If
        End If

        ' The detailed interest working goes to section 10 when enabled. It uses the system
        ' amounts (Int234ASystem and the others), not the user overrides chosen above. CDbl of the
        ' cell text expects a numeric value in each of the three columns.
        If IntPayable > 0 And blnShowInterestAgriWorking Then
            If dtCheckData234B.Rows.Count > 0 Then
                Dim Int234AS As Double = CDbl(dtCheckData234B.Rows(0).Item("Int234ASystem").ToString)
                Dim Int234BS As Double = CDbl(dtCheckData234B.Rows(0).Item("Int234BSystem").ToString)
                Dim Int234CS As Double = CDbl(dtCheckData234B.Rows(0).Item("Int234CSystem").ToString)
                Sec = 10
                'add int234A here in separate table

                If Int234AS > 0 Then
                    dtAOPCoTrust.Clear()
                    dtAOPCoTrust = New DataTable
                    StrSql = "Select * FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    dtAOPCoTrust = GetTable(StrSql)
                    ' Every Interest234A row with an amount becomes a working line. The last row's
                    ' amount goes in the total column and earlier ones in the item column, so the
                    ' final figure lines up with the section total. A missing month count defaults
                    ' to "0" and a missing rate to "1".
                    For i As Integer = 0 To dtAOPCoTrust.Rows.Count - 1
                        If Not IsDBNull(dtAOPCoTrust.Rows(i).Item("IntrestAmount")) Then
                            Dim NoOfMonth = IIf(IsDBNull(dtAOPCoTrust.Rows(i).Item("NoOfMonth")), "0", dtAOPCoTrust.Rows(i).Item("NoOfMonth").ToString)
                            Dim Rate = IIf(IsDBNull(dtAOPCoTrust.Rows(i).Item("Rate")), "1", dtAOPCoTrust.Rows(i).Item("Rate").ToString)
                            If i = dtAOPCoTrust.Rows.Count - 1 Then
                                AddRow(("Interest u/s 234A on Rs." & dtAOPCoTrust.Rows(i).Item("TaxAmount").ToString & " @ ") + Rate + "% for " + NoOfMonth.ToString + " month(s)", "", "", dtAOPCoTrust.Rows(i).Item("IntrestAmount"), "", "", "", "")
                            Else
                                AddRow(("Interest u/s 234A on Rs." & dtAOPCoTrust.Rows(i).Item("TaxAmount").ToString & " @ ") + Rate + "% for " + NoOfMonth.ToString + " month(s)", "", dtAOPCoTrust.Rows(i).Item("IntrestAmount"), "", "", "", "", "")
                            End If
                        End If
                    Next
                End If

                If Int234BS > 0 Then
                    dtAOPCoTrust.Clear()
                    dtAOPCoTrust = New DataTable
                    StrSql = "Select * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                    dtAOPCoTrust = GetTable(StrSql)
                    ' The 234B working is a single line: the balance tax of the last Interest234B
                    ' row at 1% for as many months as there are rows, e.g. 5 rows give "for 5
                    ' month(s)", with Int234BS as the amount.
                    j = dtAOPCoTrust.Rows.Count - 1
                    AddRow("Interest u/s 234B on Rs." & dtAOPCoTrust.Rows(j).Item("BalTaxPayable").ToString & " @ 1% for " & (j + 1).ToString & " month(s)", "", "", Int234BS, "", "", "", "")
                End If
                If Int234CS > 0 Then
                    Dim intIntAmount As Integer = 0
                    ' The 234C working reads frmTaxDetail's advance tax grid: column 5 is the
                    ' amount interest is charged on and column 6 the interest. Rows with a zero
                    ' base are skipped. Rows 3 and 4 are labelled as 1 month and all others as 3
                    ' months.
                    For i As Integer = 0 To frmTaxDetail.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                        Dim IntAmount = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 5).Value
                        If Val(IntAmount) <> 0 Then
                            Dim IntAmount1 = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 6).Value
                            Dim Interest234C = frmTaxDetail.sprAdvanceTax_Sheet1.Cells(i, 2).Value
                            If i = 4 Or i = 3 Then
                                AddRow("Interest u/s 234C on Rs." & IntAmount.ToString & " @ 1% for 1 month(s)", "", IntAmount1, "", "", "", "", "")
                            Else
                                AddRow("Interest u/s 234C on Rs." & IntAmount.ToString & " @ 1% for 3 month(s)", "", IntAmount1, "", "", "", "", "")
                            End If
                            intIntAmount = intIntAmount + IntAmount1
                        End If

                    Next
                    ' The running Integer total of the 234C interest is written into Col3 of the
                    ' row added last, placing the 234C total beside its final item.
                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Col3") = intIntAmount

                End If
                ' The closing line adds the three system amounts; 234F has no working lines and is
                ' not part of this total.
                AddRow("Interest", "", "", Int234AS + Int234BS + Int234CS, "", "", "", "")
            End If
        End If
        Sec = 9 'setting back to 9 as its uesed in cross reports

        ' When tax was paid before self-assessment, the combined SAPaid is deducted above the
        ' payable line. Otherwise it is printed below the payable line as a plain figure.
        If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) <> 0 Then
            If SAPaid > 0 Then
                AddRow("Less S.A. Tax Paid", "", "", SAPaid, "", "", 1, "")
            End If
        End If
        ' The sign of SAPayable chooses the label, and zero counts as payable.
        ' RoundNumberToNearest10 rounds the displayed amount.
        If SAPayable >= 0 Then
            AddRow("Tax Payable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(SAPayable), "", "", "", "")
        Else
            AddRow("Tax Refundable (rounded off u/s 288B)", "", "", RoundNumberToNearest10(SAPayable), "", "", "", "")
        End If
        If Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) = 0 Then
            If SAPaid > 0 Then
                AddRow("S.A. Tax Paid", "", "", SAPaid, "", "", "", "")
            End If
        End If
        ' TaxOrRefund keeps its sign here, so a refundable balance is printed as a negative
        ' amount.
        If TaxOrRefund >= 0 Then
            AddRow("Balance Tax Payable", "", "", TaxOrRefund, "", "", "", "")
        End If
        If TaxOrRefund < 0 Then
            AddRow("Balance Tax Refundable", "", "", TaxOrRefund, "", "", "", "")
        End If
        ' The surcharge notes print only when enabled. The marginal relief working restates
        ' rounded total income, total tax, the full surcharge, the relief (full minus net) and the
        ' net surcharge, then adds a text note of the formula.
        If blnShowSurchargeCalc Then
            If strSurchargesCalculation <> "" Then
                AddRow("# Surcharge Calculation-[ " & strSurchargesCalculation & "]", "", "", "", "", "", "", "")
            End If
            If blnMarginalReliefOnSurcharge Then
                AddRow("# Surcharge Calculation As Per Marginal Relief", "", "", "", "", "", "", "")
                AddRow("Total Income", "", Math.Round((IncomeAfterSetOff + LTCGAfterSetOff) / RoundNumber) * RoundNumber, "", "", "", "", "")
                AddRow("Total tax", "", TotalTaxOnIncome, "", "", "", "", "")
                AddRow("Surcharge@" & strSCRate.ToString & "on Total Tax ", "", Math.Round(dblTempTotalSurCharge).ToString, "", "", "", "", "")
                AddRow("Marginal Relief", "", Math.Round(dblTempTotalSurCharge - Surcharge).ToString, "", "", Line, "", "")
                AddRow("Net Surcharge ", "", Surcharge.ToString, "", "", "", "", "")
                AddRow("Note-Marginal Relief=Calculated" & ChrW(160) & "Surcharge−70%×(Total Income−Threshold" & ChrW(160) & "for" & ChrW(160) & "surcharge*)" & vbCrLf & "*Threshold for Surcharge: The income level at which the surcharge starts (e.g., ₹50 lakh, ₹1 crore, etc.)", "", "", "", "", "", "", "")
            End If
        End If
        ' Enclosures not attached to any tax line are added at the end as rows carrying only Sec,
        ' assessee, year and a numbered description. Numbering continues from EncloserNo + 1, so
        ' with three used, the next one is labelled "4. ".
        If Not arrEncloser Is Nothing Then
            For intRow As Integer = EncloserNo To arrEncloser.Length - 1
                DocISRow = dtReport.NewRow
                DocISRow("Sec") = Sec
                DocISRow("AssesseeNo") = intAssesseeNo
                DocISRow("AY") = strAY
                DocISRow("Encloser") = (intRow + 1).ToString & ". " & arrEncloser(intRow) 'InsertEncloser linking to the schedule
                dtReport.Rows.Add(DocISRow)
            Next
        End If
        ' Updated-return figures come from ITRU, and with no ITRU row this whole block is skipped.
        ' The percentage in the additional tax label follows the first character of Updretu: "1"
        ' gives 25%, "2" 50%, "3" 60% and anything else 70%. The amounts are printed as stored,
        ' and no percentage is applied here.
        StrSql = "select Incsal,Inchp,IncBp,Inccg,Incothe,TotaddInc,Updretu,Totinc,TotBTI,Amtpay,Amtref,Amtvalidret,Refuclaime,Totrefissue,Retofinc,Regasstax,Refuissue ,Refunotissue,Addinc,Netmt,Taxpaid,Taxdue,IntUS234B from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtITRU = GetTable(StrSql)
        If dtITRU.Rows.Count > 0 Then
            If dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("1") Then
                AddRow("Additional Tax u/s 140B [25% *( Tax payable - penalty u/s 234F)] ", "", "", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            ElseIf dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("2") Then
                AddRow("Additional Tax u/s 140B [50% *( Tax payable - penalty u/s 234F)] ", "", "", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            ElseIf dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("3") Then
                AddRow("Additional Tax u/s 140B [60% *( Tax payable - penalty u/s 234F)] ", "", "", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            Else
                AddRow("Additional Tax u/s 140B [70% *( Tax payable - penalty u/s 234F)] ", "", "", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "")
            End If
            ' Total tax payable, tax paid u/s 140B and tax due are shown as stored, without
            ' recalculation.
            AddRow("Total Tax Payable", "", "", dtITRU.Rows(0).Item("Netmt").ToString, "", "", "", "")
            AddRow("Tax paid u/s 140B", "", "", dtITRU.Rows(0).Item("Taxpaid").ToString, "", "", Line, "")
            AddRow("Tax due", "", "", dtITRU.Rows(0).Item("Taxdue").ToString, "", "", "", "")

            'debit schedule of itr U 
            If frmITR_U.IsHandleCreated Then
                Sec = 12
                ' Each income head is listed only when non-zero; without additional income, a
                ' single line shows 0.
                If Val(dtITRU.Rows(0).Item("TotaddInc").ToString) <> 0 Then
                    AddRow("1. Additional Income -", "", "", "", "", "", "", "")
                    If Val(dtITRU.Rows(0).Item("Incsal").ToString) <> 0 Then
                        AddRow("Income From Salary", dtITRU.Rows(0).Item("Incsal").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("Inchp").ToString) <> 0 Then
                        AddRow("Income From House Property", dtITRU.Rows(0).Item("Inchp").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("IncBp").ToString) <> 0 Then
                        AddRow("Income From Business Or Profession", dtITRU.Rows(0).Item("IncBp").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("Inccg").ToString) <> 0 Then
                        AddRow("Income From Capital Gains", dtITRU.Rows(0).Item("Inccg").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("Incothe").ToString) <> 0 Then
                        AddRow("Income From Other Sources", dtITRU.Rows(0).Item("Incothe").ToString, "", "", "", "", "", "")
                    End If
                    AddRow("Total Additional Income", "", dtITRU.Rows(0).Item("TotaddInc").ToString, "", "", "", "", "")
                    AddRow("B) Total income as per last valid return", "", dtITRU.Rows(0).Item("Totinc").ToString, "", "", "", "", "")
                Else
                    AddRow("1. Additional Income", 0, "", "", "", "", "", "")
                End If
                AddRow("2.Total income", "", dtITRU.Rows(0).Item("TotBTI").ToString, "", "", "", "", "")

                ' When there is 234B interest on a refund already issued, an asterisked footnote
                ' shows how the payable or refundable figure was built from TaxOrRefund and
                ' IntUS234B.
                If Val(dtITRU.Rows(0).Item("IntUS234B").ToString) > 0 Then
                    If Val(dtITRU.Rows(0).Item("Amtpay").ToString) > 0 Then
                        AddRow("3. Tax payable on Total Income*", dtITRU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                        AddRow("* Balance Tax Payable(" & TaxOrRefund.ToString & ")+Int u/s 234B on Refund issued by DIT( " & dtITRU.Rows(0).Item("IntUS234B").ToString & ")", "", "", "", "", "", "", "")
                        AddRow("4. Amount refundable", dtITRU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")
                    End If
                    If Val(dtITRU.Rows(0).Item("Amtref").ToString) > 0 Then
                        AddRow("3. Tax payable On Total Income", dtITRU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                        AddRow("4. Amount refundable*", dtITRU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")
                        ' For the refund case TaxOrRefund is negated so the footnote shows a
                        ' positive balance, e.g. -12,000 becomes 12,000; nothing later in this
                        ' routine reads the variable.
                        TaxOrRefund = -TaxOrRefund
                        AddRow("* Balance Tax Refundable(" & TaxOrRefund.ToString & ")-Int u/s 234B on Refund issued by DIT( " & dtITRU.Rows(0).Item("IntUS234B").ToString & ")", "", "", "", "", "", "", "")
                    End If
                Else
                    AddRow("3. Tax payable On Total Income", dtITRU.Rows(0).Item("Amtpay").ToString, "", "", "", "", "", "")
                    AddRow("4. Amount refundable", dtITRU.Rows(0).Item("Amtref").ToString, "", "", "", "", "", "")
                End If

                AddRow("5. Tax payable on the basis of last valid Return", dtITRU.Rows(0).Item("Amtvalidret").ToString, "", "", "", "", "", "")
                AddRow("6.(i) Refund claimed as per last valid return", dtITRU.Rows(0).Item("Refuclaime").ToString, "", "", "", "", "", "")
                AddRow("6.(ii)Total Refund issued as per last valid return, if any (including interest u/s 244A received)", dtITRU.Rows(0).Item("Totrefissue").ToString, "", "", "", "", "", "")
                AddRow("7. Fee for default in furnishing return of income u/s 234F", dtITRU.Rows(0).Item("Retofinc").ToString, "", "", "", "", "", "")
                AddRow("8. Regular Assessment Tax", dtITRU.Rows(0).Item("Regasstax").ToString, "", "", "", "", "", "")

                ' Item 9 shows the "refund issued" figure when Refuissue is positive, otherwise
                ' the "refund not issued" figure.
                If Val(dtITRU.Rows(0).Item("Refuissue").ToString) > 0 Then
                    AddRow("9i. Aggregate Tax liability on additional income [3+6ii-(5+8+4)])", dtITRU.Rows(0).Item("Refuissue").ToString, "", "", "", "", "", "")
                Else
                    AddRow("9ii. Aggregate Tax liability on additional income [3+6i–(5+8+4)])", dtITRU.Rows(0).Item("Refunotissue").ToString, "", "", "", "", "", "")
                End If
                ' The item 10 label uses the same Updretu rule as the additional tax line above,
                ' so the two percentages always agree.
                If dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("1") Then
                    AddRow("10. Additional Tax liability on updated income [25% of (9-7)]", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                ElseIf dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("2") Then
                    AddRow("10. Additional Tax liability on updated income [50% of (9-7)]", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                ElseIf dtITRU.Rows(0).Item("Updretu").ToString.StartsWith("3") Then
                    AddRow("10. Additional Tax liability on updated income [60% of (9-7)]", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                Else
                    AddRow("10. Additional Tax liability on updated income [70% of (9-7)]", dtITRU.Rows(0).Item("Addinc").ToString, "", "", Line, "", "", "")
                End If
                AddRow("11. Net Tax payable (9+10) ", "", dtITRU.Rows(0).Item("Netmt").ToString, "", "", "", "", "")
                AddRow("12. Tax paid u/s 140B", "", dtITRU.Rows(0).Item("Taxpaid").ToString, "", "", Line, "", "")
                AddRow("13. Tax due (11-12)", "", dtITRU.Rows(0).Item("Taxdue").ToString, "", "", Line, "", "")
            End If
        End If
        ' dtITRU is local, and clearing it only releases its rows.
        dtITRU.Clear()

        ' Stores the rows built in dtReport, using the same select that loaded it, once every
        ' AddRow call and direct column edit is done.
        Connect.UpdateDataSet(strReportSql, dtReport)
    End Sub

End Class
