' Event handlers on the tax-detail form keep summary text boxes in step with the FarPoint Spread
' grids. Each Change or EditChange handler zeroes its total box and re-adds one grid column over
' the filled rows. Advance handlers append a row when the user moves past the end of a grid, so
' entry can continue. Relief edits, tax-paid changes and return-date changes also rerun the tax
' and interest routines. CalculateTotalInterest builds txtIntOnTax, and the TextChanged handlers
' of the 234A, B, C and F boxes call it so the total follows typed or computed changes.
Imports System.Data.OleDb
Imports System.Math
Imports MySql.Data.MySqlClient

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub sprSATax_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSATax.Advance
        ' Only a forward advance grows the grid; Rows.Add(RowCount, 1) inserts one row at index
        ' RowCount, which is just after the current last row.
        If e.AdvanceNext = True Then
            sprSATax_Sheet1.Rows.Add(sprSATax_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprSATax_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSATax.Change
        Dim inti As Integer

        ' Sets the shared flag blnTaxDetailsItemChanged, which is also set by
        ' sprTaxPaidBeforeSA_Change.
        blnTaxDetailsItemChanged = True

        ' The box is reset, then used as the running accumulator; Val reads the leading number of
        ' the text, so a blank or non-numeric cell adds 0, e.g. cells 1000 and 250.5 give
        ' "1250.5".
        txtSAPaid.Text = 0

        ' Rows 0 through NonEmptyRowCount - 1 are summed; with no filled rows the loop does not
        ' run and the total stays 0.
        For inti = 0 To sprSATax_Sheet1.NonEmptyRowCount - 1
            txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(inti, 4).Value)
        Next
    End Sub

    Private Sub sprTaxPaidBeforeSA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTaxPaidBeforeSA.Advance
        If e.AdvanceNext = True Then
            sprTaxPaidBeforeSA_Sheet1.Rows.Add(sprTaxPaidBeforeSA_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprRebate_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprRebate.EditChange
        Dim inti As Integer
        ' Recomputes the rebate total from column 1 on every edit, whatever column is being
        ' edited.
        txtRebate88.Text = 0
        For inti = 0 To sprRebate_Sheet1.NonEmptyRowCount - 1
            txtRebate88.Text = Val(txtRebate88.Text) + Val(sprRebate_Sheet1.Cells(inti, 1).Value)
        Next
    End Sub

    Private Sub sprTaxDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTaxDetails.EditChange
        Dim sint As Short
        ' Only an edit in column 1 triggers the sum, and the value added is column 2 of each row.
        If e.Column = 1 Then
            txtTaxOnTotalIncome.Text = 0
            ' The Short counter limits this loop to 32767 rows before it overflows.
            For sint = 0 To sprTaxDetails_Sheet1.NonEmptyRowCount - 1
                txtTaxOnTotalIncome.Text = Val(txtTaxOnTotalIncome.Text) + Val(sprTaxDetails_Sheet1.Cells(sint, 2).Value)
            Next
        End If
    End Sub
    Private Sub sprReliefDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprReliefDetails.Change
        Dim sint As Short
        txtRelief.Text = 0
        For sint = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
            txtRelief.Text = Val(txtRelief.Text) + Val(sprReliefDetails_Sheet1.Cells(sint, 1).Value)
        Next
    End Sub

    Private Sub sprReliefDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReliefDetails.EditChange
        Dim sint As Short
        ' Repeats the relief total from sprReliefDetails_Change so the box is current while a cell
        ' is still being edited.
        txtRelief.Text = 0
        For sint = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
            txtRelief.Text = Val(txtRelief.Text) + Val(sprReliefDetails_Sheet1.Cells(sint, 1).Value)
        Next

        ' These calls come after txtRelief is updated, so the tax, payable and interest routines
        ' run with the new relief total; the interest routines run in the order C, B, A, F.
        Call ReCalculateTaxDetails()

        Call CalculateTaxPayable()

        Call CalculateInterest234C()
        Call CalculateInterest234B()
        Call CalculateInterest234A()
        Call CalculateInterest234F()
    End Sub

    Public Sub sprTaxPaidBeforeSA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTaxPaidBeforeSA.Change
        Dim i As Short

        blnTaxDetailsItemChanged = True

        ' Column 4 of each filled row is totalled into txtTaxPaidBeforeSA.
        txtTaxPaidBeforeSA.Text = 0
        For i = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
            txtTaxPaidBeforeSA.Text = Val(txtTaxPaidBeforeSA.Text) + Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
        Next

        ' Of the interest routines, only 234B is rerun when tax paid before self-assessment
        ' changes.
        Call CalculateInterest234B()
    End Sub

    Private Sub sprSATax_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSATax.EditChange
        Dim intSATaxRowCount As Integer

        ' Edits in other columns leave txtSAPaid unchanged; sprSATax_Change recomputes the same
        ' total from column 4 regardless of column.
        If e.Column = 4 Then
            txtSAPaid.Text = 0

            For intSATaxRowCount = 0 To sprSATax_Sheet1.NonEmptyRowCount - 1
                txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(intSATaxRowCount, 4).Value)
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

    Private Sub CalculateTotalInterest()
        ' For each of sections 234A, B, C, F and I, a ticked check box takes the user-entered box
        ' and an unticked one takes the computed box. Example: chk234A ticked with txt234AUser
        ' "500" and txt234A "450", plus txt234B "1200" unticked and all others 0, gives 1700.
        Dim dblTotalInterest As Double

        dblTotalInterest = 0.0
        ' interest U/S 234A
        If chk234A.Checked = True Then
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234AUser.Text)
        Else
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234A.Text)
        End If

        ' interest U/S 234B
        If chk234B.Checked = True Then
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234BUser.Text)
        Else
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234B.Text)
        End If

        ' interest U/S 234C
        If chk234C.Checked = True Then
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234CUser.Text)
        Else
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234C.Text)
        End If

        ' interest U/S 234F
        If chk234F.Checked = True Then
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234FUser.Text)
        Else
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234F.Text)
        End If

        ' interest U/S 234I
        If chk234I.Checked = True Then
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234IUser.Text)
        Else
            dblTotalInterest = Val(dblTotalInterest) + Val(txt234I.Text)
        End If

        ' The total is written back as text, which fires any TextChanged handler on txtIntOnTax.
        txtIntOnTax.Text = dblTotalInterest
    End Sub

    ''' <summary>
    ''' User-entered boxes refresh the total, even if their check box is unticked and the value is
    ''' then ignored.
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
        Dim inti As Integer
        ' Only an edit in column 1 triggers the sum, which adds column 2 of each filled LTCG row.
        If e.Column = 1 Then
            txtLTCGTax.Text = 0
            For inti = 0 To sprLTCG_Sheet1.NonEmptyRowCount - 1
                txtLTCGTax.Text = Val(txtLTCGTax.Text) + Val(sprLTCG_Sheet1.Cells(inti, 2).Value)
            Next
        End If
    End Sub

    Private Sub mskReturnDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskReturnDate.TextChanged
        ' The label always follows the typed return date, even when it is not yet a valid date.
        lblInterestAsOnDate.Text = "on " + mskReturnDate.Text

        ' Interest is recalculated only when both the due date and the return date parse as dates;
        ' 234C is not rerun here.
        If IsDate(mskDueDate.Text) And IsDate(mskReturnDate.Text) Then
            CalculateInterest234A()
            CalculateInterest234B()
            CalculateInterest234F()
        End If
    End Sub
End Class
