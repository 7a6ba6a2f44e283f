' Keeps the investment grid in step with the capital gain grid. Each edit to an investment row
' recomputes that row's eligible gain (column 6) and exemption (column 5), then re-totals column 5
' into txtTotalCGExempt. Which capital gain rows feed the sums depends on which of the
' multiple-exemption, 10% LTCG and 20% LTCG check boxes is checked and visible; with none of them,
' only the row at intAssetNo is used. InvestItemList loads the item and section drop-downs, and
' ComboCloseUp splits an "Item-Section" choice across columns 0 and 1, so the section the Change
' handler reads from column 1 comes from those lists.
Imports FarPoint.Win.Spread
Imports System.Globalization

Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 4 of the edited row is the amount invested. It serves as dblAssetCost, the cap for
    ''' every section rule below.
    ''' </summary>
    Private Sub sprInvestment_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestment.Change
        Dim dblTotCG As Double
        Dim dblTotCGTimeBar As Double
        Dim dblTotSalePriceTimeBar As Double

        Dim dblTotSalePrice As Double
        Dim dblTotExpensesTimeBar As Double

        Dim dblTotExpenses As Double
        Dim dblTotIndexCost As Double
        Dim blnTimeBar As Boolean
        Dim blnAdjustmentOnBothDate As Boolean = False
        Dim dblAssetCost As Double
        Dim dblInvest As Double
        Dim dblIndex As Double

        ' Column 5 holds the computed exemption, so an edit there skips all recomputation and only
        ' refreshes the total at the end.
        If e.Column <> 5 Then
            ' Columns 0 and 1 hold the item and its section, so changing either re-runs
            ' CheckAllowableExemption for this row before any amounts are derived.
            If e.Column = 0 Or e.Column = 1 Then
                CheckAllowableExemption(1, e.Row)
            End If
            If chkMultipalExemption.Checked = True And chkMultipalExemption.Visible = True Then
                ' Splits qualifying gains into two sets of totals by the sale date in column 9:
                ' dates on or after 23/07/2024 go to the TimeBar totals and earlier dates to the
                ' plain totals.
                For intAsset As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    ' When column 9 is not a date, blnTimeBar keeps the previous row's value
                    ' (False on the first row), so the row joins that row's set of totals.
                    If IsDate(sprCapitalGain_Sheet1.Cells(intAsset, 9).Text) Then
                        If CDate(sprCapitalGain_Sheet1.Cells(intAsset, 9).Text) >= CDate("23/07/2024") Then
                            blnTimeBar = True
                        Else
                            blnTimeBar = False
                        End If
                    End If
                    If Not IsNothing(sprCapitalGain_Sheet1.Cells(intAsset, 2).Value) Then
                        ' And binds tighter than Or, so a row whose column 27 rate is 10 qualifies
                        ' on that test alone. A 12.5 row must also be "LTCG" in column 26, have -1
                        ' in column 2 and not be a debt-oriented mutual fund unit.
                        If Val(sprCapitalGain_Sheet1.Cells(intAsset, 27).Value) = 10 Or Val(sprCapitalGain_Sheet1.Cells(intAsset, 27).Value) = 12.5 And sprCapitalGain_Sheet1.Cells(intAsset, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(intAsset, 2).Value) = -1 And sprCapitalGain_Sheet1.Cells(intAsset, 0).Text <> "Units of Debts Oriented Mutual Fund" Then
                            If blnTimeBar Then
                                dblTotCGTimeBar = dblTotCGTimeBar + Val(sprCapitalGain_Sheet1.Cells(intAsset, 21).Value)
                                dblTotSalePriceTimeBar = dblTotSalePriceTimeBar + Val(sprCapitalGain_Sheet1.Cells(intAsset, 7).Value)
                                dblTotExpensesTimeBar = dblTotExpensesTimeBar + Val(sprCapitalGain_Sheet1.Cells(intAsset, 15).Value)
                            Else
                                dblTotCG = dblTotCG + Val(sprCapitalGain_Sheet1.Cells(intAsset, 21).Value)
                                dblTotSalePrice = dblTotSalePrice + Val(sprCapitalGain_Sheet1.Cells(intAsset, 7).Value)
                                dblTotExpenses = dblTotExpenses + Val(sprCapitalGain_Sheet1.Cells(intAsset, 15).Value)
                            End If
                        End If
                    End If
                Next
                dblAssetCost = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                ' Column 11 chooses the totals for this investment row. "Adjust 54F on Both Date"
                ' uses both sets, "On or after 23rd July 2024" the later set, and any other text
                ' the earlier set. When column 11 is empty, blnTimeBar stays as the last capital
                ' gain row left it.
                If Not String.IsNullOrEmpty(sprInvestment_Sheet1.Cells(e.Row, 11).Text) Then
                    If sprInvestment_Sheet1.Cells(e.Row, 11).Text = "Adjust 54F on Both Date" Then
                        blnAdjustmentOnBothDate = True
                    ElseIf sprInvestment_Sheet1.Cells(e.Row, 11).Text = "On or after 23rd July 2024" Then
                        blnTimeBar = True
                    Else
                        blnTimeBar = False
                    End If
                End If
                ' Column 6 gets the chosen gain. Further down it also serves as the upper limit
                ' for the exemption in column 5.
                If blnAdjustmentOnBothDate = True Then
                    sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblTotCGTimeBar + dblTotCG
                ElseIf blnTimeBar Then
                    sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblTotCGTimeBar
                Else
                    sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblTotCG
                End If
                ' The label shows the same totals that fed column 6, so the user can check the 54F
                ' ratio computed below.
                If blnTimeBar = True And blnAdjustmentOnBothDate = False Then
                    lblInvestCost.Text = "Sale Price (" & dblTotSalePriceTimeBar.ToString & ")" & " Capital Gain (" & dblTotCGTimeBar.ToString & ") " & "Expenses (" & dblTotExpensesTimeBar.ToString & ")"
                ElseIf blnTimeBar = False And blnAdjustmentOnBothDate = False Then
                    lblInvestCost.Text = "Sale Price (" & dblTotSalePrice.ToString & ")" & " Capital Gain (" & dblTotCG.ToString & ") " & "Expenses (" & dblTotExpenses.ToString & ")"
                ElseIf blnAdjustmentOnBothDate = True Then
                    lblInvestCost.Text = "Sale Price (" & (dblTotSalePrice + dblTotSalePriceTimeBar).ToString & ")" & " Capital Gain (" & (dblTotCG + dblTotCGTimeBar).ToString & ") " & "Expenses (" & (dblTotExpenses + dblTotExpensesTimeBar).ToString & ")"
                Else
                    lblInvestCost.Text = "Sale Price (" & dblTotSalePrice.ToString & ")" & " Capital Gain (" & dblTotCG.ToString & ") " & "Expenses (" & dblTotExpenses.ToString & ")"
                End If
            ElseIf chkLTCG10.Checked = True And chkLTCG10.Visible = True Then
                For intAsset As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    ' The same precedence applies here. A rate of 10 qualifies alone, while a 12.5
                    ' row needs LTCG and column 2 not equal to -1, the opposite of the
                    ' multiple-exemption filter.
                    If Val(sprCapitalGain_Sheet1.Cells(intAsset, 27).Value) = 10 Or Val(sprCapitalGain_Sheet1.Cells(intAsset, 27).Value) = 12.5 And sprCapitalGain_Sheet1.Cells(intAsset, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(intAsset, 2).Value) <> -1 Then
                        dblTotCG = dblTotCG + Val(sprCapitalGain_Sheet1.Cells(intAsset, 21).Value)
                        dblTotSalePrice = dblTotSalePrice + Val(sprCapitalGain_Sheet1.Cells(intAsset, 7).Value)
                        dblTotExpenses = dblTotExpenses + Val(sprCapitalGain_Sheet1.Cells(intAsset, 15).Value)
                    End If
                Next
                dblAssetCost = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblTotCG
                lblInvestCost.Text = "Sale Price (" & dblTotSalePrice.ToString & ")" & " Capital Gain (" & dblTotCG.ToString & ") " & "Expenses (" & dblTotExpenses.ToString & ")"
            ElseIf chkLTCG20.Checked = True And chkLTCG20.Visible = True Then
                For intAsset As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                    ' This mirrors the 10% branch, but a rate of 20 is the test that qualifies on
                    ' its own.
                    If Val(sprCapitalGain_Sheet1.Cells(intAsset, 27).Value) = 20 Or Val(sprCapitalGain_Sheet1.Cells(intAsset, 27).Value) = 12.5 And sprCapitalGain_Sheet1.Cells(intAsset, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(intAsset, 2).Value) <> -1 Then
                        dblTotCG = dblTotCG + Val(sprCapitalGain_Sheet1.Cells(intAsset, 21).Value)
                        dblTotSalePrice = dblTotSalePrice + Val(sprCapitalGain_Sheet1.Cells(intAsset, 7).Value)
                        dblTotExpenses = dblTotExpenses + Val(sprCapitalGain_Sheet1.Cells(intAsset, 15).Value)
                    End If
                Next
                dblAssetCost = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblTotCG
                lblInvestCost.Text = "Sale Price (" & dblTotSalePrice.ToString & ")" & " Capital Gain (" & dblTotCG.ToString & ") " & "Expenses (" & dblTotExpenses.ToString & ")"
            Else
                ' Single-asset mode reads only the row at intAssetNo. For a button cell in column
                ' 7, the column 20 amount is added to the gain. Column 20 is also kept as
                ' dblTotIndexCost, the extra divisor in the 54F formula.
                dblTotCG = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value)
                If TypeOf sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                    dblTotCG = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value) + Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                End If
                dblTotSalePrice = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value)
                dblTotExpenses = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 15).Value)
                dblTotIndexCost = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                dblIndex = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 20).Value)
                dblAssetCost = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
                sprInvestment_Sheet1.Cells(e.Row, 6).Value = dblTotCG
                lblInvestCost.Text = "Sale Price (" & dblTotSalePrice.ToString & ")" & " Capital Gain (" & dblTotCG.ToString & ") " & "Expenses (" & dblTotExpenses.ToString & ")"
            End If
            ' The section code in column 1 selects the rule. Each rule starts from the investment
            ' (dblAssetCost) and the gain (dblTotCG) found above.
            Select Case sprInvestment_Sheet1.Cells(e.Row, 1).Text
                Case "54"
                    ' The exemption is the smaller of investment and gain. For example, an
                    ' investment of 3,000,000 against a gain of 2,000,000 gives 2,000,000.
                    dblInvest = IIf(dblAssetCost < dblTotCG, dblAssetCost, dblTotCG)


                    ' strAY is compared as a string, so "2025-26" passes by character order. HUF
                    ' passes in any year. Qualifying cases are capped at 100,000,000.
                    If (strAY >= "2024-25" And strAssesseeStatus = "Individual") Or strAssesseeStatus = "HUF" Then
                        If dblInvest > 100000000 Then
                            dblInvest = 100000000
                        End If
                        ' The sale date always comes from the intAssetNo row, even in
                        ' multiple-exemption mode. It is parsed as dd/MM/yyyy and moved back one
                        ' year, and an earlier investment date triggers a warning. Under 54 the
                        ' amount is left unchanged.
                        If IsDate(sprInvestment_Sheet1.Cells(e.Row, 2).Text) And IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                            Dim dColl As DateTime = DateTime.ParseExact(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text, "dd/MM/yyyy", CultureInfo.InvariantCulture)
                            Dim Fdate As DateTime = dColl.AddYears(-1)
                            Dim Collpr As String = Fdate.ToString("dd/MM/yyyy")
                            If CDate(sprInvestment_Sheet1.Cells(e.Row, 2).Text) < CDate(Collpr) Then
                                ShowWarningMessage("Date of Investment should not before 1 year of Sale Date")
                            End If
                        End If
                    End If
                Case "54F"
                    If chkMultipalExemption.Checked = True And chkMultipalExemption.Visible = True Then
                        If blnTimeBar = True And blnAdjustmentOnBothDate = False Then
                            ' 54F is proportional: gain divided by (sale price minus expenses),
                            ' times the investment. For example, a gain of 600,000 on a sale of
                            ' 1,000,000 with no expenses and an investment of 500,000 gives 0.6 ×
                            ' 500,000 = 300,000.
                            dblInvest = Math.Round((dblTotCGTimeBar / (dblTotSalePriceTimeBar - dblTotExpensesTimeBar)) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                        ElseIf blnAdjustmentOnBothDate = True Then
                            dblInvest = Math.Round(((dblTotCGTimeBar + dblTotCG) / (dblTotSalePriceTimeBar + dblTotSalePrice - (dblTotExpensesTimeBar + dblTotExpenses))) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                        Else
                            dblInvest = Math.Round((dblTotCG / (dblTotSalePrice - dblTotExpenses)) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                        End If
                    Else
                        ' A zero index amount is replaced by 1, which avoids dividing by zero and
                        ' reduces the formula to the plain net-sale ratio.
                        If dblTotIndexCost = 0 Then dblTotIndexCost = 1
                        dblInvest = Math.Round((dblTotCG / ((dblTotSalePrice - dblTotExpenses) * dblTotIndexCost)) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                    End If
                    ' The label shows the proportional figure before the caps that follow, so it
                    ' can exceed what is finally stored in column 5.
                    lblInvestCost.Text = lblInvestCost.Text & " 54F Exemption Amount = " & dblInvest.ToString
                    ' The first cap is the column 4 investment. The IIf below applies the same
                    ' column again through dblAssetCost.
                    If dblInvest >= Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value) Then
                        dblInvest = sprInvestment_Sheet1.Cells(e.Row, 4).Value
                    End If
                    dblInvest = IIf(dblAssetCost < dblInvest, dblAssetCost, dblInvest)
                    If (strAY >= "2024-25" And strAssesseeStatus = "Individual") Or strAssesseeStatus = "HUF" Then
                        If dblInvest > 100000000 Then
                            dblInvest = 100000000
                        End If
                        If IsDate(sprInvestment_Sheet1.Cells(e.Row, 2).Text) And IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                            Dim dColl As DateTime = DateTime.ParseExact(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text, "dd/MM/yyyy", CultureInfo.InvariantCulture)
                            Dim Fdate As DateTime = dColl.AddYears(-1)
                            Dim Collpr As String = Fdate.ToString("dd/MM/yyyy")
                            If CDate(sprInvestment_Sheet1.Cells(e.Row, 2).Text) < CDate(Collpr) Then
                                ShowWarningMessage("Date of Investment should not before 1 year of Sale Date")
                                ' Unlike section 54, a 54F investment made more than a year before
                                ' the sale zeroes the exemption instead of only warning.
                                dblInvest = 0
                            End If
                        End If
                    End If
                Case "54EC"
                    ' For 54EC the exemption is the smaller of gain and investment, limited to
                    ' 5,000,000. For example, a gain of 7,000,000 with an investment of 6,000,000
                    ' gives 6,000,000, which is cut to 5,000,000.
                    dblInvest = IIf(dblTotCG < dblAssetCost, dblTotCG, dblAssetCost)
                    If dblInvest > 5000000 Then
                        dblInvest = 5000000
                    End If

                Case Else
                    dblInvest = IIf(dblAssetCost < dblTotCG, dblAssetCost, dblTotCG)

            End Select
            ' Negative results are stored as 0 and others are rounded. If column 6 is positive and
            ' smaller, it replaces the result: 400,000 against a column 6 gain of 350,000 stores
            ' 350,000. When column 6 is zero or below, no such cap applies.
            sprInvestment_Sheet1.Cells(e.Row, 5).Value = Math.Round(IIf(dblInvest < 0, 0, dblInvest))
            If sprInvestment_Sheet1.Cells(e.Row, 6).Value > 0 Then
                If dblInvest > sprInvestment_Sheet1.Cells(e.Row, 6).Value Then
                    sprInvestment_Sheet1.Cells(e.Row, 5).Value = Val(sprInvestment_Sheet1.Cells(e.Row, 6).Value)
                End If
            End If

        End If
        ' The total is rebuilt from scratch on every change, including edits to column 5. It
        ' covers rows up to NonEmptyRowCount.
        txtTotalCGExempt.Text = 0
        For intItem As Short = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(intItem, 5).Value)
        Next


    End Sub

    Private Sub sprInvestment_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp
        If e.Column = 0 Then
            ' List items have the form "Name-Section". The section goes to column 1, the name
            ' stays in column 0, and two Tabs move past the now-filled section column. Items
            ' without a dash, such as "Capital Gain Account Scheme", get one Tab plus F4, which
            ' opens the section drop-down so the user can choose a code.
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                sprInvestment_Sheet1.Cells(e.Row, 1).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(1)
                sprInvestment_Sheet1.Cells(e.Row, 0).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(0)
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            Else
                SendKeys.Send("{Tab}")
                SendKeys.Send("{F4}")
            End If
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Capital Gain Account Scheme" Then ShowMessage("Dear User,From A.Y. 2024–25, if Amount deposited in Capital Gains Accounts Scheme before due date then it is required to fill the Date of deposit, Account No and IFS Code in the respective columns.")
        ElseIf e.Column = 1 Then
            ' Choosing a section directly in column 1 rechecks the allowable exemption for the
            ' row, as the Change handler does.
            CheckAllowableExemption(1, e.Row)
        End If
    End Sub

    ''' <summary>
    ''' The "STCG" list leaves out the 54EC bonds and the residential 54/54F items, and every other
    ''' item type gets the full list. Column 0 is editable, so typed text with no dash follows the
    ''' F4 path in ComboCloseUp.
    ''' </summary>
    Private Sub InvestItemList(ByVal strItem As String)
        Dim ctlmyList As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ctlmyList54 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim strInvestment() As String
        Dim strInvestmentSection() As String
        Select Case strItem
            Case "STCG"
                strInvestment = New String() {"Agricultural Land-54B", "Capital Gain Account Scheme", "Capital Asset Held Under Trust-11(1A)", "Eligible Issue of Equity Share Capital-54ED", "Equity Shares of an Eligible Company-54GB", "Industrial Undertaking from urban area-54G", "Industrial Undertaking from urban area to SEZ-54GA", "Industrial Undertaking-54D", "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}
                ' The section arrays are not index-aligned with the item arrays. They hold each
                ' distinct code once, for example a single "54EC" for all four bond items.
                strInvestmentSection = New String() {"54B", "11(1A)", "54ED", "54GB", "54G", "54GA", "54D", "115F", "54EE"}
            Case Else
                strInvestment = New String() {"Agricultural Land-54B", "Bonds of National Highways Authority of India-54EC", "Bonds of Rural Electrification Corporation Ltd-54EC", "Bonds of Power Finance Corporation-54EC", "Bonds of Indian Railways Finance Corporation-54EC", "Capital Gain Account Scheme", "Capi4tal Asset Held Under Trust-11(1A)", "Eligible Issue of Equity Share Capital-54ED", "Equity Shares of an Eligible Company-54GB", "Industrial Undertaking from urban area-54G", "Industrial Undertaking from urban area to SEZ-54GA", "Industrial Undertaking-54D", "Residential Property-54F", "Residential Property-54", "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}
                strInvestmentSection = New String() {"54B", "54EC", "11(1A)", "54ED", "54GB", "54G", "54GA", "54D", "54F", "54", "115F", "54EE"}
        End Select
        ' MaxDrop shows up to 20 entries at once. SingleCharacter AutoSearch jumps to an entry by
        ' its typed first letter.
        ctlmyList.Items = strInvestment
        ctlmyList.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ctlmyList.Editable = True
        ctlmyList.MaxDrop = 20
        ctlmyList.ListWidth = 0
        sprInvestment_Sheet1.Columns(0).CellType = ctlmyList

        ' Column 1 gets the bare section codes. The Change handler matches this column's text
        ' against "54", "54F" and "54EC".
        ctlmyList54.Items = strInvestmentSection
        ctlmyList54.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ctlmyList54.MaxDrop = 20
        ctlmyList54.ListWidth = 0
        sprInvestment_Sheet1.Columns(1).CellType = ctlmyList54
    End Sub
End Class
