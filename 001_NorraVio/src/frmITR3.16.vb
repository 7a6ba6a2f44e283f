' Prints whichever spread sheet the user last clicked, keeps the agricultural and exempt income
' boxes in step, and copies capital-gain set-off results into text boxes. Each MouseDown handler
' stores its spread in activeSpread, and mnuPrint_Click later reads that shared field to decide
' what to print. Printing needs a click on a sheet first, then the Print menu. Editing any of the
' three agricultural inputs recomputes txtGrossAgri. Its own TextChanged handler then carries the
' value into txtAgriIncome and the exempt-income total, and finally runs the Chapter VIA deduction
' handler.
Imports FarPoint.Win.Spread
Imports DITWebLibs
Imports FarPoint.Win
Imports BaseClass

Imports System.Web.HttpUtility
Imports System.Data.SqlClient
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prints the active spread with a shared header and, for some sheets, a total footer. A sheet
    ''' is printed only when it holds data: for grid-based cases at least one non-empty row, for
    ''' total-based cases a linked text box whose Val is above zero. Otherwise the click does
    ''' nothing.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Footer text passed to PrintSpreadSheet. It stays Nothing for every case that does not
        ' assign it, so those prints carry no total footer.
        Dim Str50 As String
        Dim StrSubDetails As String
        ' activeSpread is set only by the MouseDown handlers. If no sheet has been clicked since
        ' the form opened, there is nothing to print and the user is told to click a sheet first.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' Header lines are joined with the Spread print code /n, which marks a line break. The
        ' header holds name, assessment year, the return type and the active control's Tag. For
        ' example, "/n /n Assessee Name : X/n /n A. Y.  : Y/n ..." prints as separate lines with
        ' blank lines between them.
        StrSubDetails = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-3 /n /n" + Me.ActiveControl.Tag + "/n"
        ' Matching is by the control's Name string. Each Case literal must equal the designer name
        ' exactly, including case, or that sheet never prints.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' NonEmptyRowCount counts rows that contain data. An untouched grid gives 0, so
                ' nothing is sent to the printer.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprSalary"
                ' Val reads the leading number and stops at the first character it cannot parse.
                ' An empty or non-numeric box gives 0 and skips printing. "1,500" gives 1, so it
                ' still prints, and the footer shows the full text "1,500".
                If Val(txtSalaryIncome.Text) > 0 Then
                    ' Footer codes: /fz"9" sets font size 9, /fb1 turns bold on, and /r
                    ' right-aligns. The doubled quotes inside the literal become single quotes
                    ' around the 9. This case and the house-property case put a space after
                    ' "Total:", while the later cases do not.
                    Str50 = "/fz""9""/fb1/rTotal: " & txtSalaryIncome.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprHouseProperty"
                If Val(txtHousePropIncome.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal: " & txtHousePropIncome.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If

            ' From here on, the total-based cases build the same footer without a space, so "500"
            ' prints as "Total:500".
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprO2"
                If Val(txtDTAA.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtDTAA.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtUD1.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            ' The check uses the eligible-amount total text box, not the grid's row count. A grid
            ' with rows but a zero total is therefore not printed.
            Case "spr80GA" ' 80GA is on Chapter VIA sheet
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GA.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If

            Case "spr80GB" ' 80GB is on Chapter VIA sheet
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GB.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "spr80GC" ' 80GC is on Chapter VIA sheet
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GC.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If

            Case "spr80GD" ' 80GD is on Chapter VIA sheet
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GD.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            ' Back to the row-count rule. Partner details print whenever any row is filled, with
            ' no footer.
            Case "sprSchIFPartenerDetail"
                If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtTotalTDS16.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtTDS16A.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtSellerTDS.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    Str50 = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text  ' Your Print Footer Text goes here
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprSchBA"
                ' The remaining cases down to the tenant grid all use the row-count test and print
                ' without a footer.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrSubDetails, Str50)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves all three inputs. Gross equals net minus expenditure minus unabsorbed.
    ''' For example, net 100000, expenditure 30000 and unabsorbed 20000 give 50000. Val treats a
    ''' blank box as 0, and the numeric result is turned into text when it is assigned.
    ''' </summary>
    Private Sub txtNetAgriIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        ' A negative result is clamped to 0. For example, 100000 - 30000 - 80000 = -10000 shows
        ' "-10000" and then "0". Each assignment changes the text, so txtGrossAgri_TextChanged
        ' runs once for each value.
        If Val(txtGrossAgri.Text) < 0 Then
            txtGrossAgri.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever txtGrossAgri changes, including the changes made by the handler above.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossAgri.TextChanged
        ' Mirrors the gross figure into txtAgriIncome, so that box always follows txtGrossAgri.
        txtAgriIncome.Text = txtGrossAgri.Text
        ' The exempt-income total is the sum of the interest, dividend, long-term capital gain,
        ' agricultural and other exempt boxes. For example, 1000 + 2000 + 0 + 50000 + 0 gives
        ' 53000. This line recomputes the total only when the agricultural figure changes.
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
        ' Called directly with Nothing for both arguments, so the Chapter VIA handler must not
        ' rely on sender or e. It runs after the exempt total has been updated.
        txtDeductionChapVIA_TextChanged(Nothing, Nothing)

    End Sub


    ''' <summary>
    ''' Runs on an edit to any cell of the set-off sheet, not only column 8. It refreshes all five
    ''' rate boxes every time.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        ' Cells indexes are zero-based. (1, 8) is the second row and ninth column. Rows 1 to 5 of
        ' that column map in order to 15%, 30% and applicable-rate short-term gains, then 10% and
        ' 20% long-term gains. Val turns a blank or text cell into 0.
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
    End Sub

    ''' <summary>
    ''' Clicking a sheet records it as the print target. The most recent MouseDown wins, and
    ''' mnuPrint_Click reads it.
    ''' </summary>
    Private Sub spr80GA_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA

    End Sub
    ''' <summary>
    ''' Same rule for the 80GB sheet. It prints only if its eligible-amount total is above zero.
    ''' </summary>
    Private Sub spr80GB_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB

    End Sub

    ''' <summary>
    ''' Same rule for the 80GC sheet.
    ''' </summary>
    Private Sub spr80GC_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC

    End Sub


    ''' <summary>
    ''' Same rule for the 80GD sheet.
    ''' </summary>
    Private Sub spr80GD_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD

    End Sub

    ''' <summary>
    ''' Makes the advance tax sheet the print target. It prints only when the total advance tax box
    ''' is above zero.
    ''' </summary>
    Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax

    End Sub

    ''' <summary>
    ''' Makes the audit section grid the print target. It prints when the grid has any non-empty
    ''' row.
    ''' </summary>
    Private Sub sprAuditSec_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec

    End Sub

    ''' <summary>
    ''' sprBP1 becomes the print target here, but mnuPrint_Click has no Case for its name. Choosing
    ''' Print after clicking it matches no branch and prints nothing.
    ''' </summary>
    Private Sub sprBP1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles sprBP1.MouseDown
        activeSpread = sprBP1

    End Sub

End Class
