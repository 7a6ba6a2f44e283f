' Recomputes the allowable deduction for one row of the deduction grid and then refreshes the two
' deduction totals on the form. Column 0 of each row holds a label such as "80D - ...", column 2
' the amount claimed, column 3 the amount allowed, and column 4 a category, flag or explanation
' whose meaning depends on the section. Most sections cap column 2 against a limit chosen by the
' section code, the assessment year in BriteRexMain.strAY and, for some, the text in column 4.
' Section 80CCD(2) also queries salary tables through GetSqlvalue, and 80GG reads the loss grids
' to estimate adjusted total income. The method is meant to be called after a cell in column 2 or
' 4 changes, and it assumes the grid and the loss grids are already filled in.
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.DateAndTime
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' intRow is the grid row that changed and intCol the column that changed. Only edits to column
    ''' 2 or 4 recompute column 3 of that row, but the totals at the end are rebuilt on every call.
    ''' </summary>
    Private Sub CalTotalDeduction(ByVal intRow As Short, ByVal intCol As Short)
        Dim Sec80 As String = ""
        Dim intLimit1 As Double
        Dim intLimit2 As Double
        Dim intTI As Double
        Dim dblTotalDeduct As Double
        Dim strBasis1 As String
        Dim intEx As Double
        Dim intDeduct As Double
        Dim intCount As Short
        Dim intRowIndex As Integer
        Dim strSec80 As String
        ' Any runtime error, such as a label with no "-" making Substring get a length of -1,
        ' jumps to err_Renamed, which logs it and leaves the sub, so the totals may then not be
        ' updated.
        On Error GoTo err_Renamed

        ' The section code is the part of the label before the first "-", trimmed. For "80CCD(2) -
        ' Employer Contribution to New Pension Scheme" it is "80CCD(2)". A blank label leaves
        ' Sec80 empty, so that row falls to Case Else and column 2 is copied unchanged.
        If sprDeduction_Sheet1.Cells(intRow, 0).Text <> "" Then
            Sec80 = sprDeduction_Sheet1.Cells(intRow, 0).Text.Substring(0, sprDeduction_Sheet1.Cells(intRow, 0).Text.IndexOf("-")).Trim
        End If
        ' Assessment years are compared as strings. This orders them correctly only because every
        ' value has the same "YYYY-YY" width. When clsNewRegimeInc.ChapVIADeduction returns True,
        ' the method exits at once, so neither this row nor the two totals are recomputed here.
        If BriteRexMain.strAY >= "2021-22" And BriteRexMain.blnNewTaxRegime = True Then
            Dim NewReg As clsNewRegimeInc
            NewReg = New clsNewRegimeInc
            If NewReg.ChapVIADeduction(sprDeduction_Sheet1) = True Then
                Exit Sub
            End If
        End If
        If intCol = 2 Or intCol = 4 Then
            Select Case Sec80
                ' These four sections share a two-limit scheme: intLimit1 is the higher cap and
                ' intLimit2 the lower one, and the choice between them is made after this block.
                Case "80D", "80DD", "80U", "80CCD1B"
                    Select Case Sec80
                        Case "80D"
                            ' Case Is >= "2018-19" is tested first, so for those years no 80D
                            ' limit is assigned here. Only "2017-18" picks a limit from the
                            ' category text in column 4. Years before 2016-17 use 20000/15000.
                            Select Case BriteRexMain.strAY
                                Case Is >= "2018-19"
                                Case "2017-18"
                                    Select Case sprDeduction_Sheet1.Cells(intRow, 4).Text
                                        Case "Self (Senior citizen) and Family"
                                            intLimit1 = 30000
                                        Case "Parents"
                                            intLimit1 = 25000
                                        Case "Parents (Senior citizen)"
                                            intLimit1 = 30000
                                        Case "Self and Family including Parents"
                                            intLimit1 = 50000
                                        Case "Self and Family including Senior Citizen Parents"
                                            intLimit1 = 55000
                                        Case "Self (Senior Citizen) and Family including Senior Citizen Parents"
                                            intLimit1 = 60000
                                        Case Else
                                            intLimit1 = 25000
                                    End Select
                                Case "2016-17"
                                    intLimit1 = 30000
                                    intLimit2 = 25000
                                Case Else
                                    intLimit1 = 20000
                                    intLimit2 = 15000
                            End Select
                        Case "80DD"
                            If BriteRexMain.strAY < "2016-17" Then
                                intLimit1 = 100000
                                intLimit2 = 50000
                            Else
                                intLimit1 = 125000
                                intLimit2 = 75000
                            End If
                        Case "80U"
                            If BriteRexMain.strAY < "2016-17" Then
                                intLimit1 = 100000
                                intLimit2 = 50000
                            Else
                                intLimit1 = 125000
                                intLimit2 = 75000
                            End If
                        Case "80CCD1B"
                            intLimit1 = 50000
                            intLimit2 = 50000
                    End Select

                    ' From 2017-18 the 80D cap is the single intLimit1 chosen from the category.
                    ' For example, in 2017-18 with "Parents" the limit is 25000, so a claim of
                    ' 32000 becomes 25000 in column 3.
                    If BriteRexMain.strAY >= "2017-18" And Sec80 = "80D" Then
                        If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > intLimit1 Then
                            sprDeduction_Sheet1.Cells(intRow, 3).Value = intLimit1
                        Else
                            sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                        End If
                    Else
                        ' In every other case, the text "True" in column 4 selects the higher
                        ' limit. For 80DD from 2016-17 on, a claim of 100000 with column 4 not
                        ' "True" is capped at 75000, and with "True" it stays 100000 because it is
                        ' under 125000.
                        If sprDeduction_Sheet1.Cells(intRow, 4).Text = "True" Then
                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > intLimit1 Then
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = intLimit1
                            Else
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                            End If
                        Else
                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > intLimit2 Then
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = intLimit2
                            Else
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                            End If
                        End If
                    End If

                ' For employer pension contributions, the cap is a percentage of a salary base.
                ' That base is kept in the Tag of the column-2 cell, so later edits of this row
                ' reuse it without querying again.
                Case "80CCD(2)" 'Employer contribution to Pension scheme u/s 80CCD
                    ' The salary base is refreshed only when the income-head row marks salary as
                    ' present with a 1. Otherwise the Tag keeps whatever value it already held.
                    If Val(dtIncomeHead.Rows(0).Item("Sal").ToString) = 1 Then
                        ' If SalMain has rows for this assessee and year, the base is the summed
                        ' salTotal of the basic and dearness lines in SalBasicAllowances. If not,
                        ' it comes from Sal_17desc or SalaryForm16, depending on the year.
                        StrSql = "select count(*) from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                        If Val(GetSqlvalue(StrSql, Nothing).ToString) > 0 Then
                            StrSql = "select sum(salTotal) from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (SalDetails='Basic*' or salDetails='Dearness Allowance')"
                            sprDeduction_Sheet1.Cells(intRow, 2).Tag = Val(GetSqlvalue(StrSql, Nothing).ToString)
                        Else
                            If strAY >= "2019-20" Then
                                StrSql = "select sum(AllowAmount) from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AllowDesc in ('Basic Salary','Dearness Allowance')"
                            Else
                                StrSql = "select sum(convert(Float, SalaryIncome)) from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                            End If
                            sprDeduction_Sheet1.Cells(intRow, 2).Tag = Val(GetSqlvalue(StrSql, Nothing).ToString)
                        End If
                    End If
                    ' Under the new regime from 2025-26, the cap is 14% of the salary base. For
                    ' example, with a base of 500000 the cap is 70000, so a claim of 80000 becomes
                    ' 70000 and a claim of 60000 is kept.
                    If BriteRexMain.strAY >= "2025-26" And BriteRexMain.blnNewTaxRegime = True Then
                        If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * (14 / 100) Then
                            ' From 2026-27 the 14% figure is truncated with Math.Floor; for
                            ' 2025-26 it is rounded with Math.Round. A base of 123457 gives
                            ' 17283.98, which becomes 17283 or 17284 respectively.
                            If strAY >= "2026-27" Then
                                sprDeduction_Sheet1.Cells(intRow, 3).Text = Math.Floor(Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * (14 / 100))
                            Else
                                sprDeduction_Sheet1.Cells(intRow, 3).Text = Math.Round(Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * (14 / 100))
                            End If
                        Else
                            sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                        End If
                    Else
                        ' Outside that case, from 2020-21, a True value in column 4 uses the 14%
                        ' cap. Every other case uses 10%, so a base of 500000 caps the claim at
                        ' 50000. Because the test is >=, a claim equal to the cap also writes the
                        ' computed cap.
                        If BriteRexMain.strAY >= "2020-21" And sprDeduction_Sheet1.Cells(intRow, 4).Value = True Then
                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * (14 / 100) Then
                                sprDeduction_Sheet1.Cells(intRow, 3).Text = Math.Round(Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * (14 / 100))
                            Else
                                sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                            End If
                        Else
                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * (10 / 100) Then
                                sprDeduction_Sheet1.Cells(intRow, 3).Text = Math.Round(Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * (10 / 100))
                            Else
                                sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                            End If
                        End If
                    End If

                ' For medical treatment, the cap depends on the year band and on the category text
                ' in column 4. Any text that is not listed gets the lowest limit, 40000.
                Case "80DDB"
                    Select Case strAY
                        ' From 2019-20, a senior citizen may claim up to 100000. For example, a
                        ' claim of 120000 becomes 100000, while a claim of 30000 for anyone else
                        ' is kept.
                        Case Is >= "2019-20"
                            Select Case sprDeduction_Sheet1.Cells(intRow, 4).Text
                                Case "Senior Citizen - Self or dependent"
                                    If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 100000 Then
                                        sprDeduction_Sheet1.Cells(intRow, 3).Value = 100000
                                    Else
                                        sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                                    End If
                                Case Else
                                    If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 40000 Then
                                        sprDeduction_Sheet1.Cells(intRow, 3).Value = 40000
                                    Else
                                        sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                                    End If
                            End Select
                        Case Else
                            Select Case strAY
                                ' From 2016-17 to 2018-19 there are three tiers: 80000 for super
                                ' senior, 60000 for senior and 40000 otherwise.
                                Case Is >= "2016-17"
                                    Select Case sprDeduction_Sheet1.Cells(intRow, 4).Text
                                        Case "Super Senior Citizen - Self or dependent"
                                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 80000 Then
                                                sprDeduction_Sheet1.Cells(intRow, 3).Value = 80000
                                            Else
                                                sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                                            End If
                                        Case "Senior Citizen - Self or dependent"
                                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 60000 Then
                                                sprDeduction_Sheet1.Cells(intRow, 3).Value = 60000
                                            Else
                                                sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                                            End If
                                        Case Else
                                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 40000 Then
                                                sprDeduction_Sheet1.Cells(intRow, 3).Value = 40000
                                            Else
                                                sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                                            End If
                                    End Select
                                ' Before 2016-17, a blank entry or "Self or dependent" gets 40000,
                                ' and any other text gets the 60000 limit.
                                Case Else
                                    If sprDeduction_Sheet1.Cells(intRow, 4).Text = "" Or sprDeduction_Sheet1.Cells(intRow, 4).Text = "Self or dependent" Then
                                        If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 40000 Then
                                            sprDeduction_Sheet1.Cells(intRow, 3).Value = 40000
                                        Else
                                            sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                                        End If
                                    Else
                                        If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 60000 Then
                                            sprDeduction_Sheet1.Cells(intRow, 3).Value = 60000
                                        Else
                                            sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                                        End If
                                    End If
                            End Select
                    End Select

                ' The 80EE cap is 50000 from 2017-18 and 100000 for earlier years.
                Case "80EE"
                    If BriteRexMain.strAY >= "2017-18" Then
                        If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 50000 Then
                            sprDeduction_Sheet1.Cells(intRow, 3).Value = 50000
                        Else
                            sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                        End If
                    Else
                        If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 100000 Then
                            sprDeduction_Sheet1.Cells(intRow, 3).Value = 100000D
                        Else
                            sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                        End If
                    End If

                ' 80EEA and 80EEB use a flat 150000 cap in every year.
                Case "80EEA"
                    If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 150000 Then
                        sprDeduction_Sheet1.Cells(intRow, 3).Value = 150000
                    Else
                        sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                    End If
                Case "80EEB"
                    If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 150000 Then
                        sprDeduction_Sheet1.Cells(intRow, 3).Value = 150000
                    Else
                        sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                    End If

                ' From 2017-18 the rent deduction is the least of 60000, the rent paid above 10%
                ' of adjusted total income, and 25% of that income. Earlier years use a flat 24000
                ' cap.
                Case "80GG"
                    Select Case BriteRexMain.strAY
                        Case Is >= "2017-18"
                            ' If the claim has dropped below the previously allowed amount, column
                            ' 3 is lowered first. This keeps a stale larger value from being used
                            ' before the recomputation below.
                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) < Val(sprDeduction_Sheet1.Cells(intRow, 3).Value) Then
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                            End If
                            '80GG Computation
                            'Total Income Computation
                            For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                ' Adjusted income excludes the other deductions, so column 3 of
                                ' every other row is summed. Rows with a blank label are included
                                ' as well. 80GG rows are skipped, so the row's own old amount is
                                ' not subtracted.
                                strSec80 = ""
                                If sprDeduction_Sheet1.Cells(intCount, 0).Text <> "" Then
                                    strSec80 = sprDeduction_Sheet1.Cells(intCount, 0).Text.Substring(0, sprDeduction_Sheet1.Cells(intCount, 0).Text.IndexOf("-")).Trim
                                End If
                                If strSec80 <> "80GG" Then
                                    dblTotalDeduct += Val(sprDeduction_Sheet1.Cells(intCount, 3).Value)
                                End If

                            Next
                            ' Gross total income is taken from fixed cells in column 5 of the
                            ' current-loss and previous-loss set-off grids, so this depends on
                            ' those grids keeping their row layout.
                            intTI = Val(sprCurrLosses_Sheet1.Cells(0, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(0, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(1, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(2, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(9, 5).Value)
                            intTI = intTI - dblTotalDeduct
                            ' The rent excess is worked out before intTI is clamped at zero, so a
                            ' negative adjusted income raises the excess above the rent paid.
                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > intTI * (10 / 100) Then
                                intEx = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) - intTI * (10 / 100)
                                intEx = Math.Round(intEx)
                            Else
                                intEx = 0
                            End If
                            If intTI < 0 Then
                                intTI = 0
                            End If
                            ' Example: other deductions 100000 and the grid cells summing to
                            ' 600000 give an intTI of 500000. Rent paid of 120000 gives intEx =
                            ' 120000 - 50000 = 70000, and 25% gives 125000.
                            intDeduct = Math.Round(intTI * 0.25)
                            ' The explanation is built before the caps below, so part c shows the
                            ' uncapped 25% figure, for example 125000.
                            strBasis1 = "a. 60000 (being 5000*12),b." & intEx.ToString & " (the access of actual rent paid over 10% of Adjusted Total Income (" & intTI.ToString & "), c. 25% of Adjusted Total Income " & intTI.ToString & " is " & intDeduct.ToString
                            strBasis1 = strBasis1 & ""
                            ' Continuing the example, 125000 is cut to 60000, and because 70000 is
                            ' not below 60000, intDeduct stays at 60000.
                            If intDeduct > 60000 Then
                                intDeduct = 60000
                            End If
                            If intEx < intDeduct Then
                                intDeduct = intEx
                            End If

                            ' The claim of 120000 exceeds 60000, so column 3 becomes 60000. A
                            ' claim smaller than intDeduct is kept as entered.
                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > intDeduct Then
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = intDeduct
                            Else
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                            End If

                            ' The final allowed amount is appended and the whole explanation
                            ' overwrites column 4 of the 80GG row, so column 4 holds text rather
                            ' than a category for this section.
                            strBasis1 = strBasis1 & " .Least of all (a.b,c) " & Val(sprDeduction_Sheet1.Cells(intRow, 3).Value).ToString
                            sprDeduction_Sheet1.Cells(intRow, 4).Text = strBasis1
                            strBasis1 = Nothing
                        Case Else
                            If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 24000 Then
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = 24000
                            Else
                                sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                            End If
                    End Select
                ' The 80QQB cap is 300000, and a claim equal to 300000 also takes this branch.
                Case "80QQB"
                    If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= 300000 Then
                        sprDeduction_Sheet1.Cells(intRow, 3).Text = 300000
                    Else
                        sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                    End If

                ' Half the claim is allowed, up to 25000 and rounded. A claim of 30000 gives
                ' 15000, and a claim of 60000 gives 30000, which is cut to 25000.
                Case "80CCG"
                    sprDeduction_Sheet1.Cells(intRow, 3).Value = Math.Round(IIf(Val(sprDeduction_Sheet1.Cells(intRow, 2).Value / 2) > 25000, 25000, Val(sprDeduction_Sheet1.Cells(intRow, 2).Value / 2)))
                ' For 80GGA only a message is shown when current-loss cell (2,1) is non-zero;
                ' column 3 is left as it was.
                Case "80GGA"
                    If Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) <> 0 Or Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) <> 0 Then
                        ShowMessage("This deduction is allowed to all assessees except those who have income (or loss) from business and profession.")
                    End If
                ' The 80P cap is chosen by the start of the column-4 text: 100000 for consumer
                ' cooperatives and 50000 for the "Other" option. Any other text leaves column 3
                ' unchanged.
                Case "80P"
                    If sprDeduction_Sheet1.Cells(intRow, 4).Text.StartsWith("Sec.80P(2)(c)(i)Consumer Cooperative Society ") Then
                        If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= 100000 Then
                            sprDeduction_Sheet1.Cells(intRow, 3).Text = 100000
                        Else
                            sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                        End If
                    ElseIf sprDeduction_Sheet1.Cells(intRow, 4).Text.StartsWith("Sec.80P(2)(c)(ii)Other") Then
                        If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= 50000 Then
                            sprDeduction_Sheet1.Cells(intRow, 3).Text = 50000
                        Else
                            sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                        End If
                    End If

                ' 80TTA is capped at 10000 and 80TTB at 50000. A claim of 12000 under 80TTA
                ' becomes 10000.
                Case "80TTA"
                    sprDeduction_Sheet1.Cells(intRow, 3).Value = IIf(Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 10000, 10000, Val(sprDeduction_Sheet1.Cells(intRow, 2).Value))
                Case "80TTB"
                    sprDeduction_Sheet1.Cells(intRow, 3).Value = IIf(Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 50000, 50000, Val(sprDeduction_Sheet1.Cells(intRow, 2).Value))
                ' Sections with no rule here, including a blank label, allow the full claimed
                ' amount.
                Case Else
                    sprDeduction_Sheet1.Cells(intRow, 3).Value = sprDeduction_Sheet1.Cells(intRow, 2).Value
            End Select
        End If
        ' Both totals are rebuilt from scratch on each call by summing column 3 over the non-empty
        ' rows.
        txtDeductibleAmtTotal.Text = 0
        txtNewTaxRegime.Text = 0
        For intRowIndex = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(intRowIndex, 3).Value)
            ' Only the listed labels count toward the new-regime total, and the text must match
            ' exactly. Because And binds tighter than Or, the 80CCH(2) label is added in any
            ' assessment year, while the other three are added only from 2021-22.
            If BriteRexMain.strAY >= "2021-22" And (sprDeduction_Sheet1.Cells(intRowIndex, 0).Text = "80CCD(2) - Employer Contribution to New Pension Scheme" Or sprDeduction_Sheet1.Cells(intRowIndex, 0).Text = "80LA(1A) - Certain Income Of International Financial Services Centre" Or sprDeduction_Sheet1.Cells(intRowIndex, 0).Text = "80JJAA - Deduction for additional wages") Or sprDeduction_Sheet1.Cells(intRowIndex, 0).Text = "80CCH(2)-Deduction pertaining to contribution by the Central Government" Then
                txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprDeduction_Sheet1.Cells(intRowIndex, 3).Value)
            End If

        Next
Exit_Renamed:
        Exit Sub
' The error is logged with this method's name and reported, then control resumes at Exit_Renamed,
' so the form stays open.
err_Renamed:
        ClsError.LogError("frmDeduction - CalTotalDeduction()")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub
End Class
