' Backs the data-entry grids and fields of a deduction-details form: it toggles and zeroes premium
' fields, totals grid columns into text boxes, and writes grid rows to the database. Each save
' handler reads the rows of its grid, then pushes a total into a field on another form
' (frmDeduction, frmOtherSource or frmCapitalGain) and closes this form. A grid's Change handler
' keeps a total up to date, and the matching save handler reads that total, so edits must reach
' the grid before saving. The shared activeSpread field is set by the MouseDown handlers, and the
' context-menu and Delete-key actions run against it. The 10A save chooses SQL Server or MySQL
' from blnIsMySql.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three outcomes: "Yes" turns on the three senior-citizen fields and turns off and zeroes the
    ''' two ordinary parent fields. "No" does the reverse, and its senior-citizen fields are zeroed.
    ''' Any other text, including an empty selection, turns off and zeroes all five fields. Numeric
    ''' 0 is assigned to Text, which converts it to "0".
    ''' </summary>
    Private Sub cboParentsSeniorCitizenFlag_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboParentsSeniorCitizenFlag.SelectedIndexChanged
        If cboParentsSeniorCitizenFlag.Text = "Yes" Then
            txtHlthInsPremParentsSrCtzn.Enabled = True
            txtPrevHlthChckUpParentsSrCtzn.Enabled = True
            txtMedicalExpParentsSrCtzn.Enabled = True

            txtHlthInsPremParents.Enabled = False
            txtPrevHlthChckUpParents.Enabled = False

            txtHlthInsPremParents.Text = 0
            txtPrevHlthChckUpParents.Text = 0
        ElseIf cboParentsSeniorCitizenFlag.Text = "No" Then
            txtHlthInsPremParentsSrCtzn.Enabled = False
            txtPrevHlthChckUpParentsSrCtzn.Enabled = False
            txtMedicalExpParentsSrCtzn.Enabled = False

            txtHlthInsPremParentsSrCtzn.Text = 0
            txtPrevHlthChckUpParentsSrCtzn.Text = 0
            txtMedicalExpParentsSrCtzn.Text = 0

            txtHlthInsPremParents.Enabled = True
            txtPrevHlthChckUpParents.Enabled = True
        Else
            txtHlthInsPremParentsSrCtzn.Enabled = False
            txtPrevHlthChckUpParentsSrCtzn.Enabled = False
            txtMedicalExpParentsSrCtzn.Enabled = False

            txtHlthInsPremParentsSrCtzn.Text = 0
            txtPrevHlthChckUpParentsSrCtzn.Text = 0
            txtMedicalExpParentsSrCtzn.Text = 0

            txtHlthInsPremParents.Enabled = False
            txtPrevHlthChckUpParents.Enabled = False

            txtHlthInsPremParents.Text = 0
            txtPrevHlthChckUpParents.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four text boxes, so a change to any of them recomputes the total. Val
    ''' turns blank or non-numeric text into 0 rather than failing.
    ''' </summary>
    Private Sub txtSelfAndFamily_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelfAndFamily.TextChanged, txtSelfAndFamilySeniorCitizen.TextChanged, txtParents.TextChanged, txtParentsSeniorCitizen.TextChanged
        txtEligibleAmountOfDedn.Text = Val(txtSelfAndFamily.Text) + Val(txtSelfAndFamilySeniorCitizen.Text) + Val(txtParents.Text) + Val(txtParentsSeniorCitizen.Text)
        ' The sum is capped at 100000; for example 60000 + 50000 = 110000, which is shown as
        ' 100000.
        If Val(txtEligibleAmountOfDedn.Text) > 100000 Then
            txtEligibleAmountOfDedn.Text = 100000
        End If
    End Sub

    Private Sub sprDeductionSec80IB_Change(sender As Object, e As ChangeEventArgs) Handles sprDeductionSec80IB.Change
        Dim icnt As Short
        ' Row 14, column 1 holds the total of rows 0 to 13 in the same column. It is reset to 0
        ' first so each change rebuilds the sum instead of adding onto the old total.
        sprDeductionSec80IB_Sheet1.Cells(14, 1).value = 0
        For icnt = 0 To 13
            sprDeductionSec80IB_Sheet1.Cells(14, 1).value = Val(sprDeductionSec80IB_Sheet1.Cells(14, 1).value) + Val(sprDeductionSec80IB_Sheet1.Cells(icnt, 1).value)
        Next
    End Sub

    Private Sub spr10A_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr10A.Advance
        ' A new row is added only when the user advances forward past the last cell, so the grid
        ' grows as entries are typed.
        If e.AdvanceNext Then
            spr10A_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr10A_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr10A.Change
        Dim i As Short
        ' The total is rebuilt from zero over column 3 of rows 0 to NonEmptyRowCount - 1. The
        ' EditChange handler below repeats this, so the box also updates while a cell is being
        ' edited, not only after the edit is committed.
        txtDed10A.text = 0
        For i = 0 To spr10A_Sheet1.NonEmptyRowCount - 1
            txtDed10A.text = Val(txtDed10A.text) + Val(spr10A_Sheet1.Cells(i, 3).value)
        Next
    End Sub

    Private Sub spr10A_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr10A.ComboCloseUp
        ' This is a text comparison of year strings; "2018-19" >= "2017-18" holds because '8' >
        ' '7' at the first differing character. The message is only a warning, and the "10A"
        ' selection stays in the cell.
        If strAY >= "2017-18" And spr10A_Sheet1.Cells(e.Row, 1).Text = "10A" Then
            ShowErrorMessage("From AY 2017-18 sec 10A not applicable please select 10AA.")
        End If
        ' A Tab keystroke is sent so that focus leaves the combo cell after it closes.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub spr10A_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr10A.EditChange
        Dim i As Short
        txtDed10A.text = 0
        For i = 0 To spr10A_Sheet1.NonEmptyRowCount - 1
            txtDed10A.text = Val(txtDed10A.text) + Val(spr10A_Sheet1.Cells(i, 3).value)
        Next
    End Sub

    Private Sub spr10A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr10A.MouseDown
        activeSpread = spr10A
    End Sub

    ''' <summary>
    ''' Column 0 of each row holds the database ID. A blank ID inserts a new row, and any other
    ''' value updates the row with that ID. SrNo is stored as the grid row index, so it follows the
    ''' current row order on every save.
    ''' </summary>
    Private Sub btnSave10AA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave10AA.Click
        Dim icmd As SqlCommand
        Dim i As Short
        Dim mcmd As MySqlCommand

        ' blnIsMySql picks the connection and command types. The two branches issue the same
        ' insert and update statements with the same parameters.
        If Not blnIsMySql Then
            ' The connection is opened only if it is not already open, and it is closed after the
            ' loop. If NonEmptyRowCount is 0, no command runs.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            For i = 0 To spr10A_Sheet1.NonEmptyRowCount - 1
                If spr10A_Sheet1.Cells(i, 0).Text.Trim() = "" Then
                    StrSql = "Insert into BussAdjDetails (AssesseeNo,AY,SrNo,SectionName,Description,Amount)values(@AssesseeNo,@AY,@SrNo,@SectionName,@Description,@Amount)"
                    icmd = New SqlCommand(StrSql, cnTPIT)
                    icmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    icmd.Parameters.AddWithValue("@AY", strAY)
                    icmd.Parameters.AddWithValue("@SrNo", i.ToString)
                    icmd.Parameters.AddWithValue("@SectionName", spr10A_Sheet1.Cells(i, 1).Text)
                    ' For the 2020-21 year, the stored description joins column 2 and column 4
                    ' with "|". In other years only column 2 is stored.
                    If strAY = "2020-21" Then
                        icmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text + "|" + spr10A_Sheet1.Cells(i, 4).Text)
                    Else
                        icmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text)
                    End If
                    icmd.Parameters.AddWithValue("@Amount", Val(spr10A_Sheet1.Cells(i, 3).value))
                Else
                    StrSql = "update BussAdjDetails set AssesseeNo=@AssesseeNo,AY=@AY,SrNo=@SrNo,SectionName=@SectionName,Description=@Description,Amount=@Amount where ID=@ID"
                    icmd = New SqlCommand(StrSql, cnTPIT)
                    icmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    icmd.Parameters.AddWithValue("@AY", strAY)
                    icmd.Parameters.AddWithValue("@SrNo", i.ToString)
                    icmd.Parameters.AddWithValue("@SectionName", spr10A_Sheet1.Cells(i, 1).Text)
                    If strAY = "2020-21" Then
                        icmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text + "|" + spr10A_Sheet1.Cells(i, 4).Text)
                    Else
                        icmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text)
                    End If
                    icmd.Parameters.AddWithValue("@Amount", Val(spr10A_Sheet1.Cells(i, 3).value))
                    ' Val converts the ID cell to a number, so an ID with non-digit text becomes
                    ' only its leading numeric part, or 0.
                    icmd.Parameters.AddWithValue("@ID", Val(spr10A_Sheet1.Cells(i, 0).value))
                End If
                icmd.ExecuteNonQuery()
            Next
            cnTPIT.Close()
            icmd = Nothing
        Else
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            For i = 0 To spr10A_Sheet1.NonEmptyRowCount - 1
                If spr10A_Sheet1.Cells(i, 0).Text.Trim() = "" Then
                    StrSql = "Insert into BussAdjDetails (AssesseeNo,AY,SrNo,SectionName,Description,Amount)values(@AssesseeNo,@AY,@SrNo,@SectionName,@Description,@Amount)"
                    mcmd = New MySqlCommand(StrSql, cnTPITMysql)
                    mcmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    mcmd.Parameters.AddWithValue("@AY", strAY)
                    mcmd.Parameters.AddWithValue("@SrNo", i.ToString)
                    mcmd.Parameters.AddWithValue("@SectionName", spr10A_Sheet1.Cells(i, 1).Text)
                    mcmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text)
                    mcmd.Parameters.AddWithValue("@Amount", Val(spr10A_Sheet1.Cells(i, 3).value))
                Else
                    StrSql = "update BussAdjDetails set AssesseeNo=@AssesseeNo,AY=@AY,SrNo=@SrNo,SectionName=@SectionName,Description=@Description,Amount=@Amount where ID=@ID"
                    mcmd = New MySqlCommand(StrSql, cnTPITMysql)
                    mcmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    mcmd.Parameters.AddWithValue("@AY", strAY)
                    mcmd.Parameters.AddWithValue("@SrNo", i.ToString)
                    mcmd.Parameters.AddWithValue("@SectionName", spr10A_Sheet1.Cells(i, 1).Text)
                    mcmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text)
                    mcmd.Parameters.AddWithValue("@Amount", Val(spr10A_Sheet1.Cells(i, 3).value))
                    mcmd.Parameters.AddWithValue("@ID", Val(spr10A_Sheet1.Cells(i, 0).value))
                End If
                mcmd.ExecuteNonQuery()
            Next
            cnTPITMysql.Close()
            mcmd = Nothing
        End If

        ' The running total kept by the Change handlers is passed back to the deduction form
        ' before this form closes.
        frmDeduction.txtDed10A.text = Val(txtDed10A.text)
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' These menu actions act on whichever grid was last clicked, as recorded by the MouseDown
        ' handlers.
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub btnCustomise_Click(sender As Object, e As EventArgs) Handles btnCustomise.Click
        ' blnCustomize is set before frmCustomize is shown, so that form can tell which context
        ' opened it.
        blnCustomize = "80C"
        frmCustomize.Visible = True
        frmCustomize.BringToFront()
    End Sub

    Private Sub sprInvestment_KeyDown(sender As Object, e As KeyEventArgs) Handles sprInvestment.KeyDown
        ' Key value 46 is the Delete key. It removes rows from activeSpread, which is the grid
        ' last clicked and not necessarily sprInvestment.
        If e.KeyValue = 46 Then
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub btn80Close_MouseHover(sender As Object, e As EventArgs) Handles btn80Close.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btn80Close_MouseLeave(sender As Object, e As EventArgs) Handles btn80Close.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btn80CSave_MouseHover(sender As Object, e As EventArgs) Handles btn80CSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btn80CSave_MouseLeave(sender As Object, e As EventArgs) Handles btn80CSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCustomise_MouseHover(sender As Object, e As EventArgs) Handles btnCustomise.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCustomise_MouseLeave(sender As Object, e As EventArgs) Handles btnCustomise.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSpouseSave_Click(sender As Object, e As EventArgs) Handles btnSpouseSave.Click
        Dim dr As DataRow
        ' Saving replaces rather than merges. The existing rows for this assessee, year and strDed
        ' category are deleted first. The select then returns an empty table that supplies the
        ' column layout for the new rows, and UpdateDataSet is given the same select.
        StrSql = "Delete from SpouseDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and IncFor='" & strDed & "'"
        RunSql(StrSql)
        StrSql = "select * from SpouseDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and IncFor='" & strDed & "'"
        Dim dtbl As DataTable = GetTable(StrSql)
        Dim intCount As Integer
        Dim i As Integer
        intCount = sprSpouse_Sheet1.NonEmptyRowCount - 1
        ' Rows 0 to NonEmptyRowCount - 1 are written. If the grid is empty, the delete still runs,
        ' so the category ends up with no rows.
        For i = 0 To intCount
            dr = dtbl.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("IncFor") = strDed
            dr("SpouseName") = Trim(sprSpouse_Sheet1.Cells(i, 0).Text)
            dr("SpousePAN") = Trim(sprSpouse_Sheet1.Cells(i, 1).Text)
            dr("SpouseAadhar") = Trim(sprSpouse_Sheet1.Cells(i, 2).Text)
            dr("SpouseRelation") = Trim(sprSpouse_Sheet1.Cells(i, 3).Text)
            dr("SpouseNatureInc") = Trim(sprSpouse_Sheet1.Cells(i, 4).Text)
            dr("SpouseAmt") = Val(sprSpouse_Sheet1.Cells(i, 5).value)
            dtbl.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dtbl)
        ' The total shown in txtSpouceName goes to a single field on frmOtherSource, chosen by
        ' strDed. A strDed value that matches none of the three cases saves the rows but updates
        ' no field.
        Select Case strDed
            Case "SubStantial"
                frmOtherSource.txtSpouceIncome.Text = Val(txtSpouceName.Text)
            Case "SpouseAdequate"
                frmOtherSource.txtAssetToSpouce.Text = Val(txtSpouceName.Text)
            Case "SONs_Wife"
                frmOtherSource.txtAssetToSunsWife.Text = Val(txtSpouceName.Text)
        End Select
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the saved rows for this assessee, year and strDed, in SID order, back into the grid.
    ''' It also adds each amount onto the current value of txtSpouceName instead of resetting it
    ''' first.
    ''' </summary>
    Private Sub LoadSpouse()
        StrSql = "select * from SpouseDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and IncFor='" & strDed & "' order by SID"
        Dim dtbl As DataTable = GetTable(StrSql)
        Dim intCount As Short
        Dim i As Short
        intCount = dtbl.Rows.Count - 1
        For i = 0 To intCount
            ' The grid is grown whenever the row about to be filled is the last existing row. For
            ' example, with RowCount 3, rows 0 and 1 fit, and filling row 2 raises RowCount to 4,
            ' which leaves a spare blank row after the data.
            If i < sprSpouse_Sheet1.RowCount - 1 Then
            Else
                sprSpouse_Sheet1.RowCount += 1
            End If
            sprSpouse_Sheet1.Cells(i, 0).Text = dtbl.Rows(i)("SpouseName").ToString
            sprSpouse_Sheet1.Cells(i, 1).Text = dtbl.Rows(i)("SpousePAN").ToString
            sprSpouse_Sheet1.Cells(i, 2).Text = dtbl.Rows(i)("SpouseAadhar").ToString
            sprSpouse_Sheet1.Cells(i, 3).Text = dtbl.Rows(i)("SpouseRelation").ToString
            sprSpouse_Sheet1.Cells(i, 4).Text = dtbl.Rows(i)("SpouseNatureInc").ToString
            ' The amount goes through ToString and Val, so a null database value becomes 0.
            sprSpouse_Sheet1.Cells(i, 5).value = Val(dtbl.Rows(i)("SpouseAmt").ToString)
            txtSpouceName.Text = Val(txtSpouceName.Text) + Val(sprSpouse_Sheet1.Cells(i, 5).value)
        Next
    End Sub

    Private Sub sprSpouse_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSpouse.Change
        Dim i As Short
        ' The spouse total is rebuilt from zero over column 5 on every change. btnSpouseSave_Click
        ' then reads this total.
        txtSpouceName.Text = 0
        For i = 0 To sprSpouse_Sheet1.NonEmptyRowCount - 1
            txtSpouceName.Text = Val(txtSpouceName.Text) + Val(sprSpouse_Sheet1.Cells(i, 5).value)
        Next
    End Sub

    Private Sub sprSpouse_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSpouse.Advance
        If e.AdvanceNext Then
            sprSpouse_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSpouse_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSpouse.MouseDown
        activeSpread = sprSpouse
    End Sub

    Private Sub btnCGOk_Click(sender As Object, e As EventArgs) Handles btnCGOk.Click
        Dim dr As DataRow
        ' As with the spouse rows, the existing rows for this assessee and year are deleted, and
        ' the empty select supplies the layout for the new rows.
        StrSql = "Delete from CG111A97A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from CG111A97A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtbl As DataTable = GetTable(StrSql)
        Dim i As Short
        For i = 0 To sprCapitalGains111A_Sheet1.NonEmptyRowCount - 1
            dr = dtbl.NewRow
            ' The grid row position decides the CGDesc tag: row 0 is saved as "111AApp", and every
            ' later row is saved as "111ANotApp".
            If i = 0 Then
                dr("CGDesc") = "111AApp"
            Else
                dr("CGDesc") = "111ANotApp"
            End If
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            ' Grid columns 1 to 5 map to the UptoJune, UptoSep, UptoDec, UptoMar and UptoApr
            ' columns, in that order. Column 0 is not saved.
            dr("UptoJune") = Val(sprCapitalGains111A_Sheet1.Cells(i, 1).value)
            dr("UptoSep") = Val(sprCapitalGains111A_Sheet1.Cells(i, 2).value)
            dr("UptoDec") = Val(sprCapitalGains111A_Sheet1.Cells(i, 3).value)
            dr("UptoMar") = Val(sprCapitalGains111A_Sheet1.Cells(i, 4).value)
            dr("UptoApr") = Val(sprCapitalGains111A_Sheet1.Cells(i, 5).value)
            dtbl.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dtbl)
        ' Each capital-gain field receives the sum of columns 1 to 5 of one grid row: row 0 for
        ' the first field and row 1 for the second. For example, 100, 200, 0, 50 and 0 in row 0
        ' give 350.
        frmCapitalGain.txt947111A.Text = Val(sprCapitalGains111A_Sheet1.Cells(0, 1).value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 2).value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 3).value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 4).value) + Val(sprCapitalGains111A_Sheet1.Cells(0, 5).value)
        frmCapitalGain.txt947Not111A.Text = Val(sprCapitalGains111A_Sheet1.Cells(1, 1).value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 2).value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 3).value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 4).value) + Val(sprCapitalGains111A_Sheet1.Cells(1, 5).value)
        Me.Close()
    End Sub
End Class
