' Handles deduction entry on this form: senior-citizen selections enable or disable and zero the
' matching health-insurance boxes, and spreadsheet and text edits keep running totals in read-only
' style boxes. The section 10A/10AA grid and the spouse grid each recompute their total on every
' change and add a row when the user advances past the end. Saving either grid writes its rows to
' the database and copies the total into a box on another form before closing this one. The grid
' that last received a mouse click is kept in activeSpread, and the menu and Delete-key handlers
' act on that grid.
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three states: "Yes" enables only the senior-citizen boxes, "No" enables only the ordinary
    ''' ones, and any other text (such as a blank selection) disables all five. Each box that gets
    ''' disabled is also reset to 0, so it never keeps an old amount. The medical-expense box exists
    ''' only in the senior set.
    ''' </summary>
    Private Sub cboSeniorCitizenFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSeniorCitizenFlag.SelectedIndexChanged
        If cboSeniorCitizenFlag.Text = "Yes" Then
            txtHlthInsPremSlfFamSrCtzn.Enabled = True
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = True
            txtMedicalExpSlfFamSrCtzn.Enabled = True
            txtHealthInsPremSlfFam.Enabled = False
            txtPrevHlthChckUpSlfFam.Enabled = False
            txtHealthInsPremSlfFam.Text = 0
            txtPrevHlthChckUpSlfFam.Text = 0
        ElseIf cboSeniorCitizenFlag.Text = "No" Then
            txtHlthInsPremSlfFamSrCtzn.Enabled = False
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = False
            txtMedicalExpSlfFamSrCtzn.Enabled = False
            txtHlthInsPremSlfFamSrCtzn.Text = 0
            txtPrevHlthChckUpSlfFamSrCtzn.Text = 0
            txtMedicalExpSlfFamSrCtzn.Text = 0
            txtHealthInsPremSlfFam.Enabled = True
            txtPrevHlthChckUpSlfFam.Enabled = True
        Else
            txtHlthInsPremSlfFamSrCtzn.Enabled = False
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = False
            txtMedicalExpSlfFamSrCtzn.Enabled = False
            txtHealthInsPremSlfFam.Enabled = False
            txtPrevHlthChckUpSlfFam.Enabled = False
            txtHlthInsPremSlfFamSrCtzn.Text = 0
            txtPrevHlthChckUpSlfFamSrCtzn.Text = 0
            txtMedicalExpSlfFamSrCtzn.Text = 0
            txtHealthInsPremSlfFam.Text = 0
            txtPrevHlthChckUpSlfFam.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Same three-way rule as the self-and-family handler, applied to the parents' boxes: "Yes",
    ''' "No", or anything else disables and zeroes all five.
    ''' </summary>
    Private Sub cboParentsSeniorCitizenFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboParentsSeniorCitizenFlag.SelectedIndexChanged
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
    ''' One handler for four boxes, so editing any of them recomputes the eligible deduction. Val
    ''' treats blank or non-numeric text as 0. The sum is capped at 100000. For example, 25000 +
    ''' 50000 + 30000 + 50000 = 155000 is shown as 100000. Writing the result box does not re-enter
    ''' this handler, because that box is not in the Handles list.
    ''' </summary>
    Private Sub txtSelfAndFamily_TextChanged(sender As Object, e As EventArgs) Handles txtSelfAndFamily.TextChanged, txtSelfAndFamilySeniorCitizen.TextChanged, txtParents.TextChanged, txtParentsSeniorCitizen.TextChanged
        txtEligibleAmountOfDedn.Text = Val(txtSelfAndFamily.Text) + Val(txtSelfAndFamilySeniorCitizen.Text) + Val(txtParents.Text) + Val(txtParentsSeniorCitizen.Text)
        If Val(txtEligibleAmountOfDedn.Text) > 100000 Then
            txtEligibleAmountOfDedn.Text = 100000
        End If
    End Sub

    ''' <summary>
    ''' Row 14, column 1 holds the total of rows 0 to 13 in the same column. It is reset to 0 first,
    ''' so every change rebuilds the sum rather than adding to the last one. The total row lies
    ''' outside the loop, so it is never counted in itself.
    ''' </summary>
    Private Sub sprDeductionSec80IB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeductionSec80IB.Change
        sprDeductionSec80IB_Sheet1.Cells(14, 1).Value = 0
        For i As Int16 = 0 To 13
            sprDeductionSec80IB_Sheet1.Cells(14, 1).Value = Val(sprDeductionSec80IB_Sheet1.Cells(14, 1).Value) + Val(sprDeductionSec80IB_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Moving forward off the last cell appends a row, so the user can keep typing new entries
    ''' without a menu action.
    ''' </summary>
    Private Sub spr10A_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr10A.Advance
        If e.AdvanceNext = True Then
            spr10A_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the 10A total from column 3 over the non-empty rows, starting from 0. Blank or text
    ''' amounts count as 0 through Val.
    ''' </summary>
    Private Sub spr10A_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr10A.Change
        txtDed10A.Text = 0
        For i As Int16 = 0 To spr10A_Sheet1.NonEmptyRowCount - 1
            txtDed10A.Text = Val(txtDed10A.Text) + Val(spr10A_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' The year check is a string comparison of strAY against "2017-18". Years written in the same
    ''' "YYYY-YY" form order correctly, so "2018-19" triggers the message and "2016-17" does not.
    ''' The Tab key is sent in both cases, so focus always moves on after the dropdown closes.
    ''' </summary>
    Private Sub spr10A_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr10A.ComboCloseUp
        If strAY >= "2017-18" And spr10A_Sheet1.Cells(e.Row, 1).Text = "10A" Then
            ShowErrorMessage("From AY 2017-18 sec 10A not applicable please select 10AA.")
        End If
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Same recomputation as the Change handler, run while a cell is being edited so the total
    ''' follows the grid during entry.
    ''' </summary>
    Private Sub spr10A_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr10A.EditChange
        txtDed10A.Text = 0
        For i As Int16 = 0 To spr10A_Sheet1.NonEmptyRowCount - 1
            txtDed10A.Text = Val(txtDed10A.Text) + Val(spr10A_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Records this grid as the target for the shared insert, print and delete handlers.
    ''' </summary>
    Private Sub spr10A_MouseDown(sender As Object, e As MouseEventArgs) Handles spr10A.MouseDown
        activeSpread = spr10A
    End Sub

    ''' <summary>
    ''' Each non-empty row is written in grid order, and its SrNo is the row index. A blank column 0
    ''' means the row has no stored ID and is inserted; otherwise column 0 is the ID used in the
    ''' update.
    ''' </summary>
    Private Sub btnSave10AA_Click(sender As Object, e As EventArgs) Handles btnSave10AA.Click
        Dim cmd As SqlClient.SqlCommand
        If blnIsMySql = False Then
            ' The connection is opened only if it is not already open, and it is closed after the
            ' loop.
            If cnTPIT.State = ConnectionState.Open Then
            Else : cnTPIT.Open()
            End If
            For i As Int16 = 0 To spr10A_Sheet1.NonEmptyRowCount - 1
                If spr10A_Sheet1.Cells(i, 0).Text.Trim = "" Then
                    StrSql = "Insert into BussAdjDetails (AssesseeNo,AY,SrNo,SectionName,Description,Amount)values(@AssesseeNo,@AY,@SrNo,@SectionName,@Description,@Amount)"
                    cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("@AY", strAY)
                    cmd.Parameters.AddWithValue("@SrNo", i.ToString)
                    cmd.Parameters.AddWithValue("@SectionName", spr10A_Sheet1.Cells(i, 1).Text)
                    ' Only for AY "2020-21", column 4 is joined to the description with a "|"
                    ' separator. For example, "Unit A" and "SEZ" are stored as "Unit A|SEZ".
                    If strAY = "2020-21" Then
                        cmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text & "|" & spr10A_Sheet1.Cells(i, 4).Text)
                    Else
                        cmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text)
                    End If
                    cmd.Parameters.AddWithValue("@Amount", Val(spr10A_Sheet1.Cells(i, 3).Value))
                Else
                    StrSql = "update BussAdjDetails set AssesseeNo=@AssesseeNo,AY=@AY,SrNo=@SrNo,SectionName=@SectionName,Description=@Description,Amount=@Amount where ID=@ID"
                    cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("@AY", strAY)
                    cmd.Parameters.AddWithValue("@SrNo", i.ToString)
                    cmd.Parameters.AddWithValue("@SectionName", spr10A_Sheet1.Cells(i, 1).Text)
                    If strAY = "2020-21" Then
                        cmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text & "|" & spr10A_Sheet1.Cells(i, 4).Text)
                    Else
                        cmd.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text)
                    End If
                    cmd.Parameters.AddWithValue("@Amount", Val(spr10A_Sheet1.Cells(i, 3).Value))
                    cmd.Parameters.AddWithValue("@ID", Val(spr10A_Sheet1.Cells(i, 0).Value))
                End If
                cmd.ExecuteNonQuery()
            Next
            cnTPIT.Close()
            cmd = Nothing
        Else
            ' The MySQL branch runs the same insert-or-update by ID, but it stores only column 2
            ' as Description for every year.
            If cnTPITMysql.State = ConnectionState.Open Then
            Else : cnTPITMysql.Open()
            End If
            Dim cmdMysql As MySql.Data.MySqlClient.MySqlCommand
            For i As Int16 = 0 To spr10A_Sheet1.NonEmptyRowCount - 1
                If spr10A_Sheet1.Cells(i, 0).Text.Trim = "" Then
                    StrSql = "Insert into BussAdjDetails (AssesseeNo,AY,SrNo,SectionName,Description,Amount)values(@AssesseeNo,@AY,@SrNo,@SectionName,@Description,@Amount)"
                    cmdMysql = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmdMysql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmdMysql.Parameters.AddWithValue("@AY", strAY)
                    cmdMysql.Parameters.AddWithValue("@SrNo", i.ToString)
                    cmdMysql.Parameters.AddWithValue("@SectionName", spr10A_Sheet1.Cells(i, 1).Text)
                    cmdMysql.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text)
                    cmdMysql.Parameters.AddWithValue("@Amount", Val(spr10A_Sheet1.Cells(i, 3).Value))
                Else
                    StrSql = "update BussAdjDetails set AssesseeNo=@AssesseeNo,AY=@AY,SrNo=@SrNo,SectionName=@SectionName,Description=@Description,Amount=@Amount where ID=@ID"
                    cmdMysql = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmdMysql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmdMysql.Parameters.AddWithValue("@AY", strAY)
                    cmdMysql.Parameters.AddWithValue("@SrNo", i.ToString)
                    cmdMysql.Parameters.AddWithValue("@SectionName", spr10A_Sheet1.Cells(i, 1).Text)
                    cmdMysql.Parameters.AddWithValue("@Description", spr10A_Sheet1.Cells(i, 2).Text)
                    cmdMysql.Parameters.AddWithValue("@Amount", Val(spr10A_Sheet1.Cells(i, 3).Value))
                    cmdMysql.Parameters.AddWithValue("@ID", Val(spr10A_Sheet1.Cells(i, 0).Value))
                End If
                cmdMysql.ExecuteNonQuery()
            Next
            cnTPITMysql.Close()
            cmdMysql = Nothing
        End If
        ' The total is handed to frmDeduction after the rows are saved, and then this form closes.
        frmDeduction.txtDed10A.Text = Val(txtDed10A.Text)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Inserts rows into whichever grid was last clicked, not a fixed one.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Both print menu items print the grid that was last clicked, with an empty first argument and
    ''' "TaxPro IT" as the last.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    ''' <summary>
    ''' The shared blnCustomize value is set to "80C" before frmCustomize is made visible and
    ''' brought to the front.
    ''' </summary>
    Private Sub btnCustomise_Click(sender As Object, e As EventArgs) Handles btnCustomise.Click
        blnCustomize = "80C"
        frmCustomize.Visible = True
        frmCustomize.BringToFront()
    End Sub

    Private Sub spr80DHealthIns_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80DHealthIns.MouseDown
        activeSpread = spr80DHealthIns
    End Sub

    ''' <summary>
    ''' Key value 46 is the Delete key. Rows are deleted from activeSpread, which is the grid last
    ''' clicked.
    ''' </summary>
    Private Sub spr80DHealthIns_KeyDown(sender As Object, e As KeyEventArgs) Handles spr80DHealthIns.KeyDown
        If e.KeyValue = 46 Then
            DeleteRows(activeSpread)
        End If
    End Sub

    ''' <summary>
    ''' This also deletes from activeSpread, the grid last clicked, which is not necessarily
    ''' sprInvestment.
    ''' </summary>
    Private Sub sprInvestment_KeyDown(sender As Object, e As KeyEventArgs) Handles sprInvestment.KeyDown
        If e.KeyValue = 46 Then
            DeleteRows(activeSpread)
        End If
    End Sub

    ''' <summary>
    ''' The hover and leave handlers for the three buttons all pass the button to the shared
    ''' MouseHoverEvent and MouseLeaveEvent routines.
    ''' </summary>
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

    ''' <summary>
    ''' Saving replaces the rows rather than merging them. All stored rows for this assessee, AY and
    ''' IncFor (strDed) are deleted first. The same filter is then queried, which now returns an
    ''' empty table with the right columns. One new row is added per non-empty grid row, and
    ''' UpdateDataSet writes them back. Single quotes in strAY and strDed are doubled so they stay
    ''' inside the SQL string literals.
    ''' </summary>
    Private Sub btnSpouseSave_Click(sender As Object, e As EventArgs) Handles btnSpouseSave.Click
        StrSql = "Delete from SpouseDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and IncFor='" & Replace(strDed, "'", "''") & "'"
        RunSql(StrSql)
        StrSql = "select * from SpouseDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and IncFor='" & Replace(strDed, "'", "''") & "'"
        Dim rowS As DataRow
        Dim dt As DataTable = GetTable(StrSql)
        Dim rowCt As Integer = sprSpouse_Sheet1.NonEmptyRowCount - 1
        For k As Integer = 0 To rowCt
            rowS = dt.NewRow
            rowS("AssesseeNo") = intAssesseeNo.ToString
            rowS("AY") = strAY.ToString
            rowS("IncFor") = strDed
            rowS("SpouseName") = Trim(sprSpouse_Sheet1.Cells(k, 0).Text)
            rowS("SpousePAN") = Trim(sprSpouse_Sheet1.Cells(k, 1).Text)
            rowS("SpouseAadhar") = Trim(sprSpouse_Sheet1.Cells(k, 2).Text)
            rowS("SpouseRelation") = Trim(sprSpouse_Sheet1.Cells(k, 3).Text)
            rowS("SpouseNatureInc") = Trim(sprSpouse_Sheet1.Cells(k, 4).Text)
            ' Val stores a blank or text amount as 0.
            rowS("SpouseAmt") = Val(sprSpouse_Sheet1.Cells(k, 5).Value)
            dt.Rows.Add(rowS)
        Next
        UpdateDataSet(StrSql, dt)
        ' strDed chooses which box on frmOtherSource receives the total. Any other value updates
        ' none of them, but the rows are still saved.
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
    ''' Fills the spouse grid from the stored rows in SID order. The totals box is added to rather
    ''' than reset, so it should hold 0 or be empty before this runs. For example, starting from "0"
    ''' with stored amounts 500 and 300, the box ends at 800.
    ''' </summary>
    Private Sub LoadSpouse()
        StrSql = "select * from SpouseDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and IncFor='" & Replace(strDed, "'", "''") & "' order by SID"
        Dim dt As DataTable = GetTable(StrSql)
        For i As Int16 = 0 To dt.Rows.Count - 1
            ' Keeps a spare empty row below the data. With RowCount 3 and three records, the row
            ' count grows to 4 when i reaches 2.
            If i >= sprSpouse_Sheet1.RowCount - 1 Then
                sprSpouse_Sheet1.RowCount += 1
            End If
            sprSpouse_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("SpouseName").ToString
            sprSpouse_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("SpousePAN").ToString
            sprSpouse_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("SpouseAadhar").ToString
            sprSpouse_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("SpouseRelation").ToString
            sprSpouse_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("SpouseNatureInc").ToString
            sprSpouse_Sheet1.Cells(i, 5).Value = Val(dt.Rows(i).Item("SpouseAmt").ToString)
            txtSpouceName.Text = Val(txtSpouceName.Text) + Val(sprSpouse_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the spouse total from column 5, starting from 0, over the non-empty rows,
    ''' whenever a cell changes.
    ''' </summary>
    Private Sub sprSpouse_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSpouse.Change
        txtSpouceName.Text = 0
        For i As Int16 = 0 To sprSpouse_Sheet1.NonEmptyRowCount - 1
            txtSpouceName.Text = Val(txtSpouceName.Text) + Val(sprSpouse_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    ''' <summary>
    ''' Appends a row when the user moves forward past the end, as in the 10A grid.
    ''' </summary>
    Private Sub sprSpouse_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSpouse.Advance
        If e.AdvanceNext = True Then
            sprSpouse_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Makes the spouse grid the target of the shared insert, print and delete actions.
    ''' </summary>
    Private Sub sprSpouse_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSpouse.MouseDown
        activeSpread = sprSpouse
    End Sub
End Class
