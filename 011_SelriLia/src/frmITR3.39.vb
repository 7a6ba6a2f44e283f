' Part of the ITR-3 form: it prints whichever spreadsheet grid the user last pressed the mouse on,
' and keeps a few derived text boxes in step with their sources. The MouseDown handlers store a
' grid in activeSpread, and mnuPrint_Click reads it back. So a grid must be clicked before the
' print menu does anything, and only grids whose MouseDown sets activeSpread can be reached that
' way. The OS2 grid's Change handler rebuilds the DTAA total, which the print routine later reads
' to decide whether the DTAA grid has anything worth printing. The TextChanged handlers turn
' liability and taxes paid into either a payable or a refund amount, and copy the allowable
' deduction total into the Chapter VI-A box.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source for the payable/refund split below; declared WithEvents so the form can bind handlers
    ''' to it.
    ''' </summary>
    Friend WithEvents txtAggregateLiability As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Only this box's TextChanged triggers the payable/refund recalculation in this class.
    ''' </summary>
    Friend WithEvents txtTotalTaxesPaid As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Prints activeSpread with a header built from the form, choosing per grid whether to print
    ''' and what footer to add. Grids that have a total box print only when that total is positive,
    ''' with the total as the footer. Grids without one print only when their sheet has at least one
    ''' non-empty row, and get no footer. A grid name that matches no Case prints nothing.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

        Dim strSpreadSheetName As String
        Dim strText As String
        Dim strFooter As String

        ' activeSpread is only set by the grids' MouseDown handlers, so it is still Nothing until
        ' the user has clicked a grid.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        '-------------------------------
        strText = "/n /n Assessee Name : " + Me.txtFullName.Text + _
                  "/n /n A. Y.  : " + Me.txtAY.Text + _
                  "/n /n Return of Income : ITR-3 /n /n" + _
                  Me.ActiveControl.Tag + "/n"

        ' Dispatch is by the control's Name string, so renaming a grid in the designer silently
        ' drops it from printing.
        strSpreadSheetName = activeSpread.Name

        Select Case strSpreadSheetName
            Case "sprSalary"
                ' Val returns 0 for empty or non-numeric text, so a blank total counts as not
                ' positive. Unlike every other total-based case, this one calls PrintSpreadSheet
                ' outside the If. The salary grid therefore prints even at zero, just without a
                ' footer.
                If Val(Me.txtSalaryIncome.Text) > 0 Then
                    ' The leading codes are FarPoint print-header codes for font size 9, bold and
                    ' right alignment. They are followed by the literal total text.
                    strFooter = "/fz""9""/fb1/rTotal: " & Me.txtSalaryIncome.Text
                End If

                PrintSpreadSheet(activeSpread, strText, strFooter)

            ' From here on, each total-based case both builds the footer and prints inside the If.
            ' A zero or negative total prints nothing at all. For example, txtHousePropIncome "0"
            ' skips printing, while "12500" prints with footer text ending "Total: 12500".
            Case "sprHouseProperty"
                If Val(Me.txtHousePropIncome.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal: " & Me.txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprCGDeduct"
                If Val(Me.txtTotalDeductClaim.Text) > 0 Then
                    ' No space after the colon here or in the cases that follow, unlike the salary
                    ' and house-property footers.
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprOSOther"
                If Val(Me.txtOtherGrossIncome.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            ' The DTAA total is filled by spros2_Change from the OS2 grid. The DTAA grid is only
            ' printed once that sum is positive.
            Case "sprDTAA"
                If Val(txtDTAA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtDTAA.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduction"
                If Val(Me.txtTotalDeduction.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "spr80GA"
                If Val(Me.txtElgAmtTotal80GA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "spr80GB"
                If Val(Me.txtElgAmtTotal80GB.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "spr80GC"
                If Val(Me.txtElgAmtTotal80GC.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "spr80GD"
                If Val(Me.txtElgAmtTotal80GD.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprIncChargebleIT3"
                If Val(Me.txtSITAXTotal.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprAdvanceTax"
                If Val(Me.txtTotalAdvanceTax.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprTDS16"
                If Val(Me.txtTotalTDS16.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprTDS16A"
                If Val(Me.txtTDS16A.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprTDS26QB"
                If Val(Me.txtSellerTDS.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprITR2SchdTR"
                If Val(Me.txtTotTaxOnFSI.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & Me.txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If


            ' From here on, sheets have no total box, so emptiness is tested with
            ' NonEmptyRowCount. strFooter is never assigned on these paths, so it is passed unset.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If


            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If


            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If


            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If


            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If


            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If


            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct32"
                If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct52"
                If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strText, strFooter)
                End If

        End Select '--> Select Case strSpreadSheetName

    End Sub

    Private Sub sprDetailsofInvfrmPartener_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsofInvfrmPartener.CellClick

    End Sub

    ''' <summary>
    ''' Rebuilds txtDTAA on every edit of the OS2 grid by summing column 6 over the first
    ''' NonEmptyRowCount rows. For example, rows holding 100 and 250 in that column give 350.
    ''' </summary>
    Private Sub spros2_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        ' Int16 limits the loop to 32767 rows.
        Dim i As Int16 = 0
        ' Resetting first keeps the total from growing on repeated edits. Each pass then re-reads
        ' the running text with Val and adds the cell.
        Me.txtDTAA.Text = 0
        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            ' Val turns empty or non-numeric cells into 0, so blank rows inside the counted range
            ' add nothing.
            Me.txtDTAA.Text = Val(Me.txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Marks this grid as the print target for mnuPrint_Click.
    ''' </summary>
    Private Sub sprDetailsofInvfrmPartener_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDetailsofInvfrmPartener.MouseDown
        activeSpread = sprDetailsofInvfrmPartener
    End Sub

    ''' <summary>
    ''' Splits the gap between liability and taxes paid into exactly one of payable or refund,
    ''' setting the other to 0. For example, liability 15000 and paid 12000 give a gap of 3000,
    ''' which goes to payable through RoundNumberToNearest10 and Math.Round. Paid 16000 instead
    ''' sends a gap of 1000 to refund.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTaxesPaid.TextChanged
        ' A gap of exactly zero takes the Else branch, so refund gets the rounded 0 and payable
        ' gets 0.
        If Val(Val(Me.txtAggregateLiability.Text) - Val(Me.txtTotalTaxesPaid.Text)) > 0 Then
            Me.txtTaxPayable.Text = System.Math.Round(RoundNumberToNearest10(Val(Me.txtAggregateLiability.Text) - Val(Me.txtTotalTaxesPaid.Text)))
            Me.txtRefund.Text = 0
        Else
            ' The subtraction is reversed here, so the value passed to rounding is not negative.
            Me.txtRefund.Text = System.Math.Round(RoundNumberToNearest10(Val(Me.txtTotalTaxesPaid.Text) - Val(Me.txtAggregateLiability.Text)))
            Me.txtTaxPayable.Text = 0
        End If
    End Sub


    ''' <summary>
    ''' Mirrors the allowable deduction total into the Chapter VI-A box as a number. Non-numeric
    ''' text arrives there as 0.
    ''' </summary>
    Private Sub txtTotalDeductionAllowable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeductionAllowable.TextChanged

        Me.txtDeductionChapVIA.Text = Val(Me.txtTotalDeductionAllowable.Text)

    End Sub

    Private Sub sprCGDeduct_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles sprCGDeduct.CellClick

    End Sub

    Private Sub sprSchIFPartenerDetail_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles sprSchIFPartenerDetail.CellClick

    End Sub

    ''' <summary>
    ''' Marks this grid as the print target for mnuPrint_Click.
    ''' </summary>
    Private Sub sprSchIFPartenerDetail_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchIFPartenerDetail.MouseDown
        activeSpread = sprSchIFPartenerDetail
    End Sub


End Class
