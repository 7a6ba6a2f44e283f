' Computes the surcharge amount on tax after rebate for one assessee, choosing the method from the
' module-level status (strAssesseeStatus) and the assessment-year text (strAY). Income is rounded
' first, then compared with fixed bands or with the slab row's SurchargeSlab1Income. Many cases
' hand off to the IndRateScCalculation helpers or FirmScCalculation. Along with the returned
' amount it writes shared state: strSCRate holds the rate text, dblTempTotalSurCharge holds an
' amount before relief, and blnMarginalReliefOnSurcharge is set when a relief cap wins. AOP and
' BOI also read two database tables and several form controls, and the rate label on frmTaxDetail
' is refreshed when that form is visible.
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Management
Imports System.IO.Compression
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Threading.Thread
Imports MySql.Data.MySqlClient
Imports BriteRex.API21
Imports System.Runtime.CompilerServices
Imports iTextSharp.text.pdf
Imports iTextSharp.text.exceptions
Imports iTextSharp.text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Reflection
Imports System.Xml.XPath
Imports WindowsApplication1.GSTR2B_JSON
Imports System.Xml.Serialization
Imports System.Security
Imports Microsoft.Win32
Imports WindowsApplication1.IncomeTaxExport.Pvt_2018_19
Imports System.Web.Script.Serialization

Partial Module Module1
    ''' <summary>
    ''' Returns the surcharge, rounded to a whole number. dblTaxAfterRebate is the base the rates
    ''' multiply and dblRetIncome is the value tested against the bands. TaxSlabAndRate supplies
    ''' SurchargeSlab1Income and SurchargeSlab1Rate and is passed on unchanged to the helper calls.
    ''' A status that no branch handles returns 0.
    ''' </summary>
    Public Function CalcSC(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double, ByRef TaxSlabAndRate As DataRow) As Double

        ' Reset the shared flag and the pre-relief total at the start so values from an earlier
        ' call don't carry into this one. The label block at the end reads the flag, and branches
        ' that never assign dblTempTotalSurCharge leave it at 0.
        blnMarginalReliefOnSurcharge = False
        dblTempTotalSurCharge = 0
        Dim SurchargeBaseTax As Double
        Dim MarginalReliefonSurchrage As Double
        Dim dtAOPBOIConfig As New DataTable
        ' The rate text starts empty. A branch that assigns no rate, such as Local Authority at or
        ' below its threshold, leaves it empty, and the label is then cleared because the amount
        ' is also 0.
        strSCRate = ""
        Dim RegimeStatus As String = ""

        ' Snapshot the two shared slab-rate strings. They are written back just before returning,
        ' so any change the helper calls make to them does not outlast this call.
        Dim taxSlabAndRateStrNewRegime As String = strTaxSlabRateCalcNewRegime
        Dim taxSlabAndRateStr As String = strTaxSlabRateCalc

        ' Every band test below uses this rounded income, so a value that rounds across a band
        ' edge is placed by its rounded value.
        dblRetIncome = RoundNumberToNearest10(dblRetIncome)
        ' Year tests compare strAY as text. For the same "YYYY-YY" format this orders years
        ' correctly, e.g. "2024-25" < "2025-26" < "2026-27".
        Select Case strAssesseeStatus
            Case "Individual",
                    "HUF"
                ' Val reads the cell's text, so an empty or null SurchargeSlab1Income reads as 0
                ' and any positive income passes this test.
                If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then

                    ' From AY 2025-26 the newer helper is used, and blnSlabRateCalculation is
                    ' cleared before it runs; only this Individual/HUF branch clears it. When
                    ' blnDoNotCalSCandCessOnDTAAIncome is set, the DTAA variant's result replaces
                    ' the first result, although the first call still runs.
                    If strAY >= "2025-26" Then
                        blnSlabRateCalculation = False
                        CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                        If blnDoNotCalSCandCessOnDTAAIncome Then
                            CalcSC = IndRateScCalculationFromAY2025DTAA(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                        End If
                    Else
                        CalcSC = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                    End If

                Else
                    ' At or below SurchargeSlab1Income there is no surcharge and no rate text.
                    CalcSC = 0
                    strSCRate = ""
                End If

            Case "AOP(Trust)",
                 "Trust/Institution Regd u/s 12A"
                ' The max-marginal checkbox forces a flat 37% of tax whatever the income, e.g. tax
                ' 200,000 gives 74,000.
                If frmTaxDetail.chkAOPMaxMarginalRate.Checked Then
                    CalcSC = dblTaxAfterRebate * 0.37
                    strSCRate = "37 %"
                Else
                    ' When chk30 on frmAssesseeIndex is ticked, the same helpers and threshold are
                    ' used but with the two extra True arguments. Otherwise the calls match the
                    ' Individual/HUF path.
                    If frmAssesseeIndex.chk30.Checked Then
                        If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                            If strAY >= "2025-26" Then
                                CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                                If blnDoNotCalSCandCessOnDTAAIncome Then
                                    CalcSC = IndRateScCalculationFromAY2025DTAA(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                End If
                            Else
                                CalcSC = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                            End If
                        Else
                            CalcSC = 0
                            strSCRate = ""
                        End If
                    Else
                        If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                            If strAY >= "2025-26" Then
                                CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                If blnDoNotCalSCandCessOnDTAAIncome Then
                                    CalcSC = IndRateScCalculationFromAY2025DTAA(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                End If
                            Else
                                CalcSC = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                            End If
                        Else
                            CalcSC = 0
                            strSCRate = ""
                        End If
                    End If
                End If
            Case "AOP",
                    "BOI"
                ' Load this assessee's AOP/BOI settings for the current year. Only the first
                ' returned row is read.
                StrSql = "Select AOPSharesDetermined,AOPMemIncomeExceeds,IsAnyMemberForeignCompany,AOPNoSC,PercentageOfMember,ChkSCSlabRate from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySqlHelper.EscapeString(strAY) & "'"
                dtAOPBOIConfig = GetTable(StrSql)
                ' These defaults stand when no config row exists. In that case CheckForeign stays
                ' "" rather than "No", so every later test that needs CheckForeign = "No" fails
                ' and those slab-rate branches are skipped.
                Dim blnSharesDetermined = False
                Dim blnIncomeExceeds = False
                Dim blnAllMemberCompany = False
                Dim CheckForeign As String = ""
                Dim blnNoSC As Boolean = False
                Dim PercentageOfMember As Double = 0
                Dim blnSCSlabRate As Boolean = False
                If dtAOPBOIConfig.Rows.Count > 0 Then


                    If dtAOPBOIConfig.Rows(0)("AOPSharesDetermined").ToString = "True" Then
                        blnSharesDetermined = True
                    End If
                    ' Like the other flags, AOPMemIncomeExceeds counts as set only when the cell
                    ' reads "True".
                    If dtAOPBOIConfig.Rows(0)("AOPMemIncomeExceeds") = "True" Then
                        blnIncomeExceeds = True
                    End If
                    If dtAOPBOIConfig.Rows(0)("IsAnyMemberForeignCompany").ToString = "Yes" Then
                        CheckForeign = "Yes"
                    Else
                        CheckForeign = "No"
                    End If
                    If dtAOPBOIConfig.Rows(0)("AOPNoSC").ToString = "True" Then
                        blnNoSC = True
                    Else
                        blnNoSC = False
                    End If
                    If dtAOPBOIConfig.Rows(0)("ChkSCSlabRate").ToString = "True" Then
                        blnSCSlabRate = True
                    End If
                End If

                ' dtAOPBOIConfig is reused for the member list. The config flags were already
                ' copied into locals, so nothing from the first query is lost.
                StrSql = "Select MemberStatus from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySqlHelper.EscapeString(strAY) & "'"
                dtAOPBOIConfig = GetTable(StrSql)
                ' blnAllMemberCompany ends True only when there is at least one row and every
                ' MemberStatus contains the upper-case text "COMPANY". The first row without it
                ' sets the flag False and stops the loop. With no rows the flag stays False.
                For i As Int16 = 0 To dtAOPBOIConfig.Rows.Count - 1
                    If dtAOPBOIConfig.Rows(i)("MemberStatus").ToString.Contains("COMPANY") Then
                        blnAllMemberCompany = True
                    Else
                        If Not dtAOPBOIConfig.Rows(i)("MemberStatus").ToString.Contains("COMPANY") Then
                            blnAllMemberCompany = False
                            Exit For
                        End If
                    End If
                Next
                ' From AY 2026-27, or whenever strAOPSC is "True", the starting point is a flat
                ' 37%, or 0 with "NA" when AOPNoSC is set. That figure is stored in
                ' dblTempTotalSurCharge before any of the replacements below can change CalcSC.
                If strAY >= "2026-27" Or strAOPSC = "True" Then
                    strSCRate = ""
                    CalcSC = dblTaxAfterRebate * 0.37
                    strSCRate = "37 %"
                    If blnNoSC = True Then
                        CalcSC = 0
                        strSCRate = "NA"
                    End If
                    dblTempTotalSurCharge = CalcSC
                    Dim blnSlabRate As Boolean = frmTaxDetail.blnAOPSlabRate

                    ' Without the max-marginal checkbox, an AOP on slab rate needs shares
                    ' determined and no foreign member. BOI, or an AOP not on slab rate, also
                    ' needs blnIncomeExceeds False. When these conditions fail, the flat 37%
                    ' starting value stays.
                    If Not frmTaxDetail.chkAOPMaxMarginalRate.Checked Then

                        If strAssesseeStatus = "AOP" And blnSlabRate = True Then
                            If blnSharesDetermined = True And CheckForeign = "No" Then
                                If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                                    If strAY >= "2025-26" Then
                                        CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                                        If blnDoNotCalSCandCessOnDTAAIncome Then
                                            CalcSC = IndRateScCalculationFromAY2025DTAA(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                        End If
                                    Else
                                        CalcSC = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                                    End If
                                Else
                                    CalcSC = 0
                                    strSCRate = ""
                                End If
                            End If
                        Else
                            If blnSharesDetermined = True And blnIncomeExceeds = False And CheckForeign = "No" Then
                                If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                                    If strAY >= "2025-26" Then
                                        CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                        If blnDoNotCalSCandCessOnDTAAIncome Then
                                            CalcSC = IndRateScCalculationFromAY2025DTAA(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                        End If
                                    Else
                                        CalcSC = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                    End If
                                Else
                                    CalcSC = 0
                                    strSCRate = ""
                                End If
                            End If
                        End If
                    End If
                    ' ChkSCSlabRate overrides any earlier result, even when the max-marginal box
                    ' is ticked. It calls the AY 2025 helper with no year or income-threshold
                    ' test, and uses the extra-flag form when members' income exceeds.
                    If blnSCSlabRate = True Then
                        If blnSharesDetermined = True And blnIncomeExceeds = False And CheckForeign = "No" Then
                            CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                        ElseIf blnSharesDetermined = True And blnIncomeExceeds = True And CheckForeign = "No" Then
                            CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                        End If
                    End If

                    ' Val reads the leading number of strSCRate: "37 %" gives 37, while "" or "NA"
                    ' give 0. The 15% cap therefore applies only when a rate above 15 was
                    ' recorded, e.g. tax 1,000,000 at 37% with all-company members becomes 150,000
                    ' with "15%".
                    Dim dblSCRate = Val(strSCRate)

                    If dblSCRate > 15 And blnAllMemberCompany = True Then
                        CalcSC = dblTaxAfterRebate * 0.15
                        strSCRate = "15%"
                        dblTempTotalSurCharge = CalcSC
                    End If

                Else


                    ' Here the max-marginal checkbox picks a flat rate by year and regime: 25%
                    ' under the new regime from 2024-25, otherwise 37%. For example, tax 400,000
                    ' under the new regime gives 100,000.
                    If frmTaxDetail.chkAOPMaxMarginalRate.Checked Then
                        If strAY >= "2026-27" Then
                            CalcSC = dblTaxAfterRebate * 0.37
                            strSCRate = "37 %"
                            If blnNoSC = True Then
                                CalcSC = 0
                                strSCRate = "NA"
                            End If
                        ElseIf strAY >= "2024-25" And blnNewTaxRegime = True Then
                            CalcSC = dblTaxAfterRebate * 0.25
                            strSCRate = "25 %"
                            If strAOPSC = "True" Then
                                CalcSC = dblTaxAfterRebate * 0.37
                                strSCRate = "37 %"
                            End If
                        Else
                            CalcSC = dblTaxAfterRebate * 0.37
                            strSCRate = "37 %"
                        End If

                        ' Keep the flat amount as the pre-relief total before the
                        ' shares-determined tests below may replace CalcSC.
                        dblTempTotalSurCharge = CalcSC
                        ' With shares determined and no member income exceeding, the helper
                        ' applies with extra flags, and the result is 0 below
                        ' SurchargeSlab1Income. With shares determined and income exceeding, the
                        ' flat rate is recomputed by the same year and regime rules. When shares
                        ' are not determined, the flat amount stays.
                        If blnSharesDetermined = True And blnIncomeExceeds = False Then
                            If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                                If strAY >= "2025-26" Then
                                    CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                                    If blnDoNotCalSCandCessOnDTAAIncome Then
                                        CalcSC = IndRateScCalculationFromAY2025DTAA(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                    End If
                                Else
                                    CalcSC = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                                End If
                            Else
                                CalcSC = 0
                                strSCRate = ""
                            End If
                        ElseIf blnSharesDetermined = True And blnIncomeExceeds = True Then
                            If strAY >= "2026-27" Then
                                CalcSC = dblTaxAfterRebate * 0.37
                                strSCRate = "37 %"
                                If blnNoSC = True Then
                                    CalcSC = 0
                                    strSCRate = ""
                                End If
                            ElseIf strAY >= "2024-25" And blnNewTaxRegime = True Then
                                CalcSC = dblTaxAfterRebate * 0.25
                                strSCRate = "25 %"
                                If strAOPSC = "True" Then
                                    CalcSC = dblTaxAfterRebate * 0.37
                                    strSCRate = "37 %"
                                End If
                            Else
                                CalcSC = dblTaxAfterRebate * 0.37
                                strSCRate = "37 %"
                            End If
                            dblTempTotalSurCharge = CalcSC
                        End If
                    ElseIf strAssesseeStatus = "AOP" And frmTaxDetail.blnAOPSlabRate = False Then
                        strSCRate = ""
                        If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                            If strAY >= "2025-26" Then
                                CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                                If blnDoNotCalSCandCessOnDTAAIncome Then
                                    CalcSC = IndRateScCalculationFromAY2025DTAA(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                End If
                            Else
                                CalcSC = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                            End If
                        Else
                            CalcSC = 0
                            strSCRate = ""
                        End If
                    Else
                        ' BOI, or an AOP on slab rate, uses the plain helper calls, gated by
                        ' SurchargeSlab1Income.
                        If dblRetIncome > Val(TaxSlabAndRate("SurchargeSlab1Income").ToString) Then
                            If strAY >= "2025-26" Then
                                CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                If blnDoNotCalSCandCessOnDTAAIncome Then
                                    CalcSC = IndRateScCalculationFromAY2025DTAA(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                                End If
                            Else
                                CalcSC = IndRateScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                            End If
                        Else
                            CalcSC = 0
                            strSCRate = ""
                        End If
                    End If


                    ' The same ChkSCSlabRate override and 15% all-company cap as in the branch
                    ' above, applied to this branch's result.
                    If blnSCSlabRate = True Then
                        If blnSharesDetermined = True And blnIncomeExceeds = False And CheckForeign = "No" Then
                            CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                        ElseIf blnSharesDetermined = True And blnIncomeExceeds = True And CheckForeign = "No" Then
                            CalcSC = IndRateScCalculationFromAY2025(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate, True, True)
                        End If
                    End If

                    Dim dblSCRate = Val(strSCRate)

                    If dblSCRate > 15 And blnAllMemberCompany = True Then
                        CalcSC = dblTaxAfterRebate * 0.15
                        strSCRate = "15%"
                        dblTempTotalSurCharge = CalcSC
                    End If
                End If


            Case "Artificial Juridical Person"
                ' Under the new regime from 2024-25, 25% applies only above 50,000,000, rounded,
                ' e.g. tax 20,000,000 gives 5,000,000. At or below that income the function result
                ' keeps its default of 0 and strSCRate stays "".
                If strAY >= "2024-25" And blnNewTaxRegime = True Then


                    If dblRetIncome > 50000000 And blnNewTaxRegime = True And strAY >= "2024-25" Then
                        CalcSC = Math.Round(dblTaxAfterRebate * 0.25)
                        strSCRate = "25%"
                    End If

                Else
                    ' In other years and regimes, the row's SurchargeSlab1Rate applies above
                    ' 10,000,100, and the rate text is built from the same cell.
                    If dblRetIncome > 10000100 Then
                        CalcSC = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate")) / 100)
                        strSCRate = TaxSlabAndRate("SurchargeSlab1Rate") + "%"

                    End If
                End If

                ' Both Artificial Juridical Person paths record their amount, including 0, as the
                ' pre-relief total.
                dblTempTotalSurCharge = CalcSC
            Case "Local Authority"
                ' Local Authority uses the firm calculation, but only above 10,000,100. Otherwise
                ' the result is 0.
                If dblRetIncome > 10000100 Then
                    CalcSC = FirmScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)
                End If
            Case "Co-operative Society",
                 "Co-operative Bank"

                ' For the old regime from 2023-24, bands are tested from the highest down. The two
                ' narrow bands just above each threshold, and the band above 10,218,980, compare
                ' the rate-based amount with a relief cap and keep the smaller one.
                If strAY >= "2023-24" And blnNewTaxRegime = False Then
                    If dblRetIncome >= 100000010 And dblRetIncome <= 102238810 Then
                        CalcSC = dblTaxAfterRebate * (12 / 100)
                        dblTempTotalSurCharge = CalcSC
                        ' Example: income 101,000,000 and tax 30,300,000 give 12% = 3,636,000,
                        ' while relief is 2,100,000 + (1,000,000 − 300,000) = 2,800,000. The
                        ' smaller 2,800,000 is kept and the flag is set.
                        MarginalReliefonSurchrage = 2100000 + (dblRetIncome - 100000000 - (dblTaxAfterRebate - 30000000))
                        If MarginalReliefonSurchrage < CalcSC Then
                            CalcSC = MarginalReliefonSurchrage
                            blnMarginalReliefOnSurcharge = True

                        End If
                        strSCRate = "12%"
                    ElseIf dblRetIncome > 100000000 Then
                        CalcSC = dblTaxAfterRebate * (12 / 100)
                        dblTempTotalSurCharge = CalcSC
                        strSCRate = "12%"
                    ElseIf dblRetIncome >= 10000010 And dblRetIncome <= 10218980 Then
                        CalcSC = dblTaxAfterRebate * (7 / 100)
                        dblTempTotalSurCharge = CalcSC
                        ' Relief here is the excess over 10,000,000 less 7% of it. For example,
                        ' income 10,100,000 gives 93,000, which beats 7% of a 3,000,000 tax
                        ' (210,000).
                        MarginalReliefonSurchrage = dblRetIncome - 10000000 - ((dblRetIncome - 10000000) * (7 / 100))
                        If MarginalReliefonSurchrage < CalcSC Then
                            CalcSC = MarginalReliefonSurchrage
                            blnMarginalReliefOnSurcharge = True
                        End If
                        strSCRate = "7 %"
                    ElseIf dblRetIncome > 10000000 Then
                        CalcSC = dblTaxAfterRebate * (7 / 100)
                        dblTempTotalSurCharge = CalcSC
                        ' Above 10,218,980, relief is 93% of the excess. For example, income
                        ' 10,300,000 gives 279,000, so 7% of a 3,100,000 tax (217,000) is kept.
                        MarginalReliefonSurchrage = (dblRetIncome - 10000000) * (93 / 100)
                        If MarginalReliefonSurchrage < CalcSC Then
                            CalcSC = MarginalReliefonSurchrage
                            blnMarginalReliefOnSurcharge = True
                        End If
                        strSCRate = "7%"
                    Else
                        CalcSC = 0
                        strSCRate = ""
                    End If

                ElseIf strAY >= "2021-22" And blnNewTaxRegime = True Then
                    ' Under the new regime from 2021-22 the rate is a flat 10% regardless of
                    ' income, rounded, e.g. tax 55,555 gives 5,556.
                    CalcSC = Math.Round(dblTaxAfterRebate * (10 / 100))
                    dblTempTotalSurCharge = CalcSC
                    strSCRate = "10%"
                Else
                    ' For earlier years, above 10,000,100: from 2017-18 the rate is 12%, capped at
                    ' the excess over 10,000,000 less 12% of it, so income 10,050,000 caps at
                    ' 44,000. Before 2017-18 the row's rate applies with no cap.
                    If dblRetIncome > 10000100 Then
                        If strAY >= "2017-18" Then
                            CalcSC = dblTaxAfterRebate * (12 / 100)
                            dblTempTotalSurCharge = CalcSC
                            MarginalReliefonSurchrage = dblRetIncome - 10000000 - ((dblRetIncome - 10000000) * (12 / 100))
                            If MarginalReliefonSurchrage < CalcSC Then
                                CalcSC = MarginalReliefonSurchrage
                                blnMarginalReliefOnSurcharge = True
                            End If
                            strSCRate = "12 %"
                        Else
                            CalcSC = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab1Rate")) / 100)
                            strSCRate = TaxSlabAndRate("SurchargeSlab1Rate") + "%"
                            dblTempTotalSurCharge = CalcSC
                        End If

                    End If
                End If

            Case "Foreign Company"
                ' When frmTaxDetail.dblincDTAATax is positive, it is removed from the base before
                ' the rate is applied. For example, tax 5,000,000 less 1,000,000 at income
                ' 50,000,000 gives 2% of 4,000,000 = 80,000.
                If frmTaxDetail.dblincDTAATax > 0 Then
                    If dblRetIncome > 10000010 And dblRetIncome < 100000010 Then
                        CalcSC = (dblTaxAfterRebate - frmTaxDetail.dblincDTAATax) * 0.02
                        strSCRate = "2%"
                    ElseIf dblRetIncome > 100000010 Then
                        CalcSC = (dblTaxAfterRebate - frmTaxDetail.dblincDTAATax) * 0.05
                        strSCRate = "5%"
                    Else
                        CalcSC = 0
                    End If
                    dblTempTotalSurCharge = CalcSC
                Else
                    ' With no DTAA tax, the same 2% and 5% bands apply to the full tax.
                    If dblRetIncome > 10000010 And dblRetIncome < 100000010 Then
                        CalcSC = dblTaxAfterRebate * (2 / 100)
                        strSCRate = "2%"
                    ElseIf dblRetIncome > 100000010 Then
                        CalcSC = dblTaxAfterRebate * (5 / 100)
                        strSCRate = "5%"
                    Else
                        CalcSC = 0
                    End If
                    dblTempTotalSurCharge = CalcSC
                End If

            Case "Firm",
                     "Professional Firm",
                     "Unregistered Firm",
                     "Limited Liability Firm"
                ' All firm types hand off entirely to FirmScCalculation, which receives the same
                ' three arguments.
                CalcSC = FirmScCalculation(dblTaxAfterRebate, dblRetIncome, TaxSlabAndRate)

            Case "Private Company",
                    "Public Company"
                ' The year text picks the first matching Case: "2020-21" and later take the first
                ' branch, "2016-17" to "2019-20" the second, and earlier years the Case Else.
                Select Case strAY
                    Case Is >= "2020-21"
                        Dim Per115BAA As Double = 0
                        ' Per115BAA holds a percentage used in the relief formulas below. Under
                        ' 115BAA and 115BAB the result is a flat 10% of tax and the bands are
                        ' skipped by the empty branch at the If below. 115BA gives 25; other cases
                        ' give 25 or 30 depending on frmTaxDetail.blnTurnOver.
                        If frmTaxDetail.str115BA = "115BAA" Then
                            Per115BAA = 22

                            CalcSC = dblTaxAfterRebate * (10 / 100)

                        ElseIf frmTaxDetail.str115BA = "115BAB" Then
                            Per115BAA = 15
                            CalcSC = dblTaxAfterRebate * (10 / 100)
                        ElseIf frmTaxDetail.str115BA = "115BA" Then
                            Per115BAA = 25
                        Else
                            If frmTaxDetail.blnTurnOver = "True" Then
                                Per115BAA = 25
                            Else
                                Per115BAA = 30
                            End If
                        End If

                        If frmTaxDetail.str115BA = "115BAB" Or frmTaxDetail.str115BA = "115BAA" Then

                        Else

                            ' These bands match the co-operative layout: the top narrow band caps
                            ' at 2,100,000 plus the income excess over 100,000,000 less the tax
                            ' excess over 30,000,000.
                            If dblRetIncome >= 100000010 And dblRetIncome <= 102238810 Then
                                CalcSC = dblTaxAfterRebate * (12 / 100)
                                dblTempTotalSurCharge = CalcSC
                                MarginalReliefonSurchrage = 2100000 + (dblRetIncome - 100000000 - (dblTaxAfterRebate - 30000000))
                                If MarginalReliefonSurchrage < CalcSC Then
                                    CalcSC = MarginalReliefonSurchrage
                                    blnMarginalReliefOnSurcharge = True

                                End If
                                strSCRate = "12%"
                            ElseIf dblRetIncome > 100000000 Then
                                CalcSC = dblTaxAfterRebate * (12 / 100)
                                strSCRate = "12%"
                            ElseIf dblRetIncome >= 10000010 And dblRetIncome <= 10218980 Then
                                CalcSC = dblTaxAfterRebate * (Per115BAA / 100)
                                dblTempTotalSurCharge = CalcSC
                                ' Relief is the excess over 10,000,000 less Per115BAA percent of
                                ' it. For example, Per115BAA 30 and income 10,100,000 give 70,000.
                                MarginalReliefonSurchrage = dblRetIncome - 10000000 - ((dblRetIncome - 10000000) * (Per115BAA / 100))
                                If MarginalReliefonSurchrage < CalcSC Then
                                    CalcSC = MarginalReliefonSurchrage
                                    blnMarginalReliefOnSurcharge = True
                                End If
                                strSCRate = "7 %"
                            ElseIf dblRetIncome > 10000000 Then
                                CalcSC = dblTaxAfterRebate * (7 / 100)
                                dblTempTotalSurCharge = CalcSC
                                ' Above 10,218,980, relief is (100 − Per115BAA) percent of the
                                ' excess. For example, Per115BAA 25 and income 10,400,000 give
                                ' 300,000.
                                MarginalReliefonSurchrage = (dblRetIncome - 10000000) * ((100 - Per115BAA) / 100)
                                If MarginalReliefonSurchrage < CalcSC Then
                                    CalcSC = MarginalReliefonSurchrage
                                    blnMarginalReliefOnSurcharge = True
                                End If
                                strSCRate = "7%"
                            Else
                                CalcSC = 0
                                strSCRate = ""
                            End If
                        End If

                    Case Is >= "2016-17"
                        Dim Per115BAA As Double = 0
                        ' For 2016-17 to 2019-20, Per115BAA is chosen by the first condition that
                        ' matches, falling back to 30.
                        If strAY >= "2017-18" And frmTaxDetail.str115BA = "True" Then
                            Per115BAA = 25
                        ElseIf strAY >= "2018-19" And frmTaxDetail.blnTurnOver = "True" Then
                            Per115BAA = 25
                        ElseIf strAY = "2017-18" And frmTaxDetail.blnTurnOver = "True" Then
                            Per115BAA = 29
                        Else
                            Per115BAA = 30
                        End If

                        ' These bands and relief formulas match the 2020-21 branch, without the
                        ' 115BAA/115BAB skip.
                        If dblRetIncome >= 100000010 And dblRetIncome <= 102238810 Then
                            CalcSC = dblTaxAfterRebate * (12 / 100)
                            dblTempTotalSurCharge = CalcSC
                            MarginalReliefonSurchrage = 2100000 + (dblRetIncome - 100000000 - (dblTaxAfterRebate - 30000000))
                            If MarginalReliefonSurchrage < CalcSC Then
                                CalcSC = MarginalReliefonSurchrage
                                blnMarginalReliefOnSurcharge = True

                            End If
                            strSCRate = "12%"
                        ElseIf dblRetIncome > 100000000 Then
                            CalcSC = dblTaxAfterRebate * (12 / 100)
                            strSCRate = "12%"
                        ElseIf dblRetIncome >= 10000010 And dblRetIncome <= 10218980 Then
                            CalcSC = dblTaxAfterRebate * (Per115BAA / 100)
                            dblTempTotalSurCharge = CalcSC
                            MarginalReliefonSurchrage = dblRetIncome - 10000000 - ((dblRetIncome - 10000000) * (Per115BAA / 100))
                            If MarginalReliefonSurchrage < CalcSC Then
                                CalcSC = MarginalReliefonSurchrage
                                blnMarginalReliefOnSurcharge = True
                            End If
                            strSCRate = "7 %"
                        ElseIf dblRetIncome > 10000000 Then
                            CalcSC = dblTaxAfterRebate * (7 / 100)
                            dblTempTotalSurCharge = CalcSC
                            MarginalReliefonSurchrage = (dblRetIncome - 10000000) * ((100 - Per115BAA) / 100)
                            If MarginalReliefonSurchrage < CalcSC Then
                                CalcSC = MarginalReliefonSurchrage
                                blnMarginalReliefOnSurcharge = True
                            End If
                            strSCRate = "7%"
                        Else
                            CalcSC = 0
                            strSCRate = ""
                        End If
                    Case Else
                        ' Before 2016-17 the rates are 10% above 100,000,000, with a relief base
                        ' of 1,500,000, and 5% above 10,000,000. Only the narrow lower band caps
                        ' at 70% of the excess, e.g. income 10,100,000 and tax 3,000,000 give
                        ' 70,000 rather than 150,000.
                        If dblRetIncome >= 100000010 And dblRetIncome <= 102238810 Then
                            CalcSC = dblTaxAfterRebate * (10 / 100)
                            dblTempTotalSurCharge = CalcSC
                            MarginalReliefonSurchrage = 1500000 + (dblRetIncome - 100000000 - (dblTaxAfterRebate - 30000000))
                            If MarginalReliefonSurchrage < CalcSC Then
                                CalcSC = MarginalReliefonSurchrage
                                blnMarginalReliefOnSurcharge = True

                            End If
                            strSCRate = "10%"
                        ElseIf dblRetIncome > 100000000 Then
                            CalcSC = dblTaxAfterRebate * (10 / 100)
                            strSCRate = "10%"
                        ElseIf dblRetIncome >= 10000010 And dblRetIncome <= 10218980 Then
                            CalcSC = dblTaxAfterRebate * (5 / 100)
                            dblTempTotalSurCharge = CalcSC
                            MarginalReliefonSurchrage = (dblRetIncome - 10000000) * (70 / 100)
                            If MarginalReliefonSurchrage < CalcSC Then
                                CalcSC = MarginalReliefonSurchrage
                                blnMarginalReliefOnSurcharge = True
                            End If
                            strSCRate = "5%"
                        ElseIf dblRetIncome > 10000000 Then
                            CalcSC = dblTaxAfterRebate * (5 / 100)
                            strSCRate = "5%"
                        Else
                            CalcSC = 0
                            strSCRate = ""
                        End If
                End Select
            ' Any other status has no surcharge.
            Case Else
                CalcSC = 0
                strSCRate = ""
        End Select
        ' The label is only refreshed while frmTaxDetail is visible. The same text is copied to
        ' strSCRateArrears, e.g. 70,000 on a 1,000,000 tax with relief shows "@7%(MR)" and turns
        ' on picSurcharge.
        If frmTaxDetail.Visible Then
            ' With a tax of 0 this division gives NaN or infinity. NaN fails the > 0 tests, so the
            ' label is cleared.
            Dim TmpRate As Double = (CalcSC / dblTaxAfterRebate) * 100
            If TmpRate > 0 And blnMarginalReliefOnSurcharge = True Then
                frmTaxDetail.lblSecRate.Text = "@" + strSCRate.ToString + "(MR)"
                frmTaxDetail.strSCRateArrears = "@" + strSCRate.ToString + "(MR)"
                frmTaxDetail.picSurcharge.Visible = True
            ElseIf TmpRate > 0 Then
                frmTaxDetail.lblSecRate.Text = "@" + strSCRate.ToString()
                frmTaxDetail.strSCRateArrears = "@" + strSCRate.ToString()
            Else
                frmTaxDetail.lblSecRate.Text = ""
                frmTaxDetail.strSCRateArrears = ""
            End If
        End If

        ' Restore the snapshotted slab-rate strings so that the helpers' changes to them are
        ' undone.
        strTaxSlabRateCalcNewRegime = taxSlabAndRateStrNewRegime
        strTaxSlabRateCalc = taxSlabAndRateStr
        ' Math.Round with no mode rounds a half to the even neighbour, so a relief amount of
        ' 12,344.5 returns 12,344. The unrounded value remains in dblTempTotalSurCharge where it
        ' was set.
        Return Math.Round(CalcSC)
    End Function

End Module
