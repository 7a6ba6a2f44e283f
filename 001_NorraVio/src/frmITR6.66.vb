' Keeps track of which spreadsheet grid on the form the user last clicked, and prints that grid
' from the Preview menu. The print subtitle is built from the assessee name, the assessment year
' and the return type. Some sheets also get a bold, right-aligned total line taken from a form
' textbox. Every MouseDown handler here writes the shared activeSpread field, and mnuPreview_Click
' only reads it, so a sheet must be clicked before Preview does anything. Two ComboCloseUp
' handlers split a "code - text" combo choice into separate cells, and an Advance handler adds
' rows to the co-owner grid as the user moves past its end.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports ElvaTec
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Prints the grid last recorded in activeSpread, but only when that grid has content. If no
    ''' grid has been clicked yet, activeSpread is still Nothing, so the user is told to click a
    ''' sheet first and nothing is printed.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' Stays Nothing unless a case below assigns it, so only the cases that build a "Total:"
        ' string print a total line. Every other sheet is printed with no total.
        Dim totColumns As String
        ' The /n sequences are the same kind of embedded formatting codes as the /fz, /fb and /r
        ' codes in totColumns. They separate the name, the assessment year, the fixed "ITR-6"
        ' label and the active control's Tag text into their own lines. The Tag is joined with +
        ' rather than &, so its value takes part in a late-bound concatenation under Option Strict
        ' Off.
        Dim subTitle As String = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-6 /n /n" + Me.ActiveControl.Tag + "/n"
        ' Dispatches on the control's Name string, so renaming a grid silently drops it from this
        ' list. A name with no matching case prints nothing and shows no message. There are two
        ' kinds of guard: plain grids need NonEmptyRowCount > 0, and grids that have a form total
        ' need Val of that textbox to be above zero.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' NonEmptyRowCount counts rows that hold data anywhere on the sheet. A grid whose
                ' cells are all blank is therefore skipped, even though it may have many rows
                ' allocated.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprHoldingStatus"
                If sprHoldingStatus_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprBusiness"
                If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprKeyPersons"
                If sprKeyPersons_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprShareHolder"
                If sprShareHolder_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprBSDetails"
                If sprBSDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            ' Uses the form's computed total instead of the row count. Val reads the leading
            ' number, so "25000" passes, while "", "abc" or a negative total give zero or less and
            ' skip printing. For "25000" the total line becomes /fz"9"/fb1/rTotal: 25000, which is
            ' small bold text, right-aligned. This case alone puts a space after "Total:".
            Case "sprHouseProperty"
                If Val(txtHousePropIncome.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal: " & txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprCGDeduct"
                ' Same pattern as the house property case. The guard and the printed figure both
                ' come from the same textbox, so the total line always shows exactly the value
                ' that allowed printing.
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtDTAA.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            ' Gated on txtUD3 being positive, yet totColumns is never assigned here. The sheet
            ' therefore prints with no total line, unlike the other textbox-guarded cases.
            Case "sprSchUD"
                If Val(txtUD3.Text) > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprDeduction"
                ' A total of, for example, "1,500" reads as 1 through Val, because Val stops at
                ' the comma. It still passes the > 0 test, and the text itself is printed
                ' unchanged.
                If Val(txtTotalDeduction.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If


            ' Each of the four eligible-amount grids has its own total textbox. Only that sheet's
            ' total decides whether it prints and what its total line shows.
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprIncChargebleIT3"
                ' Here too the printed total is the raw textbox text. Any formatting the textbox
                ' shows, such as separators or decimals, appears as-is on the printout.
                If Val(txtSITAXTotal.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

                'ITR2
            Case "sprSch10AA"
                ' Only the textbox total is checked, so rows in sprSch10AA with a zero or blank
                ' overall total are not printed.
                If Val(txtTotalSch10AA.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtTotalSch10AA.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If


            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    totColumns = "/fz""9""/fb1" & "/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If


            ' From here to the end, the grids fall back to the row-count guard and print without a
            ' total line.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If


            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            ' The co-owner grid grows through its Advance handler below. Rows added that way but
            ' left empty do not count toward NonEmptyRowCount.
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprBP1"
                If sprBP1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, subTitle, totColumns)
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Each MouseDown handler only records its own grid in activeSpread. The value persists after
    ''' focus moves elsewhere, so Preview prints the last grid clicked, not the control that
    ''' currently has focus.
    ''' </summary>
    Private Sub spr80GA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub
    Private Sub spr80GB_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub
    Private Sub spr80GC_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub
    Private Sub spr80GD_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub


    ''' <summary>
    ''' Clicking anywhere on the grid, including headers, is enough to make it the print target.
    ''' </summary>
    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub
    Private Sub sprAuditSec_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub

    Private Sub sprBP1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBP1.MouseDown
        activeSpread = sprBP1
    End Sub
    Private Sub sprDeduct1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub
    Private Sub sprDeduct2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub

    Private Sub sprDeduct7_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct7.MouseDown
        activeSpread = sprDeduct7
    End Sub

    Private Sub sprDeduct8_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct8.MouseDown
        activeSpread = sprDeduct8
    End Sub

    Private Sub sprDeduction_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub sprFinishedProduct_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFinishedProduct.MouseDown
        activeSpread = sprFinishedProduct
    End Sub


    Private Sub sprGoodsTraded_MouseDown(sender As Object, e As MouseEventArgs) Handles sprGoodsTraded.MouseDown
        activeSpread = sprGoodsTraded
    End Sub

    ''' <summary>
    ''' The combo in column 8 holds "code - text" entries. On close-up, column 9 receives the
    ''' trimmed piece after the first hyphen. For "01 - Resident", column 9 becomes "Resident". For
    ''' "A - B - C", only "B" is copied, because Split index 1 is just the second piece. Text
    ''' without a hyphen leaves column 9 as it was.
    ''' </summary>
    Private Sub sprHoldingStatus_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHoldingStatus.ComboCloseUp
        If sprHoldingStatus_Sheet1.Cells(e.Row, 8).Text.Contains("-") Then
            sprHoldingStatus_Sheet1.Cells(e.Row, 9).Text = Trim(Split(sprHoldingStatus_Sheet1.Cells(e.Row, 8).Text, "-")(1))
        End If
        ' Runs whether or not a hyphen was found, so closing the combo always moves entry on to
        ' column 10 of the same row.
        sprHoldingStatus_Sheet1.SetActiveCell(e.Row, 10)
    End Sub

    Private Sub sprHoldingStatus_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHoldingStatus.MouseDown
        activeSpread = sprHoldingStatus
    End Sub

    Private Sub sprHouseProperty_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    ''' <summary>
    ''' Advance is raised when keyboard navigation runs past the edge of the sheet. When the move is
    ''' forward, one extra row is appended so the user can keep typing. Moving backward past the
    ''' start adds nothing.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext Then
            ' Increases by exactly one row per forward advance, so repeated tabbing off the end
            ' keeps adding rows.
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub
    Private Sub sprKeyPersons_MouseDown(sender As Object, e As MouseEventArgs) Handles sprKeyPersons.MouseDown
        activeSpread = sprKeyPersons
    End Sub

    ''' <summary>
    ''' Column 0's combo value is "code - text". After close-up, the code stays in column 0 and the
    ''' text moves to column 1.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim strArray As String = ""
        If sprOS2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            ' The original text is kept in strArray because column 0 is overwritten on the next
            ' line, before the second Split runs. Splitting the cell again after that would no
            ' longer find the text part.
            strArray = sprOS2_Sheet1.Cells(e.Row, 0).Text
            ' For "X1 - Interest", column 0 becomes "X1" and column 1 becomes "Interest".
            ' Afterwards column 0 no longer contains a hyphen, so closing the combo again without
            ' a new choice leaves both cells as they are.
            sprOS2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArray, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArray, "-")(1))
        End If
    End Sub

End Class
