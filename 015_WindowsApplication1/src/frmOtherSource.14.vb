' Holds event handlers and helpers of the other-sources income form for two entry panels and a few
' field behaviours. The voluntary-contribution panel keeps running totals in sprVC column 4, saves
' them to ScheduleVC and reloads them. The deposit panel saves sprKVP rows to KisanVP through SQL
' Server or MySQL, chosen by blnIsMySql. Each panel's Save writes its total into row intRowNo of
' sprOthIncome (column 2 shown, column 5 numeric) and then calls CalcTaxableIncome. StrSql,
' intAssesseeNo, strAY, intRowNo and the connections are shared state these methods read and
' overwrite.
Imports FarPoint.Win.Spread
Imports BriteRex.API21
Imports WindowsApplication1.Connect
Imports MySql.Data.MySqlClient
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    Private Sub btnVoluntary_Click(sender As Object, e As EventArgs) Handles btnVoluntary.Click
        ' Removes any stored schedule for this assessee and year first, so each save leaves at
        ' most one row from this form rather than adding another.
        StrSql = "Delete from ScheduleVC  where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY.ToString() & "' "
        RunSql(StrSql)
        ' Run after the delete, this select returns no rows but carries the table's columns, so
        ' NewRow below gets the right schema and UpdateDataSet can insert the new row.
        StrSql = "Select * from ScheduleVC where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY.ToString() & "'"
        Dim dtSheduleVC As DataTable = GetTable(StrSql)

        ' Each field comes from column 4 of the sheet; Val turns a blank or non-numeric cell into
        ' 0, so empty inputs are stored as zeros.
        Dim drSheduleVC As DataRow = dtSheduleVC.NewRow()
        drSheduleVC("AssesseeNo") = intAssesseeNo.ToString()
        drSheduleVC("AY") = strAY.ToString()
        drSheduleVC("Local_corpus") = Val(sprVC_Sheet1.Cells(1, 4).Value)
        drSheduleVC("GrantsReceivedFormGovt") = Val(sprVC_Sheet1.Cells(3, 4).Value)
        drSheduleVC("GrantsReceivedFromCompanie") = Val(sprVC_Sheet1.Cells(4, 4).Value)
        drSheduleVC("Local_other") = Val(sprVC_Sheet1.Cells(5, 4).Value)
        drSheduleVC("TotLocalother") = Val(sprVC_Sheet1.Cells(6, 4).Value)
        drSheduleVC("Local_Voluntary") = Val(sprVC_Sheet1.Cells(7, 4).Value)
        drSheduleVC("Foreign_corpus") = Val(sprVC_Sheet1.Cells(9, 4).Value)
        drSheduleVC("Foreign_other") = Val(sprVC_Sheet1.Cells(10, 4).Value)
        drSheduleVC("Foreign_Foreign") = Val(sprVC_Sheet1.Cells(11, 4).Value)
        drSheduleVC("TotalContribution") = Val(sprVC_Sheet1.Cells(12, 4).Value)
        drSheduleVC("Aggregate") = Val(sprVC_Sheet1.Cells(14, 4).Value)
        ' The 5% threshold in row 15 is stored here, as computed by sprVC_Change.
        drSheduleVC("donation5per") = Val(sprVC_Sheet1.Cells(15, 4).Value)
        drSheduleVC("Donation115BBC") = Val(sprVC_Sheet1.Cells(16, 4).Value)

        dtSheduleVC.Rows.Add(drSheduleVC)
        UpdateDataSet(StrSql, dtSheduleVC)
        dtSheduleVC.Dispose()
        ' Opens the utilisation form and calls its Save and then Cancel handlers with no sender,
        ' so that form runs its save path before control comes back here.
        frmUtilizationOfFund.Show()
        frmUtilizationOfFund.BringToFront()
        frmUtilizationOfFund.btnSave_Click(Nothing, Nothing)
        frmUtilizationOfFund.btnCancel_Click(Nothing, Nothing)
        ' The grand total in row 12 becomes the caption of a button cell in the other-income row,
        ' so the row shows the amount and can reopen this panel.
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        ButtonCellType1.Text = Val(sprVC_Sheet1.Cells(12, 4).Value)
#Disable Warning BC42016 ' Conversion from 'Double' to 'String' is narrowing
        sprOthIncome_Sheet1.Cells(intRowNo, 2).CellType = ButtonCellType1
        sprOthIncome_Sheet1.Cells(intRowNo, 2).Text = Val(sprVC_Sheet1.Cells(12, 4).Value)
#Enable Warning BC42016 ' Conversion from 'Double' to 'String' is narrowing
        ' Column 5 gets the same total as a number, which CalcTaxableIncome is called on next.
        sprOthIncome_Sheet1.Cells(intRowNo, 5).Value = Val(sprVC_Sheet1.Cells(12, 4).Value)
        CalcTaxableIncome()
        grbVoluntary.Visible = False
    End Sub


    Private Sub LoadVoluntryContribution()

        ' Reads the saved schedule for the current assessee and year; only the first row is used.
        StrSql = "Select * from ScheduleVC where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY.ToString() & "'"
        Dim dtSheduleVC As DataTable = GetTable(StrSql)
        ' With no saved row the sheet keeps whatever it already holds.
        If dtSheduleVC.Rows.Count > 0 Then
            sprVC_Sheet1.Cells(1, 4).Value = Val(dtSheduleVC.Rows(0)("Local_corpus").ToString())
            sprVC_Sheet1.Cells(3, 4).Value = Val(dtSheduleVC.Rows(0)("GrantsReceivedFormGovt").ToString())
            sprVC_Sheet1.Cells(4, 4).Value = Val(dtSheduleVC.Rows(0)("GrantsReceivedFromCompanie").ToString())
            sprVC_Sheet1.Cells(5, 4).Value = Val(dtSheduleVC.Rows(0)("Local_other").ToString())
            sprVC_Sheet1.Cells(6, 4).Value = Val(dtSheduleVC.Rows(0)("TotLocalother").ToString())
            sprVC_Sheet1.Cells(7, 4).Value = Val(dtSheduleVC.Rows(0)("Local_Voluntary").ToString())
            sprVC_Sheet1.Cells(9, 4).Value = Val(dtSheduleVC.Rows(0)("Foreign_corpus").ToString())
            sprVC_Sheet1.Cells(10, 4).Value = Val(dtSheduleVC.Rows(0)("Foreign_other").ToString())
            sprVC_Sheet1.Cells(11, 4).Value = Val(dtSheduleVC.Rows(0)("Foreign_Foreign").ToString())
            sprVC_Sheet1.Cells(12, 4).Value = Val(dtSheduleVC.Rows(0)("TotalContribution").ToString())
            sprVC_Sheet1.Cells(14, 4).Value = Val(dtSheduleVC.Rows(0)("Aggregate").ToString())
            sprVC_Sheet1.Cells(16, 4).Value = Val(dtSheduleVC.Rows(0)("donation5per").ToString())
            sprVC_Sheet1.Cells(16, 4).Value = Val(dtSheduleVC.Rows(0)("Donation115BBC").ToString())
        End If
        ' Recomputes the derived rows (6, 7, 11, 12, 15, 16) from the input rows, so totals always
        ' match the inputs whatever totals were stored.
        sprVC_Change(Nothing, Nothing)

        dtSheduleVC.Dispose()
    End Sub

    Private Sub sprOthIncome_KeyDown(sender As Object, e As KeyEventArgs) Handles sprOthIncome.KeyDown
        ' Enter on a button cell in column 1 acts like a click: the handler gets a built
        ' event-args object for the active row and column.
        If sprOthIncome_Sheet1.ActiveColumnIndex = 1 Then
            If TypeOf sprOthIncome.ActiveSheet.Cells(sprOthIncome_Sheet1.ActiveRowIndex, 1).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                If e.KeyValue = Keys.Enter Then
                    sprOthIncome_ButtonClicked(sender, New EditorNotifyEventArgs(New SpreadView(sprOthIncome), sprOthIncome.EditingControl, sprOthIncome_Sheet1.ActiveRowIndex, sprOthIncome_Sheet1.ActiveColumnIndex))
                End If
            End If
        End If
    End Sub

    Private Sub rdoIXIssue_CheckedChanged(sender As Object, e As EventArgs) Handles rdoIXIssue.CheckedChanged
        ' CheckedChanged fires on both check and uncheck; the column is hidden and a recalculation
        ' run only on check, while Label8 follows the checked state.
        If rdoIXIssue.Checked = True Then

            sprAINSC_Sheet1.Columns(0).Visible = False
            Label8.Visible = True
            btnRecalculate_Click(Nothing, Nothing)
        Else
            Label8.Visible = False
        End If
    End Sub


    Private Sub rdoViiiIssue_CheckedChanged(sender As Object, e As EventArgs) Handles rdoViiiIssue.CheckedChanged
        ' Hides the same column and recalculates, but only on check; unchecking leaves the column
        ' hidden.
        If rdoViiiIssue.Checked = True Then
            sprAINSC_Sheet1.Columns(0).Visible = False
            btnRecalculate_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub sprVC_Change(sender As Object, e As ChangeEventArgs) Handles sprVC.Change
        ' Row 6 is the sum of rows 3 to 5, and row 7 adds row 1 to it. Rows 9 and 10 give row 11,
        ' and rows 7 and 11 give the grand total in row 12. The order matters because each sum
        ' reads the cell written just before it.
        sprVC_Sheet1.Cells(6, 4).Value = Val(sprVC_Sheet1.Cells(3, 4).Value) + Val(sprVC_Sheet1.Cells(4, 4).Value) + Val(sprVC_Sheet1.Cells(5, 4).Value)
        sprVC_Sheet1.Cells(7, 4).Value = Val(sprVC_Sheet1.Cells(6, 4).Value) + Val(sprVC_Sheet1.Cells(1, 4).Value)
        sprVC_Sheet1.Cells(11, 4).Value = Val(sprVC_Sheet1.Cells(9, 4).Value) + Val(sprVC_Sheet1.Cells(10, 4).Value)
        sprVC_Sheet1.Cells(12, 4).Value = Val(sprVC_Sheet1.Cells(7, 4).Value) + Val(sprVC_Sheet1.Cells(11, 4).Value)
        ' With an aggregate in row 14, row 15 is 5% of the total, rounded, but never below 100000.
        ' Example: total 1,000,000 gives 50,000, so row 15 becomes 100,000. Total 3,000,000 gives
        ' 150,000. Math.Round rounds halves to even by default.
        If Val(sprVC_Sheet1.Cells(14, 4).Value) > 0 Then
            sprVC_Sheet1.Cells(15, 4).Value = If(Math.Round(Val(sprVC_Sheet1.Cells(12, 4).Value) * 0.05) < 100000, 100000, Math.Round(Val(sprVC_Sheet1.Cells(12, 4).Value) * 0.05))
        Else
            sprVC_Sheet1.Cells(15, 4).Value = 0
        End If
        ' Row 16 is 30% of the part of row 14 above row 15, or 0 otherwise. Example: aggregate
        ' 400,000 with row 15 at 150,000 gives (400,000 − 150,000) × 0.3 = 75,000.
        If (Val(sprVC_Sheet1.Cells(14, 4).Value) - Val(sprVC_Sheet1.Cells(15, 4).Value)) > 0 Then
            sprVC_Sheet1.Cells(16, 4).Value = (Val(sprVC_Sheet1.Cells(14, 4).Value) - Val(sprVC_Sheet1.Cells(15, 4).Value)) * 0.3
        Else
            sprVC_Sheet1.Cells(16, 4).Value = 0
        End If
    End Sub

    Private Sub sprKVP_Advance(sender As Object, e As AdvanceEventArgs) Handles sprKVP.Advance
        ' Moving forward past the last row adds a new one, so the grid grows as the user keeps
        ' entering.
        If e.AdvanceNext Then
            sprKVP_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprKVP_Change(sender As Object, e As ChangeEventArgs) Handles sprKVP.Change
        ' The group caption picks the mode, and the text must match exactly: the fixed-deposit
        ' caption uses the row-level FDR calculation, and any other caption uses CalcKVP with the
        ' changed cell.
        If grbKVP.Text = "Interest on Fixed(Term) Deposites" Then
            CalcFDRInterest(e.Row)
        Else
            CalcKVP(e.Row, e.Column)
        End If
    End Sub

    Private Sub btnKVPClose_Click(sender As Object, e As EventArgs) Handles btnKVPClose.Click
        grbKVP.Visible = False
    End Sub

    Private Sub btnKVPSave_Click(sender As Object, e As EventArgs) Handles btnKVPSave.Click
        ' Only rows up to NonEmptyRowCount are saved. The Int16 counter limits the loop to 32767
        ' rows.
        For i As Int16 = 0 To sprKVP_Sheet1.NonEmptyRowCount - 1
            ' Column 0 holds the record id. A blank id means a new row to insert, and any other
            ' value means an update of that record.
            If sprKVP_Sheet1.Cells(i, 0).Text.Trim = "" Then
                StrSql = "insert into KisanVP (AssesseeNo,AY,PurDesc,PurFrom,PurDate,PurAmt,PurYear,PurMonth,PurRate,IntAmt,PurMaturity) values(@AssesseeNo,@AY,@PurDesc,@PurFrom,@PurDate,@PurAmt,@PurYear,@PurMonth,@PurRate,@IntAmt,@PurMaturity)"
                ' Both database branches bind the same parameters; the connection is opened only
                ' if it is not already open and is left open afterwards.
                If blnIsMySql = False Then
                    If cnTPIT.State <> ConnectionState.Open Then
                        cnTPIT.Open()
                    End If
                    Dim cmd As New System.Data.SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString())
                    cmd.Parameters.AddWithValue("@AY", strAY)
                    ' PurDesc is "KVP" only for the exact Kisan Vikas Patras caption and
                    ' "Interest" for any other caption.
                    If grbKVP.Text = "Interest on Kisan Vikas Patras" Then
                        cmd.Parameters.AddWithValue("@PurDesc", "KVP")
                    Else
                        cmd.Parameters.AddWithValue("@PurDesc", "Interest")
                    End If

                    cmd.Parameters.AddWithValue("@PurFrom", sprKVP_Sheet1.Cells(i, 1).Text)
                    cmd.Parameters.AddWithValue("@PurDate", sprKVP_Sheet1.Cells(i, 2).Text)
                    cmd.Parameters.AddWithValue("@PurAmt", Val(sprKVP_Sheet1.Cells(i, 3).Value))
                    cmd.Parameters.AddWithValue("@PurYear", Val(sprKVP_Sheet1.Cells(i, 4).Value))
                    cmd.Parameters.AddWithValue("@PurMonth", Val(sprKVP_Sheet1.Cells(i, 5).Value))
                    cmd.Parameters.AddWithValue("@PurDay", Val(sprKVP_Sheet1.Cells(i, 6).Value))
                    cmd.Parameters.AddWithValue("@PurRate", Val(sprKVP_Sheet1.Cells(i, 7).Value))
                    cmd.Parameters.AddWithValue("@IntAmt", Val(sprKVP_Sheet1.Cells(i, 8).Value))
                    cmd.Parameters.AddWithValue("@PurMaturity", Val(sprKVP_Sheet1.Cells(i, 9).Value))

                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "SELECT @@IDENTITY statement"
                    ' The id read back is written into column 0, so a later save of the same row
                    ' takes the update branch instead of inserting a duplicate.
                    sprKVP_Sheet1.Cells(i, 0).Text = cmd.ExecuteScalar().ToString()
                Else
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString())
                    cmd.Parameters.AddWithValue("@AY", strAY)
                    If grbKVP.Text = "Interest on Kisan Vikas Patras" Then
                        cmd.Parameters.AddWithValue("@PurDesc", "KVP")
                    Else
                        cmd.Parameters.AddWithValue("@PurDesc", "Interest")
                    End If

                    cmd.Parameters.AddWithValue("@PurFrom", sprKVP_Sheet1.Cells(i, 1).Text)
                    cmd.Parameters.AddWithValue("@PurDate", sprKVP_Sheet1.Cells(i, 2).Text)
                    cmd.Parameters.AddWithValue("@PurAmt", Val(sprKVP_Sheet1.Cells(i, 3).Value))
                    cmd.Parameters.AddWithValue("@PurYear", Val(sprKVP_Sheet1.Cells(i, 4).Value))
                    cmd.Parameters.AddWithValue("@PurMonth", Val(sprKVP_Sheet1.Cells(i, 5).Value))
                    cmd.Parameters.AddWithValue("@PurDay", Val(sprKVP_Sheet1.Cells(i, 6).Value))
                    cmd.Parameters.AddWithValue("@PurRate", Val(sprKVP_Sheet1.Cells(i, 7).Value))
                    cmd.Parameters.AddWithValue("@IntAmt", Val(sprKVP_Sheet1.Cells(i, 8).Value))
                    cmd.Parameters.AddWithValue("@PurMaturity", Val(sprKVP_Sheet1.Cells(i, 9).Value))

                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "SELECT @@IDENTITY statement"
                    sprKVP_Sheet1.Cells(i, 0).Text = cmd.ExecuteScalar().ToString()
                End If
            Else
                ' The update matches on the id as well as assessee and year, so an id from another
                ' assessee or year changes nothing.
                StrSql = "Update KisanVP set PurFrom=@PurFrom, PurDate=@PurDate,PurAmt=@PurAmt,PurYear=@PurYear,PurDesc=@PurDesc,PurMonth=@PurMonth,PurRate=@PurRate,IntAmt=@IntAmt,PurMaturity=@PurMaturity where AssesseeNo=@AssesseeNo and AY=@AY and KVPId=@KVPId"
                If blnIsMySql = False Then
                    If cnTPIT.State <> ConnectionState.Open Then
                        cnTPIT.Open()
                    End If
                    Dim cmd As New System.Data.SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString())
                    cmd.Parameters.AddWithValue("@AY", strAY.ToString())
                    If grbKVP.Text = "Interest on Kisan Vikas Patras" Then
                        cmd.Parameters.AddWithValue("@PurDesc", "KVP")
                    Else
                        cmd.Parameters.AddWithValue("@PurDesc", "Interest")
                    End If

                    ' Val turns the id text into a number for the key match.
                    cmd.Parameters.AddWithValue("@KVPId", Val(sprKVP_Sheet1.Cells(i, 0).Value))
                    cmd.Parameters.AddWithValue("@PurFrom", sprKVP_Sheet1.Cells(i, 1).Text)
                    cmd.Parameters.AddWithValue("@PurDate", sprKVP_Sheet1.Cells(i, 2).Text)
                    cmd.Parameters.AddWithValue("@PurAmt", Val(sprKVP_Sheet1.Cells(i, 3).Value))
                    cmd.Parameters.AddWithValue("@PurYear", Val(sprKVP_Sheet1.Cells(i, 4).Value))
                    cmd.Parameters.AddWithValue("@PurMonth", Val(sprKVP_Sheet1.Cells(i, 5).Value))
                    cmd.Parameters.AddWithValue("@PurDay", Val(sprKVP_Sheet1.Cells(i, 6).Value))
                    cmd.Parameters.AddWithValue("@PurRate", Val(sprKVP_Sheet1.Cells(i, 7).Value))
                    cmd.Parameters.AddWithValue("@IntAmt", Val(sprKVP_Sheet1.Cells(i, 8).Value))
                    cmd.Parameters.AddWithValue("@PurMaturity", Val(sprKVP_Sheet1.Cells(i, 9).Value))

                    cmd.ExecuteNonQuery()
                Else
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString())
                    cmd.Parameters.AddWithValue("@AY", strAY.ToString())
                    If grbKVP.Text = "Interest on Kisan Vikas Patras" Then
                        cmd.Parameters.AddWithValue("@PurDesc", "KVP")
                    Else
                        cmd.Parameters.AddWithValue("@PurDesc", "Interest")
                    End If

                    cmd.Parameters.AddWithValue("@KVPId", Val(sprKVP_Sheet1.Cells(i, 0).Value))
                    cmd.Parameters.AddWithValue("@PurFrom", sprKVP_Sheet1.Cells(i, 1).Text)
                    cmd.Parameters.AddWithValue("@PurDate", sprKVP_Sheet1.Cells(i, 2).Text)
                    cmd.Parameters.AddWithValue("@PurAmt", Val(sprKVP_Sheet1.Cells(i, 3).Value))
                    cmd.Parameters.AddWithValue("@PurYear", Val(sprKVP_Sheet1.Cells(i, 4).Value))
                    cmd.Parameters.AddWithValue("@PurMonth", Val(sprKVP_Sheet1.Cells(i, 5).Value))
                    cmd.Parameters.AddWithValue("@PurDay", Val(sprKVP_Sheet1.Cells(i, 6).Value))
                    cmd.Parameters.AddWithValue("@PurRate", Val(sprKVP_Sheet1.Cells(i, 7).Value))
                    cmd.Parameters.AddWithValue("@IntAmt", Val(sprKVP_Sheet1.Cells(i, 8).Value))
                    cmd.Parameters.AddWithValue("@PurMaturity", Val(sprKVP_Sheet1.Cells(i, 9).Value))

                    cmd.ExecuteNonQuery()
                End If

            End If
        Next
        ' Hides the panel, then writes txtKVP's value into the other-income row, shown in column 2
        ' and numeric in column 5, before recalculating.
        grbKVP.Visible = False

#Disable Warning BC42016 ' Conversion from 'Double' to 'String' is narrowing
        sprOthIncome_Sheet1.Cells(intRowNo, 2).Text = Val(txtKVP.Text)
#Enable Warning BC42016 ' Conversion from 'Double' to 'String' is narrowing
        sprOthIncome_Sheet1.Cells(intRowNo, 5).Value = Val(txtKVP.Text)
        CalcTaxableIncome()
    End Sub

    Private Sub TsbReturn_Click(sender As Object, e As EventArgs) Handles TsbReturn.Click
        ' The toolbar return button reuses the tax-details button handler.
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub

    Private Sub lnkKVP_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkKVP.LinkClicked
        ' Opens the reference document through Shell in a maximised, focused window.
        Shell("explorer https://downloads.example/temp/KVP.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub sprKVP_MouseDown(sender As Object, e As MouseEventArgs) Handles sprKVP.MouseDown
        ' Records this grid in the shared activeSpread field when it is clicked.
        activeSpread = sprKVP
    End Sub

    ''' <summary>
    ''' Both boxes share this handler, so the amount updates when either changes: fair value minus
    ''' consideration, e.g. 500000 − 350000 = 150000. A blank box counts as 0, and the result is
    ''' negative when consideration is larger.
    ''' </summary>
    Private Sub txtFairOthWCon_TextChanged(sender As Object, e As EventArgs) Handles txtConOthWCon.TextChanged, txtFairOthWCon.TextChanged

        txtAmtOthWCon.Text = Val(txtFairOthWCon.Text) - Val(txtConOthWCon.Text)

    End Sub

    Private Sub sprImovableProperty_Leave(sender As Object, e As EventArgs) Handles sprImovableProperty.Leave

        ' Halving on leave undoes the doubling on enter, so one enter/leave pair restores the
        ' height, e.g. 120 → 240 → 120.
        sprImovableProperty.Height = Val(sprImovableProperty.Height) / 2
    End Sub

    Private Sub sprImovableProperty_Enter(sender As Object, e As EventArgs) Handles sprImovableProperty.Enter

        ' Doubles the grid while it has focus and brings it in front of neighbouring controls, so
        ' the larger area stays visible over them.
        sprImovableProperty.Height = Val(sprImovableProperty.Height) * 2
        sprImovableProperty.BringToFront()
    End Sub

    Private Sub ListOfExemptedItem()

    End Sub

End Class
