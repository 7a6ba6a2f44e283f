' Calculates capital gains exemptions on the capital gain form, working between two spreadsheet
' grids. When a cell in the investment grid changes, the handler takes the gain amounts from the
' capital gain grid. It works on a single asset row or on a sum of qualifying rows, depending on
' which checkbox is active. It then sets the exemption for that investment row according to the
' section code in column 1, and refreshes the form's exemption total. A combo close-up handler
' splits a chosen "description-section" entry into columns 0 and 1. InvestItemList sets which
' investment types those two columns offer.
Imports System.Globalization
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 4 of the investment row is the amount invested, column 5 receives the exemption, and
    ''' column 6 receives the capital gain available for exemption. The handler reads module-level
    ''' state: intAssetNo (the current asset row), strAY and strAssesseeStatus.
    ''' </summary>
    Private Sub sprInvestment_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestment.Change

        ' The dblStcg totals come from capital gain column 7, which the label calls the sale
        ' price. The dblSaleStcg totals come from column 21, shown as the capital gain, and the
        ' dblExpenses totals come from column 15.
        Dim dblStcg As Double, dblSaleStcg As Double, dblExpenses As Double, dblInvest As Double,
            dblSaleLTCG As Double, dblExpensesLtcg As Double, dblExemption As Double
        Dim bolMflStcgGreater23jul24 As Boolean = False

        ' The 23Jul24 accumulators collect the qualifying rows whose sale date in column 9 is on
        ' or after 23/07/2024. The plain accumulators collect the earlier rows.
        Dim bolMflLtcgGreater23jul24 As Boolean = False, dblDebtMflStcg23Jul24 As Double = 0,
            dblDebtMflSaleStcg23Jul24 As Double = 0, dblDebtMflExpenses23Jul24 As Double = 0

        ' Column 5 is the exemption cell this handler writes itself. An edit there skips the
        ' recalculation and only refreshes the total at the end.
        If e.Column <> 5 Then
            If e.Column = 0 Or e.Column = 1 Then
                ' The exemption check is rerun only when the investment type (column 0) or section
                ' code (column 1) changes.
                CheckAllowableExemption(1, e.Row)
            End If

            If chkMultipalExemption.Checked = True And chkMultipalExemption.Visible = True Then
                ' The multiple-exemption mode sums every qualifying row of the capital gain grid,
                ' rather than using only the row at intAssetNo.
                For i As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                        If CDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) >= CDate("23/07/2024") Then
                            bolMflStcgGreater23jul24 = True
                        Else
                            bolMflStcgGreater23jul24 = False
                        End If
                    End If

                    If Not IsNothing(sprCapitalGain_Sheet1.Cells(i, 2).Value) Then
                        ' A row qualifies through its rate in column 27 (10, or 12.5 marked "LTCG"
                        ' in column 26). It also relies on the -1 flag in column 2, and its column
                        ' 0 must not be "Units of Debts Oriented Mutual Fund".
                        If Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 10 Or (Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 12.5 And
                            sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG") And Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) = -1 And
                            sprCapitalGain_Sheet1.Cells(i, 0).Text <> "Units of Debts Oriented Mutual Fund" Then
                            If bolMflStcgGreater23jul24 = True Then
                                dblDebtMflSaleStcg23Jul24 = dblDebtMflSaleStcg23Jul24 + Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                                dblDebtMflStcg23Jul24 = dblDebtMflStcg23Jul24 + Val(sprCapitalGain_Sheet1.Cells(i, 7).Value)
                                dblDebtMflExpenses23Jul24 = dblDebtMflExpenses23Jul24 + Val(sprCapitalGain_Sheet1.Cells(i, 15).Value)
                            Else
                                dblSaleStcg = dblSaleStcg + Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                                dblStcg = dblStcg + Val(sprCapitalGain_Sheet1.Cells(i, 7).Value)
                                dblExpenses = dblExpenses + Val(sprCapitalGain_Sheet1.Cells(i, 15).Value)
                            End If
                        End If
                    End If
                Next
                ' Column 11 of the investment row overrides the date flag set by the loop. With
                ' "Adjust 54F on Both Date", both date buckets are combined. When the cell is
                ' empty, the flags keep the values left by the loop above.
                dblInvest = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                If Not String.IsNullOrEmpty(sprInvestment_Sheet1.Cells(e.Row, 11).Text) Then
                    If sprInvestment_Sheet1.Cells(e.Row, 11).Text = "Adjust 54F on Both Date" Then
                        bolMflLtcgGreater23jul24 = True
                    ElseIf sprInvestment_Sheet1.Cells(e.Row, 11).Text = "On or after 23rd July 2024" Then
                        bolMflStcgGreater23jul24 = True
                    Else
                        bolMflStcgGreater23jul24 = False
                    End If
                End If

                ' Column 6 gets the gain from the chosen date bucket. For example, if the later
                ' bucket holds 40000 and the earlier one 60000, "Adjust 54F on Both Date" writes
                ' 100000.
                If bolMflLtcgGreater23jul24 = True Then
                    sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblDebtMflSaleStcg23Jul24 + dblSaleStcg
                ElseIf bolMflStcgGreater23jul24 Then
                    sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblDebtMflSaleStcg23Jul24
                Else
                    sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblSaleStcg
                End If

                ' The label shows the same bucket choice as column 6, so the user can see which
                ' sale price, gain and expenses fed the exemption.
                If bolMflStcgGreater23jul24 = True And bolMflLtcgGreater23jul24 = False Then
                    lblInvestCost.Text = "Sale Price (" & dblDebtMflStcg23Jul24.ToString & ") Capital Gain (" & dblDebtMflSaleStcg23Jul24.ToString & ") Expenses (" & dblDebtMflExpenses23Jul24.ToString & ")"
                ElseIf bolMflStcgGreater23jul24 = False And bolMflLtcgGreater23jul24 = False Then
                    lblInvestCost.Text = "Sale Price (" & dblStcg.ToString & ") Capital Gain (" & dblSaleStcg.ToString & ") Expenses (" & dblExpenses.ToString & ")"
                ElseIf bolMflLtcgGreater23jul24 = True Then
                    lblInvestCost.Text = "Sale Price (" & (dblStcg + dblDebtMflStcg23Jul24).ToString & ") Capital Gain (" & (dblSaleStcg + dblDebtMflSaleStcg23Jul24).ToString & ") Expenses (" & (dblExpenses + dblDebtMflExpenses23Jul24).ToString & ")"
                Else
                    lblInvestCost.Text = "Sale Price (" & dblStcg.ToString & ") Capital Gain (" & dblSaleStcg.ToString & ") Expenses (" & dblExpenses.ToString & ")"
                End If
            ElseIf chkLTCG10.Checked = True And chkLTCG10.Visible = True Then
                    ' The 10% mode sums rows with rate 10 (or 12.5 marked "LTCG") whose column 2
                    ' is not -1, so it takes no date split.
                    For i As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                        If Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 10 Or (Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 12.5 And
                        sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG") And Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) <> -1 Then
                            dblSaleStcg = dblSaleStcg + Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                            dblStcg = dblStcg + Val(sprCapitalGain_Sheet1.Cells(i, 7).Value)
                            dblExpenses = dblExpenses + Val(sprCapitalGain_Sheet1.Cells(i, 15).Value)
                        End If
                    Next
                    dblInvest = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                    sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblSaleStcg
                    lblInvestCost.Text = "Sale Price (" & dblStcg.ToString & ") Capital Gain (" & dblSaleStcg.ToString & ") Expenses (" & dblExpenses.ToString & ")"
            ElseIf chkLTCG20.Checked = True And chkLTCG20.Visible = True Then
                ' The 20% mode works like the 10% mode but matches a rate of 20 instead of 10.
                For i As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    If Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 20 Or (Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 12.5 And
                                sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG") And Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) <> -1 Then
                        dblSaleStcg = dblSaleStcg + Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                        dblStcg = dblStcg + Val(sprCapitalGain_Sheet1.Cells(i, 7).Value)
                        dblExpenses = dblExpenses + Val(sprCapitalGain_Sheet1.Cells(i, 15).Value)
                    End If
                Next
                dblInvest = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblSaleStcg
                lblInvestCost.Text = "Sale Price (" & dblStcg.ToString & ") Capital Gain (" & dblSaleStcg.ToString & ") Expenses (" & dblExpenses.ToString & ")"
            Else
                ' Without a summing mode, only the asset row at intAssetNo is used. When its
                ' column 7 holds a button cell, column 20 is added to the gain in column 21.
                dblSaleStcg = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value)
                If TypeOf (sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType) Is ButtonCellType Then
                    dblSaleStcg = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value) + Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                End If
                dblStcg = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value)
                dblExpenses = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 15).Value) ' Expenses
                dblSaleLTCG = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                dblExpensesLtcg = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                dblInvest = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblSaleStcg
                lblInvestCost.Text = "Sale Price (" & dblStcg.ToString & ") Capital Gain (" & dblSaleStcg.ToString & ") Expenses (" & dblExpenses.ToString & ")"
            End If

            ' Column 1 holds the section code chosen for this investment, and it decides how the
            ' exemption is bounded.
            Select Case sprInvestment_Sheet1.Cells(e.Row, 1).Text
                Case "54" '54
                    ' Section 54 takes the smaller of the investment and the gain. For example,
                    ' investing 500000 against a gain of 300000 gives 300000, and the condition
                    ' below then caps the result at 100000000.
                    dblExemption = IIf(dblInvest < dblSaleStcg, dblInvest, dblSaleStcg)
                    If strAY >= "2024-25" And strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                        If dblExemption > 100000000 Then
                            dblExemption = 100000000
                        End If

                        ' The cutoff is built by parsing the sale date as dd/MM/yyyy and going
                        ' back one year. A sale on 15/03/2025 gives 15/03/2024, so an investment
                        ' dated 10/03/2024 triggers the warning. Under 54 the exemption is left
                        ' unchanged.
                        If IsDate(sprInvestment_Sheet1.Cells(e.Row, 2).Text) And IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                            Dim dtSaleDate As Date = DateTime.ParseExact(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text, "dd/MM/yyyy", CultureInfo.InvariantCulture)
                            Dim d1Yr As Date = dtSaleDate.AddYears(-1)
                            Dim d1YrSaleDat As String = d1Yr.ToString("dd/MM/yyyy")
                            If CDate(sprInvestment_Sheet1.Cells(e.Row, 2).Text) < CDate(d1YrSaleDat) Then
                                ShowWarningMessage("Date of Investment should not before 1 year of Sale Date")
                            End If
                        End If
                    End If
                Case "54F"
                    If chkMultipalExemption.Checked = True And chkMultipalExemption.Visible = True Then
                        If bolMflStcgGreater23jul24 = True And bolMflLtcgGreater23jul24 = False Then
                            ' Section 54F scales the investment by the share of gain in the net
                            ' sale value: gain / (sale price - expenses) * investment. For
                            ' example, a gain of 200000 on a sale price of 1000000 with no
                            ' expenses, and an investment of 600000, gives 120000. The buckets
                            ' used follow the same date choice as column 6.
                            dblExemption = Math.Round((dblDebtMflSaleStcg23Jul24) / ((dblDebtMflStcg23Jul24) - (dblDebtMflExpenses23Jul24)) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                        ElseIf bolMflLtcgGreater23jul24 = True Then
                            dblExemption = Math.Round((dblDebtMflSaleStcg23Jul24 + dblSaleStcg) / (dblDebtMflStcg23Jul24 + dblStcg - (dblDebtMflExpenses23Jul24 + dblExpenses)) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                        Else
                            dblExemption = Math.Round((dblSaleStcg) / (dblStcg - dblExpenses) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                        End If
                    Else
                        ' A zero in column 20 is replaced by 1 so the multiplier in the
                        ' denominator below does not wipe out the result. With 1, the formula
                        ' reduces to the same proportion as the multiple-exemption branch.
                        If dblSaleLTCG = 0 Then dblSaleLTCG = 1
                        dblExemption = Math.Round((dblSaleStcg) / ((dblStcg - dblExpenses) * dblSaleLTCG) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                    End If
                    ' The label shows the proportional amount before it is capped by the
                    ' investment and the upper limit below.
                    lblInvestCost.Text = lblInvestCost.Text & " 54F Exemption Amount = " & dblExemption.ToString
                    ' The exemption is never allowed to exceed the amount invested in column 4.
                    If dblExemption >= Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value) Then
                        dblExemption = sprInvestment_Sheet1.Cells(e.Row, 4).Value
                    End If

                    dblExemption = IIf(dblInvest < dblExemption, dblInvest, dblExemption)

                    If strAY >= "2024-25" And strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                        If dblExemption > 100000000 Then
                            dblExemption = 100000000
                        End If

                        ' The same one-year check as section 54 is applied here, but under 54F a
                        ' too-early investment also sets the exemption to 0.
                        If IsDate(sprInvestment_Sheet1.Cells(e.Row, 2).Text) And IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                            Dim dtSaleDate As Date = DateTime.ParseExact(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text, "dd/MM/yyyy", CultureInfo.InvariantCulture)
                            Dim d1Yr As Date = dtSaleDate.AddYears(-1)
                            Dim d1YrSaleDat As String = d1Yr.ToString("dd/MM/yyyy")
                            If CDate(sprInvestment_Sheet1.Cells(e.Row, 2).Text) < CDate(d1YrSaleDat) Then
                                ShowWarningMessage("Date of Investment should not before 1 year of Sale Date")
                                dblExemption = 0
                            End If
                        End If
                    End If
                Case "54EC" '54EC
                    ' Section 54EC takes the smaller of gain and investment, capped at 5000000.
                    ' For example, a gain of 7000000 with 6000000 invested gives 5000000.
                    dblExemption = IIf(dblSaleStcg < dblInvest, dblSaleStcg, dblInvest)
                    If dblExemption > 5000000 Then
                        dblExemption = 5000000
                    End If
                Case Else
                    ' Any other section code takes the smaller of investment and gain, with no
                    ' upper cap.
                    dblExemption = IIf(dblInvest < dblSaleStcg, dblInvest, dblSaleStcg)
            End Select
            ' A negative result is stored as 0, and the value is rounded before it is written to
            ' column 5.
            sprInvestment_Sheet1.Cells(e.Row, 5).Value = Math.Round(IIf(dblExemption < 0, 0, dblExemption))
            ' When column 6 holds a positive gain, column 5 is clipped to it. For example, an
            ' exemption of 150000 against a gain of 120000 stores 120000.
            If sprInvestment_Sheet1.Cells(e.Row, 6).Value > 0 Then
                If dblExemption > sprInvestment_Sheet1.Cells(e.Row, 6).Value Then
                    sprInvestment_Sheet1.Cells(e.Row, 5).Value = Val(sprInvestment_Sheet1.Cells(e.Row, 6).Value)
                End If
            End If
        End If

        ' The total is rebuilt from scratch over every non-empty investment row, so an edit to any
        ' row, including column 5 itself, keeps the total in step.
        Me.txtTotalCGExempt.Text = 0

        For intCount As Short = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            Me.txtTotalCGExempt.Text = Val(Me.txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(intCount, 5).Value)
        Next

    End Sub
    ''' <summary>
    ''' Entries in column 0's list take the form "description-section". Picking one splits it so
    ''' that column 1 gets the section and column 0 keeps the description.
    ''' </summary>
    Private Sub sprInvestment_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp

        If e.Column = 0 Then
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                ' Column 1 is written before column 0, because column 0 still holds the full
                ' combined text until the next line overwrites it. For example, "Agricultural
                ' Land-54B" leaves "54B" in column 1 and "Agricultural Land" in column 0.
                sprInvestment_Sheet1.Cells(e.Row, 1).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(1)
                sprInvestment_Sheet1.Cells(e.Row, 0).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(0)
                ' Two Tabs move focus past the section column, which has just been filled in.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            Else
                ' An entry with no section part, such as "Capital Gain Account Scheme", moves to
                ' the next column with Tab and sends F4 so the user chooses the section there.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{F4}")
            End If


            If sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Capital Gain Account Scheme" Then
                ShowMessage("Dear User,From A.Y. 2024–25, if Amount deposited in Capital Gains Accounts Scheme before due date then it is required to fill the Date of deposit, Account No and IFS Code in the respective columns.")
            End If
        ElseIf e.Column = 1 Then
            ' Picking a section code directly in column 1 reruns the same exemption check that a
            ' change to column 0 or 1 triggers.
            CheckAllowableExemption(1, e.Row)
        End If


    End Sub

    ''' <summary>
    ''' The two combos are rebuilt on each call and assigned to whole columns, so every row of the
    ''' investment grid shares one list. "STCG" gives a shorter list without the 54, 54F and 54EC
    ''' entries, and any other value gives the full list.
    ''' </summary>
    Private Sub InvestItemList(strItem As String)
        Dim vList() As String, vValue() As String
        Dim objVARCombo As New ComboBoxCellType
        Dim objValueCombo As New ComboBoxCellType
        Select Case strItem
            Case "STCG"
                vList = New String() {"Agricultural Land-54B", "Capital Gain Account Scheme", "Capital Asset Held Under Trust-11(1A)",
                    "Eligible Issue of Equity Share Capital-54ED", "Equity Shares of an Eligible Company-54GB",
                    "Industrial Undertaking from urban area-54G",
                    "Industrial Undertaking from urban area to SEZ-54GA", "Industrial Undertaking-54D",
                    "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}
                vValue = New String() {"54B", "11(1A)", "54ED", "54GB", "54G", "54GA", "54D", "115F", "54EE"}

            Case Else
                vList = New String() {"Agricultural Land-54B", "Bonds of National Highways Authority of India-54EC", "Bonds of Rural Electrification Corporation Ltd-54EC",
                            "Bonds of Power Finance Corporation-54EC", "Bonds of Indian Railways Finance Corporation-54EC",
                            "Capital Gain Account Scheme", "Capi4tal Asset Held Under Trust-11(1A)", "Eligible Issue of Equity Share Capital-54ED", "Equity Shares of an Eligible Company-54GB",
                            "Industrial Undertaking from urban area-54G",
                            "Industrial Undertaking from urban area to SEZ-54GA", "Industrial Undertaking-54D",
                            "Residential Property-54F", "Residential Property-54",
                            "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}
                vValue = New String() {"54B", "54EC", "11(1A)", "54ED", "54GB", "54G", "54GA", "54D", "54F", "54", "115F", "54EE"}

        End Select
        objVARCombo.Items = vList
        objVARCombo.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ' Column 0 is editable, so a typed description that is not in the list can be kept. Column
        ' 1 stays limited to its codes.
        objVARCombo.Editable = True
        objVARCombo.MaxDrop = 20
        objVARCombo.ListWidth = 0
        ' The descriptions in column 0 carry their section after a hyphen, which the close-up
        ' handler relies on when it splits the choice.
        sprInvestment_Sheet1.Columns(0).CellType = objVARCombo

        objValueCombo.Items = vValue
        objValueCombo.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        objValueCombo.MaxDrop = 20
        objValueCombo.ListWidth = 0
        sprInvestment_Sheet1.Columns(1).CellType = objValueCombo
    End Sub

End Class
