' Holds two tax helpers that read shared module state rather than parameters.
' GetRegularIncomeSlabrate returns the marginal slab rate for frmTaxDetail.dblRegularIncome, using
' strAY, strResStatus, strGender, the category code and blnNewTaxRegime. CalcSCMAT returns the
' surcharge on MAT tax, capped by marginal relief, using strAssesseeStatus and strAY, and writes
' the rate it applied into frmMAT's label. Before either is called, strAY must be set, and
' dtTaxSlabAndRate must already hold a row for that AY.
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Security.Permissions
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data
Imports System.ServiceProcess
Imports System.Security.Cryptography
Imports DradaRio.ProcessTDS

Partial Module Module1
    'To Calculate income slabwise and its rate as per AY
    Public Function GetRegularIncomeSlabrate()
        ' Returns the rate of the highest band that the income is strictly above, or 0 if it is
        ' above none. The return type is undeclared, so callers receive an Object holding either
        ' the Integer 0 or a Double rate.
        Dim lngSlab3Income As Long = 0
        Dim dblSlab3Rate As Double = 0
        Dim lngSlab2Income As Long = 0
        Dim dblSlab2Rate As Double = 0
        Dim lngSlab1Income As Long = 0
        Dim dblSlab1Rate As Double = 0
        Dim arrRows() As DataRow = Nothing
        GetRegularIncomeSlabrate = 0

        ' Only the first matching row is read, so there must be at least one row for strAY. Any
        ' duplicate rows after it are ignored.
        arrRows = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        lngSlab3Income = arrRows(0)("Slab3Income")
        ' Val turns the stored rate into a Double. The income thresholds are assigned straight to
        ' Long.
        dblSlab3Rate = Val(arrRows(0)("Slab3Rate"))
        lngSlab2Income = arrRows(0)("Slab2Income")
        dblSlab2Rate = Val(arrRows(0)("Slab2Rate"))
        lngSlab1Income = arrRows(0)("Slab1Income")
        dblSlab1Rate = Val(arrRows(0)("Slab1Rate"))

        ' The gender and category overrides below replace the table's thresholds only when the
        ' status is not exactly "Non-Resident". Non-residents keep the table values.
        If strResStatus <> "Non-Resident" Then
            If strGender = "Female" Then
                ' AY strings are compared as text, and the fixed "YYYY-YY" format makes text order
                ' match year order. For example, "2014-15" >= "2013-14" is true, so the threshold
                ' becomes 200000. An AY before "2006-07" keeps the table value.
                If strAY >= "2015-16" Then
                    lngSlab1Income = 250000
                ElseIf strAY >= "2013-14" Then
                    lngSlab1Income = 200000
                ElseIf strAY >= "2010-11" Then
                    lngSlab1Income = 190000
                ElseIf strAY >= "2009-10" Then
                    lngSlab1Income = 180000
                ElseIf strAY >= "2008-09" Then
                    lngSlab1Income = 145000
                ElseIf strAY >= "2006-07" Then
                    lngSlab1Income = 135000
                End If
            End If

            ' This runs after the gender block, so a category match overwrites the gender
            ' threshold. A female in category "S" for "2016-17" ends at 300000, not 250000. Any
            ' other category leaves the values as they are.
            Select Case CategoryCode()
                Case "V"
                    ' Slab1 and Slab2 are equal here, so any income above 500000 meets the Slab2
                    ' test first. The Slab1 rate can then never be returned, and income of 500000
                    ' or less gets 0.
                    lngSlab1Income = 500000
                    lngSlab2Income = 500000
                Case "S"
                    If strAY >= "2015-16" Then
                        lngSlab1Income = 300000
                        lngSlab2Income = 500000
                    ElseIf strAY = "2014-15" Then
                        lngSlab1Income = 250000
                        lngSlab2Income = 500000
                    ElseIf strAY >= "2012-13" Then
                        lngSlab1Income = 250000
                        lngSlab2Income = 500000
                    ElseIf strAY >= "2011-12" Then
                        lngSlab1Income = 240000
                        lngSlab2Income = 500000
                    ElseIf strAY >= "2010-11" Then
                        lngSlab1Income = 240000
                        lngSlab2Income = 300000
                    ElseIf strAY >= "2009-10" Then
                        lngSlab1Income = 225000
                        lngSlab2Income = 300000
                    ElseIf strAY >= "2008-09" Then
                        ' Both thresholds are equal again, so income above 195000 goes straight to
                        ' the Slab2 rate.
                        lngSlab1Income = 195000
                        lngSlab2Income = 195000
                    ElseIf strAY >= "2006-07" Then
                        lngSlab1Income = 185000
                        lngSlab2Income = 185000
                    End If
            End Select
        End If

        Dim lngNewSlab1Income As Long
        Dim dblNewSlab1Rate As Double
        Dim lngNewSlab2Income As Long
        Dim dblNewSlab2Rate As Double
        Dim lngNewSlab3Income As Long
        Dim dblNewSlab3Rate As Double
        Dim lngNewSlab4Income As Long
        Dim dblNewSlab4Rate As Double
        Dim lngNewSlab5Income As Long
        Dim dblNewSlab5Rate As Double
        Dim lngNewSlab6Income As Long
        Dim dblNewSlab6Rate As Double

        ' Old regime. All tests use a strict ">", so income exactly on a threshold takes the lower
        ' band. Income equal to lngSlab3Income gets dblSlab3's neighbour, the Slab2 rate. Slab3's
        ' threshold always comes from the table.
        If Not blnNewTaxRegime Then
            If frmTaxDetail.dblRegularIncome > lngSlab3Income Then
                GetRegularIncomeSlabrate = dblSlab3Rate
            ElseIf frmTaxDetail.dblRegularIncome > lngSlab2Income Then
                GetRegularIncomeSlabrate = dblSlab2Rate
            ElseIf frmTaxDetail.dblRegularIncome > lngSlab1Income Then
                GetRegularIncomeSlabrate = dblSlab1Rate
            End If
        Else
            ' New-regime thresholds and rates are fixed in code and ignore both the table and the
            ' overrides above. Rates are fractions, so 0.05 means 5%. For example, 1000000 is
            ' above 800000 but not above 1200000, so it returns 0.1.
            If strAY >= "2026-27" Then
                lngNewSlab1Income = 400000
                dblNewSlab1Rate = 0.05
                lngNewSlab2Income = 800000
                dblNewSlab2Rate = 0.1
                lngNewSlab3Income = 1200000
                dblNewSlab3Rate = 0.15
                lngNewSlab4Income = 1600000
                dblNewSlab4Rate = 0.2
                lngNewSlab5Income = 2000000
                dblNewSlab5Rate = 0.25
                lngNewSlab6Income = 2400000
                dblNewSlab6Rate = 0.3

                If frmTaxDetail.dblRegularIncome > lngNewSlab6Income Then
                    GetRegularIncomeSlabrate = dblNewSlab6Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab5Income Then
                    GetRegularIncomeSlabrate = dblNewSlab5Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab4Income Then
                    GetRegularIncomeSlabrate = dblNewSlab4Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab3Income Then
                    GetRegularIncomeSlabrate = dblNewSlab3Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab2Income Then
                    GetRegularIncomeSlabrate = dblNewSlab2Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab1Income Then
                    GetRegularIncomeSlabrate = dblNewSlab1Rate
                End If
            ElseIf strAY >= "2025-26" Then
                ' Five bands, with 0.3 above 1500000. For example, 1100000 is above 1000000 but
                ' not above 1200000, so it returns 0.15.
                lngNewSlab1Income = 300000
                dblNewSlab1Rate = 0.05
                lngNewSlab2Income = 700000
                dblNewSlab2Rate = 0.1
                lngNewSlab3Income = 1000000
                dblNewSlab3Rate = 0.15
                lngNewSlab4Income = 1200000
                dblNewSlab4Rate = 0.2
                lngNewSlab5Income = 1500000
                dblNewSlab5Rate = 0.3

                If frmTaxDetail.dblRegularIncome > lngNewSlab5Income Then
                    GetRegularIncomeSlabrate = dblNewSlab5Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab4Income Then
                    GetRegularIncomeSlabrate = dblNewSlab4Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab3Income Then
                    GetRegularIncomeSlabrate = dblNewSlab3Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab2Income Then
                    GetRegularIncomeSlabrate = dblNewSlab2Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab1Income Then
                    GetRegularIncomeSlabrate = dblNewSlab1Rate
                End If
            ElseIf strAY >= "2024-25" Then
                ' Same as "2025-26" except that the second and third thresholds are 600000 and
                ' 900000. So 650000 returns 0.1 here but 0.05 under "2025-26".
                lngNewSlab1Income = 300000
                dblNewSlab1Rate = 0.05
                lngNewSlab2Income = 600000
                dblNewSlab2Rate = 0.1
                lngNewSlab3Income = 900000
                dblNewSlab3Rate = 0.15
                lngNewSlab4Income = 1200000
                dblNewSlab4Rate = 0.2
                lngNewSlab5Income = 1500000
                dblNewSlab5Rate = 0.3

                If frmTaxDetail.dblRegularIncome > lngNewSlab5Income Then
                    GetRegularIncomeSlabrate = dblNewSlab5Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab4Income Then
                    GetRegularIncomeSlabrate = dblNewSlab4Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab3Income Then
                    GetRegularIncomeSlabrate = dblNewSlab3Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab2Income Then
                    GetRegularIncomeSlabrate = dblNewSlab2Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab1Income Then
                    GetRegularIncomeSlabrate = dblNewSlab1Rate
                End If
            Else
                ' Every AY before "2024-25" lands here: six bands 250000 apart, from 5% up to 30%
                ' above 1500000.
                lngNewSlab1Income = 250000
                dblNewSlab1Rate = 0.05
                lngNewSlab2Income = 500000
                dblNewSlab2Rate = 0.1
                lngNewSlab3Income = 750000
                dblNewSlab3Rate = 0.15
                lngNewSlab4Income = 1000000
                dblNewSlab4Rate = 0.2
                lngNewSlab5Income = 1250000
                dblNewSlab5Rate = 0.25
                lngNewSlab6Income = 1500000
                dblNewSlab6Rate = 0.3

                If frmTaxDetail.dblRegularIncome > lngNewSlab6Income Then
                    GetRegularIncomeSlabrate = dblNewSlab6Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab5Income Then
                    GetRegularIncomeSlabrate = dblNewSlab5Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab4Income Then
                    GetRegularIncomeSlabrate = dblNewSlab4Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab3Income Then
                    GetRegularIncomeSlabrate = dblNewSlab3Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab2Income Then
                    GetRegularIncomeSlabrate = dblNewSlab2Rate
                ElseIf frmTaxDetail.dblRegularIncome > lngNewSlab1Income Then
                    GetRegularIncomeSlabrate = dblNewSlab1Rate
                End If
            End If
        End If
    End Function

    'This function used to Calculate Surcharge in MAT
    Public Function CalcSCMAT(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double) As Double
        ' Computes the surcharge as the tax multiplied by the slab's surcharge percentage. Where a
        ' relief amount is also computed, the smaller of the two is kept. The relief is what the
        ' income exceeds the slab by, less tax on that excess, plus any surcharge carried from the
        ' slab below.
        Dim dblSC As Double
        Dim dblSlabAmount As Double
        Dim dblSlab1 As Double
        Dim dblSlab2 As Double
        Dim dblSlab3 As Double
        Dim dblSlab4 As Double
        Dim dblSC1 As Double
        Dim dblSC2 As Double
        Dim dblSC3 As Double
        Dim dblSC4 As Double
        Dim dblMATSurchargeRate As Double
        Dim strSCRate As String = ""
        ' The value returned by RoundNumberToNearest10 is what every slab comparison and relief
        ' formula below uses.
        dblRetIncome = RoundNumberToNearest10(dblRetIncome)

        ' A status that matches no Case leaves the result at 0 and the label as "Surcharge @ "
        ' with no rate.
        CalcSCMAT = 0
        strSCRate = ""
        Select Case strAssesseeStatus
            Case "Public Company", "Private Company", "Foreign Company"
                ' "Foreign Company" is checked before the AY tests, so it gets 2%/5% with an 18.5
                ' MAT rate for every AY.
                If strAssesseeStatus = "Foreign Company" Then
                    dblSC1 = 2
                    dblSC2 = 5
                    dblSlab1 = 10000000   '1 Crore
                    dblSlab2 = 100000000  '10 Crore
                    dblMATSurchargeRate = 18.5
                ElseIf strAY >= "2020-21" Then
                    dblSC1 = 7
                    dblSC2 = 12
                    dblSlab1 = 10000000   '1 Crore
                    dblSlab2 = 100000000  '10 Crore
                    dblMATSurchargeRate = 15
                ElseIf strAY >= "2016-17" Then
                    dblSC1 = 7
                    dblSC2 = 12
                    dblSlab1 = 10000000   '1 Crore
                    dblSlab2 = 100000000  '10 Crore
                    dblMATSurchargeRate = 18.5
                Else
                    dblSC1 = 5
                    dblSC2 = 10
                    dblSlab1 = 10000000   '1 Crore
                    dblSlab2 = 100000000  '10 Crore
                    dblMATSurchargeRate = 18.5
                End If
                ' Worked example: a domestic company for "2021-22" with income 100100000 and tax
                ' 15015000. The flat surcharge is 12%, which is 1801800. The relief is the 7%
                ' surcharge on 15% of 100000000, which is 1050000, plus 100000 less 15% of it,
                ' which is 85000. That totals 1135000, which is smaller and is kept.
                If dblRetIncome > dblSlab2 Then
                    CalcSCMAT = dblTaxAfterRebate * (Val(dblSC2) / 100)
                    dblSlabAmount = dblSlab2 * (dblMATSurchargeRate / 100)
                    Dim dblSCAmnt As Double = dblSlabAmount * (Val(dblSC1) / 100)
                    dblSC = dblSCAmnt + (dblRetIncome - dblSlab2) - ((dblRetIncome - dblSlab2) * (dblMATSurchargeRate / 100))
                    If dblSC < CalcSCMAT Then
                        CalcSCMAT = dblSC
                    End If
                    strSCRate = dblSC2.ToString & " %"
                ElseIf dblRetIncome > dblSlab1 Then
                    CalcSCMAT = dblTaxAfterRebate * (Val(dblSC1) / 100)
                    ' Worked example: income 10100000 and tax 1515000 at the 15% rate. The flat 7%
                    ' gives 106050. The relief gives 100000 less 15000, which is 85000, so 85000
                    ' is returned.
                    dblSC = dblRetIncome - dblSlab1 - ((dblRetIncome - dblSlab1) * (dblMATSurchargeRate / 100))
                    If dblSC < CalcSCMAT Then
                        CalcSCMAT = dblSC
                    End If
                    strSCRate = dblSC1.ToString & " %"
                End If
            Case "Individual", "HUF", "AOP", "BOI", "Artificial Juridical Person"
                ' Only AY "2020-21" and later set Slab3 and Slab4. For AYs before "2015-16" every
                ' rate and slab stays 0. Positive income then takes the Slab2 branch, where the
                ' flat surcharge is 0 and the relief equals the income, so 0 is returned.
                If strAY >= "2020-21" Then
                    dblSC1 = 10
                    dblSC2 = 15
                    dblSC3 = 25
                    dblSC4 = 37
                    dblSlab1 = 5000000
                    dblSlab2 = 10000000
                    dblSlab3 = 20000000
                    dblSlab4 = 50000000
                ElseIf strAY >= "2018-19" Then
                    dblSC1 = 10
                    dblSC2 = 15
                    dblSlab1 = 5000000
                    dblSlab2 = 10000000
                    dblMATSurchargeRate = 18.5
                ElseIf strAY = "2017-18" Then
                    dblSC1 = 15
                    dblSC2 = 15
                    dblSlab1 = 10000000
                    dblSlab2 = 10000000
                    dblMATSurchargeRate = 18.5
                ElseIf strAY = "2016-17" Then
                    dblSC1 = 12
                    dblSC2 = 12
                    dblSlab1 = 10000000
                    dblSlab2 = 10000000
                    dblMATSurchargeRate = 18.5
                ElseIf strAY = "2015-16" Then
                    dblSC1 = 10
                    dblSC2 = 10
                    dblSlab1 = 10000000
                    dblSlab2 = 10000000
                    dblMATSurchargeRate = 18.5
                End If
                ' The "> 0" guards stop the unset Slab3 and Slab4 values of earlier AYs from
                ' matching every income.
                If dblSlab4 > 0 AndAlso dblRetIncome > dblSlab4 Then
                    strSCRate = "37%"
                    CalcSCMAT = dblTaxAfterRebate * (Val(dblSC4) / 100)
                    ' The relief here multiplies the slab amount by surcharge percentages, not by
                    ' dblMATSurchargeRate. Take income 50010000 with dblSC4 37 and dblSC3 25. The
                    ' slab amount is 18500000, and 25% of it is 4625000. The excess adds 10000
                    ' less 37% of it, which is 6300.
                    dblSlabAmount = dblSlab4 * (dblSC4 / 100)
                    Dim dblSCAmnt As Double = dblSlabAmount * (Val(dblSC3) / 100)
                    dblSC = dblSCAmnt + (dblRetIncome - dblSlab4) - ((dblRetIncome - dblSlab4) * (dblSC4 / 100))
                    If dblSC < CalcSCMAT Then
                        CalcSCMAT = dblSC
                    End If
                    strSCRate = dblSC4.ToString & " %"
                ElseIf dblSlab3 > 0 AndAlso dblRetIncome > dblSlab3 Then
                    CalcSCMAT = dblTaxAfterRebate * (Val(dblSC3) / 100)
                    dblSlabAmount = dblSlab3 * (dblSC3 / 100)
                    Dim dblSCAmnt As Double = dblSlabAmount * (Val(dblSC2) / 100)
                    dblSC = dblSCAmnt + (dblRetIncome - dblSlab3) - ((dblRetIncome - dblSlab3) * (dblSC3 / 100))
                    If dblSC < CalcSCMAT Then
                        CalcSCMAT = dblSC
                    End If
                    strSCRate = dblSC3.ToString & " %"
                ElseIf dblRetIncome > dblSlab2 Then
                    CalcSCMAT = dblTaxAfterRebate * (Val(dblSC2) / 100)
                    ' For AYs "2015-16" to "2017-18" dblSC3 is 0, so this carried amount is 0. The
                    ' relief is then only the excess less dblSC2 percent of it.
                    dblSlabAmount = dblSlab2 * (dblSC3 / 100)
                    Dim dblSCAmnt As Double = dblSlabAmount * (Val(dblSC1) / 100)
                    dblSC = dblSCAmnt + (dblRetIncome - dblSlab2) - ((dblRetIncome - dblSlab2) * (dblSC2 / 100))
                    If dblSC < CalcSCMAT Then
                        CalcSCMAT = dblSC
                    End If
                    strSCRate = dblSC2.ToString & " %"
                ElseIf dblRetIncome > dblSlab1 Then
                    CalcSCMAT = dblTaxAfterRebate * (Val(dblSC1) / 100)
                    ' Worked example for "2019-20": income 5100000 and tax 1000000. The flat 10%
                    ' gives 100000. The relief gives 100000 less 10000, which is 90000, so 90000
                    ' is kept.
                    dblSC = dblRetIncome - dblSlab1 - ((dblRetIncome - dblSlab1) * (dblSC1 / 100))
                    If dblSC < CalcSCMAT Then
                        CalcSCMAT = dblSC
                    End If
                    strSCRate = dblSC1.ToString & " %"
                End If
            Case "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm"
                ' For firms both thresholds are 10000000 with the same rate. Income above it is
                ' handled by the Slab2 test, and the carried surcharge uses the 18.5 MAT rate.
                If strAY >= "2016-17" Then
                    dblSC1 = 12
                    dblSlab1 = 10000000
                    dblSC2 = 12
                    dblSlab2 = 10000000
                    dblMATSurchargeRate = 18.5
                Else
                    dblSC1 = 10
                    dblSlab1 = 10000000
                    dblSC2 = 10
                    dblSlab2 = 10000000
                    dblMATSurchargeRate = 18.5
                End If
                If dblRetIncome > dblSlab2 Then
                    CalcSCMAT = dblTaxAfterRebate * (Val(dblSC2) / 100)
                    dblSlabAmount = dblSlab2 * (dblMATSurchargeRate / 100)
                    Dim dblSCAmnt As Double = dblSlabAmount * (Val(dblSC1) / 100)
                    dblSC = dblSCAmnt + (dblRetIncome - dblSlab2) - ((dblRetIncome - dblSlab2) * (dblMATSurchargeRate / 100))
                    If dblSC < CalcSCMAT Then
                        CalcSCMAT = dblSC
                    End If
                    strSCRate = dblSC2.ToString & " %"
                ElseIf dblRetIncome > dblSlab1 Then
                    CalcSCMAT = dblTaxAfterRebate * (Val(dblSC1) / 100)
                    dblSC = dblRetIncome - dblSlab1 - ((dblRetIncome - dblSlab1) * (dblMATSurchargeRate / 100))
                    If dblSC < CalcSCMAT Then
                        CalcSCMAT = dblSC
                    End If
                    strSCRate = dblSC1.ToString & " %"
                End If
        End Select
        ' The label is refreshed only while frmMAT is shown. The returned value does not depend on
        ' it.
        If frmMAT.Visible = True Then
            frmMAT.lblSurcharge.Text = "Surcharge @ " & strSCRate.ToString
        End If
        ' This clamp keeps the result from going below zero before rounding.
        If CalcSCMAT < 0 Then
            CalcSCMAT = 0
        End If
        ' Math.Round on a Double rounds a .5 fraction to the nearest even whole number, so 85000.5
        ' becomes 85000 and 85001.5 becomes 85002.
        CalcSCMAT = Math.Round(CalcSCMAT)
    End Function

End Module
