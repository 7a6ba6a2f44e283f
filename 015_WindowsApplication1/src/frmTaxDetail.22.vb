' Builds the agricultural-income tax working for the current assessee and assessment year, once as
' rows in the report table and once as rows of a Word table. Both methods take the regular income
' from form fields and pick an exemption limit from the slab table, gender, age category,
' residency and regime. They then call CalcIndividualTax twice: once on regular plus agricultural
' income, and once on the exemption limit plus agricultural income. They share form-level state
' such as strAY, dblAgri, dblIncome and dtTaxSlabAndRate, and leave their results in dblRerularTax
' and dblAgriTax. The report version clears and rewrites section 11 rows, while the Word version
' only fills the table held by clsSTIncWord.
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.DrawingSpace
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports System.Web
Imports System.IO.Directory
Imports System.Globalization.NumberStyles
Imports System.Security.Cryptography
Imports System.Security
Imports PrideTor
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.Odbc
Imports ElvaTec

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the section 11 agricultural-income working to strReportTable for the current assessee
    ''' and year. No rows are written when agricultural income is at most 5000 or the status is not
    ''' Individual, HUF or Artificial Juridical Person.
    ''' </summary>
    Private Sub STAgricultureIncome()
        Dim dblDifference As Double
        Dim dblIncomeAmtAfterExeAbat As Double
        Dim strDescAgri As String = ""
        Dim dblAgriTaxOnAgri As Double = 0
        Dim strSelectSql As String
        Dim dblExemptionLimit As Double = 0
        Dim strCatCode As String = ""
        ' Regular income is total income less the casual income typed on the form, the grid value
        ' at row 1 column 1 and dblVDA, passed through RoundNumberToNearest10.
        dblIncomeAmtAfterExeAbat = RoundNumberToNearest10(dblIncome - Val(txtCasualIncome.Text) - Val(sprTaxDetails_Sheet1.Cells(1, 1).Value) - dblVDA)
        clsSTIncome.Sec = 11
        ' Old section 11 rows for this assessee and year are removed first, so a rerun does not
        ' stack a second working on the first; they stay removed when the working is skipped
        ' below.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 11 AND AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
        RunSql(StrSql)
        ' A slab row for strAY must exist, otherwise dr(0) fails. Its Slab1Income, converted from
        ' text to Double, is the exemption limit for every case not overridden below.
        Dim dr = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        dblExemptionLimit = dr(0)("Slab1Income").ToString
        ' Reading the just-cleared rows gives an empty table with the report columns, which AddRow
        ' fills and UpdateDataSet saves with the same query.
        strSelectSql = "SELECT * FROM " & strReportTable & " WHERE Sec = 11 AND AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "'"
        clsSTIncome.dtReport.Clear()
        clsSTIncome.dtReport = GetTable(strSelectSql)

        ' Holds the limit taken before the senior-category override; only non-residents are shown
        ' and taxed on this value.
        Dim lngExmplatAgri As Long
        ' The working only applies above 5000 of agricultural income, so inside this block every
        ' IIf(dblAgri > 5000, ...) adds the full dblAgri.
        If dblAgri > 5000 Then
            ' AY strings compare character by character, which orders the fixed YYYY-YY format by
            ' year, e.g. "2025-26" >= "2024-25" is True. From 2024-25 the grid value at row 4
            ' column 1 replaces the income worked out above.
            If strAY >= "2024-25" Then
                dblIncomeAmtAfterExeAbat = RoundNumberToNearest10(Val(sprTaxDetails_Sheet1.Cells(4, 1).Value))
            End If

            Select Case strAssesseeStatus
                Case "Individual", "HUF", "Artificial Juridical Person" 'Individual-Category, HUF
                    ' Only individuals get gender and age-category limits; HUF and Artificial
                    ' Juridical Person keep Slab1Income unless the new-regime step changes it.
                    If strAssesseeStatus = "Individual" Then
                        strCatCode = CategoryCode()
                        ' Female limits by year; for years before 2006-07 the Slab1Income default
                        ' stays.
                        If strGender = "Female" Then
                            If strAY >= "2015-16" Then
                                dblExemptionLimit = 250000
                            ElseIf strAY >= "2013-14" Then
                                dblExemptionLimit = 200000
                            ElseIf strAY >= "2010-11" Then
                                dblExemptionLimit = 190000
                            ElseIf strAY >= "2009-10" Then
                                dblExemptionLimit = 180000
                            ElseIf strAY >= "2008-09" Then
                                dblExemptionLimit = 145000
                            ElseIf strAY >= "2006-07" Then
                                dblExemptionLimit = 135000
                            End If
                        End If
                        ' Taken after the gender step but before category S or V. For example, a
                        ' female category-S individual in 2014-15 keeps 200000 here while
                        ' dblExemptionLimit becomes 250000.
                        lngExmplatAgri = dblExemptionLimit
                        ' Category V gets one flat limit for every year; category S uses its own
                        ' year table.
                        If strCatCode = "V" Then
                            dblExemptionLimit = 500000
                        ElseIf strCatCode = "S" Then
                            If strAY >= "2015-16" Then
                                dblExemptionLimit = 300000
                            ElseIf strAY = "2014-15" Then
                                dblExemptionLimit = 250000
                            ElseIf strAY >= "2012-13" Then
                                dblExemptionLimit = 250000
                            ElseIf strAY >= "2011-12" Then
                                dblExemptionLimit = 240000
                            ElseIf strAY >= "2010-11" Then
                                dblExemptionLimit = 240000
                            ElseIf strAY >= "2009-10" Then
                                dblExemptionLimit = 225000
                            ElseIf strAY >= "2008-09" Then
                                dblExemptionLimit = 195000
                            ElseIf strAY >= "2006-07" Then
                                dblExemptionLimit = 185000
                            End If
                        End If
                    End If

                    ' Under the new regime these limits replace every earlier choice. Before
                    ' 2024-25, lngExmplatAgri is not updated here, so a non-resident keeps the
                    ' value set earlier.
                    If blnNewTaxRegime Then
                        If strAY >= "2026-27" Then
                            dblExemptionLimit = 400000
                            lngExmplatAgri = dblExemptionLimit
                        ElseIf strAY >= "2024-25" Then
                            dblExemptionLimit = 300000
                            lngExmplatAgri = dblExemptionLimit
                        Else
                            dblExemptionLimit = 250000
                        End If
                    End If

                    ' Regular tax is the slab tax on regular income (less dbl115BBDAIncome) plus
                    ' agricultural income. Agricultural tax is the slab tax on the exemption limit
                    ' plus agricultural income. Both are set before the option check, so they hold
                    ' values even when no rows are written.
                    dblRerularTax = Round(CalcIndividualTax(strAY, strResStatus, (Round(dblIncomeAmtAfterExeAbat - dbl115BBDAIncome)) + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                    dblAgriTax = Round(CalcIndividualTax(strAY, strResStatus, dblExemptionLimit + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                    ' When the ShowInterestAgriWorking option exists and is not "True", the
                    ' section 11 rows are deleted again and the method leaves without saving. If
                    ' the option is absent, the working is written.
                    If dtOption.Select("KeyName = 'ShowInterestAgriWorking'").Length > 0 Then
                        If dtOption.Select("KeyName = 'ShowInterestAgriWorking'")(0)("KeyValue") = "True" Then
                        Else
                            StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 11 AND AssesseeNo = " & intAssesseeNo & " AND AY = '" & strAY & "';"
                            RunSql(StrSql)
                            Exit Sub
                        End If
                    End If
                    ' Rows go in this order: the two incomes, line a, the exemption limit, line b
                    ' and line c; the remaining AddRow columns stay blank.
                    clsSTIncome.AddRow("Regular Income:  ", Round(dblIncomeAmtAfterExeAbat - dbl115BBDAIncome), "", "", "", "", "", "")
                    clsSTIncome.AddRow("Agriculture Income:   ", dblAgri, "", "", "", "", "", "")
                    strDescAgri = "a. Tax on (" & dblIncomeAmtAfterExeAbat - dbl115BBDAIncome & " + " & dblAgri & ")"
                    ' Line a repeats the regular-tax call, so the figure shown matches
                    ' dblRerularTax.
                    dblAgriTaxOnAgri = Round(CalcIndividualTax(strAY, strResStatus, (Round(dblIncomeAmtAfterExeAbat - dbl115BBDAIncome)) + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                    dblDifference = dblAgriTaxOnAgri
                    clsSTIncome.AddRow(strDescAgri, dblAgriTaxOnAgri, "", "", "", "", "", "")

                    strDescAgri = ""

                    ' Non-residents are shown and taxed on lngExmplatAgri, everyone else on
                    ' dblExemptionLimit; either result replaces the dblAgriTax computed above.
                    If strResStatus = "Non-Resident" Then
                        clsSTIncome.AddRow("Exemption Limit:   ", lngExmplatAgri, "", "", "", "", "", "")
                        strDescAgri = "b. Tax on (" & lngExmplatAgri & " + " & dblAgri & ")"
                        dblAgriTaxOnAgri = Round(CalcIndividualTax(strAY, strResStatus, lngExmplatAgri + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                        dblAgriTax = dblAgriTaxOnAgri
                    Else
                        clsSTIncome.AddRow("Exemption Limit:   ", dblExemptionLimit, "", "", "", "", "", "")
                        strDescAgri = "b. Tax on (" & dblExemptionLimit & " + " & dblAgri & ")"
                        dblAgriTaxOnAgri = Round(CalcIndividualTax(strAY, strResStatus, dblExemptionLimit + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                        dblAgriTax = dblAgriTaxOnAgri
                    End If
                    clsSTIncome.AddRow(strDescAgri, dblAgriTaxOnAgri, "", "", "", "", "", "")

                    ' Line c shows the shared dblRegularTax field, rounded in place.
                    dblRegularTax = Round(dblRegularTax)
                    clsSTIncome.AddRow("c. Tax Payable (a - b):", dblRegularTax, "", "", "", "", "", "")
            End Select
            ' Reached for every status that gets past the option check; for statuses outside the
            ' Select Case the table is still empty, so section 11 is left with no rows.
            UpdateDataSet(strSelectSql, clsSTIncome.dtReport)
        End If
    End Sub

    ''' <summary>
    ''' Writes the same agricultural-income working as STAgricultureIncome into
    ''' clsSTIncWord.tableAgriculture for the Word output. It uses the same limits and tax calls but
    ''' does not touch the database or check the ShowInterestAgriWorking option.
    ''' </summary>
    Public Sub STIWordAgricultureIncome(ByRef tableAgriculture As Object)
        Dim dblDifference As Double
        Dim dblIncomeAmtAfterExeAbat As Double
        Dim strDescAgri As String = ""
        Dim dblAgriTaxOnAgri As Double = 0
        Dim strSelectSql As String
        Dim dblExemptionLimit As Double = 0
        Dim strCatCode As String = ""
        dblIncomeAmtAfterExeAbat = RoundNumberToNearest10(dblIncome - Val(txtCasualIncome.Text) - Val(sprTaxDetails_Sheet1.Cells(1, 1).Value) - dblVDA)
        clsSTIncome.Sec = 11

        ' As in the report version, a slab row for strAY must exist, and its Slab1Income is the
        ' default limit.
        Dim dr = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        dblExemptionLimit = dr(0)("Slab1Income").ToString

        Dim lngExmplatAgri As Long
        If dblAgri > 5000 Then
            ' From 2024-25 the grid value at row 4 column 1 becomes the regular income, so both
            ' outputs start from the same figure.
            If strAY >= "2024-25" Then
                dblIncomeAmtAfterExeAbat = RoundNumberToNearest10(Val(sprTaxDetails_Sheet1.Cells(4, 1).Value))
            End If

            Select Case strAssesseeStatus
                Case "Individual", "HUF", "Artificial Juridical Person" 'Individual-Category, HUF
                    If strAssesseeStatus = "Individual" Then
                        strCatCode = CategoryCode()
                        If strGender = "Female" Then
                            ' The same female, category S and category V year tables as the report
                            ' version, so both outputs agree for the same inputs.
                            If strAY >= "2015-16" Then
                                dblExemptionLimit = 250000
                            ElseIf strAY >= "2013-14" Then
                                dblExemptionLimit = 200000
                            ElseIf strAY >= "2010-11" Then
                                dblExemptionLimit = 190000
                            ElseIf strAY >= "2009-10" Then
                                dblExemptionLimit = 180000
                            ElseIf strAY >= "2008-09" Then
                                dblExemptionLimit = 145000
                            ElseIf strAY >= "2006-07" Then
                                dblExemptionLimit = 135000
                            End If
                        End If
                        lngExmplatAgri = dblExemptionLimit
                        If strCatCode = "V" Then
                            dblExemptionLimit = 500000
                        ElseIf strCatCode = "S" Then
                            If strAY >= "2015-16" Then
                                dblExemptionLimit = 300000
                            ElseIf strAY = "2014-15" Then
                                dblExemptionLimit = 250000
                            ElseIf strAY >= "2012-13" Then
                                dblExemptionLimit = 250000
                            ElseIf strAY >= "2011-12" Then
                                dblExemptionLimit = 240000
                            ElseIf strAY >= "2010-11" Then
                                dblExemptionLimit = 240000
                            ElseIf strAY >= "2009-10" Then
                                dblExemptionLimit = 225000
                            ElseIf strAY >= "2008-09" Then
                                dblExemptionLimit = 195000
                            ElseIf strAY >= "2006-07" Then
                                dblExemptionLimit = 185000
                            End If
                        End If
                    End If

                    ' New-regime limits override the individual limits here too; before 2024-25
                    ' lngExmplatAgri keeps its earlier value.
                    If blnNewTaxRegime Then
                        If strAY >= "2026-27" Then
                            dblExemptionLimit = 400000
                            lngExmplatAgri = dblExemptionLimit
                        ElseIf strAY >= "2024-25" Then
                            dblExemptionLimit = 300000
                            lngExmplatAgri = dblExemptionLimit
                        Else
                            dblExemptionLimit = 250000
                        End If
                    End If

                    ' Sets dblRerularTax and dblAgriTax as the report version does; the
                    ' non-resident branch below replaces dblAgriTax again.
                    dblRerularTax = Round(CalcIndividualTax(strAY, strResStatus, (Round(dblIncomeAmtAfterExeAbat - dbl115BBDAIncome)) + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                    dblAgriTax = Round(CalcIndividualTax(strAY, strResStatus, dblExemptionLimit + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                    ' Each AddRowWithData call passes the target table, the description and
                    ' amount, two blank texts and a run of False flags.
                    clsSTIncWord.AddRowWithData(clsSTIncWord.tableAgriculture, "Regular Income:  ", Round(dblIncomeAmtAfterExeAbat - dbl115BBDAIncome), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    clsSTIncWord.AddRowWithData(clsSTIncWord.tableAgriculture, "Agriculture Income:   ", dblAgri, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strDescAgri = "a. Tax on (" & dblIncomeAmtAfterExeAbat - dbl115BBDAIncome & " + " & dblAgri & ")"
                    dblAgriTaxOnAgri = Round(CalcIndividualTax(strAY, strResStatus, (Round(dblIncomeAmtAfterExeAbat - dbl115BBDAIncome)) + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                    dblDifference = dblAgriTaxOnAgri
                    clsSTIncWord.AddRowWithData(clsSTIncWord.tableAgriculture, strDescAgri, dblAgriTaxOnAgri, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                    strDescAgri = ""

                    ' Non-residents are shown the limit taken before the category override; others
                    ' are shown the final dblExemptionLimit.
                    If strResStatus = "Non-Resident" Then
                        clsSTIncWord.AddRowWithData(clsSTIncWord.tableAgriculture, "Exemption Limit:   ", lngExmplatAgri, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        strDescAgri = "b. Tax on (" & lngExmplatAgri & " + " & dblAgri & ")"
                        dblAgriTaxOnAgri = Round(CalcIndividualTax(strAY, strResStatus, lngExmplatAgri + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                        dblAgriTax = dblAgriTaxOnAgri
                    Else
                        clsSTIncWord.AddRowWithData(clsSTIncWord.tableAgriculture, "Exemption Limit:   ", dblExemptionLimit, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        strDescAgri = "b. Tax on (" & dblExemptionLimit & " + " & dblAgri & ")"
                        dblAgriTaxOnAgri = Round(CalcIndividualTax(strAY, strResStatus, dblExemptionLimit + Round(IIf(dblAgri > 5000, dblAgri, 0)), dr(0), strCatCode, strGender))
                        dblAgriTax = dblAgriTaxOnAgri
                    End If
                    clsSTIncWord.AddRowWithData(clsSTIncWord.tableAgriculture, strDescAgri, dblAgriTaxOnAgri, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    dblRegularTax = Round(dblRegularTax)
                    ' Line c shows the shared dblRegularTax field after rounding, matching the
                    ' report version.
                    clsSTIncWord.AddRowWithData(clsSTIncWord.tableAgriculture, "c. Tax Payable (a - b):", dblRegularTax, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End Select
        Else
            ' With agricultural income of 5000 or less, the table's first row is removed and no
            ' working rows are added.
            clsSTIncWord.tableAgriculture.Rows.RemoveAt(0)
        End If
    End Sub

End Class
