' Event handlers for the frmITR3 form recompute derived cells and text boxes whenever grid cells
' or text boxes change. They also save data through clsSaveData or clsSaveMysqlData, chosen by the
' shared blnIsMySql flag. Every calculation reads fields through Val, so blank or non-numeric
' entries count as zero. Handlers write their results back into other sheets and text boxes, and
' no handler keeps its own state. The form-level fields activeSpread, strsql, strFY and
' intAssesseeNo are shared with code outside these handlers.
Imports FarPoint.Win.Spread

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub sprTDS16A_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS16A.EditChange
        ' The text in column 0 chooses the formula for column 14. For "O - Other PAN", col8 = 1000
        ' and col10 = 100 give 900. Any other row instead gives col5 + col6 - col10, so 600 + 400
        ' - 100 = 900.
        If sprTDS16A_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 10).Value)
        Else
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 6).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 10).Value)
        End If
    End Sub

    Private Sub sprOtherAllowanceDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherAllowanceDetails.Change
        Dim i As Short
        ' The total is cleared so that Val of the empty text starts the running sum at zero.
        txtTotalOtherAllowance.Text = ""

        ' Column 10 of every salary row is zeroed first, so it is rebuilt from scratch on each
        ' change. Without this reset, every edit would add the allowances again on top of the old
        ' sums.
        For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(i, 10).Value = 0
        Next

        For i = 0 To sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalOtherAllowance.Text = Val(txtTotalOtherAllowance.Text) + Val(sprOtherAllowanceDetails_Sheet1.Cells(i, 2).Value)
            Dim SrNo As Short

            ' Column 0 holds a 1-based salary row number. A value of zero, a blank, or a number
            ' above the salary row count sends the amount to row 0. With two salary rows, serial 2
            ' goes to row 1 and serial 3 goes to row 0.
            If Val(sprOtherAllowanceDetails_Sheet1.Cells(i, 0).Value) = 0 Or Val(sprOtherAllowanceDetails_Sheet1.Cells(i, 0).Value) > sprSalary_Sheet1.NonEmptyRowCount Then
                SrNo = 0
            Else
                SrNo = Val(sprOtherAllowanceDetails_Sheet1.Cells(i, 0).Value) - 1
            End If

            sprSalary_Sheet1.Cells(SrNo, 10).Value = Val(sprSalary_Sheet1.Cells(SrNo, 10).Value) + Val(sprOtherAllowanceDetails_Sheet1.Cells(i, 2).Value)
        Next

    End Sub

    Private Sub sprOtherExemptDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOtherExemptDetails.MouseDown
        ' Records in the form-level activeSpread field which grid was clicked most recently.
        activeSpread = sprOtherExemptDetails
    End Sub

    Private Sub sprOtherAllowanceDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOtherAllowanceDetails.MouseDown
        activeSpread = sprOtherAllowanceDetails
    End Sub

    Private Sub txtBPSalary_TextChanged(sender As Object, e As EventArgs) Handles txtBPBonus.TextChanged, txtBPCommission.TextChanged, txtBPInterest.TextChanged, txtBPOther.TextChanged, txtBPSalary.TextChanged
        ' Sums the five text boxes into cell (42, 5) as text. For example, salary "1000" plus a
        ' blank bonus gives 1000.
        sprSchBP_Sheet1.Cells(42, 5).Text = Val(txtBPSalary.Text) + Val(txtBPBonus.Text) + Val(txtBPCommission.Text) + Val(txtBPInterest.Text) + Val(txtBPOther.Text)
    End Sub

    Private Sub btnBPOk_Click(sender As Object, e As EventArgs) Handles btnBPOk.Click
        grbOtherInc.Visible = False
    End Sub

    Private Sub sprOtherAllowanceDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOtherAllowanceDetails.Advance

        If e.AdvanceNext = True Then
            ' Pressing advance past the last cell appends a row, so entry can continue without a
            ' fixed row limit.
            sprOtherAllowanceDetails_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub txtOSbnksaving_TextChanged(sender As Object, e As EventArgs) Handles txtOSbnksaving.TextChanged, txtOSotherinterest.TextChanged, txtOSTaxRefund.TextChanged, txtOSTermDeposit.TextChanged
        txtInterestIncome.Text = Val(txtOSbnksaving.Text) + Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text)
    End Sub

    Private Sub btnSavePL_Click(sender As Object, e As EventArgs) Handles btnSavePL.Click
        Dim objSav As clsSaveData
        Dim objSavMysql As clsSaveMysqlData
        Dim CompName As String
        Dim Answer As DialogResult = MessageBox.Show("Are you sure want to save data in Financial Desktop.", "GalreRen ITeR", MessageBoxButtons.YesNo)

        If Answer = Windows.Forms.DialogResult.Yes Then
            ' Single quotes in strFY are doubled before it is put into the SQL literal. The
            ' assessee number is numeric and is concatenated directly.
            strsql = "select BusinessName from FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "'"
            CompName = Connect.Getsqlvalue(strsql, Nothing).ToString

            ' Both save classes get the same three sheets, the argument 3 and the looked-up
            ' business name. Only the storage backend differs.
            If blnIsMySql = False Then
                objSav = New clsSaveData
                objSav.SaveToPL(sprPLDetails1_Sheet1, sprPLDetails2_Sheet1, sprPLDetails3_Sheet1, 3, CompName)
            Else
                objSavMysql = New clsSaveMysqlData
                objSavMysql.SaveToPL(sprPLDetails1_Sheet1, sprPLDetails2_Sheet1, sprPLDetails3_Sheet1, 3, CompName)
            End If
        End If
    End Sub

    Private Sub chkAutoCalculatrDEM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoCalculatrDEM.CheckedChanged
        If chkAutoCalculatrDEM.Checked Then
            ' The checkbox state is stored as the text "True" or "False" under the setting key
            ' shown.
            AddUpdateApplicationSetting("AutoCalculatrDEP", "True")
        Else
            AddUpdateApplicationSetting("AutoCalculatrDEP", "False")
        End If
    End Sub


    Private Sub sprSchAMTC16_Change(sender As Object, e As ChangeEventArgs) Handles sprSchAMTC16.Change

        ' Row 12, column 1 gets the difference only when it is positive. For example, 500 against
        ' 300 gives 200, and 300 against 500 gives 0.
        If Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) > Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) Then
            sprSchAMTC16_Sheet1.Cells(12, 1).Text = Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value)
        Else
            sprSchAMTC16_Sheet1.Cells(12, 1).Text = 0
        End If
    End Sub

    Private Sub btnSaveToComputation_Click(sender As Object, e As EventArgs) Handles btnSaveToComputation.Click
        Dim objSav As clsSaveData
        Dim objSavMysql As clsSaveMysqlData

        ' In import mode the save runs without asking for confirmation and shows no success
        ' message.
        If blnImportITR = True Then
            If blnIsMySql = False Then
                objSav = New clsSaveData
                objSav.SaveToDataBase("3")
                objSav = Nothing
            Else
                objSavMysql = New clsSaveMysqlData
                objSavMysql.SaveToDataBase("3")
                objSavMysql = Nothing
            End If
        Else
            ' Outside import mode, a confirmation is required because saving replaces existing
            ' income and tax details. Choosing No leaves the data untouched.
            Dim Answer As DialogResult = MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Answer = Windows.Forms.DialogResult.Yes Then
                If blnIsMySql = False Then
                    objSav = New clsSaveData
                    objSav.SaveToDataBase("3")
                    objSav = Nothing
                Else
                    objSavMysql = New clsSaveMysqlData
                    objSavMysql.SaveToDataBase("3")
                    objSavMysql = Nothing
                End If
                MsgBox("Data Saved Successfully..")
            End If
        End If

    End Sub
End Class
