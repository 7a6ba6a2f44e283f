' Prints whichever spreadsheet grid the user last clicked, keeps several derived tax text boxes in
' step with their inputs, and adds rows to some grids as the user moves past the last one. Each
' grid's MouseDown handler stores that grid in the shared activeSpread field, and mnuPrint_Click
' reads it, so the user must click a grid before printing. Printing goes through PrintSpreadSheet
' with a page header built from the assessee name, the A.Y. box and the active control's Tag; some
' grids also get a total footer. The TextChanged handlers form chains:
' txtTotalTaxesPaid_TextChanged writes txtTaxPayable, whose own handler then rounds it. Clicking a
' row of the validation grid opens the tab and focuses the control named in that row's cell tags.
Imports FarPoint.Win
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strPrintCriteria As String
        Dim strPageTile As String
        ' activeSpread stays Nothing until some grid's MouseDown handler has run, so the user is
        ' asked to click a sheet first and nothing is printed.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Return
        End If

        ' In FarPoint print headers "/n" starts a new line, so each part of the title prints on
        ' its own line with a blank line between parts. The last part is the Tag of whatever
        ' control currently has focus.
        strPageTile = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-7 " & "/n /n" + Me.ActiveControl.Tag + "/n"

        ' The grid is chosen by its control Name, so renaming a grid without updating its Case
        ' string means it silently prints nothing. Grids with no total box print only when the
        ' sheet has at least one non-empty row, and strPrintCriteria is left unset for them. Grids
        ' tied to a total box print only when Val of that box is above zero. For example, "0", ""
        ' or "abc" all give 0 and skip the print.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprAuditDetails"
                If sprAuditDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprOtherDetailB1"
                If sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprAmtAccumulatedDetail"
                If sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchKPartB"
                If sprSchKPartB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchKPartC"
                If sprSchKPartC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchKPartD"
                If sprSchKPartD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchKPartE"
                If sprSchKPartE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchLAuthorName"
                If sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchLNamePY"
                If sprSchLNamePY_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchLContribution"
                If sprSchLContribution_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchLRelativesName"
                If sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            ' The footer codes set font size 9 (/fz"9"), turn bold on (/fb1) and right-align (/r).
            ' For example, a house property total of 1250 gives the footer /fz"9"/fb1/rTotal:
            ' 1250. This case alone keeps a space after the colon.
            Case "sprHouseProperty"

                If Val(txtHousePropIncome.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal: " & txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprOSOther"

                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprIncChargebleIT3"

                If Val(txtSITAXTotal.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprAdvanceTax"

                If Val(txtTotalSATax.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal:" & txtTotalSATax.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprTDS16"

                If Val(txtTotalTDS16.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal:" & txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprTDS16A"

                If Val(txtTDS16A.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal:" & txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprTDS26QB"

                If Val(txtSellerTDS.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal:" & txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprTCS"

                If Val(txtTotalTCS.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            ' This grid's footer shows txtTotTaxOnFSI, so the grid prints only while that box
            ' holds a positive amount, however many rows it has.
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strPrintCriteria = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchBA"

                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprITR2SchdFSI"

                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprITR2SchFAC"

                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprITR2SchFAD"

                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprITR2SchFAE"

                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprITR2SchFAF"

                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprITR2SchFAG"

                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprSchITR2FAA"

                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprITR2SchFAB"

                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprITR2CoOwnerProp"

                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If
            Case "sprTenantDetails"

                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPageTile, strPrintCriteria)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' When AdvanceNext is True, the user is moving forward past the end of the sheet, so one row
    ''' is appended and entry can continue without a separate add-row action. The same pattern is
    ''' used for sprSchBA and sprOSOther.
    ''' </summary>
    Private Sub sprTenantDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)

        If e.AdvanceNext = True Then
            sprTenantDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each MouseDown handler below does one thing: it records its grid as the print target for
    ''' mnuPrint_Click. A new grid that should be printable needs both a handler like this and a
    ''' Case in mnuPrint_Click.
    ''' </summary>
    Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprAmtAccumulatedDetail_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = Me.sprAmtAccumulatedDetail
    End Sub

    Private Sub sprAuditDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)

    End Sub

    Private Sub sprAuditDetails_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)

    End Sub

    Private Sub sprAuditDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprAuditDetails
    End Sub

    Private Sub sprAuditSec_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprAuditSec

    End Sub

    Private Sub sprHouseProperty_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprIncChargebleIT3
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprITR2CoOwnerProp
    End Sub

    Private Sub sprITR2SchdFSI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        activeSpread = sprITR2SchdFSI
    End Sub

    Private Sub sprITR2SchdTR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprITR2SchdTR

    End Sub

    Private Sub sprITR2SchFAB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprITR2SchFAB
    End Sub

    Private Sub sprITR2SchFAC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprITR2SchFAC
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprITR2SchFAD
    End Sub

    Private Sub sprITR2SchFAE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprITR2SchFAF
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprITR2SchFAG
    End Sub

    Private Sub sprOtherDetailB1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprOtherDetailB1
    End Sub

    ''' <summary>
    ''' Grows the BA sheet by one row when the user advances past its end. Print only checks
    ''' NonEmptyRowCount, so rows added here and left blank do not trigger printing.
    ''' </summary>
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchBA
    End Sub

    Private Sub sprSchITR2FAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchITR2FAA
    End Sub

    Private Sub sprSchKPartB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchKPartB
    End Sub

    Private Sub sprSchKPartC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchKPartC
    End Sub

    Private Sub sprSchKPartD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchKPartD
    End Sub

    Private Sub sprSchKPartE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchKPartE
    End Sub

    Private Sub sprSchLAuthorName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchLAuthorName
    End Sub

    Private Sub sprSchLContribution_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchLContribution
    End Sub

    Private Sub sprSchLNamePY_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchLNamePY
    End Sub

    Private Sub sprSchLRelativesName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchLRelativesName
    End Sub

    Private Sub sprTCS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprTCS
    End Sub

    Private Sub sprTDS16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprTDS16
    End Sub

    Private Sub sprTDS16A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprTDS26QB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprTDS26QB
    End Sub

    Private Sub sprTenantDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprTenantDetails
    End Sub

    ''' <summary>
    ''' Grows the other-sources sheet when the user advances past its end. Printing this grid
    ''' depends on txtOtherGrossIncome, not on how many rows it has.
    ''' </summary>
    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' HPCalculation is called with the edited column index for every column except column 0. The
    ''' row 4 check runs for every column, column 0 included. When row 4 of the edited column holds
    ''' "False", row 5 of that column is forced to 1.
    ''' </summary>
    Private Sub sprHouseProperty_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        If e.Column > 0 Then
            HPCalculation(e.Column)
        End If
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' The tooltip text is set each time the pointer enters the picture box, and it names F5 as the
    ''' shortcut for the same action.
    ''' </summary>
    Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub sprOSOther_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprOSOther
    End Sub

    ''' <summary>
    ''' Each validation row keeps the target tab's key in the Tag of column 0 and the target
    ''' control's name in the Tag of column 1. Rows whose column 1 Tag is empty do nothing. The tab
    ''' is selected before focusing so that the control sits on the visible page. Find with True
    ''' searches nested containers too, and FirstOrDefault takes the first control with that name.
    ''' </summary>
    Private Sub sprValidation_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs)
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            Me.ITRTab.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim Ctl As New Control
            Ctl = Me.Controls.Find(sprValidation_Sheet1.Cells(e.Row, 1).Tag, True).FirstOrDefault
            Ctl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The two results are mutually exclusive. For example, 115JB tax 500 and other-provisions tax
    ''' 800 give 300 in txtAmtOfTaxWithCred and 0 in MATC cell (10,2). With 900 and 800, the box
    ''' gets 0 and the cell gets 100. Equal values put 0 in both. This runs only when the
    ''' other-provisions box changes, so editing txtTaxUs115JBCurrAssYr alone does not recompute
    ''' either result.
    ''' </summary>
    Private Sub txtTaxOthProvCurrAssYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(txtTaxUs115JBCurrAssYr.Text) < Val(txtTaxOthProvCurrAssYr.Text) Then
            txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
        Else
            txtAmtOfTaxWithCred.Text = 0
        End If

        If Val(txtTaxUs115JBCurrAssYr.Text) > Val(txtTaxOthProvCurrAssYr.Text) Then
            sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
        Else
            sprMATC_Sheet1.Cells(10, 2).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' txtTDSPaid is the sum of the 16A and seller TDS boxes, and both boxes' handlers recompute
    ''' it, so a change to either one keeps it current. Val reads only the leading number, so
    ''' "1,000" counts as 1 and "12abc" as 12.
    ''' </summary>
    Private Sub txtTDS16A_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        txtTDSPaid.Text = Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    ''' <summary>
    ''' Same sum as txtTDS16A_TextChanged, repeated so that edits to the seller TDS box also refresh
    ''' txtTDSPaid.
    ''' </summary>
    Private Sub txtSellerTDS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTDSPaid.Text = Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    ''' <summary>
    ''' txtTCSPaid mirrors the numeric value of txtTotalTCS, so non-numeric text shows as 0.
    ''' </summary>
    Private Sub txtTotalTCS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ''' <summary>
    ''' Exactly one of payable and refund is non-zero, unless both amounts are equal, in which case
    ''' both are 0. For example, liability 1000 and paid 700 give payable 300 and refund 0. Paid
    ''' 1200 gives refund 200 and payable 0. This handler reacts only to the taxes-paid box, so a
    ''' change in txtAggregateLiability alone leaves both results stale.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text) Then
            txtTaxPayable.Text = Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)
            txtRefund.Text = "0"
        Else
            txtRefund.Text = Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text)
            txtTaxPayable.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' The rounded value is written back into the same box, which raises TextChanged again.
    ''' WinForms raises that event only when the text actually changes, so the re-entry stops once
    ''' rounding gives the same text. Any value txtTotalTaxesPaid_TextChanged writes here passes
    ''' through this rounding.
    ''' </summary>
    Private Sub txtTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTaxPayable.Text = System.Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub

End Class
