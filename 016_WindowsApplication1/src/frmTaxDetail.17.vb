' Works out interest under section 234C on shortfalls in advance-tax instalments, using the
' FarPoint Spread grid as shared working storage. Column 3 of each sheet row holds the amount paid
' for that instalment, and the code writes column 1 (required cumulative fraction), column 4
' (paid-to-tax ratio), column 5 (shortfall) and column 6 (interest). CalculateInterest234C picks
' the tax base and either the five-row schedule (rows 0-4) or the four-row schedule (rows 1-4),
' then copies the shortfall and interest outputs into the grid. It may add a capital-gains pass
' and always finishes by recomputing the summary text boxes through CalculateAdvTaxSheetTotal.
Imports FarPoint.Win.Spread

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

#Region "Interest 234C"
    ''' <summary>
    ''' Reads form-level state (strAY, strAssesseeStatus, the 44AD values, the citizen flags) and
    ''' the TDS text boxes, so these must be filled before it is called.
    ''' </summary>
    Public Sub CalculateInterest234C()
        Dim dblShort1, dblShort2, dblShort3, dblShort4, dblShort5 As Double
        Dim dbl234C1, dbl234C2, dbl234C3, dbl234C4, dbl234C5 As Double
        Dim dblTaxAfterTDS As Double
        ' No interest applies below 10000 of tax after TDS, or for a resident senior or very
        ' senior citizen without business income; the grid and totals are then cleared and
        ' refreshed instead.
        If Val(txtTaxAftTDS.Text) < 10000 Or ((strResStatus = "Resident") And (blnSeniorCitizen = True Or blnVerySeniorCitizen = True) And blnBPIncome = False) Then
            txt234C.Text = 0
            ' Only the shortfall and interest columns are blanked, so the paid amounts in column 3
            ' and the ratios in column 4 stay as they were.
            For introw = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                sprAdvanceTax_Sheet1.Cells(introw, 5).Text = ""
                sprAdvanceTax_Sheet1.Cells(introw, 6).Text = ""
            Next
            CalculateAdvTaxSheetTotal()
            Exit Sub
        End If
        ' A plain string comparison, which orders correctly because years are written as four
        ' digits followed by a two-digit suffix; from this year on, every assessee status uses the
        ' five-instalment schedule.
        If strAY >= "2017-18" Then
            ' When total and 44AD tax differ, the base is chosen as follows: with no 44AD tax and
            ' no 44AD income it is the full total (total minus 0); with 44AD income and 44AD tax
            ' at or below 0 it is the 44AD tax; otherwise it is the total if 44AD tax is negative,
            ' else the 44AD tax.
            If (Val(txtTaxAftTDS.Text) <> Val(txtTaxAfterTDS44AD.Text)) And Val(txtTaxAftTDS.Text) > 0 Then
                If Val(txtTaxAfterTDS44AD.Text) = 0 And dbl44ADIncomeForInterest = 0 Then
                    dblTaxAfterTDS = Val(txtTaxAftTDS.Text) - Val(txtTaxAfterTDS44AD.Text)
                ElseIf Val(txtTaxAfterTDS44AD.Text) <= 0 And dbl44ADIncomeForInterest > 0 Then
                    dblTaxAfterTDS = Val(txtTaxAfterTDS44AD.Text)
                Else
                    If Val(txtTaxAfterTDS44AD.Text) < 0 Then
                        dblTaxAfterTDS = Val(txtTaxAftTDS.Text)
                    Else
                        dblTaxAfterTDS = Val(txtTaxAfterTDS44AD.Text)
                    End If
                End If
                CalculateInterest234CCompnany(Val(dblTaxAfterTDS), dblShort1, dblShort2, dblShort3, dblShort4, dblShort5, dbl234C1, dbl234C2, dbl234C3, dbl234C4, dbl234C5)
            ElseIf Val(txtTaxAftTDS.Text) = Val(txtTaxAfterTDS44AD.Text) And ((Val(txtTaxAfterTDS44AD.Text) > 0) Or dbl44ADIncomeForInterest > 0) Then
                dblTaxAfterTDS = Val(txtTaxAftTDS.Text) - Val(txtTaxAfterTDS44AD.Text)
                CalculateInterest234CCompnany(Val(dblTaxAfterTDS), dblShort1, dblShort2, dblShort3, dblShort4, dblShort5, dbl234C1, dbl234C2, dbl234C3, dbl234C4, dbl234C5)
            Else
                CalculateInterest234CCompnany(Val(txtTaxAftTDS.Text), dblShort1, dblShort2, dblShort3, dblShort4, dblShort5, dbl234C1, dbl234C2, dbl234C3, dbl234C4, dbl234C5)
            End If

            ' Output n of the five-instalment helper goes to sheet row n-1, covering rows 0 to 4.
            sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblShort1
            sprAdvanceTax_Sheet1.Cells(0, 6).Value = dbl234C1
            sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblShort2
            sprAdvanceTax_Sheet1.Cells(1, 6).Value = dbl234C2
            sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblShort3
            sprAdvanceTax_Sheet1.Cells(2, 6).Value = dbl234C3
            sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblShort4
            sprAdvanceTax_Sheet1.Cells(3, 6).Value = dbl234C4
            sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblShort5
            sprAdvanceTax_Sheet1.Cells(4, 6).Value = dbl234C5
        ElseIf strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
            CalculateInterest234CCompnany(Val(txtTaxAftTDS.Text), dblShort1, dblShort2, dblShort3, dblShort4, dblShort5, dbl234C1, dbl234C2, dbl234C3, dbl234C4, dbl234C5)
            sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblShort1
            sprAdvanceTax_Sheet1.Cells(0, 6).Value = dbl234C1
            sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblShort2
            sprAdvanceTax_Sheet1.Cells(1, 6).Value = dbl234C2
            sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblShort3
            sprAdvanceTax_Sheet1.Cells(2, 6).Value = dbl234C3
            sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblShort4
            sprAdvanceTax_Sheet1.Cells(3, 6).Value = dbl234C4
            sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblShort5
            sprAdvanceTax_Sheet1.Cells(4, 6).Value = dbl234C5
        Else
            ' For other assessees, the 44AD tax becomes the base only when it differs from the
            ' total and there is a positive 44AD tax or 44AD income.
            If Val(txtTaxAftTDS.Text) <> Val(txtTaxAfterTDS44AD.Text) And (Val(txtTaxAfterTDS44AD.Text) > 0 Or dbl44ADIncomeForInterest > 0) Then
                CalculateInterest234COtherThanComp(Val(txtTaxAfterTDS44AD.Text), dblShort1, dblShort2, dblShort3, dblShort4, dbl234C1, dbl234C2, dbl234C3, dbl234C4)
            Else
                CalculateInterest234COtherThanComp(Val(txtTaxAftTDS.Text), dblShort1, dblShort2, dblShort3, dblShort4, dbl234C1, dbl234C2, dbl234C3, dbl234C4)
            End If

            ' The four-instalment outputs are shifted down one row to rows 1 to 4, so row 0's
            ' shortfall and interest cells are not written on this path.
            sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblShort1
            sprAdvanceTax_Sheet1.Cells(1, 6).Value = dbl234C1
            sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblShort2
            sprAdvanceTax_Sheet1.Cells(2, 6).Value = dbl234C2
            sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblShort3
            sprAdvanceTax_Sheet1.Cells(3, 6).Value = dbl234C3
            sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblShort4
            sprAdvanceTax_Sheet1.Cells(4, 6).Value = dbl234C4
        End If
        ' Under MAT or AMT the capital-gains pass is skipped and the grid keeps the values just
        ' written.
        If btnMAT.Text = "MAT" Or btnMAT.Text = "AMT" Then
        Else
            If dtIncomeHead.Rows.Count > 0 Then
                ' And binds tighter than Or here, so blnAdvTaxCalc = True alone is enough to run
                ' the capital-gains pass, even when the CG flag is off.
                If dtIncomeHead.Rows(0)("CG").ToString = "1" And (Val(txtLTCG.Text) <> 0 Or Val(txtSTCG111A.Text) <> 0 Or Val(txtSTCG30.Text) <> 0 Or Val(txtSTCGNormal.Text) <> 0 Or Val(txtLTCG.Text) <> 0) Or blnAdvTaxCalc = True Then
                    CalculateInterest234CForCGGain()
                ElseIf dbl115BBDAIncome > 0 Or dblDiv2021 > 0 Then
                    CalculateInterest234CForCGGain()
                ElseIf Val(dtTaxDetails.Rows(0)("CasualIncome").ToString) > 0 And strAY >= "2022-23" Then
                    CalculateInterest234CForCGGain()
                End If
            End If
        End If
        ' Needed even though the helpers already total the sheet, because they do so before this
        ' method writes columns 5 and 6 and before the capital-gains pass.
        CalculateAdvTaxSheetTotal()
    End Sub

    ''' <summary>
    ''' Works through three cumulative instalment checkpoints at 30%, 60% and 100% of the base, plus
    ''' an optional fourth row. It returns shortfalls and interest through ByRef arguments and
    ''' writes only columns 1 and 4 itself.
    ''' </summary>
    Private Sub CalculateInterest234COtherThanComp(dblTaxAfterTDS As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double, ByRef dblShort3 As Double, ByRef dblShort4 As Double, ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double, ByRef dbl234C4 As Double)
        Dim dblInstallment As Double = 0
        ' Each checkpoint compares the running sum of column 3 (paid amounts) against its required
        ' share of the base.
        dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value)
        If dblInstallment < Math.Round(dblTaxAfterTDS * 0.3) Then
            dblShort1 = Math.Round(dblTaxAfterTDS * 0.3 - dblInstallment)
            ' Interest is charged on the shortfall rounded down to a multiple of 100, at 1% for 3
            ' months, e.g. shortfall 12345 gives 12300 × 0.03 = 369.
            dbl234C1 = (Math.Round(dblTaxAfterTDS * 0.3 - dblInstallment) - Math.Round(dblTaxAfterTDS * 0.3 - dblInstallment) Mod 100) * 0.01 * 3
        Else
            dblShort1 = 0
            dbl234C1 = 0
        End If
        ' Column 1 records the required cumulative fraction for the row, whatever the shortfall.
        sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.3
        If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
            ' Column 4 is the paid share of the base to four decimals, e.g. 45000 against 100000
            ' gives 0.45; it is set to 0 when the base is not positive, which also prevents
            ' division by zero.
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = 0
        End If

        dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value)
        If dblInstallment < Math.Round(dblTaxAfterTDS * 0.6) Then
            dblShort2 = Math.Round(dblTaxAfterTDS * 0.6 - dblInstallment)
            dbl234C2 = (Math.Round(dblTaxAfterTDS * 0.6 - dblInstallment) - Math.Round(dblTaxAfterTDS * 0.6 - dblInstallment) Mod 100) * 0.01 * 3
        Else
            dblShort2 = 0
            dbl234C2 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.6
        If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = 0
        End If

        dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value)
        ' The full-tax checkpoint charges 1% for a single month, unlike the 3% charged at the
        ' earlier checkpoints.
        If dblInstallment < Math.Round(dblTaxAfterTDS) Then
            dblShort3 = Math.Round(dblTaxAfterTDS - dblInstallment)
            dbl234C3 = (Math.Round(dblTaxAfterTDS - dblInstallment) - Math.Round(dblTaxAfterTDS - dblInstallment) Mod 100) * 0.01
        Else
            dblShort3 = 0
            dbl234C3 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1
        If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = 0
        End If

        ' The extra row is only evaluated when an amount has been paid in row 4; otherwise its
        ' outputs are forced to zero.
        If Val(sprAdvanceTax_Sheet1.Cells(4, 3).Value) > 0 Then
            dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(4, 3).Value)
            If dblInstallment < Math.Round(dblTaxAfterTDS) Then
                dblShort4 = Math.Round(dblTaxAfterTDS - dblInstallment)
                dbl234C4 = 0 'Long Term Gain interest calculated at next stage
            Else
                dblShort4 = 0
                dbl234C4 = 0
            End If
            If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
            Else
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = 0
            End If
        Else
            dblShort4 = 0
            dbl234C4 = 0
        End If
        CalculateAdvTaxSheetTotal()
    End Sub
    ''' <summary>
    ''' Five-row schedule of 15%, 45%, 75%, 100% and an optional extra row, used for companies and
    ''' for every assessee from 2017-18.
    ''' </summary>
    Private Sub CalculateInterest234CCompnany(dblTaxAfterTDS As Double, ByRef dblShort1 As Double, ByRef dblShort2 As Double, ByRef dblShort3 As Double, ByRef dblShort4 As Double, ByRef dblShort5 As Double, ByRef dbl234C1 As Double, ByRef dbl234C2 As Double, ByRef dbl234C3 As Double, ByRef dbl234C4 As Double, ByRef dbl234C5 As Double)
        Dim dblInstallment As Double = 0
        dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value)
        ' A shortfall is triggered when payment is below 12% (36% at the next checkpoint) but is
        ' measured up to 15% (45%). E.g. base 100000: paying 13000 gives no shortfall, while
        ' paying 10000 gives 15000 - 10000 = 5000 and interest 150.
        If dblInstallment < Math.Round(dblTaxAfterTDS * 0.12) Then
            dblShort1 = Math.Round(dblTaxAfterTDS * 0.15 - dblInstallment)
            dbl234C1 = (Math.Round(dblTaxAfterTDS * 0.15 - dblInstallment) - Math.Round(dblTaxAfterTDS * 0.15 - dblInstallment) Mod 100) * 0.01 * 3
        Else
            dblShort1 = 0
            dbl234C1 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(0, 1).Value = 0.15
        If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
            sprAdvanceTax_Sheet1.Cells(0, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(0, 4).Value = 0
        End If

        dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value)
        If dblInstallment < Math.Round(dblTaxAfterTDS * 0.36) Then
            dblShort2 = Math.Round(dblTaxAfterTDS * 0.45 - dblInstallment)
            dbl234C2 = (Math.Round(dblTaxAfterTDS * 0.45 - dblInstallment) - Math.Round(dblTaxAfterTDS * 0.45 - dblInstallment) Mod 100) * 0.01 * 3
        Else
            dblShort2 = 0
            dbl234C2 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(1, 1).Value = 0.45
        If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = 0
        End If

        dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value)
        If dblInstallment < Math.Round(dblTaxAfterTDS * 0.75) Then
            dblShort3 = Math.Round(dblTaxAfterTDS * 0.75 - dblInstallment)
            dbl234C3 = (Math.Round(dblTaxAfterTDS * 0.75 - dblInstallment) - Math.Round(dblTaxAfterTDS * 0.75 - dblInstallment) Mod 100) * 0.01 * 3
        Else
            dblShort3 = 0
            dbl234C3 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(2, 1).Value = 0.75
        If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = 0
        End If

        ' The cumulative sum of rows 0 to 3 is compared against the full tax.
        dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value)
        'As changes For Assessment year 2017-18 onwards, In case of an assessee other than an individual,
        'or an HUF, or a person being an AOP, or a BOI whose accounts are not required to be audited under the Income-tax Act,
        'or under any other law for the time being in force and has no income under the head “Profits and gains of Business or Profession”
        'exemption from interest under section 234C has been provided in respect of total advance incice-tax instalment on or before 15th March.
        If strAY >= "2017-18" And Val(txtTaxAftTDS.Text) > 0 And dblInstallment < Math.Round(Val(txtTaxAftTDS.Text)) Then
            ' From 2017-18 this checkpoint measures against the full tax after TDS in the text
            ' box, not the passed base, so a reduced 44AD base does not lower this shortfall.
            dblShort4 = Math.Round(Val(txtTaxAftTDS.Text) - dblInstallment)
            dbl234C4 = (Math.Round(Val(txtTaxAftTDS.Text) - dblInstallment) - Math.Round(Val(txtTaxAftTDS.Text) - dblInstallment) Mod 100) * 0.01
        ElseIf dblInstallment < Math.Round(dblTaxAfterTDS) Then
            dblShort4 = Math.Round(dblTaxAfterTDS - dblInstallment)
            dbl234C4 = (Math.Round(dblTaxAfterTDS - dblInstallment) - Math.Round(dblTaxAfterTDS - dblInstallment) Mod 100) * 0.01
        Else
            dblShort4 = 0
            dbl234C4 = 0
        End If
        sprAdvanceTax_Sheet1.Cells(3, 1).Value = 1
        If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
        Else
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = 0
        End If

        ' As in the other schedule, row 4 yields a shortfall but no interest, and only when a
        ' row-4 payment exists.
        If Val(sprAdvanceTax_Sheet1.Cells(4, 3).Value) > 0 Then
            dblInstallment = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value) + Val(sprAdvanceTax_Sheet1.Cells(4, 3).Value)
            If dblInstallment < Math.Round(dblTaxAfterTDS) Then
                dblShort5 = Math.Round(dblTaxAfterTDS - dblInstallment)
                dbl234C5 = 0
            Else
                dblShort5 = 0
                dbl234C5 = 0
            End If
            If dblTaxAfterTDS > 0 And dblInstallment >= 0 Then
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = Math.Round(dblInstallment / dblTaxAfterTDS, 4)
            Else
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = 0
            End If
        Else
            dblShort5 = 0
            dbl234C5 = 0
        End If
        ' Refreshes the totals from the grid as it stands, and column 6 here still holds the
        ' values written by the previous calculation.
        CalculateAdvTaxSheetTotal()
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds the four summary boxes from the grid, using each text box as its own accumulator
    ''' through Val. Column 3 is summed into both instalment boxes and column 6 into both interest
    ''' boxes.
    ''' </summary>
    Public Sub CalculateAdvTaxSheetTotal()
        txtAdvTotalInstall.Text = 0
        txtAdvTotalInte.Text = 0
        txt234C.Text = 0
        txtAdvTax.Text = 0
        ' Only rows up to the last non-empty one are summed, so an empty sheet leaves all four
        ' boxes at 0.
        For intRow = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtAdvTotalInstall.Text = Val(txtAdvTotalInstall.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 3).Value)
            txtAdvTax.Text = Val(txtAdvTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 3).Value)
            txtAdvTotalInte.Text = Val(txtAdvTotalInte.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 6).Value)
            txt234C.Text = Val(txt234C.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 6).Value)
        Next
    End Sub
End Class
