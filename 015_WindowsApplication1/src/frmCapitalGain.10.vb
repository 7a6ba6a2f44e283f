' Runs the capital-gain form's calculations and grid handlers. CGInterHeadSetoff copies the
' per-head totals from the break-up grid into the set-off grid, then sets each head's loss against
' other heads' gains in a fixed order. When focus leaves a sale-date cell, the date check colours
' out-of-range dates red. The investment panel's save button rewrites the asset's CGInvestment
' rows, sets the asset's exemption cell and recalculates it through CapitalGainCalculation. Edits
' to the deemed-gain grid keep a per-row net column and the LTCG/STCG totals in step, and the
' remaining handlers hide panels or pass buttons to shared hover helpers.
Imports FarPoint.Win.Spread
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the set-off grid from row 6 of the break-up grid, then allocates each loss against
    ''' available gains. Row 0 of sprCGSetOff holds losses in columns 2 to 6, and column 1 of rows 1
    ''' to 5 holds gains. Each allocation goes into the cell where the gain's row meets the loss's
    ''' column.
    ''' </summary>
    Private Sub CGInterHeadSetoff()
        ' Row 6 of the break-up grid is read as the per-head totals; Val turns an empty or
        ' non-numeric cell into 0.
        Dim StcgApp As Double = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value)
        Dim StcgCss As Double = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value)
        Dim StcgCss_Dis As Double = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value)
        Dim StcgNormal As Double = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value)
        Dim Ltcg As Double = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value)
        Dim LtcgSetOff As Double = 0
        'sprCGSetOff
        If StcgApp > 0 Then sprCGSetOff_Sheet1.Cells(4, 1).Value = StcgApp Else sprCGSetOff_Sheet1.Cells(4, 1).Value = 0
        If StcgApp > 0 Then sprCGSetOff_Sheet1.Cells(0, 5).Value = 0 Else sprCGSetOff_Sheet1.Cells(0, 5).Value = -StcgApp
        If StcgCss > 0 Then sprCGSetOff_Sheet1.Cells(5, 1).Value = StcgCss Else sprCGSetOff_Sheet1.Cells(5, 1).Value = 0
        If StcgCss > 0 Then sprCGSetOff_Sheet1.Cells(0, 6).Value = 0 Else sprCGSetOff_Sheet1.Cells(0, 6).Value = -StcgCss
        If StcgCss_Dis > 0 Then sprCGSetOff_Sheet1.Cells(1, 1).Value = StcgCss_Dis Else sprCGSetOff_Sheet1.Cells(1, 1).Value = 0
        If StcgCss_Dis > 0 Then sprCGSetOff_Sheet1.Cells(0, 2).Value = 0 Else sprCGSetOff_Sheet1.Cells(0, 2).Value = -StcgCss_Dis
        If StcgNormal > 0 Then sprCGSetOff_Sheet1.Cells(3, 1).Value = StcgNormal Else sprCGSetOff_Sheet1.Cells(3, 1).Value = 0
        If StcgNormal > 0 Then sprCGSetOff_Sheet1.Cells(0, 4).Value = 0 Else sprCGSetOff_Sheet1.Cells(0, 4).Value = -StcgNormal
        If Ltcg > 0 Then sprCGSetOff_Sheet1.Cells(2, 1).Value = Ltcg Else sprCGSetOff_Sheet1.Cells(2, 1).Value = 0
        If Ltcg > 0 Then sprCGSetOff_Sheet1.Cells(0, 3).Value = 0 Else sprCGSetOff_Sheet1.Cells(0, 3).Value = -Ltcg
        ' Clears the allocation cells of rows 1 to 5, columns 2 to 6, so amounts from an earlier
        ' run don't remain where this run allocates nothing.
        For intCnt = 1 To 5
            sprCGSetOff_Sheet1.Cells(intCnt, 2).Text = ""
            sprCGSetOff_Sheet1.Cells(intCnt, 3).Text = ""
            sprCGSetOff_Sheet1.Cells(intCnt, 4).Text = ""
            sprCGSetOff_Sheet1.Cells(intCnt, 5).Text = ""
            sprCGSetOff_Sheet1.Cells(intCnt, 6).Text = ""
        Next
        StcgCss_Dis = 0
        StcgNormal = 0
        StcgApp = 0
        StcgCss = 0
        LtcgSetOff = 0
        ' The losses are re-read from row 0, so each variable now holds a positive loss still to
        ' be set off, or 0 when that head had a gain.
        StcgCss_Dis = Val(sprCGSetOff_Sheet1.Cells(0, 2).Value)
        Ltcg = Val(sprCGSetOff_Sheet1.Cells(0, 3).Value)
        StcgNormal = Val(sprCGSetOff_Sheet1.Cells(0, 4).Value)
        StcgApp = Val(sprCGSetOff_Sheet1.Cells(0, 5).Value)
        StcgCss = Val(sprCGSetOff_Sheet1.Cells(0, 6).Value)
        ' Each step below takes the smaller of the amount offered by a gain row and the remaining
        ' loss, writes it into that row under the loss's column, and carries the rest on. Example:
        ' a loss of 100 against a row offering 60 writes 60 and leaves 40; a next row offering 80
        ' writes 40 and leaves 0.
        If StcgCss_Dis > 0 Then
            ' The column 2 loss is tried against rows 3, 5 and 4 in that order; a row is skipped
            ' when its column 7 is not positive.
            If Val(sprCGSetOff_Sheet1.Cells(3, 7).Value) > 0 Then
                LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(3, 1).Value)
                If LtcgSetOff >= StcgCss_Dis Then
                    sprCGSetOff_Sheet1.Cells(3, 2).Value = StcgCss_Dis
                    StcgCss_Dis = 0
                Else
                    sprCGSetOff_Sheet1.Cells(3, 2).Value = LtcgSetOff
                    StcgCss_Dis = StcgCss_Dis - LtcgSetOff
                End If
            End If
            If StcgCss_Dis > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
                    LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)
                    If LtcgSetOff >= StcgCss_Dis Then
                        sprCGSetOff_Sheet1.Cells(5, 2).Value = StcgCss_Dis
                        StcgCss_Dis = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(5, 2).Value = LtcgSetOff
                        StcgCss_Dis = StcgCss_Dis - LtcgSetOff
                    End If
                End If
            End If
            If StcgCss_Dis > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
                    LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)
                    If LtcgSetOff >= StcgCss_Dis Then
                        sprCGSetOff_Sheet1.Cells(4, 2).Value = StcgCss_Dis
                        StcgCss_Dis = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(4, 2).Value = LtcgSetOff
                        StcgCss_Dis = StcgCss_Dis - LtcgSetOff
                    End If
                End If
            End If
        End If
        ' The column 4 loss is tried against rows 5, 1 and 4, in that order.
        If StcgNormal > 0 Then
            If StcgNormal > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
                    LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)
                    If LtcgSetOff >= StcgNormal Then
                        sprCGSetOff_Sheet1.Cells(5, 4).Value = StcgNormal
                        StcgNormal = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(5, 4).Value = LtcgSetOff
                        StcgNormal = StcgNormal - LtcgSetOff
                    End If
                End If
                ' This step has no remaining-loss guard. If the previous step already cleared the
                ' loss, it writes 0 into (1,4), since any positive amount is at least 0.
                If Val(sprCGSetOff_Sheet1.Cells(1, 7).Value) > 0 Then
                    LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(1, 7).Value)
                    If LtcgSetOff >= StcgNormal Then
                        sprCGSetOff_Sheet1.Cells(1, 4).Value = StcgNormal
                        StcgNormal = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(1, 4).Value = LtcgSetOff
                        StcgNormal = StcgNormal - LtcgSetOff
                    End If
                End If
                If StcgNormal > 0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
                        LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)
                        If LtcgSetOff >= StcgNormal Then
                            sprCGSetOff_Sheet1.Cells(4, 4).Value = StcgNormal
                            StcgNormal = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 4).Value = LtcgSetOff
                            StcgNormal = StcgNormal - LtcgSetOff
                        End If
                    End If
                End If
            End If
        End If
        ' The column 3 loss is tried against rows 1, 3, 5 and 4, so earlier rows absorb it first.
        If Ltcg > 0 Then
            If Ltcg > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(1, 7).Value) > 0 Then
                    LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(1, 7).Value)
                    If LtcgSetOff >= Ltcg Then
                        sprCGSetOff_Sheet1.Cells(1, 3).Value = Ltcg
                        Ltcg = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(1, 3).Value = LtcgSetOff
                        Ltcg = Ltcg - LtcgSetOff
                    End If
                End If
                If Ltcg > 0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(3, 7).Value) > 0 Then
                        LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(3, 7).Value)
                        If LtcgSetOff >= Ltcg Then
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = Ltcg
                            Ltcg = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = LtcgSetOff
                            Ltcg = Ltcg - LtcgSetOff
                        End If
                    End If
                End If
                If Ltcg > 0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
                        LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)
                        If LtcgSetOff >= Ltcg Then
                            sprCGSetOff_Sheet1.Cells(5, 3).Value = Ltcg
                            Ltcg = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 3).Value = LtcgSetOff
                            Ltcg = Ltcg - LtcgSetOff
                        End If
                    End If
                End If
                If Ltcg > 0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
                        LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)
                        If LtcgSetOff >= Ltcg Then
                            sprCGSetOff_Sheet1.Cells(4, 3).Value = Ltcg
                            Ltcg = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 3).Value = LtcgSetOff
                            Ltcg = Ltcg - LtcgSetOff
                        End If
                    End If
                End If
            End If
        End If
        ' The column 5 loss is set off only against row 5; no further row is tried for any
        ' remainder.
        If StcgApp > 0 Then
            If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
                LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)
                If LtcgSetOff >= StcgApp Then
                    sprCGSetOff_Sheet1.Cells(5, 5).Value = StcgApp
                    StcgApp = 0
                Else
                    sprCGSetOff_Sheet1.Cells(5, 5).Value = LtcgSetOff
                    StcgApp = StcgApp - LtcgSetOff
                End If
            End If
        End If
        ' The column 6 loss is tried only against row 4.
        If StcgCss > 0 Then
            If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
                LtcgSetOff = Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)
                If LtcgSetOff >= StcgCss Then
                    sprCGSetOff_Sheet1.Cells(4, 6).Value = StcgCss
                    StcgCss = 0
                Else
                    sprCGSetOff_Sheet1.Cells(4, 6).Value = LtcgSetOff
                    StcgCss = StcgCss - LtcgSetOff
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the date check whenever focus leaves a capital-gain cell; the Boolean result is ignored
    ''' here, so only the colouring takes effect.
    ''' </summary>
    Private Sub sprCapitalGain_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprCapitalGain.LeaveCell
        ChkSale_PurchaseDate(e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Checks the sale date (column 9) and purchase date (column 13) when the cell left is column 9
    ''' or 11. It returns True at the first problem, after colouring that cell red. Otherwise it
    ''' colours the checked cells black and returns the default False.
    ''' </summary>
    Private Function ChkSale_PurchaseDate(ByVal intRow As Short, ByVal intCol As Short) As Boolean
        Dim dtPurchageDate As Date
        Dim dtSaleDate As Date
        Select Case intCol
            Case 9, 11
                ' When column 9 is blank or not a date, dtSaleDate keeps the default Date value.
                ' That value lies before the range below, so it is treated as out of range.
                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) And sprCapitalGain_Sheet1.Cells(intRow, 9).Text <> "" Then
                    dtSaleDate = Date.Parse(sprCapitalGain_Sheet1.Cells(intRow, 9).Text)
                    dtSaleDate.ToString("dd/MM/yyyy")
                End If
                ' The sale date must be on or after one year before dtAYBeginDate and strictly
                ' before dtAYBeginDate. Example: with dtAYBeginDate as D, D minus one year passes
                ' and D itself is flagged.
                If DateAdd(DateInterval.Year, -1, Date.Parse(dtAYBeginDate)) > dtSaleDate Or Date.Parse(dtAYBeginDate) <= dtSaleDate Then
                    ' A row whose column 0 reads "Convert to Stock in Trade" is exempt from the
                    ' range rule and goes on to the purchase-date check.
                    If sprCapitalGain_Sheet1.Cells(intRow, 0).Text <> "Convert to Stock in Trade" Then
                        sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Red
                        Return True
                    Else
                        sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Black
                    End If
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Black
                End If
                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) And sprCapitalGain_Sheet1.Cells(intRow, 13).Text <> "" Then
                    dtPurchageDate = Date.Parse(sprCapitalGain_Sheet1.Cells(intRow, 13).Text)
                    dtPurchageDate.ToString("dd/MM/yyyy")
                End If
                ' Comparing with Nothing tests for the default Date, so the order check runs only
                ' when both dates are set. A purchase date later than the sale date is flagged.
                If dtPurchageDate <> Nothing And dtSaleDate <> Nothing And dtPurchageDate > dtSaleDate Then
                    sprCapitalGain_Sheet1.Cells(intRow, 13).ForeColor = Color.Red
                    Return True
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 13).ForeColor = Color.Black
                End If
        End Select
    End Function

    ''' <summary>
    ''' Accepts every text-tip request from the capital-gain grid, so the grid's tip text is always
    ''' shown.
    ''' </summary>
    Private Sub sprCapitalGain_TextTipFetch(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprCapitalGain.TextTipFetch
        e.ShowTip = True
    End Sub

    ''' <summary>
    ''' Saves the investment panel for the current asset and pushes the exemption into the
    ''' capital-gain grid. The asset is stored as intAssetNo + 1, while intAssetNo indexes grid rows
    ''' directly.
    ''' </summary>
    Private Sub btnInvestment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestment.Click
        Dim rowInvestment As DataRow
        Dim intRow As Integer
        Dim dbCGExempt As Double = 0
        ' Existing rows for this assessee, year and asset are removed first, so saving replaces
        ' them rather than appending. Backslashes and quotes in strAY are doubled before
        ' embedding.
        StrSql = "Delete from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
        RunSql(StrSql)
        ' The select runs after the delete, so it returns an empty table. That table supplies the
        ' schema for the new rows and is later passed, with the same SQL, to UpdateDataSet.
        StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
        Dim dtTable As DataTable = GetTable(StrSql)
        Dim dblSec54EC As Double = 0
        ' Rows with a blank column 0 are skipped. Column 7 of the investment grid is not stored,
        ' and SaleDate is taken from the asset's row in the capital-gain grid.
        For intRow = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            If sprInvestment_Sheet1.Cells(intRow, 0).Text <> "" Then
                rowInvestment = dtTable.NewRow
                rowInvestment("AssesseeNo") = intAssesseeNo.ToString
                rowInvestment("AY") = strAY
                rowInvestment("AssetNo") = (intAssetNo + 1).ToString
                rowInvestment("GainInvestedIn") = sprInvestment_Sheet1.Cells(intRow, 0).Text
                rowInvestment("Section") = sprInvestment_Sheet1.Cells(intRow, 1).Text
                rowInvestment("InvestmentDate") = sprInvestment_Sheet1.Cells(intRow, 2).Text
                rowInvestment("InvestmentPeriod") = sprInvestment_Sheet1.Cells(intRow, 3).Text
                rowInvestment("InvestmentAmount") = Val(sprInvestment_Sheet1.Cells(intRow, 4).Value)
                rowInvestment("ExemptAmount") = Val(sprInvestment_Sheet1.Cells(intRow, 5).Value)
                rowInvestment("CapitalGain") = Val(sprInvestment_Sheet1.Cells(intRow, 6).Value)

                rowInvestment("ASDepositDate") = sprInvestment_Sheet1.Cells(intRow, 8).Text
                rowInvestment("ASAccountNo") = sprInvestment_Sheet1.Cells(intRow, 9).Text
                rowInvestment("ASIFSCode") = sprInvestment_Sheet1.Cells(intRow, 10).Text
                rowInvestment("SaleDate") = sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text
                dtTable.Rows.Add(rowInvestment)
                ' Only the exempt amounts (column 5) of rows whose section is exactly "54EC" count
                ' toward the cap checked below.
                If sprInvestment_Sheet1.Cells(intRow, 1).Text = "54EC" Then
                    dblSec54EC = dblSec54EC + Val(sprInvestment_Sheet1.Cells(intRow, 5).Value)
                End If
            End If
        Next
        ' Above 5,000,000 the table is not saved and the panel stays open; at exactly 5,000,000
        ' saving proceeds.
        If dblSec54EC > 5000000 Then
            ShowErrorMessage("54EC allowable upto 50 Lakhs only. Please correct the Investment Amount after that click here. ")
        Else
            UpdateDataSet(StrSql, dtTable)
            grbInvestment.Visible = False
            ' The asset's exemption in column 22 is capped by column 21 when no checkbox is
            ' ticked. When any of the three is ticked, the cap is column 6 of the investment
            ' grid's first row. Example: column 21 of 80,000 and a total exempt of 100,000 give
            ' 80,000.
            If Val(txtTotalCGExempt.Text) > 0 Then
                If chkMultipalExemption.Checked = False And chkLTCG10.Checked = False And chkLTCG20.Checked = False Then
                    dbCGExempt = IIf(Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value) > Val(txtTotalCGExempt.Text), Val(txtTotalCGExempt.Text), Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value))
                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = dbCGExempt
                    Call CapitalGainCalculation(intAssetNo, 15)
                Else
                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(Val(txtTotalCGExempt.Text) > Val(sprInvestment_Sheet1.Cells(0, 6).Value), Val(sprInvestment_Sheet1.Cells(0, 6).Value), Val(txtTotalCGExempt.Text))
                    Call CapitalGainCalculation(intAssetNo, 15)
                End If
                Call PicReferesh_Click(Nothing, Nothing)
            Else
                ' With no total exemption, column 22 is reset to 0 and the row recalculated,
                ' without the refresh call made in the other branch.
                sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = 0
                Call CapitalGainCalculation(intAssetNo, 15)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the panel without saving; the investment grid keeps its edits.
    ''' </summary>
    Private Sub btnInvestmentCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.Click
        grbInvestment.Visible = False
    End Sub

    ''' <summary>
    ''' This and the other hover/leave handlers pass the button to the shared MouseHoverEvent and
    ''' MouseLeaveEvent helpers.
    ''' </summary>
    Private Sub btnInvestmentCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnInvestmentCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' Hides the improvement panel without saving anything.
    ''' </summary>
    Private Sub btnImprovementCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.Click
        grbImprovement.Visible = False
    End Sub

    Private Sub btnImprovementCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnImprovementCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnDeemedCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnDeemedCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' Hides the deemed-gain panel; its grid and totals keep their values.
    ''' </summary>
    Private Sub btnDeemedCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.Click
        grbDeemedCapital.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the default form instance: BringToFront raises it over other windows, and setting
    ''' Normal restores it if it was minimized.
    ''' </summary>
    Private Sub TsbTDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbTDS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Keeps net column 7 equal to column 5 minus column 6, floored at 0, then validates and
    ''' retotals. Example: 1,000 and 1,200 give -200, which is shown as 0.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeemedCapitalGain.EditChange
        If e.Column = 5 Or e.Column = 6 Then
            sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Text = Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 5).Value) - Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 6).Value)
            If Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Value) < 0 Then sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Text = 0
        End If

        ' The message counts columns from 1, so index 8 appears as Column 9 and index 6 as Column
        ' 7. It only warns and leaves the value unchanged.
        If e.Column = 2 Or e.Column = 5 Or e.Column = 6 Or e.Column = 7 Or e.Column = 8 Then
            If Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 8).Value) > Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 6).Value) Then
                ShowErrorMessage("Column 9 should be less than or equal to Column 7.")
            End If
            DeemedTotal()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the three totals from column 7 of each non-empty row. Rows tagged neither "LTCG"
    ''' nor "STCG" in column 2 still add to the overall total, so LTCG plus STCG can be less than
    ''' it.
    ''' </summary>
    Private Sub DeemedTotal()
        Dim intRow As Int16
        txtDeemedLTCG.Text = 0
        txtDeemedTotal.Text = 0
        txtDeemedSTCG.Text = 0
        For intRow = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprDeemedCapitalGain_Sheet1.Cells(intRow, 2).Text = "LTCG" Then txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(intRow, 7).Value)
            If sprDeemedCapitalGain_Sheet1.Cells(intRow, 2).Text = "STCG" Then txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(intRow, 7).Value)
            txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(intRow, 7).Value)
        Next
    End Sub

    ''' <summary>
    ''' Any change in the break-up grid refreshes the two total boxes.
    ''' </summary>
    Private Sub sprCapitalGainBreakUp_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGainBreakUp.Change
        CalculateTotal()
    End Sub

    ''' <summary>
    ''' Sums row 6 of the break-up grid: columns 3 to 5 go into the STCG box and columns 1 and 2
    ''' into the LTCG box.
    ''' </summary>
    Private Sub CalculateTotal()
        txtSTCGTotal.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value)
        txtLTCGTotal.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value)
    End Sub

    ''' <summary>
    ''' Moving forward past the end appends one blank row after the last row, so entry can continue.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeemedCapitalGain.Advance
        If e.AdvanceNext = True Then
            sprDeemedCapitalGain_Sheet1.Rows.Add(sprDeemedCapitalGain_Sheet1.RowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Records this grid as activeSpread, the grid that the Delete-key handlers pass to DeleteRows.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeemedCapitalGain.MouseDown
        activeSpread = sprDeemedCapitalGain
    End Sub

    ''' <summary>
    ''' Deletes rows from whichever grid activeSpread holds at the time; mouse-down handlers such as
    ''' the one above set it.
    ''' </summary>
    Private Sub sprInvestment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprInvestment.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub


    ''' <summary>
    ''' As with the investment grid, Delete acts on the grid held in activeSpread.
    ''' </summary>
    Private Sub sprImprovement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprImprovement.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub

    ''' <summary>
    ''' Columns 25 to 27 are hidden and then shown again, so they end up visible. The method has no
    ''' Handles clause.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sprCapitalGain_Sheet1.Columns(25).Visible = False   'B/F Andr LOss from Derem from
        sprCapitalGain_Sheet1.Columns(26).Visible = False   'B/F Other Loss from Derem from
        sprCapitalGain_Sheet1.Columns(27).Visible = False   'Gain Like AY
        sprCapitalGain_Sheet1.Columns(25).Visible = True   'B/F Andr LOss from Derem from
        sprCapitalGain_Sheet1.Columns(26).Visible = True   'B/F Other Loss from Derem from
        sprCapitalGain_Sheet1.Columns(27).Visible = True   'Gain Like AY
    End Sub

End Class
