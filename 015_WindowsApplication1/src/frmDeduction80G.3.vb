' Saves and loads the donation grids of a deduction entry form for one assessee and assessment
' year, and keeps row and total figures current as cells change. Each save deletes that
' assessee-year's stored rows, fetches the now-empty table for its column layout, and builds one
' DataRow per filled grid row before writing through UpdateDataSet. It then puts the totals on the
' frmDeduction grid row int80CCERow and re-sums that grid's deductible column. The shared StrSql,
' dt and dr carry the query and table between these steps, so each handler sets them again before
' use. The 80GGB and 80GGC change handlers rebuild row totals, eligible amounts and textbox
' totals, and their Advance handlers append a row so typing can continue past the last line.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDeduction80G
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Saving replaces rather than merges: every stored row for this assessee and year is
        ' removed first, so the grid becomes the whole record.
        StrSql = "delete from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        ' This select runs after the delete, so it returns no rows; it supplies the column layout
        ' NewRow needs and is the command passed to UpdateDataSet.
        StrSql = "select * from Donation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)

        Dim i As Integer
        ' One DataRow per grid line up to NonEmptyRowCount; amount columns go through Val, so
        ' blank or non-numeric cells are stored as 0, while text columns keep their text as typed.
        For i = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString

            dr("strDonation") = CStr(spr80GDtls_Sheet1.Cells(i, 0).Text)
            dr("DonationFor") = CStr(spr80GDtls_Sheet1.Cells(i, 1).Text)
            dr("DonationAmt") = Val(spr80GDtls_Sheet1.Cells(i, 2).Value)
            dr("DonationQulifyAmt") = Val(spr80GDtls_Sheet1.Cells(i, 3).Value)
            dr("DonationDeductibleAmt") = Val(spr80GDtls_Sheet1.Cells(i, 4).Value)
            dr("Address1") = CStr(spr80GDtls_Sheet1.Cells(i, 5).Text)
            dr("City") = CStr(spr80GDtls_Sheet1.Cells(i, 6).Text)
            dr("State") = CStr(spr80GDtls_Sheet1.Cells(i, 7).Text)
            dr("PinCode") = CStr(spr80GDtls_Sheet1.Cells(i, 8).Text)
            dr("PAN") = CStr(spr80GDtls_Sheet1.Cells(i, 9).Text)
            dr("ArnNbr") = CStr(spr80GDtls_Sheet1.Cells(i, 10).Text)
            dr("CashDonation") = Val(spr80GDtls_Sheet1.Cells(i, 11).Value)
            dr("TransactionRefr") = CStr(spr80GDtls_Sheet1.Cells(i, 12).Text)
            dr("IFSCCode") = CStr(spr80GDtls_Sheet1.Cells(i, 13).Text)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        ' The parent row int80CCERow gets the total on its button cell in column 2 and the
        ' deductible amount in column 3; the grand total is then rebuilt from column 3 of every
        ' non-empty parent row, e.g. 1500, 0 and 2500 give 4000.
        btnCell.Text = Val(txtTotalAmount.Text)
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtDeductibleAmount.Text)
        frmDeduction.txtDeductibleAmtTotal.Text = 0
        For i = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
            frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
        Next


        ' These checks run after the save and the parent update; a failed check shows a message
        ' and exits before Me.Close, so the form stays open with the grid as entered.
        For i = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1
            ' Column 11 is the cash part of the column 2 donation, e.g. cash 6000 against a 5000
            ' donation stops here, reported with the 1-based row number.
            If Val(spr80GDtls_Sheet1.Cells(i, 11).Value) > Val(spr80GDtls_Sheet1.Cells(i, 2).Value) Then
                ShowErrorMessage("Amount in Cash (Included in Total Donation) should not be more than donation amount at row no. " + (i + 1).ToString)
                Exit Sub
            End If
            ' Each later row j is compared with row i on PAN (column 9); blank PANs in row j are
            ' skipped, so a filled PAN repeated at rows 2 and 4 reports "row no. 2 And 4". Only
            ' the first clash found is reported.
            For j As Integer = i + 1 To spr80GDtls_Sheet1.NonEmptyRowCount - 1
                If Not spr80GDtls_Sheet1.Cells(j, 9).Text = "" Then
                    If spr80GDtls_Sheet1.Cells(i, 9).Text = spr80GDtls_Sheet1.Cells(j, 9).Text Then
                        ShowErrorMessage("Duplicate PAN found at row no. " + (i + 1).ToString + " And " + (j + 1).ToString + vbCrLf + " " + vbCrLf + "* PAN of Donee cannot repeat anyone of the set of blocks (i.e 100%, 50%, with Qualifying limit, without Qualifying limit)except for PAN 'AAAAR1077P'" + vbCrLf + " " + vbCrLf + "* Note: For 50% without qualifying limit, above rule will not be applicable if ARN number is unique. Further if ARN is not entered then this note will not be applicable")
                        Exit Sub
                    End If
                End If
            Next
        Next
        ' Focus moves to the parent row after int80CCERow so entry continues there.
        frmDeduction.sprDeduction.Focus()
        frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.int80CCERow + 1, 0)
        Me.Close()
    End Sub

    Private Sub spr80G_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GDtls.ComboCloseUp
        ' Tab after a combo selection commits the chosen item and moves on to the next cell.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub PicReferesh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicReferesh.Click

        ' Rows with no positive amount in column 2 are skipped; CalDeduction is called with column
        ' 3 for the rest.
        For i As Int16 = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1
            If Val(spr80GDtls_Sheet1.Cells(i, 2).Value) > 0 Then
                CalDeduction(i, 3)
            End If
        Next
        ShowMessage("Donation details updated successfully..")
    End Sub

    Private Sub btn80GGASave_Click(sender As Object, e As EventArgs) Handles btn80GGASave.Click
        Dim strTable As String
        ' strDed picks the table, so this save and Load80GGADetails use the same one for both the
        ' 80RA and 80GGA cases.
        If strDed = "80RA" Then
            strTable = "Schedule80RA"
        Else
            strTable = "Donation80GGA"
        End If
        StrSql = "delete from " & strTable & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        StrSql = "select * from " & strTable & " where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        ' Totals are summed here from columns 4 and 5 of each row instead of being read from
        ' textboxes as in btnSave_Click.
        Dim dblTotalAmount, dblDeductibleAmount As Double
        For i As Int16 = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString

            dr("strDonation") = CStr(spr80GGA_Sheet1.Cells(i, 0).Text)
            dr("DonationFor") = CStr(spr80GGA_Sheet1.Cells(i, 1).Text)
            dr("CashDonation") = Val(spr80GGA_Sheet1.Cells(i, 2).Value)
            dr("DonationAmt") = Val(spr80GGA_Sheet1.Cells(i, 3).Value)
            dr("DonationTotal") = Val(spr80GGA_Sheet1.Cells(i, 4).Value)
            dblTotalAmount = dblTotalAmount + Val(spr80GGA_Sheet1.Cells(i, 4).Value)
            dr("DonationEligible") = Val(spr80GGA_Sheet1.Cells(i, 5).Value)
            dblDeductibleAmount = dblDeductibleAmount + Val(spr80GGA_Sheet1.Cells(i, 5).Value)
            dr("PAN") = CStr(spr80GGA_Sheet1.Cells(i, 6).Text)

            dr("Address1") = CStr(spr80GGA_Sheet1.Cells(i, 7).Text)
            dr("City") = CStr(spr80GGA_Sheet1.Cells(i, 8).Text)
            dr("State") = CStr(spr80GGA_Sheet1.Cells(i, 9).Text)
            ' PinCode is passed as the raw cell value, while the other text columns are converted
            ' with CStr.
            dr("PinCode") = spr80GGA_Sheet1.Cells(i, 10).Value
            dr("CashAmtDate") = CStr(spr80GGA_Sheet1.Cells(i, 11).Text)
            dt.Rows.Add(dr)
        Next

        UpdateDataSet(StrSql, dt)
        ' IsHandleCreated tells whether frmDeduction is open; if it is, its row int80CCERow is
        ' updated and re-summed as in btnSave_Click, otherwise frmBussAddLessDetails is made
        ' visible again.
        If frmDeduction.IsHandleCreated Then
            btnCell.Text = dblTotalAmount
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = dblDeductibleAmount
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For i As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)

            Next
            frmDeduction.sprDeduction.Focus()
            frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.int80CCERow + 1, 0)
        Else
            frmBussAddLessDetails.Visible = True
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills the 80GGA grid from the same table btn80GGASave_Click writes, after giving the State
    ''' column (9) a combo list from arrStateList with single-character search and up to 15 visible
    ''' items.
    ''' </summary>
    Private Sub Load80GGADetails()
        On Error GoTo ErrPart
        Dim st As CellType.ComboBoxCellType = New CellType.ComboBoxCellType
        st.Items = arrStateList
        st.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        st.MaxDrop = 15
        st.ListWidth = 0
        spr80GGA_Sheet1.Columns(9).CellType = st


        Dim strTable As String
        If strDed = "80RA" Then
            strTable = "Schedule80RA"
        Else
            strTable = "Donation80GGA"
        End If
        StrSql = "select * from " & strTable & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        Dim i As Int16

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' The sheet grows whenever the index reaches its last row, which keeps one blank
                ' row below the data: with RowCount 5 and 6 records, i = 4 makes it 6 and i = 5
                ' makes it 7.
                If i >= spr80GGA_Sheet1.RowCount - 1 Then
                    spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1
                End If
                spr80GGA_Sheet1.Cells(i, 0).Text = dt.Rows(i)("strDonation").ToString
                spr80GGA_Sheet1.Cells(i, 1).Text = dt.Rows(i)("DonationFor").ToString
                spr80GGA_Sheet1.Cells(i, 2).Text = dt.Rows(i)("CashDonation").ToString
                spr80GGA_Sheet1.Cells(i, 3).Text = dt.Rows(i)("DonationAmt").ToString
                spr80GGA_Sheet1.Cells(i, 4).Text = dt.Rows(i)("DonationTotal").ToString
                spr80GGA_Sheet1.Cells(i, 5).Text = dt.Rows(i)("DonationEligible").ToString
                spr80GGA_Sheet1.Cells(i, 6).Text = dt.Rows(i)("PAN").ToString
                spr80GGA_Sheet1.Cells(i, 7).Text = dt.Rows(i)("Address1").ToString
                spr80GGA_Sheet1.Cells(i, 8).Text = dt.Rows(i)("City").ToString
                spr80GGA_Sheet1.Cells(i, 9).Text = dt.Rows(i)("State").ToString
                spr80GGA_Sheet1.Cells(i, 10).Text = dt.Rows(i)("PinCode").ToString
                spr80GGA_Sheet1.Cells(i, 11).Text = dt.Rows(i)("CashAmtDate").ToString
            Next
        End If
        spr80GGA.Focus()
        spr80GGA_Sheet1.SetActiveCell(0, 0)

ExitPart:
        Exit Sub
' Any error is logged and reported, then the method returns without rethrowing; rows filled before
' the error stay in the grid.
ErrPart:
        LogError("frmDeduction80G - Load80GDetails()")
        ReportErrors()
        Resume ExitPart
    End Sub

    Private Sub btn80GGAClose_Click(sender As Object, e As EventArgs) Handles btn80GGAClose.Click
        ' Mirrors the save path: when frmDeduction is not open, frmBussAddLessDetails is shown
        ' again before this form closes.
        If Not frmDeduction.IsHandleCreated Then
            frmBussAddLessDetails.Visible = True
        End If
        Me.Close()
    End Sub

    Private Sub spr80GGA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGA.Change
        ' Only the edited row is recomputed: column 4 total = column 3 amount + column 2 cash,
        ' e.g. 1500 + 500 gives 2000.
        spr80GGA_Sheet1.Cells(e.Row, 4).Text = Val(spr80GGA_Sheet1.Cells(e.Row, 3).Value) + Val(spr80GGA_Sheet1.Cells(e.Row, 2).Value)
    End Sub

    Private Sub spr80GGC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGC.Change
        ' All four totals are cleared and rebuilt from every row on each change, so an edit in any
        ' row, including a cleared value, shows in them.
        txtTotContCash80GGC.Text = ""
        txtTotContOth80GGC.Text = ""
        txtTotCont80GGC.Text = ""
        txtEligAmtCont80GGC.Text = ""
        For i As Int16 = 0 To spr80GGC_Sheet1.NonEmptyRowCount - 1
            spr80GGC_Sheet1.Cells(i, 3).Text = Val(spr80GGC_Sheet1.Cells(i, 1).Value) + Val(spr80GGC_Sheet1.Cells(i, 2).Value)
            txtTotContCash80GGC.Text = Val(txtTotContCash80GGC.Text) + Val(spr80GGC_Sheet1.Cells(i, 1).Value)
            txtTotContOth80GGC.Text = Val(txtTotContOth80GGC.Text) + Val(spr80GGC_Sheet1.Cells(i, 2).Value)
            txtTotCont80GGC.Text = Val(txtTotCont80GGC.Text) + Val(spr80GGC_Sheet1.Cells(i, 3).Value)
            ' The eligible amount is recomputed before column 4 is read, so the eligible total
            ' adds current values.
            Cal80GGCEligibleAmount()
            txtEligAmtCont80GGC.Text = Val(txtEligAmtCont80GGC.Text) + Val(spr80GGC_Sheet1.Cells(i, 4).Value)
            ' A positive cash amount in column 1 greys columns 2, 5 and 6 of that row; only their
            ' back colour is changed here, and the colour resets to white once cash is 0 or blank.
            If Val(spr80GGC_Sheet1.Cells(i, 1).Value) > 0 Then
                spr80GGC_Sheet1.Cells(i, 2).BackColor = Color.DarkGray
                spr80GGC_Sheet1.Cells(i, 5).BackColor = Color.DarkGray
                spr80GGC_Sheet1.Cells(i, 6).BackColor = Color.DarkGray
            Else
                spr80GGC_Sheet1.Cells(i, 2).BackColor = Color.White
                spr80GGC_Sheet1.Cells(i, 5).BackColor = Color.White
                spr80GGC_Sheet1.Cells(i, 6).BackColor = Color.White
            End If
        Next
    End Sub

    Private Sub spr80GGB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGB.Change
        txtTotContCash80GGB.Text = ""
        txtTotContOth80GGB.Text = ""
        txtTotCont80GGB.Text = ""
        txtEligAmtCont80GGB.Text = ""
        For i As Int16 = 0 To spr80GGB_Sheet1.NonEmptyRowCount - 1
            spr80GGB_Sheet1.Cells(i, 3).Text = Val(spr80GGB_Sheet1.Cells(i, 1).Value) + Val(spr80GGB_Sheet1.Cells(i, 2).Value)
            txtTotContCash80GGB.Text = Val(txtTotContCash80GGB.Text) + Val(spr80GGB_Sheet1.Cells(i, 1).Value)
            txtTotContOth80GGB.Text = Val(txtTotContOth80GGB.Text) + Val(spr80GGB_Sheet1.Cells(i, 2).Value)
            txtTotCont80GGB.Text = Val(txtTotCont80GGB.Text) + Val(spr80GGB_Sheet1.Cells(i, 3).Value)
            ' Cal80GGBEligibleAmount rewrites column 4 of all rows on each call, so column 4 is
            ' current when it is added below.
            Cal80GGBEligibleAmount()
            txtEligAmtCont80GGB.Text = Val(txtEligAmtCont80GGB.Text) + Val(spr80GGB_Sheet1.Cells(i, 4).Value)
            If Val(spr80GGB_Sheet1.Cells(i, 1).Value) > 0 Then
                spr80GGB_Sheet1.Cells(i, 2).BackColor = Color.DarkGray
                spr80GGB_Sheet1.Cells(i, 5).BackColor = Color.DarkGray
                spr80GGB_Sheet1.Cells(i, 6).BackColor = Color.DarkGray
            Else
                spr80GGB_Sheet1.Cells(i, 2).BackColor = Color.White
                spr80GGB_Sheet1.Cells(i, 5).BackColor = Color.White
                spr80GGB_Sheet1.Cells(i, 6).BackColor = Color.White
            End If
        Next
    End Sub

    Private Sub Cal80GGBEligibleAmount()
        On Error GoTo ErrPart
        ' Income after deductions sums column 5 of sprCurrLosses row 0 and sprPrevLossSetOff rows
        ' 0, 1, 2, 5, 8 and 9 on frmDeduction, plus TaxableDividend from the first dtTaxDetails
        ' row; an empty dtTaxDetails raises an error handled below.
        dblIncomeAftDed = Val(frmDeduction.sprCurrLosses_Sheet1.Cells(0, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(0, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(1, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(2, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(5, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(9, 5).Value) + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString)
        ' The cap is that income less dblDeductibleDed, rounded with Math.Round's default to-even
        ' rule, so 1000.5 becomes 1000 and 1001.5 becomes 1002.
        dblQualifyingAmount = Math.Round(dblIncomeAftDed - dblDeductibleDed)

        For i As Int16 = 0 To spr80GGB_Sheet1.NonEmptyRowCount - 1
            ' Each row's eligible amount (column 4) is its total (column 3) capped at the
            ' qualifying amount: with a cap of 50000, totals 80000 and 30000 give 50000 and 30000.
            If Val(spr80GGB_Sheet1.Cells(i, 3).Value) > dblQualifyingAmount Then
                spr80GGB_Sheet1.Cells(i, 4).Value = dblQualifyingAmount
            Else
                spr80GGB_Sheet1.Cells(i, 4).Value = Val(spr80GGB_Sheet1.Cells(i, 3).Value)
            End If
        Next


ExitPart:
        Exit Sub
' On error the problem is logged and reported and the loop stops; rows not yet reached keep their
' previous column 4.
ErrPart:
        LogError("frmDeduction80G - Cal80GGBEligibleAmount()")
        ReportErrors()
        Resume ExitPart
    End Sub

    Private Sub spr80GGC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGC.Advance
        ' Advancing past the last cell adds a row so entry can continue; rows are only ever added
        ' here.
        If e.AdvanceNext Then
            spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub spr80GGC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GGC.MouseDown
        ' Records the last clicked grid in the shared activeSpread field.
        activeSpread = spr80GGC
    End Sub

    Private Sub spr80GGB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGB.Advance
        If e.AdvanceNext Then
            spr80GGB_Sheet1.RowCount = spr80GGB_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub spr80GGB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GGB.MouseDown
        activeSpread = spr80GGB
    End Sub

End Class
