''' <summary>
''' Edits the donation list for one assessee and assessment year (`intAssesseeNo`, `strAY`) in one
''' of two grids, and posts its totals back to the deduction row `int80CCERow` of `frmDeduction`.
''' The caller sets `strDed` before the form loads: "80G" or "80RA" shows the 80G grid, and any
''' other value shows the 80GGA grid. Loading reads saved rows from the database into the chosen
''' grid. Edits to the 80G grid recompute each row's qualifying and deductible amounts and the two
''' total boxes. Saving deletes every stored row for the assessee and year, re-inserts the grid's
''' rows, then rewrites the parent grid's button caption, deductible cell and grand total. The menu
''' commands act on `activeSpread`, a shared variable that the grids' MouseDown handlers set.
''' </summary>
Public Class frmDeduction80G
    ''' <summary>
    ''' Shared by the load and save routines; each of them replaces it with a fresh table from
    ''' `GetTable`.
    ''' </summary>
    Dim dt As DataTable
    Dim dr As DataRow
    ''' <summary>
    ''' Total of column 3 for the parent deduction rows whose category prefix is not "80G".
    ''' `Load80GDetails` fills it and `CalQualifyingAmount` subtracts it from income.
    ''' </summary>
    Dim dblDeductibleDed As Double
    Dim dblIncomeAftDed As Double
    ''' <summary>
    ''' Ten percent of the adjusted income, reduced row by row as `CalQualifyingAmount` hands it out
    ''' to qualifying donations.
    ''' </summary>
    Dim dblQualifyingAmount As Double
    ''' <summary>
    ''' One shared button cell type whose caption shows the donation total in column 2 of the parent
    ''' deduction row. The same instance is reassigned on every close or save.
    ''' </summary>
    Dim btnCell As New FarPoint.Win.Spread.CellType.ButtonCellType
    ''' <summary>
    ''' Must be set before the form loads. It picks the visible panel and, when saving the 80GGA
    ''' grid, the database table.
    ''' </summary>
    Public strDed As String

    Private Sub frmDeduction80G_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error is logged and reported, then control resumes at `L0`, so the form still opens
        ' with whatever had been filled.
        On Error GoTo L1


        Me.Text = "TaxPro IT - Donation Details - A.Y. " & BriteRexMain.strAY & " - " & BriteRexMain.strAssesseeName & " (" & BriteRexMain.strAssesseeStatus & " )"

        BriteRexMain.TextBackColor(pnl80G)

        BriteRexMain.MouseLeaveEvent(btnSave)
        BriteRexMain.MouseLeaveEvent(btnClose)

        ' Only one panel is visible, and it is docked to fill the form. Each branch loads just its
        ' own grid.
        If strDed = "80G" Or strDed = "80RA" Then
            pnl80G.Visible = True
            pnl80GGA.Visible = False
            pnl80G.Dock = DockStyle.Fill
            Load80GDetails()
        Else
            pnl80G.Visible = False
            pnl80GGA.Visible = True
            pnl80GGA.Dock = DockStyle.Fill
            Load80GGADetails()
        End If

        ' Runs after the grid is filled, so the values loaded from the database become the
        ' starting state for `FormChangedComponent1`.
        BriteRexMain.ResetChanges(FormChangedComponent1)

L0:
        Exit Sub
L1:
        ClsError.LogError("frmDeduction80G - frmDeduction80G_Load")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        ' Acts on whichever grid last received a mouse click, because `activeSpread` is set in the
        ' MouseDown handlers.
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteRows(activeSpread)
        ' Totals exist only for the 80G panel. After rows are removed they are rebuilt from
        ' scratch, adding column 2 (amount) and column 4 (deductible) for every row up to the last
        ' non-empty one; `Val` treats blank cells as 0.
        If pnl80G.Visible = True Then
            txtDeductibleAmount.Text = 0
            txtTotalAmount.Text = 0
            For i As Int16 = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1 Step 1
                txtTotalAmount.Text = Val(txtTotalAmount.Text) + Val(spr80GDtls_Sheet1.Cells(i, 2).Value)
                txtDeductibleAmount.Text = Val(txtDeductibleAmount.Text) + Val(spr80GDtls_Sheet1.Cells(i, 4).Value)
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Prepares the state combo, works out the other deductions that `CalQualifyingAmount` needs,
    ''' then fills the 80G grid and its totals from the Donation table.
    ''' </summary>
    Private Sub Load80GDetails()
        On Error GoTo L1

        Dim strCatg As String
        Dim cboStateList As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        ' A single combo cell type built from `arrStateList` serves column 7 of the 80G grid and
        ' column 9 of the 80GGA grid.
        cboStateList.Items = arrStateList
        cboStateList.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cboStateList.MaxDrop = 15
        cboStateList.ListWidth = 0

        spr80GDtls_Sheet1.Columns(7).CellType = cboStateList
        spr80GGA_Sheet1.Columns(9).CellType = cboStateList

        dblDeductibleDed = 0
        ' Scans the parent deduction grid. The category is the trimmed text before the first "-"
        ' in column 0, so "80G - Donations" gives "80G". Rows with empty column 0 keep an empty
        ' category and are still counted.
        For i As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
            strCatg = ""
            If frmDeduction.sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then strCatg = frmDeduction.sprDeduction_Sheet1.Cells(i, 0).Text.Substring(0, frmDeduction.sprDeduction_Sheet1.Cells(i, 0).Text.IndexOf("-")).Trim
            If strCatg <> "80G" Then
                dblDeductibleDed = dblDeductibleDed + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
            End If
        Next i

        txtDeductibleAmount.Text = 0
        txtTotalAmount.Text = 0

        StrSql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For i As Int16 = 0 To dt.Rows.Count - 1
                ' Adds a row whenever the index reaches the last grid row, which keeps one empty
                ' row after the loaded data. For example, with `RowCount` 3, i=2 satisfies 2 ≥ 2
                ' and `RowCount` becomes 4.
                If i >= spr80GDtls_Sheet1.RowCount - 1 Then spr80GDtls_Sheet1.RowCount = spr80GDtls_Sheet1.RowCount + 1
                spr80GDtls_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("strDonation").ToString
                spr80GDtls_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("DonationFor").ToString
                spr80GDtls_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("DonationAmt").ToString
                spr80GDtls_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("DonationQulifyAmt").ToString
                spr80GDtls_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("DonationDeductibleAmt").ToString
                spr80GDtls_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("Address1").ToString
                spr80GDtls_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("City").ToString
                spr80GDtls_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("State").ToString
                spr80GDtls_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("PinCode").ToString
                spr80GDtls_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("PAN").ToString
                spr80GDtls_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("ArnNbr").ToString
                spr80GDtls_Sheet1.Cells(i, 11).Text = dt.Rows(i).Item("CashDonation").ToString
                ' Totals are accumulated as each row is written. They were zeroed just above, so
                ' an empty table leaves both at 0.
                txtTotalAmount.Text = Val(txtTotalAmount.Text) + Val(spr80GDtls_Sheet1.Cells(i, 2).Value)
                txtDeductibleAmount.Text = Val(txtDeductibleAmount.Text) + Val(spr80GDtls_Sheet1.Cells(i, 4).Value)
            Next i
        End If
        spr80GDtls.Focus()
        spr80GDtls_Sheet1.SetActiveCell(0, 0)
L0:
        Exit Sub
L1:
        ClsError.LogError("frmDeduction80G - Load80GDetails()")
        ClsError.ReportErrors()
        Resume L0
    End Sub


    ''' <summary>
    ''' Income after deduction adds column 5 of row 0 of the current-loss grid, column 5 of rows 0,
    ''' 1, 2, 5, 8 and 9 of the previous set-off grid, and `TaxableDividend` from the first
    ''' tax-details row. `Math.Round` without a mode rounds halves to even.
    ''' </summary>
    Private Sub CalQualifyingAmount()
        On Error GoTo L1

        dblIncomeAftDed = Val(frmDeduction.sprCurrLosses_Sheet1.Cells(0, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(0, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(1, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(2, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(5, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(9, 5).Value) + Val(dtTaxDetails.Rows(0).Item("TaxableDividend").ToString)
        ' Example: income 500000 and other deductions 150000 give round(350000 × 0.1) = 35000.
        dblQualifyingAmount = Math.Round((dblIncomeAftDed - dblDeductibleDed) * 0.1)
        ' The remaining qualifying amount is handed out in grid order to the two qualifying
        ' categories when the row's amount is positive. With 35000 left, a 20000 row gets 35000 in
        ' column 3 and leaves 15000. A 30000 row then gets 15000 and leaves -15000, so later rows
        ' are skipped and keep their old column 3.
        For i As Int16 = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1 Step 1
            If spr80GDtls_Sheet1.Cells(i, 0).Text = "Donations deductible 100% of Qualifying amount" Or spr80GDtls_Sheet1.Cells(i, 0).Text = "Donations deductible 50% of Qualifying amount" Then
                If Val(spr80GDtls_Sheet1.Cells(i, 2).Value) > 0 And dblQualifyingAmount > 0 Then
                    spr80GDtls_Sheet1.Cells(i, 3).Value = dblQualifyingAmount
                    dblQualifyingAmount = dblQualifyingAmount - Val(spr80GDtls_Sheet1.Cells(i, 2).Value)
                End If
            End If
        Next i
L0:
        Exit Sub
L1:
        ClsError.LogError("frmDeduction80G - CalQualifyingAmount()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Sets columns 3 and 4 of one row according to the category text in column 0, then rebuilds
    ''' both total boxes over all rows.
    ''' </summary>
    Private Sub CalDeduction(ByVal intRow As Integer, ByVal intCol As Int16)
        On Error GoTo L13

        Select Case spr80GDtls_Sheet1.Cells(intRow, 0).Text
            Case "Donations deductible 100% of Qualifying amount"
                ' `CalQualifyingAmount` recomputes column 3 for every qualifying row, but only
                ' this row's column 4 is updated here.
                CalQualifyingAmount()
                ' Deductible is the smaller of amount and qualifying amount. Amount 20000 against
                ' qualifying 35000 gives 20000.
                spr80GDtls_Sheet1.Cells(intRow, 4).Value = IIf(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value) < Val(spr80GDtls_Sheet1.Cells(intRow, 3).Value), Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value), Val(spr80GDtls_Sheet1.Cells(intRow, 3).Value))
            Case "Donations deductible 50% of Qualifying amount"
                CalQualifyingAmount()
                ' Half of the smaller value, without rounding. Amount 25000 against qualifying
                ' 15000 gives 7500.
                spr80GDtls_Sheet1.Cells(intRow, 4).Value = IIf(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value) < Val(spr80GDtls_Sheet1.Cells(intRow, 3).Value), Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value) / 2, Val(spr80GDtls_Sheet1.Cells(intRow, 3).Value) / 2)
            ' These categories have no qualifying limit. Columns 3 and 4 both get half the amount,
            ' rounded, so 15001 gives round(7500.5) = 7500 under round-half-to-even.
            Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation", "Donations deductible 50% of without Qualifying amount"
                spr80GDtls_Sheet1.Cells(intRow, 3).Value = Math.Round(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value) / 2)
                spr80GDtls_Sheet1.Cells(intRow, 4).Value = Math.Round(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value) / 2)
            ' Any other text, including an empty category, makes the full rounded amount both
            ' qualifying and deductible.
            Case Else
                spr80GDtls_Sheet1.Cells(intRow, 3).Value = Math.Round(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value))
                spr80GDtls_Sheet1.Cells(intRow, 4).Value = Math.Round(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value))
        End Select

        txtDeductibleAmount.Text = 0
        txtTotalAmount.Text = 0

        For i As Int16 = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTotalAmount.Text = Val(txtTotalAmount.Text) + Val(spr80GDtls_Sheet1.Cells(i, 2).Value)
            txtDeductibleAmount.Text = Val(txtDeductibleAmount.Text) + Val(spr80GDtls_Sheet1.Cells(i, 4).Value)
        Next i

L12:
        Exit Sub
L13:
        ClsError.LogError("frmDeduction80G - CalDeduction()")
        ClsError.ReportErrors()
        Resume L12
    End Sub

    Private Sub spr80GDtls_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GDtls.Advance
        ' `AdvanceNext` fires when the user moves past the last cell. Adding a row there lets data
        ' entry continue without the Add menu.
        If e.AdvanceNext = True Then spr80GDtls_Sheet1.RowCount = spr80GDtls_Sheet1.RowCount + 1
    End Sub

    Private Sub spr80GGA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGA.Advance
        If e.AdvanceNext = True Then spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1
    End Sub

    Private Sub spr80G_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GDtls.MouseDown
        ' Records this grid as the target of the Add, Delete, Preview and Print menus.
        activeSpread = spr80GDtls
    End Sub

    Private Sub spr80G_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spr80GDtls.KeyDown
        ' Deletes from `activeSpread`, the grid last clicked, not necessarily the one that has
        ' focus.
        If e.KeyValue = Keys.Delete Then DeleteRows(activeSpread)
    End Sub

    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        ' Preview and Print make the same call.
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub spr80G_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GDtls.Change
        ' Column 1 holds descriptive text that does not affect any amount, so edits there skip the
        ' recalculation.
        If e.Column <> 1 Then
            CalDeduction(e.Row, e.Column)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The years are compared as text, which orders same-format years correctly: "2022-23" ≥
        ' "2021-22". Under the new regime the parent row gets 0 for both the caption and the
        ' deductible.
        If strAY >= "2021-22" And blnNewTaxRegime Then
            btnCell.Text = 0

            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0

            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For i As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
            Next i
        Else
            btnCell.Text = Val(txtTotalAmount.Text)

            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtDeductibleAmount.Text)

            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For i As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
            Next i
        End If
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save is delete-then-insert. All rows for this assessee and year are removed first, so
        ' the grid becomes the complete stored list.
        StrSql = "delete from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' After the delete, this select returns an empty table with the Donation schema. `NewRow`
        ' relies on that schema, and `UpdateDataSet` takes the same select.
        StrSql = "select * from Donation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        ' Saves every row up to the last non-empty one; blank rows in between are stored with
        ' empty text and 0 amounts.
        For i As Integer = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1 Step 1
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY.ToString
            dr.Item("strDonation") = spr80GDtls_Sheet1.Cells(i, 0).Text
            dr.Item("DonationFor") = spr80GDtls_Sheet1.Cells(i, 1).Text
            dr.Item("DonationAmt") = Val(spr80GDtls_Sheet1.Cells(i, 2).Value)
            dr.Item("DonationQulifyAmt") = Val(spr80GDtls_Sheet1.Cells(i, 3).Value)
            dr.Item("DonationDeductibleAmt") = Val(spr80GDtls_Sheet1.Cells(i, 4).Value)
            dr.Item("Address1") = spr80GDtls_Sheet1.Cells(i, 5).Text
            dr.Item("City") = spr80GDtls_Sheet1.Cells(i, 6).Text
            dr.Item("State") = spr80GDtls_Sheet1.Cells(i, 7).Text
            dr.Item("PinCode") = spr80GDtls_Sheet1.Cells(i, 8).Text
            dr.Item("PAN") = spr80GDtls_Sheet1.Cells(i, 9).Text
            dr.Item("ArnNbr") = spr80GDtls_Sheet1.Cells(i, 10).Text
            dr.Item("CashDonation") = Val(spr80GDtls_Sheet1.Cells(i, 11).Value)
            dt.Rows.Add(dr)
        Next i
        UpdateDataSet(StrSql, dt)

        ' Posts the saved totals to the parent row: the total amount as the button caption in
        ' column 2 and the deductible in column 3. The parent's grand total is then rebuilt from
        ' column 3.
        btnCell.Text = Val(txtTotalAmount.Text)
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtDeductibleAmount.Text)

        frmDeduction.txtDeductibleAmtTotal.Text = 0
        For i As Integer = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
            frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
        Next i
        frmDeduction.sprDeduction.Focus()
        ' Moves the parent grid's cursor to the row after the donation row.
        frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.int80CCERow + 1, 0)

        Me.Close()
    End Sub

    Private Sub spr80G_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GDtls.ComboCloseUp
        ' Sends Tab after a state is picked, so entry moves on to the next cell.
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Recalculates every row with a positive amount in grid order, so qualifying amounts are
    ''' handed out afresh. Rows with zero or blank amount keep their previous columns 3 and 4.
    ''' </summary>
    Private Sub PicReferesh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicReferesh.Click
        Dim i As Int16
        For i = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1 Step 1
            If Val(spr80GDtls_Sheet1.Cells(i, 2).Value) > 0 Then
                CalDeduction(i, 3)
            End If
        Next i
        ShowMessage("Donation details updated successfully..")
    End Sub




    '80GGA - Donation Rural Development/Scientific Research

    Private Sub btn80GGASave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80GGASave.Click
        ' The 80GGA grid is stored in one of two tables with the same columns, chosen by `strDed`.
        Dim strTable As String
        If strDed = "80RA" Then
            strTable = "Schedule80RA"
        Else
            strTable = "Donation80GGA"
        End If

        StrSql = "delete from " & strTable & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' As in the 80G save, this select returns the empty post-delete table whose schema
        ' `NewRow` needs.
        StrSql = "select * from " & strTable & " where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        ' `dblCashAmt` adds column 4 (row total) and `dblDonation` adds column 5 (eligible amount)
        ' across the saved rows. Both start at 0.
        Dim dblCashAmt, dblDonation As Double
        For i As Short = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1 Step 1

            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY.ToString
            dr.Item("strDonation") = spr80GGA_Sheet1.Cells(i, 0).Text
            dr.Item("DonationFor") = spr80GGA_Sheet1.Cells(i, 1).Text
            dr.Item("CashDonation") = Val(spr80GGA_Sheet1.Cells(i, 2).Value)
            dr.Item("DonationAmt") = Val(spr80GGA_Sheet1.Cells(i, 3).Value)
            dr.Item("DonationTotal") = Val(spr80GGA_Sheet1.Cells(i, 4).Value)
            dblCashAmt = dblCashAmt + Val(spr80GGA_Sheet1.Cells(i, 4).Value)
            dr.Item("DonationEligible") = Val(spr80GGA_Sheet1.Cells(i, 5).Value)
            dblDonation = dblDonation + Val(spr80GGA_Sheet1.Cells(i, 5).Value)
            dr.Item("PAN") = spr80GGA_Sheet1.Cells(i, 6).Text
            dr.Item("Address1") = spr80GGA_Sheet1.Cells(i, 7).Text
            dr.Item("City") = spr80GGA_Sheet1.Cells(i, 8).Text
            dr.Item("State") = spr80GGA_Sheet1.Cells(i, 9).Text
            ' Taken from the cell's `Value` rather than its `Text`, unlike the other text columns.
            dr.Item("PinCode") = spr80GGA_Sheet1.Cells(i, 10).Value
            dr.Item("CashAmtDate") = spr80GGA_Sheet1.Cells(i, 11).Text

            dt.Rows.Add(dr)
        Next i
        UpdateDataSet(StrSql, dt)

        ' A created handle on `frmDeduction` means this form was opened from the deduction screen,
        ' so the totals go to its row. Otherwise `frmBussAddLessDetails` is made visible again.
        If frmDeduction.IsHandleCreated Then
            btnCell.Text = dblCashAmt
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = dblDonation

            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For i As Short = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
            Next i

            frmDeduction.sprDeduction.Focus()
            frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.int80CCERow + 1, 0)
        Else
            frmBussAddLessDetails.Visible = True
        End If


        Me.Close()
    End Sub

    ''' <summary>
    ''' Same steps as `Load80GDetails` for the 80GGA grid, using the table chosen by `strDed`. It
    ''' computes no totals.
    ''' </summary>
    Private Sub Load80GGADetails()
        On Error GoTo L1
        Dim cboStateList As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        cboStateList.Items = arrStateList
        cboStateList.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cboStateList.MaxDrop = 15
        cboStateList.ListWidth = 0
        spr80GGA_Sheet1.Columns(9).CellType = cboStateList


        Dim strTable As String

        If strDed = "80RA" Then
            strTable = "Schedule80RA"
        Else
            strTable = "Donation80GGA"
        End If

        StrSql = "select * from " & strTable & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For i As Int16 = 0 To dt.Rows.Count - 1
                ' Keeps one spare empty row after the loaded data, as in the 80G load.
                If i >= spr80GGA_Sheet1.RowCount - 1 Then spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1
                spr80GGA_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("strDonation").ToString
                spr80GGA_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("DonationFor").ToString
                spr80GGA_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("CashDonation").ToString
                spr80GGA_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("DonationAmt").ToString
                spr80GGA_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("DonationTotal").ToString
                spr80GGA_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("DonationEligible").ToString
                spr80GGA_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("PAN").ToString
                spr80GGA_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("Address1").ToString
                spr80GGA_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("City").ToString
                spr80GGA_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("State").ToString
                spr80GGA_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("PinCode").ToString
                spr80GGA_Sheet1.Cells(i, 11).Text = dt.Rows(i).Item("CashAmtDate").ToString ' This column will hold Date from 2020-21 and onwards

            Next i
        End If
        spr80GGA.Focus()
        spr80GGA_Sheet1.SetActiveCell(0, 0)
L0:
        Exit Sub
L1:
        ClsError.LogError("frmDeduction80G - Load80GDetails()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub btn80GGAClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80GGAClose.Click
        ' When `frmDeduction` has no handle, closing returns to `frmBussAddLessDetails`, as saving
        ' does.
        If Not frmDeduction.IsHandleCreated Then
            frmBussAddLessDetails.Visible = True
        End If
        Me.Close()
    End Sub

    Private Sub spr80GGA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGA.Change
        ' On any edit, column 4 becomes column 3 plus column 2. For example, 5000 + 2000 gives
        ' 7000. Column 5 is not derived here.
        spr80GGA_Sheet1.Cells(e.Row, 4).Text = Val(spr80GGA_Sheet1.Cells(e.Row, 3).Value) + Val(spr80GGA_Sheet1.Cells(e.Row, 2).Value)
    End Sub

    Private Sub spr80GGA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GGA.MouseDown
        activeSpread = spr80GGA
    End Sub

    Private Sub spr80GGA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GGA.ComboCloseUp
        ' Moves the active cell one column right after a state is picked, instead of sending Tab
        ' as the 80G grid does.
        spr80GGA_Sheet1.ActiveColumnIndex = spr80GGA_Sheet1.ActiveColumnIndex + 1
    End Sub


End Class
