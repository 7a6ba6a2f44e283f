' Prints whichever FarPoint Spread grid the user last clicked on this ITR-6 form, with a heading
' naming the assessee, the assessment year and the form. Each grid's MouseDown handler stores that
' grid in the shared activeSpread field, and the Preview menu handler reads that field to pick a
' print rule by the grid's Name. Some grids print only when their sheet has a non-empty row.
' Others print only when a related total text box holds a positive value, and that total is
' printed as a bold footer. The grids must therefore be clicked before Preview is used, and the
' co-owner property grid also adds rows as the user moves past its last cell.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the grid held in activeSpread through PrintSpreadSheet, passing a heading string and
    ''' an optional total string, but only when the grid's own test finds something to print. A grid
    ''' whose Name matches no Case falls through the Select silently, and nothing is printed or
    ''' reported.
    ''' </summary>
    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        ' activeSpread is set only by the MouseDown handlers and is never cleared here, so it
        ' stays Nothing until a grid is clicked and afterwards keeps the last grid clicked.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        ' Stays Nothing unless a Case below assigns it, so grids without a total pass Nothing to
        ' PrintSpreadSheet.
        Dim CellPosn As String
        ' Heading text built from slash codes such as /n between the assessee name, the A.Y. and
        ' the form title, with the Tag of the control that has focus when the menu is used
        ' appended last. Because Tag is an Object joined with +, the result depends on what that
        ' control's Tag holds.
        Dim MyStr As String = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-6 /n /n" + Me.ActiveControl.Tag + "/n"

        ' Matches the grid's Name against exact string literals, so renaming a grid in the
        ' designer without updating its Case string stops that grid from printing.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' NonEmptyRowCount is zero for a sheet with no data in any row, so an empty grid
                ' is skipped without a message.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprHoldingStatus"
                If sprHoldingStatus_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprBusiness"
                If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprKeyPersons"
                If sprKeyPersons_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprShareHolder"
                If sprShareHolder_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprBSDetails"
                If sprBSDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprHouseProperty"
                ' Val reads the leading number from the text and gives 0 for an empty box, so
                ' "1500" prints while "" or "-200" skips printing. A box holding "12abc" reads as
                ' 12 and still prints.
                If Val(txtHousePropIncome.Text) > 0 Then
                    ' Footer string holding slash codes followed by "Total: " and the text box's
                    ' raw text, so the figure prints exactly as typed rather than as the value Val
                    ' parsed.
                    CellPosn = "/fz""9""/fb1/rTotal: " + txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            ' From here on, most Cases gate on a positive total box and pass that same box's text
            ' as the footer total.
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprOS2"
                ' The printed total is read from a different box than the one tested.
                If Val(txtDTAA.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprSchUD"
                ' Prints without a footer total even though the gate is a text box value. CellPosn
                ' is still Nothing at this point.
                If Val(txtUD3.Text) > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            ' Gated on the sheet having rows, unlike the total-based Cases, yet it still adds the
            ' Sch10A total as a footer. A grid with rows and an empty total box therefore prints
            ' the label "Total:" with nothing after it.
            Case "sprSch10A"
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtTotalSch10A.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtTotalSch10AA.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If

            ' Schedule TR prints only when the total tax box parses to a positive number, and that
            ' text becomes the footer.
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    CellPosn = "/fz""9""/fb1/rTotal:" + txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If


            ' The remaining Cases use the non-empty-row test with no footer total.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If

            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprAOPShare"
                If sprAOPShare_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            Case "sprBP1"
                If sprBP1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
            ' Last Case. Any grid added to the form needs its own Case here, and a MouseDown
            ' handler that sets activeSpread, before Preview can print it.
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, MyStr, CellPosn)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Records this grid as the target of the next Preview. MouseDown fires on any mouse button
    ''' before the click finishes, so even a right-click selects the grid for printing.
    ''' </summary>
    Private Sub spr80GA_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    Private Sub spr80GB_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub

    Private Sub spr80GC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub

    Private Sub spr80GD_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    ''' <summary>
    ''' Same pattern as the other MouseDown handlers: the assignment replaces any earlier choice,
    ''' and only one grid can be the print target at a time.
    ''' </summary>
    Private Sub sprAdvanceTax_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprAOPShare_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAOPShare.MouseDown
        activeSpread = sprAOPShare
    End Sub

    Private Sub sprAuditSec_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub

    Private Sub sprBP1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBP1.MouseDown
        activeSpread = sprBP1
    End Sub

    Private Sub sprBusinessActivity_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBusinessActivity.MouseDown
        activeSpread = sprBusinessActivity
    End Sub

    ''' <summary>
    ''' Selects the capital-gains deduction grid. Its Preview Case prints only when the total claim
    ''' box is positive.
    ''' </summary>
    Private Sub sprCGDeduct_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduct.MouseDown
        activeSpread = sprCGDeduct
    End Sub

    Private Sub sprDeduct1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub

    Private Sub sprDeduct2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub

    Private Sub sprDeduct7_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct7.MouseDown
        activeSpread = sprDeduct7
    End Sub

    Private Sub sprDeduct8_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct8.MouseDown
        activeSpread = sprDeduct8
    End Sub

    Private Sub sprDeduction_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub sprFinishedProduct_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFinishedProduct.MouseDown
        activeSpread = sprFinishedProduct
    End Sub

    Private Sub sprGoodsTraded_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprGoodsTraded.MouseDown
        activeSpread = sprGoodsTraded
    End Sub

    Private Sub sprHoldingStatus_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprHoldingStatus.MouseDown
        activeSpread = sprHoldingStatus
    End Sub

    ''' <summary>
    ''' Selects the house property grid. Its Preview rule depends on txtHousePropIncome, not on the
    ''' grid's own rows.
    ''' </summary>
    Private Sub sprHouseProperty_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    ''' <summary>
    ''' Grows the co-owner property sheet so the user can keep entering owners by moving forward off
    ''' the last cell instead of adding rows some other way.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        ' AdvanceNext is true when the move goes forward past the last cell and false when it goes
        ' backward past the first, so only forward moves add a row. For example, a sheet of 3 rows
        ' becomes 4 rows.
        If e.AdvanceNext Then
            ' Adds an empty row at the end. That row counts toward NonEmptyRowCount only once it
            ' holds data, so an unused extra row does not by itself make Preview print this grid.
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Lets Preview target the co-owner grid. Its Case prints only when the sheet has a non-empty
    ''' row.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub

    ''' <summary>
    ''' Selects the key persons grid. Like most sheet-based grids, it prints only when a row holds
    ''' data and gets no footer total.
    ''' </summary>
    Private Sub sprKeyPersons_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprKeyPersons.MouseDown
        activeSpread = sprKeyPersons
    End Sub

End Class
