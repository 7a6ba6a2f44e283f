' Part of the utilization-of-fund form that keeps derived figures current as the user edits grids
' and text boxes. It also tracks which grid was last clicked and drives the context menu and the
' Schedule D panel. The sprSchKPartB change handler recomputes its own balance columns, sums them
' into total text boxes, and pushes category totals into Schedule R row 0. It then copies Schedule
' R row 5 into the balance sheet. Closing the Schedule D panel writes the current year's
' deemed-applied amount and the total balance back before hiding it.
Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    Private Sub sprProjectDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprProjectDetails.MouseDown
        ' The menu is placed over sprSchJB at the click's X and Y, whichever grid was clicked. Any
        ' other button hides it.
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        ' Set on every mouse button, so the shared activeSpread field always names the grid
        ' clicked last.
        activeSpread = sprProjectDetails
    End Sub

    Private Sub sprRegApprUnderOthITADtls_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprRegApprUnderOthITADtls.MouseDown
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprRegApprUnderOthITADtls
    End Sub

    Private Sub sprRegApprUnderITADtls_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprRegApprUnderITADtls.MouseDown
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprRegApprUnderITADtls
    End Sub

    Private Sub sprIncUS10_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprIncUS10.MouseDown
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprIncUS10
    End Sub

    Private Sub btnCopyTrusteeDtls_Click(sender As Object, e As EventArgs)
        ' Reloads trustee details for the previous assessment year held in strPrevAY, then reports
        ' that year in the message.
        LoadTrusteeDtls(strPrevAY)
        ShowMessage("Data Copied Successfully from AY " + strPrevAY)
    End Sub

    Private Sub txtCorpusDonationUS80G_TextChanged(sender As Object, e As EventArgs) Handles txtCorpusDonationUS80G.TextChanged, txtCorpusOtherThan80G.TextChanged
        ' Val reads the leading number of each box and treats non-numeric text as 0. For example,
        ' "1500" and "250" give "1750".
        txtVoluntryCorpus.Text = Val(txtCorpusDonationUS80G.Text) + Val(txtCorpusOtherThan80G.Text)
    End Sub

    Private Sub txtIncomeChargeable11B_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeChargeable11B.TextChanged,
        txtIncomeExemptionUs11.TextChanged, txtIncomeChargeableUs12.TextChanged, txtAmtDsllwblUs111RWS40AIA.TextChanged,
        txtAmtExemption11D2017.TextChanged, txtIncExp3BUS80G.TextChanged, txtIncExp1BUS80G.TextChanged

        ' Any of the seven boxes changing recomputes the full sum, so the total never depends on
        ' which box was edited.
        txtTotalAddition.Text = Val(txtIncomeChargeable11B.Text) + Val(txtIncomeExemptionUs11.Text) + Val(txtIncomeChargeableUs12.Text) + Val(txtAmtDsllwblUs111RWS40AIA.Text) + Val(txtAmtExemption11D2017.Text) + Val(txtIncExp3BUS80G.Text) + Val(txtIncExp1BUS80G.Text)
    End Sub

    Private Sub sprSchKPartB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchKPartB.Change

        ' Totals are zeroed first because the loop below accumulates into the text boxes
        ' themselves.
        txtTotOpeningBlc.Text = 0
        txtTotReceivedCorpus.Text = 0
        txtTotAppliedPY.Text = 0
        txtTotAmtDepositedBack.Text = 0
        txtTotAmtDepositedBack2.Text = 0
        txtTotClosingBlc.Text = 0
        txtTotInvestment_11_5.Text = 0
        txtAmtTaxed.Text = 0
        txtTotInvestment_11_5_Other.Text = 0
        Dim total80G2B As Double
        Dim totalOTIA As Double
        Dim totalAmtApp As Double
        ' Only rows 0 to NonEmptyRowCount - 1 are visited. With no filled rows, every total stays
        ' 0 and the Schedule R cells receive 0.
        For R As Int16 = 0 To sprSchKPartB_Sheet1.NonEmptyRowCount - 1
            ' Column 7 is columns 1 + 2 + 5 - 3, floored at 0. For example, 1000 + 500 + 200 - 300
            ' gives 1400, but 100 + 0 + 0 - 300 gives 0 rather than -200.
            If Val(sprSchKPartB_Sheet1.Cells(R, 1).Value) + Val(sprSchKPartB_Sheet1.Cells(R, 2).Value) + Val(sprSchKPartB_Sheet1.Cells(R, 5).Value) - Val(sprSchKPartB_Sheet1.Cells(R, 3).Value) < 0 Then
                sprSchKPartB_Sheet1.Cells(R, 7).Value = 0
            Else
                sprSchKPartB_Sheet1.Cells(R, 7).Value = Val(sprSchKPartB_Sheet1.Cells(R, 1).Value) + Val(sprSchKPartB_Sheet1.Cells(R, 2).Value) + Val(sprSchKPartB_Sheet1.Cells(R, 5).Value) - Val(sprSchKPartB_Sheet1.Cells(R, 3).Value)
            End If
            ' Column 10 is column 7 minus columns 8 and 9, also floored at 0. For example, 1400 -
            ' 600 - 900 = -100 is stored as 0. It must run after column 7 is written, since it
            ' reads that new value.
            If Val(sprSchKPartB_Sheet1.Cells(R, 7).Value) - Val(sprSchKPartB_Sheet1.Cells(R, 8).Value) - Val(sprSchKPartB_Sheet1.Cells(R, 9).Value) < 0 Then
                sprSchKPartB_Sheet1.Cells(R, 10).Value = 0
            Else
                sprSchKPartB_Sheet1.Cells(R, 10).Value = Val(sprSchKPartB_Sheet1.Cells(R, 7).Value) - Val(sprSchKPartB_Sheet1.Cells(R, 8).Value) - Val(sprSchKPartB_Sheet1.Cells(R, 9).Value)
            End If
            txtTotOpeningBlc.Text = Val(txtTotOpeningBlc.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 1).Value)
            txtTotReceivedCorpus.Text = Val(txtTotReceivedCorpus.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 2).Value)
            txtTotAppliedPY.Text = Val(txtTotAppliedPY.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 3).Value)
            ' Column 4 is totalled here but takes no part in the column 7 or column 10 formulas.
            txtTotAmtDepositedBack.Text = Val(txtTotAmtDepositedBack.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 4).Value)
            txtTotAmtDepositedBack2.Text = Val(txtTotAmtDepositedBack2.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 5).Value)
            txtTotClosingBlc.Text = Val(txtTotClosingBlc.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 7).Value)
            txtTotInvestment_11_5.Text = Val(txtTotInvestment_11_5.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 8).Value)
            txtAmtTaxed.Text = Val(txtAmtTaxed.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 9).Value)
            txtTotInvestment_11_5_Other.Text = Val(txtTotInvestment_11_5_Other.Text) + Val(sprSchKPartB_Sheet1.Cells(R, 10).Value)

            ' Each row's column 7 amount goes to exactly one bucket by the exact label in column
            ' 0. Any label other than "(80G2B)" or "(OTIA)", including blank, falls into
            ' totalAmtApp.
            If sprSchKPartB_Sheet1.Cells(R, 0).Value = "(80G2B)" Then
                total80G2B = total80G2B + Val(sprSchKPartB_Sheet1.Cells(R, 7).Value)
            ElseIf sprSchKPartB_Sheet1.Cells(R, 0).Value = "(OTIA)" Then
                totalOTIA = totalOTIA + Val(sprSchKPartB_Sheet1.Cells(R, 7).Value)
            Else
                totalAmtApp = totalAmtApp + Val(sprSchKPartB_Sheet1.Cells(R, 7).Value)
            End If

        Next
        ' Results land in Schedule R row 0, columns 1 to 3, in the same order as the buckets.
        SprScheduleR_Sheet1.Cells(0, 1).Value = total80G2B
        SprScheduleR_Sheet1.Cells(0, 2).Value = totalOTIA
        SprScheduleR_Sheet1.Cells(0, 3).Value = totalAmtApp

        ' The balance sheet takes Schedule R row 5, not the row 0 just written. Those cells are
        ' not computed in this handler.
        sprBalanceSheet_Sheet1.Cells(2, 6).Value = SprScheduleR_Sheet1.Cells(5, 1).Value
        sprBalanceSheet_Sheet1.Cells(3, 6).Value = SprScheduleR_Sheet1.Cells(5, 2).Value
        sprBalanceSheet_Sheet1.Cells(4, 6).Value = SprScheduleR_Sheet1.Cells(5, 3).Value
        ' Carries the column 4 total into the specified-mode amount.
        txtAmtAppliedSpecifiedMode.Text = Val(txtTotAmtDepositedBack.Text)
    End Sub

    Private Sub sprSchjA2_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchjA2.Change
        txtA2TotOpeningBlc.Text = 0
        txtA2TotLoanBorrow.Text = 0
        txtA2TotAppliedPY.Text = 0
        txtA2TotRepayment.Text = 0
        txtA2TotClosingBlc.Text = 0
        txtA2TotInvestment_11_5.Text = 0
        For R As Int16 = 0 To sprSchjA2_Sheet1.NonEmptyRowCount - 1
            ' Column 6 is columns 0 + 1 - 5, floored at 0. For example, 800 + 200 - 1500 gives 0.
            ' Columns 2 and 3 are only totalled.
            If Val(sprSchjA2_Sheet1.Cells(R, 0).Value) + Val(sprSchjA2_Sheet1.Cells(R, 1).Value) - Val(sprSchjA2_Sheet1.Cells(R, 5).Value) < 0 Then
                sprSchjA2_Sheet1.Cells(R, 6).Value = 0
            Else
                sprSchjA2_Sheet1.Cells(R, 6).Value = Val(sprSchjA2_Sheet1.Cells(R, 0).Value) + Val(sprSchjA2_Sheet1.Cells(R, 1).Value) - Val(sprSchjA2_Sheet1.Cells(R, 5).Value)
            End If

            txtA2TotOpeningBlc.Text = Val(txtA2TotOpeningBlc.Text) + Val(sprSchjA2_Sheet1.Cells(R, 0).Value)
            txtA2TotLoanBorrow.Text = Val(txtA2TotLoanBorrow.Text) + Val(sprSchjA2_Sheet1.Cells(R, 1).Value)
            txtA2TotAppliedPY.Text = Val(txtA2TotAppliedPY.Text) + Val(sprSchjA2_Sheet1.Cells(R, 2).Value)
            txtA2TotRepayment.Text = Val(txtA2TotRepayment.Text) + Val(sprSchjA2_Sheet1.Cells(R, 3).Value)
            ' The closing-balance total sums column 5, and the next line's investment total sums
            ' the derived column 6.
            txtA2TotClosingBlc.Text = Val(txtA2TotClosingBlc.Text) + Val(sprSchjA2_Sheet1.Cells(R, 5).Value)
            txtA2TotInvestment_11_5.Text = Val(txtA2TotInvestment_11_5.Text) + Val(sprSchjA2_Sheet1.Cells(R, 6).Value)
        Next

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        For R As Int32 = 0 To sprScheduleD_Sheet1.NonEmptyRowCount - 1
            ' Takes column 1 of the first row whose column 0 text equals strFinancialYear, then
            ' stops. If no row matches, the box ends at 0; with no rows it is left unchanged.
            If strFinancialYear = sprScheduleD_Sheet1.Cells(R, 0).Text Then
                txtAmtDeemedToBeApplied.Text = Val(sprScheduleD_Sheet1.Cells(R, 1).Value)
                Exit For
            Else
                txtAmtDeemedToBeApplied.Text = 0
            End If
        Next
        ' Balance sheet row 6, column 6 is refreshed from the total balance each time the panel
        ' closes.
        sprBalanceSheet_Sheet1.Cells(6, 6).Value = Val(txtTotBalanceAmount.Text)
        pnlD.Visible = False
    End Sub

    Private Sub btnSchD_Click(sender As Object, e As EventArgs) Handles btnSchD.Click
        pnlD.Visible = True
        ' Fixed position and height. The width is 50 less than pnlUtilization, and the grid is
        ' sized to fill the panel.
        pnlD.Location = New Point(20, 224)
        pnlD.Height = 389
        pnlD.Width = pnlUtilization.Width - 50
        sprScheduleD.Width = pnlD.Width
        ' Brought to front so the panel covers the controls it overlaps while open.
        pnlD.BringToFront()
    End Sub

    ''' <summary>
    ''' Runs on each change of the column 10 total but performs no work.
    ''' </summary>
    Private Sub txtTotInvestment_11_5_Other_TextChanged(sender As Object, e As EventArgs) Handles txtTotInvestment_11_5_Other.TextChanged
    End Sub
End Class
