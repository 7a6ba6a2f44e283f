' Drives one part of a multi-tab data-entry form: tab-specific grid sizing, schedule detail
' popups, trustee lookups and running totals. Several grids add a row when the user advances past
' the last cell, and they share one right-click menu; each grid's MouseDown records itself in
' activeSpread. One popup (grbER with sprERDetails) serves five schedules: a button sets
' strSchName, ScheduleDetail loads that schedule's AOPTrustSchDesc rows for intAssesseeNo and
' strAY, and btnDescOk_Click replaces those rows and writes the total to the field for strSchName.
' strSchName must therefore stay unchanged between opening the popup and pressing OK. The Schedule
' K trustee grids pick names from AssesseeInfo, and FillTrusteeDtls fills in the address by PAN
' from either SQL Server or MySQL.
Partial Public Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only tab indexes 0, 2, 3 and 5 do work; each widens its grids to the container width minus
    ''' 50. Index 3 also rebuilds the trustee list from the database on every click, so newly added
    ''' assessees appear without reopening the form.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case TabControl1.SelectedIndex
            Case 0
                sprRegApprUnderITADtls.Width = pnlOtherDetails.Width - 50
            Case 2
                txtCorpusFund.Focus()
                sprPartB.Width = pnlInvestment.Width - 50
                sprPartC.Width = pnlInvestment.Width - 50
                sprPartD.Width = pnlInvestment.Width - 50
            Case 3
                sprSchK_PointA.Width = TabPage7.Width - 50
                sprSchK_PointB.Width = TabPage7.Width - 50
                sprSchK_PointC.Width = TabPage7.Width - 50
                sprSchK_PointD.Width = TabPage7.Width - 50
                ' One ComboBoxCellType instance is assigned to column 0 of all four Schedule K
                ' sheets, so all four show the same list.
                Dim c = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                ' The group chosen on frmAssesseeIndex filters the list; "All" lists every
                ' assessee. Single quotes are doubled so a group name containing one stays inside
                ' the SQL literal.
                If frmAssesseeIndex.cboGroup.Text = "All" Then
                    StrSql = "Select AssesseeName,PAN from AssesseeInfo order by AssesseeName"
                Else
                    StrSql = "Select AssesseeName,PAN from AssesseeInfo where Assessee_Group='" & Replace(frmAssesseeIndex.cboGroup.Text, "'", "''") & "' order by AssesseeName"
                End If
                Dim dt = GetTable(StrSql)
                ' The array upper bound is Rows.Count - 1, so a query with no rows gives Dim
                ' arName(-1), an empty array, and the combo has no items.
                Dim arName(dt.Rows.Count - 1) As String
                Dim int As Short
                For int = 0 To dt.Rows.Count - 1
                    ' Each item has the form "Name | PAN". FillTrusteeDtls splits on "|" to get
                    ' both parts back, so this format and that split must change together.
                    arName(int) = dt.Rows(int).Item("AssesseeName").ToString & " | " & dt.Rows(int).Item("PAN").ToString
                Next
                c.Items = arName
                c.ListOffset = 0
                c.ListWidth = 0
                c.MaxDrop = 10
                ' Editable lets the user type text that is not in the list. Such text may lack the
                ' "|" separator.
                c.Editable = True
                sprSchK_PointA_Sheet1.Columns(0).CellType = c
                sprSchK_PointB_Sheet1.Columns(0).CellType = c
                sprSchK_PointC_Sheet1.Columns(0).CellType = c
                sprSchK_PointD_Sheet1.Columns(0).CellType = c
            Case 5
                sprSchduleIE3.Width = TabPage5.Width - 50
                sprSchduleIE4.Width = TabPage5.Width - 50
        End Select
    End Sub

    Private Sub btnScheduleIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Setting SelectedIndex in code does not raise the tab control's Click event, so the Case
        ' 5 resizing in TabControl1_Click does not run from this button.
        TabControl1.SelectedIndex = 5
    End Sub

    ''' <summary>
    ''' Adds one row when the user advances forward past the end of the sheet, so the grid grows as
    ''' entries are typed.
    ''' </summary>
    Private Sub sprSchduleIE3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchduleIE3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchduleIE4_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchduleIE4_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' A right-click shows the shared menu at the click point inside this grid, and any other
    ''' button hides it. activeSpread is set for every button so the menu's actions target the grid
    ''' clicked last.
    ''' </summary>
    Private Sub sprSchduleIE3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchduleIE3, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchduleIE3
    End Sub

    ''' <summary>
    ''' Same pattern as sprSchduleIE3_MouseDown, for the second income/expense grid.
    ''' </summary>
    Private Sub sprSchduleIE4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchduleIE4, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchduleIE4
    End Sub



    Private Sub btnAIClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The TextChanged handler is called directly with Nothing for both arguments, so it must
        ' not depend on sender or e.
        txtSchAIRec_TextChanged(Nothing, Nothing)
        grbAI.Visible = False
    End Sub

    Private Sub btnER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pnlER.Visible = True
        pnlER.Location = New Point(16, 4)
        pnlER.Size = New Point(970, 660)
        pnlER.BringToFront()
    End Sub


    Private Sub btnERClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reads cell (41, 1) of sprER20 as the amount applied. Val turns a blank or non-numeric
        ' cell into 0. Rows 15 and 40 of that column are filled from the detail popup in
        ' btnDescOk_Click.
        txtAmtApplied.Text = Val(sprER20_Sheet1.Cells(41, 1).Value)
        pnlER.Visible = False
    End Sub

    Private Sub btnEC_CapitalExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' strSchName decides which AOPTrustSchDesc rows ScheduleDetail loads and which field
        ' btnDescOk_Click fills with the total.
        strSchName = "SchEC"
        grbER.Visible = True
        ScheduleDetail()
    End Sub

    Private Sub sprERDetails_PointA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ' The menu is placed using sprSchK_PointA coordinates, while activeSpread is set to
            ' sprERDetails, which the menu actions act on.
            ContextMenuStrip1.Show(sprSchK_PointA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprERDetails
    End Sub
    Private Sub sprERDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprERDetails_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Saves the popup by deleting every stored row for this assessee, year and schedule and
    ''' re-inserting the grid rows. The saved set therefore always replaces the previous one, and an
    ''' empty grid removes it entirely.
    ''' </summary>
    Private Sub btnDescOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dblTotTrustAmt As Double
        StrSql = "delete from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SchName='" & strSchName & "'"
        RunSql(StrSql)
        ' This select runs after the delete, so it returns an empty table with the right columns.
        ' The new rows are built on that table, and the same SQL is passed to UpdateDataSet.
        StrSql = "select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and SchName='" & strSchName & "'"
        Dim dt = GetTable(StrSql)
        Dim dr As DataRow
        Dim int As Short
        ' Walks rows 0 to NonEmptyRowCount - 1. For example, two entries of 500 and 250 store two
        ' records, and dblTotTrustAmt becomes 750. Val counts a blank amount as 0.
        For int = 0 To sprERDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            dr.Item("SchName") = strSchName
            dr.Item("Discription") = sprERDetails_Sheet1.Cells(int, 0).Text
            dr.Item("TrustAmount") = Val(sprERDetails_Sheet1.Cells(int, 1).Value)
            dblTotTrustAmt += Val(sprERDetails_Sheet1.Cells(int, 1).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        ' The total goes to the field that belongs to the active schedule. An unrecognized
        ' strSchName still saves the rows but updates no field.
        Select Case strSchName
            Case "SchEC"
                txtECOtherCapitalExp.Text = dblTotTrustAmt
            Case "SchECOth"
                txtECTotOthInc.Text = dblTotTrustAmt
                ' This call must follow the assignment above, because the recalculation subtracts
                ' txtECTotOthInc.
                txtECTotofOthCapExp_TextChanged(Nothing, Nothing)
            Case "SchAI"
                txtSchAIOtherInc.Text = dblTotTrustAmt
                txtPreYrAggrIncome.Text = Val(txtSchAITot.Text)
            Case "SchER"
                ' Rows 15 and 40 match the rows whose buttons open this popup in
                ' sprER20_ButtonClicked.
                sprER20_Sheet1.Cells(15, 1).Text = dblTotTrustAmt
            Case "SchEROth"
                sprER20_Sheet1.Cells(40, 1).Text = dblTotTrustAmt
        End Select
        grbER.Visible = False
    End Sub

    Private Sub btnSchAI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strSchName = "SchAI"
        grbER.Visible = True
        ScheduleDetail()

    End Sub

    Private Sub btnEC19Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grbEC19.Visible = False
        ' Copies the capital-account total kept by txtECTotofOthCapExp_TextChanged. Val gives 0
        ' when that box is blank.
        txtAmtApplied111A.Text = Val(txtTotAmtAppDrngYrCapAcc.Text)
    End Sub


    ''' <summary>
    ''' Loads the popup grid for the current strSchName. Setting RowCount to 0 first clears the
    ''' previous schedule's entries. On the first pass RowCount is 2 and int is 0, and each pass
    ''' raises RowCount by one, so the check is always true. Three saved rows therefore give five
    ''' grid rows: rows 0-2 filled and two blank rows for new entries.
    ''' </summary>
    Private Sub ScheduleDetail()
        Dim int As Short
        grbER.BringToFront()
        grbER.Location = New Point(218, 210)
        grbER.Size = New Point(745, 300)
        sprERDetails_Sheet1.RowCount = 0
        sprERDetails_Sheet1.RowCount = 2
        ' Only Discription and TrustAmount are placed in the grid.
        StrSql = "select Discription,TrustAmount,OthAmountEY from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and SchName='" & strSchName & "'"
        Dim dt = GetTable(StrSql)
        For int = 0 To dt.Rows.Count - 1
            If sprERDetails_Sheet1.RowCount >= int Then
                sprERDetails_Sheet1.RowCount += 1
            End If
            sprERDetails_Sheet1.Cells(int, 0).Text = dt.Rows(int).Item("Discription").ToString
            sprERDetails_Sheet1.Cells(int, 1).Text = dt.Rows(int).Item("TrustAmount").ToString
        Next
    End Sub

    ''' <summary>
    ''' Only the buttons in rows 15 and 40 open the popup, as SchER and SchEROth respectively.
    ''' Buttons in any other row are ignored.
    ''' </summary>
    Private Sub sprER20_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        If e.Row = 15 Then
            strSchName = "SchER"
            grbER.Visible = True
            grbER.BringToFront()

            ScheduleDetail()
        ElseIf e.Row = 40 Then
            strSchName = "SchEROth"
            grbER.Visible = True
            grbER.BringToFront()
            ScheduleDetail()
        End If
    End Sub

    Private Sub btnEC_OthInc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strSchName = "SchECOth"
        grbER.Visible = True
        ScheduleDetail()
    End Sub

    Private Sub txtECTotofOthCapExp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Capital-account amount = other capital expenditure minus the four deductions. For
        ' example, 10000 - 2000 - 1000 - 3000 - 500 = 3500. Blank boxes count as 0, and the result
        ' can be negative.
        txtTotAmtAppDrngYrCapAcc.Text = Val(txtECTotofOthCapExp.Text) - Val(txtECIncDeemdPrcdngYr.Text) - Val(txtECEarlierYrIncUpto15Per.Text) - Val(txtECBorrowedFund.Text) - Val(txtECTotOthInc.Text)
    End Sub

    ''' <summary>
    ''' When column 0 closes with a non-blank choice, the trustee details are filled in and the
    ''' cursor moves to column 1. When a combo in any other column closes, a Tab is sent to move to
    ''' the next cell.
    ''' </summary>
    Private Sub sprSchK_PointA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        Select Case e.Column
            Case 0
                If sprSchK_PointA_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                FillTrusteeDtls(e.Row, sprSchK_PointA_Sheet1)
                sprSchK_PointA_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select

    End Sub
    ''' <summary>
    ''' Same behavior as the Point A handler, for the Point B sheet.
    ''' </summary>
    Private Sub sprSchK_PointB_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        Select Case e.Column
            Case 0
                If sprSchK_PointB_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                FillTrusteeDtls(e.Row, sprSchK_PointB_Sheet1)
                sprSchK_PointB_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select

    End Sub
    ''' <summary>
    ''' Same behavior as the Point A handler, for the Point C sheet.
    ''' </summary>
    Private Sub sprSchK_Pointc_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        Select Case e.Column
            Case 0
                If sprSchK_PointC_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                FillTrusteeDtls(e.Row, sprSchK_PointC_Sheet1)
                sprSchK_PointC_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select

    End Sub
    ''' <summary>
    ''' Same behavior as the Point A handler, for the Point D sheet.
    ''' </summary>
    Private Sub sprSchK_PointD_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        Select Case e.Column
            Case 0
                If sprSchK_PointD_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                FillTrusteeDtls(e.Row, sprSchK_PointD_Sheet1)
                sprSchK_PointD_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select

    End Sub

    ''' <summary>
    ''' Looks up the PAN chosen in column 0 and fills that row. Column 0 is reduced to the name
    ''' alone, and columns 3 to 10 receive the address parts, state, pin, PAN and AadharNo; columns
    ''' 1 and 2 are left as they are. If no record matches, the row is unchanged and column 0 keeps
    ''' the combined "Name | PAN" text.
    ''' </summary>
    Private Sub FillTrusteeDtls(ByVal intRow As Integer, ByRef sprSheet As FarPoint.Win.Spread.SheetView)

        Dim strName, strPAN As String
        Dim pan = sprSheet.Cells(intRow, 0).Text()
        ' Without a "|" separator, strName and strPAN stay Nothing. The If(strPAN, "") below turns
        ' Nothing into an empty string for the parameter.
        If pan.Contains("|") Then
            strName = Trim(Split(pan, "|")(0))
            strPAN = Trim(Split(pan, "|")(1))
        End If
        ' Both branches run the same query with the same column mapping and differ only in
        ' connection and command types. Any change to the mapping must be made in both.
        If blnIsMySql = False Then
            StrSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,AadharNo FROM AssesseeInfo WHERE PAN=@PAN"
            ' The shared connection is opened only if needed and is left open afterwards.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@PAN", If(strPAN, ""))
            Dim dr = cmd.ExecuteReader
            ' Only the first matching record is used, even if the PAN appears more than once.
            If dr.HasRows = True Then
                dr.Read()
                sprSheet.Cells(intRow, 0).Text = strName
                sprSheet.Cells(intRow, 3).Text = Trim(dr.Item("PAFlat").ToString)
                sprSheet.Cells(intRow, 4).Text = Trim(dr.Item("PAPremises").ToString & " " & dr.Item("PARoad").ToString)
                sprSheet.Cells(intRow, 5).Text = Trim(dr.Item("PAArea").ToString)
                sprSheet.Cells(intRow, 6).Text = Trim(dr.Item("PATown").ToString & " " & dr.Item("PADistrict").ToString)
                sprSheet.Cells(intRow, 7).Text = dr.Item("PAState").ToString
                sprSheet.Cells(intRow, 8).Text = dr.Item("PAPin").ToString
                sprSheet.Cells(intRow, 9).Text = strPAN
                sprSheet.Cells(intRow, 10).Text = dr.Item("AadharNo").ToString
            End If
            ' The reader is closed so the shared connection can run later commands.
            dr.Close()
        Else
            StrSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,AadharNo FROM AssesseeInfo WHERE PAN=@PAN"
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@PAN", If(strPAN, ""))
            Dim dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                dr.Read()
                sprSheet.Cells(intRow, 0).Text = strName
                sprSheet.Cells(intRow, 3).Text = Trim(dr.Item("PAFlat").ToString)
                sprSheet.Cells(intRow, 4).Text = Trim(dr.Item("PAPremises").ToString & " " & dr.Item("PARoad").ToString)
                sprSheet.Cells(intRow, 5).Text = Trim(dr.Item("PAArea").ToString)
                sprSheet.Cells(intRow, 6).Text = Trim(dr.Item("PATown").ToString & " " & dr.Item("PADistrict").ToString)
                sprSheet.Cells(intRow, 7).Text = dr.Item("PAState").ToString
                sprSheet.Cells(intRow, 8).Text = dr.Item("PAPin").ToString
                sprSheet.Cells(intRow, 9).Text = strPAN
                sprSheet.Cells(intRow, 10).Text = dr.Item("AadharNo").ToString
            End If
            dr.Close()
        End If
    End Sub

    Private Sub btnSchIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Loads the schedule data from the previous assessment year, strPrevAY.
        LoadIE(strPrevAY)
    End Sub

    ''' <summary>
    ''' Recomputes the whole total on every change: cell (12, 1) of spr115TD is reset to 0, then
    ''' column 4 of each detail row is added to it. For example, 1000 and 2500 give 3500, and blank
    ''' cells count as 0.
    ''' </summary>
    Private Sub spr115TDDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        spr115TD_Sheet1.Cells(12, 1).Value = 0
        Dim int As Short
        For int = 0 To spr115TDDetails_Sheet1.NonEmptyRowCount - 1
            spr115TD_Sheet1.Cells(12, 1).Value = Val(spr115TD_Sheet1.Cells(12, 1).Value) + Val(spr115TDDetails_Sheet1.Cells(int, 4).Value)
        Next
    End Sub

    Private Sub spr115TDDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ' The menu is placed using sprPartA coordinates, while activeSpread is set to
            ' spr115TDDetails.
            ContextMenuStrip1.Show(sprPartA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = spr115TDDetails
    End Sub

    ''' <summary>
    ''' Same menu pattern as spr115TDDetails_MouseDown, with sprOtherDetails1 as activeSpread.
    ''' </summary>
    Private Sub sprOtherDetails1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprOtherDetails1
    End Sub

    ''' <summary>
    ''' Same menu pattern, with sprProjectDetails as activeSpread.
    ''' </summary>
    Private Sub sprProjectDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprProjectDetails
    End Sub

    ''' <summary>
    ''' Same menu pattern, with sprRegApprUnderOthITADtls as activeSpread.
    ''' </summary>
    Private Sub sprRegApprUnderOthITADtls_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprRegApprUnderOthITADtls
    End Sub

    ''' <summary>
    ''' Same menu pattern, with sprRegApprUnderITADtls as activeSpread.
    ''' </summary>
    Private Sub sprRegApprUnderITADtls_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprRegApprUnderITADtls
    End Sub

    ''' <summary>
    ''' Same menu pattern, with sprIncUS10 as activeSpread.
    ''' </summary>
    Private Sub sprIncUS10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprIncUS10
    End Sub

    Private Sub btnCopyTrusteeDtls_Click(sender As Object, e As EventArgs)
        LoadTrusteeDtls(strPrevAY)
        ' The success message is shown every time LoadTrusteeDtls returns, whatever it found to
        ' copy.
        ShowMessage("Data Copied Successfully from AY " & strPrevAY)
    End Sub


End Class
