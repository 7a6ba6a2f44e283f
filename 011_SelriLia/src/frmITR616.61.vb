' A partial Windows Forms class for the ITR-6 return form that prints the grid the user last
' clicked, fills auditor fields from the master table, and jumps from a validation grid to the tab
' it points at. Printing depends on activeSpread being set first: mouse-down handlers such as
' sprBSDetails_MouseDown set it, and mnuPrint_Click reads it. Print headers and footers are plain
' strings built with the spread's inline print codes and passed to PrintSpreadSheet. The auditor
' lookup builds its query in the shared strsql field and reads the result through GetTable.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints only the grid held in activeSpread. Each grid name has its own gate: either the sheet
    ''' has a non-empty row or a related total text box is positive. Some cases also add a
    ''' right-hand "Total:" footer.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' tag is a fresh local on every click and stays Nothing unless a case assigns it, so grids
        ' whose case sets no tag print with no footer total.
        Dim tag, header As String

        ' Guards against printing before any grid has been clicked, because activeSpread.Name
        ' below would fail on Nothing.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' "/n" tokens act as line breaks in the printed header. With name "ABC Ltd" and A.Y.
        ' "2020-21", the header has blank-line-separated lines for the name, the A.Y., "Return of
        ' Income : ITR-6" and the focused control's Tag.
        header = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-6 /n /n" + ActiveControl.Tag + "/n"
        ' Dispatches on the control's Name string. A grid whose name has no case here does nothing
        ' when Print is clicked, and no message is shown.
        Select Case activeSpread.Name
            ' Grids like this one print only when their sheet has at least one non-empty row, so
            ' an empty sheet is silently skipped.
            Case "sprAuditSec" : If (sprAuditSec_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprHoldingStatus" : If (sprHoldingStatus_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprBusiness" : If (sprBusiness_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprKeyPersons" : If (sprKeyPersons_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprShareHolder" : If (sprShareHolder_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprBusinessActivity" : If (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprBSDetails" : If (sprBSDetails_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprPLDetails1" : If (sprPLDetails1_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprPLDetails2" : If (sprPLDetails2_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprPLDetails3" : If (sprPLDetails3_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprPLDetails4" : If (sprPLDetails4_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprGoodsTraded" : If (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprFinishedProduct" : If (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprRawmaterial" : If (sprRawmaterial_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            ' In a single-line If, every colon-separated statement belongs to the Then branch, so
            ' the tag and the print run together or not at all. Val("") is 0, so a blank total
            ' skips printing. A total of "1500" gives a footer ending "Total: 1500".
            Case "sprHouseProperty" : If (Val(txtHousePropIncome.Text) > 0) Then tag = "/fz""9""/fb1/rTotal: " & txtHousePropIncome.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprSTCG1" : If (sprSTCG1_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprSTCG2" : If (sprSTCG2_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprSTCG3" : If (sprSTCG3_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprSTCG4" : If (sprSTCG4_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprDeduct1" : If (sprDeduct1_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprDeduct2" : If (sprDeduct2_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprDeduct7" : If (sprDeduct7_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprDeduct8" : If (sprDeduct8_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprCGDeduct" : If (Val(txtTotalDeductClaim.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprOSOther" : If (Val(txtOtherGrossIncome.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprOS2" : If (Val(txtDTAA.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text : PrintSpreadSheet(activeSpread, header, tag)
            ' Gated on txtUD3 being positive, but no tag is set, so this schedule prints without a
            ' total footer.
            Case "sprSchUD" : If (Val(txtUD3.Text) > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprDeduction" : If (Val(txtTotalDeduction.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text : PrintSpreadSheet(activeSpread, header, tag)
            'Chapter-VI-A
            Case "spr80GA" : If (Val(txtElgAmtTotal80GA.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GA.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "spr80GB" : If (Val(txtElgAmtTotal80GB.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GB.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "spr80GC" : If (Val(txtElgAmtTotal80GC.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GC.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "spr80GD" : If (Val(txtElgAmtTotal80GD.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GD.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprIncChargebleIT3" : If (Val(txtSITAXTotal.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprAdvanceTax" : If (Val(txtTotalAdvanceTax.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprTDS16A" : If (Val(txtTDS16A.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtTDS16A.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprTDS26QB" : If (Val(txtSellerTDS.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtSellerTDS.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprTCS" : If (Val(txtTotalTCS.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text : PrintSpreadSheet(activeSpread, header, tag)
            ' Gated on the sheet's row count rather than on the total box, so the footer can show
            ' an empty or zero txtTotalSch10A.
            Case "sprSch10A" : If (sprSch10A_Sheet1.NonEmptyRowCount > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtTotalSch10A.Text : PrintSpreadSheet(activeSpread, header, tag)
            ' Val returns a Double, so comparing with 0.0 behaves the same as the > 0 tests in the
            ' other cases.
            Case "sprSch10AA" : If (Val(txtTotalSch10AA.Text) > 0.0) Then tag = "/fz""9""/fb1/rTotal:" & txtTotalSch10AA.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2SchdTR" : If (Val(txtTotTaxOnFSI.Text) > 0) Then tag = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text : PrintSpreadSheet(activeSpread, header, tag)
            Case "sprSchBA" : If (sprSchBA_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2SchdFSI" : If (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2SchFAC" : If (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2SchFAD" : If (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2SchFAE" : If (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2SchFAF" : If (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2SchFAG" : If (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprSchITR2FAA" : If (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2SchFAB" : If (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprITR2CoOwnerProp" : If (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprBP1" : If (sprBP1_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)
            Case "sprTenantDetails" : If (sprTenantDetails_Sheet1.NonEmptyRowCount > 0) Then PrintSpreadSheet(activeSpread, header, tag)

        End Select
    End Sub

    Private Sub sprBSDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBSDetails.MouseDown
        ' Records this grid as the one mnuPrint_Click will print.
        activeSpread = sprBSDetails
    End Sub

    ''' <summary>
    ''' Looks up the chosen auditor in the master table and copies that auditor's registration
    ''' details into the audit fields.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim mstDT As New DataTable
        ' Rows are matched on Description 'Auditor' and on Col17 equal to the selected text.
        ' Single quotes are doubled so the name stays inside the SQL literal: X's Firm becomes
        ' X''s Firm.
        strsql = "SELECT * FROM master WHERE Description = '" & "Auditor" & "' AND Col17 = '" & txtAuditorName.Text.Replace("'", "''") & "'"
        mstDT = GetTable(strsql)
        ' Only the first matching row is used. If nothing matches, the fields keep their previous
        ' values.
        If mstDT.Rows.Count > 0 Then
            txtAuditorMembershipNo.Text = mstDT.Rows(0).Item("Col11").ToString
            mskAuditorPAN.Text = mstDT.Rows(0).Item("Col4").ToString
            txtAuditorNameProprietorshipFirm.Text = mstDT.Rows(0).Item("Col5").ToString
            txtAuditFirmRegNo.Text = mstDT.Rows(0).Item("Col12").ToString
            ' Both dates are cleared on every successful match, so dates entered for a previously
            ' selected auditor are not carried over to the new one.
            mskFurnishingDate.Text = ""
            mskDateofAuditReport1.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Clicking a validation row switches to the tab recorded in that row's column-0 Tag, using the
    ''' name held in its column-1 Tag.
    ''' </summary>
    Private Sub sprValidation_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        ' With late binding, a Tag of Nothing compares equal to "", so rows without a column-1 Tag
        ' are ignored.
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then

            ' SelectTab is given the column-0 Tag, so that Tag must hold a name or value that
            ' SelectTab accepts for an existing page.
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)   'Main Tab
            Dim c As New Control
            c.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag  'Associate Sheet with TabPage both should be same name
            c.Focus()
        End If
    End Sub

End Class
