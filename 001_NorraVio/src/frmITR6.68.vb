' Prints whichever grid the user last clicked, fills auditor details from the master table when an
' auditor is chosen, jumps from a validation row to the control it names, and keeps derived tax
' fields in step with their inputs. The MouseDown handlers store the clicked grid in the shared
' activeSpread field, and mnuPrint_Click reads that field, so a grid must be clicked before Print
' does anything. Printing goes through PrintSpreadSheet with a title and an optional footer
' string, and only when the chosen grid or its related total holds data.
Imports System.Data.OleDb
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs activeSpread to have been set by a grid's MouseDown handler. Otherwise the user is
    ''' told to click a sheet first and nothing prints.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        Dim strTitle As String, strData As String
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        ' The title stacks assessee name, assessment year and return type, separated by "/n"
        ' markers. The active control's Tag is added as the last line. strData stays unassigned
        ' unless a case below sets a footer.
        strTitle = ("/n /n Assessee Name : " & txtFullName.Text & "/n /n " &
        "A. Y.  : " & txtAY.Text & "/n /n " &
        "Return of Income : ITR-6 /n /n") + Me.ActiveControl.Tag + "/n"
        ' The grid's Name picks the guard. Most grids print only when their sheet has at least one
        ' non-empty row. Grids with a running total print only when Val of that total's textbox is
        ' above zero, and most of those also pass a right-aligned "Total:" footer. A name with no
        ' matching case prints nothing, with no message.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                If sprAuditSec_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprHoldingStatus"
                If sprHoldingStatus_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprBusiness"
                If sprBusiness_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprKeyPersons"
                If sprKeyPersons_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprShareHolder"
                If sprShareHolder_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprBSDetails"
                If sprBSDetails_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprHouseProperty"
                ' Val reads the leading number and ignores the rest, so an empty box gives 0 and
                ' "1,500" gives 1. Both pass this guard only if the result is positive.
                If Val(txtHousePropIncome.Text) <= 0 Then Exit Sub
                ' The doubled quotes give the literal text /fz"9"/fb1/rTotal: followed by the
                ' total. For example, 12500 becomes /fz"9"/fb1/rTotal: 12500.
                strData = "/fz""9""/fb1/rTotal: " & txtHousePropIncome.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprOS2"
                If Val(txtDTAA.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            ' This case checks a total but passes no footer, so strData goes to PrintSpreadSheet
            ' unassigned.
            Case "sprSchUD"
                If Val(txtUD3.Text) <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtTDS16A.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtSellerTDS.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprTCS"
                If Val(txtTotalTCS.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtTotalSch10AA.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) <= 0 Then Exit Sub
                strData = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprBP1"
                If sprBP1_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount <= 0 Then Exit Sub
                PrintSpreadSheet(activeSpread, strTitle, strData)
        End Select
    End Sub


    ''' <summary>
    ''' Records this grid as the target for mnuPrint_Click. mnuPrint_Click matches it by Name
    ''' against "sprBSDetails".
    ''' </summary>
    Private Sub sprBSDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBSDetails.MouseDown
        activeSpread = sprBSDetails
    End Sub


    ''' <summary>
    ''' Looks up the chosen auditor by Col17 in master rows whose Description is 'Auditor', and
    ''' copies only the first match. Before the name is put into the SQL literal, backslashes are
    ''' doubled and then single quotes are doubled, so A'B becomes A''B. If nothing matches, every
    ''' field keeps its old value. On a match, both date fields are cleared so the previous
    ''' auditor's dates are not kept.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim DTShare As New DataTable
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" & Replace(Replace(txtAuditorName.Text, "\", "\\"), "'", "''") & "'"
        DTShare = Connect.GetTable(strsql)
        If DTShare.Rows.Count > 0 Then
            ' The column mapping is fixed. Col11 goes to membership number, Col4 to PAN, Col5 to
            ' proprietorship or firm name, and Col12 to firm registration number. ToString turns a
            ' null database value into an empty string.
            txtAuditorMembershipNo.Text = DTShare.Rows(0)("Col11").ToString
            mskAuditorPAN.Text = DTShare.Rows(0)("Col4").ToString
            txtAuditorNameProprietorshipFirm.Text = DTShare.Rows(0)("Col5").ToString
            txtAuditFirmRegNo.Text = DTShare.Rows(0)("Col12").ToString
            mskFurnishingDate.Text = ""
            mskDateofAuditReport1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each validation row stores a tab in column 0's Tag and a control name in column 1's Tag.
    ''' Rows with an empty column 1 Tag do nothing.
    ''' </summary>
    Private Sub sprValidation_CellClick(sender As Object, e As CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim cntr As Control
            ' Passing True makes Find search nested containers such as tab pages and group boxes,
            ' not just the form's direct children. If no control has that name, the tab is still
            ' selected but focus stays where it was.
            Dim found() As Control = Me.Controls.Find(CStr(sprValidation_Sheet1.Cells(e.Row, 1).Tag), True)
            If found.Length > 0 Then
                cntr = found(0)
                cntr.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Column 7 holds a combo value that is split on "-", and the trimmed second piece is copied
    ''' into column 8. For example, "01001 - Growing" puts "Growing" in column 8. With more than one
    ''' hyphen, only the text between the first and second hyphens is copied.
    ''' </summary>
    Private Sub sprBusiness_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprBusiness.ComboCloseUp
        If sprBusiness_Sheet1.Cells(e.Row, 7).Text.Contains("-") Then
            sprBusiness_Sheet1.Cells(e.Row, 8).Text = Trim(Split(sprBusiness_Sheet1.Cells(e.Row, 7).Text, "-")(1))
        End If
        ' After the combo closes, the active cell moves to column 9 of the same row, whether or
        ' not column 8 was filled.
        sprBusiness_Sheet1.SetActiveCell(e.Row, 9)
    End Sub

    ''' <summary>
    ''' Records this grid as the target for mnuPrint_Click.
    ''' </summary>
    Private Sub sprBusiness_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBusiness.MouseDown
        activeSpread = sprBusiness
    End Sub

    ''' <summary>
    ''' Tax payable is gross tax minus tax paid. It is recomputed here and in the handler below, so
    ''' a change to either input updates it. For example, 5000 and 3000 give 2000. The result can go
    ''' negative because nothing limits it to zero.
    ''' </summary>
    Private Sub txtGrossTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxPayable.TextChanged
        txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub

    ''' <summary>
    ''' Same formula as the handler above, triggered by the other input so the result stays current
    ''' whichever box changes.
    ''' </summary>
    Private Sub txtTaxPaid115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPaid115JD.TextChanged
        txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub

    ''' <summary>
    ''' Splits the difference between aggregate liability and taxes paid into payable and refund. At
    ''' most one of them is non-zero, and both are 0 when the two match. For example, liability
    ''' 10000 and paid 12000 give payable 0 and refund 2000. Here only a change to the liability box
    ''' triggers the recomputation.
    ''' </summary>
    Private Sub txtAggregateLiability_TextChanged(sender As Object, e As EventArgs) Handles txtAggregateLiability.TextChanged
        ' IIf evaluates both branches before choosing, which is harmless here because both are
        ' plain arithmetic on Val results.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

End Class
