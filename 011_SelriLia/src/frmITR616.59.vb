' The code prints whichever FarPoint spread grid on the form the user last clicked, and handles
' data entry in two of the grids. Each grid's MouseDown handler stores that grid in the shared
' activeSpread field. The preview menu handler reads that field, builds a page header from the
' assessee name, the assessment year and the focused control's Tag, and calls PrintSpreadSheet
' only when the chosen grid, or its matching total text box, shows data. A grid must therefore be
' clicked before the menu is used. A combo choice in sprHoldingStatus fills the next cell, and
' moving forward past the end of sprITR2CoOwnerProp adds a row.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Imports WordApp = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.CalcEngine


Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses what to print from activeSpread and the grid's name, and adds a bold right-aligned
    ''' total line for grids that have a matching total box.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        Dim printheader As String
        Dim PgSetup As String

        ' Only the MouseDown handlers set activeSpread, so it stays Nothing until a grid has been
        ' clicked; the user is then asked to click a sheet and nothing prints.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' The /n sequences are FarPoint print-code line breaks. Me.ActiveControl is read when the
        ' menu is clicked, so the last header line comes from whichever control has focus at that
        ' moment, which need not be activeSpread. A Tag of Nothing joins in as an empty string.
        PgSetup = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-6 " & "/n /n" & Me.ActiveControl.Tag & "/n"
        ' printheader stays empty for every case that does not overwrite it, so those grids go to
        ' PrintSpreadSheet with an empty third argument.
        printheader = ""
        ' Dispatch is by the grid's Name string. A grid whose name matches no Case falls through
        ' silently, so a new grid needs both a Case here and a MouseDown handler.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' Grids with no non-empty rows are skipped without any message, so an empty sheet
                ' just seems to ignore the menu.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprHoldingStatus"
                If sprHoldingStatus_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprBusiness"
                If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprKeyPersons"
                If sprKeyPersons_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprShareHolder"
                If sprShareHolder_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprBSDetails"
                If sprBSDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprHouseProperty"
                ' This grid is gated on its total box, not its rows. Val reads leading digits
                ' only: "45000" gives 45000 and prints, "12,500" gives 12 and still prints, and ""
                ' or "abc" gives 0 and skips. In a single-line If, both statements after Then,
                ' joined by the colon, run only when the test passes. The header becomes
                ' /fz"9"/fb1/rTotal: 45000, meaning font size 9, bold, right-aligned. This case
                ' alone puts a space after "Total:".
                If Val(txtHousePropIncome.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtHousePropIncome.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprCGDeduct"
                ' The same total-line pattern as the house-property case, with no space after the
                ' colon. It recurs in each case below that builds printheader from a text box.
                If Val(txtTotalDeductClaim.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeductClaim.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtOtherGrossIncome.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtDTAA.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprSchUD"
                ' sprSchUD is gated on txtUD3 but prints with the empty printheader, so no total
                ' line appears.
                If Val(txtUD3.Text) > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeduction.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GA.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GB.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GC.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GD.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSITAXTotal.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalAdvanceTax.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTDS16A.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSellerTDS.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalTCS.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprSch10A"
                ' Unlike its neighbours, sprSch10A is gated on its row count, yet it still puts
                ' txtTotalSch10A into the total line. The box's text is printed as it stands, even
                ' when it is blank or zero.
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalSch10A.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalSch10AA.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then printheader = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotTaxOnFSI.Text : PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprSchBA"
                ' From here to the end, each case is gated on row count alone and prints no total
                ' line.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprBP1"
                If sprBP1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)

            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PgSetup, printheader)
        End Select

    End Sub

    ''' <summary>
    ''' Each MouseDown handler only records its grid for the preview menu. Any mouse button counts,
    ''' and the last grid pressed wins.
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

    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprAuditSec_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub

    Private Sub sprBP1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBP1.MouseDown
        activeSpread = sprBP1
    End Sub

    Private Sub sprBusinessActivity_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBusinessActivity.MouseDown
        activeSpread = sprBusinessActivity
    End Sub

    Private Sub sprCGDeduct_MouseDown(sender As Object, e As MouseEventArgs) Handles sprCGDeduct.MouseDown
        activeSpread = sprCGDeduct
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
    ''' When a combo in sprHoldingStatus closes, the text of column 8 (columns count from zero) is
    ''' split on hyphens and the trimmed second piece goes into column 9. For example, "A - Holding"
    ''' splits into "A " and " Holding" and gives "Holding", while "A-B-C" gives only "B". Text with
    ''' no hyphen leaves column 9 unchanged.
    ''' </summary>
    Private Sub sprHoldingStatus_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprHoldingStatus.ComboCloseUp
        If sprHoldingStatus_Sheet1.Cells(e.Row, 8).Text.Contains("-") Then
            ' Index 1 is safe here because the Contains check guarantees that Split returns at
            ' least two pieces.
            sprHoldingStatus_Sheet1.Cells(e.Row, 9).Text = Trim((Split(sprHoldingStatus_Sheet1.Cells(e.Row, 8).Text, "-")(1)))
        End If
        ' The active cell moves to column 10 whether or not column 9 was filled, so entry goes on
        ' past the derived cell.
        sprHoldingStatus_Sheet1.SetActiveCell(e.Row, 10)
    End Sub

    ''' <summary>
    ''' Besides the combo handling above, a click on sprHoldingStatus marks it as the grid the
    ''' preview menu will print.
    ''' </summary>
    Private Sub sprHoldingStatus_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHoldingStatus.MouseDown
        activeSpread = sprHoldingStatus
    End Sub

    ''' <summary>
    ''' sprHouseProperty is printed only when txtHousePropIncome holds a positive leading number,
    ''' whatever the grid itself contains.
    ''' </summary>
    Private Sub sprHouseProperty_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    ''' <summary>
    ''' The FarPoint Advance event fires when navigation runs off the edge of the sheet. AdvanceNext
    ''' is True for a forward move, so each forward move past the end adds exactly one empty row.
    ''' Moving backward adds nothing and never removes rows.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext Then
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Records the co-owner grid for printing. Rows added through Advance count toward
    ''' NonEmptyRowCount only once they hold data.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub

    ''' <summary>
    ''' sprKeyPersons is printed only when it has at least one non-empty row.
    ''' </summary>
    Private Sub sprKeyPersons_MouseDown(sender As Object, e As MouseEventArgs) Handles sprKeyPersons.MouseDown
        activeSpread = sprKeyPersons
    End Sub


End Class
