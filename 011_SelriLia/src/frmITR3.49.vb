' Event handlers that keep this form's total text boxes in step with its FarPoint grids. Each sum
' is rebuilt from zero, with the text box itself serving as the running accumulator through Val.
' Further handlers add a row when the user moves past a grid's end, and record the last-clicked
' grid in the shared activeSpread field. Two click handlers pass the PAN, password and date of
' birth either to frmWebBrowser or to a DriverforAutomation Chrome login.
Option Strict Off
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports System.Math
Imports Microsoft.Office.Interop

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums columns 4 and 5 over the NonEmptyRowCount rows into the two totals. Val turns blank
    ''' text into 0, so an empty cell adds nothing.
    ''' </summary>
    Private Sub sprPTI_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        Dim I As Int16
        ' Resetting first makes each change rebuild the totals rather than add to the previous
        ' result.
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For I = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(I, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(I, 5).Value)
        Next
    End Sub

    ''' <summary>
    ''' Stores this grid in the form-level activeSpread field.
    ''' </summary>
    Private Sub sprPTI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPTI.MouseDown
        activeSpread = sprPTI
    End Sub
    ''' <summary>
    ''' strAY is compared as text, so "2018-19" &gt;= "2017-18" is true because "8" sorts after "7"
    ''' in the fourth character. As an example, status "HUF" with "2016-17" sets lblITR to 3.
    ''' </summary>
    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        If strAY >= "2017-18" Then
            If cboStatus.Text = "HUF" Then
                frmWebBrowser.lblITR.Text = 1
            Else
                frmWebBrowser.lblITR.Text = 2
            End If
        Else
            If cboStatus.Text = "HUF" Then
                frmWebBrowser.lblITR.Text = 3
            Else
                frmWebBrowser.lblITR.Text = 4
            End If

        End If

        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        ' Trim removes only the outer spaces. An empty middle name leaves two spaces between the
        ' first and last names.
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    ''' <summary>
    ''' Selects the form name passed to LoginByChrome with the same text comparison of strAY used
    ''' above.
    ''' </summary>
    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        Dim DWInm As New DriverforAutomation
        If strAY >= "2017-18" Then

            DWInm.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-2")
        Else
            DWInm.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-3")
        End If
    End Sub
    ''' <summary>
    ''' Handles both surcharge boxes. Before "2017-18", txtTotSurcharge is left as it was.
    ''' </summary>
    Private Sub txtSurcharge25per_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge25per.TextChanged, txtSurcharge.TextChanged
        If strAY >= "2017-18" Then
            txtTotSurcharge.Text = Val(txtSurcharge.Text) + Val(txtSurcharge25per.Text)
        End If
    End Sub

    ''' <summary>
    ''' Row 6 of column 1 holds the subtotal of rows 0–5. The overall figure adds that subtotal to
    ''' column 1 of sprOSOther. For example, 100 and 50 in rows 0–5 with 200 in sprOSOther give 150
    ''' and 350.
    ''' </summary>
    Private Sub sprOtherGross_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherGross.Change
        Dim I As Int16
        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + Val(sprOtherGross_Sheet1.Cells(5, 1).Value)
        txtOtherGrossIncome.Text = 0
        For I = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(I, 1).Value)
        Next
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
        txtOS115BBE.Text = Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
    End Sub

    ''' <summary>
    ''' Repeats the Change calculation so the totals follow the cell while it is still being edited.
    ''' Any change to one handler has to be made to the other as well.
    ''' </summary>
    Private Sub sprOtherGross_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherGross.EditChange
        Dim I As Int16
        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + Val(sprOtherGross_Sheet1.Cells(5, 1).Value)
        txtOtherGrossIncome.Text = 0
        For I = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(I, 1).Value)
        Next
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
        txtOS115BBE.Text = Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
    End Sub

    ''' <summary>
    ''' Advance with AdvanceNext means the user moved forward past the last cell, so one empty row
    ''' is added to keep entry going.
    ''' </summary>
    Private Sub sprAOPDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAOPDetails.Advance
        If e.AdvanceNext = True Then
            sprAOPDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprImmovableAsset_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImmovableAsset.Advance
        If e.AdvanceNext = True Then
            sprImmovableAsset_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Adds column 9 of the immovable-asset rows, column 10 of the AOP rows and sprSchAL17 rows 1–3
    ''' and 5–9 of column 1. Row 4 is skipped.
    ''' </summary>
    Private Sub CalScheduleAL()
        Dim I As Int16
        txtScheduleAL.Text = 0
        For I = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
            txtScheduleAL.Text = Val(txtScheduleAL.Text) + Val(sprImmovableAsset_Sheet1.Cells(I, 9).Value)
        Next
        For I = 0 To sprAOPDetails_Sheet1.NonEmptyRowCount - 1
            txtScheduleAL.Text = Val(txtScheduleAL.Text) + Val(sprAOPDetails_Sheet1.Cells(I, 10).Value)
        Next
        txtScheduleAL.Text = Val(txtScheduleAL.Text) + Val(sprSchAL17_Sheet1.Cells(1, 1).Value) + Val(sprSchAL17_Sheet1.Cells(2, 1).Value) + Val(sprSchAL17_Sheet1.Cells(3, 1).Value) + Val(sprSchAL17_Sheet1.Cells(5, 1).Value) + Val(sprSchAL17_Sheet1.Cells(6, 1).Value) + Val(sprSchAL17_Sheet1.Cells(7, 1).Value) + Val(sprSchAL17_Sheet1.Cells(8, 1).Value) + Val(sprSchAL17_Sheet1.Cells(9, 1).Value)
    End Sub

    Private Sub sprBankForeign_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBankForeign.MouseDown
        activeSpread = sprBankForeign
    End Sub

    ''' <summary>
    ''' Paired with the Leave handler, which calls MinimisedSprad when focus goes.
    ''' </summary>
    Private Sub sprImmovableAsset_Enter(sender As Object, e As EventArgs) Handles sprImmovableAsset.Enter
        MaximiseSpread(sprImmovableAsset)
    End Sub

    Private Sub sprImmovableAsset_Leave(sender As Object, e As EventArgs) Handles sprImmovableAsset.Leave
        MinimisedSprad(sprImmovableAsset)
    End Sub
    Private Sub sprImmovableAsset_MouseDown(sender As Object, e As MouseEventArgs) Handles sprImmovableAsset.MouseDown
        activeSpread = sprImmovableAsset
    End Sub
End Class
