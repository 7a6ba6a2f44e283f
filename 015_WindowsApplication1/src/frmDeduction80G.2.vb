' Captures donation and contribution details for one assessee and assessment year, and feeds the
' totals back to the main deduction screen (frmDeduction). The load handler reads strDed to choose
' which panel fills the form and which loader runs. The donation loader first totals the other
' deductions already on frmDeduction into dblDeductibleDed. That figure, with income read from
' frmDeduction's loss grids and dtTaxDetails, sets the qualifying limit used by the recalculation
' routines each time a grid cell changes. On close, the donation totals are written into one row
' of frmDeduction's grid, and its grand total is rebuilt.
Imports Connect


Partial Public Class frmDeduction80G
    Inherits System.Windows.Forms.Form

    Private Sub frmDeduction80G_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every error jumps to L1, where it is logged and reported, and Resume L0 then leaves the
        ' handler, so a failure part-way leaves the form partly loaded instead of crashing.
        On Error GoTo L1
        Me.Text = "TaxPro IT - Donation Details - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

        TextBackColor(Me.pnl80G)
        MouseLeaveEvent(Me.btnSave)
        MouseLeaveEvent(Me.btnClose)

        ' For 80GGC and 80GGB this Else branch runs first and loads the 80GGA panel, and a later
        ' block below then hides it and loads the right panel, so both loaders run for those
        ' codes.
        If strDed = "80G" Or strDed = "80RA" Then
            Me.pnl80G.Visible = True
            Me.pnl80GGA.Visible = False
            Me.Pnl80GGC.Visible = False
            Me.Pnl80GGB.Visible = False
            pnl80G.Dock = DockStyle.Fill
            Load80GDetails()
        Else
            Me.pnl80G.Visible = False
            Me.pnl80GGA.Visible = True
            Me.Pnl80GGC.Visible = False
            Me.Pnl80GGB.Visible = False
            pnl80GGA.Dock = DockStyle.Fill
            Call Load80GGADetails()
        End If

        If strDed = "80GGC" Then
            Me.Text = "TaxPro IT - Contribution Details - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
            Me.pnl80G.Visible = False
            Me.Pnl80GGC.Visible = True
            Me.pnl80GGA.Visible = False
            Me.Pnl80GGB.Visible = False
            Pnl80GGC.Dock = DockStyle.Fill
            Call Load80GGCDetails()

        End If

        If strDed = "80GGB" Then

            Me.Text = "TaxPro IT - Contribution Details - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
            Me.pnl80G.Visible = False
            Me.Pnl80GGB.Visible = True
            Me.pnl80GGA.Visible = False
            Me.Pnl80GGC.Visible = False
            Pnl80GGB.Dock = DockStyle.Fill
            Call Load80GGBDetails()

        End If
        ' Runs last so that the values the loaders wrote are not counted as unsaved user edits.
        ResetChanges(Me.FormChangedComponent1)
L0:
        Exit Sub
L1:
        LogError("frmDeduction80G - frmDeduction80G_Load")
        ReportErrors()
        Resume L0

    End Sub

    Private Sub mnuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        ' activeSpread is whichever grid was last set by a mouse-down handler, so the add, delete
        ' and print menus act on that grid.
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        ' After the delete, the two totals are rebuilt from scratch over the remaining non-empty
        ' rows: column 2 gives the amount donated and column 4 the deductible amount. Other
        ' panels' totals are left alone.
        DeleteRows(activeSpread)
        If Me.pnl80G.Visible Then
            Me.txtDeductibleAmount.Text = 0
            Me.txtTotalAmount.Text = 0
            For i As Int16 = 0 To Me.spr80GDtls_Sheet1.NonEmptyRowCount - 1
                Me.txtTotalAmount.Text = Val(Me.txtTotalAmount.Text) + Val(Me.spr80GDtls_Sheet1.Cells(i, 2).Value())
                Me.txtDeductibleAmount.Text = Val(Me.txtDeductibleAmount.Text) + Val(Me.spr80GDtls_Sheet1.Cells(i, 4).Value())
            Next
        End If
    End Sub
    Private Sub Load80GDetails()
        On Error GoTo L1
        Dim cmbState As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' One state dropdown cell type is shared by column 7 of the donation grid and column 9 of
        ' the 80GGA grid, so both offer the same arrStateList entries.
        cmbState.Items = arrStateList
        cmbState.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cmbState.MaxDrop = 15
        cmbState.ListWidth = 0
        Me.spr80GDtls_Sheet1.Columns(7).CellType = cmbState
        Me.spr80GGA_Sheet1.Columns(9).CellType = cmbState


        '''''''''''''Extract deductible income
        Dim str As String
        ' dblDeductibleDed is a form-level value that CalQualifyingAmount and
        ' Cal80GGCEligibleAmount later subtract from income, so it must be set here before any
        ' recalculation.
        dblDeductibleDed = 0

        'Find the actual no of rows of data containing in the sheet 
        'Loop through this range to check whether there is a deductible
        'section like 80C,80E etc.If so retrieve the amount field and 
        'accumulate it to generate the total amount of deductibles

        For ctr As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
            str = ""
            If frmDeduction.sprDeduction_Sheet1.Cells(ctr, 0).Text <> "" Then
                ' The section code is the trimmed text before the first hyphen, so an entry like
                ' "80C - ..." yields "80C". A non-empty entry with no hyphen makes Substring fail,
                ' and the error handler then ends the load.
                str = frmDeduction.sprDeduction_Sheet1.Cells(ctr, 0).Text.Substring(0, frmDeduction.sprDeduction_Sheet1.Cells(ctr, 0).Text.IndexOf("-")).Trim()
            End If

            ' Adds column 3 of every row except 80G rows, including rows whose column 0 is empty.
            ' The donation deduction is thereby kept out of its own limit base.
            If str <> "80G" Then
                dblDeductibleDed = dblDeductibleDed + Val(frmDeduction.sprDeduction_Sheet1.Cells(ctr, 3).Value())
            End If

        Next

        txtDeductibleAmount.Text = 0
        txtTotalAmount.Text = 0

        '''''''Load data from DB else initialise 
        StrSql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
        dt = New DataTable
        dt = GetTable(StrSql)

        'If Donation data exists then load the records
        If dt.Rows.Count > 0 Then
            For ctr As Int16 = 0 To dt.Rows.Count - 1
                ' The grid grows while the loop reaches its last row, which always leaves one
                ' blank row after the loaded data. For example, with 5 rows and 6 records, row
                ' count becomes 6 at index 4 and 7 at index 5.
                If ctr >= (spr80GDtls_Sheet1.RowCount - 1) Then
                    spr80GDtls_Sheet1.RowCount = spr80GDtls_Sheet1.RowCount + 1
                End If
                spr80GDtls_Sheet1.Cells(ctr, 0).Text = dt.Rows(ctr).Item("strDonation").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 1).Text = dt.Rows(ctr).Item("DonationFor").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 2).Text = dt.Rows(ctr).Item("DonationAmt").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 3).Text = dt.Rows(ctr).Item("DonationQulifyAmt").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 4).Text = dt.Rows(ctr).Item("DonationDeductibleAmt").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 5).Text = dt.Rows(ctr).Item("Address1").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 6).Text = dt.Rows(ctr).Item("City").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 7).Text = dt.Rows(ctr).Item("State").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 8).Text = dt.Rows(ctr).Item("PinCode").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 9).Text = dt.Rows(ctr).Item("PAN").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 10).Text = dt.Rows(ctr).Item("ArnNbr").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 11).Text = dt.Rows(ctr).Item("CashDonation").ToString()

                spr80GDtls_Sheet1.Cells(ctr, 12).Text = dt.Rows(ctr).Item("TransactionRefr").ToString()
                spr80GDtls_Sheet1.Cells(ctr, 13).Text = dt.Rows(ctr).Item("IFSCCode").ToString()


                ' Val turns a blank or non-numeric cell into 0, so the running totals skip empty
                ' amounts.
                txtTotalAmount.Text = Val(txtTotalAmount.Text) + Val(spr80GDtls_Sheet1.Cells(ctr, 2).Value())
                txtDeductibleAmount.Text = Val(txtDeductibleAmount.Text) + Val(spr80GDtls_Sheet1.Cells(ctr, 4).Value())

            Next

        End If
        Me.spr80GDtls.Focus()
        spr80GDtls_Sheet1.SetActiveCell(0, 0)
L0:
        Exit Sub
L1:
        LogError("frmDeduction80G - Load80GDetails()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub CalQualifyingAmount()
        On Error GoTo L1

        'This part of the code is to ascertain Income after Deductions
        dblIncomeAftDed = Val(frmDeduction.sprCurrLosses_Sheet1.Cells(0, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(0, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(1, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(2, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(5, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(8, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(9, 5).Value()) + Val(dtTaxDetails.Rows(0).Item("TaxableDividend").ToString())


        'Initialise Qualification Amount
        'It is arrived at after deducting the deductible amount from the Income after deductions 
        dblQualifyingAmount = Math.Round((dblIncomeAftDed - dblDeductibleDed) * (10 / 100))
        ' The limit is shared down the grid in row order: each 100% or 50% row with a positive
        ' amount gets the remaining limit in column 3, and its amount is then subtracted. With
        ' amounts 20000 and 30000 against 35000, column 3 becomes 35000 then 15000, and the limit
        ' drops to -15000. Later rows, and rows with no amount, get 0.
        For i As Int16 = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1 Step 1
            'In case of donations eligible for deductions the deduction value will be 100% of amount donated subject to the Qualifying Amount 
            If (spr80GDtls_Sheet1.Cells(i, 0).Text = "Donations deductible 100% of Qualifying amount" Or spr80GDtls_Sheet1.Cells(i, 0).Text = "Donations deductible 50% of Qualifying amount") Then
                If Val(spr80GDtls_Sheet1.Cells(i, 2).Value()) > 0 And dblQualifyingAmount > 0 Then
                    spr80GDtls_Sheet1.Cells(i, 3).Value() = dblQualifyingAmount
                    dblQualifyingAmount = dblQualifyingAmount - Val(spr80GDtls_Sheet1.Cells(i, 2).Value())
                Else
                    spr80GDtls_Sheet1.Cells(i, 3).Value() = 0

                End If
            End If
        Next
L0:
        Exit Sub
L1:
        LogError("frmDeduction80G - CalQualifyingAmount()")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub Cal80GGCEligibleAmount()
        On Error GoTo L1

        'This part of the code is to ascertain Income after Deductions
        dblIncomeAftDed = Val(frmDeduction.sprCurrLosses_Sheet1.Cells(0, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(0, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(1, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(2, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(5, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(8, 5).Value()) + Val(frmDeduction.sprPrevLossSetOff_Sheet1.Cells(9, 5).Value()) + Val(dtTaxDetails.Rows(0).Item("TaxableDividend").ToString())


        ' Unlike the donation limit, there is no 10% factor here, and the limit is not reduced row
        ' by row. Each row's column 4 is the smaller of its column 3 and the whole limit, so with
        ' a limit of 350000, entries of 400000 and 100000 become 350000 and 100000.
        dblQualifyingAmount = Math.Round(dblIncomeAftDed - dblDeductibleDed)
        For i As Int16 = 0 To spr80GGC_Sheet1.NonEmptyRowCount - 1 Step 1
            If Val(spr80GGC_Sheet1.Cells(i, 3).Value()) > dblQualifyingAmount Then
                spr80GGC_Sheet1.Cells(i, 4).Value() = dblQualifyingAmount
            Else
                spr80GGC_Sheet1.Cells(i, 4).Value() = Val(spr80GGC_Sheet1.Cells(i, 3).Value())
            End If

        Next
L0:
        Exit Sub
L1:
        LogError("frmDeduction80G - Cal80GGCEligibleAmount()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub CalDeduction(ByVal intRow As Int32, ByVal intCol As Int16)
        On Error GoTo L13
        ' The row's category text in column 0 chooses the rule; intCol is not used. Column 3 holds
        ' the qualifying amount and column 4 the deductible amount.
        Select Case spr80GDtls_Sheet1.Cells(intRow, 0).Text
            'In case of donations eligible for deductions the deduction value will be 100% of amount donated subject to the Qualifying Amount 
            Case "Donations deductible 100% of Qualifying amount"
                ' CalQualifyingAmount rewrites column 3 for every qualifying-limit row, but only
                ' this row's column 4 is recomputed here, so other rows keep their earlier
                ' deductible values until they are edited.
                CalQualifyingAmount()
                ' The deductible is the smaller of the amount and the qualifying amount. For
                ' example, an amount of 20000 with a qualifying amount of 35000 gives 20000, while
                ' 40000 gives 35000.
                spr80GDtls_Sheet1.Cells(intRow, 4).Value() = IIf(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value()) < (Val(spr80GDtls_Sheet1.Cells(intRow, 3).Value())), Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value()), (Val(spr80GDtls_Sheet1.Cells(intRow, 3).Value())))
            Case "Donations deductible 50% of Qualifying amount"
                CalQualifyingAmount()
                ' Half of the smaller of the amount and the qualifying amount, not rounded: 40000
                ' against 35000 gives 17500.
                spr80GDtls_Sheet1.Cells(intRow, 4).Value() = IIf(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value()) < (Val(spr80GDtls_Sheet1.Cells(intRow, 3).Value())), ((Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value()) / 2)), (((Val(spr80GDtls_Sheet1.Cells(intRow, 3).Value()) / 2))))
            Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation", "Donations deductible 50% of without Qualifying amount"
                'In case of donations eligible for deductions the deduction value will be 50% of amount donated 
                spr80GDtls_Sheet1.Cells(intRow, 3).Value() = Math.Round(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value()) / 2)
                spr80GDtls_Sheet1.Cells(intRow, 4).Value() = Math.Round(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value()) / 2)
            Case Else
                'In all other cases the deduction value will be 100% of amount donated
                spr80GDtls_Sheet1.Cells(intRow, 3).Value() = Math.Round(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value()))
                spr80GDtls_Sheet1.Cells(intRow, 4).Value() = Math.Round(Val(spr80GDtls_Sheet1.Cells(intRow, 2).Value()))
        End Select


        txtDeductibleAmount.Text = 0
        txtTotalAmount.Text = 0

        ' The totals are recalculated over all non-empty rows, not adjusted by the change, so they
        ' stay consistent after any edit.
        For ctr As Int16 = 0 To spr80GDtls_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTotalAmount.Text = Val(txtTotalAmount.Text) + Val(spr80GDtls_Sheet1.Cells(ctr, 2).Value())
            txtDeductibleAmount.Text = Val(txtDeductibleAmount.Text) + Val(spr80GDtls_Sheet1.Cells(ctr, 4).Value())
        Next

L12:
        Exit Sub
L13:
        LogError("frmDeduction80G - CalDeduction()")
        ReportErrors()
        Resume L12
    End Sub

    Private Sub spr80GDtls_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GDtls.Advance
        ' Moving forward past the last cell adds a row, so the user can keep entering donations
        ' without the menu.
        If e.AdvanceNext Then
            spr80GDtls_Sheet1.RowCount = spr80GDtls_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub spr80GGA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGA.Advance
        If e.AdvanceNext Then
            spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1
        End If
    End Sub


    Private Sub spr80G_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GDtls.MouseDown
        ' Only this grid's mouse-down sets activeSpread in this class, and the menu and Delete-key
        ' handlers depend on it.
        activeSpread = spr80GDtls
    End Sub

    Private Sub spr80G_KeyDown(sender As Object, e As KeyEventArgs) Handles spr80GDtls.KeyDown
        If e.KeyValue = Keys.Delete Then
            ' Unlike the Delete menu item, this path does not rebuild the totals text boxes.
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
    Private Sub spr80GDtls_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GDtls.Change
        ' This is an ordinal string comparison of the year text, which orders correctly because
        ' both values share the same fixed-width format. The warning is shown only as a message;
        ' the edit is kept and still recalculated.
        If strAY >= "2024-25" Then
            If Me.spr80GDtls_Sheet1.Cells(e.Row, 0).Text = "Indira Gandhi Memorial Trust" Or Me.spr80GDtls_Sheet1.Cells(e.Row, 0).Text = "Jawaharlal Nehru Memorial Fund" Or Me.spr80GDtls_Sheet1.Cells(e.Row, 0).Text = "Rajiv Gandhi Foundation" Then
                ShowMessage("From AY 2024-25 onwards The Jawaharlal Nehru Memorial Fund, Indira Gandhi Memorial Trust, and Rajiv Gandhi Foundation have been excluded from the list of eligible funds for deductions under Section 80G.")
            End If
        End If
        ' Edits to column 1 (the DonationFor text) do not affect any amount, so the recalculation
        ' is skipped.
        If e.Column = 1 Then
            Exit Sub
        End If
        CalDeduction(e.Row, CShort(e.Column))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Dim ctr As Int16
        ' Under the new tax regime, from the year in this check onward, the deduction row is
        ' zeroed instead of taking this form's totals.
        If (strAY >= "2021-22") And blnNewTaxRegime = True Then
            ' btnCell is reassigned as the cell type so that the button cell in column 2 shows the
            ' new amount. Column 3 holds the deductible amount that the grand total adds up.
            btnCell.Text = 0
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0


            '''''''''''''''''''Update total deduction

            frmDeduction.txtDeductibleAmtTotal.Text = 0
            'Calculate the deductions total
            For ctr = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(ctr, 3).Value())
            Next
        Else
            btnCell.Text = Val(txtTotalAmount.Text)
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtDeductibleAmount.Text)

            'Update total deduction
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            'Calculate the deductions total
            For ctr = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(ctr, 3).Value())
            Next

        End If

        ' The note on repeated donee identifiers is shown each time the form closes, after the
        ' totals have been written back.
        ShowMessage("Schedule 80G In schedule 80G,PAN of Donee cannot repeat n anyone of the set of blocks (i.e 100%, 50%, with Qualifying limit, without Qualifying limit)except for PAN 'AAAAR1077P' " & vbCrLf & "Note: For table D (50% without qualifying limit), above rule will not be applicable if ARN number is unique. Further if ARN is not entered then this note will not be applicable")

        Me.Close()
    End Sub

End Class
