' Picks the details button each business row shows, from the assessee status, the books status and
' the business nature. It recomputes income when amounts change and fills a per-business summary
' from stored add/less entries. It also deletes a business row together with its rows in related
' tables and renumbers the serials after it. The form-level values intAssesseeNo, strAY,
' intBussSrNo and StrSql are shared by the grid handlers and the database helpers. Grid row N
' always maps to stored serial N+1, and the delete path keeps that mapping in step on both sides.
Imports System.Data.SqlClient

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 1 (nature) or column 2 (books status) sets the label of the button in column 5 and
    ''' whether column 4 is locked. Column 4 only triggers a recalculation. The label logic is
    ''' skipped while blnLoadFromSave is set, so loading saved data leaves existing buttons
    ''' untouched.
    ''' </summary>
    Private Sub ChangeDetailsAsPerNature2017(ByVal Row As Integer, ByVal Col As Integer)
        Dim strDetails As String
        Select Case Col
            Case 1, 2
                'Add or less Or 44AD Details
                If Not blnLoadFromSave Then
                    ' Any status ending in "Company" is decided by nature alone, and column 2 is
                    ' ignored.
                    If strAssesseeStatus.EndsWith("Company") Then
                        Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                            Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                                strDetails = "Int. And Salary"
                            Case Else
                                strDetails = "Add/Less"
                        End Select
                    ElseIf strAssesseeStatus = "Limited Liability Firm" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                        ' These listed statuses always get "Add/Less", whatever the nature or
                        ' books status.
                        strDetails = "Add/Less"
                    Else
                        ' All remaining statuses branch first on the books status in column 2 and
                        ' then on the nature in column 1.
                        Select Case sprBusiness_Sheet1.Cells(Row, 2).Text
                            Case "Audited"
                                ' This value is overwritten straight away by the inner Select, so
                                ' audited rows end up the same as the Company branch.
                                strDetails = "Add/Less"

                                Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                                    Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                                        strDetails = "Int. And Salary"
                                    Case Else
                                        strDetails = "Add/Less"
                                End Select

                            Case "Maintained (Not-Audited)"
                                '2020-02-24 Change
                                Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                                    ' Fixed trading, manufacturing and construction natures map to
                                    ' "44AD Details" when books are maintained but not audited.
                                    Case "Retail Trading", "Wholesale Trading", "Retail & Wholesale Trading", _
                                    "Manufacturing", "Manufacturing cum Trading", "Civil Construction (Contractor)", _
                                    "Other Business (Specify)", _
                                    "Specified Business"
                                        strDetails = "44AD Details"
                                    Case "Plying & Hiring of Goods Carriage"
                                        strDetails = "44AE Details"
                                    Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                                        strDetails = "Int. And Salary"
                                    Case "Speculation Business"
                                        strDetails = "Add/Less"
                                    Case Else
                                        ' Custom natures are recognised by the cell Tag, not its
                                        ' Text, so a user-typed nature still routes correctly.
                                        If sprBusiness_Sheet1.Cells(Row, 1).Tag = "Other Profession (Specify)" Then
                                            ' The years are compared as strings, which works
                                            ' because both have the same "YYYY-YY" shape. For
                                            ' example, "2018-19" >= "2017-18" is True because the
                                            ' first differing character is '8' against '7'.
                                            If strAY >= "2017-18" Then
                                                strDetails = "44ADA Details"
                                            Else
                                                strDetails = "Add/Less"
                                            End If
                                        ElseIf sprBusiness_Sheet1.Cells(Row, 1).Tag = "Customise (No Deemed Sec.)" Then
                                            strDetails = "Add/Less"
                                        ElseIf lstProfessionList.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) >= 0 Then
                                            ' Because And does not short-circuit, NoDeemedSec44ADA
                                            ' is called even for years before "2017-18". A result
                                            ' of "1" sends the profession to "Add/Less".
                                            If strAY >= "2017-18" And NoDeemedSec44ADA(sprBusiness_Sheet1.Cells(Row, 1).Text) <> "1" Then
                                                strDetails = "44ADA Details"
                                            Else
                                                strDetails = "Add/Less"
                                            End If
                                        ElseIf lstNoDeemedSec.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) >= 0 Then
                                            strDetails = "Add/Less"
                                        Else
                                            ' Any nature not matched above falls back to "44AD
                                            ' Details".
                                            strDetails = "44AD Details"
                                        End If
                                End Select
                            ' This branch adds "Agents of Govt. Bonds & Securities" to the 44AD
                            ' natures and gives "LIC Agent" its own commission button. The "Other
                            ' Profession (Specify)" tag is also subject to the NoDeemedSec44ADA
                            ' check here, unlike in the Maintained branch.
                            Case "Not-Maintained"
                                '2021-03-26 Change
                                Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                                    Case "Retail Trading", "Wholesale Trading", "Retail & Wholesale Trading", _
                                    "Manufacturing", "Manufacturing cum Trading", "Civil Construction (Contractor)", _
                                    "Agents of Govt. Bonds & Securities", _
                                    "Other Business (Specify)", _
                                    "Specified Business"
                                        strDetails = "44AD Details"
                                    Case "LIC Agent"
                                        strDetails = "Comm. Details"
                                    Case "Plying & Hiring of Goods Carriage"
                                        strDetails = "44AE Details"
                                    Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                                        strDetails = "Int. And Salary"
                                    Case "Speculation Business"
                                        strDetails = "Add/Less"
                                    Case Else
                                        ' The Tag test and the profession list lookup are merged
                                        ' with Or, so both paths share the year and
                                        ' NoDeemedSec44ADA test that follows.
                                        If sprBusiness_Sheet1.Cells(Row, 1).Tag = "Other Profession (Specify)" _
                                            Or lstProfessionList.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) >= 0 Then
                                            If strAY >= "2017-18" And NoDeemedSec44ADA(sprBusiness_Sheet1.Cells(Row, 1).Text) <> "1" Then
                                                strDetails = "44ADA Details"
                                            Else
                                                strDetails = "Add/Less"
                                            End If
                                        ElseIf sprBusiness_Sheet1.Cells(Row, 1).Tag = "Customise (No Deemed Sec.)" _
                                            Or lstNoDeemedSec.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) >= 0 Then
                                            strDetails = "Add/Less"
                                        Else
                                            strDetails = "44AD Details"
                                        End If
                                End Select
                        End Select
                    End If


                    ' strDetails is still Nothing when column 2 holds none of the three known
                    ' books statuses. In Visual Basic, Nothing = "" is True, so the button then
                    ' reads "Details".
                    If strDetails = "" Then strDetails = "Details"
                    ' A new button cell type is built on every call and replaces column 5's cell
                    ' type, so the label always matches the latest choice.
                    Dim BtnDetailsCel As New FarPoint.Win.Spread.CellType.ButtonCellType
                    BtnDetailsCel.Text = strDetails
                    BtnDetailsCel.ButtonColor = Color.Transparent
                    sprBusiness_Sheet1.Cells(Row, 5).CellType = BtnDetailsCel
                    ' Only "Int. And Salary" locks the amount in column 4. Every other label
                    ' unlocks it, which undoes an earlier lock when the nature is changed.
                    If strDetails = "Int. And Salary" Then
                        sprBusiness_Sheet1.Cells(Row, 4).Locked = True
                    Else
                        sprBusiness_Sheet1.Cells(Row, 4).Locked = False
                    End If
                End If
            Case 4
                ' A change in the amount column recomputes the whole business income, with -1, -1
                ' as in the other callers here.
                CalculateBussIncome(-1, -1)
        End Select
    End Sub

    Private Sub sprBusiness_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        If e.Column = 4 Then
            ' The common add/less button shows when more than one row counts as non-empty, or when
            ' the only row is "Plying & Hiring of Goods Carriage".
            If sprBusiness_Sheet1.NonEmptyRowCount > 1 Or sprBusiness_Sheet1.Cells(0, 1).Text = "Plying & Hiring of Goods Carriage" Then
                btnCommonAddLess.Visible = True
            Else
                btnCommonAddLess.Visible = False
            End If
            ' Partner shares are recomputed row by row before the business total, but only while
            ' the partner panel is visible.
            If grbPartnerDetails.Visible Then
                For index As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
                    CalculatePartnerIncome(index)
                Next
            End If
            CalculateBussIncome(-1, -1)
        ElseIf e.Column = 2 Then
            ' A change to the books status replays the combo close-up handler with synthetic event
            ' arguments, so a typed or pasted value goes down the same path as a pick from the
            ' dropdown.
            sprBusiness_ComboCloseUp(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprBusiness), sprBusiness, e.Row, e.Column))
        End If
    End Sub

    Private Sub btnFinancialDesktop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strType As String = ""
        ' The last launch argument is "P" for the e-filing licence type and "D" for any other.
        If BriteRexMain.LicenseType = License_Type.LIC_W_EFILING Then
            strType = "P"
        Else
            strType = "D"
        End If
        ' The executable is expected beside the application. Its space-separated arguments are the
        ' financial year, the assessee number, the literal "Fin" and the licence flag.
        Process.Start(Application.StartupPath + "\Financial Desktop.exe", BriteRexMain.strFinancialYear + " " + BriteRexMain.intAssesseeNo.ToString + " Fin " + strType)
    End Sub

    Private Sub sprBusiness_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        ' Advancing past the last cell adds a row only when chkFirmMultiBuss is unchecked.
        If e.AdvanceNext = True Then
            If Not chkFirmMultiBuss.Checked Then
                sprBusiness_Sheet1.RowCount += 1
                ' Alternating colours are reapplied to cover the new row, then the viewport
                ' scrolls so that the last row is visible. Both steps assume activeSpread is an
                ' FpSpread.
                SetSpreadAlternatingRowColor(CType(activeSpread, FarPoint.Win.Spread.FpSpread).ActiveSheet)
                CType(activeSpread, FarPoint.Win.Spread.FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount - 1)
            End If
        End If
    End Sub

    Private Sub sprBusiness_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs)
        ' The one-based serial of the clicked row is stored for the database queries that filter
        ' on intBussSrNo, such as those in LoadBusinessDetailOfSelectedBusiness.
        intBussSrNo = e.Row + 1
    End Sub

    Public Sub LoadBusinessDetailOfSelectedBusiness(ByVal SelectedRow As Integer)
        ' A value of -1 means no row is selected, so the summary is left as it is.
        If SelectedRow = -1 Then Exit Sub
        ' The clear starts at row 1, column 1, so row 0 and column 0 of the summary keep their
        ' captions.
        sprBusinessSummry_Sheet1.ClearRange(1, 1, sprBusinessSummry_Sheet1.RowCount, sprBusiness_Sheet1.ColumnCount, True)
        grbBusinessSummry.Text = "Business Details For : " + sprBusiness_Sheet1.Cells(SelectedRow, 0).Text
        sprBusinessSummry_Sheet1.Cells(1, 1).Text = sprBusiness_Sheet1.Cells(SelectedRow, 0).Text
        ' For audited books the summary appends " u/s " and the text of column 3, for example
        ' "Audited u/s " followed by that cell.
        If sprBusiness_Sheet1.Cells(SelectedRow, 2).Text = "Audited" Then
            sprBusinessSummry_Sheet1.Cells(2, 1).Text = sprBusiness_Sheet1.Cells(SelectedRow, 2).Text + " u/s " + sprBusiness_Sheet1.Cells(SelectedRow, 3).Text
        Else
            sprBusinessSummry_Sheet1.Cells(2, 1).Text = sprBusiness_Sheet1.Cells(SelectedRow, 2).Text
        End If
        sprBusinessSummry_Sheet1.Cells(3, 1).Text = sprBusiness_Sheet1.Cells(SelectedRow, 4).Text
        ' These queries filter on intBussSrNo rather than SelectedRow, so the two must point at
        ' the same business for the summary to match its caption.
        StrSql = "SELECT AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString & " AND AddLessDesc = 'Depreciation debited to P & L A/c'"
        sprBusinessSummry_Sheet1.Cells(4, 1).Value = Val(GetSqlvalue(StrSql, Nothing).ToString)
        StrSql = "SELECT Sum(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString & " AND AddLessType = 'Add'"
        ' Row 5 shows additions other than book depreciation. For example, Add entries totalling
        ' 50000 that include 20000 of depreciation give 30000.
        sprBusinessSummry_Sheet1.Cells(5, 1).Value = Val(GetSqlvalue(StrSql, Nothing).ToString) - Val(sprBusinessSummry_Sheet1.Cells(4, 1).Value)
        StrSql = "SELECT AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString & " AND AddLessDesc = 'Depreciation allowable as per Income Tax act'"
        sprBusinessSummry_Sheet1.Cells(6, 1).Value = Val(GetSqlvalue(StrSql, Nothing).ToString)
        StrSql = "SELECT Sum(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString & " AND AddLessType = 'Less'"
        ' Row 7 does the same for deductions: the Less total minus the allowable depreciation in
        ' row 6.
        sprBusinessSummry_Sheet1.Cells(7, 1).Value = Val(GetSqlvalue(StrSql, Nothing).ToString) - Val(sprBusinessSummry_Sheet1.Cells(6, 1).Value)
    End Sub

    Private Sub sprBusiness_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Ctrl+X arrives in KeyPress as character 24, and it deletes the active business row.
        If e.KeyChar = Chr(24) Then DeleteRows_Buss(sprBusiness_Sheet1.ActiveRowIndex)
    End Sub

    Private Sub btnMAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' My.Forms gives one default instance, so repeated clicks show and raise the same window.
        My.Forms.frmMAT.Show()
        My.Forms.frmMAT.BringToFront()
    End Sub

    Private Sub sprFirmSalInt_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        CalculateBussIncome(-1, -1)
    End Sub

    ''' <summary>
    ''' This handler recomputes the business total before the partner shares, the reverse of the
    ''' order used in sprBusiness_Change.
    ''' </summary>
    Private Sub sprFirmSalInt_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        CalculateBussIncome(-1, -1)
        If grbPartnerDetails.Visible Then
            For index As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
                CalculatePartnerIncome(index)
            Next
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The delete command acts on whichever grid has focus, chosen by the control's name.
        Select Case Me.ActiveControl.Name
            Case "sprBusiness"
                DeleteRows_Buss(sprBusiness_Sheet1.ActiveRowIndex)
            Case "sprFirmSalInt"
                DeleteAndSetNewBussSrNo("BussFirmSalInt", sprFirmSalInt_Sheet1.ActiveRowIndex + 1)
            Case "sprPartnersDetails"
                ' The partner's database ID is kept in the Tag of column 0, and Val turns a
                ' missing Tag into 0.
                StrSql = "Delete FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND PartnerID=" & Val(sprPartnersDetails_Sheet1.Cells(sprPartnersDetails_Sheet1.ActiveRowIndex, 0).Tag).ToString & ""
                RunSql(StrSql)
                DeleteRows(activeSpread)
                ' After removing the grid row, the partner income is recomputed starting at row 0.
                CalculatePartnerIncome(0)
        End Select
    End Sub

    ''' <summary>
    ''' Grid row Row maps to serial Row+1. Every related table is cleared and renumbered before the
    ''' grid row goes, so grid positions and serials stay aligned. For example, deleting grid row 2
    ''' removes serial 3, serials 4 and 5 become 3 and 4, and grid rows 3 and 4 shift to 2 and 3.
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

    ''' <summary>
    ''' The method deletes one business serial from a table and closes the gap by moving every later
    ''' serial down by one. Branches for SQL Server and MySQL run the same three statements, and
    ''' each opens its connection if it is closed and leaves it open.
    ''' </summary>
    Private Sub DeleteAndSetNewBussSrNo(ByVal TableName As String, ByVal BussSrNo As Integer)
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
            Dim cmdCommand As SqlCommand
            Dim strBuss_SrNo As String
            ' BusinessProfessionDetails keeps its serial in SrNo, while every other table uses
            ' BussSrNo.
            If TableName = "BusinessProfessionDetails" Then
                strBuss_SrNo = "SrNo"
            Else
                strBuss_SrNo = "BussSrNo"
            End If

            ' When blnCommanAddLess is set, only this serial is deleted. Otherwise rows stored
            ' under serial 0 are deleted too.
            If blnCommanAddLess Then
                ' Only the assessment year is passed as a parameter. The table name, column and
                ' integer serial are concatenated into the text.
                StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & strBuss_SrNo & " = " & BussSrNo.ToString
                cmdCommand = New SqlCommand(StrSql, cnTPIT)
                cmdCommand.Parameters.AddWithValue("@AY", strAY)
                cmdCommand.ExecuteNonQuery()
            Else
                StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & strBuss_SrNo & " IN(" & BussSrNo.ToString & ",0)"
                cmdCommand = New SqlCommand(StrSql, cnTPIT)
                cmdCommand.Parameters.AddWithValue("@AY", strAY)
                cmdCommand.ExecuteNonQuery()
            End If
            ' Serials above the deleted one drop by one, so a gap at 3 among 1 to 5 leaves 1 to 4.
            StrSql = "UPDATE " & TableName & " SET " & strBuss_SrNo & "=" & strBuss_SrNo & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & strBuss_SrNo & " > " & BussSrNo.ToString
            cmdCommand = New SqlCommand(StrSql, cnTPIT)
            cmdCommand.Parameters.AddWithValue("@AY", strAY)
            cmdCommand.ExecuteNonQuery()
        Else
            ' The MySQL branch repeats the SQL Server steps on cnTPITMysql, with identical
            ' statement text and the same @AY parameter.
            If cnTPITMysql.State = ConnectionState.Closed Then cnTPITMysql.Open()
            Dim cmdCommand As MySql.Data.MySqlClient.MySqlCommand
            Dim strBuss_SrNo As String
            If TableName = "BusinessProfessionDetails" Then
                strBuss_SrNo = "SrNo"
            Else
                strBuss_SrNo = "BussSrNo"
            End If

            If blnCommanAddLess Then
                StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & strBuss_SrNo & " = " & BussSrNo.ToString
                cmdCommand = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                cmdCommand.Parameters.AddWithValue("@AY", strAY)
                cmdCommand.ExecuteNonQuery()
            Else
                StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & strBuss_SrNo & " IN(" & BussSrNo.ToString & ",0)"
                cmdCommand = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                cmdCommand.Parameters.AddWithValue("@AY", strAY)
                cmdCommand.ExecuteNonQuery()
            End If
            StrSql = "UPDATE " & TableName & " SET " & strBuss_SrNo & "=" & strBuss_SrNo & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & strBuss_SrNo & " > " & BussSrNo.ToString
            cmdCommand = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmdCommand.Parameters.AddWithValue("@AY", strAY)
            cmdCommand.ExecuteNonQuery()
        End If
    End Sub

End Class
