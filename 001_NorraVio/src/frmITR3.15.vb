' Handles the File menu's preview command for the ITR-3 form by printing whichever schedule grid
' is held in activeSpread. It builds one FarPoint print header with the assessee name, assessment
' year and the focused control's Tag. It then picks the grid by its control name and passes it to
' PrintSpreadSheet. Most grids print only when their sheet has non-empty rows. Others print only
' when the text box holding that schedule's total is positive, and then that total becomes a bold,
' right-aligned footer. activeSpread must already hold a grid before the menu is clicked.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "File Menu Events"

    ''' <summary>
    ''' Chooses whether and how to print the current grid. The header is shared by every case, while
    ''' the footer and the emptiness test differ per case. When nothing qualifies, the method
    ''' returns without any message.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        Dim strHeader As String
        Dim strFooter As String
        Dim Response As Boolean

        ' Without a selected grid there is nothing to name-match or print, so the user is told to
        ' click a sheet first and the handler stops before touching activeSpread.Name.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub

        End If

        ' In FarPoint header text, "/n" starts a new line, so each field sits on its own line with
        ' blank lines between. Me.ActiveControl.Tag is read at click time, so the last line
        ' depends on which control has focus.
        strHeader = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-3 /n /n" + Me.ActiveControl.Tag + "/n"

        ' The match is on the control's Name string, so renaming a grid in the designer silently
        ' drops it out of this Select. A name with no Case falls through and nothing is printed.
        Select Case activeSpread.Name()

#Region "Audit & FS Schedule"
            Case "sprAuditSec"

                ' NonEmptyRowCount > 0 keeps an empty grid from producing a blank printout. These
                ' plain cases pass strFooter without ever assigning it, so no total line is added.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
#End Region

#Region "Profit & Loss Schedule"
            ' The four P&L detail grids follow the same rule: each is checked on its own Sheet1,
            ' not on activeSpread, so the sheet name must track the grid name.
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
#End Region

#Region "Trading Schedule"
            ' Trading grids use the same row-count test, with no footer.
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
#End Region

#Region "Salary Schedule"
            Case "sprSalary"
                ' Footer codes: /fz"9" sets font size 9, /fb1 turns bold on and /r right-aligns.
                ' With txtSalaryIncome.Text = "45000" this prints "Total: 45000" at the right.
                ' Unlike most cases, this one has no emptiness check, so it prints even with no
                ' rows.
                strFooter = "/fz""9""/fb1/rTotal: " + txtSalaryIncome.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
#End Region

#Region "House Property Schedule"
            Case "sprHouseProperty"
                ' House property also prints unconditionally, using the same footer layout with
                ' its income total.
                strFooter = "/fz""9""/fb1/rTotal: " + txtHousePropIncome.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
#End Region

#Region "Capital Gain Schedule"
            ' Capital gain grids print only when their sheet has rows, and they carry no footer.
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
#End Region

#Region "Other Source Schedule"

            ' Each deduction grid is gated on its own sheet's row count. The Sheet1 referenced
            ' must match the grid named in the Case.
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)

            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
#End Region

#Region "Deduction"
            Case "sprCGDeduct"
                ' Val reads the leading number from the text, so "" or "abc" gives 0 and skips
                ' printing, as does a negative total such as "-500". "1,250" gives 1, which still
                ' prints. The footer then shows the raw text, not the parsed value.
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    ' These total-gated footers have no space after "Total:", unlike the salary
                    ' and house property footers.
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtDTAA.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtUD1.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            ' Partner details are the one row-count check in this block; the cases around it
            ' depend on a total text box.
            Case "sprSchIFPartenerDetail"
                If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)


            ' Tax-paid grids, such as advance tax, TDS and TCS, follow the total-gated pattern.
            ' The grid is skipped whenever its total text box reads zero or less, even if the
            ' sheet contains rows.
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotalSch10AA.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            ' These three grids use the row-count test, so they print whenever any row has
            ' content, whatever their totals.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)

#End Region

#Region "Asset & Liabilty Schedule"

            ' Foreign asset, co-owner and tenant grids are all row-count gated with no footer. The
            ' header still carries the focused control's Tag, as in every case.
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)

#End Region

        End Select
    End Sub
#End Region

End Class
