' Prints whichever FarPoint spreadsheet grid the user last clicked, and adds a few grid editing
' behaviours on the ITR-2 form. Most grids' MouseDown handlers, and one grid's MouseMove, store
' that grid in the shared activeSpread field. mnuPrint_Click then reads activeSpread, so a grid
' must be clicked before Print is chosen. It builds a header from the assessee name, assessment
' year and the active control's Tag, and sends the grid to PrintSpreadSheet. Other handlers keep a
' running deduction total, split a chosen "code - text" combo entry into two cells, grow the
' tenant grid on forward navigation, and enlarge or shrink one grid on focus.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

Partial Public Class frmITR2
    Inherits Form

    ''' <summary>
    ''' Prints only what the active grid holds. Grids with a total textbox print only when that
    ''' total, read through Val, is above zero, and add a bold right-aligned "Total" footer. Grids
    ''' without a total print only when their sheet has non-empty rows, and get no footer. Val reads
    ''' leading digits only: "0" or "" gives 0 and prints nothing, with no message. "1,200" gives 1,
    ''' so it still prints, while the footer shows the full text "1,200".
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        Dim strFooter, strHader As String
        ' activeSpread stays Nothing until some grid's handler sets it. Without this check,
        ' reading activeSpread.Name below would fail.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        Else
            ' The slash sequences are Spread print header and footer codes, where /n starts a new
            ' line. The header's final section is the Tag of Me.ActiveControl, which is read
            ' separately from activeSpread. It is appended with +, so that Tag's content ends up
            ' in the printed header.
            strHader = ("/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-2 " & "/n /n") + Me.ActiveControl.Tag + "/n"
            ' Dispatch is on the grid's Name string, so renaming a grid control means updating its
            ' Case here. A grid whose name is not listed prints nothing.
            Select Case activeSpread.Name
                Case "sprSalary"
                    ' Unlike the other total-based cases, the salary grid is printed even when the
                    ' total is zero or blank. In that case strFooter is still Nothing when passed,
                    ' so no Total line is requested.
                    If Val(txtSalaryIncome.Text) > 0 Then strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtSalaryIncome.Text
                    PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprHouseProperty"
                    If Val(txtHousePropIncome.Text) > 0 Then
                        ' /fz with the quoted 9 sets the footer font size, /fb1 turns bold on and
                        ' /r right-aligns the text that follows. The textbox text is copied as
                        ' typed.
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtHousePropIncome.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprCGDeduct"
                    If Val(txtTotalDeductClaim.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeductClaim.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprOSOther"
                    If Val(txtOtherGrossIncome.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtOtherGrossIncome.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprDTAA"
                    If Val(txtDTAA.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtDTAA.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprDeduction"
                    If Val(txtTotalDeduction.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeduction.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "spr80GA"
                    If Val(txtElgAmtTotal80GA.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "spr80GB"
                    If Val(txtElgAmtTotal80GB.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "spr80GC"
                    If Val(txtElgAmtTotal80GC.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "spr80GD"
                    If Val(txtElgAmtTotal80GD.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprIncChargebleIT3"
                    If Val(txtSITAXTotal.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSITAXTotal.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprAdvanceTax"
                    If Val(txtTotalSATax.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalSATax.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprTDS16"
                    If Val(txtTotalTDS16.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalTDS16.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprTDS16A"
                    If Val(txtTDS16A.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTDS16A.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprTDS26QB"
                    If Val(txtSellerTDS.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSellerTDS.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprITR2SchdTR"
                    If Val(txtTotTaxOnFSI.Text) > 0 Then
                        strFooter = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotTaxOnFSI.Text
                        PrintSpreadSheet(activeSpread, strHader, strFooter)
                    End If
                Case "sprSchBA"
                    ' From here on, the only condition is whether the grid's sheet has non-empty
                    ' rows. strFooter is never assigned on these paths, so it is passed as
                    ' Nothing.
                    If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprMinorIncome"
                    If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprITR2SchdFSI"
                    If sprITR2SchdFSI_sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprITR2SchFAC"
                    If sprITR2SchFAC_sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprITR2SchFAD"
                    If sprITR2SchFAD_sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprITR2SchFAE"
                    If sprITR2SchFAE_sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprITR2SchFAF"
                    If sprITR2SchFAF_sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprITR2SchFAG"
                    If sprITR2SchFAG_sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprSchITR2FAA"
                    If sprSchITR2FAA_sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprITR2SchFAB"
                    If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprITR2CoOwnerProp"
                    If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprTenantDetails"
                    If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprSTCG1"
                    If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprSTCG2"
                    If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct1"
                    If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct2"
                    If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct31"
                    If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct32"
                    If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct4"
                    If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct51"
                    If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct52"
                    If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct6"
                    If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct7"
                    If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)
                Case "sprDeduct8"
                    If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHader, strFooter)

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Recomputes the whole total on every edit rather than adjusting by the changed cell, so
    ''' deletions and overwrites are also reflected. It loops over the first NonEmptyRowCount rows,
    ''' reading column 1 each time. The running sum lives in the textbox itself: each pass reads it
    ''' back through Val and writes the new sum as text. Example: column 1 holding 1000 and 500
    ''' gives "0" -&gt; 1000 -&gt; 1500.
    ''' </summary>
    Private Sub sprDeduction_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduction.Change
        txtTotalDeduction.Text = 0
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(I, 1).Value
        Next
    End Sub

    ''' <summary>
    ''' Each MouseDown handler like this one records its grid as the print target for
    ''' mnuPrint_Click. A newly added grid needs the same handler and a matching Case there to
    ''' become printable.
    ''' </summary>
    Private Sub sprSalary_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSalary.MouseDown
        activeSpread = sprSalary
    End Sub

    Private Sub sprHouseProperty_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprCGDeduct_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduct.MouseDown
        activeSpread = sprCGDeduct
    End Sub

    Private Sub sprOSOther_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub
    Private Sub sprDeduction_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub spr80GA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    Private Sub spr80GB_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub
    Private Sub spr80GC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub
    Private Sub spr80GD_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprTDS16_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16.MouseDown
        activeSpread = sprTDS16
    End Sub

    Private Sub sprTDS16A_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    Private Sub sprTDS26QB_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

    Private Sub sprSchBA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprMinorIncome_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprMinorIncome.MouseDown
        activeSpread = sprMinorIncome
    End Sub

    ''' <summary>
    ''' This grid is recorded on MouseMove rather than MouseDown. Merely passing the pointer over it
    ''' makes it the print target, even without a click.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub

    Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub

    Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    ''' <summary>
    ''' When focus enters this grid, it is passed to MaximiseSpread.
    ''' </summary>
    Private Sub sprITR2SchFAE_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Enter
        Call MaximiseSpread(sprITR2SchFAE)
    End Sub

    ''' <summary>
    ''' When focus leaves the grid, MinimisedSprad is called with it, pairing with the Enter handler
    ''' above.
    ''' </summary>
    Private Sub sprITR2SchFAE_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Leave
        Call MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub

    ''' <summary>
    ''' When the combo in column 0 closes on an entry containing a dash, the code is kept in column
    ''' 0 and the text after the dash goes into column 1. Example: "12 - Rent" becomes "12" and
    ''' "Rent". Only the first two dash-separated pieces are used, so "A - B - C" leaves "B" in
    ''' column 1. Text without a dash is left as is. Either way, focus then moves to column 2 of the
    ''' same row.
    ''' </summary>
    Private Sub sprSTCG2_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSTCG2.ComboCloseUp
        Dim cy As String = ""
        If sprSTCG2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            cy = sprSTCG2_Sheet1.Cells(e.Row, 0).Text
            ' Splitting cy, the saved copy, matters because column 0 is overwritten on this line,
            ' before column 1 is filled from the same source.
            sprSTCG2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(cy, "-")(0))
            sprSTCG2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(cy, "-")(1))
        End If
        ' Moves the cursor past the two filled cells so the user can continue entering data in
        ' column 2.
        sprSTCG2_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Uses the same code-and-text split as sprSTCG2_ComboCloseUp, here applied to the sprDeduct8
    ''' sheet.
    ''' </summary>
    Private Sub sprDeduct8_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprDeduct8.ComboCloseUp
        Dim cy As String = ""
        If sprDeduct8_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            cy = sprDeduct8_Sheet1.Cells(e.Row, 0).Text
            sprDeduct8_Sheet1.Cells(e.Row, 0).Text = Trim(Split(cy, "-")(0))
            sprDeduct8_Sheet1.Cells(e.Row, 1).Text = Trim(Split(cy, "-")(1))
        End If
        sprDeduct8_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprLTCG_CellClick(sender As Object, e As CellClickEventArgs) Handles sprLTCG.CellClick
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub

    ''' <summary>
    ''' Advance is raised when keyboard navigation would move past the edge of the sheet. On a
    ''' forward move, one row is appended so entry can continue. Backward moves leave the row count
    ''' unchanged.
    ''' </summary>
    Private Sub sprTenantDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTenantDetails.Advance
        If e.AdvanceNext Then
            sprTenantDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Makes the tenant grid the print target, so it is printed by the sprTenantDetails case when
    ''' it has non-empty rows.
    ''' </summary>
    Private Sub sprTenantDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

    ''' <summary>
    ''' The STCG and Deduct grid handlers from here to the end record their grid as the print
    ''' target. Each one matches a Case in mnuPrint_Click that checks for non-empty rows.
    ''' </summary>
    Private Sub sprSTCG1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    Private Sub sprSTCG2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub

    Private Sub sprDeduct1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub

    Private Sub sprDeduct2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub

    Private Sub sprDeduct31_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct31.MouseDown
        activeSpread = sprDeduct31
    End Sub

    Private Sub sprDeduct32_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct32.MouseDown
        activeSpread = sprDeduct32
    End Sub

    Private Sub sprDeduct4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct4.MouseDown
        activeSpread = sprDeduct4
    End Sub

    Private Sub sprDeduct51_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct51.MouseDown
        activeSpread = sprDeduct51
    End Sub

    Private Sub sprDeduct52_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct52.MouseDown
        activeSpread = sprDeduct52
    End Sub
    Private Sub sprDeduct6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct6.MouseDown
        activeSpread = sprDeduct6
    End Sub
    Private Sub sprDeduct7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct7.MouseDown
        activeSpread = sprDeduct7
    End Sub
    Private Sub sprDeduct8_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct8.MouseDown
        activeSpread = sprDeduct8
    End Sub

End Class
