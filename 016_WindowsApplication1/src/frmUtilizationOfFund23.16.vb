' Event handlers for a fund-utilization form that show and hide detail panels, recompute derived
' amounts in text boxes as their inputs change, copy values into spreadsheet cells, open other
' forms and cycle a label's colour. The two TextChanged handlers form a chain: the first writes
' txtCorpusNotExemption, and that write raises the second handler, which recomputes txt7Total.
Imports FarPoint.Win.Spread
Imports Vb = Microsoft.VisualBasic
Imports System.Math

Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    Private Sub btnSchIB2_Click(sender As System.Object, e As System.EventArgs) Handles btnSchIB2.Click

        ' Positions the details panel below the top of the form and sizes it 50 pixels narrower
        ' than pnlUtilization, then widens the grid to match so it fills the panel.
        pnlDetails.Visible = True
        pnlDetails.Location = New Point(20, 224)
        pnlDetails.Size = New Size(pnlUtilization.Width - 50, 520)
        sprAccumulated.Width = pnlDetails.Width
        pnlDetails.BringToFront()
    End Sub

    Private Sub btnSchAclose_Click(sender As System.Object, e As System.EventArgs) Handles btnSchAclose.Click
        ' Closing the panel copies the grid's cell at row index 33, column index 3 into the
        ' applied amount; Val turns non-numeric text into 0.
        txtAmtApplied.Text = Val(sprER20_Sheet1.Cells(33, 3).Value)
        pnlER.Visible = False
    End Sub

    Private Sub txtVolContribution_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtVolContribution.TextChanged, txtVoluntryCorpus.TextChanged, txtPreYrAggrIncome.TextChanged, txtAmtExemption11C.TextChanged
        ' The sum is recomputed only for these two return types; for others the previous value
        ' stays, though the clamp below still runs. Example: 100 + 50 + 20 - 200 gives -30,
        ' clamped to 0.
        If cboReturnFurnished.Text = "139-4A" Or cboReturnFurnished.Text = "139-4C" Then
            txtCorpusNotExemption.Text = Val(txtVolContribution.Text) + Val(txtVoluntryCorpus.Text) + Val(txtPreYrAggrIncome.Text) - Val(txtAmtExemption11C.Text)
        End If
        ' Setting this text raises the handler below, so txt7Total follows every change here.
        If Val(txtCorpusNotExemption.Text) < 0 Then txtCorpusNotExemption.Text = 0

    End Sub

    Private Sub txtBusinessTrustIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCorpusNotExemption.TextChanged, txtTotalAddition.TextChanged, txtTotal.TextChanged, txtBusinessTrustIncome.TextChanged
        ' A negative difference is floored at 0 before the additions. Example: 500 - 700 gives 0,
        ' then 0 + 30 + 10 gives 40.
        Dim NetPrevYrCorpusWastage As Double = Val(txtCorpusNotExemption.Text) - Val(txtTotal.Text)
        If NetPrevYrCorpusWastage < 0 Then NetPrevYrCorpusWastage = 0
        txt7Total.Text = NetPrevYrCorpusWastage + Val(txtTotalAddition.Text) + Val(txtBusinessTrustIncome.Text)
        If Val(txt7Total.Text) < 0 Then txt7Total.Text = 0
    End Sub

    Private Sub Label120_Click(sender As System.Object, e As System.EventArgs) Handles Label120.Click
        System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2021-02/ITR-7_GUIDANCE_NOTE.pdf#")

    End Sub

    Private Sub Label121_Click(sender As System.Object, e As System.EventArgs) Handles Label121.Click
        System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2022-10/ITR-7%20FAQ.pdf#")

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' A new Random is built on each tick; Next(0, 255) excludes 255, and the random alpha can
        ' leave the label nearly transparent.
        Dim RandonNumber = New Random()
        Dim Alpha = RandonNumber.Next(0, 255)
        Dim Red = RandonNumber.Next(0, 255)
        Dim Green = RandonNumber.Next(0, 255)
        Dim Blue = RandonNumber.Next(0, 255)
        Label120.ForeColor = Color.FromArgb(Alpha, Red, Green, Blue)

    End Sub

    Private Sub sprERDetails_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprERDetails.ButtonClicked

    End Sub

    Private Sub txtTotAmountNotAppliedCurrAY_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotAmountNotAppliedCurrAY.TextChanged
        ' Mirrors the not-applied amount into the 115BBI grid at row index 2, column index 1.
        spr115BBI_Sheet1.Cells(2, 1).Value = Val(txtTotAmountNotAppliedCurrAY.Text)
    End Sub

    Private Sub sprBalanceSheet_Change(sender As Object, e As ChangeEventArgs) Handles sprBalanceSheet.Change

    End Sub

    Private Sub Label123_Click(sender As System.Object, e As System.EventArgs) Handles Label123.Click
        ' Shows the form through its default instance and raises it above other windows.
        frmAssesseeOthInfo.Show()
        frmAssesseeOthInfo.BringToFront()

    End Sub

    Private Sub picAuditdetails_Click(sender As System.Object, e As System.EventArgs) Handles picAuditdetails.Click
        frmBusinessOtherDetails.Show()
        frmBusinessOtherDetails.BringToFront()
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        frmAssesseeIndex.Show()
        frmAssesseeIndex.BringToFront()

    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()

    End Sub

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Label124_Click(sender As System.Object, e As System.EventArgs) Handles lbltaxrate.Click

    End Sub
End Class
