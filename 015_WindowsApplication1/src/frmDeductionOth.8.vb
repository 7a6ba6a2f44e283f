' Saves, reloads and totals several deduction grids on this form, and pushes the resulting amounts
' into other open forms. Each save handler follows the same order: delete the assessee's existing
' rows for the year, select the same filter to get an empty table with the right columns, add one
' row per non-empty grid row, and write the table back with UpdateDataSet. Totals then go either
' to frmCapitalGain or frmCapitalGain25, or to row frmDeduction.int80CCERow of the frmDeduction
' grid, after which that grid's column 3 is re-summed into its total box. The shared values
' intAssesseeNo, strAY, strDed and StrSql feed every SQL statement here. The health-insurance
' panel keeps four category totals current on every grid edit and copies them to the form's fields
' when it is closed.
Imports System.Math
Imports System.Data.OleDb
Imports System.Web.UI.WebControls
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    Private Sub btnCGOk_Click(sender As Object, e As EventArgs) Handles btnCGOk.Click
        ' Deleting first and then selecting with the same filter returns zero rows but keeps the
        ' table's schema, so NewRow builds correctly shaped rows and UpdateDataSet writes only the
        ' freshly entered ones.
        StrSql = "Delete from CG111A97A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from CG111A97A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtbCGItems As DataTable = GetTable(StrSql)
        ' Only rows up to the last non-empty grid row are saved; an empty grid saves nothing, so
        ' the year's rows stay deleted.
        For intRow As Int16 = 0 To sprCapitalGains111A_Sheet1.NonEmptyRowCount - 1
            Dim drFilingStatus As DataRow = dtbCGItems.NewRow
            ' Grid row 0 is stored as "111AApp" and every later row as "111ANotApp"; LoadCG relies
            ' on these exact strings to put values back in rows 0 and 1.
            If intRow = 0 Then
                drFilingStatus("CGDesc") = "111AApp"
            Else
                drFilingStatus("CGDesc") = "111ANotApp"
            End If
            drFilingStatus("AssesseeNo") = intAssesseeNo.ToString
            drFilingStatus("AY") = strAY.ToString
            ' Val turns a blank or non-numeric cell into 0. Columns 1 to 5 map to UptoJune through
            ' UptoApr in that order, and column 0 is not stored.
            drFilingStatus("UptoJune") = Val(sprCapitalGains111A_Sheet1.Cells(intRow, 1).Value)
            drFilingStatus("UptoSep") = Val(sprCapitalGains111A_Sheet1.Cells(intRow, 2).Value)
            drFilingStatus("UptoDec") = Val(sprCapitalGains111A_Sheet1.Cells(intRow, 3).Value)
            drFilingStatus("UptoMar") = Val(sprCapitalGains111A_Sheet1.Cells(intRow, 4).Value)
            drFilingStatus("UptoApr") = Val(sprCapitalGains111A_Sheet1.Cells(intRow, 5).Value)
            dtbCGItems.Rows.Add(drFilingStatus)
        Next
        UpdateDataSet(StrSql, dtbCGItems)


        ' The year strings are compared as text, so years written in the same format sort
        ' chronologically; this picks which capital-gain form receives the totals.
        If strAY < "2025-26" Then

            ' Each text box gets the sum of columns 1 to 5 of one grid row; for example, 10, 20,
            ' blank, 5 and 0 give 35, because the blank counts as 0.
            frmCapitalGain.txt947111A.Text = Val(sprCapitalGains111A_Sheet1.Cells(0, 1).Value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 2).Value) _
                                          + Val(sprCapitalGains111A_Sheet1.Cells(0, 3).Value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 4).Value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 5).Value)
            frmCapitalGain.txt947Not111A.Text = Val(sprCapitalGains111A_Sheet1.Cells(1, 1).Value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 2).Value) _
                                          + Val(sprCapitalGains111A_Sheet1.Cells(1, 3).Value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 4).Value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 5).Value)
        Else
            frmCapitalGain25.txt947111A.Text = Val(sprCapitalGains111A_Sheet1.Cells(0, 1).Value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 2).Value) _
                                          + Val(sprCapitalGains111A_Sheet1.Cells(0, 3).Value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 4).Value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 5).Value)
            frmCapitalGain25.txt947Not111A.Text = Val(sprCapitalGains111A_Sheet1.Cells(1, 1).Value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 2).Value) _
                                          + Val(sprCapitalGains111A_Sheet1.Cells(1, 3).Value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 4).Value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 5).Value)


        End If

        ' The form closes unconditionally, because nothing in this handler can reject the input.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads the saved rows into the grid by matching on CGDesc. Rows with any other description
    ''' are ignored, and if two rows share a description, the later one overwrites the earlier.
    ''' </summary>
    Private Sub LoadCG()
        Dim drFilingStatus As DataRow
        StrSql = "select * from CG111A97A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtbCGItems As DataTable = GetTable(StrSql)
        For intRow As Int16 = 0 To dtbCGItems.Rows.Count - 1
            Dim strDesc As String = dtbCGItems.Rows(intRow).Item("CGDesc").ToString
            Select Case strDesc
                Case "111AApp"
                    sprCapitalGains111A_Sheet1.Cells(0, 1).Text = Val(dtbCGItems.Rows(intRow).Item("UptoJune").ToString)
                    sprCapitalGains111A_Sheet1.Cells(0, 2).Text = Val(dtbCGItems.Rows(intRow).Item("UptoSep").ToString)
                    sprCapitalGains111A_Sheet1.Cells(0, 3).Text = Val(dtbCGItems.Rows(intRow).Item("UptoDec").ToString)
                    sprCapitalGains111A_Sheet1.Cells(0, 4).Text = Val(dtbCGItems.Rows(intRow).Item("UptoMar").ToString)
                    sprCapitalGains111A_Sheet1.Cells(0, 5).Value = Val(dtbCGItems.Rows(intRow).Item("UptoApr").ToString)

                Case "111ANotApp"
                    sprCapitalGains111A_Sheet1.Cells(1, 1).Text = Val(dtbCGItems.Rows(intRow).Item("UptoJune").ToString)
                    sprCapitalGains111A_Sheet1.Cells(1, 2).Text = Val(dtbCGItems.Rows(intRow).Item("UptoSep").ToString)
                    sprCapitalGains111A_Sheet1.Cells(1, 3).Text = Val(dtbCGItems.Rows(intRow).Item("UptoDec").ToString)
                    sprCapitalGains111A_Sheet1.Cells(1, 4).Text = Val(dtbCGItems.Rows(intRow).Item("UptoMar").ToString)
                    sprCapitalGains111A_Sheet1.Cells(1, 5).Value = Val(dtbCGItems.Rows(intRow).Item("UptoApr").ToString)
            End Select
        Next
    End Sub

    Private Sub btnSave80M_Click(sender As Object, e As EventArgs) Handles btnSave80M.Click
        ' This button cell becomes the caption cell in frmDeduction, so the 80M total shows there
        ' as a clickable button.
        Dim ctb80M As New ButtonCellType
        StrSql = "delete from Schedule80M where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "select * from Schedule80M where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim dtbSch As DataTable = GetTable(StrSql)
        Dim drSch As DataRow
        Dim i As Integer

        ' The running total is built from the same cell values that are saved, so the figure shown
        ' in frmDeduction matches the stored rows.
        Dim dblTot80M As Double = 0
        For i = 0 To spr80M_Sheet1.NonEmptyRowCount - 1
            drSch = dtbSch.NewRow
            drSch("AssesseeNo") = intAssesseeNo.ToString()
            drSch("AY") = strAY.ToString
            ' The type and date are stored as the cells' raw text with no checks; only the amount
            ' goes through Val.
            drSch("DedType") = spr80M_Sheet1.Cells(i, 0).Text
            drSch("DedDate") = spr80M_Sheet1.Cells(i, 1).Text
            drSch("DedAmount") = Val(spr80M_Sheet1.Cells(i, 2).Value)
            dblTot80M += Val(spr80M_Sheet1.Cells(i, 2).Value)
            dtbSch.Rows.Add(drSch)
        Next
        UpdateDataSet(StrSql, dtbSch)

        ' The total appears in two places in frmDeduction: as the button caption in column 2 and
        ' as the amount in column 3 of row int80CCERow.
        ctb80M.Text = dblTot80M
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = ctb80M
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = dblTot80M
        ' The total is reset to 0 before summing so that it is rebuilt from column 3 rather than
        ' added onto the old figure. For example, rows of 150000, 25000 and 9000 give 184000.
        frmDeduction.txtDeductibleAmtTotal.Text = 0
        For i = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
            frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(i, 3).Value)
        Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' All four totals are recomputed from scratch on every edit. A row counts only when its column
    ''' 0 text exactly matches one of the four labels, and its amount comes from column 3; rows with
    ''' any other label are left out.
    ''' </summary>
    Private Sub spr80DHealthIns_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80DHealthIns.Change
        ' The totals are cleared to empty text, which Val reads as 0, so each sum starts from
        ' zero.
        txtTolSelfHI.Text = ""
        txtTolSelfSenHI.Text = ""
        txtTolParHI.Text = ""
        txtTolParSenfHI.Text = ""
        For intRow As Int16 = 0 To spr80DHealthIns_Sheet1.NonEmptyRowCount - 1
            If spr80DHealthIns_Sheet1.Cells(intRow, 0).Text = "Self and Family" Then
                txtTolSelfHI.Text = Val(txtTolSelfHI.Text) + Val(spr80DHealthIns_Sheet1.Cells(intRow, 3).Value)
            ElseIf spr80DHealthIns_Sheet1.Cells(intRow, 0).Text = "Self and Family(Senior citizen)" Then
                txtTolSelfSenHI.Text = Val(txtTolSelfSenHI.Text) + Val(spr80DHealthIns_Sheet1.Cells(intRow, 3).Value)
            ElseIf spr80DHealthIns_Sheet1.Cells(intRow, 0).Text = "Parents" Then
                txtTolParHI.Text = Val(txtTolParHI.Text) + Val(spr80DHealthIns_Sheet1.Cells(intRow, 3).Value)
            ElseIf spr80DHealthIns_Sheet1.Cells(intRow, 0).Text = "Parents(Senior citizen)" Then
                txtTolParSenfHI.Text = Val(txtTolParSenfHI.Text) + Val(spr80DHealthIns_Sheet1.Cells(intRow, 3).Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' All four buttons open the same shared panel at a fixed position and size, so the panel
    ''' cannot tell which button opened it.
    ''' </summary>
    Private Sub btnHI1_Click(sender As Object, e As EventArgs) Handles btnHI1.Click
        Pnl80DHealthIns.Visible = True
        Pnl80DHealthIns.Location = New Point(152, 152)
        Pnl80DHealthIns.Size = New Point(1000, 400)
        Pnl80DHealthIns.BringToFront()
    End Sub

    Private Sub btnHI2_Click(sender As Object, e As EventArgs) Handles btnHI2.Click
        Pnl80DHealthIns.Visible = True
        Pnl80DHealthIns.Location = New Point(152, 152)
        Pnl80DHealthIns.Size = New Point(1000, 400)
        Pnl80DHealthIns.BringToFront()
    End Sub

    Private Sub btnHI3_Click(sender As Object, e As EventArgs) Handles btnHI3.Click
        Pnl80DHealthIns.Visible = True
        Pnl80DHealthIns.Location = New Point(152, 152)
        Pnl80DHealthIns.Size = New Point(1000, 400)
        Pnl80DHealthIns.BringToFront()
    End Sub

    Private Sub btnHI4_Click(sender As Object, e As EventArgs) Handles btnHI4.Click
        Pnl80DHealthIns.Visible = True
        Pnl80DHealthIns.Location = New Point(152, 152)
        Pnl80DHealthIns.Size = New Point(1000, 400)
        Pnl80DHealthIns.BringToFront()
    End Sub

    Private Sub btn80DInsSaveClose_Click(sender As Object, e As EventArgs) Handles btn80DInsSaveClose.Click
        ' The panel is only hidden, not cleared, so its rows and totals are still there when it is
        ' reopened. Val turns an empty total into 0 in the target field.
        Pnl80DHealthIns.Visible = False
        txtHealthInsPremSlfFam.Text = Val(txtTolSelfHI.Text)
        txtHlthInsPremParents.Text = Val(txtTolParHI.Text)
        txtHlthInsPremSlfFamSrCtzn.Text = Val(txtTolSelfSenHI.Text)
        txtHlthInsPremParentsSrCtzn.Text = Val(txtTolParSenfHI.Text)
    End Sub

    Private Sub spr80DHealthIns_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80DHealthIns.Advance
        ' When the user moves forward past the last cell, one more row is added so entry can
        ' continue without a separate add-row step.
        If e.AdvanceNext = True Then
            spr80DHealthIns_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeductionLoanDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeductionLoanDetails.Advance
        If e.AdvanceNext = True Then
            sprDeductionLoanDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub btnIntDeductionSave_Click(sender As Object, e As EventArgs) Handles btnIntDeductionSave.Click
        txtTotIntDeduction.Text = ""
        Dim bln80EEA, bln80EEB As Boolean
        bln80EEA = False
        bln80EEB = False
        ' The delete removes only rows for the current section strDed, while the select below
        ' leaves out the Section filter. The table therefore also holds this year's rows for other
        ' sections, and those rows are not changed here.
        StrSql = "Delete from Deduction80EDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and Section='" & strDed.ToString & "'"
        RunSql(StrSql)
        StrSql = "select * from Deduction80EDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Dim dtbIntDed As DataTable = GetTable(StrSql)
        Dim drIntDed As DataRow
        For intRow As Int16 = 0 To sprDeductionLoanDetails_Sheet1.NonEmptyRowCount - 1
            drIntDed = dtbIntDed.NewRow
            drIntDed("AssesseeNo") = intAssesseeNo.ToString
            drIntDed("AY") = strAY.ToString
            drIntDed("Section") = strDed
            ' Every loan row gets the same stamp value from the single text box, not a value per
            ' row.
            drIntDed("PropertyStampValue") = txt80EEAStampValue.Text

            drIntDed("LoanTakenFrom") = sprDeductionLoanDetails_Sheet1.Cells(intRow, 0).Text
            drIntDed("BankName") = sprDeductionLoanDetails_Sheet1.Cells(intRow, 1).Text
            drIntDed("LoanACNo") = sprDeductionLoanDetails_Sheet1.Cells(intRow, 2).Text

            ' The sanction date is stored only when the cell parses as a date. A non-date leaves
            ' the column unset and also skips the range check.
            If IsDate(sprDeductionLoanDetails_Sheet1.Cells(intRow, 3).Text) Then
                drIntDed("LoanSanctionDate") = sprDeductionLoanDetails_Sheet1.Cells(intRow, 3).Text
                ' Only 80EEA and 80EEB have a sanction-date window. A date outside it sets a flag
                ' instead of stopping the loop, so every row is still saved.
                If strDed = "80EEA" Then
                    If CDate(sprDeductionLoanDetails_Sheet1.Cells(intRow, 3).Text) >= CDate("01/04/2019") And CDate(sprDeductionLoanDetails_Sheet1.Cells(intRow, 3).Text) <= CDate("31/03/2022") Then
                        'Ok
                    Else
                        bln80EEA = True
                    End If
                ElseIf strDed = "80EEB" Then
                    If CDate(sprDeductionLoanDetails_Sheet1.Cells(intRow, 3).Text) >= CDate("01/04/2019") And CDate(sprDeductionLoanDetails_Sheet1.Cells(intRow, 3).Text) <= CDate("31/03/2023") Then
                        'Ok
                    Else
                        bln80EEB = True
                    End If
                End If
            End If
            drIntDed("LoanTotAmt") = sprDeductionLoanDetails_Sheet1.Cells(intRow, 4).Text
            drIntDed("LoanOutSandingAmt") = sprDeductionLoanDetails_Sheet1.Cells(intRow, 5).Text
            drIntDed("LoanIntAmt") = sprDeductionLoanDetails_Sheet1.Cells(intRow, 6).Text
            ' The running total reads column 6's numeric Value, while the saved row keeps the same
            ' cell's Text.
            txtTotIntDeduction.Text = Val(txtTotIntDeduction.Text) + Val(sprDeductionLoanDetails_Sheet1.Cells(intRow, 6).Value)
            drIntDed("VehicleRegNo") = sprDeductionLoanDetails_Sheet1.Cells(intRow, 7).Text
            dtbIntDed.Rows.Add(drIntDed)
        Next
        ' The rows are written before the range flags are checked, so an out-of-range date is
        ' still saved. The flags only decide whether the total goes to frmDeduction and whether
        ' the form closes.
        UpdateDataSet(StrSql, dtbIntDed)


        ' If both flags could be set, the 80EEA message takes precedence. In either error case the
        ' form stays open and frmDeduction is left unchanged.
        If bln80EEA Then
            ShowErrorMessage("The Date of sanction of loan under schedule 80EEA shall be between 01/04/2019 and 31/03/2022")
        ElseIf bln80EEB Then
            ShowErrorMessage("The Date of sanction of loan under schedule 80EEB shall be between 01/04/2019 and 31/03/2023")
        Else
            ' The button caption always shows the full, uncapped total; only column 3 below is
            ' capped.
            Dim ctbTotIntDeduction As New ButtonCellType
            ctbTotIntDeduction.Text = Val(txtTotIntDeduction.Text)
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = ctbTotIntDeduction
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtTotIntDeduction.Text)
            If strDed = "80EE" Then
                ' 80EE is capped at 50000, so a total of 62000 becomes 50000 and a total of 40000
                ' stays 40000. 80EEA and 80EEB use a cap of 150000, and any other section is
                ' passed through unchanged.
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = IIf(Val(txtTotIntDeduction.Text) > 50000, 50000, Val(txtTotIntDeduction.Text))
            ElseIf strDed = "80EEA" Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = IIf(Val(txtTotIntDeduction.Text) > 150000, 150000, Val(txtTotIntDeduction.Text))
            ElseIf strDed = "80EEB" Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = IIf(Val(txtTotIntDeduction.Text) > 150000, 150000, Val(txtTotIntDeduction.Text))
            Else
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtTotIntDeduction.Text)
            End If

            ' Under the new tax regime, from the cutoff year string onward, the deductible amount
            ' is forced to 0. The button caption still shows the entered total.
            If strAY >= "2021-22" And blnNewTaxRegime = True Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0
            End If

            'In frmDeduction - add deduction
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For dr As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(dr, 3).Value)
            Next

            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Gives the same live total the save handler rebuilds, so the user sees the column 6 sum while
    ''' typing.
    ''' </summary>
    Private Sub sprDeductionLoanDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeductionLoanDetails.Change
        txtTotIntDeduction.Text = ""
        For intRow As Int16 = 0 To sprDeductionLoanDetails_Sheet1.NonEmptyRowCount - 1
            txtTotIntDeduction.Text = Val(txtTotIntDeduction.Text) + Val(sprDeductionLoanDetails_Sheet1.Cells(intRow, 6).Value)
        Next
    End Sub

    Private Sub btnIntDeductionClose_Click(sender As Object, e As EventArgs) Handles btnIntDeductionClose.Click
        ' Closing runs the full save, so the form actually closes only when the sanction dates
        ' pass the range checks.
        btnIntDeductionSave_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub sprDeductionLoanDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeductionLoanDetails.MouseDown
        ' Points the shared activeSpread at this grid whenever the user clicks in it.
        activeSpread = sprDeductionLoanDetails
    End Sub


    Private Sub pnl80D20_Paint(sender As Object, e As PaintEventArgs) Handles pnl80D20.Paint

    End Sub

End Class
