' Keeps this form's summary text boxes in step with its FarPoint Spread grids and interest fields.
' Each grid Change or EditChange handler sets a total box to zero and then adds one column over
' the grid's non-empty rows. Each Advance handler appends a blank row when the user moves forward
' past the end of a sheet. Relief edits and return-date changes also rerun the interest
' calculations, and each of the eight interest text boxes funnels into CalculateTotalInterest,
' which writes txtIntOnTax. The SA tax and tax-paid-before-SA grid changes set
' blnTaxDetailsItemChanged.
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A forward move (AdvanceNext) past the sheet's end adds one row at index RowCount, the end,
    ''' so entry can keep going without a fixed row limit.
    ''' </summary>
    Private Sub sprSATax_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSATax.Advance
        If e.AdvanceNext = True Then
            sprSATax_Sheet1.Rows.Add(sprSATax_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprSATax_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSATax.Change
        Dim intCtr As Integer

        blnTaxDetailsItemChanged = True
        ' The text box doubles as the accumulator: Val reads its current text and each row's
        ' column 4, and blank or non-numeric cells count as 0. For example, rows holding 1000 and
        ' 250.5 give 1250.5.
        txtSAPaid.Text = 0
        For intCtr = 0 To sprSATax_Sheet1.NonEmptyRowCount - 1 Step 1
            txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(intCtr, 4).Value)
        Next
    End Sub

    Private Sub sprTaxPaidBeforeSA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTaxPaidBeforeSA.Advance
        If e.AdvanceNext = True Then
            sprTaxPaidBeforeSA_Sheet1.Rows.Add(sprTaxPaidBeforeSA_Sheet1.RowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Totals column 1, not column 4 as in the SA grid. It only refreshes txtRebate88 and runs no
    ''' follow-on calculation.
    ''' </summary>
    Private Sub sprRebate_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprRebate.EditChange
        Dim intCtr As Integer

        txtRebate88.Text = 0
        For intCtr = 0 To sprRebate_Sheet1.NonEmptyRowCount - 1 Step 1
            txtRebate88.Text = Val(txtRebate88.Text) + Val(sprRebate_Sheet1.Cells(intCtr, 1).Value)
        Next
    End Sub

    Private Sub sprTaxDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTaxDetails.EditChange
        Dim intCtr As Int16

        ' The total is rebuilt only while column 1 is being edited. The sum itself is read from
        ' column 2 of each row.
        If e.Column = 1 Then
            txtTaxOnTotalIncome.Text = 0
            For intCtr = 0 To sprTaxDetails_Sheet1.NonEmptyRowCount - 1 Step 1
                txtTaxOnTotalIncome.Text = Val(txtTaxOnTotalIncome.Text) + Val(sprTaxDetails_Sheet1.Cells(intCtr, 2).Value)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Change fires once a cell value is committed. It refreshes the relief total only, while the
    ''' EditChange handler below also reruns the tax and interest calculations.
    ''' </summary>
    Private Sub sprReliefDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprReliefDetails.Change
        Dim intCtr As Int16

        txtRelief.Text = 0
        For intCtr = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1 Step 1
            txtRelief.Text = Val(txtRelief.Text) + Val(sprReliefDetails_Sheet1.Cells(intCtr, 1).Value)
        Next
    End Sub

    Private Sub sprReliefDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReliefDetails.EditChange
        Dim intCtr As Int16

        txtRelief.Text = 0
        For intCtr = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1 Step 1
            txtRelief.Text = Val(txtRelief.Text) + Val(sprReliefDetails_Sheet1.Cells(intCtr, 1).Value)
        Next

        ' These calls come after txtRelief has been rewritten, so any of them that reads the
        ' relief total sees the new value.
        ReCalculateTaxDetails()
        CalculateTaxPayable()
        CalculateInterest234C()
        CalculateInterest234B()
        CalculateInterest234A()
        CalculateInterest234F()
    End Sub

    ''' <summary>
    ''' Public, unlike the other grid handlers. After totalling column 4 it reruns only the 234B
    ''' interest.
    ''' </summary>
    Public Sub sprTaxPaidBeforeSA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTaxPaidBeforeSA.Change
        Dim intCtr As Int16

        blnTaxDetailsItemChanged = True
        txtTaxPaidBeforeSA.Text = 0
        For intCtr = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTaxPaidBeforeSA.Text = Val(txtTaxPaidBeforeSA.Text) + Val(sprTaxPaidBeforeSA_Sheet1.Cells(intCtr, 4).Value)
        Next
        CalculateInterest234B()
    End Sub

    Private Sub sprSATax_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSATax.EditChange
        Dim intCtr As Integer

        ' Only edits in column 4, the amount column summed here, trigger the total. The result
        ' matches what the Change handler produces.
        If e.Column = 4 Then
            txtSAPaid.Text = 0
            For intCtr = 0 To sprSATax_Sheet1.NonEmptyRowCount - 1 Step 1
                txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(intCtr, 4).Value)
            Next
        End If
    End Sub

    Private Sub sprReliefDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprReliefDetails.Advance
        If e.AdvanceNext = True Then
            sprReliefDetails_Sheet1.Rows.Add(sprReliefDetails_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprRebate_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRebate.Advance
        If e.AdvanceNext = True Then
            sprRebate_Sheet1.Rows.Add(sprRebate_Sheet1.RowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' For each of 234A, 234B, 234C and 234F, a ticked checkbox selects the user-entered box and an
    ''' unticked one selects the computed box. For example, 234A ticked with user 500, and computed
    ''' 120, 0 and 1000 for the rest, gives 1620.
    ''' </summary>
    Private Sub CalculateTotalInterest()
        Dim sngInterestAmount As Double
        sngInterestAmount = 0

        If chk234A.Checked Then
            sngInterestAmount = Val(sngInterestAmount) + Val(txt234AUser.Text)
        Else
            sngInterestAmount = Val(sngInterestAmount) + Val(txt234A.Text)
        End If
        If chk234B.Checked Then
            sngInterestAmount = Val(sngInterestAmount) + Val(txt234BUser.Text)
        Else
            sngInterestAmount = Val(sngInterestAmount) + Val(txt234B.Text)
        End If
        If chk234C.Checked Then
            sngInterestAmount = Val(sngInterestAmount) + Val(txt234CUser.Text)
        Else
            sngInterestAmount = Val(sngInterestAmount) + Val(txt234C.Text)
        End If
        If chk234F.Checked Then
            sngInterestAmount = Val(sngInterestAmount) + Val(txt234FUser.Text)
        Else
            sngInterestAmount = Val(sngInterestAmount) + Val(txt234F.Text)
        End If
        txtIntOnTax.Text = sngInterestAmount
    End Sub

    ''' <summary>
    ''' Both the user and the computed boxes retotal on every text change, so txtIntOnTax follows
    ''' manual edits and recalculated values alike.
    ''' </summary>
    Private Sub txt234AUser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt234AUser.TextChanged
        CalculateTotalInterest()
    End Sub

    Private Sub txt234BUser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt234BUser.TextChanged
        CalculateTotalInterest()
    End Sub

    Private Sub txt234CUser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt234CUser.TextChanged
        CalculateTotalInterest()
    End Sub

    Private Sub txt234FUser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt234FUser.TextChanged
        CalculateTotalInterest()
    End Sub

    Private Sub txt234A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt234A.TextChanged
        CalculateTotalInterest()
    End Sub

    Private Sub txt234B_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt234B.TextChanged
        CalculateTotalInterest()
    End Sub

    Private Sub txt234C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt234C.TextChanged
        CalculateTotalInterest()
    End Sub

    Private Sub txt234F_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt234F.TextChanged
        CalculateTotalInterest()
    End Sub

    Private Sub sprLTCG_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.EditChange
        Dim intCtr As Integer
        ' The total is zeroed on every edit in this grid. Only column 1 edits refill it, summing
        ' column 2.
        txtLTCGTax.Text = 0
        If e.Column = 1 Then
            For intCtr = 0 To sprLTCG_Sheet1.NonEmptyRowCount - 1 Step 1
                txtLTCGTax.Text = Val(txtLTCGTax.Text) + Val(sprLTCG_Sheet1.Cells(intCtr, 2).Value)
            Next
        End If

    End Sub

    Private Sub mskReturnDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskReturnDate.TextChanged
        ' The label is updated on every keystroke, even while the masked date is still incomplete.
        lblInterestAsOnDate.Text = "on " + mskReturnDate.Text
        ' Interest is recalculated only once both masked fields parse as dates. 234C is not rerun
        ' here, and the two uses of And evaluate both IsDate checks.
        If IsDate(mskDueDate.Text) And IsDate(mskReturnDate.Text) Then
            CalculateInterest234A()
            CalculateInterest234B()
            CalculateInterest234F()
        End If
    End Sub
End Class
