' Works out interest-income deductions, minors' income and deposit interest for the other-sources
' form, using grid rows and the shared assessee fields strAY, strResStatus, blnNewTaxRegime and
' intAssesseeNo. CalcOthIncEligibleFor80TTA totals qualifying interest from sprOthIncome plus
' minors' interest and caps it. It then replaces the Deduction table rows for that assessee and
' year. CalcMinorIncome and Cal115BBDAExemption both read sprMinorIncome: one takes off a
' per-child exemption, the other applies a one-million threshold. CalcFDRInterest recomputes one
' deposit row and then totals every row into txtKVP.
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches the item text exactly against five labels; any other text falls to Case Else and the
    ''' function returns False.
    ''' </summary>
    Private Function Eligible80TTB(ByVal strItem As String) As Boolean
        Eligible80TTB = False

        Select Case strItem
            Case "Bank Saving A/c Interest", "Bank FDR Interest", "Interest on Fixed(Term) Deposites"
                Eligible80TTB = True
            Case "Post Office Interest"
                Eligible80TTB = True
            Case "Interest from Cooperative Society"
                Eligible80TTB = True
            Case Else
        End Select

    End Function

    Private Sub CalcOthIncEligibleFor80TTA()
        On Error GoTo ErrHandle
        Dim dblAmount As Double = 0
        Dim dblTotal As Double = 0
        Dim dblTotalAmt As Double = 0
        Dim dblMinIntAmt As Double = 0
        Dim i As Int16

        For i = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            ' strAY is compared as text, which orders correctly because years share the "YYYY-YY"
            ' form ("2021-22" >= "2019-20"). A senior resident counts every eligible row;
            ' otherwise only savings and post-office rows count, and only when column 6 is not
            ' "True".
            If strAY >= "2019-20" And labSeniorCitizen.Contains("Senior Citizen") And (strResStatus = "Resident" Or strResStatus = "R-NOR") And Eligible80TTB(sprOthIncome_Sheet1.Cells(i, 0).Text) Then
                dblTotalAmt = dblTotalAmt + Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
            Else
                If (sprOthIncome_Sheet1.Cells(i, 0).Text = "Bank Saving A/c Interest" Or sprOthIncome_Sheet1.Cells(i, 0).Text = "Post Office Interest") And sprOthIncome_Sheet1.Cells(i, 6).Text <> "True" Then
                    dblTotalAmt = dblTotalAmt + Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                End If
            End If
        Next i

        For i = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            dblMinIntAmt = dblMinIntAmt + Val(sprMinorIncome_Sheet1.Cells(i, 6).Value)
        Next i
        ' dblTotalAmt keeps the gross sum for dedGrossAmt, while dblTotal is capped below to
        ' become DeductibleAmt.
        dblTotal = dblTotalAmt + dblMinIntAmt
        dblTotalAmt = dblTotalAmt + dblMinIntAmt

        ' Caps the deduction at total taxable income: interest 60000 against taxable income 40000
        ' gives 40000.
        If Val(txtOthIncTotalTaxableIncome.Text) + Val(txtOthPerTaxableIncomeTotal.Text) < dblTotal Then
            dblTotal = Val(txtOthIncTotalTaxableIncome.Text) + Val(txtOthPerTaxableIncomeTotal.Text)
        End If
        If strAY >= "2019-20" And labSeniorCitizen.Contains("Senior Citizen") And (strResStatus = "Resident" Or strResStatus = "R-NOR") Then
            ' Senior limit: 72000 capped by income 100000 gives 40000→ stays 40000, while 72000
            ' with income 200000 becomes 50000.
            dblTotal = IIf(dblTotal > 50000, 50000, dblTotal)
            If dblTotal > 0 Then
                ' Under the new regime a row is still written, with the gross amount and zero
                ' deductible.
                If blnNewTaxRegime = True And strAY >= "2021-22" Then
                    dblTotal = 0
                End If
                ' Both deduction kinds are deleted before inserting, so at most one of the two
                ' rows exists per assessee and year.
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (Deduction='80TTB - Interest on deposites in case of senior citizen' or Deduction='80TTA - Interest on deposites in Saving account.' )"
                Connect.RunSql(StrSql)
                StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,strDeduction,dedGrossAmt,DeductibleAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','80TTB - Interest on deposites in case of senior citizen','Interest on deposites in case of senior citizen'," & dblTotalAmt.ToString & "," & dblTotal.ToString & ")"
                Connect.RunSql(StrSql)
            Else
                ' With nothing deductible, only the 80TTB row is removed here.
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and Deduction='80TTB - Interest on deposites in case of senior citizen'"
                Connect.RunSql(StrSql)
            End If
        Else
            ' Non-senior limit of 10000; for example, 14500 becomes 10000.
            dblTotal = IIf(dblTotal > 10000, 10000, dblTotal)
            If dblTotal > 0 Then
                If blnNewTaxRegime = True And strAY >= "2021-22" Then
                    dblTotal = 0
                End If
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (Deduction='80TTB - Interest on deposites in case of senior citizen' or Deduction='80TTA - Interest on deposites in Saving account.' )"
                Connect.RunSql(StrSql)
                StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,strDeduction,dedGrossAmt,DeductibleAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','80TTA - Interest on deposites in Saving account.','Interest on deposites in Saving account.'," & dblTotalAmt.ToString & "," & dblTotal.ToString & ")"
                Connect.RunSql(StrSql)
            Else
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (Deduction='80TTB - Interest on deposites in case of senior citizen' or Deduction='80TTA - Interest on deposites in Saving account.' )"
                Connect.RunSql(StrSql)
            End If
        End If

' Any error jumps to the handler, which logs, reports and exits; statements already run against
' the database stay applied.
ExitHere:
        Exit Sub
ErrHandle:
        ClsError.LogError("frmOtherSource - CalcOthIncEligibleFor80TTA()")
        ClsError.ReportErrors()
        Resume ExitHere
    End Sub
    ''' <summary>
    ''' Adds up minors' exempt amounts, using dbl115BDMain in place of row intMinorNo-1 when
    ''' blnMinor is set. Example: prior 900000 plus dblTot 200000 gives 1100000, so 100000 is
    ''' returned. If the prior sum is already at or above 1000001, dblTot comes back unchanged.
    ''' </summary>
    Private Function Cal115BBDAExemption(ByVal dblTot As Double) As Double
        Dim dblMinExemptAmt As Double = 0
        For i As Int16 = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            If blnMinor = True And i = intMinorNo - 1 Then
                dblMinExemptAmt = dblMinExemptAmt + dbl115BDMain
            Else
                dblMinExemptAmt = dblMinExemptAmt + Val(sprMinorIncome_Sheet1.Cells(i, 7).Value)
            End If
        Next i
        If dblMinExemptAmt < 1000001 Then
            dblMinExemptAmt = dblMinExemptAmt + dblTot
            If dblMinExemptAmt > 1000001 Then
                dblTot = dblMinExemptAmt - 1000000
            Else
                dblTot = 0
            End If
        End If
        Return dblTot
    End Function
    Private Function CalcMinorIncome() As Double
        Dim iRow As Integer
        Dim dblISum As Double = 0
        ' The per-child exemption becomes zero under the new regime.
        Dim dblIExempt As Double = 1500  'Rs. 1500 for each minor child
        If blnNewTaxRegime = True Then
            dblIExempt = 0
        End If
        For iRow = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            Dim btnCol As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
            ' Rows whose amount cell has no cell type are skipped; the amount is read from the
            ' button's Text, not the cell value.
            If sprMinorIncome_Sheet1.Cells(iRow, 5).CellType IsNot Nothing Then
                btnCol = sprMinorIncome_Sheet1.Cells(iRow, 5).CellType
                ' Only the excess counts: 4000 gives 2500, and 1200 adds nothing.
                If Val(btnCol.Text) > dblIExempt Then
                    dblISum = dblISum + Val(btnCol.Text) - dblIExempt
                End If
            End If
        Next iRow
        Return dblISum
    End Function
    Private Sub CalcFDRInterest(ByVal intRow As Integer)
        txtKVP.Text = 0
        ' Duration in years is years + months/12 + days/365.
        Dim dblDuration As Double = Val(sprKVP_Sheet1.Cells(intRow, 4).Value) + Val(sprKVP_Sheet1.Cells(intRow, 5).Value) / 12 + Val(sprKVP_Sheet1.Cells(intRow, 6).Value) / 365
        ' Compounds quarterly at the annual percent rate: 10000 at 8% for one year gives 10000 ×
        ' 1.02^4 ≈ 10824.32, so the interest is about 824.32.
        Dim dblKVPAmt As Double = Val(sprKVP_Sheet1.Cells(intRow, 3).Value) * (1 + (Val(sprKVP_Sheet1.Cells(intRow, 7).Value) / 100 / 4)) ^ (4 * dblDuration)
        sprKVP_Sheet1.Cells(intRow, 8).Value = dblKVPAmt - Val(sprKVP_Sheet1.Cells(intRow, 3).Value)

        ' intRow is reused as the loop variable; txtKVP was reset to 0 above so the rounded
        ' interest of all rows sums from zero.
        For intRow = 0 To sprKVP_Sheet1.NonEmptyRowCount - 1
            txtKVP.Text = Val(txtKVP.Text) + Math.Round(Val(sprKVP_Sheet1.Cells(intRow, 8).Value))
        Next intRow
    End Sub
End Class
