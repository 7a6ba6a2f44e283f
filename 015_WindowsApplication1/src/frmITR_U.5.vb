' Handlers that keep the return form's derived totals in step with what the user types. The five
' income boxes sum into the total head, and that total is taken from the Part B-TI total to give
' the last-valid-return figure. Net payable comes from three liability boxes, and each tax-payment
' grid's fourth column sums into its own 140B box. Clicking a grid stores it in the shared
' activeSpread, which the delete-row menu uses to delete rows and re-total that grid. The
' assessment-year combo switches the option controls between two fixed states.
Imports MySql.Data.MySqlClient
Imports BriteRex.BriteRexMain
Imports RestSharp
Imports RestSharp.Authenticators
Imports Newtonsoft.Json.Linq
Imports System.Threading.Thread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.CancelSave
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Math
Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    Private Sub cboITRUAssyr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboITRUAssyr.SelectedIndexChanged
        ' Each zero written below raises the income-sum handler, which rewrites the total head and
        ' so recomputes the last-valid-return figure. That figure ends as Part B-TI minus 0,
        ' clamped at 0.
        If cboITRUAssyr.Text = "Yes" Then
            ' Runs the subtraction once with the current total head before the income boxes are
            ' zeroed.
            txtITRUTotHead_TextChanged(Nothing, Nothing)
            txtITRUSal.Text = 0
            txtITRUHP.Text = 0
            txtITRUBP.Text = 0
            txtITRUCG.Text = 0
            txtITRUOS.Text = 0
            txtITRUTotHead.Text = 0
            cboITRUField139.Enabled = True
            cboITRUITRType.Enabled = True
            txtITRUAck.Enabled = True
            mskITRUDate.Enabled = True
            ChkRet.Checked = False
            ChkRet.Enabled = False
            ChkIncnotRep.Enabled = True
            ChkHeadInc.Enabled = True
            ChkReducarfwd.Enabled = True
            ChkReduDepr.Enabled = True
            ChkRedTaxcredit.Enabled = True
            ChkRateofTax.Enabled = True
            ChkOtherRate.Enabled = True
            chkLossNotReported.Enabled = True
            Chk148.Enabled = True
            cboITRUTaxcredit.Enabled = False
            Fillheadofincome.Visible = True
        Else
            txtITRUSal.Text = 0
            txtITRUHP.Text = 0
            txtITRUBP.Text = 0
            txtITRUCG.Text = 0
            txtITRUOS.Text = 0
            txtITRUTotHead.Text = 0
            txtITRUtotInconLastValidRet.Text = 0
            cboITRUField139.Text = ""
            cboITRUITRType.Text = ""
            txtITRUAck.Text = ""
            mskITRUDate.Text = ""
            cboITRUField139.Enabled = False
            cboITRUITRType.Enabled = False
            txtITRUAck.Enabled = False
            mskITRUDate.Enabled = False
            ' Checking ChkRet raises ChkRet_CheckedChanged when the state changes, which clears
            ' the tax-credit combo and resets the return grid. The combo is disabled again a few
            ' lines below either way.
            ChkRet.Checked = True
            ChkRet.Enabled = True
            ChkIncnotRep.Checked = False
            ChkHeadInc.Checked = False
            ChkReducarfwd.Checked = False
            ChkReduDepr.Checked = False
            ChkRedTaxcredit.Checked = False
            ChkRateofTax.Checked = False
            ChkOtherRate.Checked = False
            ChkIncnotRep.Enabled = False
            ChkHeadInc.Enabled = False
            ChkReducarfwd.Enabled = False
            ChkReduDepr.Enabled = False
            ChkRedTaxcredit.Enabled = False
            ChkRateofTax.Enabled = False
            ChkOtherRate.Enabled = False
            cboITRUTaxcredit.Enabled = False
            Fillheadofincome.Visible = True
            chkLossNotReported.Enabled = False
            Chk148.Enabled = False
        End If

    End Sub


    Private Sub txtITRUTotHead_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITRUTotHead.TextChanged
        If cboITRUAssyr.Text = "Yes" Then
            ' Example: Part B-TI 500000 minus total head 120000 gives 380000. A total head of
            ' 600000 gives -100000, which the next line clamps to 0.
            txtITRUtotInconLastValidRet.Text = Val(txtITRUTotIncPartBTI.Text) - Val(txtITRUTotHead.Text)
            If Val(txtITRUtotInconLastValidRet.Text) < 0 Then txtITRUtotInconLastValidRet.Text = 0
        Else
            txtITRUtotInconLastValidRet.Text = 0
        End If

    End Sub

    Private Sub txtITRUAddiTaxLia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITRUAddiTaxLia.TextChanged
        ' Adds the refund-not-issued, refund-issued and additional amounts, then floors a negative
        ' sum at 0. Example: 1000 + (-3000) + 500 = -1500 gives 0.
        txtITRUNetAmtPayable.Text = Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Val(txtITRUAggTaxLiaRefundIssue.Text) + Val(txtITRUAddiTaxLia.Text)
        If Val(txtITRUNetAmtPayable.Text) < 0 Then txtITRUNetAmtPayable.Text = 0
    End Sub

    Private Sub sprITRUTxPayment_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRUTxPayment.Change
        ' Resets to 0 first so repeated change events don't add onto an old total. Each pass then
        ' re-parses the box and adds column 3 of one row; Val turns a blank cell into 0.
        txtITRU140B.Text = 0
        For i As Int16 = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
            txtITRU140B.Text = Val(txtITRU140B.Text) + Val(sprITRUTxPayment_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    Private Sub sprITRUTxPayment2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRUTxPayment2.Change
        txtITRU140B2.Text = 0
        ' Same running sum as the first payment grid, written to the second 140B box.
        For i As Int16 = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
            txtITRU140B2.Text = Val(txtITRU140B2.Text) + Val(sprITRUTxPayment2_Sheet1.Cells(i, 3).Value)
        Next

    End Sub

    Private Sub txtITRUSal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITRUSal.TextChanged, txtITRUHP.TextChanged,
                txtITRUOS.TextChanged, txtITRUCG.TextChanged, txtITRUBP.TextChanged
        ' Shared by all five income boxes, so any edit rewrites the total head and fires its own
        ' TextChanged handler.
        txtITRUTotHead.Text = Val(txtITRUSal.Text) + Val(txtITRUHP.Text) + Val(txtITRUBP.Text) + Val(txtITRUCG.Text) + Val(txtITRUOS.Text)
    End Sub

    Private Sub ChkRet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkRet.CheckedChanged
        If ChkRet.Checked = True Then
            cboITRUTaxcredit.Text = ""
            cboITRUTaxcredit.Enabled = False
            ' Setting RowCount to 0 and then to 2 discards every existing row, leaving two empty
            ' ones.
            sprITRUReturn_Sheet1.RowCount = 0
            sprITRUReturn_Sheet1.RowCount = 2
        Else
            cboITRUTaxcredit.Enabled = True
        End If
    End Sub

    Private Sub sprITRUTxPayment_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRUTxPayment.Advance
        ' The grid grows by one row each time the user advances forward past a cell, so entry can
        ' continue without adding rows by hand.
        If e.AdvanceNext = True Then
            sprITRUTxPayment_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITRUTxPayment_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRUTxPayment.MouseDown
        ' Stores this grid as the shared activeSpread that mnuDeleteRow_Click acts on.
        activeSpread = sprITRUTxPayment
    End Sub

    Private Sub sprITRUReport_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRUReport.Advance
        If e.AdvanceNext = True Then
            sprITRUReport_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITRUReportt_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRUReport.MouseDown
        activeSpread = sprITRUTxPayment
    End Sub

    Private Sub sprITRUTxPayment2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRUTxPayment2.Advance
        If e.AdvanceNext = True Then
            sprITRUTxPayment2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITRUTxPayment2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRUTxPayment2.MouseDown
        activeSpread = sprITRUTxPayment2
    End Sub

    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        ' After rows leave the active grid, only the two payment grids have a total to refresh, so
        ' only they are matched by name and re-summed.
        BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
        Select Case activeSpread.Name
            Case "sprITRUTxPayment"
                sprITRUTxPayment_Change(Nothing, Nothing)
            Case "sprITRUTxPayment2"
                sprITRUTxPayment2_Change(Nothing, Nothing)
        End Select
    End Sub

    Private Sub PicFillFrmComputation_Click(sender As Object, e As EventArgs) Handles PicFillFrmComputation.Click
        txtITRUAmtRefundable.Text = 0
        ' Clears TabPage3 before FillFromDB so values from an earlier fill can't survive.
        ' ClalationSN9 runs after the fill so it works on the loaded values.
        ClearControlText(TabPage3)
        FillFromDB()
        ClalationSN9()
        lblFillFrom.Text = "Filled From Computation"

    End Sub

    Private Sub picSATax2_Click(sender As Object, e As EventArgs) Handles picSATax2.Click
        frmChallan280.Show()
        frmChallan280.BringToFront()
        ' Shows the challan form, then passes it the net payable through RoundNumberToNearest10
        ' and sets its txtEC to 0.
        frmChallan280.txtTax.Text = RoundNumberToNearest10(Val(txtITRUNetAmtPayable.Text))
        frmChallan280.txtEC.Text = 0
    End Sub

    Private Sub sprITRUReturn_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRUReturn.MouseDown
        activeSpread = sprITRUTxPayment
    End Sub

End Class
