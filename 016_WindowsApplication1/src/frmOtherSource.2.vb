' Works out interest-based deductions and interest figures for an assessee's other-source income
' from the form's spreadsheet grids. One routine totals deposit interest from the other-income and
' minor-income sheets, caps it, and rewrites the matching 80TTA or 80TTB row in the Deduction
' table. Two helpers total amounts from the minor-income sheet, and two routines fill interest
' columns on the KVP sheet and then re-total column 8 of every row into txtKVP. The grids, the
' assessment-year and residency fields, and the tax-regime flags are shared form state.
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only for the five exact item texts listed; any other spelling, including
    ''' different case, gives False.
    ''' </summary>
    Private Function Eligible80TTB(ByVal strItem As String) As Boolean
        Eligible80TTB = False
        Select Case strItem
            Case "Bank Saving A/c Interest", "Bank FDR Interest", "Interest on Fixed(Term) Deposites"
                Eligible80TTB = True
            Case "Post Office Interest", "Interest from Cooperative Society"
                Eligible80TTB = True
        End Select
    End Function
    ''' <summary>
    ''' Rebuilds the single 80TTA or 80TTB deduction row for this assessee and year from the
    ''' interest rows in both sheets.
    ''' </summary>
    Private Sub CalcOthIncEligibleFor80TTA()
100:     On Error GoTo PROC_ERR

        Dim dblNJTotal As Double
        Dim dblTot As Double
        Dim dblTotal As Double, dblMinorInterest As Double
        dblTot = 0
        dblNJTotal = 0
        dblTotal = 0
        dblMinorInterest = 0

102:     For i As Short = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1

            '+++++ changes in case of seminar 17-18
104:         If strAY >= "2019-20" And labSeniorCitizen.Contains("Senior Citizen") And (strResStatus = "Resident" Or strResStatus = "R-NOR") And Eligible80TTB(sprOthIncome_Sheet1.Cells(i, 0).Text) Then
                ' Rows qualifying for the senior branch go to dblTot; otherwise only savings and
                ' post office rows add to dblNJTotal. The year test compares text, so it relies on
                ' strAY keeping the "yyyy-yy" form.
                dblTot = dblTot + Val(sprOthIncome_Sheet1.Cells(i, 5).Value)

            Else
                '+++++ changes in case of seminar 17-18
106:             If sprOthIncome_Sheet1.Cells(i, 0).Text = "Bank Saving A/c Interest" Or sprOthIncome_Sheet1.Cells(i, 0).Text = "Post Office Interest" And sprOthIncome_Sheet1.Cells(i, 6).Text <> "True" Then
108:                 dblNJTotal = dblNJTotal + Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                End If
            End If

        Next

109:     For i As Short = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
110:         dblMinorInterest = dblMinorInterest + Val(sprMinorIncome_Sheet1.Cells(i, 6).Value)
111:     Next

112:     dblTotal = dblTot + dblMinorInterest
113:     dblNJTotal = dblNJTotal + dblMinorInterest


        ' The claimed amount can't exceed the sum of the two taxable income totals.
        If Val(txtOthIncTotalTaxableIncome.Text) + Val(txtOthPerTaxableIncomeTotal.Text) < dblTotal Then
            dblTotal = Val(txtOthIncTotalTaxableIncome.Text) + Val(txtOthPerTaxableIncomeTotal.Text)
        End If
        '+++++ changes in case of seminar 17-18
        If strAY >= "2019-20" And labSeniorCitizen.Contains("Senior Citizen") And (strResStatus = "Resident" Or strResStatus = "R-NOR") Then
            ' Caps the senior-citizen claim at 50000, while the later insert keeps the uncapped
            ' dblNJTotal as the gross amount.
            dblTotal = IIf(dblTotal > 50000, 50000, dblTotal)

            If dblTotal > 0 Then
                '+++++ changes in case of seminar 21-22
                If blnNewTaxRegime And strAY >= "2021-22" Then
                    ' Under the new regime the row is still written, with a deductible amount of
                    ' zero.
                    dblTotal = 0
                End If

                ' Deleting both section rows before inserting keeps at most one of them per
                ' assessee and year, so rerunning the routine doesn't duplicate it.
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (Deduction='80TTB - Interest on deposites in case of senior citizen' or Deduction='80TTA - Interest on deposites in Saving account.' )"
                RunSql(StrSql)
                StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,strDeduction,dedGrossAmt,DeductibleAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & "80TTB - Interest on deposites in case of senior citizen" & "','" & "Interest on deposites in case of senior citizen" & "'," & dblNJTotal.ToString & "," & dblTotal.ToString & ")"
                RunSql(StrSql)
            Else
                ' Only the 80TTB row is removed on this path; an existing 80TTA row stays.
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and Deduction='80TTB - Interest on deposites in case of senior citizen'"
                RunSql(StrSql)
            End If
        Else
            ' Other assessees are capped at 10000; for example, 12500 of qualifying interest is
            ' claimed as 10000.
            dblTotal = IIf(dblTotal > 10000, 10000, dblTotal)
            If dblTotal > 0 Then
                'Saving and interest
                '+++++ changes in case of seminar 21-22
                If blnNewTaxRegime And strAY >= "2021-22" Then
                    dblTotal = 0
                End If
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (Deduction='80TTB - Interest on deposites in case of senior citizen' or Deduction='80TTA - Interest on deposites in Saving account.' )"
                RunSql(StrSql)
                StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,strDeduction,dedGrossAmt,DeductibleAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & "80TTA - Interest on deposites in Saving account." & "','" & "Interest on deposites in Saving account." & "'," & dblNJTotal.ToString & "," & dblTotal.ToString & ")"
                RunSql(StrSql)
            Else
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (Deduction='80TTB - Interest on deposites in case of senior citizen' or Deduction='80TTA - Interest on deposites in Saving account.' )"
                RunSql(StrSql)
            End If
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        ' Erl reports the nearest numbered label, such as 104 or 110, so the message shows roughly
        ' where the error happened.
        MsgBox(Err.Description & ", Line No.=" & Erl())
        ClsError.LogError("frmOtherSource - CalcOthIncEligibleFor80TTA()")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub
    ''' <summary>
    ''' Sums column 7 across minor rows, using dbl115BDMain for the row at intMinorNo - 1 when
    ''' blnMinor is set. If that sum is already 1000001 or more, all of dblTot is returned;
    ''' otherwise the part of the new total above 1000000 is returned. For example, 900000 plus
    ''' 200000 gives 100000.
    ''' </summary>
    Private Function Cal115BBDAExemption(ByVal dblTot As Double) As Double
        Dim dblTotOldDAExempted As Double = 0
        For i As Short = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            If blnMinor And i = intMinorNo - 1 Then
                dblTotOldDAExempted = dblTotOldDAExempted + dbl115BDMain
            Else
                dblTotOldDAExempted = dblTotOldDAExempted + Val(sprMinorIncome_Sheet1.Cells(i, 7).Value)
            End If
        Next
        If dblTotOldDAExempted < 1000001 Then
            dblTotOldDAExempted = dblTotOldDAExempted + dblTot
            If dblTotOldDAExempted > 1000001 Then
                Cal115BBDAExemption = dblTotOldDAExempted - 1000000
            Else
                Cal115BBDAExemption = 0
            End If
        Else
            Cal115BBDAExemption = dblTot
        End If
    End Function
    ''' <summary>
    ''' Returns the total, over minor rows whose column 5 holds a cell type, of each button's text
    ''' value above a 1500 allowance. The allowance is 0 under the new regime. A button showing 5000
    ''' adds 3500, and one showing 1000 adds nothing.
    ''' </summary>
    Private Function CalcMinorIncome() As Double
        Dim intRow As Integer
        Dim dblExemptDA As Double = 0
        Dim dblStandardDedn As Double = 1500
        If blnNewTaxRegime = True Then
            dblStandardDedn = 0
        End If

        For intRow = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            Dim ButtonExe As New ButtonCellType
            If Not sprMinorIncome_Sheet1.Cells(intRow, 5).CellType Is Nothing Then
                ' Assumes any cell type set in column 5 is a ButtonCellType.
                ButtonExe = sprMinorIncome_Sheet1.Cells(intRow, 5).CellType
                If Val(ButtonExe.Text) > dblStandardDedn Then
                    dblExemptDA = dblExemptDA + (Val(ButtonExe.Text) - dblStandardDedn)
                End If
            End If
        Next
        Return dblExemptDA
    End Function
    ''' <summary>
    ''' Compounds column 3 quarterly at the column 7 annual rate for the period given by the year,
    ''' month and day columns, then stores the gain in column 8.
    ''' </summary>
    Private Sub CalcFDRInterest(ByVal intRow As Integer)
        '+++++ check interest yield value in new ay
        txtKVP.Text = 0
        ' Years plus months/12 plus days/365; 1 year, 6 months and 0 days gives 1.5.
        Dim dblTime As Double = Val(sprKVP_Sheet1.Cells(intRow, 4).Value) + Val(sprKVP_Sheet1.Cells(intRow, 5).Value) / 12 + Val(sprKVP_Sheet1.Cells(intRow, 6).Value) / 365

        ' For example, 100000 at 8% for 1 year gives 100000 × 1.02^4 ≈ 108243.22, so column 8 gets
        ' about 8243.22.
        Dim subAmt As Double = Val(sprKVP_Sheet1.Cells(intRow, 3).Value) * ((1 + Val(sprKVP_Sheet1.Cells(intRow, 7).Value) / 100 / 4) ^ (4 * dblTime))

        sprKVP_Sheet1.Cells(intRow, 8).Value = subAmt - Val(sprKVP_Sheet1.Cells(intRow, 3).Value)

        ' The intRow parameter is reused as the loop counter after the edited row has been
        ' computed.
        For intRow = 0 To sprKVP_Sheet1.NonEmptyRowCount - 1
            txtKVP.Text = Val(txtKVP.Text) + Math.Round(Val(sprKVP_Sheet1.Cells(intRow, 8).Value))
        Next
    End Sub
    Private Sub CalcKVP(ByVal intRow As Integer, ByVal intCol As Integer)
        txtKVP.Text = 0
        ' The total was already cleared, so a row without a valid date leaves txtKVP at 0 until
        ' another row is recalculated.
        If Not IsDate(sprKVP_Sheet1.Cells(intRow, 2).Text) Then Exit Sub
        Dim dbl As Double = Val(sprKVP_Sheet1.Cells(intRow, 3).Value)
        Dim dtKVP As Date = DateValue(sprKVP_Sheet1.Cells(intRow, 2).Text)
        ' Measures the holding up to 31 March of strAYLeft; the literal is read in whatever date
        ' order the current culture uses.
        Dim dtdtKVPDate As Date = DateValue("31/03/" & strAYLeft)
        Dim lngmon As Integer = DateDiff(DateInterval.Month, dtKVP, dtdtKVPDate)
        Dim lngYear As Short

        ' Whole months are split into years in column 4 and leftover months in column 5; 30 months
        ' gives 2 and 6.
        sprKVP_Sheet1.Cells(intRow, 4).Text = Math.Floor(lngmon / 12)
        sprKVP_Sheet1.Cells(intRow, 5).Text = lngmon Mod 12
        '+++++ added feb
        lngmon = Int(Math.Floor(lngmon / 6))
        Dim dblInterest As Double, dbt As Double
        Dim dtKVPDate As Date
        ' When column 7 is the one being edited, the typed rate is kept; otherwise a rate is
        ' chosen from the first date band the purchase date falls in. Dates after the last band
        ' leave column 7 unchanged.
        If Not intCol = 7 Then
            dtKVPDate = sprKVP_Sheet1.Cells(intRow, 2).Text
            Select Case dtKVPDate
                '+++++ Changes in case of Seminar 15
                Case Is <= DateValue("30/11/2011")
                    Select Case lngmon
                        Case Is >= 13
                            sprKVP_Sheet1.Cells(intRow, 7).Value = 7.85
                        Case Is >= 10
                            sprKVP_Sheet1.Cells(intRow, 7).Value = 7.36

                        Case Is >= 7
                            sprKVP_Sheet1.Cells(intRow, 7).Value = 6.88
                        Case Else
                            sprKVP_Sheet1.Cells(intRow, 7).Value = 6.4
                    End Select
                    '+++++ Changes in case of Seminar 16
                Case Is <= DateValue("31/03/2016")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.46
                    Select Case lngmon
                        Case Is >= 8
                            sprKVP_Sheet1.Cells(intRow, 7).Text = 7.47
                        Case Is >= 7
                            sprKVP_Sheet1.Cells(intRow, 7).Text = 7.48
                        Case Is >= 6
                            sprKVP_Sheet1.Cells(intRow, 7).Text = 7.47

                    End Select

                Case Is <= DateValue("30/09/2016")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.73
                    If lngmon = 11 Or lngmon = 6 Or lngmon = 7 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 6.74
                    End If

                Case Is <= DateValue("31/03/2017")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.59
                    If lngmon = 6 Or lngmon = 7 Or lngmon = 11 Or lngmon = 12 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 6.6
                    End If

                Case Is <= DateValue("11/12/2019")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.59
                    If lngmon = 6 Or lngmon = 7 Or lngmon = 11 Or lngmon = 12 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 6.6
                    End If

                Case Is <= DateValue("30/06/2020")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.9

                Case Is <= DateValue("30/06/2022")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.9


            End Select
        End If

        ' Compounds the principal once per half-year at half the annual rate. For 10000 at 8% over
        ' 4 half-years this gives 10000 × 1.04^4 ≈ 11698.59, shown as 11699 in column 9.
        For lngYear = 1 To lngmon
            dbt = Val(sprKVP_Sheet1.Cells(intRow, 7).Value) / 2

            dbl = dbl * (1 + (dbt / 100)) ^ 1
        Next

        sprKVP_Sheet1.Cells(intRow, 9).Text = Math.Round(dbl)
        ' Recomputes the value two half-years earlier so column 8 holds only the last year's
        ' growth; in the example this is 10816, giving 883. With 2 half-years or fewer, the base
        ' is the principal, so column 8 gets all the growth.
        dblInterest = Val(sprKVP_Sheet1.Cells(intRow, 3).Value)
        If lngmon > 2 Then
            For lngYear = 1 To lngmon - 2
                dblInterest = dblInterest * (1 + (dbt / 100)) ^ 1
            Next
        End If


        sprKVP_Sheet1.Cells(intRow, 8).Text = Math.Round(dbl - dblInterest)

        For intRow = 0 To sprKVP_Sheet1.NonEmptyRowCount - 1
            txtKVP.Text = Val(txtKVP.Text) + Val(sprKVP_Sheet1.Cells(intRow, 8).Value)
        Next

    End Sub
End Class
