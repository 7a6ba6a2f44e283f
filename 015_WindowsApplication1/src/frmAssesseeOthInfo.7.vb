' Handles the events of the assessee other-information form's FarPoint Spread grids and tabs.
' Editing handlers keep derived cells and total text boxes in step with the grids. Advance
' handlers add a row when the user moves past the last cell. btnFillfrom groups sprFSI rows by
' column 0 into summary rows in sprTR, using column 9 as a temporary "R" marker that it clears at
' the end. btnSavePTI rewrites three schedule tables for the current intAssesseeNo and strAY, and
' the copy buttons refill grids with earlier-year data after a Yes/No prompt. Several MouseDown
' handlers record the grid last clicked in the shared activeSpread field.
Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sending Tab after a combo closes moves the cursor to the next cell, so a picked value is
    ''' committed without an extra keystroke.
    ''' </summary>
    Private Sub sprPortuguese_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPortuguese.ComboCloseUp
        SendKeys.Send("{Tab}")

    End Sub

    ''' <summary>
    ''' Puts focus on the first input of the newly selected page. For index 0 the active row is
    ''' NonEmptyRowCount, the row just after the last filled one; with three filled rows, that is
    ''' cell (3, 0), ready for a new entry.
    ''' </summary>
    Private Sub TabOthSrc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabOthSrc.SelectedIndexChanged
        If TabOthSrc.SelectedIndex = 0 Then
            sprFSI.Focus()
            sprFSI_Sheet1.SetActiveCell(sprFSI_Sheet1.NonEmptyRowCount, 0)
        ElseIf TabOthSrc.SelectedIndex = 1 Then
            cboFAYesNo.Focus()
            cboFAYesNo.Enabled = True
        ElseIf TabOthSrc.SelectedIndex = 2 Then
            sprSchAL.Focus()
            sprSchAL_Sheet1.SetActiveCell(2, 1)
        End If
    End Sub

    ''' <summary>
    ''' Column 7 is kept as the smaller of columns 5 and 6 whenever either is edited; for example, 5
    ''' = 1000 and 6 = 800 gives 800. Val reads a blank or non-numeric cell as 0, so an empty column
    ''' 6 makes column 7 zero.
    ''' </summary>
    Private Sub sprFSI_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFSI.EditChange
        If e.Column = 5 Or e.Column = 6 Then

            If Val(sprFSI_Sheet1.Cells(e.Row, 5).Value) > Val(sprFSI_Sheet1.Cells(e.Row, 6).Value) Then
                sprFSI_Sheet1.Cells(e.Row, 7).Value = Val(sprFSI_Sheet1.Cells(e.Row, 6).Value)
            Else
                sprFSI_Sheet1.Cells(e.Row, 7).Value = Val(sprFSI_Sheet1.Cells(e.Row, 5).Value)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds one sprTR summary row per distinct column 0 value in sprFSI. Each outer pass starts
    ''' at row j1; the inner pass takes the first unmarked row as the group key and adds later
    ''' unmarked rows with the same key, marking each used row "R" in column 9 so later passes skip
    ''' it. Example: rows A(100, 10, "90"), B(200, 20, other), A(300, 30, "90A") give A with total
    ''' 400, amount 40 and code "90", then B with 200, 20 and "91". The third pass finds only marked
    ''' rows and writes nothing.
    ''' </summary>
    Private Sub btnFillfrom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillfrom.Click
        ' chk is the next sprTR row to fill and only advances when a group is written, so
        ' summaries are packed from row 0 with no gaps. sprTR rows past the last summary are left
        ' untouched.
        Dim chk As Short = 0
        Dim j1 As Short

        Dim TANNO As String
        Dim str1 As String = ""
        Dim str2 As String = ""
        ' Val returns Double, so storing into Long rounds fractional amounts to whole numbers.
        Dim Total As Long, Total90 As Long, Total90A As Long, TotalOth As Long
        For j1 = 0 To sprFSI_Sheet1.NonEmptyRowCount - 1

            Total = 0
            Total90 = 0
            Total90A = 0
            TotalOth = 0
            TANNO = ""
            For i = j1 To sprFSI_Sheet1.NonEmptyRowCount - 1
                ' Only the first unmarked row of a pass supplies the key and the text for columns
                ' 1 and 2; later rows in the group add only to the sums.
                If TANNO = "" And sprFSI_Sheet1.Cells(i, 9).Text <> "R" Then
                    TANNO = sprFSI_Sheet1.Cells(i, 0).Text
                    str1 = sprFSI_Sheet1.Cells(i, 1).Text
                    str2 = sprFSI_Sheet1.Cells(i, 2).Text
                    Total = Val(sprFSI_Sheet1.Cells(i, 5).Value)
                    If sprFSI_Sheet1.Cells(i, 10).Text = "90A" Then
                        Total90A = Val(sprFSI_Sheet1.Cells(i, 7).Value)
                    ElseIf sprFSI_Sheet1.Cells(i, 10).Text = "90" Then
                        Total90 = Val(sprFSI_Sheet1.Cells(i, 7).Value)
                    Else
                        TotalOth = Val(sprFSI_Sheet1.Cells(i, 7).Value)
                    End If
                    sprFSI_Sheet1.Cells(i, 9).Value = "R"
                ElseIf TANNO = sprFSI_Sheet1.Cells(i, 0).Text And sprFSI_Sheet1.Cells(i, 9).Text <> "R" Then
                    Total = Total + Val(sprFSI_Sheet1.Cells(i, 5).Value)
                    If sprFSI_Sheet1.Cells(i, 10).Text = "90A" Then
                        Total90A = Total90A + Val(sprFSI_Sheet1.Cells(i, 7).Value)
                    ElseIf sprFSI_Sheet1.Cells(i, 10).Text = "90" Then
                        Total90 = Total90 + Val(sprFSI_Sheet1.Cells(i, 7).Value)
                    Else
                        TotalOth = TotalOth + Val(sprFSI_Sheet1.Cells(i, 7).Value)
                    End If
                    sprFSI_Sheet1.Cells(i, 9).Text = "R"
                End If
            Next
                ' This check runs before TANNO is tested, so a pass that finds no new group can
                ' still add one row to sprTR.
                If chk >= sprTR_Sheet1.RowCount Then
                    sprTR_Sheet1.RowCount += 1
                End If
                If TANNO <> "" Then
                    sprTR_Sheet1.Cells(chk, 0).Text = TANNO
                    sprTR_Sheet1.Cells(chk, 1).Text = str1
                    sprTR_Sheet1.Cells(chk, 2).Text = str2
                    sprTR_Sheet1.Cells(chk, 3).Text = Total
                    sprTR_Sheet1.Cells(chk, 4).Text = TotalOth + Total90 + Total90A
                    ' Column 6 follows a fixed precedence: any positive "90" amount in the group
                    ' wins over "90A", and "91" is used when neither is positive.
                    If Total90 > 0 Then
                        sprTR_Sheet1.Cells(chk, 6).Text = "90"
                    ElseIf Total90A > 0 Then
                        sprTR_Sheet1.Cells(chk, 6).Text = "90A"
                    Else
                        sprTR_Sheet1.Cells(chk, 6).Text = "91"
                    End If
                    chk += 1
                End If
        Next

        ' All RowCount rows are cleared, not only the non-empty ones, so no "R" marker can survive
        ' into the next click.
        For j1 = 0 To sprFSI_Sheet1.RowCount - 1
            sprFSI_Sheet1.Cells(j1, 9).Text = ""
        Next
        ' sprTR_Change is called with Nothing for both arguments, so that handler must not rely on
        ' its sender or event arguments.
        sprTR_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' AdvanceNext is raised when the user moves forward past the last cell; adding a row gives the
    ''' cursor somewhere to go, and the sheet grows one row at a time.
    ''' </summary>
    Private Sub sprPTI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext Then
            sprPTI_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sets column 7 to column 5 minus column 6 on every row, then totals column 7 into
    ''' txtSchPTIIncome and column 8 into txtSchPTITDS. Both boxes are reset to 0 first and built up
    ''' through Val. Example: rows (1000, 200, TDS 50) and (500, 0, TDS 10) give 800 and 500, an
    ''' income of 1300 and TDS of 60.
    ''' </summary>
    Private Sub sprPTI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        Dim j As Short
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0

        For j = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            sprPTI_Sheet1.Cells(j, 7).Value = Val(sprPTI_Sheet1.Cells(j, 5).Value) - Val(sprPTI_Sheet1.Cells(j, 6).Value)
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(j, 7).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(j, 8).Value)
        Next
    End Sub

    Private Sub sprPTI_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPTI.ComboCloseUp


        ' For the listed choices, column 6 is emptied, locked and shaded, so no amount can be
        ' entered there and column 7 comes out equal to column 5 on the next recalculation. Any
        ' other choice unlocks the cell and restores a white background.
        If sprPTI_Sheet1.Cells(e.Row, e.Column).Text = "Dividend (referred to in section 115O)" Or sprPTI_Sheet1.Cells(e.Row, e.Column).Text = "Others" Or sprPTI_Sheet1.Cells(e.Row, e.Column).Text = "Sec23FBB" Or sprPTI_Sheet1.Cells(e.Row, e.Column).Text = "SectionBIncomeExmptDetails" Or sprPTI_Sheet1.Cells(e.Row, e.Column).Text = "SectionCIncomeExmptDetails" Then
            sprPTI_Sheet1.Cells(e.Row, 6).Text = ""
            sprPTI_Sheet1.Cells(e.Row, 6).Locked = True
            sprPTI_Sheet1.Cells(e.Row, 6).BackColor = Color.FromArgb(236, 229, 255)

        Else

            sprPTI_Sheet1.Cells(e.Row, 6).Locked = False
            sprPTI_Sheet1.Cells(e.Row, 6).BackColor = Color.White


        End If

        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Repeats the Change calculation on every edit, so the totals follow the value while it is
    ''' being typed as well as after it is committed.
    ''' </summary>
    Private Sub sprPTI_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPTI.EditChange
        Dim j As Short
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0

        For j = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            sprPTI_Sheet1.Cells(j, 7).Value = Val(sprPTI_Sheet1.Cells(j, 5).Value) - Val(sprPTI_Sheet1.Cells(j, 6).Value)
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(j, 7).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(j, 8).Value)
        Next
    End Sub

    Private Sub sprSchICDS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchICDS.Advance
        If e.AdvanceNext Then
            sprSchICDS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 across all filled rows. A negative net goes into txtSchICDSTotalN as a
    ''' positive number and a zero or positive net goes into txtSchICDSTotalP; the other box keeps
    ''' the 0 set above. For example, 500 and -800 give -300, so TotalN is 300 and TotalP is 0.
    ''' </summary>
    Private Sub sprSchICDS_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        Dim j As Short
        Dim intAmt As Double
        txtSchICDSTotalP.Text = 0
        txtSchICDSTotalN.Text = 0
        intAmt = 0
        For j = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            intAmt = intAmt + Val(sprSchICDS_Sheet1.Cells(j, 1).Value)
        Next
        If intAmt < 0 Then
            txtSchICDSTotalN.Text = intAmt * (-1)
        Else
            txtSchICDSTotalP.Text = intAmt
        End If

    End Sub

    Private Sub sprSchICDS_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchICDS.ComboCloseUp
        SendKeys.Send("{Tab}")

    End Sub

    Private Sub sprAOPDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAOPDetails.Advance
        If e.AdvanceNext Then
            sprAOPDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprImmovableAsset_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImmovableAsset.Advance
        If e.AdvanceNext Then
            sprImmovableAsset_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Records which grid was clicked last in the form-wide activeSpread field.
    ''' </summary>
    Private Sub sprImmovableAsset_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprImmovableAsset.MouseDown
        activeSpread = sprImmovableAsset
    End Sub

    Private Sub sprAOPDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAOPDetails.MouseDown
        activeSpread = sprAOPDetails
    End Sub

    ''' <summary>
    ''' Setting RowCount to 0 and then to 1 drops every existing row and its contents, leaving each
    ''' of these sheets with one empty row before clsCopyPrevious fills it. The PTI and ICDS sheets
    ''' passed to LoadScheduleAL are not reset here.
    ''' </summary>
    Private Sub btnCopyPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPrevious.Click

        Dim objLoadItem As clsCopyPrevious
        Dim ans As DialogResult
        ans = MessageBox.Show("Do you want to copy Previous Year data?", _
        "TaxPro IT", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If ans <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        sprFA_Sheet1.RowCount = 0
        sprFA_Sheet1.RowCount = 1

        sprFB_Sheet1.RowCount = 0
        sprFB_Sheet1.RowCount = 1

        sprFC_Sheet1.RowCount = 0
        sprFC_Sheet1.RowCount = 1

        sprFD_Sheet1.RowCount = 0
        sprFD_Sheet1.RowCount = 1

        sprFE_Sheet1.RowCount = 0
        sprFE_Sheet1.RowCount = 1

        sprFF_Sheet1.RowCount = 0
        sprFF_Sheet1.RowCount = 1

        sprFG_Sheet1.RowCount = 0
        sprFG_Sheet1.RowCount = 1

        sprFAA3_Sheet1.RowCount = 0
        sprFAA3_Sheet1.RowCount = 1

        sprImmovableAsset_Sheet1.RowCount = 0
        sprImmovableAsset_Sheet1.RowCount = 1

        sprAOPDetails_Sheet1.RowCount = 0
        sprAOPDetails_Sheet1.RowCount = 1

        objLoadItem = New clsCopyPrevious
        objLoadItem.LoadScheduleFA(sprFA_Sheet1, sprFB_Sheet1, sprFC_Sheet1, sprFD_Sheet1, sprFE_Sheet1, sprFF_Sheet1, sprFG_Sheet1, sprFAA3_Sheet1)
        objLoadItem.LoadScheduleAL(sprImmovableAsset_Sheet1, sprAOPDetails_Sheet1, sprPTI_Sheet1, sprSchICDS_Sheet1)
    End Sub

    ''' <summary>
    ''' Each of the three tables is saved in the same order: delete the rows for this assessee and
    ''' year, select the same key to get an empty DataTable with that table's columns, add one row
    ''' per filled grid row, then write it with UpdateDataSet. The delete has to come first, or the
    ''' old rows would remain next to the new ones. A grid with no filled rows leaves its table with
    ''' no rows for this key.
    ''' </summary>
    Private Sub btnSavePTI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePTI.Click
        Dim dtR As DataRow
        Dim dt As DataTable
        Dim i As Short

        StrSql = "delete from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(StrSql)
        ' Amount cells go through Val, so a blank amount is stored as 0 rather than as an empty
        ' value.
        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            dtR = dt.NewRow()
            dtR("AssesseeNo") = intAssesseeNo.ToString
            dtR("AY") = strAY
            dtR("InvstmntCvrdUs115UA115UB") = sprPTI_Sheet1.Cells(i, 0).Text
            dtR("BusinessName") = sprPTI_Sheet1.Cells(i, 1).Text
            dtR("BusinessPAN") = sprPTI_Sheet1.Cells(i, 2).Text
            dtR("IncomeHead") = sprPTI_Sheet1.Cells(i, 3).Text
            dtR("SecCode") = sprPTI_Sheet1.Cells(i, 4).Text
            dtR("IncomeAmt") = Val(sprPTI_Sheet1.Cells(i, 5).Value)
            dtR("IncInvestFnd") = Val(sprPTI_Sheet1.Cells(i, 6).Value)
            dtR("NetIncomeLoss") = Val(sprPTI_Sheet1.Cells(i, 7).Value)
            dtR("TDSAmt") = Val(sprPTI_Sheet1.Cells(i, 8).Value)
            dt.Rows.Add(dtR)
        Next
        UpdateDataSet(StrSql, dt)

        StrSql = "delete from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            dtR = dt.NewRow()
            dtR("AssesseeNo") = intAssesseeNo.ToString
            dtR("AY") = strAY
            dtR("ICDSDesc") = sprSchICDS_Sheet1.Cells(i, 0).Text
            dtR("ICDSAmount") = Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
            dt.Rows.Add(dtR)
        Next
        UpdateDataSet(StrSql, dt)

        StrSql = "delete from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim j As Integer
        ' Schedule5A rows come from the sprPortuguese grid, one per filled row.
        For j = 0 To sprPortuguese_Sheet1.NonEmptyRowCount - 1

            dtR = dt.NewRow()
            dtR("AssesseeNo") = intAssesseeNo.ToString
            dtR("AY") = strAY


            dtR("IncomeHead") = sprPortuguese_Sheet1.Cells(j, 0).Text
            dtR("IncomeReceived") = Val(sprPortuguese_Sheet1.Cells(j, 1).Value)
            dtR("Amtapportioned") = Val(sprPortuguese_Sheet1.Cells(j, 2).Value)
            dtR("AmtTDS") = Val(sprPortuguese_Sheet1.Cells(j, 1).Value)
            dtR("TDSapportioned") = Val(sprPortuguese_Sheet1.Cells(j, 2).Value)

            dt.Rows.Add(dtR)
        Next
        UpdateDataSet(StrSql, dt)
        ShowMessage("Data Saved Successfully")
    End Sub

    ''' <summary>
    ''' Loads the immovable-asset and AOP grids from rows stored under strPrevAY rather than the
    ''' current year. Each grid is first reset to two empty rows before clsListItem fills it.
    ''' </summary>
    Private Sub btnCopyAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyAL.Click
        Dim objLoadItem As clsListItem
        Dim ans As DialogResult

        ans = MessageBox.Show("Do you want to copy Previous Year data?", _
        "TaxPro IT", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If ans <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        objLoadItem = New clsListItem
        sprImmovableAsset_Sheet1.RowCount = 0
        sprImmovableAsset_Sheet1.RowCount = 2
        StrSql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        objLoadItem.LoadScheduleAL(sprImmovableAsset_Sheet1, StrSql)
        StrSql = "select * from SchALAOP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        sprAOPDetails_Sheet1.RowCount = 0
        sprAOPDetails_Sheet1.RowCount = 2
        objLoadItem.LoadSchALAOP(sprAOPDetails_Sheet1, StrSql)

        MsgBox("Data Copied Successfully..")
    End Sub

    ''' <summary>
    ''' Whenever a combo closes on this row, column 7 is set to "INDIA-91" unless column 6 reads
    ''' "State outside India". The check does not depend on which column's combo was closed.
    ''' </summary>
    Private Sub sprImmovableAsset_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImmovableAsset.ComboCloseUp
        If sprImmovableAsset_Sheet1.Cells(e.Row, 6).Text <> "State outside India" Then
            sprImmovableAsset_Sheet1.Cells(e.Row, 7).Text = "INDIA-91"
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the immovable-asset grid, with the columns shifted by one: column 7 is tested
    ''' and column 8 is set.
    ''' </summary>
    Private Sub sprAOPDetails_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAOPDetails.ComboCloseUp
        If sprAOPDetails_Sheet1.Cells(e.Row, 7).Text <> "State outside India" Then
            sprAOPDetails_Sheet1.Cells(e.Row, 8).Text = "INDIA-91"
        End If
    End Sub

    ''' <summary>
    ''' MaximiseSpread on Enter is paired with MinimisedSprad on Leave for the same grid.
    ''' </summary>
    Private Sub sprImmovableAsset_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprImmovableAsset.Enter
        MaximiseSpread(sprImmovableAsset)
    End Sub

    Private Sub sprImmovableAsset_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprImmovableAsset.Leave
        MinimisedSprad(sprImmovableAsset)
    End Sub

    Private Sub sprAOPDetails_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprAOPDetails.Enter
        MaximiseSpread(sprAOPDetails)
    End Sub

    Private Sub sprAOPDetails_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprAOPDetails.Leave
        MinimisedSprad(sprAOPDetails)
    End Sub

    ''' <summary>
    ''' A picked column 0 value containing "|" is split into parts. Part 0 stays in column 0, the
    ''' trimmed part 1 goes to column 2, and column 1 becomes "Foreign" only when the trimmed part 2
    ''' is "Foreign Company", otherwise "Domestic". A value with a pipe needs at least three parts,
    ''' since index 2 is read. Text without a pipe is left as it is.
    ''' </summary>
    Private Sub sprDirector_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDirector.ComboCloseUp
        If e.Column = 0 Then
            Dim Name As String = sprDirector_Sheet1.Cells(e.Row, 0).Text
            If Name.Contains("|") Then
                sprDirector_Sheet1.Cells(e.Row, 0).Text = Name.Split("|")(0)
                sprDirector_Sheet1.Cells(e.Row, 2).Text = Trim(Name.Split("|")(1))
                sprDirector_Sheet1.Cells(e.Row, 1).Text = IIf(Trim(Name.Split("|")(2)) = "Foreign Company", "Foreign", "Domestic")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Control.MouseButtons reads the buttons held at this moment rather than e.Button. A right
    ''' click opens ContextMenuStrip1 at the click point inside the grid, and any other click hides
    ''' it; activeSpread is set in both cases.
    ''' </summary>
    Private Sub sprDirector_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDirector.MouseDown

        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprDirector, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprDirector
    End Sub

    ''' <summary>
    ''' Applies the same split of a piped name into columns 0, 2 and 1 as the director grid.
    ''' </summary>
    Private Sub sprUnlisted_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprUnlisted.ComboCloseUp
        If e.Column = 0 Then
            Dim Name As String = sprUnlisted_Sheet1.Cells(e.Row, 0).Text
            If Name.Contains("|") Then
                sprUnlisted_Sheet1.Cells(e.Row, 0).Text = Name.Split("|")(0)
                sprUnlisted_Sheet1.Cells(e.Row, 2).Text = Trim(Name.Split("|")(1))
                sprUnlisted_Sheet1.Cells(e.Row, 1).Text = IIf(Trim(Name.Split("|")(2)) = "Foreign Company", "Foreign", "Domestic")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Uses the same context-menu and activeSpread handling as the director grid, with sprUnlisted
    ''' as the target.
    ''' </summary>
    Private Sub sprUnlisted_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprUnlisted.MouseDown
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprUnlisted, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprUnlisted
    End Sub

    ''' <summary>
    ''' Adds one row when the user advances past the end of the unlisted grid, as the other Advance
    ''' handlers do.
    ''' </summary>
    Private Sub sprUnlisted_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprUnlisted.Advance
        If e.AdvanceNext Then
            sprUnlisted_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDirector_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDirector.Advance
        If e.AdvanceNext Then
            sprDirector_Sheet1.RowCount += 1
        End If
    End Sub

End Class
