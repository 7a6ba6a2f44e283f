' Prints whichever spreadsheet grid the user last clicked and fills auditor details from the
' master table. It also jumps from a validation grid to the field each row points at, and keeps
' the tax payable, refund and depreciation figures in step. The shared activeSpread field links
' two handlers: a grid's MouseDown handler sets it and mnuPrint_Click reads it, so a sheet must be
' clicked before printing. The tax text boxes form a chain. A change to liability or taxes paid
' rewrites payable and refund, and their own TextChanged handlers then round the new values.
Imports System.ComponentModel
Imports ElvaTec
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread.DrawingSpace
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints activeSpread under a header built from the assessee name, the assessment year, the
    ''' form name and the focused control's Tag. It prints only when the grid has content. For most
    ''' grids this means a nonzero NonEmptyRowCount. For summary grids it means a related total text
    ''' box that parses above zero, and that total is passed as strTitle.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        Dim strTab6 As String
        Dim strTitle As String
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' These strings use the FarPoint print header codes, where "/n" starts a new line, so the
        ' header is spaced with blank lines.
        strTab6 = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-6 /n /n"
        strTab6 = strTab6 + Me.ActiveControl.Tag + "/n"
        ' A grid name with no Case here produces no printout and no message.
        Select Case activeSpread.Name
            Case "sprAuditSec"

                ' strTitle is never assigned on this path, so PrintSpreadSheet gets no total line
                ' for row-count grids.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then

                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprHoldingStatus"

                If sprHoldingStatus_Sheet1.NonEmptyRowCount > 0 Then

                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprBusiness"

                If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then

                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprKeyPersons"

                If sprKeyPersons_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprShareHolder"

                If sprShareHolder_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprBusinessActivity"

                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If


            Case "sprGoodsTraded"

                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If


            Case "sprFinishedProduct"

                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprRawmaterial"

                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprHouseProperty"
                ' Val reads the leading number and returns 0 for empty or non-numeric text, so a
                ' blank total skips printing. For example, "1250.50" gives 1250.5 and prints.
                If Val(txtHousePropIncome.Text) > 0 Then
                    ' Doubled quotes yield /fz"9", so the total prints at font size 9 (/fz), bold
                    ' (/fb1) and right-aligned (/r). An example result is "Total: 1250.50".
                    strTitle = "/fz""9""/fb1/rTotal: " + txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprSTCG3"

                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprSchUD"
                ' This grid prints without a total line even though a total gates it.
                If Val(txtUD3.Text) > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtTotalSch10AA.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strTitle = "/fz""9""/fb1/rTotal:" + txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprITR2SchdFSI"

                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprITR2SchFAC"

                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprITR2SchFAD"

                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprITR2SchFAE"

                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprITR2SchFAF"

                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If


            Case "sprITR2SchFAG"

                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprSchITR2FAA"

                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If
            Case "sprBP1"


            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strTab6, strTitle)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Finds auditor rows in master whose Col17 matches the chosen name. Single quotes are doubled
    ''' so a name like O'Hara stays inside the SQL string literal. Only the first matching row is
    ''' used.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim table As New DataTable()
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'"
        table = GetTable(strsql)
        If table.Rows.Count > 0 Then
            ' Col11, Col4, Col5 and Col12 map to membership number, PAN, firm name and firm
            ' registration number for auditor rows.
            txtAuditorMembershipNo.Text = table.Rows(0)("Col11").ToString
            mskAuditorPAN.Text = table.Rows(0)("Col4").ToString
            txtAuditorNameProprietorshipFirm.Text = table.Rows(0)("Col5").ToString
            txtAuditFirmRegNo.Text = table.Rows(0)("Col12").ToString
            ' Both dates are cleared so dates entered for a previous auditor are not kept with the
            ' new one. When no row matches, every field including these dates is left as it was.
            mskFurnishingDate.Text = ""
            mskDateofAuditReport1.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Each validation row stores the target tab in column 0's Tag and a control name in column 1's
    ''' Tag. Rows with an empty column-1 Tag do nothing when clicked.
    ''' </summary>
    Private Sub sprValidation_CellClick(sender As Object, e As CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            ' Passing True makes Find search nested containers such as tab pages. Only the first
            ' match is focused, and no match means no focus change.
            Dim ctl As Control() = Me.Controls.Find(CStr(sprValidation_Sheet1.Cells(e.Row, 1).Tag), True)
            If ctl.Length > 0 Then ctl(0).Focus()
        End If
    End Sub
    ''' <summary>
    ''' After a pick in column 7, the text following the first hyphen is copied, trimmed, into
    ''' column 8. For example, "0101 - Retail" gives "Retail". With "A-B-C", index 1 yields only
    ''' "B".
    ''' </summary>
    Private Sub sprBusiness_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprBusiness.ComboCloseUp
        If sprBusiness_Sheet1.Cells(e.Row, 7).Text.Contains("-") Then
            sprBusiness_Sheet1.Cells(e.Row, 8).Text = Trim(Split(sprBusiness_Sheet1.Cells(e.Row, 7).Text, "-")(1))
        End If
        ' Moves the cursor on to column 9 so entry continues past the auto-filled column.
        sprBusiness_Sheet1.SetActiveCell(e.Row, 9)
    End Sub

    ''' <summary>
    ''' Records this grid as the print target for mnuPrint_Click.
    ''' </summary>
    Private Sub sprBusiness_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBusiness.MouseDown
        activeSpread = sprBusiness
    End Sub

    ''' <summary>
    ''' Both inputs recompute the same difference, so editing either one refreshes the result. For
    ''' example, 5000 and 1200 give 3800, and the result goes negative when more has been paid.
    ''' </summary>
    Private Sub txtGrossTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxPayable.TextChanged
        txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub

    Private Sub txtTaxPaid115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPaid115JD.TextChanged
        txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub

    Private Sub txtAggregateLiability_TextChanged(sender As Object, e As EventArgs) Handles txtAggregateLiability.TextChanged
        ' At most one of payable and refund is nonzero. For example, a liability of 10000 and
        ' taxes paid of 12500 give payable 0 and refund 2500. Equal amounts give 0 for both.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    ''' <summary>
    ''' This repeats the liability handler's logic so that a change on either side keeps payable and
    ''' refund consistent.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxesPaid.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    Private Sub txtTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable.TextChanged
        ' Assigning Text here raises TextChanged again. The repeat pass applies the same rounding
        ' to an already rounded value, so the value settles.
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub

    Private Sub txtRefund_TextChanged(sender As Object, e As EventArgs) Handles txtRefund.TextChanged
        ' Same self-rounding pattern as the payable box, applied to the refund figure.
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub
#Region "Depreciation"
    ''' <summary>
    ''' For columns 1 to 3, writes row 8 as row 4 times a column rate and row 9 as row 7 times half
    ''' that rate: 0.15/0.075, 0.3/0.15 and 0.4/0.2. Any other column leaves the sheet untouched.
    ''' </summary>
    Private Sub DPMCalculation(intCol As Integer)
        If intCol = 1 Then
            ' Math.Round rounds halves to the even integer. For example, row 4 = 100000 gives
            ' 15000, and row 7 = 100 gives 7.5, which rounds to 8.
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.15)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.075)
        End If
        If intCol = 2 Then
            ' For example, row 4 = 50000 in column 2 gives 15000 in row 8, and row 7 = 50000 gives
            ' 7500 in row 9.
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.3)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.15)
        End If
        If intCol = 3 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.4)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.2)
        End If

    End Sub

#End Region
End Class
