' Fills the deduction loan-details grid from the house-property borrowing table for the current
' assessee and assessment year, asking first if the grid already holds data. Each fetched record
' is written into the grid row with the same index, and the sheet grows as needed. The grid's
' change handler then runs once for the whole fill.
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    Private Sub btnFillFromHP_Click(sender As Object, e As EventArgs) Handles btnFillFromHP.Click

        ' An empty grid is filled without asking.
        If sprDeductionLoanDetails_Sheet1.NonEmptyRowCount > 0 Then
            If ShowDialogMSG("This will clear the existing Data and Fill Data from House Property.Do you want to continue ?") = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Apostrophes in the year are doubled so the quoted literal stays valid.
        StrSql = "Select * From HPIntBorrowCap WHERE " &
                   " AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"

        Dim tblItem As DataTable

        tblItem = GetTable(StrSql)


        If tblItem.Rows.Count > 0 Then

            For K As Int16 = 0 To tblItem.Rows.Count - 1
                ' Keeps a spare row after the one being written: with RowCount 3, writing row 2
                ' raises it to 4.
                If K >= sprDeductionLoanDetails_Sheet1.RowCount - 1 Then
                    sprDeductionLoanDetails_Sheet1.RowCount += 1
                End If
                sprDeductionLoanDetails_Sheet1.Cells(K, 0).Text = tblItem.Rows(K)("InterestFrom").ToString
                ' Any source value other than "Bank" is shown as "Institution".
                If tblItem.Rows(K)("InterestFrom").ToString <> "Bank" Then
                    sprDeductionLoanDetails_Sheet1.Cells(K, 0).Value = "Institution"
                End If
                sprDeductionLoanDetails_Sheet1.Cells(K, 1).Value = tblItem.Rows(K)("BankName").ToString
                ' Val keeps only leading digits, so "12AB" becomes 12 and text with no leading
                ' digits becomes 0.
                sprDeductionLoanDetails_Sheet1.Cells(K, 2).Value = Val(tblItem.Rows(K)("LoanACNo").ToString)
                sprDeductionLoanDetails_Sheet1.Cells(K, 3).Text = tblItem.Rows(K)("LoanSanctionDate").ToString
                sprDeductionLoanDetails_Sheet1.Cells(K, 4).Value = tblItem.Rows(K)("LoanTotAmt").ToString
                sprDeductionLoanDetails_Sheet1.Cells(K, 5).Value = Val(tblItem.Rows(K)("LoanOutStandingAmt").ToString)
                sprDeductionLoanDetails_Sheet1.Cells(K, 6).Value = tblItem.Rows(K)("IntAmt").ToString
            Next
            ' Passes Nothing for both arguments to rerun the grid's change logic after all rows
            ' are written.
            Call sprDeductionLoanDetails_Change(Nothing, Nothing)
        End If
    End Sub

End Class
