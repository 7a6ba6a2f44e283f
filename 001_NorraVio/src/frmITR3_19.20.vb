' Handles the Preview menu command on the ITR-3 form by sending the spread grid recorded in
' activeSpread to PrintSpreadSheet, with a header and, for some grids, a footer. The header is
' built from the form's own text boxes and the focused control's Tag. A Select Case on the grid's
' Name then decides whether to print. Most grids print only when their sheet has non-empty rows;
' others print only when a related total text box holds a positive number.
Imports FarPoint.Win.Spread
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a missing activeSpread shows a message. If the chosen grid fails its check, or its name
    ''' matches no case, nothing is printed and the user is not told.
    ''' </summary>
    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        ' strFooter stays Nothing unless a case assigns it, so grids tested by row count print
        ' with no footer text.
        Dim strFooter As String
        Dim strHead As String
        Dim strName As String

        ' activeSpread is set outside this handler. Until a sheet has been clicked it is Nothing,
        ' and the user is told to click one first.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub


        End If

        ' Each /n is a Spread print line break, so the name, assessment year and form title print
        ' on separate lines with blank lines between them. The Tag of whichever control has focus
        ' at click time supplies the final title line.
        strHead = ("/n /n " & "Assessee Name : " & txtFullName.Text & "/n /n " & "A. Y.  : " & txtAY.Text & "/n /n " & "Return of Income : ITR-3 /n /n") + Me.ActiveControl.Tag + "/n"

        ' Dispatch is by the grid's Name string, so a renamed grid control no longer matches any
        ' case and is never previewed.
        strName = ActiveSpread.Name
        Select Case strName

            Case "sprAuditSec"
                ' NonEmptyRowCount counts rows that hold data. A sheet with zero such rows is
                ' skipped, so an empty grid produces no preview.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            ' This name is matched but the case has no body, so the grid is never previewed.
            Case "sprPLDetails1"

            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprRawmaterial"

                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprSalary"
                ' The footer sets font size 9 with /fz (the size quoted via Chr(34)), turns bold
                ' on with /fb1 and right-aligns the text with /r. For example, a txtSalaryIncome
                ' value of 45000 gives /fz"9"/fb1/rTotal: 45000. Salary and house property are
                ' printed with no emptiness check at all.
                strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal: " & txtSalaryIncome.Text
                PrintSpreadSheet(ActiveSpread, strHead, strFooter)
            Case "sprHouseProperty"
                strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal: " & txtHousePropIncome.Text
                PrintSpreadSheet(ActiveSpread, strHead, strFooter)
            ' Like sprPLDetails1, sprSTCG2 is matched with an empty body, so nothing is printed
            ' for it.
            Case "sprSTCG2"


            Case "sprSTCG3"
                If sprITRDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprDeduct9"

                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprCGDeduct"
                ' Val reads only the leading number of the text, so an empty or non-numeric box
                ' gives 0, and a negative total also fails the test. Val stops at a comma, so
                ' "1,200" counts as 1 and still passes, while the footer shows the full text
                ' "1,200".
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalDeductClaim.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprSchUD"

                If Val(txtUD1.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtUD1.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalDeduction.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprSchIFPartenerDetail"
                If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If


            Case "sprAdvanceTax"
                ' The tax-payment grids follow the same total-box pattern. The footer always shows
                ' the box's text as typed, not the value Val returned.
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalAdvanceTax.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalTDS16.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTDS16A.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtSellerTDS.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If


            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalTCS.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalSch10AA.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            ' Every remaining case tests only its sheet's row count and prints with a Nothing
            ' footer.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If


            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If


            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If


            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(ActiveSpread, strHead, strFooter)
                End If

        End Select

    End Sub

End Class
