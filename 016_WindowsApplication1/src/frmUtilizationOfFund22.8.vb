' Keeps the derived figures on a fund-utilization form in step as text boxes and spreadsheet grids
' are edited, with each result feeding the next control in a chain. Each grid handler first zeroes
' its total boxes. It then walks every non-empty row, fills the computed columns, adds each column
' into its total, and for some grids writes subtotals into fixed cells of the balance-sheet grid.
' Some handlers call other handlers directly with Nothing arguments, so that dependent figures are
' recomputed right away and in a fixed order. Val is used throughout, so blank or non-numeric text
' counts as 0. Button handlers show and place the schedule panels.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Partial Public Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    Private Sub txtCorpusDonationUS80G_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Voluntary corpus is the sum of the two corpus donation boxes. The next handler is then
        ' called directly, so the exempt amount is refreshed in the same pass.
        txtVoluntryCorpus.Text = Val(txtCorpusDonationUS80G.Text) + Val(txtCorpusOtherThan80G.Text)
        txtVoluntryCorpus_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub txtVoluntryCorpus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Exempt corpus is voluntary corpus minus the non-exempt part, floored at zero. For
        ' example, 500 voluntary and 700 non-exempt gives -200, which is stored as 0. After that,
        ' txtTotal_TextChanged is invoked.
        txtCorpusExemption.Text = Val(txtVoluntryCorpus.Text) - Val(txtCorpusNotExemption.Text)
        If Val(txtCorpusExemption.Text) < 0 Then
            txtCorpusExemption.Text = 0
        End If
        txtTotal_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub txtIncomeChargeable11B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Adds nine income and disallowance boxes into the total addition. A blank box adds
        ' nothing.
        txtTotalAddition.Text = Val(txtIncomeChargeable11B.Text) + Val(txtIncomeChargeable113.Text) + Val(txtIncomeExemptionUs11.Text) + Val(txtOtherIncomeExemptionUs11.Text) + Val(txtIncomeChargeableUs12.Text) + Val(txtAmtDsllwblUs111RWS40AIA.Text) + Val(txtAmtExemption11D2017.Text) + Val(txtIncExp3BUS80G.Text) + Val(txtIncExp1BUS80G.Text)
    End Sub

    Private Sub sprSchKPartB_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        ' The totals are reset before the loop because each one is built by reading its own box
        ' back and adding to it. Without the reset, a second run would count every row twice.
        txtTotOpeningBlc.Text = 0
        txtTotReceivedCorpus.Text = 0
        txtTotAppliedPY.Text = 0
        txtTotAmtDepositedBack.Text = 0
        txtTotClosingBlc.Text = 0
        txtTotInvestment_11_5.Text = 0
        txtTotInvestment_11_5_Other.Text = 0
        Dim c As Short
        Dim dAmount80G2B, dAmountCOOT As Double
        dAmount80G2B = 0
        dAmountCOOT = 0
        For c = 0 To sprSchKPartB_Sheet1.NonEmptyRowCount - 1
            ' Closing balance in column 6 is columns 1 + 2 + 4 minus column 3, floored at zero.
            ' For example, opening 1000, received 200, deposited back 50 and applied 300 gives
            ' 950.
            If Val(sprSchKPartB_Sheet1.Cells(c, 1).Value) + Val(sprSchKPartB_Sheet1.Cells(c, 2).Value) + Val(sprSchKPartB_Sheet1.Cells(c, 4).Value) - Val(sprSchKPartB_Sheet1.Cells(c, 3).Value) < 0 Then
                sprSchKPartB_Sheet1.Cells(c, 6).Value = 0
            Else
                sprSchKPartB_Sheet1.Cells(c, 6).Value = Val(sprSchKPartB_Sheet1.Cells(c, 1).Value) + Val(sprSchKPartB_Sheet1.Cells(c, 2).Value) + Val(sprSchKPartB_Sheet1.Cells(c, 4).Value) - Val(sprSchKPartB_Sheet1.Cells(c, 3).Value)
            End If
            txtTotOpeningBlc.Text = Val(txtTotOpeningBlc.Text) + Val(sprSchKPartB_Sheet1.Cells(c, 1).Value)
            txtTotReceivedCorpus.Text = Val(txtTotReceivedCorpus.Text) + Val(sprSchKPartB_Sheet1.Cells(c, 2).Value)
            txtTotAppliedPY.Text = Val(txtTotAppliedPY.Text) + Val(sprSchKPartB_Sheet1.Cells(c, 3).Value)
            txtTotAmtDepositedBack.Text = Val(txtTotAmtDepositedBack.Text) + Val(sprSchKPartB_Sheet1.Cells(c, 4).Value)
            txtTotClosingBlc.Text = Val(txtTotClosingBlc.Text) + Val(sprSchKPartB_Sheet1.Cells(c, 6).Value)
            txtTotInvestment_11_5.Text = Val(txtTotInvestment_11_5.Text) + Val(sprSchKPartB_Sheet1.Cells(c, 7).Value)
            txtTotInvestment_11_5_Other.Text = Val(txtTotInvestment_11_5_Other.Text) + Val(sprSchKPartB_Sheet1.Cells(c, 8).Value)
            ' The tag in column 0 picks the bucket. Only "(80G2B)" goes to the first subtotal, and
            ' every other row, including an untagged one, goes to the second.
            If sprSchKPartB_Sheet1.Cells(c, 0).Value = "(80G2B)" Then
                dAmount80G2B = dAmount80G2B + Val(sprSchKPartB_Sheet1.Cells(c, 6).Value)
            Else
                dAmountCOOT = dAmountCOOT + Val(sprSchKPartB_Sheet1.Cells(c, 6).Value)
            End If
        Next c
        ' The two subtotals go into fixed rows 2 and 3, column 6, of the balance-sheet grid. Row 2
        ' is also written by txtTotClosingBlc_TextChanged, so the value left there is whichever
        ' write ran last.
        sprBalanceSheet_Sheet1.Cells(2, 6).Value = dAmount80G2B
        sprBalanceSheet_Sheet1.Cells(3, 6).Value = dAmountCOOT
        ' These lines pass the new totals on to the boxes that other calculations read.
        txtAmtAppliedSpecifiedMode.Text = Val(txtTotAmtDepositedBack.Text)
        txtCorpusNotExemption.Text = Val(txtTotInvestment_11_5_Other.Text)
    End Sub

    Private Sub sprSchjA2_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        txtA2TotOpeningBlc.Text = 0
        txtA2TotLoanBorrow.Text = 0
        txtA2TotAppliedPY.Text = 0
        txtA2TotRepayment.Text = 0
        txtA2TotClosingBlc.Text = 0
        txtA2TotInvestment_11_5.Text = 0
        txtA2TotInvestment_11_5_Other.Text = 0
        Dim c As Short
        For c = 0 To sprSchjA2_Sheet1.NonEmptyRowCount - 1
            ' Column 5 is column 0 + column 1 minus column 3 and is not floored. Column 7 is
            ' column 5 minus column 6, floored at zero. For example, 1000 + 500 - 200 = 1300, and
            ' with 400 in column 6 that gives 900. Column 2 feeds only its total.
            sprSchjA2_Sheet1.Cells(c, 5).Value = Val(sprSchjA2_Sheet1.Cells(c, 0).Value) + Val(sprSchjA2_Sheet1.Cells(c, 1).Value) - Val(sprSchjA2_Sheet1.Cells(c, 3).Value)
            If Val(sprSchjA2_Sheet1.Cells(c, 5).Value) - Val(sprSchjA2_Sheet1.Cells(c, 6).Value) < 0 Then
                sprSchjA2_Sheet1.Cells(c, 7).Value = 0
            Else
                sprSchjA2_Sheet1.Cells(c, 7).Value = Val(sprSchjA2_Sheet1.Cells(c, 5).Value) - Val(sprSchjA2_Sheet1.Cells(c, 6).Value)
            End If
            txtA2TotOpeningBlc.Text = Val(txtA2TotOpeningBlc.Text) + Val(sprSchjA2_Sheet1.Cells(c, 0).Value)
            txtA2TotLoanBorrow.Text = Val(txtA2TotLoanBorrow.Text) + Val(sprSchjA2_Sheet1.Cells(c, 1).Value)
            txtA2TotAppliedPY.Text = Val(txtA2TotAppliedPY.Text) + Val(sprSchjA2_Sheet1.Cells(c, 2).Value)
            txtA2TotRepayment.Text = Val(txtA2TotRepayment.Text) + Val(sprSchjA2_Sheet1.Cells(c, 3).Value)
            txtA2TotClosingBlc.Text = Val(txtA2TotClosingBlc.Text) + Val(sprSchjA2_Sheet1.Cells(c, 5).Value)
            txtA2TotInvestment_11_5.Text = Val(txtA2TotInvestment_11_5.Text) + Val(sprSchjA2_Sheet1.Cells(c, 6).Value)
            txtA2TotInvestment_11_5_Other.Text = Val(txtA2TotInvestment_11_5_Other.Text) + Val(sprSchjA2_Sheet1.Cells(c, 7).Value)
        Next c
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pnlD.Visible = False
    End Sub

    Private Sub btnSchD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pnlD.Visible = True
        ' The panel gets a fixed position and height and is made 50 pixels narrower than the
        ' utilization panel. The schedule grid is sized to the panel's width.
        pnlD.Location = New Point(20, 224)
        pnlD.Height = 389
        pnlD.Width = pnlUtilization.Width - 50
        sprScheduleD.Width = pnlD.Width
        pnlD.BringToFront()
    End Sub

    Private Sub txtTotInvestment_11_5_Other_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtCorpusNotExemption.Text = Val(txtTotInvestment_11_5_Other.Text)
    End Sub

    Private Sub sprER20_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        ' Applied amount is taken from a single fixed cell, row 49, column 1.
        txtAmtApplied.Text = Val(sprER20_Sheet1.Cells(49, 1).Value)
    End Sub

    Private Sub txtA2TotRepayment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtRepaymentOfLoan.Text = Val(txtA2TotRepayment.Text)
    End Sub
    Private Sub txtTotAmtDepositedBack_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtAmtAppliedSpecifiedMode.Text = Val(txtTotAmtDepositedBack.Text)
    End Sub

    Private Sub sprBalanceSheet_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        ' Controls.Add moves grbER onto TabPage9 from wherever it was. strSchName is set before
        ' ScheduleDetail is called.
        TabPage9.Controls.Add(grbER)
        strSchName = "SchBS"
        grbER.Visible = True
        grbER.BringToFront()
        Call ScheduleDetail()
    End Sub

    Private Sub txtTotClosingBlc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Copies the whole closing-balance total into balance-sheet cell (2, 6). The Part B grid
        ' handler writes only its "(80G2B)" subtotal into that same cell.
        sprBalanceSheet_Sheet1.Cells(2, 6).Value = Val(txtTotClosingBlc.Text)
    End Sub

    ''' <summary>
    ''' Runs when sprSchJB changes but reads the rows of sprPartA_Sheet1. Column 3 of each row is
    ''' split by its column 0 tag into "(CO80G)", "(COOT)" and all other rows. The three sums go to
    ''' balance-sheet rows 21 to 23, column 6, and every row also goes into the overall total.
    ''' </summary>
    Private Sub sprPartA_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchJB.Change
        txtTotSchJb.Text = 0
        Dim c As Short
        Dim dd, cc, cd As Double
        dd = 0
        cc = 0
        cd = 0
        For c = 0 To sprPartA_Sheet1.NonEmptyRowCount - 1
            If sprPartA_Sheet1.Cells(c, 0).Value = "(CO80G)" Then
                dd = dd + Val(sprPartA_Sheet1.Cells(c, 3).Value)
            ElseIf sprPartA_Sheet1.Cells(c, 0).Value = "(COOT)" Then
                cc = cc + Val(sprPartA_Sheet1.Cells(c, 3).Value)
            Else
                cd = cd + Val(sprPartA_Sheet1.Cells(c, 3).Value)
            End If
            txtTotSchJb.Text = Val(txtTotSchJb.Text) + Val(sprPartA_Sheet1.Cells(c, 3).Value)
        Next c
        sprBalanceSheet_Sheet1.Cells(21, 6).Value = dd
        sprBalanceSheet_Sheet1.Cells(22, 6).Value = cc
        sprBalanceSheet_Sheet1.Cells(23, 6).Value = cd
    End Sub

    Private Sub sprSchKPartB_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        ' Choosing a tag from a combo cell can move a row into a different subtotal, so the whole
        ' grid is recalculated when the dropdown closes.
        sprSchKPartB_Change(Nothing, Nothing)

    End Sub

    Private Sub txtTotAmtAppDrngYrCapAcc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Allowed application is the amount applied during the year, minus the amount not paid in
        ' the previous year, plus the amount paid in the previous year. For example, 1000 - 200 +
        ' 50 = 850.
        txtTotAmountAllowedApplication.Text = Val(txtTotAmtAppDrngYrCapAcc.Text) - Val(txtAmountNotPaidPY.Text) + Val(txtAmountPaidPY.Text)
    End Sub

    Private Sub chkAuto6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The checkbox works as a one-shot trigger: it computes only while checked and then clears
        ' itself. If this handler is bound to CheckedChanged, the reset calls it again, and that
        ' second call does nothing because the box is unchecked.
        If chkAuto6.Checked = True Then
            ' When CorpusFundExempt returns True, the held income is voluntary contribution plus
            ' previous-year aggregate income. Otherwise it is voluntary contribution plus
            ' voluntary corpus plus the non-exempt corpus.
            If CorpusFundExempt() = True Then
                txtIncomeHeldUnderTrust.Text = Val(txtVolContribution.Text) + Val(txtPreYrAggrIncome.Text)
            Else
                txtIncomeHeldUnderTrust.Text = Val(txtVolContribution.Text) + Val(txtVoluntryCorpus.Text) + Val(txtCorpusNotExemption.Text)
            End If
        End If
        chkAuto6.Checked = False
    End Sub


    Private Sub txtCorpusExemption_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
