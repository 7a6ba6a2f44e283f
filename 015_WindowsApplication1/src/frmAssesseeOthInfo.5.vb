' Handles events for the form's FarPoint Spread grids and saves one schedule of assets and
' liabilities. Combo close-up handlers split a hyphenated choice into the next column and tab
' onward. Mouse-down handlers record the clicked grid in the shared activeSpread field, and on
' some grids they show a context menu. Advance handlers add rows. btnScheduleAL_Click rewrites the
' ScheduleAL, SchALImmovable and SchALAOP rows for the current intAssesseeNo and strAY by deleting
' them and then inserting them again, using SQL Server or MySQL depending on blnIsMySql.
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the combo in column 0 closes, column 1 gets the trimmed text between the first and
    ''' second hyphens of the chosen item. For example, "12 - Salary" gives "Salary" and "A-B-C"
    ''' gives "B". Any other column instead calls sprTR_Change with Nothing for both sender and
    ''' event data, so that handler must not use them.
    ''' </summary>
    Private Sub sprTR_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprTR.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprTR_Sheet1.Cells(e.Row, 0).Text
            ' Without a hyphen, column 1 is cleared so that text from an earlier choice does not
            ' stay beside the new one.
            If Desc.Contains("-") Then
                Me.sprTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprTR_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        Else
            Call sprTR_Change(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' MouseButtons is the form-wide state of the pressed buttons, not e.Button. A right click
    ''' opens the shared ContextMenuStrip1 at the click point relative to sprTR, and any other
    ''' button hides it.
    ''' </summary>
    Private Sub sprTR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTR.MouseDown
        If (MouseButtons = Windows.Forms.MouseButtons.Right) Then
            Me.ContextMenuStrip1.Show(Me.sprTR, e.X, e.Y)
        Else
            Me.ContextMenuStrip1.Visible = False
        End If
        ' Set on every click, whatever the button, so activeSpread always points at the grid
        ' clicked last.
        activeSpread = sprTR
    End Sub

    ''' <summary>
    ''' Same split as sprTR. Unlike sprTR, though, the Tab is sent after every close-up, in any
    ''' column, which moves the focus to the next cell.
    ''' </summary>
    Private Sub sprFAA2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFAA2.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprFAA2_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                Me.sprFAA2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFAA2_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        ' SendKeys acts on whatever control has the focus when the keystroke is handled, and that
        ' is normally this grid.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprFAA3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFAA3.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprFAA3_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                Me.sprFAA3_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFAA3_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprFAA4_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFAA4.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprFAA4_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                Me.sprFAA4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFAA4_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprFA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFA.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprFA_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                Me.sprFA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFA_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' These grids only record themselves as active and show no context menu on right click.
    ''' </summary>
    Private Sub sprFAA2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFAA2.MouseDown
        activeSpread = sprFAA2
    End Sub

    Private Sub sprFAA3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFAA3.MouseDown
        activeSpread = sprFAA3
    End Sub

    Private Sub sprFAA4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFAA4.MouseDown
        activeSpread = sprFAA4
    End Sub

    Private Sub sprFA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFA.MouseDown
        activeSpread = sprFA
    End Sub

    ''' <summary>
    ''' Same column 0 to column 1 split, followed by an unconditional Tab.
    ''' </summary>
    Private Sub sprFB_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprFB.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprFB_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                Me.sprFB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFB_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Same right-click handling as sprTR, with the menu placed relative to sprFB.
    ''' </summary>
    Private Sub sprFB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFB.MouseDown
        If (MouseButtons = Windows.Forms.MouseButtons.Right) Then
            Me.ContextMenuStrip1.Show(Me.sprFB, e.X, e.Y)
        Else
            Me.ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprFB
    End Sub

    ''' <summary>
    ''' Same column 0 to column 1 split, followed by an unconditional Tab.
    ''' </summary>
    Private Sub sprFC_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprFC.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprFC_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                Me.sprFC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFC_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Right click shows the shared menu over sprFC, and any other button hides it. Either way, the
    ''' grid becomes activeSpread.
    ''' </summary>
    Private Sub sprFC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFC.MouseDown
        If (MouseButtons = Windows.Forms.MouseButtons.Right) Then
            Me.ContextMenuStrip1.Show(Me.sprFC, e.X, e.Y)
        Else
            Me.ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprFC
    End Sub

    ''' <summary>
    ''' Same column 0 to column 1 split, followed by an unconditional Tab.
    ''' </summary>
    Private Sub sprFD_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprFD.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprFD_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                Me.sprFD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFD_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Right click shows the shared menu over sprFD, and any other button hides it. Either way, the
    ''' grid becomes activeSpread.
    ''' </summary>
    Private Sub sprFD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFD.MouseDown
        If (MouseButtons = Windows.Forms.MouseButtons.Right) Then
            Me.ContextMenuStrip1.Show(Me.sprFD, e.X, e.Y)
        Else
            Me.ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprFD
    End Sub

    ''' <summary>
    ''' This grid keeps its combo in column 10 and its split text in column 11. The Tab is sent only
    ''' when column 10 closes, so other combos in this grid do not move the focus.
    ''' </summary>
    Private Sub sprFE_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprFE.ComboCloseUp
        If (e.Column = 10) Then
            Dim Desc As String = Me.sprFE_Sheet1.Cells(e.Row, 10).Text
            If Desc.Contains("-") Then
                Me.sprFE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFE_Sheet1.Cells(e.Row, 11).Text = ""
            End If
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Hover and leave hand the button itself to the shared MouseHoverEvent and MouseLeaveEvent
    ''' helpers as sender.
    ''' </summary>
    Private Sub btnFA_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFA.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnFA_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFA.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnFSISave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFSISave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnFSISave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFSISave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' AdvanceNext is True when the user moves forward past the last cell. Each such move appends
    ''' one row, so entry can go on without a fixed row limit.
    ''' </summary>
    Private Sub sprFG_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFG.Advance
        If e.AdvanceNext = True Then
            sprFG_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same column 0 to column 1 split, followed by an unconditional Tab.
    ''' </summary>
    Private Sub sprFG_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprFG.ComboCloseUp
        If (e.Column = 0) Then
            Dim Desc As String = Me.sprFG_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                Me.sprFG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                Me.sprFG_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Same split as the other grids, written without the Me qualifier.
    ''' </summary>
    Private Sub sprFF_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprFF.ComboCloseUp
        If e.Column = 0 Then
            Dim Desc As String = sprFF_Sheet1.Cells(e.Row, 0).Text
            If Desc.Contains("-") Then
                sprFF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Desc, "-", -1)(1))
            Else
                sprFF_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Grows sprPortuguese by one row on each forward advance past its last cell, as sprFG does.
    ''' </summary>
    Private Sub sprPortuguese_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPortuguese.Advance
        If e.AdvanceNext = True Then
            sprPortuguese_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Saves the schedule in three steps: grid totals into ScheduleAL, immovable assets into
    ''' SchALImmovable, and interests in firms (the AOP grid) into SchALAOP. Each table first loses
    ''' its existing rows for this assessee and year, and then gets a fresh row for each grid row up
    ''' to NonEmptyRowCount.
    ''' </summary>
    Private Sub btnScheduleAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScheduleAL.Click
        ' The assessee number is numeric and goes in as is. Single quotes in the year are doubled
        ' so the literal stays closed.
        StrSql = "delete from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        Connect.RunSql(StrSql)

        ' Runs after the delete, so it returns an empty table that only supplies the column layout
        ' for the new rows. The same StrSql is passed to UpdateDataSet later, so it must not be
        ' reassigned before that call.
        StrSql = "select * from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        Dim iRow As Integer
        Dim dr As DataRow
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim str As String = ""
        ' This is a string comparison, and it orders years correctly only because they share the
        ' "YYYY-YY" form. For example, "2018-19" >= "2017-18" is True and "2016-17" >= "2017-18"
        ' is False.
        If strAY >= "2017-18" Then
            ' The newer layout is read from row 1 up to the last non-empty row, and row 4 is
            ' skipped entirely. Rows below the last non-empty row are not saved.
            For iRow = 1 To sprSchAL17_Sheet1.NonEmptyRowCount - 1
                If iRow <> 4 Then
                    Select Case iRow
                        Case 1 : str = "Jewellery"
                        Case 2 : str = "Archeological Collection"
                        Case 3 : str = "Vehicle Yacht"
                        Case 5 : str = "Deposit In Bank"
                        Case 6 : str = "Share and Securities"
                        Case 7 : str = "Insurance Policies"
                        Case 8 : str = "Loan And Advance"
                        Case 9 : str = "Cash In Hand"
                    End Select
                    dr = dt.NewRow()
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY
                    dr("Discription") = str
                    ' Val turns a blank or non-numeric cell into 0. For example, "2500.50" gives
                    ' 2500.5, and "12abc" gives 12.
                    dr("AmountCost") = Val(sprSchAL17_Sheet1.Cells(iRow, 1).Value)
                    dt.Rows.Add(dr)
                End If
            Next
        Else
            ' The older layout is read from row 2. Rows that are not listed, such as 4, 5 and 14,
            ' are still saved, but with an empty description.
            For iRow = 2 To sprSchAL_Sheet1.NonEmptyRowCount - 1
                Select Case iRow
                    Case 2 : str = "Land"
                    Case 3 : str = "Building"
                    Case 6 : str = "Deposit In Bank"
                    Case 7 : str = "Share and Securities"
                    Case 8 : str = "Insurance Policies"
                    Case 9 : str = "Loan And Advance"
                    Case 10 : str = "Cash In Hand"
                    Case 11 : str = "Jewellery"
                    Case 12 : str = "Archeological Collection"
                    Case 13 : str = "Vehicle Yacht"
                    Case 15 : str = "Liability In Relation"
                    Case Else : str = ""
                End Select
                dr = dt.NewRow()
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY
                dr("Discription") = str
                dr("AmountCost") = Val(sprSchAL_Sheet1.Cells(iRow, 1).Value)
                dt.Rows.Add(dr)
            Next
        End If
        ' Every save appends one extra "Liability2017" row holding txtLiability17, whichever
        ' layout was used.
        dr = dt.NewRow()
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("AY") = strAY
        dr("Discription") = "Liability2017"
        dr("AmountCost") = Val(txtLiability17.Text)
        dt.Rows.Add(dr)
        ' Sends the rows added above to ScheduleAL through the select held in StrSql.
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from SchALImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        Connect.RunSql(StrSql)
        ' Both branches run the same parameterised SQL. The @-prefixed names work with both
        ' SqlClient and MySqlClient, and only the command and connection types differ.
        If blnIsMySql = False Then
            ' The connection is opened only if it is not already open, which avoids an error from
            ' opening it twice. It is left open afterwards.
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand
            ' Starts at row 0, so every row counts as data. Blank rows inside the count are still
            ' inserted with empty text and an amount of 0.
            For iRow = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
                StrSql = "insert into SchALImmovable (AssesseeNo,AY,Description,Flat,Building,Road,Area,Town,StateName,Country,PinCode,ImmAmount) values(@AssesseeNo,@AY,@Description,@Flat,@Building,@Road,@Area,@Town,@StateName,@Country,@PinCode,@ImmAmount)"
                cmd = New SqlCommand(StrSql, cnTPIT)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmd.Parameters.AddWithValue("@AY", strAY.ToString)
                cmd.Parameters.AddWithValue("@Description", sprImmovableAsset_Sheet1.Cells(iRow, 0).Text)
                cmd.Parameters.AddWithValue("@Flat", sprImmovableAsset_Sheet1.Cells(iRow, 1).Text)
                cmd.Parameters.AddWithValue("@Building", sprImmovableAsset_Sheet1.Cells(iRow, 2).Text)
                cmd.Parameters.AddWithValue("@Road", sprImmovableAsset_Sheet1.Cells(iRow, 3).Text)
                cmd.Parameters.AddWithValue("@Area", sprImmovableAsset_Sheet1.Cells(iRow, 4).Text)
                cmd.Parameters.AddWithValue("@Town", sprImmovableAsset_Sheet1.Cells(iRow, 5).Text)
                cmd.Parameters.AddWithValue("@StateName", sprImmovableAsset_Sheet1.Cells(iRow, 6).Text)
                cmd.Parameters.AddWithValue("@Country", sprImmovableAsset_Sheet1.Cells(iRow, 7).Text)
                cmd.Parameters.AddWithValue("@PinCode", sprImmovableAsset_Sheet1.Cells(iRow, 8).Text)
                ' The amount goes through Val, so a blank cell is stored as 0 rather than as text.
                cmd.Parameters.AddWithValue("@ImmAmount", Val(sprImmovableAsset_Sheet1.Cells(iRow, 9).Value))
                cmd.ExecuteNonQuery()
            Next
            ' This delete sits inside the provider branch, so it runs only after the immovable
            ' rows are inserted.
            StrSql = "Delete from SchALAOP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
            Connect.RunSql(StrSql)
            For iRow = 0 To sprAOPDetails_Sheet1.NonEmptyRowCount - 1
                StrSql = "insert into SchALAOP (AssesseeNo,AY,NameofFirm,PAN,Flat,Building,Road,Area,Town,StateName,Country,PinCode,AOPAmount) values(@AssesseeNo,@AY,@NameofFirm,@PAN,@Flat,@Building,@Road,@Area,@Town,@StateName,@Country,@PinCode,@AOPAmount)"
                ' The state is checked on every row because Connect.RunSql works separately from
                ' cnTPIT.
                If cnTPIT.State <> ConnectionState.Open Then
                    cnTPIT.Open()
                End If
                cmd = New SqlCommand(StrSql, cnTPIT)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmd.Parameters.AddWithValue("@AY", strAY.ToString)
                cmd.Parameters.AddWithValue("@NameofFirm", sprAOPDetails_Sheet1.Cells(iRow, 0).Text)
                cmd.Parameters.AddWithValue("@PAN", sprAOPDetails_Sheet1.Cells(iRow, 1).Text)
                cmd.Parameters.AddWithValue("@Flat", sprAOPDetails_Sheet1.Cells(iRow, 2).Text)
                cmd.Parameters.AddWithValue("@Building", sprAOPDetails_Sheet1.Cells(iRow, 3).Text)
                cmd.Parameters.AddWithValue("@Road", sprAOPDetails_Sheet1.Cells(iRow, 4).Text)
                cmd.Parameters.AddWithValue("@Area", sprAOPDetails_Sheet1.Cells(iRow, 5).Text)
                cmd.Parameters.AddWithValue("@Town", sprAOPDetails_Sheet1.Cells(iRow, 6).Text)
                cmd.Parameters.AddWithValue("@StateName", sprAOPDetails_Sheet1.Cells(iRow, 7).Text)
                cmd.Parameters.AddWithValue("@Country", sprAOPDetails_Sheet1.Cells(iRow, 8).Text)
                cmd.Parameters.AddWithValue("@PinCode", sprAOPDetails_Sheet1.Cells(iRow, 9).Text)
                cmd.Parameters.AddWithValue("@AOPAmount", Val(sprAOPDetails_Sheet1.Cells(iRow, 10).Value))
                cmd.ExecuteNonQuery()
            Next
            ' Reached only if no insert throws. Any exception escapes this handler.
            ShowMessage("Data Saved Successfully")
        Else
            ' The MySQL path repeats the SQL Server steps over cnTPITMysql.
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            Dim cmd As MySqlCommand
            ' The column mapping is the same as on the SQL Server path: columns 0 to 8 are text
            ' and column 9 is the amount.
            For iRow = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
                StrSql = "insert into SchALImmovable (AssesseeNo,AY,Description,Flat,Building,Road,Area,Town,StateName,Country,PinCode,ImmAmount) values(@AssesseeNo,@AY,@Description,@Flat,@Building,@Road,@Area,@Town,@StateName,@Country,@PinCode,@ImmAmount)"
                cmd = New MySqlCommand(StrSql, cnTPITMysql)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmd.Parameters.AddWithValue("@AY", strAY.ToString)
                cmd.Parameters.AddWithValue("@Description", sprImmovableAsset_Sheet1.Cells(iRow, 0).Text)
                cmd.Parameters.AddWithValue("@Flat", sprImmovableAsset_Sheet1.Cells(iRow, 1).Text)
                cmd.Parameters.AddWithValue("@Building", sprImmovableAsset_Sheet1.Cells(iRow, 2).Text)
                cmd.Parameters.AddWithValue("@Road", sprImmovableAsset_Sheet1.Cells(iRow, 3).Text)
                cmd.Parameters.AddWithValue("@Area", sprImmovableAsset_Sheet1.Cells(iRow, 4).Text)
                cmd.Parameters.AddWithValue("@Town", sprImmovableAsset_Sheet1.Cells(iRow, 5).Text)
                cmd.Parameters.AddWithValue("@StateName", sprImmovableAsset_Sheet1.Cells(iRow, 6).Text)
                cmd.Parameters.AddWithValue("@Country", sprImmovableAsset_Sheet1.Cells(iRow, 7).Text)
                cmd.Parameters.AddWithValue("@PinCode", sprImmovableAsset_Sheet1.Cells(iRow, 8).Text)
                cmd.Parameters.AddWithValue("@ImmAmount", Val(sprImmovableAsset_Sheet1.Cells(iRow, 9).Value))
                cmd.ExecuteNonQuery()
            Next
            ' Clears the AOP rows after the immovable inserts, as on the other path.
            StrSql = "Delete from SchALAOP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
            Connect.RunSql(StrSql)
            ' Columns 0 to 9 are text and column 10 is the amount. Each row is inserted as its own
            ' statement.
            For iRow = 0 To sprAOPDetails_Sheet1.NonEmptyRowCount - 1
                StrSql = "insert into SchALAOP (AssesseeNo,AY,NameofFirm,PAN,Flat,Building,Road,Area,Town,StateName,Country,PinCode,AOPAmount) values(@AssesseeNo,@AY,@NameofFirm,@PAN,@Flat,@Building,@Road,@Area,@Town,@StateName,@Country,@PinCode,@AOPAmount)"
                If cnTPITMysql.State <> ConnectionState.Open Then
                    cnTPITMysql.Open()
                End If
                cmd = New MySqlCommand(StrSql, cnTPITMysql)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmd.Parameters.AddWithValue("@AY", strAY.ToString)
                cmd.Parameters.AddWithValue("@NameofFirm", sprAOPDetails_Sheet1.Cells(iRow, 0).Text)
                cmd.Parameters.AddWithValue("@PAN", sprAOPDetails_Sheet1.Cells(iRow, 1).Text)
                cmd.Parameters.AddWithValue("@Flat", sprAOPDetails_Sheet1.Cells(iRow, 2).Text)
                cmd.Parameters.AddWithValue("@Building", sprAOPDetails_Sheet1.Cells(iRow, 3).Text)
                cmd.Parameters.AddWithValue("@Road", sprAOPDetails_Sheet1.Cells(iRow, 4).Text)
                cmd.Parameters.AddWithValue("@Area", sprAOPDetails_Sheet1.Cells(iRow, 5).Text)
                cmd.Parameters.AddWithValue("@Town", sprAOPDetails_Sheet1.Cells(iRow, 6).Text)
                cmd.Parameters.AddWithValue("@StateName", sprAOPDetails_Sheet1.Cells(iRow, 7).Text)
                cmd.Parameters.AddWithValue("@Country", sprAOPDetails_Sheet1.Cells(iRow, 8).Text)
                cmd.Parameters.AddWithValue("@PinCode", sprAOPDetails_Sheet1.Cells(iRow, 9).Text)
                cmd.Parameters.AddWithValue("@AOPAmount", Val(sprAOPDetails_Sheet1.Cells(iRow, 10).Value))
                cmd.ExecuteNonQuery()
            Next
            ' Shown only after both tables have been written without an exception.
            ShowMessage("Data Saved Successfully")
        End If
    End Sub
End Class
