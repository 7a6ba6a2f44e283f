' Handles edits and commands on the business-income grid of a tax form. The grid's columns are
' used as follows: column 0 is the row label, column 1 the nature of business, column 2 the
' accounts status, column 3 the deemed or audit section, column 4 the income amount and column 5 a
' detail button. Cell edits pass through the two ChangeDetailsAsPerNature variants, which set each
' row's button caption and check the section through DeemedSecApp; amount edits trigger
' CalculateBussIncome and partner recalculation. Rows map to database records by serial number
' (row index + 1): intBussSrNo is set on cell click, LoadBusinessDetailOfSelectedBusiness reads it
' for its summary queries, and DeleteRows_Buss uses the same mapping to clear each related table.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 4 (amount) triggers a full recalculation. Columns 1 and 2 (nature, status) choose the
    ''' detail button caption and reset column 3. Column 3 (section) is rechecked and then relabels
    ''' the button.
    ''' </summary>
    Private Sub ChangeDetailsAsPerNature(ByVal Row As Integer, ByVal Col As Integer)
        Select Case Col
            Case 4
                CalculateBussIncome(-1, -1)
            Case 1, 2
                ' While saved data is being loaded, nothing is rewritten, so stored column-3
                ' values and captions stay as loaded.
                If blnLoadFromSave Then Exit Sub
                Dim strBussDetailText As String
                Dim btncellRow As ButtonCellType
                Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                    ' Firm, AOP/BOI and LLP share income and goods carriage get column 3 cleared
                    ' and locked; their figures are entered through the detail button instead.
                    Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                        strBussDetailText = "Int. And Salary"
                        sprBusiness_Sheet1.Cells(Row, 3).Locked = True
                        sprBusiness_Sheet1.Cells(Row, 3).Text = ""
                    Case "Plying & Hiring of Goods Carriage"
                        strBussDetailText = "44AE Details"
                        sprBusiness_Sheet1.Cells(Row, 3).Locked = True
                        sprBusiness_Sheet1.Cells(Row, 3).Text = ""
                    ' LIC Agent leaves column 3's lock and text unchanged; only the caption
                    ' depends on whether books are Not-Maintained.
                    Case "LIC Agent"
                        If sprBusiness_Sheet1.Cells(Row, 2).Text = "Not-Maintained" Then
                            strBussDetailText = "Comm. Details"
                        Else
                            strBussDetailText = "Add/Less"
                        End If
                    Case Else
                        strBussDetailText = "Add/Less"
                        sprBusiness_Sheet1.Cells(Row, 3).Locked = False
                        ' Example: an Audited row whose first assessee record has ReturnFile92E
                        ' "True" gets "92E", otherwise "44AB". Any other status gets a blank
                        ' column 3.
                        If sprBusiness_Sheet1.Cells(Row, 2).Text = "Audited" Then
                            If dtAssessee.Rows(0).Item("ReturnFile92E").ToString = "True" Then
                                sprBusiness_Sheet1.Cells(Row, 3).Text = "92E"
                            Else
                                sprBusiness_Sheet1.Cells(Row, 3).Text = "44AB"
                            End If
                        Else
                            sprBusiness_Sheet1.Cells(Row, 3).Text = ""
                        End If
                End Select
                If strBussDetailText = "" Then strBussDetailText = "Details"
                ' A new cell type is built on each call, so setting this row's caption does not
                ' relabel other rows' buttons.
                btncellRow = New ButtonCellType
                btncellRow.Text = strBussDetailText
                btncellRow.ButtonColor = Color.Transparent
                sprBusiness_Sheet1.Cells(Row, 5).CellType = btncellRow
                ' After a nature or status change, any section still in column 3 is revalidated
                ' against the new combination.
                DeemedSecApp(Row)
            Case 3
                ' The new section is validated first. If it is rejected, column 3 is blanked and
                ' the checks below fall through to "Add/Less".
                DeemedSecApp(Row)
                Dim strBussDetailText As String
                Dim btncellRow As ButtonCellType
                If sprBusiness_Sheet1.Cells(Row, 3).Text = "44AD" Then
                    strBussDetailText = "44AD Details"
                ElseIf sprBusiness_Sheet1.Cells(Row, 3).Text = "44ADA" Then
                    ' AY strings share one "yyyy-yy" format, so string comparison orders them
                    ' correctly. The message only warns; the caption is still set to 44ADA.
                    If strAY >= "2021-22" And strAssesseeStatus = "HUF" Then ShowErrorMessage("From AY 2021-22 in case of HUF 44ADA not applicable.")
                    strBussDetailText = "44ADA Details"
                Else
                    strBussDetailText = "Add/Less"
                End If
                If strBussDetailText = "" Then strBussDetailText = "Details"
                btncellRow = New ButtonCellType
                btncellRow.Text = strBussDetailText
                btncellRow.ButtonColor = Color.Transparent
                sprBusiness_Sheet1.Cells(Row, 5).CellType = btncellRow
        End Select
    End Sub
    ''' <summary>
    ''' Skips empty and "NA" sections. Connect.DeemedSecApp judges the nature/status/section
    ''' combination, and on False column 3 is unlocked and cleared so the user can pick again.
    ''' Callers pass Integer rows, which are narrowed to Short here.
    ''' </summary>
    Private Sub DeemedSecApp(ByVal intRow As Short)
        If sprBusiness_Sheet1.Cells(intRow, 3).Text <> "" And sprBusiness_Sheet1.Cells(intRow, 3).Text <> "NA" Then
            If Connect.DeemedSecApp(sprBusiness_Sheet1.Cells(intRow, 1).Text, sprBusiness_Sheet1.Cells(intRow, 2).Text, sprBusiness_Sheet1.Cells(intRow, 3).Text) = False Then
                ShowMessage("Deemed Section not applicable for this Nature of Business.")
                sprBusiness_Sheet1.Cells(intRow, 3).Locked = False
                sprBusiness_Sheet1.Cells(intRow, 3).Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Variant that picks the caption from assessee status, accounts status and nature, without
    ''' touching column 3; it also sets the lock on column 4.
    ''' </summary>
    Private Sub ChangeDetailsAsPerNature2017(ByVal Row As Integer, ByVal Col As Integer)
        Dim strBussDetailText As String
        Select Case Col
            Case 1, 2
                If blnLoadFromSave Then Exit Sub
                Dim btncellRow As ButtonCellType
                ' Company statuses (any status ending in "Company") separate only share income
                ' from firm/AOP/LLP; everything else gets Add/Less.
                If strAssesseeStatus.EndsWith("Company") Then
                    Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                        Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                            strBussDetailText = "Int. And Salary"
                        Case Else
                            strBussDetailText = "Add/Less"
                    End Select
                Else
                    ' These statuses always get Add/Less whatever the nature or accounts status.
                    If strAssesseeStatus = "Limited Liability Firm" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                        strBussDetailText = "Add/Less"
                    Else
                        ' Only non-corporate, non-listed statuses reach the presumptive choice:
                        ' Audited rows never get 44AD/44ADA/44AE.
                        Select Case sprBusiness_Sheet1.Cells(Row, 2).Text
                            Case "Audited"
                                strBussDetailText = "Add/Less"
                                Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                                    Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                                        strBussDetailText = "Int. And Salary"
                                    Case Else
                                        strBussDetailText = "Add/Less"
                                End Select

                            Case "Maintained (Not-Audited)"
                                Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                                    Case "Retail Trading", "Wholesale Trading", "Retail & Wholesale Trading", "Manufacturing", "Manufacturing cum Trading", "Civil Construction (Contractor)", "Other Business (Specify)", "Specified Business"
                                        strBussDetailText = "44AD Details"
                                    Case "Plying & Hiring of Goods Carriage"
                                        strBussDetailText = "44AE Details"
                                    Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                                        strBussDetailText = "Int. And Salary"
                                    Case "Speculation Business"
                                        strBussDetailText = "Add/Less"
                                    Case Else
                                        ' The nature cell's Tag marks user-specified entries;
                                        ' "Other Profession (Specify)" gets 44ADA only from AY
                                        ' 2017-18.
                                        If sprBusiness_Sheet1.Cells(Row, 1).Tag = "Other Profession (Specify)" Then
                                            If strAY < "2017-18" Then
                                                strBussDetailText = "Add/Less"
                                            Else
                                                strBussDetailText = "44ADA Details"
                                            End If
                                        ElseIf sprBusiness_Sheet1.Cells(Row, 1).Tag = "Customise (No Deemed Sec.)" Then
                                            strBussDetailText = "Add/Less"
                                        Else
                                            ' BinarySearch needs lstProfessionList sorted; a
                                            ' non-negative index means found. Example: a listed
                                            ' profession with AY "2018-19" and NoDeemedSec44ADA
                                            ' not returning "1" gives "44ADA Details"; for AY
                                            ' "2016-17" it gives "Add/Less".
                                            If lstProfessionList.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) >= 0 Then
                                                If strAY >= "2017-18" And NoDeemedSec44ADA(sprBusiness_Sheet1.Cells(Row, 1).Text) <> "1" Then
                                                    strBussDetailText = "44ADA Details"
                                                Else
                                                    strBussDetailText = "Add/Less"
                                                End If
                                            ElseIf lstNoDeemedSec.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) >= 0 Then
                                                strBussDetailText = "Add/Less"
                                            Else
                                                strBussDetailText = "44AD Details"
                                            End If
                                        End If

                                End Select

                            ' Not-Maintained adds agents of government bonds to 44AD and LIC Agent
                            ' to commission details, and applies the same AY and NoDeemedSec44ADA
                            ' test to tagged Other Profession rows as to listed professions.
                            Case "Not-Maintained"
                                Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                                    Case "Retail Trading", "Wholesale Trading", "Retail & Wholesale Trading", "Manufacturing", "Manufacturing cum Trading", "Civil Construction (Contractor)", "Agents of Govt. Bonds & Securities", "Other Business (Specify)", "Specified Business"
                                        strBussDetailText = "44AD Details"
                                    Case "LIC Agent"
                                        strBussDetailText = "Comm. Details"
                                    Case "Plying & Hiring of Goods Carriage"
                                        strBussDetailText = "44AE Details"
                                    Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                                        strBussDetailText = "Int. And Salary"
                                    Case "Speculation Business"
                                        strBussDetailText = "Add/Less"
                                    Case Else
                                        ' Or does not short-circuit, so the list search runs even
                                        ' when the tag already matches.
                                        If sprBusiness_Sheet1.Cells(Row, 1).Tag = "Other Profession (Specify)" Or lstProfessionList.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) >= 0 Then
                                            If strAY >= "2017-18" And NoDeemedSec44ADA(sprBusiness_Sheet1.Cells(Row, 1).Text) <> "1" Then
                                                strBussDetailText = "44ADA Details"
                                            Else
                                                strBussDetailText = "Add/Less"
                                            End If
                                        ElseIf sprBusiness_Sheet1.Cells(Row, 1).Tag = "Customise (No Deemed Sec.)" Or lstNoDeemedSec.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) >= 0 Then
                                            strBussDetailText = "Add/Less"
                                        Else
                                            strBussDetailText = "44AD Details"
                                        End If
                                End Select
                        End Select
                    End If
                End If
                If strBussDetailText = "" Then strBussDetailText = "Details"
                btncellRow = New ButtonCellType
                btncellRow.Text = strBussDetailText
                btncellRow.ButtonColor = Color.Transparent
                sprBusiness_Sheet1.Cells(Row, 5).CellType = btncellRow
                ' Column 4 is locked only for share-income rows and unlocked for every other
                ' caption, including audited and company rows.
                If strBussDetailText = "Int. And Salary" Then
                    sprBusiness_Sheet1.Cells(Row, 4).Locked = True
                Else
                    sprBusiness_Sheet1.Cells(Row, 4).Locked = False
                End If
            Case 4
                CalculateBussIncome(-1, -1)
        End Select
    End Sub
    ''' <summary>
    ''' Amount edits (column 4) show the common Add/Less button when there is more than one
    ''' non-empty row or the first row is goods carriage, recompute each partner row while the
    ''' partner panel is visible, then recompute business income.
    ''' </summary>
    Private Sub sprBusiness_Change(sender As Object, e As ChangeEventArgs) Handles sprBusiness.Change
        If e.Column = 4 Then
            If sprBusiness_Sheet1.NonEmptyRowCount > 1 Or sprBusiness_Sheet1.Cells(0, 1).Text = "Plying & Hiring of Goods Carriage" Then
                btnCommonAddLess.Visible = True
            Else
                btnCommonAddLess.Visible = False
            End If
            If grbPartnerDetails.Visible Then
                For intRec As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
                    CalculatePartnerIncome(intRec)
                Next
            End If
            CalculateBussIncome(-1, -1)
        ElseIf e.Column = 2 Then
            ' Status edits replay the combo close-up handler with built event args, so a typed
            ' status gets the same processing as one picked from the list.
            sprBusiness_ComboCloseUp(sender, New EditorNotifyEventArgs(New SpreadView(sprBusiness), sprBusiness, e.Row, e.Column))
        End If
    End Sub
    Private Sub btnFinancialDesktop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinancialDesktop.Click
        Dim LicensedType As String = ""
        If LicenseType = License_Type.LIC_W_EFILING Then
            LicensedType = "P"
        Else
            LicensedType = "D"
        End If

        ' Starts the companion program from the application folder with four space-separated
        ' arguments: financial year, assessee number, "Fin" and "P" for LIC_W_EFILING or "D"
        ' otherwise.
        Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFinancialYear & " " & intAssesseeNo.ToString & " " & "Fin" & " " & LicensedType)

    End Sub

    ''' <summary>
    ''' Advancing past the last cell appends a blank row, unless the firm multi-business box is
    ''' checked, then restripes the sheet and scrolls so the last row is at the top of the viewport.
    ''' </summary>
    Private Sub sprBusiness_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBusiness.Advance
        If e.AdvanceNext Then
            If chkFirmMultiBuss.Checked = False Then
                sprBusiness_Sheet1.RowCount += 1
                SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
                activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
            End If
        End If
    End Sub

    Private Sub sprBusiness_CellClick(sender As Object, e As CellClickEventArgs) Handles sprBusiness.CellClick
        ' Stores the 1-based serial that the summary queries use, the same row+1 mapping used for
        ' deletion.
        intBussSrNo = e.Row + 1
    End Sub
    ''' <summary>
    ''' Fills column 1 of summary rows 1–7 for the chosen row. The grid cells come from SelectedRow,
    ''' but the queries use intBussSrNo, so both must point to the same business.
    ''' </summary>
    Public Sub LoadBusinessDetailOfSelectedBusiness(ByVal SelectedRow As Integer)
        If SelectedRow = -1 Then Exit Sub
        sprBusinessSummry_Sheet1.ClearRange(1, 1, sprBusinessSummry_Sheet1.RowCount, sprBusiness_Sheet1.ColumnCount, True)
        grbBusinessSummry.Text = "Business Details For : " & sprBusiness_Sheet1.Cells(SelectedRow, 0).Text
        sprBusinessSummry_Sheet1.Cells(1, 1).Text = sprBusiness_Sheet1.Cells(SelectedRow, 0).Text
        If sprBusiness_Sheet1.Cells(SelectedRow, 2).Text = "Audited" Then
            ' Example: an Audited row with column 3 "44AB" shows "Audited u/s 44AB".
            sprBusinessSummry_Sheet1.Cells(2, 1).Text = sprBusiness_Sheet1.Cells(SelectedRow, 2).Text & " u/s " & sprBusiness_Sheet1.Cells(SelectedRow, 3).Text
        Else
            sprBusinessSummry_Sheet1.Cells(2, 1).Text = sprBusiness_Sheet1.Cells(SelectedRow, 2).Text
        End If
        sprBusinessSummry_Sheet1.Cells(3, 1).Text = sprBusiness_Sheet1.Cells(SelectedRow, 4).Text
        StrSql = "SELECT AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & MySqlHelper.EscapeString(strAY) & "' And BussSrNo = " & intBussSrNo.ToString & " AND AddLessDesc = 'Depreciation debited to P & L A/c'"
        ' Val reads only leading numeric text, so an empty or non-numeric query result becomes 0.
        sprBusinessSummry_Sheet1.Cells(4, 1).Value = Val(GetSqlvalue(StrSql, Nothing).ToString)

        StrSql = "SELECT Sum(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & MySqlHelper.EscapeString(strAY) & "' And BussSrNo = " & intBussSrNo.ToString & " AND AddLessType = 'Add'"
        ' Additions exclude the depreciation in row 4 so it isn't counted twice: 50,000 of adds
        ' including 20,000 depreciation shows 30,000.
        sprBusinessSummry_Sheet1.Cells(5, 1).Value = Val(GetSqlvalue(StrSql, Nothing).ToString) - Val(sprBusinessSummry_Sheet1.Cells(4, 1).Value)

        StrSql = "SELECT AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & MySqlHelper.EscapeString(strAY) & "' And BussSrNo = " & intBussSrNo.ToString & " AND AddLessDesc = 'Depreciation allowable as per Income Tax act'"
        sprBusinessSummry_Sheet1.Cells(6, 1).Value = Val(GetSqlvalue(StrSql, Nothing).ToString)

        StrSql = "SELECT Sum(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & MySqlHelper.EscapeString(strAY) & "' And BussSrNo = " & intBussSrNo.ToString & " AND AddLessType = 'Less'"
        ' Deductions likewise exclude the allowable depreciation in row 6: 35,000 less including
        ' 15,000 shows 20,000.
        sprBusinessSummry_Sheet1.Cells(7, 1).Value = Val(GetSqlvalue(StrSql, Nothing).ToString) - Val(sprBusinessSummry_Sheet1.Cells(6, 1).Value)

    End Sub
    Private Sub sprBusiness_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles sprBusiness.KeyPress
        ' Chr(24) is Ctrl+X; it deletes the active row and its records with no confirmation,
        ' unlike the menu path.
        If e.KeyChar = Chr(24) Then DeleteRows_Buss(sprBusiness_Sheet1.ActiveRowIndex)
    End Sub

    Private Sub btnMAT_Click(sender As Object, e As EventArgs) Handles btnMAT.Click
        ' BringToFront raises the form if it was already open behind this one.
        frmMAT.Show()
        frmMAT.BringToFront()
    End Sub

    Private Sub sprFirmSalInt_Change(sender As Object, e As ChangeEventArgs) Handles sprFirmSalInt.Change
        CalculateBussIncome(-1, -1)
    End Sub

    ''' <summary>
    ''' Recalculates on every keystroke in the salary/interest grid, not only on committed changes,
    ''' and refreshes partner rows while that panel is visible.
    ''' </summary>
    Private Sub sprFirmSalInt_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprFirmSalInt.EditChange
        CalculateBussIncome(-1, -1)
        If grbPartnerDetails.Visible Then
            For intRec As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
                CalculatePartnerIncome(intRec)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Context-menu delete, routed by the focused grid's name.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        blnDeleteRow = False
        Select Case ActiveControl.Name
            Case "sprBusiness"
                If Not IsNothing(sprBusiness_Sheet1.Cells(sprBusiness_Sheet1.ActiveRowIndex, 4).Text) Then
                    ShowMessage("Dear User,Before deleting the selected row,please delete the respective amount from the Details.")
                    ' Before asking for confirmation, opens the row's detail entry (column 5) so
                    ' the user can remove its amounts first.
                    BusinessSpreadChange(sprBusiness_Sheet1.ActiveRowIndex, 5)
                End If
                If ShowDialogMSG("Are you sure want to delete the selected row?") = Windows.Forms.DialogResult.Yes Then
                    DeleteRows_Buss(sprBusiness_Sheet1.ActiveRowIndex)
                End If
            Case "sprFirmSalInt"
                ' Salary/interest rows are deleted by 1-based serial from BussFirmSalInt only.
                DeleteAndSetNewBussSrNo("BussFirmSalInt", sprFirmSalInt_Sheet1.ActiveRowIndex + 1)
            Case "sprPartnersDetails"
                ' The partner's database ID is taken from the Tag on column 0; Val turns a missing
                ' tag into 0. The grid row is then removed and partner income recomputed.
                StrSql = "Delete FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "' AND PartnerID=" & Val(sprPartnersDetails_Sheet1.Cells(sprPartnersDetails_Sheet1.ActiveRowIndex, 0).Tag).ToString & ""
                RunSql(StrSql)
                DeleteRows(activeSpread)
                CalculatePartnerIncome(0)
        End Select
    End Sub
    ''' <summary>
    ''' Deletes every related table's records for serial Row+1 before removing the grid row, so no
    ''' child record remains for a business that is no longer shown.
    ''' </summary>
    Private Sub DeleteRows_Buss(ByVal Row As Integer)
        DeleteAndSetNewBussSrNo("DeductionSec35", Row + 1)
        DeleteAndSetNewBussSrNo("BussAdjDetails", Row + 1)
        DeleteAndSetNewBussSrNo("BussAddLess", Row + 1)
        DeleteAndSetNewBussSrNo("BookAccountDetails", Row + 1)
        DeleteAndSetNewBussSrNo("BussLICAgent", Row + 1)
        DeleteAndSetNewBussSrNo("BussIncomeFromFirm", Row + 1)
        DeleteAndSetNewBussSrNo("BussGoodsCarriage", Row + 1)
        DeleteAndSetNewBussSrNo("BussFirmSalInt", Row + 1)
        DeleteAndSetNewBussSrNo("BusinessProfessionDetails", Row + 1)
        DeleteAndSetNewBussSrNo("BussPartner", Row + 1)
        sprBusiness_Sheet1.RemoveRows(Row, 1)

    End Sub
End Class
