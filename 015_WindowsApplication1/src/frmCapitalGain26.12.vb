' Part of the capital gain form: handlers that save the investment exemption grid for the selected
' asset, spread the exemption total onto rows of the capital gain grid, keep the deemed capital
' gain grid's per-row net and totals current, and open or hide helper panels. The investment
' handler works in a fixed order. It replaces the database rows for the current asset, tallies
' exempt amounts and gains into rate buckets from both grids, then writes column 22 of one or two
' capital gain rows and calls CapitalGainCalculation on each row it changes. intAssetNo,
' intAssesseeNo and strAY are shared state naming the asset row and the return being worked on.
' The grids' NonEmptyRowCount bounds every row loop.
Imports FarPoint.Win.Spread
Imports System.ServiceProcess
Imports BriteRexAPI21.DownloadsData
Imports RestSharp
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports BriteRexAPI21

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the investment panel is confirmed. intAssetNo is used as the zero-based row of the
    ''' asset in sprCapitalGain_Sheet1, and it is stored one higher as AssetNo in the database. The
    ''' bucket sums declared here start at zero and collect exempt amounts from the investment grid
    ''' and gains from the capital gain grid before any of them caps an exemption.
    ''' </summary>
    Private Sub btnInvestment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestment.Click
        Dim dr As System.Data.DataRow, cn As DataTable, i As Integer, intTotalCG_Gain As Double, blnOneHP As Boolean, blnLTCG12, blnLTCG20, blnBothDate As Boolean
        Dim dblISTCG As Double, dblILTCG12 As Double, dblSTCG20 As Double, dblTwoHP As Double, dblBoth As Double, strSaleDate As String

        ' Removing the asset's earlier rows first means each save replaces the whole investment
        ' list rather than adding to it. The select that follows then returns an empty table whose
        ' columns act as the schema for the new rows. A Nothing year becomes an empty string
        ' before escaping.
        StrSql = "Delete from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(strAY, "")) & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
        RunSql(StrSql)
        StrSql = "Select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(strAY, "")) & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
        cn = GetTable(StrSql)
        Dim exempt_54UB_54F As Double = 0
        ' Only rows with text in column 0 are saved, but the gain check and the column 11 bucket
        ' sums further down run for every row up to NonEmptyRowCount.
        For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            If sprInvestment_Sheet1.Cells(i, 0).Text <> "" Then
                dr = cn.NewRow()
                dr("AssesseeNo") = intAssesseeNo.ToString()
                dr("AY") = strAY
                dr("AssetNo") = (intAssetNo + 1).ToString
                dr("GainInvestedIn") = sprInvestment_Sheet1.Cells(i, 0).Text
                dr("Section") = sprInvestment_Sheet1.Cells(i, 1).Text
                dr("InvestmentDate") = sprInvestment_Sheet1.Cells(i, 2).Text
                dr("InvestmentPeriod") = sprInvestment_Sheet1.Cells(i, 3).Text
                ' Val turns a blank or non-numeric cell into 0, so empty amounts are stored as
                ' zero rather than failing.
                dr("InvestmentAmount") = Val(sprInvestment_Sheet1.Cells(i, 4).Value)
                dr("ExemptAmount") = Val(sprInvestment_Sheet1.Cells(i, 5).Value)
                dr("CapitalGain") = Val(sprInvestment_Sheet1.Cells(i, 6).Value)
                dr("ASDepositDate") = sprInvestment_Sheet1.Cells(i, 8).Text
                dr("ASAccountNo") = sprInvestment_Sheet1.Cells(i, 9).Text
                dr("ASIFSCode") = sprInvestment_Sheet1.Cells(i, 10).Text
                dr("BFAF23July2024") = sprInvestment_Sheet1.Cells(i, 11).Text
                ' Both check box states are copied onto every saved row as Yes or No text.
                dr("chkMultipalExemption") = IIf(chkMultipalExemption.Checked = True, "Yes", "No")
                dr("chkLTCG20") = IIf(chkLTCG20.Checked = True, "Yes", "No")
                ' Every saved row takes its sale date from column 9 of the asset's own row in the
                ' capital gain grid.
                dr("SaleDate") = sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text
                cn.Rows.Add(dr)
                If sprInvestment_Sheet1.Cells(i, 1).Text = "54EC" Then
                    exempt_54UB_54F = exempt_54UB_54F + Val(sprInvestment_Sheet1.Cells(i, 5).Value)
                End If

            End If
            ' Only rows with a positive gain in column 6 add to the running total and get the
            ' exempt-versus-gain check. The warning does not stop the save, so a row with column 5
            ' above column 6 is still written.
            If Val(sprInvestment_Sheet1.Cells(i, 6).Value) > 0 Then
                intTotalCG_Gain = intTotalCG_Gain + Val(sprInvestment_Sheet1.Cells(i, 6).Value)
                If Val(sprInvestment_Sheet1.Cells(i, 5).Value) > Val(sprInvestment_Sheet1.Cells(i, 6).Value) Then
                    ShowWarningMessage("Exempt Amount should not be more than column no.G amount at row no. " & CStr(i + 1).ToString)
                End If
            End If
            ' Column 11 sorts each row's exempt amount into a bucket. The two fixed labels pick
            ' the both-dates bucket or dblSTCG20, and any other non-empty text falls to
            ' dblILTCG12. A blank cell adds to none of them.
            If Not String.IsNullOrEmpty(sprInvestment_Sheet1.Cells(i, 11).Text) Then
                Select Case sprInvestment_Sheet1.Cells(i, 11).Text

                    Case "Adjust 54F on Both Date"
                        blnBothDate = True
                        dblBoth += Val(sprInvestment_Sheet1.Cells(i, 5).Value)

                    Case "On Or after 23rd July 2024"
                        blnLTCG20 = True
                        dblSTCG20 += Val(sprInvestment_Sheet1.Cells(i, 5).Value)

                    Case Else
                        blnLTCG12 = True
                        dblILTCG12 += Val(sprInvestment_Sheet1.Cells(i, 5).Value)
                End Select
            End If

        Next
        ' Writes the new rows through the same select text, then hides the panel. Everything after
        ' this point changes only the grids.
        UpdateDataSet(StrSql, cn)
        grbInvestment.Visible = False

        '------------------------------------------------exemption
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            ' Adds each dated row's gain in column 21 to a bucket chosen by the column 2 flag and
            ' the rate in column 27. Rows flagged True add 10 percent gains to dblILTCG12 and 12.5
            ' percent gains to dblSTCG20. The second branch takes LTCG rows with column 2 empty,
            ' or any row with column 2 False, and adds 20 percent gains to dblISTCG and 12.5
            ' percent gains to dblTwoHP. Rows without a date in column 9 add nothing.
            If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then            'jast LTCG
                strSaleDate = sprCapitalGain_Sheet1.Cells(i, 9).Text
                If sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" And sprCapitalGain_Sheet1.Cells(i, 2).Value = True Then
                    If Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 10 Then
                        dblILTCG12 += Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                    Else
                        If sprCapitalGain_Sheet1.Cells(i, 27).Text = "12.5" Then
                            dblSTCG20 += Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                        End If
                    End If
                ElseIf sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" And IsNothing(sprCapitalGain_Sheet1.Cells(i, 2).Value) Or sprCapitalGain_Sheet1.Cells(i, 2).Value = False Then
                    If Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 20 Then
                        dblISTCG += Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                    Else
                        If sprCapitalGain_Sheet1.Cells(i, 27).Text = "12.5" Then
                            dblTwoHP += Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                        End If
                    End If
                End If

            End If

        Next
        ' A positive exemption total picks one of four ways to fill column 22. A zero, blank or
        ' negative total clears column 22 of the asset row instead.
        If Val(txtTotalCGExempt.Text) > 0 Then
            If chkMultipalExemption.Checked = False And chkLTCG10.Checked = False And chkLTCG20.Checked = False Then
                ' With no option ticked, the asset row gets the smaller of its own gain and the
                ' total. For example, a gain of 80000 against a total of 100000 gives 80000.
                ' intTotalCG_Gain is overwritten here and no longer holds the investment grid sum.
                intTotalCG_Gain = IIf(Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value) > Val(txtTotalCGExempt.Text), Val(txtTotalCGExempt.Text), Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value))
                sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = intTotalCG_Gain
                ' CapitalGainCalculation follows each column 22 write so that row's dependent
                ' figures reflect the new exemption. The green tint is only ever applied to the
                ' asset row, never to rows filled by the spill loops below.
                Call CapitalGainCalculation(intAssetNo, 15, False)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
            ElseIf chkLTCG20.Checked = True Then
                ' The total is spent on the asset row first, capped by the bucket that matches its
                ' rate. Any remainder then goes to the first other dated LTCG row of the other
                ' rate that has a positive gain. Rows qualify here when Val of column 2 is not -1.
                Dim dblExemptAmt As Double = Val(txtTotalCGExempt.Text)

                If dblExemptAmt > 0 Then
                    If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                        'jast LTCG
                        If sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 2).Value) <> -1 Then
                            If sprCapitalGain_Sheet1.Cells(intAssetNo, 27).Text = "12.5" Then
                                If sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value > 0 Then
                                    ' Example: a total of 500000 with dblTwoHP at 300000 sets
                                    ' column 22 to 300000 and leaves 200000 for the loop below. A
                                    ' total of 200000 would set 200000 and leave nothing.
                                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(dblExemptAmt > dblTwoHP, dblTwoHP, dblExemptAmt)
                                    dblExemptAmt = dblExemptAmt - sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value
                                    Call CapitalGainCalculation(intAssetNo, 15, False)
                                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                                End If
                                If dblExemptAmt > 0 Then
                                    ' Exit For stops after the first matching row, so at most one
                                    ' other row takes the remainder, capped by dblISTCG. Any
                                    ' amount still left after that is not assigned anywhere.
                                    For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                                        If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                            'jast LTCG
                                            If sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) <> -1 Then
                                                If Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 20 Then
                                                    If sprCapitalGain_Sheet1.Cells(i, 21).Value > 0 Then
                                                        sprCapitalGain_Sheet1.Cells(i, 22).Value = IIf(dblExemptAmt > dblISTCG, dblISTCG, dblExemptAmt)
                                                        dblExemptAmt = dblExemptAmt - sprCapitalGain_Sheet1.Cells(i, 22).Value
                                                        Call CapitalGainCalculation(i, 15, False)
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                            ElseIf Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 27).Value) = 20 Then
                                ' Mirror of the 12.5 case: the asset row is capped by dblISTCG,
                                ' and the remainder looks for one 12.5 row capped by dblTwoHP.
                                If sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value > 0 Then
                                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(dblExemptAmt > dblISTCG, dblISTCG, dblExemptAmt)
                                    dblExemptAmt = dblExemptAmt - sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value
                                    Call CapitalGainCalculation(intAssetNo, 15, False)
                                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                                End If
                                If dblExemptAmt > 0 Then
                                    For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                                        If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                            'jast LTCG
                                            If sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) <> -1 Then
                                                If sprCapitalGain_Sheet1.Cells(i, 27).Text = "12.5" Then

                                                    If sprCapitalGain_Sheet1.Cells(i, 21).Value > 0 Then
                                                        sprCapitalGain_Sheet1.Cells(i, 22).Value = IIf(dblExemptAmt > dblTwoHP, dblTwoHP, dblExemptAmt)
                                                        dblExemptAmt = dblExemptAmt - sprCapitalGain_Sheet1.Cells(i, 22).Value
                                                        Call CapitalGainCalculation(i, 15, False)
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
            ElseIf blnBothDate = True Then
                ' Same asset-first, spill-once scheme, but rows qualify only when column 2 is
                ' True. The caps are dblSTCG20 for 12.5 percent rows and dblILTCG12 for 10 percent
                ' rows.
                Dim dblExemptAmt As Double = Val(txtTotalCGExempt.Text)

                If dblExemptAmt > 0 Then
                    If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                        'jast LTCG
                        If sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG" And sprCapitalGain_Sheet1.Cells(intAssetNo, 2).Value = True Then
                            If sprCapitalGain_Sheet1.Cells(intAssetNo, 27).Text = "12.5" Then
                                If sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value > 0 Then
                                    ' dblSTCG20 holds both the on-or-after exempt amounts from the
                                    ' investment grid and the flagged 12.5 percent gains from the
                                    ' capital gain grid, so the cap reflects both sources.
                                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(dblExemptAmt > dblSTCG20, dblSTCG20, dblExemptAmt)
                                    dblExemptAmt = dblExemptAmt - sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value
                                    Call CapitalGainCalculation(intAssetNo, 15, False)
                                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                                End If
                                If dblExemptAmt > 0 Then
                                    ' At most one 10 percent row takes what is left, capped by
                                    ' dblILTCG12.
                                    For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                                        If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                            'jast LTCG
                                            If sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" And sprCapitalGain_Sheet1.Cells(i, 2).Value = True Then
                                                If Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) = 10 Then
                                                    If sprCapitalGain_Sheet1.Cells(i, 21).Value > 0 Then
                                                        sprCapitalGain_Sheet1.Cells(i, 22).Value = IIf(dblExemptAmt > dblILTCG12, dblILTCG12, dblExemptAmt)
                                                        dblExemptAmt = dblExemptAmt - sprCapitalGain_Sheet1.Cells(i, 22).Value
                                                        Call CapitalGainCalculation(i, 15, False)
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                            ElseIf Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 27).Value) = 10 Then
                                ' Mirror of the 12.5 case with the two buckets swapped.
                                If sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Value > 0 Then
                                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(dblExemptAmt > dblILTCG12, dblILTCG12, dblExemptAmt)
                                    dblExemptAmt = dblExemptAmt - sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value
                                    Call CapitalGainCalculation(intAssetNo, 15, False)
                                    sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
                                End If
                                If dblExemptAmt > 0 Then
                                    For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                                        If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                            'jast LTCG
                                            If sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" And sprCapitalGain_Sheet1.Cells(i, 2).Value = True Then
                                                If sprCapitalGain_Sheet1.Cells(i, 27).Text = "12.5" Then

                                                    If sprCapitalGain_Sheet1.Cells(i, 21).Value > 0 Then
                                                        sprCapitalGain_Sheet1.Cells(i, 22).Value = IIf(dblExemptAmt > dblSTCG20, dblSTCG20, dblExemptAmt)
                                                        dblExemptAmt = dblExemptAmt - sprCapitalGain_Sheet1.Cells(i, 22).Value
                                                        Call CapitalGainCalculation(i, 15, False)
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
                ' Reached when chkMultipalExemption or chkLTCG10 is ticked, chkLTCG20 is not, and
                ' no investment row asked for both dates. The asset row gets the smaller of the
                ' total and column 6 of the first investment row only. For example, a total of
                ' 50000 with that cell at 30000 gives 30000.
                sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = IIf(Val(txtTotalCGExempt.Text) > Val(sprInvestment_Sheet1.Cells(0, 6).Value), Val(sprInvestment_Sheet1.Cells(0, 6).Value), Val(txtTotalCGExempt.Text))
                Call CapitalGainCalculation(intAssetNo, 15, False)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 22).BackColor = Color.LightGreen
            End If
            ' Runs once after any of the positive-total branches. The clearing path below skips
            ' it.
            PicReferesh_Click(Nothing, Nothing)
        Else
            ' A non-positive total clears the asset's exemption and recalculates that row alone.
            sprCapitalGain_Sheet1.Cells(intAssetNo, 22).Value = 0
            Call CapitalGainCalculation(intAssetNo, 15, False)
        End If
    End Sub

    ''' <summary>
    ''' Closes the investment panel without saving or touching either grid.
    ''' </summary>
    Private Sub btnInvestmentCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.Click
        grbInvestment.Visible = False
    End Sub

    ''' <summary>
    ''' The hover and leave handlers for the three cancel buttons all pass the button to the shared
    ''' MouseHoverEvent and MouseLeaveEvent.
    ''' </summary>
    Private Sub btnInvestmentCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnInvestmentCancel_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    ''' <summary>
    ''' Hides the improvement panel. The deemed panel's cancel below does the same for its own group
    ''' box.
    ''' </summary>
    Private Sub btnImprovementCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.Click
        grbImprovement.Visible = False
    End Sub

    Private Sub btnImprovementCancel_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnImprovementCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.Click
        grbDeemedCapital.Visible = False
    End Sub

    Private Sub TsbTDS_Click(sender As Object, e As EventArgs) Handles TsbTDS.Click
        ' Uses the form's default instance, so repeated clicks reuse one window. Setting Normal
        ' restores it if it was minimised.
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub

    Private Sub sprDeemedCapitalGain_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeemedCapitalGain.EditChange
        ' Column 7 holds column 5 minus column 6, floored at zero. For example, 1000 less 1500
        ' gives -500, which is shown as 0.
        If e.Column = 5 Or e.Column = 6 Then
            sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Text = Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 5).Value) - Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 6).Value)
            If Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Value) < 0 Then
                sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Text = 0
            End If
        End If
        ' Column numbers in the message are one-based, so columns 9 and 7 are indices 8 and 6. The
        ' error only informs; the totals are still recomputed.
        If e.Column = 2 Or e.Column = 5 Or e.Column = 6 Or e.Column = 7 Or e.Column = 8 Then
            If Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 8).Value) > Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 6).Value) Then
                ShowErrorMessage("Column 9 should be less than or equal to Column 7.")
            End If
            DeemedTotal()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds all three totals from zero on each call, summing column 7 by the type text in
    ''' column 2. The overall total counts every row, so a row typed as neither LTCG nor STCG adds
    ''' only to it. For rows of 300 LTCG, 200 STCG and 50 untyped, the totals are 300, 200 and 550.
    ''' </summary>
    Private Sub DeemedTotal()
        Dim i As Int16
        txtDeemedLTCG.Text = 0
        txtDeemedTotal.Text = 0
        txtDeemedSTCG.Text = 0
        For i = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = "LTCG" Then
                txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
            End If
            If sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = "STCG" Then
                txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
            End If
            txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
        Next

    End Sub

    ''' <summary>
    ''' Any cell change in the break-up grid recomputes its totals through CalculateTotal.
    ''' </summary>
    Private Sub sprCapitalGainBreakUp_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGainBreakUp.Change
        CalculateTotal()
    End Sub


End Class
