' Keeps totals in text boxes and grid cells in step with edits to FarPoint Spread grids, and
' passes the assessee's details to other windows and programs. Each Change or EditChange handler
' rebuilds its total from zero on every event, so a total always shows the grid's current
' contents. MouseDown handlers store the clicked grid in the shared activeSpread field. The login
' and picture handlers copy form fields into frmWebBrowser labels, a DriverforAutomation call or
' the arguments of an external program.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form


    Private Sub sprSchICDS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        Dim i As Int16

        ' The total restarts at 0 before the rows are summed. Val reads only leading digits, so
        ' "1,000" adds 1.
        txtSchICDSTotal.Text = 0

        ' The upper bound is inclusive, so with 3 non-empty rows the loop reads rows 0 to 3.
        For i = 0 To sprSchICDS_Sheet1.NonEmptyRowCount
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    Private Sub sprSchICDS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        ' Records which grid the user last clicked, for code that reads activeSpread.
        activeSpread = sprSchICDS
    End Sub

    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        ' The labels are filled before Show so that frmWebBrowser can read them when it opens.
        ' lblITR gets 3 for HUF and 4 for any other status.
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        If cboStatus.Text = "HUF" Then
            frmWebBrowser.lblITR.Text = 3
        Else
            frmWebBrowser.lblITR.Text = 4
        End If
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)

        ' lblAudited is only ever set to 1 here and is not cleared, so a value from an earlier
        ' click stays.
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        Dim obj As New DriverforAutomation
        ' Passes the PAN, the stored password, the date of birth and the form label "ITR-3".
        obj.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-3")

    End Sub


   
    Private Sub sprOtherGross_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherGross.Change
        Dim i As Int16

        ' Row 7 holds the sum of rows 1 to 6. Row 0 is left out and shown on its own as lottery
        ' winnings. Row 7 is written first because the lines below read it.
        sprOtherGross_Sheet1.Cells(7, 1).Value =
            Val(sprOtherGross_Sheet1.Cells(1, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(2, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(3, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(4, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(5, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(6, 1).Value)

        'ICDS to Heading Other Sources
        txtOtherGrossIncome.Text = 0
        'ICDs for IT Act , Firm & DCIT
        For i = 1 To sprOSOther_Sheet1.NonEmptyRowCount
            ' The loop starts at row 1, so row 0 of sprOSOther is never added. With rows 0 to 2
            ' filled, it reads rows 1, 2 and 3.
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next
        ' Gross other income is the sprOSOther sum plus the row 7 subtotal. For example, 500 plus
        ' 1200 gives 1700.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)

        ' Winning From Lottery
        txtWinningFromLotteries.Text = Val(sprOtherGross_Sheet1.Cells(0, 1).Value)
        txtOS115BBE.Text = Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub


    ''' <summary>
    ''' Repeats sprOtherGross_Change step for step, so any change must be made in both handlers.
    ''' </summary>
    Private Sub sprOtherGross_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherGross.EditChange
        Dim i As Int16

        sprOtherGross_Sheet1.Cells(7, 1).Value =
            Val(sprOtherGross_Sheet1.Cells(1, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(2, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(3, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(4, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(5, 1).Value) +
            Val(sprOtherGross_Sheet1.Cells(6, 1).Value)

        'ICDS to Heading Other Sources
        txtOtherGrossIncome.Text = 0
        'ICDs for IT Act , Firm & DCIT
        For i = 1 To sprOSOther_Sheet1.NonEmptyRowCount
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)

        ' Winning From Lottery
        txtWinningFromLotteries.Text = Val(sprOtherGross_Sheet1.Cells(0, 1).Value)
        txtOS115BBE.Text = Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub


    Private Sub sprImmovableAsset_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImmovableAsset.Advance
        ' Moving past the last cell adds a row, so the user can keep entering properties.
        If e.AdvanceNext Then
            sprImmovableAsset_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Schedule AL is the sum of column 9 of the immovable-asset grid, column 10 of the AOP grid,
    ''' and rows 1 to 9 of the movable grid. With no non-empty rows, the end row is -1 and that loop
    ''' does not run.
    ''' </summary>
    Private Sub CalScheduleAL()
        Dim i As Int16
        Dim intSchEndRow As Int16

        txtScheduleAL.Text = 0

        'For Immovable Property
        intSchEndRow = sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
        For i = 0 To intSchEndRow
            txtScheduleAL.Text = Val(txtScheduleAL.Text) + Val(sprImmovableAsset_Sheet1.Cells(i, 9).Value)
        Next
        'For Details of loan from family member from MOA/AOP/BOI for
        intSchEndRow = sprAOPDetails_Sheet1.NonEmptyRowCount - 1
        For i = 0 To intSchEndRow
            txtScheduleAL.Text = Val(txtScheduleAL.Text) + Val(sprAOPDetails_Sheet1.Cells(i, 10).Value)
        Next
        'Schedule Movables Assets
        txtScheduleAL.Text = Val(txtScheduleAL.Text) +
            Val(sprSchAlMobable_Sheet1.Cells(1, 1).Value) +
            Val(sprSchAlMobable_Sheet1.Cells(2, 1).Value) +
            Val(sprSchAlMobable_Sheet1.Cells(3, 1).Value) +
            Val(sprSchAlMobable_Sheet1.Cells(4, 1).Value) +
            Val(sprSchAlMobable_Sheet1.Cells(5, 1).Value) +
            Val(sprSchAlMobable_Sheet1.Cells(6, 1).Value) +
            Val(sprSchAlMobable_Sheet1.Cells(7, 1).Value) +
            Val(sprSchAlMobable_Sheet1.Cells(8, 1).Value) +
            Val(sprSchAlMobable_Sheet1.Cells(9, 1).Value)
    End Sub

    Private Sub sprImmovableAsset_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprImmovableAsset.EditChange

    End Sub

    Private Sub sprAOPDetails_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprAOPDetails.EditChange

    End Sub


    Private Sub sprSchAlMobable_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprSchAlMobable.EditChange

    End Sub

    Private Sub sprBPSec_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprBPSec.EditChange
        Dim i As Int16
        Dim intSchEndRow As Int16

        intSchEndRow = sprBPSec_Sheet1.NonEmptyRowCount - 1
        ' The sum of column 1 of sprBPSec is written to row 37, column 5 of sprSchBP.
        sprSchBP_Sheet1.Cells(37, 5).Value = 0
        For i = 0 To intSchEndRow
            sprSchBP_Sheet1.Cells(37, 5).Value = Val(sprSchBP_Sheet1.Cells(37, 5).Value) + Val(sprBPSec_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    Private Sub sprBankForeign_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBankForeign.MouseDown
        activeSpread = sprBankForeign
    End Sub

    Private Sub picFin_Click(sender As Object, e As EventArgs) Handles picFin.Click
        ' The external program receives the financial year, the assessee number, "Fin" and then P
        ' or D, chosen by whether LicenseType is "P".
        If LicenseType = "P" Then
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin P")
        Else
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin D")

        End If

    End Sub

    Private Sub sprSchAMTC16_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchAMTC16.Change
        ' Row 11 gets the excess of row 0 over row 1 in column 5, with a floor of zero. For
        ' example, 5000 and 3000 give 2000, while 2000 and 3000 give 0.
        If Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) > Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) Then
            sprSchAMTC16_Sheet1.Cells(11, 1).Text = Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value)
        Else
            sprSchAMTC16_Sheet1.Cells(11, 1).Text = 0
        End If
    End Sub

End Class
