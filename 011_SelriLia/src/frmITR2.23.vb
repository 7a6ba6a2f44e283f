' Prints whichever spreadsheet grid on the ITR-2 form the user last selected, by passing it to
' PrintSpreadSheet with a page header that names the assessee, the assessment year and the return
' form. The click handler picks the grid by its control name. Grids that have a matching total
' textbox get a bold, right-aligned total line. Schedule-style grids are printed only when they
' hold data. Option Strict Off lets the header join ActiveControl.Tag, an Object, into a string
' without a cast.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads activeSpread, the grid recorded as current, and the form's total textboxes, and
    ''' changes no data. A grid whose name has no Case below is ignored without any message.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click

        ' Holds the print codes for the total line. In the row-count branches nothing assigns it,
        ' so it stays Nothing and those grids print without a total.
        Dim strFormulas As String
        Dim strHead As String

        ' Without a selected grid there is nothing to print, so the user is prompted and the
        ' handler returns before building any text.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        ' Each "/n" starts a new header line, so every field sits on its own line with a blank
        ' line between. The focused control's Tag is appended as the last heading line. If that
        ' Tag is Nothing, the string concatenation simply adds no text.
        strHead = ("/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-2 /n /n") + ActiveControl.Tag + "/n"

        ' Matching uses the control's Name string. If a grid is renamed in the designer, it stops
        ' printing until the Case text is updated to match.
        Select Case activeSpread.Name

            ' These four grids always print, even when their total is zero. The code string sets
            ' font size 9 ("/fz" with the size in quotes), turns bold on ("/fb1") and right-aligns
            ' ("/r") before the Total label and the textbox text. Salary and house property put a
            ' space after the colon; the other grids don't.
            Case "sprSalary"
                strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtSalaryIncome.Text
                PrintSpreadSheet(activeSpread, strHead, strFormulas)
            Case "sprHouseProperty"
                strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtHousePropIncome.Text
                PrintSpreadSheet(activeSpread, strHead, strFormulas)
            Case "sprCGDeduct"
                strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeductClaim.Text
                PrintSpreadSheet(activeSpread, strHead, strFormulas)
            Case "sprOSOther"
                strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtOtherGrossIncome.Text
                PrintSpreadSheet(activeSpread, strHead, strFormulas)
            Case "sprDTAA"
                ' Val reads the leading number of the text and gives 0 for empty or non-numeric
                ' text, so a blank or zero total skips printing entirely. For example, "1500"
                ' gives 1500 and prints "Total:1500", while "" or "-20" prints nothing.
                If Val(txtDTAA.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtDTAA.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If

            ' The four 80G grids follow the same positive-total rule, each keyed to its own
            ' eligible-amount total textbox.
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            ' From here through the schedule TR grid, the same positive-total test applies. Each
            ' grid checks the textbox that holds its own total, so a grid with rows but a zero
            ' total still prints nothing.
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprAdvanceTax"
                If Val(txtTotalSATax.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalSATax.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strFormulas = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If

            ' Grids with no total textbox are gated on the NonEmptyRowCount of their sheet
            ' instead. A sheet with at least one row holding data prints; an empty one is skipped.
            ' The count is read from the named sheet field rather than from activeSpread, so each
            ' sheet must stay paired with the Case name it belongs to.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If

            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If

            ' The co-owner, tenant and both STCG grids use the same row-count test, and no total
            ' line is printed for any of them.
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If

            ' The deduction grids sprDeduct1 through sprDeduct8 also use the row-count test. Their
            ' names are listed one by one, so a new grid needs its own Case here before it can be
            ' printed.
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduct32"
                If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduct52"
                If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If
            ' This is the last case. A selected grid that matches none of the names falls out of
            ' the Select, and the menu click does nothing.
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strFormulas)
                End If

        End Select

    End Sub

End Class
