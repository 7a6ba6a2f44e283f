' Prints whichever grid the user last clicked, with a title block, and keeps a few grids tidy
' while they are edited. Every MouseDown handler stores its grid in activeSpread, and
' mnuPreview_Click reads that field later, so a grid must be clicked before the Preview menu does
' anything. The preview handler builds a header string, decides from the grid's Name whether there
' is anything worth printing, and passes the header plus an optional total footer to
' PrintSpreadSheet. ComboCloseUp handlers copy part of a combo's text into the next column.
' Advance handlers append a row when the user moves forward past the last cell.
Imports FarPoint.Win.Spread
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        'Reporting Section
        Dim PrintStr As String

        ' activeSpread stays Nothing until one of the MouseDown handlers below has run, so the
        ' user is asked to click a sheet first and nothing is printed.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        Else
            ' The header text uses Spread print codes: "/n" is a line break, and later "/fz" sets
            ' the font size, "/fb1" turns on bold and "/r" right-aligns. Each "/n /n " leaves a
            ' blank line between the assessee name, assessment year and form title.
            PrintStr = "/n /n "
            PrintStr = PrintStr & "Assessee Name : " & txtFullName.Text & "/n /n "
            PrintStr = PrintStr & "A. Y. " & " : " & txtAY.Text & "/n /n "
            PrintStr = PrintStr & "Return of Income : ITR-6 /n /n"
            ' The Tag of whichever control has focus when the menu is chosen is added as the
            ' section caption. It is joined with + rather than &, unlike the lines above.
            PrintStr = PrintStr + ActiveControl.Tag + "/n"
            ' strTotal is left unassigned for grids that have no total line, so those calls pass
            ' Nothing and print without a footer.
            Dim strTotal As String
            ' The match is on the grid's Name string, so it must equal the designer name exactly.
            ' A clicked grid whose name is not listed, such as spr80GA, falls through and prints
            ' nothing, with no message.
            Select Case activeSpread.Name
                Case "sprAuditSec"
                    ' NonEmptyRowCount counts rows that hold any data, so an empty grid is skipped
                    ' silently rather than printing a bare header.
                    If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprHoldingStatus"
                    If sprHoldingStatus_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprBusiness"
                    If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprKeyPersons"
                    If sprKeyPersons_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprShareHolder"
                    If sprShareHolder_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprBusinessActivity"
                    If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprGoodsTraded"
                    If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprFinishedProduct"
                    If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprRawmaterial"
                    If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                ' Grids with a matching total textbox are gated on that total rather than on the
                ' grid's rows.
                Case "sprHouseProperty"
                    ' Val reads leading digits only and returns 0 for an empty box, so an empty or
                    ' zero total skips printing. For example, "12500" prints with the footer
                    ' "Total: 12500". "1,250" also prints, because Val returns 1, but the footer
                    ' shows the textbox text unchanged.
                    If Val(txtHousePropIncome.Text) > 0 Then
                        ' This footer has a space after "Total:", while the other totals below
                        ' have none.
                        strTotal = "/fz""9""/fb1/rTotal: " + txtHousePropIncome.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprSTCG3"
                    If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                Case "sprSTCG4"
                    If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                Case "sprCGDeduct"
                    If Val(txtTotalDeductClaim.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtTotalDeductClaim.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprOSOther"
                    If Val(txtOtherGrossIncome.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If

                Case "sprOS2"
                    If Val(txtDTAA.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtDTAA.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                ' For this grid txtUD3 only decides whether to print. No footer is built, so
                ' strTotal is still Nothing here.
                Case "sprSchUD"
                    If Val(txtUD3.Text) > 0 Then
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprDeduction"
                    If Val(txtTotalDeduction.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtTotalDeduction.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "spr80GD"

                Case "sprIncChargebleIT3"
                    If Val(txtSITAXTotal.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtSITAXTotal.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprAdvanceTax"
                    If Val(txtTotalAdvanceTax.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtTotalAdvanceTax.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprTDS16A"
                    If Val(txtTDS16A.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtTDS16A.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprTDS26QB"
                    If Val(txtSellerTDS.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtSellerTDS.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprTCS"
                    If Val(txtTotalTCS.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtTotalTCS.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprSch10AA"
                    If Val(txtTotalSch10AA.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtTotalSch10AA.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                Case "sprITR2SchdTR"
                    If Val(txtTotTaxOnFSI.Text) > 0 Then
                        strTotal = "/fz""9""/fb1/rTotal:" + txtTotTaxOnFSI.Text
                        PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                    End If
                ' From here on the grids are gated on row count again, because they have no total
                ' textbox.
                Case "sprSchBA"
                    If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprITR2SchdFSI"
                    If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                Case "sprITR2SchFAC"
                    If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprITR2SchFAD"
                    If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprITR2SchFAE"
                    If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprITR2SchFAF"
                    If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprITR2SchFAG"
                    If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)
                Case "sprSchITR2FAA"
                    If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprITR2SchFAB"
                    If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprITR2CoOwnerProp"
                    If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)

                Case "sprBP1"

                Case "sprTenantDetails"
                    If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintStr, strTotal)


            End Select
        End If
    End Sub
    ''' <summary>
    ''' Each MouseDown handler records which grid the next preview should print. Only a mouse press
    ''' updates activeSpread, so moving into a grid with the keyboard leaves the previous choice in
    ''' place.
    ''' </summary>
    Private Sub spr80GA_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub
    Private Sub spr80GB_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub
    Private Sub spr80GC_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub
    Private Sub spr80GD_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub
    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub
    Private Sub sprAuditSec_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub
    Private Sub sprDeduction_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub
    Private Sub sprFinishedProduct_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprFinishedProduct.MouseDown
        activeSpread = sprFinishedProduct
    End Sub
    Private Sub sprGoodsTraded_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprGoodsTraded.MouseDown
        activeSpread = sprGoodsTraded
    End Sub
    ''' <summary>
    ''' Column 7 (the eighth column, indexes are zero-based) holds combo text in a "part - part"
    ''' form. The text between the first and second hyphen is trimmed and written into column 8. For
    ''' example, "Alpha - Beta" gives "Beta", and "A - B - C" gives "B". Without a hyphen, column 8
    ''' is left unchanged.
    ''' </summary>
    Private Sub sprHoldingStatus_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHoldingStatus.ComboCloseUp
        If sprHoldingStatus_Sheet1.Cells(e.Row, 7).Text.Contains("-") Then
            sprHoldingStatus_Sheet1.Cells(e.Row, 8).Text = Trim(Split(sprHoldingStatus_Sheet1.Cells(e.Row, 7).Text, "-")(1))
        End If
        ' Focus moves to column 9 whether or not column 8 was filled, so entry continues after the
        ' derived value.
        sprHoldingStatus_Sheet1.SetActiveCell(e.Row, 9)
    End Sub
    ''' <summary>
    ''' The same split-and-copy rule as the holding grid, applied to the subsidiary grid's columns
    ''' 7, 8 and 9.
    ''' </summary>
    Private Sub sprSubsidaryStatus_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSubsidaryStatus.ComboCloseUp
        If sprSubsidaryStatus_Sheet1.Cells(e.Row, 7).Text.Contains("-") Then
            sprSubsidaryStatus_Sheet1.Cells(e.Row, 8).Text = Trim(Split(sprSubsidaryStatus_Sheet1.Cells(e.Row, 7).Text, "-")(1))
        End If
        sprSubsidaryStatus_Sheet1.SetActiveCell(e.Row, 9)
    End Sub
    Private Sub sprSubsidaryStatus_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprSubsidaryStatus.MouseDown
        activeSpread = sprSubsidaryStatus
    End Sub
    ''' <summary>
    ''' AdvanceNext is true when the user tabs or enters forward past the last cell. Adding one row
    ''' then gives a fresh line to type into, so the grid grows as data is entered. Moving backward
    ''' never removes rows.
    ''' </summary>
    Private Sub sprSubsidaryStatus_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSubsidaryStatus.Advance
        If e.AdvanceNext Then
            sprSubsidaryStatus_Sheet1.RowCount = sprSubsidaryStatus_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprHoldingStatus_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprHoldingStatus.MouseDown
        activeSpread = sprHoldingStatus
    End Sub
    Private Sub sprHouseProperty_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub
    Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub
    ''' <summary>
    ''' Grows the co-owner grid by one row on a forward advance past its end, in the same way as the
    ''' subsidiary grid.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext Then
            sprITR2CoOwnerProp_Sheet1.RowCount = sprITR2CoOwnerProp_Sheet1.RowCount + 1
        End If
    End Sub
    ''' <summary>
    ''' The co-owner grid has its own Case in the preview handler and prints only when it has
    ''' non-empty rows.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub
    Private Sub sprKeyPersons_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprKeyPersons.MouseDown
        activeSpread = sprKeyPersons
    End Sub
    Private Sub sprRawmaterial_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprRawmaterial.MouseDown
        activeSpread = sprRawmaterial
    End Sub
    Private Sub sprSch10AA_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprSch10AA.MouseDown
        activeSpread = sprSch10AA
    End Sub
    Private Sub sprSchBA_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub
    Private Sub sprSchUD_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprSchUD.MouseDown
        activeSpread = sprSchUD
    End Sub
    Private Sub sprShareHolder_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprShareHolder.MouseDown
        activeSpread = sprShareHolder
    End Sub
    Private Sub sprSTCG4_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprSTCG4.MouseDown
        activeSpread = sprSTCG4
    End Sub
    Private Sub sprTDS16A_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub
    Private Sub sprTDS26QB_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub
    ''' <summary>
    ''' The tenant grid is selected the same way. Its Case prints only when sprTenantDetails_Sheet1
    ''' has at least one non-empty row.
    ''' </summary>
    Private Sub sprTenantDetails_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

End Class
