' Computes an individual's slab-based income tax for one assessment year and returns it as a
' Double, and can also leave a text breakdown of the slab arithmetic in module-level strings.
' CalcIndividualTax first loads three thresholds and rates from the supplied DataRow. It then
' adjusts the thresholds for resident women and for category codes "V" and "S", and applies either
' that three-band schedule or, when blnNewTaxRegime is set, a hard-coded multi-band schedule
' chosen by year. When the salary form's arrears grid has rows, a second pass recomputes the tax
' with the slabs for strCalAY. A one-shot rebate read from the tax-detail form is subtracted last.
' The caller must set module state (strAY, blnNewTaxRegime, blnSlabRateCalculation,
' blnRebateApplicable) before the call, and the function writes strTaxSlabRateCalc,
' strTaxSlabRateCalcNewRegime and blnNewTaxRegime back to that shared state.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices.Marshal

Imports System.Data
Imports System.Data.OleDb
Imports WindowsApplication1.mod2020
Imports DocManager
Imports ElvaTec
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Enterprise
Imports CrystalDecisions.ReportSource
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Security.Cryptography.X509Certificates
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports BriteRex.BriteRex_Intimation
Imports BriteRex.WebExtensions
Imports RestSharp
Imports System.Web.Script.Serialization
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Firefox
Imports System.Net.Mail
Imports Syncfusion.Drawing
Imports System.Web
Imports System.Linq
Imports Selenium.WebDriverBackedSelenium
Imports System.Runtime.InteropServices.WindowsRuntime
Imports Syncfusion.XlsIO
Imports System.ServiceProcess
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Web.HttpUtility
Imports System.Globalization.NumberStyles
Imports System.Web.UI
Imports System.Net.Security
Imports BriteRexMain
Imports ADODB
Imports System.ComponentModel.Container
Imports System.Net.WebResponse
Imports TaxProUpdate
Imports System.IO.Compression
Imports System.Web.HttpServerUtility
Imports mod_SocketApplication
Imports BriteRex
Imports WindowsApplication1.mod2020.PDF_ExternalDocument

Partial Module Module1

    ''' <summary>
    ''' Assessment-year strings are compared as text throughout. With the fixed "YYYY-YY" shape,
    ''' text order matches year order: "2025-26" &gt;= "2024-25" holds because the first character
    ''' that differs, '5' against '4', decides. A year in any other format would not order
    ''' correctly. Income is the amount to be slabbed, and TaxSlabAndRate supplies the default
    ''' three-band schedule. strGender and strCategoryCode matter only when strAssesseeResStatus is
    ''' not exactly "Non-Resident".
    ''' </summary>
    Public Function CalcIndividualTax(strCalAY As String, strAssesseeResStatus As String, Income As Double, TaxSlabAndRate As DataRow, strCategoryCode As String, strGender As String) As Double

        ' Starts at zero so that an income at or below the lowest threshold, which matches no band
        ' test below, yields no tax from the main pass.
        Dim TaxCalc As Double = 0
        ' Level1 is the highest threshold and Level3 the lowest. Each ...AdultExmp holds a rate as
        ' a fraction, such as 0.05. Level3AdultExmp applies between Level3 and Level2,
        ' Level2AdultExmp between Level2 and Level1, and Level1AdultExmp above Level1. The income
        ' levels are Long, so values read from the row become whole numbers on assignment.
        Dim Level1Income As Long = 0, Level1AdultExmp As Double = 0
        Dim Level2Income As Long = 0
        Dim Level2AdultExmp As Double = 0
        Dim Level3Income As Long = 0
        Dim Level3AdultExmp As Double = 0

        ' Forces the three-band schedule for years up to "2020-21". The test reads the
        ' module-level strAY, and because it writes the shared blnNewTaxRegime, the cleared flag
        ' stays cleared after this call returns.
        If strAY <= "2020-21" Then
            blnNewTaxRegime = False
        End If

        ' retrieve slab details from master lookup table based on AY
        If TaxSlabAndRate.ItemArray.Length > 0 Then
            ' The row's column numbers run opposite to the local names. Slab3 is the top band and
            ' lands in Level1, and Slab1 is the bottom band and lands in Level3. Rates go through
            ' Val, so a non-numeric rate string becomes 0 and that band adds no tax. If the row
            ' has no columns, every level stays 0, and a positive income then reaches the top band
            ' at rate 0.
            Level1Income = TaxSlabAndRate.Item("Slab3Income")
            Level1AdultExmp = Val(TaxSlabAndRate.Item("Slab3Rate"))
            Level2Income = TaxSlabAndRate.Item("Slab2Income")

            Level2AdultExmp = Val(TaxSlabAndRate.Item("Slab2Rate"))
            Level3Income = TaxSlabAndRate.Item("Slab1Income")

            Level3AdultExmp = Val(TaxSlabAndRate.Item("Slab1Rate"))

        End If

        ' Threshold overrides apply only to assessees whose status is not exactly "Non-Resident";
        ' a non-resident keeps the row's thresholds. The overrides change income thresholds only,
        ' never rates. The new-schedule branches below replace all thresholds with fixed values,
        ' so the overrides affect only the three-band schedule.
        If strAssesseeResStatus <> "Non-Resident" Then
            ' For a woman, the zero-tax threshold (Level3Income) is raised according to the year,
            ' and years before "2006-07" keep the row's value. The chain tests from the latest
            ' year down, so the first >= match wins. For example, "2012-13" fails the ">= 2013-14"
            ' test, passes ">= 2010-11", and gets 190000.
            If strGender = "Female" Then
                If strCalAY >= "2015-16" Then
                    Level3Income = 250000

                ElseIf strCalAY >= "2013-14" Then
                    Level3Income = 200000

                ElseIf strCalAY >= "2010-11" Then
                    Level3Income = 190000

                ElseIf strCalAY >= "2009-10" Then
                    Level3Income = 180000

                ElseIf strCalAY >= "2008-09" Then
                    Level3Income = 145000

                ElseIf strCalAY >= "2006-07" Then
                    Level3Income = 135000

                End If
            End If

            ' The category tests run after the gender tests, so for a woman with category "V" or
            ' "S" the category values replace hers. With "V", Level3 and Level2 are both 500000,
            ' so the lowest rate band has zero width. Income up to 500000 is then untaxed, and the
            ' first taxed band runs from Level2 to Level1 at Level2AdultExmp, whatever the year.
            If strCategoryCode = "V" Then
                Level3Income = 500000
                Level2Income = 500000
            ElseIf strCategoryCode = "S" Then
                ' For category "S", both thresholds step down by year. From "2006-07" to "2008-09"
                ' Level3 equals Level2, which empties the lowest rate band just as "V" does. The
                ' "2014-15" test uses equality, but it sits between ">= 2015-16" and ">= 2012-13",
                ' and "2014-15" would get the same 250000 and 500000 from the next branch anyway.
                If strCalAY >= "2015-16" Then
                    Level3Income = 300000
                    Level2Income = 500000
                ElseIf strCalAY = "2014-15" Then
                    Level3Income = 250000
                    Level2Income = 500000
                ElseIf strCalAY >= "2012-13" Then
                    Level3Income = 250000
                    Level2Income = 500000
                ElseIf strCalAY >= "2011-12" Then
                    Level3Income = 240000
                    Level2Income = 500000
                ElseIf strCalAY >= "2010-11" Then
                    Level3Income = 240000
                    Level2Income = 300000
                ElseIf strCalAY >= "2009-10" Then
                    Level3Income = 225000
                    Level2Income = 300000
                ElseIf strCalAY >= "2008-09" Then
                    Level3Income = 195000
                    Level2Income = 195000
                ElseIf strCalAY >= "2006-07" Then

                    Level3Income = 185000
                    Level2Income = 185000

                End If
            End If
        End If

        ' Three-band progressive tax: each full band's width is multiplied by its own rate, and
        ' only the band containing Income is partial. Example with thresholds 250000, 500000 and
        ' 1000000 at rates 0.05, 0.2 and 0.3: Income 1200000 gives 200000*0.3 + 500000*0.2 +
        ' 250000*0.05 = 60000 + 100000 + 12500 = 172500. When Income does not exceed Level3Income,
        ' neither TaxCalc nor strTaxSlabRateCalc is assigned, so the string keeps whatever an
        ' earlier call left in it.
        If blnNewTaxRegime = False Then
            If Income > Level1Income Then
                TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                ' The breakdown lists the bands from the lowest up as "(width*rate%)", multiplying
                ' each stored fraction by 100 to show it as a percentage. Each term pairs the same
                ' width and rate used in TaxCalc, so the sum and the string must be edited
                ' together.
                strTaxSlabRateCalc = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%) +(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)"

            ElseIf Income > Level2Income Then
                ' Income between Level2Income and Level1Income pays Level2AdultExmp on the excess
                ' over Level2Income, plus the whole lowest band. With 250000 and 500000 at 0.05
                ' and 0.2, Income 600000 gives 100000*0.2 + 250000*0.05 = 20000 + 12500 = 32500.
                TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                strTaxSlabRateCalc = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & " *" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"

            ElseIf Income > Level3Income Then
                ' Only the part of Income above Level3Income is taxed. For example, Income 300000
                ' over a 250000 threshold at 0.05 gives 2500.
                TaxCalc = (Income - Level3Income) * Level3AdultExmp
                strTaxSlabRateCalc = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & " *" & CStr(Level3AdultExmp * 100) & "%)"

            End If
        Else
            ' Multi-band schedule: every year branch discards the row, gender and category
            ' thresholds and sets its own fixed thresholds and rates, then applies the same
            ' band-by-band sum. Branches are tested from the latest year down and read the
            ' module-level strAY, so each year from "2026-27" on takes the first set.
            If strAY >= "2026-27" Then      'Applicable from AY 2026-27 as per Union Budget 2025
                Level3Income = 400000
                Level3AdultExmp = 0.05

                Level2Income = 800000
                Level2AdultExmp = 0.1

                Level1Income = 1200000
                Level1AdultExmp = 0.15

                ' Level2NewIncome and Level2AddlNewExmp add a band between Level1Income and
                ' Level4Income. The thresholds are then 400000, 800000, 1200000, 1600000, 2000000
                ' and 2400000, at 5, 10, 15, 20, 25 and 30 percent, and income up to 400000 is
                ' untaxed. These Dim statements live inside the If block, so each year branch
                ' declares its own copies.
                Dim Level2NewIncome As Double = 1600000     'Newly Added
                Dim Level2AddlNewExmp As Double = 0.2       'Newly Added 

                Dim Level4Income As Double = 2000000
                Dim Level4AdultExmp As Double = 0.25

                Dim Level6Income As Double = 2400000
                Dim Level6AdultExmp As Double = 0.3

                ' The tests must stay in descending threshold order, because each ElseIf assumes
                ' every higher threshold has already been ruled out. Example: Income 1800000
                ' exceeds 1600000 but not 2000000, so the Level2NewIncome case applies: 200000*0.2
                ' + 400000*0.15 + 400000*0.1 + 400000*0.05 = 40000 + 60000 + 40000 + 20000 =
                ' 160000.
                If Income > Level6Income Then
                    ' Top band example: Income 2500000 gives 100000*0.3 + 400000*(0.25 + 0.2 +
                    ' 0.15 + 0.1 + 0.05) = 30000 + 300000 = 330000.
                    TaxCalc = (Income - Level6Income) * Level6AdultExmp + (Level6Income - Level4Income) * Level4AdultExmp + (Level4Income - Level2NewIncome) * Level2AddlNewExmp + (Level2NewIncome - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    ' Only this year branch guards the breakdown string with
                    ' blnSlabRateCalculation. The other year branches, and the arrears pass below,
                    ' write strTaxSlabRateCalcNewRegime unconditionally.
                    If blnSlabRateCalculation Then
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level2NewIncome - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level2NewIncome) & "*" & CStr(Level2AddlNewExmp * 100) & "%)+(" & CStr(Level6Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Income - Level6Income) & "*" & CStr(Level6AdultExmp * 100) & "%)"
                    End If
                ElseIf Income > Level4Income Then
                    ' Example: Income 2200000 exceeds 2000000 but not 2400000, giving 200000*0.25
                    ' + 400000*0.2 + 400000*0.15 + 400000*0.1 + 400000*0.05 = 50000 + 80000 +
                    ' 60000 + 40000 + 20000 = 250000.
                    TaxCalc = (Income - Level4Income) * Level4AdultExmp + (Level4Income - Level2NewIncome) * Level2AddlNewExmp + (Level2NewIncome - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    If blnSlabRateCalculation Then
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level2NewIncome - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level2NewIncome) & "*" & CStr(Level2AddlNewExmp * 100) & "%)+(" & CStr(Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)"
                    End If
                ElseIf Income > Level2NewIncome Then
                    TaxCalc = (Income - Level2NewIncome) * Level2AddlNewExmp + (Level2NewIncome - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    If blnSlabRateCalculation Then
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level2NewIncome - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Income - Level2NewIncome) & "*" & CStr(Level2AddlNewExmp * 100) & "%)"
                    End If
                ElseIf Income > Level1Income Then
                    TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    If blnSlabRateCalculation Then
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)]"
                    End If
                ElseIf Income > Level2Income Then
                    TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    If blnSlabRateCalculation Then
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"
                    End If
                ElseIf Income > Level3Income Then
                    ' Only the lowest taxed band applies here; Income 500000 gives 100000*0.05 =
                    ' 5000. At exactly 400000 no test matches, because every comparison is
                    ' strictly greater-than, so TaxCalc stays 0.
                    TaxCalc = (Income - Level3Income) * Level3AdultExmp
                    If blnSlabRateCalculation Then
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)"
                    End If
                End If
            ElseIf strAY >= "2025-26" Then      'Applicable from AY 2025-26
                ' Same schedule shape with five thresholds: 300000, 700000, 1000000, 1200000 and
                ' 1500000, at 5, 10, 15, 20 and 30 percent. Level4's band runs from 1200000 up to
                ' 1500000, so this schedule has no 25 percent band. Example: Income 1300000 gives
                ' 100000*0.2 + 200000*0.15 + 300000*0.1 + 400000*0.05 = 20000 + 30000 + 30000 +
                ' 20000 = 100000.
                Level3Income = 300000
                Level3AdultExmp = 0.05

                Level2Income = 700000
                Level2AdultExmp = 0.1

                Level1Income = 1000000
                Level1AdultExmp = 0.15

                Dim Level4Income As Double = 1200000
                Dim Level4AdultExmp As Double = 0.2

                Dim Level6Income As Double = 1500000
                Dim Level6AdultExmp As Double = 0.3

                If Income > Level6Income Then
                    ' Top band example: Income 1600000 gives 100000*0.3 + 300000*0.2 + 200000*0.15
                    ' + 300000*0.1 + 400000*0.05 = 30000 + 60000 + 30000 + 30000 + 20000 = 170000.
                    TaxCalc = (Income - Level6Income) * Level6AdultExmp + (Level6Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    ' Each parenthesised term pairs a band width with the rate TaxCalc uses for
                    ' it; for example, the Level4Income minus Level1Income width is shown at
                    ' Level1AdultExmp. A rate or threshold change must therefore be made in both
                    ' the sum and the string.
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level6Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Income - Level6Income) & "*" & CStr(Level6AdultExmp * 100) & "%)"
                ElseIf Income > Level4Income Then
                    TaxCalc = (Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)"
                ElseIf Income > Level1Income Then
                    TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)]"
                ElseIf Income > Level2Income Then
                    TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"
                ElseIf Income > Level3Income Then
                    TaxCalc = (Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)"
                End If
            ElseIf strAY >= "2024-25" Then      'Applicable from AY 2024-25
                ' Thresholds are 300000, 600000, 900000, 1200000 and 1500000, at 5, 10, 15, 20 and
                ' 30 percent. Example: Income 1000000 falls in the 900000-to-1200000 band, giving
                ' 100000*0.15 + 300000*0.1 + 300000*0.05 = 15000 + 30000 + 15000 = 60000.
                Level3Income = 300000
                Level3AdultExmp = 0.05

                Level2Income = 600000
                Level2AdultExmp = 0.1

                Level1Income = 900000
                Level1AdultExmp = 0.15

                Dim Level4Income As Double = 1200000
                Dim Level4AdultExmp As Double = 0.2

                Dim Level6Income As Double = 1500000
                Dim Level6AdultExmp As Double = 0.3

                If Income > Level6Income Then
                    ' Top band example: Income 1700000 gives 200000*0.3 + 300000*0.2 + 300000*0.15
                    ' + 300000*0.1 + 300000*0.05 = 60000 + 60000 + 45000 + 30000 + 15000 = 210000.
                    TaxCalc = (Income - Level6Income) * Level6AdultExmp + (Level6Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level6Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Income - Level6Income) & "*" & CStr(Level6AdultExmp * 100) & "%)"
                ElseIf Income > Level4Income Then
                    TaxCalc = (Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)"
                ElseIf Income > Level1Income Then
                    TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)]"
                ElseIf Income > Level2Income Then
                    TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"
                ElseIf Income > Level3Income Then
                    TaxCalc = (Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)"
                End If
            Else
                ' Each multi-band year before "2024-25" lands here. Years up to "2020-21" never
                ' do, since their flag was cleared above by the same strAY test. The schedule has
                ' six thresholds from 250000 to 1500000 in 250000 steps, at 5 to 30 percent in
                ' 5-point steps. Example: Income 1600000 gives 100000*0.3 + 250000*(0.25 + 0.2 +
                ' 0.15 + 0.1 + 0.05) = 30000 + 187500 = 217500.
                Level3Income = 250000
                Level3AdultExmp = 0.05

                Level2Income = 500000
                Level2AdultExmp = 0.1

                Level1Income = 750000
                Level1AdultExmp = 0.15

                Dim Level4Income As Double = 1000000
                Dim Level4AdultExmp As Double = 0.2

                Dim Level5Income As Double = 1250000
                Dim Level5AdultExmp As Double = 0.25

                Dim Level6Income As Double = 1500000
                Dim Level6AdultExmp As Double = 0.3

                If Income > Level6Income Then
                    TaxCalc = (Income - Level6Income) * Level6AdultExmp + (Level6Income - Level5Income) * Level5AdultExmp + (Level5Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level5Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Level6Income - Level5Income) & "*" & CStr(Level5AdultExmp * 100) & "%)+(" & CStr(Income - Level6Income) & "*" & CStr(Level6AdultExmp * 100) & "%)"
                ElseIf Income > Level5Income Then
                    TaxCalc = (Income - Level5Income) * Level5AdultExmp + (Level5Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level5Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Income - Level5Income) & "*" & CStr(Level5AdultExmp * 100) & "%)"
                ElseIf Income > Level4Income Then
                    ' Example: Income 1100000 gives 100000*0.2 + 250000*(0.15 + 0.1 + 0.05) =
                    ' 20000 + 75000 = 95000.
                    TaxCalc = (Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)"
                ElseIf Income > Level1Income Then
                    TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)]"
                ElseIf Income > Level2Income Then
                    TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"
                ElseIf Income > Level3Income Then
                    TaxCalc = (Income - Level3Income) * Level3AdultExmp
                    strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)"
                End If
            End If
        End If

        'Applicable from AY 2021-22 onwards for arrears income salary IncomeComputation
        If frmSalary.sprArrears_Sheet1.NonEmptyRowCount > 0 Then
            ' This pass runs only when the salary form's arrears grid has at least one non-empty
            ' row, strCalAY is "2021-22" or later, and the multi-band schedule is selected. It
            ' repeats those slabs but picks them by the strCalAY parameter instead of strAY. Any
            ' value it assigns replaces the main pass's TaxCalc, so the tax then follows
            ' strCalAY's slabs.
            If strCalAY >= "2021-22" And blnNewTaxRegime = True Then
                ' These slab values duplicate those in the main multi-band branch for the same
                ' year, so a change to one year's rates has to be made in both places to keep the
                ' two passes consistent.
                If strCalAY >= "2026-27" Then
                    '2026-27 slabs.
                    Level3Income = 400000

                    Level3AdultExmp = 0.05
                    Level2Income = 800000
                    Level2AdultExmp = 0.1

                    Level1Income = 1200000
                    Level1AdultExmp = 0.15

                    Dim Level2NewIncome As Double = 1600000     'Newly Added
                    Dim Level2AddlNewExmp As Double = 0.2       'Newly Added 

                    Dim Level4Income As Double = 2000000
                    Dim Level4AdultExmp As Double = 0.25

                    Dim Level6Income As Double = 2400000
                    Dim Level6AdultExmp As Double = 0.3

                    ' Same descending-threshold order as the main pass. With strCalAY "2026-27",
                    ' Income 500000 gives 100000*0.05 = 5000. When Income is at or below the
                    ' lowest threshold, no branch assigns, so TaxCalc keeps the value from the
                    ' main pass.
                    If Income > Level6Income Then
                        TaxCalc = (Income - Level6Income) * Level6AdultExmp + (Level6Income - Level4Income) * Level4AdultExmp + (Level4Income - Level2NewIncome) * Level2AddlNewExmp + (Level2NewIncome - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level2NewIncome - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level2NewIncome) & "*" & CStr(Level2AddlNewExmp * 100) & "%)+(" & CStr(Level6Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Income - Level6Income) & "*" & CStr(Level6AdultExmp * 100) & "%)"
                    ElseIf Income > Level4Income Then
                        ' Example: Income 2100000 gives 100000*0.25 + 400000*0.2 + 400000*0.15 +
                        ' 400000*0.1 + 400000*0.05 = 25000 + 80000 + 60000 + 40000 + 20000 =
                        ' 225000.
                        TaxCalc = (Income - Level4Income) * Level4AdultExmp + (Level4Income - Level2NewIncome) * Level2AddlNewExmp + (Level2NewIncome - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level2NewIncome - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level2NewIncome) & "*" & CStr(Level2AddlNewExmp * 100) & "%)+(" & CStr(Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)"
                    ElseIf Income > Level2NewIncome Then
                        TaxCalc = (Income - Level2NewIncome) * Level2AddlNewExmp + (Level2NewIncome - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level2NewIncome - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Income - Level2NewIncome) & "*" & CStr(Level2AddlNewExmp * 100) & "%)"
                    ElseIf Income > Level1Income Then
                        TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)]"
                    ElseIf Income > Level2Income Then
                        TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"
                    ElseIf Income > Level3Income Then
                        TaxCalc = (Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)"
                    End If

                ElseIf strCalAY >= "2025-26" Then
                    '2025-26 slabs.
                    Level3Income = 300000

                    Level3AdultExmp = 0.05
                    Level2Income = 700000
                    Level2AdultExmp = 0.1

                    Level1Income = 1000000
                    Level1AdultExmp = 0.15

                    Dim Level4Income As Double = 1200000
                    Dim Level4AdultExmp As Double = 0.2

                    Dim Level6Income As Double = 1500000
                    Dim Level6AdultExmp As Double = 0.3

                    ' Example: strCalAY "2025-26" with Income 800000 exceeds 700000 but not
                    ' 1000000, giving 100000*0.1 + 400000*0.05 = 10000 + 20000 = 30000.
                    If Income > Level6Income Then
                        TaxCalc = (Income - Level6Income) * Level6AdultExmp + (Level6Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level6Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Income - Level6Income) & "*" & CStr(Level6AdultExmp * 100) & "%)"
                    ElseIf Income > Level4Income Then
                        TaxCalc = (Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)"
                    ElseIf Income > Level1Income Then
                        TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)]"
                    ElseIf Income > Level2Income Then
                        TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"
                    ElseIf Income > Level3Income Then
                        TaxCalc = (Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)"
                    End If

                ElseIf strCalAY >= "2024-25" Then
                    '2024-25 slabs.
                    Level3Income = 300000

                    Level3AdultExmp = 0.05
                    Level2Income = 600000
                    Level2AdultExmp = 0.1

                    Level1Income = 900000
                    Level1AdultExmp = 0.15

                    Dim Level4Income As Double = 1200000
                    Dim Level4AdultExmp As Double = 0.2

                    Dim Level6Income As Double = 1500000
                    Dim Level6AdultExmp As Double = 0.3

                    ' Example: strCalAY "2024-25" with Income 1600000 gives 100000*0.3 +
                    ' 300000*0.2 + 300000*0.15 + 300000*0.1 + 300000*0.05 = 30000 + 60000 + 45000
                    ' + 30000 + 15000 = 180000.
                    If Income > Level6Income Then
                        TaxCalc = (Income - Level6Income) * Level6AdultExmp + (Level6Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level6Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Income - Level6Income) & "*" & CStr(Level6AdultExmp * 100) & "%)"
                    ElseIf Income > Level4Income Then
                        TaxCalc = (Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)"
                    ElseIf Income > Level1Income Then
                        TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)]"
                    ElseIf Income > Level2Income Then
                        TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"
                    ElseIf Income > Level3Income Then
                        TaxCalc = (Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)"
                    End If
                ElseIf strCalAY <= "2023-24" Then
                    '2023-24 slabs.
                    Level3Income = 250000

                    ' The outer test already requires "2021-22" or later, so in practice this
                    ' branch covers "2021-22" to "2023-24" and uses the six-threshold schedule of
                    ' the main pass's final branch.
                    Level3AdultExmp = 0.05
                    Level2Income = 500000
                    Level2AdultExmp = 0.1

                    Level1Income = 750000
                    Level1AdultExmp = 0.15

                    Dim Level4Income As Double = 1000000
                    Dim Level4AdultExmp As Double = 0.2

                    Dim Level5Income As Double = 1250000
                    Dim Level5AdultExmp As Double = 0.25

                    Dim Level6Income As Double = 1500000
                    Dim Level6AdultExmp As Double = 0.3

                    If Income > Level6Income Then
                        TaxCalc = (Income - Level6Income) * Level6AdultExmp + (Level6Income - Level5Income) * Level5AdultExmp + (Level5Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level5Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Level6Income - Level5Income) & "*" & CStr(Level5AdultExmp * 100) & "%)+(" & CStr(Income - Level6Income) & "*" & CStr(Level6AdultExmp * 100) & "%)"
                    ElseIf Income > Level5Income Then
                        ' Example: strCalAY "2022-23" with Income 1300000 exceeds 1250000 but not
                        ' 1500000, giving 50000*0.25 + 250000*(0.2 + 0.15 + 0.1 + 0.05) = 12500 +
                        ' 125000 = 137500.
                        TaxCalc = (Income - Level5Income) * Level5AdultExmp + (Level5Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Level5Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)+(" & CStr(Income - Level5Income) & "*" & CStr(Level5AdultExmp * 100) & "%)"
                    ElseIf Income > Level4Income Then
                        TaxCalc = (Income - Level4Income) * Level4AdultExmp + (Level4Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Level4Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)+(" & CStr(Income - Level4Income) & "*" & CStr(Level4AdultExmp * 100) & "%)"
                    ElseIf Income > Level1Income Then
                        TaxCalc = (Income - Level1Income) * Level1AdultExmp + (Level1Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Level1Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)+(" & CStr(Income - Level1Income) & "*" & CStr(Level1AdultExmp * 100) & "%)]"
                    ElseIf Income > Level2Income Then
                        TaxCalc = (Income - Level2Income) * Level2AdultExmp + (Level2Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Level2Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)+(" & CStr(Income - Level2Income) & "*" & CStr(Level2AdultExmp * 100) & "%)"
                    ElseIf Income > Level3Income Then
                        TaxCalc = (Income - Level3Income) * Level3AdultExmp
                        strTaxSlabRateCalcNewRegime = "[(0-" & Level3Income.ToString & " * 0%)+(" & CStr(Income - Level3Income) & "*" & CStr(Level3AdultExmp * 100) & "%)"
                    End If
                End If
            End If
        End If
        'end of arrear income

        '------------------------------------------------------
        ' Note: In Budget 2014 presented on 10/07/2014, it was proposed that the Rebate under Section 88 will be increased from `2,000 `2,500 with effect from AY 2015-16 i.e FY 2014-15

        'REBATE SECTION 87A
        '2. Amendment in sub-section (1) of section 87A
        'In section 87A of the Income-tax Act,
        '(i) in sub-section (1),-
        '(A) the figures and words "two thousand and five hundred rupees" shall be omitted;
        '(B) for the words "an individual, being a resident", the words "individual, being a resident" shall be substituted.
        '(ii) in the proviso to sub-section (1), for the Explanation, the following Explanation shall be substituted
        '(iii) in sub-section (3), for the words and figures "assessment year 2007-08", the words and figures "assessment year 2015-16" shall be substituted.   
        '-----------------------------------------------------

        If blnRebateApplicable = True Then
            ' The flag is cleared before the rebate is applied, so the amount from the tax-detail
            ' form is subtracted on one call only. Later calls skip it until the caller sets
            ' blnRebateApplicable again. When the flag is False, nothing here runs, even if the
            ' form holds an amount.
            blnRebateApplicable = False
            Dim tmpRebateAmount As Double
            ' Val reads the leading numeric part of the text box and yields 0 for empty or
            ' non-numeric text, which the test below treats as no rebate.
            tmpRebateAmount = Val(frmTaxDetail.txtRebate88.Text)

            ' The rebate is subtracted only when both it and the computed tax are positive. The
            ' tax can be reduced to zero but is never left negative.
            If tmpRebateAmount > 0 And TaxCalc > 0 Then
                TaxCalc = TaxCalc - tmpRebateAmount
                ' Any result below 1 becomes 0. A tax of 12000 with a rebate of 12500 gives -500,
                ' stored as 0; a tax of 12000.4 with a rebate of 12000 leaves 0.4, also stored as
                ' 0.
                If TaxCalc < 1 Then
                    TaxCalc = 0
                End If
            End If
        End If

        CalcIndividualTax = Math.Round(TaxCalc)

        Return TaxCalc

    End Function

End Module
