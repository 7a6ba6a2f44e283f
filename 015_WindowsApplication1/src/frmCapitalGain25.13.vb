' Validates the date cells of a capital-gain grid, and stores and applies per-asset reinvestment
' exemptions for that grid. Leaving a cell recolours the date cells in columns 9 and 13. The
' investment button first replaces the current asset's CGInvestment rows with the investment
' grid's rows. It then totals gains and exempt amounts into rate-based buckets and spreads
' txtTotalCGExempt across grid rows, capped by those buckets. Form-level intAssesseeNo, strAY and
' intAssetNo select the stored rows, and intAssetNo is also the capital-gain row that takes the
' exemption first. Every changed row is recomputed through CapitalGainCalculation(row, 15), and
' the remaining handlers close popup group boxes or open the TDS form.
Imports WindowsApplication1.Connect
Imports Microsoft.VisualBasic.Information
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Boolean result of the check is discarded here, so leaving a cell only affects cell
    ''' colours. The row and column being left are passed through unchanged.
    ''' </summary>
    Private Sub sprCapitalGain_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprCapitalGain.LeaveCell
        ChkSale_PurchaseDate(e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Acts only when the column is 9 or 11 and always checks both date cells of the row. Column 9
    ''' is tested against a one-year window ending at the AY begin date, and column 13 against
    ''' column 9. Returns True when a cell was turned red. Any other column returns False and leaves
    ''' colours untouched.
    ''' </summary>
    Private Function ChkSale_PurchaseDate(intRow As Short, intCol As Short) As Boolean
        Dim datPurchaseDate As Date
        Dim datSaleDate As Date
        ' The default result is used for every column other than 9 and 11, and whenever both cells
        ' end up black.
        ChkSale_PurchaseDate = False
        Select Case intCol
            Case 9, 11

                ' Both conditions are evaluated because And does not short-circuit. If column 9
                ' holds no valid date, datPurchaseDate keeps Date's default value, which falls
                ' below the window, so the cell turns red.
                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) And sprCapitalGain_Sheet1.Cells(intRow, 9).Text <> "" Then
                    datPurchaseDate = Date.Parse(sprCapitalGain_Sheet1.Cells(intRow, 9).Text)
                    datPurchaseDate.ToString("dd/MM/yyyy")
                End If
                ' The window is one year before dtAYBeginDate up to, but not including,
                ' dtAYBeginDate. For example, if dtAYBeginDate parses as 1 April 2025, then 1
                ' April 2024 through 31 March 2025 stay black, and 1 April 2025 or 31 March 2024
                ' turn red.
                If datPurchaseDate < DateAdd(DateInterval.Year, -1, Date.Parse(dtAYBeginDate)) Or datPurchaseDate >= Date.Parse(dtAYBeginDate) Then
                    ' A row whose column 0 reads exactly "Convert to Stock in Trade" is exempt
                    ' from the window check and is always shown black.
                    If sprCapitalGain_Sheet1.Cells(intRow, 0).Text <> "Convert to Stock in Trade" Then
                        sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Red
                        ChkSale_PurchaseDate = True
                        ' Leaving the Select here skips the column 13 check entirely, so that cell
                        ' keeps whatever colour it had before.
                        Exit Select
                    Else
                        sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Black
                    End If
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Black
                End If
                ' Column 13 is parsed in the same way, and an unparsed value stays at Date's
                ' default.
                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) And sprCapitalGain_Sheet1.Cells(intRow, 13).Text <> "" Then
                    datSaleDate = Date.Parse(sprCapitalGain_Sheet1.Cells(intRow, 13).Text)
                    datSaleDate.ToString("dd/MM/yyyy")
                End If
                ' Comparing to Nothing tests for Date's default value, so both cells must have
                ' parsed. For example, column 9 = 10/05/2024 and column 13 = 15/05/2024 turns
                ' column 13 red, while equal dates leave it black.
                If datSaleDate <> Nothing And datPurchaseDate <> Nothing And datSaleDate > datPurchaseDate Then
                    sprCapitalGain_Sheet1.Cells(intRow, 13).ForeColor = Color.Red
                    ChkSale_PurchaseDate = True
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 13).ForeColor = Color.Black
                End If
        End Select
    End Function

    ''' <summary>
    ''' Text tips are allowed for every cell the grid asks about, so truncated cell text can be read
    ''' on hover.
    ''' </summary>
    Private Sub sprCapitalGain_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprCapitalGain.TextTipFetch
        e.ShowTip = True
    End Sub
    ''' <summary>
    ''' The order matters: first save the investment rows, then build the bucket totals, then
    ''' allocate the exemption, then refresh. The allocation caps depend on the totals from both
    ''' loops, so the loops must run before any column 22 value is written.
    ''' </summary>
    Private Sub btnInvestment_Click(sender As Object, e As EventArgs) Handles btnInvestment.Click
        Dim dtrNew As DataRow
        Dim dblExempt = 0.0
        Dim blnSwitchCase As Boolean = False
        Dim blnSwitchCase20 As Boolean
        Dim blnSwitchCase23 As Boolean
        ' Becomes True when any investment row's column 11 reads "Adjust 54F on Both Date". Later
        ' it selects the 54F allocation branch, unless LTCG20 is checked, which takes precedence.
        Dim blnSwitchCase54F As Boolean
        Dim intIndex As Integer

        Dim dblTotalGain As Double = 0
        ' The four bucket totals receive investment exempt amounts (column 5), grouped by the
        ' column 11 choice. They also receive capital-gain amounts (column 21), grouped by rate
        ' and by the column 2 flag. They later cap how much exemption each row may take.
        Dim dblOutSide10 As Double = 0
        Dim dblAFTER23JULY24 As Double = 0 'Adding Value in AF Variable.
        Dim dblWithin10 As Double = 0
        Dim dblBFORAF23JULY24 As Double = 0 'Adding Value in BF Variable.
        Dim dblPaidUptoJul23 As Double = 0

        'The following parts of the code are to reduce the 54F & 54EC eligible amount in the INVESTMENT sheets' adjust value.
        'It was implemented for the assetwise Investment in Reinvestment/Deposit.
        'So that capital gain may differ
        'Adding the Investment Value int sheet with assetwise.
        StrSql = "Delete from CGInvestment where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" + Replace(Replace(strAY, "\", "\\"), "'", "''") + "' and AssetNo=" + (intAssetNo + 1).ToString() + ""
        ' Deleting first makes saving idempotent, so pressing the button again replaces the
        ' asset's rows rather than duplicating them. AssetNo is stored as intAssetNo + 1, turning
        ' the zero-based grid row into a one-based number. Backslashes and single quotes in strAY
        ' are doubled inside the SQL literal.
        RunSql(StrSql)
        ' Run right after the delete, this query returns an empty table that carries the
        ' CGInvestment schema. It serves as the template for new rows and as the target that
        ' UpdateDataSet later writes back.
        StrSql = "Select * from CGInvestment where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" + Replace(Replace(strAY, "\", "\\"), "'", "''") + "' and AssetNo=" + (intAssetNo + 1).ToString() + ""
        Dim strDate As String
        Dim dt As DataTable = GetTable(StrSql)
        Dim dblRefinancedSalesIncome As Double = 0
        For intIndex = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            ' Only rows with text in column 0 are stored, but the gain, warning and column 11
            ' checks below also run for rows with an empty column 0.
            If sprInvestment_Sheet1.Cells(intIndex, 0).Text <> "" Then
                dtrNew = dt.NewRow
                dtrNew("AssesseeNo") = intAssesseeNo.ToString()
                dtrNew("AY") = strAY
                dtrNew("AssetNo") = (intAssetNo + 1).ToString()
                dtrNew("GainInvestedIn") = sprInvestment_Sheet1.Cells(intIndex, 0).Text
                dtrNew("Section") = sprInvestment_Sheet1.Cells(intIndex, 1).Text
                dtrNew("InvestmentDate") = sprInvestment_Sheet1.Cells(intIndex, 2).Text
                dtrNew("InvestmentPeriod") = sprInvestment_Sheet1.Cells(intIndex, 3).Text
                ' Val turns a blank or non-numeric cell into 0, so empty amount cells are stored
                ' as zero instead of failing.
                dtrNew("InvestmentAmount") = Val(sprInvestment_Sheet1.Cells(intIndex, 4).Value)
                dtrNew("ExemptAmount") = Val(sprInvestment_Sheet1.Cells(intIndex, 5).Value)
                dtrNew("CapitalGain") = Val(sprInvestment_Sheet1.Cells(intIndex, 6).Value)
                dtrNew("ASDepositDate") = sprInvestment_Sheet1.Cells(intIndex, 8).Text
                dtrNew("ASAccountNo") = sprInvestment_Sheet1.Cells(intIndex, 9).Text
                dtrNew("ASIFSCode") = sprInvestment_Sheet1.Cells(intIndex, 10).Text
                dtrNew("BFAF23July2024") = sprInvestment_Sheet1.Cells(intIndex, 11).Text
                ' The checkbox states are copied as "Yes"/"No" onto every saved row, so all rows
                ' of one asset carry the same flags.
                dtrNew("chkMultipalExemption") = IIf(chkMultipalExemption.Checked = True, "Yes", "No")
                dtrNew("chkLTCG20") = IIf(chkLTCG20.Checked = True, "Yes", "No")

                ' The value is read from column 9 of the asset's capital-gain row, the same cell
                ' that ChkSale_PurchaseDate checks against the AY window.
                dtrNew("SaleDate") = sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text
                dt.Rows.Add(dtrNew)
                If sprInvestment_Sheet1.Cells(intIndex, 1).Text = "54EC" Then
                    dblRefinancedSalesIncome = dblRefinancedSalesIncome + Val(sprInvestment_Sheet1.Cells(intIndex, 5).Value)
                End If
            End If
            If Val(sprInvestment_Sheet1.Cells(intIndex, 6).Value) > 0 Then
                dblTotalGain = dblTotalGain + Val(sprInvestment_Sheet1.Cells(intIndex, 6).Value)

                ' This is only a warning and processing continues. For example, column 5 = 60000
                ' and column 6 = 50000 on the first grid row shows the message for "row no. 1",
                ' because the message number is the row index plus one.
                If Val(sprInvestment_Sheet1.Cells(intIndex, 5).Value) > Val(sprInvestment_Sheet1.Cells(intIndex, 6).Value) Then
                    ShowWarningMessage("Exempt Amount should not be more than column no.G amount at row no. " & (intIndex + 1).ToString & "")
                End If
            End If
            ' Any non-empty column 11 text other than the two exact phrases falls into
            ' dblOutSide10. Matching is exact and case-sensitive, so a differently worded value
            ' also lands in that bucket.
            If Not String.IsNullOrEmpty(sprInvestment_Sheet1.Cells(intIndex, 11).Text) Then
                If sprInvestment_Sheet1.Cells(intIndex, 11).Text = "Adjust 54F on Both Date" Then
                    blnSwitchCase54F = True
                    dblPaidUptoJul23 += Val(sprInvestment_Sheet1.Cells(intIndex, 5).Value)
                ElseIf sprInvestment_Sheet1.Cells(intIndex, 11).Text = "On Or after 23rd July 2024" Then
                    blnSwitchCase23 = True
                    dblAFTER23JULY24 += Val(sprInvestment_Sheet1.Cells(intIndex, 5).Value)
                Else
                    blnSwitchCase = True
                    dblOutSide10 += Val(sprInvestment_Sheet1.Cells(intIndex, 5).Value)
                End If
            End If
        Next
        ' Writes the newly added rows back through the same select text, completing the
        ' delete-then-insert replacement.
        UpdateDataSet(StrSql, dt)

        ' The popup is hidden before the recalculation, so the user sees the capital-gain grid
        ' while cells are updated.
        grbInvestment.Visible = False
        'Calculating Sum of all types of Capital Gain across rows.
        For intIndex = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            ' Only LTCG rows with a valid column 9 date count, and column 21 is added by rate.
            ' Ticked rows (column 2 True) feed dblOutSide10 at rate 10 and dblAFTER23JULY24 at
            ' "12.5". Unticked or empty rows feed dblWithin10 at rate 20 and dblBFORAF23JULY24 at
            ' "12.5". For example, a ticked 12.5 row with gain 100000, plus an "On Or after"
            ' investment of 30000, gives dblAFTER23JULY24 = 130000.
            If IsDate(sprCapitalGain_Sheet1.Cells(intIndex, 9).Text) Then
                strDate = sprCapitalGain_Sheet1.Cells(intIndex, 9).Text
                If sprCapitalGain_Sheet1.Cells(intIndex, 26).Text = "LTCG" And sprCapitalGain_Sheet1.Cells(intIndex, 2).Value = True Then
                    If Val(sprCapitalGain_Sheet1.Cells(intIndex, 27).Value) = 10 Then
                        dblOutSide10 = dblOutSide10 + Val(sprCapitalGain_Sheet1.Cells(intIndex, 21).Value)
                    ElseIf sprCapitalGain_Sheet1.Cells(intIndex, 27).Text = "12.5" Then
                        dblAFTER23JULY24 = dblAFTER23JULY24 + Val(sprCapitalGain_Sheet1.Cells(intIndex, 21).Value)
                    End If
                ElseIf sprCapitalGain_Sheet1.Cells(intIndex, 26).Text = "LTCG" And (IsNothing(sprCapitalGain_Sheet1.Cells(intIndex, 2).Value) Or sprCapitalGain_Sheet1.Cells(intIndex, 2).Value = False) Then
                    If Val(sprCapitalGain_Sheet1.Cells(intIndex, 27).Value) = 20 Then
                        dblWithin10 = dblWithin10 + Val(sprCapitalGain_Sheet1.Cells(intIndex, 21).Value)
                    ElseIf sprCapitalGain_Sheet1.Cells(intIndex, 27).Text = "12.5" Then
                        dblBFORAF23JULY24 = dblBFORAF23JULY24 + Val(sprCapitalGain_Sheet1.Cells(intIndex, 21).Value)
                    End If
                End If
            End If
        Next
        'If capital gain of all types is greter than zero
        If Val(txtTotalCGExempt.Text) > 0 Then
            ' And if not in multiple exemtion case and not in LTCG case
            If chkMultipalExemption.Checked = False And chkLTCG10.Checked = False And chkLTCG20.Checked = False Then
                ' Without any special mode, the asset row's exemption is the smaller of its own
                ' gain and the total. For example, a gain of 80000 against a total of 50000 gives
                ' 50000.
                dblExempt = IIf(Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value) > Val(txtTotalCGExempt.Text), Val(txtTotalCGExempt.Text), Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value))
                sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = dblExempt
                ' Recalculating the row after writing column 22 keeps the row's derived values
                ' consistent with the new exemption. The green back colour marks the cell as
                ' filled from the investment popup.
                CapitalGainCalculation(intAssetNo, 15)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
            Else
                ' In LTCG20 mode, only an asset row that is a dated LTCG row whose column 2 does
                ' not evaluate to -1 is handled. If its rate is neither "12.5" nor 20, nothing is
                ' allocated, but the refresh still runs.
                If chkLTCG20.Checked = True Then
                    Dim dblExemptTemp = Val(txtTotalCGExempt.Text)
                    'LTCG 12.5% in Column SB With value greater then zero.
                    If dblExemptTemp > 0 Then
                        If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                            If sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG" And Not Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 2).Value) = -1 Then
                                If sprCapitalGain_Sheet1.Cells(intAssetNo, 27).Text = "12.5" Then
                                    If sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value > 0 Then
                                        ' Assigns the smaller of the remaining total and the
                                        ' unticked 12.5 bucket, then subtracts what was assigned.
                                        ' For example, remaining 150000 with bucket 100000 assigns
                                        ' 100000 and leaves 50000.
                                        sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(dblExemptTemp > dblBFORAF23JULY24, dblBFORAF23JULY24, dblExemptTemp)
                                        dblExemptTemp = dblExemptTemp - sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value
                                        CapitalGainCalculation(intAssetNo, 15)
                                        sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                                    End If
                                    ' Any remainder goes to the first qualifying rate-20 row with
                                    ' a positive gain, capped by dblWithin10. Exit For stops after
                                    ' that single row, so any amount still left is not placed
                                    ' anywhere. Only the asset row gets the green back colour.
                                    If dblExemptTemp > 0 Then
                                        For intIndex = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                                            If IsDate(sprCapitalGain_Sheet1.Cells(intIndex, 9).Text) Then
                                                If sprCapitalGain_Sheet1.Cells(intIndex, 26).Text = "LTCG" And Not Val(sprCapitalGain_Sheet1.Cells(intIndex, 2).Value) = -1 Then
                                                    If Val(sprCapitalGain_Sheet1.Cells(intIndex, 27).Value) = 20 Then
                                                        If sprCapitalGain_Sheet1.Cells(intIndex, 21).Value > 0 Then
                                                            sprCapitalGain_Sheet1.Cells(intIndex, 22).Value = IIf(dblExemptTemp > dblWithin10, dblWithin10, dblExemptTemp)
                                                            dblExemptTemp = dblExemptTemp - sprCapitalGain_Sheet1.Cells(intIndex, 22).Value
                                                            CapitalGainCalculation(intIndex, 15)
                                                            Exit For
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                    'if not 12.5% then check for 20%
                                ElseIf Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 27).Value) = 20 Then
                                    ' This mirrors the 12.5 path with the buckets swapped. The
                                    ' asset row is capped by dblWithin10, and the remainder goes
                                    ' to the first qualifying "12.5" row, capped by
                                    ' dblBFORAF23JULY24.
                                    If sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value > 0 Then
                                        sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(dblExemptTemp > dblWithin10, dblWithin10, dblExemptTemp)
                                        dblExemptTemp = dblExemptTemp - sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value
                                        CapitalGainCalculation(intAssetNo, 15)
                                        sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                                    End If
                                    If dblExemptTemp > 0 Then
                                        For intIndex = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                                            If IsDate(sprCapitalGain_Sheet1.Cells(intIndex, 9).Text) Then
                                                If sprCapitalGain_Sheet1.Cells(intIndex, 26).Text = "LTCG" And Not Val(sprCapitalGain_Sheet1.Cells(intIndex, 2).Value) = -1 Then
                                                    If sprCapitalGain_Sheet1.Cells(intIndex, 27).Text = "12.5" Then
                                                        If sprCapitalGain_Sheet1.Cells(intIndex, 21).Value > 0 Then
                                                            sprCapitalGain_Sheet1.Cells(intIndex, 22).Value = IIf(dblExemptTemp > dblBFORAF23JULY24, dblBFORAF23JULY24, dblExemptTemp)
                                                            dblExemptTemp = dblExemptTemp - sprCapitalGain_Sheet1.Cells(intIndex, 22).Value
                                                            CapitalGainCalculation(intIndex, 15)
                                                            Exit For
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        End If
                    End If
                ElseIf blnSwitchCase54F = True Then
                    'Calculating Capital gains exempt.
                    Dim dblExemptTemp = Val(txtTotalCGExempt.Text)
                    ' The 54F branch is reached only when LTCG20 is unchecked. It handles the
                    ' asset row only when its column 2 is True, and uses the ticked buckets
                    ' dblAFTER23JULY24 and dblOutSide10 as caps.
                    If dblExemptTemp > 0 Then
                        If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                            If sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG" And sprCapitalGain_Sheet1.Cells(intAssetNo, 2).Value = True Then
                                If sprCapitalGain_Sheet1.Cells(intAssetNo, 27).Text = "12.5" Then
                                    If sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value > 0 Then
                                        ' For example, remaining 40000 with dblAFTER23JULY24 =
                                        ' 25000 assigns 25000. The other 15000 then goes to the
                                        ' first ticked rate-10 row with a positive gain, up to
                                        ' dblOutSide10.
                                        sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(dblExemptTemp > dblAFTER23JULY24, dblAFTER23JULY24, dblExemptTemp)
                                        dblExemptTemp = dblExemptTemp - sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value
                                        CapitalGainCalculation(intAssetNo, 15)
                                        sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                                    End If
                                    If dblExemptTemp > 0 Then
                                        For intIndex = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                                            If IsDate(sprCapitalGain_Sheet1.Cells(intIndex, 9).Text) Then
                                                If sprCapitalGain_Sheet1.Cells(intIndex, 26).Text = "LTCG" And sprCapitalGain_Sheet1.Cells(intIndex, 2).Value = True Then
                                                    If Val(sprCapitalGain_Sheet1.Cells(intIndex, 27).Value) = 10 Then
                                                        If sprCapitalGain_Sheet1.Cells(intIndex, 21).Value > 0 Then
                                                            sprCapitalGain_Sheet1.Cells(intIndex, 22).Value = IIf(dblExemptTemp > dblOutSide10, dblOutSide10, dblExemptTemp)
                                                            dblExemptTemp = dblExemptTemp - sprCapitalGain_Sheet1.Cells(intIndex, 22).Value
                                                            CapitalGainCalculation(intIndex, 15)
                                                            Exit For
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                    'if not 12.5% then check for 10
                                ElseIf Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 27).Value) = 10 Then
                                    If sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value > 0 Then
                                        ' For a rate-10 asset row, the cap is dblOutSide10. Any
                                        ' remainder goes to the first ticked "12.5" row with a
                                        ' positive gain, capped by dblAFTER23JULY24, and again
                                        ' only one extra row receives it.
                                        sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(dblExemptTemp > dblOutSide10, dblOutSide10, dblExemptTemp)
                                        dblExemptTemp = dblExemptTemp - sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value
                                        CapitalGainCalculation(intAssetNo, 15)
                                        sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                                    End If
                                    If dblExemptTemp > 0 Then
                                        For intIndex = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                                            If IsDate(sprCapitalGain_Sheet1.Cells(intIndex, 9).Text) Then
                                                If sprCapitalGain_Sheet1.Cells(intIndex, 26).Text = "LTCG" And sprCapitalGain_Sheet1.Cells(intIndex, 2).Value = True Then
                                                    If sprCapitalGain_Sheet1.Cells(intIndex, 27).Text = "12.5" Then
                                                        If sprCapitalGain_Sheet1.Cells(intIndex, 21).Value > 0 Then
                                                            sprCapitalGain_Sheet1.Cells(intIndex, 22).Value = IIf(dblExemptTemp > dblAFTER23JULY24, dblAFTER23JULY24, dblExemptTemp)
                                                            dblExemptTemp = dblExemptTemp - sprCapitalGain_Sheet1.Cells(intIndex, 22).Value
                                                            CapitalGainCalculation(intIndex, 15)
                                                            Exit For
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' This branch covers the multiple-exemption and LTCG10 modes when no 54F row
                    ' exists. The asset row takes the smaller of the total and the first
                    ' investment row's column 6. For example, a total of 70000 with column 6 =
                    ' 45000 gives 45000.
                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(Val(txtTotalCGExempt.Text) > Val(sprInvestment_Sheet1.Cells(0, 6).Value), Val(sprInvestment_Sheet1.Cells(0, 6).Value), Val(txtTotalCGExempt.Text))
                    CapitalGainCalculation(intAssetNo, 15)
                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                End If
            End If


            ' The refresh handler is called directly, with no sender or arguments, on every path
            ' where the total is positive, even when no row received an exemption.
            PicReferesh_Click(Nothing, Nothing)
        Else
            ' A zero, blank or negative total clears the asset row's exemption and recalculates
            ' it, without the green marking or the refresh call.
            sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = 0
            CapitalGainCalculation(intAssetNo, 15)
        End If

    End Sub

    ''' <summary>
    ''' Hides the popup without saving, so CGInvestment and the grid exemptions stay as they were.
    ''' </summary>
    Private Sub btnInvestmentCancel_Click(sender As Object, e As EventArgs) Handles btnInvestmentCancel.Click
        grbInvestment.Visible = False
    End Sub

    Private Sub btnInvestmentCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnInvestmentCancel.MouseLeave
        ' The hover and leave handlers for each cancel button hand the button to the shared
        ' helpers MouseHoverEvent and MouseLeaveEvent.
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnInvestmentCancel_MouseHover(sender As Object, e As EventArgs) Handles btnInvestmentCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnImprovementCancel_Click(sender As Object, e As EventArgs) Handles btnImprovementCancel.Click
        grbImprovement.Visible = False
    End Sub

    Private Sub btnImprovementCancel_MouseHover(sender As Object, e As EventArgs) Handles btnImprovementCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnImprovementCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnImprovementCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_MouseHover(sender As Object, e As EventArgs) Handles btnDeemedCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnDeemedCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_Click(sender As Object, e As EventArgs) Handles btnDeemedCancel.Click
        grbDeemedCapital.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the default form instance. BringToFront and the Normal window state make a form that is
    ''' already open, or minimised, visible again.
    ''' </summary>
    Private Sub TsbTDS_Click(sender As Object, e As EventArgs) Handles TsbTDS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub
End Class
