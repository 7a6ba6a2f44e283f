' Reconciles two sets of tax-deduction rows held in grids: the tax-details sheet and the
' current-data sheet. Reconciliation pairs rows between them on a five-field key, using column 9
' of each sheet as a "paired" flag. Each row then goes into one of three result grids.
' Current-data rows that were paired go to the match grid, and unpaired ones go to the mismatch
' grid. Tax-detail rows left unpaired go to the deleted grid. Each result grid's Change handler
' totals the grid into text boxes, and the reconcile handler copies those totals into a summary
' grid, while check boxes enlarge or shrink individual grids.
Imports FarPoint.Win.Spread
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb



Partial Public Class frm26ASTDSReconcilation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole reconciliation in a fixed order: reset outputs and flags, validate, pair rows
    ''' in both directions, distribute rows to the result grids, recompute totals, then fill the
    ''' summary. Any runtime error jumps to ErrPart, which logs and reports it and then leaves the
    ''' handler.
    ''' </summary>
    Private Sub btn26ASReconcile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn26ASReconcile.Click

        On Error GoTo ErrPart
        '---------------- Clear All Spread------------------------'
        spr26ASMatchData_Sheet1.RowCount = 0
        ' Setting RowCount to 0 and then back to 1 discards all earlier results but leaves one
        ' blank row, which the append logic below relies on as its spare row.
        spr26ASMismatchData_Sheet1.RowCount = 0
        sprDeleted26ASData_Sheet1.RowCount = 0

        spr26ASMatchData_Sheet1.RowCount = 1
        spr26ASMismatchData_Sheet1.RowCount = 1
        sprDeleted26ASData_Sheet1.RowCount = 1

        '---------------For Reconciliation Validation----------'
        '---------------Make False Checkbox and Row BackColor----'
        For i = 0 To spr26ASCurrentData_Sheet1.NonEmptyRowCount.ToString - 1
            If spr26ASCurrentData_Sheet1.Cells(i, 9).Value = True Then
                spr26ASCurrentData_Sheet1.Cells(i, 9).Value = False
                spr26ASCurrentData_Sheet1.Rows(i).BackColor = Color.White
            End If
        Next


        For i = 0 To spr26ASTaxDetails_Sheet1.NonEmptyRowCount.ToString - 1
            If spr26ASTaxDetails_Sheet1.Cells(i, 9).Value = True Then
                spr26ASTaxDetails_Sheet1.Cells(i, 9).Value = False
                spr26ASTaxDetails_Sheet1.Rows(i).BackColor = Color.White
            End If
        Next

        ' Both sheets must have a non-zero TDS/TCS total. Val of empty or non-numeric text is 0,
        ' so a blank total box also stops reconciliation here.
        If Val(txtTotalTDSTCS.Text) = 0 Or Val(txtTotalTDSTCS1.Text) = 0 Then
            ShowErrorMessage("Data should be present in both table for 26AS reconciliation")
            Exit Sub
        End If
        '------------------- Find Matching Data ----------------------------'
        For i = 0 To spr26ASTaxDetails_Sheet1.NonEmptyRowCount.ToString - 1
            Dim TanNo As String = Trim(spr26ASTaxDetails_Sheet1.Cells(i, 2).Text)
            ' Split("-")(0) returns the whole text when there is no "-", so "2019-20" and "2019"
            ' both reduce to "2019".
            Dim Year As String = Trim(spr26ASTaxDetails_Sheet1.Cells(i, 3).Text.Split("-")(0))
            Dim Amt As String = Trim(spr26ASTaxDetails_Sheet1.Cells(i, 5).Text)
            Dim TDS As String = Trim(spr26ASTaxDetails_Sheet1.Cells(i, 6).Text)
            Dim Claimed As String = Trim(spr26ASTaxDetails_Sheet1.Cells(i, 7).Text)

            ' The Int16 counter limits this inner loop to 32767 rows; a larger sheet raises an
            ' overflow that the error handler catches.
            For spr26ASCurrentDataRow As Int16 = 0 To spr26ASCurrentData_Sheet1.NonEmptyRowCount.ToString - 1
                If spr26ASCurrentData_Sheet1.Cells(spr26ASCurrentDataRow, 9).Value = False Then
                    If Trim(spr26ASCurrentData_Sheet1.Cells(spr26ASCurrentDataRow, 2).Text) = TanNo And _
                    Trim(spr26ASCurrentData_Sheet1.Cells(spr26ASCurrentDataRow, 3).Text.Split("-")(0)) = Year And _
                    Trim(spr26ASCurrentData_Sheet1.Cells(spr26ASCurrentDataRow, 5).Text) = Amt And _
                    Trim(spr26ASCurrentData_Sheet1.Cells(spr26ASCurrentDataRow, 6).Text) = TDS And _
                    Trim(spr26ASCurrentData_Sheet1.Cells(spr26ASCurrentDataRow, 7).Text) = Claimed Then

                        spr26ASCurrentData_Sheet1.Rows(spr26ASCurrentDataRow).BackColor = Color.LightGreen
                        spr26ASCurrentData_Sheet1.Cells(spr26ASCurrentDataRow, 9).Value = True
                        ' Exit For stops after the first match, so each tax-detail row flags at
                        ' most one current-data row.
                        Exit For
                    End If
                End If
            Next

        Next

        '------------------------Loop for deleted Data'
        For i = 0 To spr26ASCurrentData_Sheet1.NonEmptyRowCount.ToString - 1
            Dim TanNo As String = Trim(spr26ASCurrentData_Sheet1.Cells(i, 2).Text)
            Dim Year As String = Trim(spr26ASCurrentData_Sheet1.Cells(i, 3).Text.Split("-")(0))
            Dim Amt As String = Trim(spr26ASCurrentData_Sheet1.Cells(i, 5).Text)
            Dim TDS As String = Trim(spr26ASCurrentData_Sheet1.Cells(i, 6).Text)
            Dim Claimed As String = Trim(spr26ASCurrentData_Sheet1.Cells(i, 7).Text)

            For Row As Int16 = 0 To spr26ASTaxDetails_Sheet1.NonEmptyRowCount.ToString - 1
                If spr26ASTaxDetails_Sheet1.Cells(Row, 9).Value = False Then
                    If Trim(spr26ASTaxDetails_Sheet1.Cells(Row, 2).Text) = TanNo And _
                    Trim(spr26ASTaxDetails_Sheet1.Cells(Row, 3).Text.Split("-")(0)) = Year And _
                    Trim(spr26ASTaxDetails_Sheet1.Cells(Row, 5).Text) = Amt And _
                    Trim(spr26ASTaxDetails_Sheet1.Cells(Row, 6).Text) = TDS And _
                    Trim(spr26ASTaxDetails_Sheet1.Cells(Row, 7).Text) = Claimed Then

                        spr26ASTaxDetails_Sheet1.Rows(Row).BackColor = Color.LightGreen
                        spr26ASTaxDetails_Sheet1.Cells(Row, 9).Value = True
                        Exit For
                    End If
                End If
            Next

        Next

        ' Every current-data row lands in exactly one result grid. Flagged rows go to the match
        ' grid in green; unflagged rows go to the mismatch grid and are also tinted pink in the
        ' source sheet.
        For i = 0 To spr26ASCurrentData_Sheet1.NonEmptyRowCount - 1
            If spr26ASCurrentData_Sheet1.Cells(i, 9).Value = True Then
                ' The target row is taken from NonEmptyRowCount on each iteration, so rows are
                ' appended after the last filled one. When that index reaches the last row,
                ' RowCount grows by one to keep a blank row at the end. Example: RowCount 1 and no
                ' filled rows gives index 0, and 0 >= 0 grows RowCount to 2. The next append gives
                ' index 1, and 1 >= 1 grows RowCount to 3.
                Dim spr26ASMatchDataRowIncr As Short = spr26ASMatchData_Sheet1.NonEmptyRowCount
                If spr26ASMatchDataRowIncr >= spr26ASMatchData_Sheet1.RowCount - 1 Then
                    spr26ASMatchData_Sheet1.RowCount += 1
                End If
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 0).Text = spr26ASCurrentData_Sheet1.Cells(i, 0).Text
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 1).Text = spr26ASCurrentData_Sheet1.Cells(i, 1).Text
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 2).Text = spr26ASCurrentData_Sheet1.Cells(i, 2).Text
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 3).Text = spr26ASCurrentData_Sheet1.Cells(i, 3).Text
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 4).Text = spr26ASCurrentData_Sheet1.Cells(i, 4).Text
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 5).Text = spr26ASCurrentData_Sheet1.Cells(i, 5).Text
                ' Columns 6 to 8 are stored as Val of the cell value, so the result grids hold
                ' plain numbers, and text with no leading number becomes 0.
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 6).Text = Val(spr26ASCurrentData_Sheet1.Cells(i, 6).Value)
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 7).Text = Val(spr26ASCurrentData_Sheet1.Cells(i, 7).Value)
                spr26ASMatchData_Sheet1.Cells(spr26ASMatchDataRowIncr, 8).Text = Val(spr26ASCurrentData_Sheet1.Cells(i, 8).Value)
                spr26ASMatchData_Sheet1.Rows(spr26ASMatchDataRowIncr).BackColor = Color.LightGreen

                spr26ASMatchDataRowIncr = spr26ASMatchDataRowIncr + 1

            Else
                spr26ASCurrentData_Sheet1.Rows(i).BackColor = Color.LightPink
                Dim spr26ASMismatchDataRowIncr As Short = spr26ASMismatchData_Sheet1.NonEmptyRowCount
                If spr26ASMismatchDataRowIncr >= spr26ASMismatchData_Sheet1.RowCount - 1 Then
                    spr26ASMismatchData_Sheet1.RowCount += 1
                End If
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 0).Text = spr26ASCurrentData_Sheet1.Cells(i, 0).Text
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 1).Text = spr26ASCurrentData_Sheet1.Cells(i, 1).Text
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 2).Text = spr26ASCurrentData_Sheet1.Cells(i, 2).Text
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 3).Text = spr26ASCurrentData_Sheet1.Cells(i, 3).Text
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 4).Text = spr26ASCurrentData_Sheet1.Cells(i, 4).Text
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 5).Text = spr26ASCurrentData_Sheet1.Cells(i, 5).Text
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 6).Text = Val(spr26ASCurrentData_Sheet1.Cells(i, 6).Value)
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 7).Text = Val(spr26ASCurrentData_Sheet1.Cells(i, 7).Value)
                spr26ASMismatchData_Sheet1.Cells(spr26ASMismatchDataRowIncr, 8).Text = Val(spr26ASCurrentData_Sheet1.Cells(i, 8).Value)
                spr26ASMismatchData_Sheet1.Rows(spr26ASMismatchDataRowIncr).BackColor = Color.LightPink

                spr26ASMismatchDataRowIncr = spr26ASMismatchDataRowIncr + 1
            End If
        Next
        '---------------------------Deleted Record Loop---'
        For i = 0 To spr26ASTaxDetails_Sheet1.NonEmptyRowCount - 1
            If spr26ASTaxDetails_Sheet1.Cells(i, 9).Value = False Then
                spr26ASTaxDetails_Sheet1.Rows(i).BackColor = Color.LightPink

                Dim sprDeleted26ASDataIncr As Short = sprDeleted26ASData_Sheet1.NonEmptyRowCount
                If sprDeleted26ASDataIncr >= sprDeleted26ASData_Sheet1.RowCount - 1 Then
                    sprDeleted26ASData_Sheet1.RowCount += 1
                End If
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 0).Text = spr26ASTaxDetails_Sheet1.Cells(i, 0).Text
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 1).Text = spr26ASTaxDetails_Sheet1.Cells(i, 1).Text
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 2).Text = spr26ASTaxDetails_Sheet1.Cells(i, 2).Text
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 3).Text = spr26ASTaxDetails_Sheet1.Cells(i, 3).Text
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 4).Text = spr26ASTaxDetails_Sheet1.Cells(i, 4).Text
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 5).Text = spr26ASTaxDetails_Sheet1.Cells(i, 5).Text
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 6).Text = Val(spr26ASTaxDetails_Sheet1.Cells(i, 6).Value)
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 7).Text = Val(spr26ASTaxDetails_Sheet1.Cells(i, 7).Value)
                sprDeleted26ASData_Sheet1.Cells(sprDeleted26ASDataIncr, 8).Text = Val(spr26ASTaxDetails_Sheet1.Cells(i, 8).Value)
                sprDeleted26ASData_Sheet1.Rows(sprDeleted26ASDataIncr).BackColor = Color.LightPink
                sprDeleted26ASDataIncr = sprDeleted26ASDataIncr + 1
            End If
        Next
        '------------------------spread Change----------'
        spr26ASMatchData_Change(Nothing, Nothing)
        spr26ASMismatchData_Change(Nothing, Nothing)
        sprDeleted26ASData_Change(Nothing, Nothing)

        '-----------------------Summery Print on Spread'
        sprReconcileSummery_Sheet1.Cells(0, 8).Text = spr26ASTaxDetails_Sheet1.NonEmptyRowCount
        sprReconcileSummery_Sheet1.Cells(0, 9).Text = Val(txtTDSPaidAmt.Text)
        sprReconcileSummery_Sheet1.Cells(0, 10).Text = Val(txtTotalTDSTCS.Text)

        sprReconcileSummery_Sheet1.Cells(1, 8).Text = spr26ASCurrentData_Sheet1.NonEmptyRowCount
        sprReconcileSummery_Sheet1.Cells(1, 9).Text = Val(txtTDSPaidAmt1.Text)
        sprReconcileSummery_Sheet1.Cells(1, 10).Text = Val(txtTotalTDSTCS1.Text)

        sprReconcileSummery_Sheet1.Cells(2, 8).Text = spr26ASMatchData_Sheet1.NonEmptyRowCount
        sprReconcileSummery_Sheet1.Cells(2, 9).Text = Val(txtAmtPaidMatch.Text)
        sprReconcileSummery_Sheet1.Cells(2, 10).Text = Val(txtTDSTCSMatch.Text)

        ' Summary rows 2 and 3 are both filled from the match grid and its totals.
        sprReconcileSummery_Sheet1.Cells(3, 8).Text = spr26ASMatchData_Sheet1.NonEmptyRowCount
        sprReconcileSummery_Sheet1.Cells(3, 9).Text = Val(txtAmtPaidMatch.Text)
        sprReconcileSummery_Sheet1.Cells(3, 10).Text = Val(txtTDSTCSMatch.Text)

        ' Row 4 summarises the deleted grid and row 5 the mismatch grid, each from the totals its
        ' Change handler just wrote. Empty totals become 0 through Val.
        sprReconcileSummery_Sheet1.Cells(4, 8).Text = sprDeleted26ASData_Sheet1.NonEmptyRowCount
        sprReconcileSummery_Sheet1.Cells(4, 9).Text = Val(txtamtPaidDelete.Text)
        sprReconcileSummery_Sheet1.Cells(4, 10).Text = Val(txtTDSTCSDelete.Text)

        sprReconcileSummery_Sheet1.Cells(5, 8).Text = spr26ASMismatchData_Sheet1.NonEmptyRowCount
        sprReconcileSummery_Sheet1.Cells(5, 9).Text = Val(txtAmtPaidMismatch.Text)
        sprReconcileSummery_Sheet1.Cells(5, 10).Text = Val(txtTDSTCSMismatch.Text)
        SetSpreadAlternatingRowColor(sprReconcileSummery_Sheet1)

ExitPart:
        Exit Sub
ErrPart:
        ' The message names the form and handler so the logged error can be traced back to this
        ' routine; Resume ExitPart clears the error state before leaving.
        Dim ErrorMsg As String = "frm26ASTDSReconcilation - btn26ASReconcile_Click"
        ClsError.LogError(ErrorMsg)
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub
    ''' <summary>
    ''' Toggles the tax-details grid between the enlarged and normal layouts using the shared
    ''' helpers.
    ''' </summary>
    Private Sub chk26ASTaxDetails_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk26ASTaxDetails.CheckedChanged
        If chk26ASTaxDetails.Checked = True Then
            MaximiseSpread(spr26ASTaxDetails)
        Else
            MinimisedSprad(spr26ASTaxDetails)
        End If
    End Sub
    Private Sub chk26AsCurrentdata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk26AsCurrentdata.CheckedChanged
        If chk26AsCurrentdata.Checked = True Then
            MaximiseSpread(spr26ASCurrentData)
        Else
            MinimisedSprad(spr26ASCurrentData)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the deleted-grid totals from scratch: amount paid from column 6, TDS/TCS from
    ''' column 7 and claimed from column 8, plus a record count in the label. The boxes are cleared
    ''' first so repeated calls do not add onto old totals. Each step adds Val of the cell to Val of
    ''' the box text, so cells holding 100 and 250 leave "350". With no rows the boxes stay empty.
    ''' </summary>
    Private Sub sprDeleted26ASData_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeleted26ASData.Change
        txtamtPaidDelete.Text = ""
        txtTDSTCSDelete.Text = ""
        txtclaimedDelete.Text = ""
        For Row As Int16 = 0 To sprDeleted26ASData_Sheet1.NonEmptyRowCount - 1
            txtamtPaidDelete.Text = Val(txtamtPaidDelete.Text) + Val(sprDeleted26ASData_Sheet1.Cells(Row, 6).Value)
            txtTDSTCSDelete.Text = Val(txtTDSTCSDelete.Text) + Val(sprDeleted26ASData_Sheet1.Cells(Row, 7).Value)
            txtclaimedDelete.Text = Val(txtclaimedDelete.Text) + Val(sprDeleted26ASData_Sheet1.Cells(Row, 8).Value)
        Next
        lbldeleteData.Text = "Total No.of Records -" + sprDeleted26ASData_Sheet1.NonEmptyRowCount.ToString
    End Sub

    ''' <summary>
    ''' Same totalling as the deleted grid, applied to the mismatch grid, with the record count
    ''' shown in lblAddedData.
    ''' </summary>
    Private Sub spr26ASMismatchData_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr26ASMismatchData.Change
        txtAmtPaidMismatch.Text = ""
        txtTDSTCSMismatch.Text = ""
        txtClaimedTDSMismatch.Text = ""
        For Row As Int16 = 0 To spr26ASMismatchData_Sheet1.NonEmptyRowCount - 1
            txtAmtPaidMismatch.Text = Val(txtAmtPaidMismatch.Text) + Val(spr26ASMismatchData_Sheet1.Cells(Row, 6).Value)
            txtTDSTCSMismatch.Text = Val(txtTDSTCSMismatch.Text) + Val(spr26ASMismatchData_Sheet1.Cells(Row, 7).Value)
            txtClaimedTDSMismatch.Text = Val(txtClaimedTDSMismatch.Text) + Val(spr26ASMismatchData_Sheet1.Cells(Row, 8).Value)
        Next
        lblAddedData.Text = "Total No.of Records -" + spr26ASMismatchData_Sheet1.NonEmptyRowCount.ToString
    End Sub

    ''' <summary>
    ''' Same totalling applied to the match grid. The reconcile handler reads txtAmtPaidMatch and
    ''' txtTDSTCSMatch from here for two summary rows.
    ''' </summary>
    Private Sub spr26ASMatchData_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr26ASMatchData.Change
        txtAmtPaidMatch.Text = ""
        txtTDSTCSMatch.Text = ""
        txtclaimedTDSTCSMatch.Text = ""
        For Row As Int16 = 0 To spr26ASMatchData_Sheet1.NonEmptyRowCount - 1
            txtAmtPaidMatch.Text = Val(txtAmtPaidMatch.Text) + Val(spr26ASMatchData_Sheet1.Cells(Row, 6).Value)
            txtTDSTCSMatch.Text = Val(txtTDSTCSMatch.Text) + Val(spr26ASMatchData_Sheet1.Cells(Row, 7).Value)
            txtclaimedTDSTCSMatch.Text = Val(txtclaimedTDSTCSMatch.Text) + Val(spr26ASMatchData_Sheet1.Cells(Row, 8).Value)
        Next
        lblMatchData.Text = "Total No.of Records -" + spr26ASMatchData_Sheet1.NonEmptyRowCount.ToString
    End Sub

    ''' <summary>
    ''' Handles both amount-paid boxes, so editing either one recomputes the difference. IIf picks
    ''' whichever subtraction is non-negative, giving the absolute gap: 500 and 320 give 180 in
    ''' either order.
    ''' </summary>
    Private Sub txtTDSPaidAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTDSPaidAmt.TextChanged, txtTDSPaidAmt1.TextChanged
        txtAmtPaidDiff.Text = IIf(Val(txtTDSPaidAmt.Text) > Val(txtTDSPaidAmt1.Text), Val(txtTDSPaidAmt.Text) - Val(txtTDSPaidAmt1.Text), Val(txtTDSPaidAmt1.Text) - Val(txtTDSPaidAmt.Text))
    End Sub

    ''' <summary>
    ''' Absolute difference of the two TDS/TCS totals, recomputed when either box changes. These are
    ''' the same totals the reconcile handler requires to be non-zero.
    ''' </summary>
    Private Sub txtTotalTDSTCS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTDSTCS.TextChanged, txtTotalTDSTCS1.TextChanged
        txtTDSTCSDiff.Text = IIf(Val(txtTotalTDSTCS.Text) > Val(txtTotalTDSTCS1.Text), Val(txtTotalTDSTCS.Text) - Val(txtTotalTDSTCS1.Text), Val(txtTotalTDSTCS1.Text) - Val(txtTotalTDSTCS.Text))
    End Sub

    ''' <summary>
    ''' Absolute difference of the two claimed amounts. Empty or non-numeric text counts as 0
    ''' through Val.
    ''' </summary>
    Private Sub txtTDSClaimed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTDSClaimed.TextChanged, txtTDSClaimed1.TextChanged
        txtClaimedDiff.Text = IIf(Val(txtTDSClaimed.Text) > Val(txtTDSClaimed1.Text), Val(txtTDSClaimed.Text) - Val(txtTDSClaimed1.Text), Val(txtTDSClaimed1.Text) - Val(txtTDSClaimed.Text))
    End Sub

    ''' <summary>
    ''' Enlarges or restores the match grid according to the check box state.
    ''' </summary>
    Private Sub chkMatch26AS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMatch26AS.CheckedChanged
        If chkMatch26AS.Checked = True Then
            MaximiseSpread(spr26ASMatchData)
        Else
            MinimisedSprad(spr26ASMatchData)
        End If
    End Sub

    ''' <summary>
    ''' Enlarges or restores the mismatch grid according to the check box state.
    ''' </summary>
    Private Sub chk26ASMismatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk26ASMismatch.CheckedChanged
        If chk26ASMismatch.Checked = True Then
            MaximiseSpread(spr26ASMismatchData)
        Else
            MinimisedSprad(spr26ASMismatchData)
        End If
    End Sub

    ''' <summary>
    ''' Enlarges or restores the deleted grid according to the check box state.
    ''' </summary>
    Private Sub chkDeleted26AS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeleted26AS.CheckedChanged
        If chkDeleted26AS.Checked = True Then
            MaximiseSpread(sprDeleted26ASData)
        Else
            MinimisedSprad(sprDeleted26ASData)
        End If
    End Sub

End Class
