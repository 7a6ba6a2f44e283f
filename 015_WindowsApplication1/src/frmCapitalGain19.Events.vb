' Event handlers for the capital gain screen. They track the grid in use through activeSpread and
' move the active cell on Enter. Two pop-up panels, DTAA and investment details, have OK buttons
' that replace one asset's or exemption's rows in CGDTAA or CGExemption and push amounts back into
' the outer grids. A delete menu acts on whichever grid was last clicked. Every change that alters
' the main grid's figures is followed by CalculateCapitalGainBreakUp, CalculateTotal and
' CGInterHeadSetoff, in that order.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    ' Handlers of this screen's events that its own files do not hold: the same members of
    ' frmCapitalGain, whose screen shares these controls.

    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click

        ' Printing always uses the main grid, whichever grid was active before.
        activeSpread = sprCapitalGain

        ' Columns are hidden only for the printout and shown again after it, so each index hidden
        ' here must also appear in the restoring block. These columns end up visible after
        ' printing even if they were hidden beforehand.
        sprCapitalGain_Sheet1.Columns(2).Visible = False
        sprCapitalGain_Sheet1.Columns(3).Visible = False
        sprCapitalGain_Sheet1.Columns(4).Visible = False
        sprCapitalGain_Sheet1.Columns(6).Visible = False
        sprCapitalGain_Sheet1.Columns(18).Visible = False

        sprCapitalGain_Sheet1.Columns(15).Visible = False
        sprCapitalGain_Sheet1.Columns(16).Visible = False
        sprCapitalGain_Sheet1.Columns(17).Visible = False
        sprCapitalGain_Sheet1.Columns(20).Visible = False
        sprCapitalGain_Sheet1.Columns(23).Visible = False
        sprCapitalGain_Sheet1.Columns(22).Visible = False
        sprCapitalGain_Sheet1.Columns(24).Visible = False
        sprCapitalGain_Sheet1.Columns(25).Visible = False
        sprCapitalGain_Sheet1.Columns(28).Visible = False
        sprCapitalGain_Sheet1.Columns(29).Visible = False

        PrintSpr(activeSpread, "", "TaxPro IT")

        sprCapitalGain_Sheet1.Columns(2).Visible = True
        sprCapitalGain_Sheet1.Columns(3).Visible = True
        sprCapitalGain_Sheet1.Columns(4).Visible = True
        sprCapitalGain_Sheet1.Columns(6).Visible = True
        sprCapitalGain_Sheet1.Columns(18).Visible = True

        sprCapitalGain_Sheet1.Columns(15).Visible = True
        sprCapitalGain_Sheet1.Columns(16).Visible = True
        sprCapitalGain_Sheet1.Columns(17).Visible = True
        sprCapitalGain_Sheet1.Columns(20).Visible = True
        sprCapitalGain_Sheet1.Columns(23).Visible = True
        sprCapitalGain_Sheet1.Columns(22).Visible = True
        sprCapitalGain_Sheet1.Columns(24).Visible = True
        sprCapitalGain_Sheet1.Columns(25).Visible = True
        sprCapitalGain_Sheet1.Columns(28).Visible = True
        sprCapitalGain_Sheet1.Columns(29).Visible = True

    End Sub

    Private Sub btnDTAAOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTAAOk.Click
        Dim dtrDTAA As DataRow
        Dim ButtonType1 As New FarPoint.Win.Spread.CellType.ButtonCellType
        ' CGDTAA asset numbers are 1-based, while intAssetNo is the 0-based grid row; row 0 of the
        ' main grid is stored as AssetNo 1. The old rows are deleted first so the grid's rows
        ' replace them.
        StrSql = "Delete from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & _
        " and AssetNo=" & intAssetNo + 1 & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & _
        " and AssetNo=" & intAssetNo + 1 & " and AY='" & strAY & "'"

        ' After the delete this select returns only the columns, and every DTAA row up to
        ' NonEmptyRowCount is added as a new row.
        Dim dtCGDTAA As DataTable = GetTable(StrSql)

        For i As Integer = 0 To sprDTAA_Sheet1.NonEmptyRowCount - 1
            dtrDTAA = dtCGDTAA.NewRow
            dtrDTAA("AssesseeNo") = intAssesseeNo.ToString
            dtrDTAA("AY") = strAY
            dtrDTAA("AssetNo") = (intAssetNo + 1).ToString
            dtrDTAA("CountryName") = sprDTAA_Sheet1.Cells(i, 0).Text
            dtrDTAA("CountryCode") = sprDTAA_Sheet1.Cells(i, 1).Text
            dtrDTAA("DTAAArticle") = sprDTAA_Sheet1.Cells(i, 2).Text
            dtrDTAA("TRCObtained") = sprDTAA_Sheet1.Cells(i, 3).Text
            ' Numeric columns go through Val, so a blank cell is saved as 0.
            dtrDTAA("DTAAAmount") = Val(sprDTAA_Sheet1.Cells(i, 4).Value)
            dtrDTAA("RateAsPerTreaty") = Val(sprDTAA_Sheet1.Cells(i, 5).Value)
            dtrDTAA("SecITAct") = sprDTAA_Sheet1.Cells(i, 6).Text
            dtrDTAA("RateAsPerITAct") = Val(sprDTAA_Sheet1.Cells(i, 7).Value)
            dtrDTAA("ApplicableRate") = Val(sprDTAA_Sheet1.Cells(i, 8).Value)
            dtrDTAA("CGTYPE") = sprDTAA_Sheet1.Cells(i, 9).Text

            dtCGDTAA.Rows.Add(dtrDTAA)
        Next
        UpdateDataSet(StrSql, dtCGDTAA)
        grbDTAA.Visible = False
        ' Column 28 of the asset's row takes the amount of the first DTAA row only, before the
        ' three recalculations read it.
        sprCapitalGain_Sheet1.Cells(intAssetNo, 28).Value = Val(sprDTAA_Sheet1.Cells(0, 4).Value)
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub

    Private Sub btnInvestmentOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentOk.Click
        ' Exemption rows are keyed by Srno, which is 1-based against the investment grid. For
        ' example, Srno 2 maps to row 1, where the totals are written below.
        StrSql = "Delete from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        Connect.RunSql(StrSql)
        StrSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim dr As DataRow
        For i As Short = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AY") = strAY
            dr("AssesseeNo") = intAssesseeNo
            dr("Srno") = intExemptionSrNo
            dr("AssetNo") = Val(sprInvestmentDetails_Sheet1.Cells(i, 0).Value)
            dr("CapitalGain") = Val(sprInvestmentDetails_Sheet1.Cells(i, 1).Value)
            dr("Investment") = Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
            dr("Exemption") = Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)
        grbInvestmentDetails.Visible = False
        ' Totals come from the two text boxes that sprInvestmentDetails_Change keeps current, and
        ' go into columns 4 and 5 of the exemption's row.
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 4).Value = Val(txtTotalInvestment.Text)
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 5).Value = Val(txtTotalExemption.Text)
    End Sub

    Private Sub grbImprovement_VisibleChanged(sender As Object, e As EventArgs) Handles grbImprovement.VisibleChanged
        ' Runs when the panel is shown and when it is hidden, putting the cursor back on the main
        ' grid at column 18 of the current row.
        sprCapitalGain.Focus()
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 18)

    End Sub

    Private Sub grbInvestment_VisibleChanged(sender As Object, e As EventArgs) Handles grbInvestment.VisibleChanged
        sprCapitalGain.Focus()
        ' Same as above for the investment panel, at column 22.
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 22)

    End Sub

    Private Sub lnkExcel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked

        ' Wait is False, so Shell returns at once and the address opens in a separate process.
        Shell("explorer https://products.peldedor.com/temp/CapitalGain.rar", AppWinStyle.MaximizedFocus, False)

    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If activeSpread.Name = "sprCapitalGain" Then
            ' Both calls take the active row's 1-based asset number, read before DeleteRows runs.
            ' The related improvement and investment rows are handled first, then the grid row,
            ' then the totals.
            DeleteAndSetNewAssetNo("CGImprovement", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteAndSetNewAssetNo("CGInvestment", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteRows(activeSpread)
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        ElseIf activeSpread.Name = "sprImprovement" Then
            DeleteRows(activeSpread)
            txtTotalImprovement.Text = 0
            For i As Short = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                ' Math.Round is applied at each step of the sum, not once at the end. For example,
                ' 100.6 and 200.6 give 101 and then 302, against 301 from rounding the exact sum
                ' of 301.2.
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(i, 2).Value))
            Next
        ElseIf activeSpread.Name = "sprInvestment" Then
            DeleteRows(activeSpread)
            txtTotalCGExempt.Text = 0
            For i As Short = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                ' This total of column 5 is not rounded, unlike the improvement total above.
                txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(i, 5).Value)
            Next
        ElseIf activeSpread.Name = "sprInvestmentDetails" Then
            ' This branch recomputes the investment and exemption totals from columns 2 and 3 of
            ' every detail row.
            txtTotalInvestment.Text = 0
            txtTotalExemption.Text = 0
            For i As Short = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
                txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
                txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
            Next
        ElseIf activeSpread.Name = "sprDeemedCapitalGain" Then
            DeleteRows(activeSpread)
            DeemedTotal()
        Else
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub picNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picNext.Click
        ' blnCntrl is cleared only when the panel is hidden; showing the panel resizes it to 955
        ' by 42.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        End If
    End Sub

    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click
        Dim objQuickLinkUtility As New QuickLinkUtility()
        ' The browser name comes from the DefaultWebBrowser application setting when present,
        ' otherwise from a fixed default. The PAN and e-filing password come from the first row of
        ' dtAssessee, which must hold at least one row.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            objQuickLinkUtility.Quicklinks("AIS_REPORT", dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString, dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
        Else
            objQuickLinkUtility.Quicklinks("AIS_REPORT", "Chrome", dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
        End If
    End Sub

    Private Sub sprCapitalGain_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCapitalGain.CellDoubleClick
        ' Double-clicking column 25 reveals columns 11, 26 and 27; nothing in these handlers hides
        ' them again.
        If e.Column = 25 Then
            sprCapitalGain_Sheet1.SetColumnVisible(11, True)
            sprCapitalGain_Sheet1.SetColumnVisible(26, True)
            sprCapitalGain_Sheet1.SetColumnVisible(27, True)
        End If
    End Sub

    Private Sub sprCapitalGain_KeyDown(sender As Object, e As KeyEventArgs) Handles sprCapitalGain.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprCapitalGain_Sheet1.ActiveColumnIndex
                ' Enter steps along the row. Column 0 sends F4 to the grid, columns 17 and 21 act
                ' on their button, column 16 wraps back to column 0, and any other column moves
                ' one to the right.
                Case 0
                    SendKeys.Send("{F4}")
                Case 17, 21
                    If sprCapitalGain_Sheet1.Cells(sprCapitalGain_Sheet1.ActiveRowIndex, 0).Text <> "" Then
                        ' Calls the ButtonClicked handler directly, with arguments built for the
                        ' active cell, as if the cell's button had been pressed.
                        Call sprCapitalGain_ButtonClicked(sender, New EditorNotifyEventArgs(New SpreadView(sprCapitalGain), sprCapitalGain.EditingControl, sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex))
                    Else
                        ' Rows without an entry in column 0 skip the button and move down one row
                        ' instead.
                        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex + 1, sprCapitalGain_Sheet1.ActiveColumnIndex)
                    End If
                Case 16
                    sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 0)
                Case Else
                    sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex + 1)
            End Select
        End If
    End Sub

    Private Sub sprCapitalGain_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCapitalGain.MouseDown
        activeSpread = Me.sprCapitalGain
    End Sub

    Private Sub sprDTAA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDTAA.ComboCloseUp

        If e.Column = 0 Then
            ' Country entries hold a name and a code joined by "-". For example, "A-B" puts "A" in
            ' column 0 and "B" in column 1; only the first two parts are used.
            Dim strCountry As String = sprDTAA_Sheet1.Cells(e.Row, 0).Text
            If strCountry <> "" Then
                If strCountry.Contains("-") Then
                    sprDTAA_Sheet1.Cells(e.Row, 0).Text = strCountry.Split("-")(0)
                    sprDTAA_Sheet1.Cells(e.Row, 1).Text = strCountry.Split("-")(1)
                End If
            End If
            ' Two Tabs step past the code column just filled; after column 3, one Tab moves on.
            SendKeys.Send("{TAB}")
            SendKeys.Send("{TAB}")
        ElseIf e.Column = 3 Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub sprDTAA_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDTAA.EditChange
        ' The applicable rate is the lower of the treaty rate in column 5 and the IT Act rate in
        ' column 7. For example, 10 and 15 give 10, and equal rates give that rate.
        sprDTAA_Sheet1.Cells(e.Row, 8).Value = IIf(Val(sprDTAA_Sheet1.Cells(e.Row, 5).Value) < Val(sprDTAA_Sheet1.Cells(e.Row, 7).Value), Val(sprDTAA_Sheet1.Cells(e.Row, 5).Value), Val(sprDTAA_Sheet1.Cells(e.Row, 7).Value))
    End Sub

    Private Sub sprDTAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDTAA.MouseDown
        ' Clicking the DTAA grid hides the delete menu item; the other grids' MouseDown handlers
        ' leave its visibility unchanged.
        mnuDelete.Visible = False
        activeSpread = sprDTAA
    End Sub

    Private Sub sprDeemedCapitalGain_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeemedCapitalGain.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprImprovement_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImprovement.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprImprovement_MouseDown(sender As Object, e As MouseEventArgs) Handles sprImprovement.MouseDown
        activeSpread = sprImprovement
    End Sub

    Private Sub sprInvestment_MouseDown(sender As Object, e As MouseEventArgs) Handles sprInvestment.MouseDown
        activeSpread = sprInvestment
    End Sub

    Private Sub sprInvestmentDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestmentDetails.Change
        ' The exemption is the lower of the capital gain in column 1 and the investment in column
        ' 2; a gain of 500000 with an investment of 300000 gives 300000. Both totals are then
        ' rebuilt from all rows.
        sprInvestmentDetails_Sheet1.Cells(e.Row, 3).Value = IIf(Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value) < Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value))
        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0
        For i As Short = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    Private Sub sprInvestmentDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprInvestmentDetails.MouseDown
        activeSpread = sprInvestmentDetails
    End Sub

    Private Sub txt947111A_TextChanged(sender As Object, e As EventArgs) Handles txt947111A.TextChanged, txt947Not111A.TextChanged, txtLTCGExemptCalculated.TextChanged
        ' A change in any of the three boxes reruns the full calculation chain.
        Call CalculateCapitalGainBreakUp()
        Call CalculateTotal()
        Call CGInterHeadSetoff()
    End Sub

    Private Sub txtDeemedLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedLTCG.TextChanged
        ' Keeps the shared deemed amount in step with its box; Val turns blank text into 0.
        dblDeemedLTCG = Val(txtDeemedLTCG.Text)
    End Sub

    Private Sub txtDeemedSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSTCG.TextChanged
        dblDeemedSTCG = Val(txtDeemedSTCG.Text)
    End Sub
End Class
