' Loads, edits and totals a business income adjustments grid of additions and deductions, and
' shows other schedule panels depending on which group is visible and the assessment year held in
' strAY. On load, the form styles its controls, picks columns for the year, fills the grids and
' then clears the change tracker so that the closing prompt only reacts to later edits. Grid
' events send each edit through ChangeSpreadAddLess, which turns a row's details cell into a
' button or a plain text cell and refreshes the totals. Deleting a row removes its stored details
' from the database before the row is cleared.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint

Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    Private Sub frmBussAddLess_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' The save prompt appears only when the change tracker reports edits; answering Yes runs
        ' the same handler as the Save button, with an empty EventArgs.
        If CheckChanges(FormChangedComponent1) = True Then
            If MsgBox("Do you want to save changes", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.Yes Then
                btnSave_Click(sender, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub frmBussAddLess_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmBussAddLess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        TextBackColor(Panel1)
        TextBackColor(txtTotalAOPIncome)
        TextBackColor(txtDeemedProfit)
        TextBackColor(txtTotalAdditionAmt)
        TextBackColor(txtTotalDeductionAmt)
        TextBackColor(btnPrvCopyData)

        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnClose)

        MouseHoverEvent(btnBookNotMaintained)
        MouseLeaveEvent(btnFillFromPartner)
        MouseLeaveEvent(btnFillPL)
        MouseLeaveEvent(btnfillAudit)
        MouseLeaveEvent(btnvalidate)
        MouseLeaveEvent(btnPrvCopyData)

        ' Assessment years are compared as text, which orders correctly because they share the
        ' fixed "yyyy-yy" form; for example "2023-24" sorts below "2024-25" and gets the older
        ' ICDS column layout.
        If strAY >= "2024-25" Then
            sprSchICDS_Sheet1.Columns(1).Visible = False
            sprSchICDS_Sheet1.Columns(2).Visible = True
            sprSchICDS_Sheet1.Columns(3).Visible = True
            sprSchICDS_Sheet1.Columns(4).Visible = True
            txtSchICDSTotalN.Visible = True
            txtSchICDSTotalP.Visible = True
        Else
            sprSchICDS_Sheet1.Columns(1).Visible = True
            sprSchICDS_Sheet1.Columns(2).Visible = False
            sprSchICDS_Sheet1.Columns(3).Visible = False
            sprSchICDS_Sheet1.Columns(4).Visible = False
            txtSchICDSTotalN.Visible = True
            txtSchICDSTotalP.Visible = True
        End If

        picnew.Visible = False
        lblOI.Visible = False
        ' Each row overwrites the visibility set by the row before it, so after the loop the icon
        ' and label reflect only the last non-empty business row.
        For intRow = 0 To frmBusiness.sprBusiness_Sheet1.NonEmptyRowCount - 1
            If frmBusiness.sprBusiness_Sheet1.Cells(intRow, 2).Text = "Audited" Then
                picnew.Visible = True
                lblOI.Visible = True
            Else
                picnew.Visible = False
                lblOI.Visible = False
            End If
        Next intRow

        grpAddLess.Text = Me.Text + " " + grpAddLess.Text

        ' The item lists are set up before the details are loaded, and ResetChanges runs
        ' afterwards so that filling the grids does not count as a user change.
        AddLessItems()
        LoadBussAddLessDetails()

        ResetChanges(FormChangedComponent1)

        sprAddLess.Focus()
        sprAddLess_Sheet1.SetActiveCell(0, 0)

        lblNerProfit.Text = ""

        ' The year "2017-18" matches neither case, so all of these controls keep their designer
        ' visibility for that year.
        Select Case strAY
            Case Is >= "2018-19"
                sprBooksNotMaintained.Visible = True
                txtLiaTot.Visible = True
                txtAssetTot.Visible = True
                If strAY >= "2019-20" Then
                    sprGoodsCarriage_Sheet1.Columns(3).Visible = True
                End If
            Case Is <= "2016-17"
                lbl6perGTO.Visible = False
                txt6perGTO.Visible = False
                lblacGTO.Visible = False
                txtacGTO.Visible = False
                txt6Per.Visible = False
                txt6PerAbove.Visible = False

                Label37.Visible = False
                txtCivilacGTO.Visible = False
                Label4.Visible = False
                txt6perCivil.Visible = False
                txt6perCivilAbove.Visible = False
        End Select

    End Sub

#End Region

#Region "Spread Events"

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The listed addition items keep their amounts in separate detail records. While such an
        ' amount is above zero, the row is not deleted and its Details button cell is marked pink
        ' instead.
        Select Case sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 0).Text
            Case "Any other item or items of addition u/s 28 to 44DA", "Deemed income under section 43CA", "Expenses debited to P&L A/c considered under other heads of income", "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA", "Amount debited to P & L A/c to the extent disallowable u/s 36", "Amount debited to P & L A/c to the extent disallowable u/s 37", "Amount debited to P & L A/c to the extent disallowable u/s 40", "Amount debited to P & L A/c to the extent disallowable u/s 40A", "Amount debited to P & L A/c disallowable u/s 43B", "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                If sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 1).Value > 0 Then
                    ShowMessage("Dear User, Before deleting the selected row, please click on the details button and delete the amount from the respective description.")
                    sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 2).BackColor = System.Drawing.Color.LightPink
                    Exit Sub
                End If
        End Select

        ' Stored details are removed by the section that GetSection derives from the description;
        ' the grid row is cleared only afterwards.
        DeleteAddLessDetails(GetSection(sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 0).Text), intBussSrNo)

        ' Only columns 0 to 2 (the addition side) of the active row are cleared, with formatting
        ' included; the deduction columns 3 to 5 of the same row stay as they are.
        sprAddLess_Sheet1.ClearRange(sprAddLess_Sheet1.ActiveRowIndex, 0, 1, 3, False)

        TotalAddLessAmount()

    End Sub

    Private Sub DeleteAddLessDetails(ByVal AddLessSection As String, ByVal BussSrNo As Integer)

        ' Section "35" rows are kept in their own table and deleted per business serial number;
        ' every other section is deleted from BussAdjDetails, matched by its section name. Single
        ' quotes in text values are doubled so that they stay inside the SQL literals.
        Select Case AddLessSection
            Case "35"
                StrSql = "DELETE FROM DeductionSec35 " & _
                    "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' AND BussSrNo = " & intBussSrNo.ToString
                RunSql(StrSql)
            Case Else
                StrSql = "DELETE FROM BussAdjDetails " & _
                  "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' AND BussSrNo = " & intBussSrNo.ToString & " AND SectionName = '" & Replace(AddLessSection, "'", "''") & "'"
                RunSql(StrSql)
        End Select

    End Sub

    Private Sub sprAddLess_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAddLess.ComboCloseUp

        Dim Row As Integer

        ' A description may appear only once per column. A duplicate is blanked, and the follow-up
        ' call to ChangeSpreadAddLess then returns straight away because the cell is empty.
        For Row = 0 To sprAddLess_Sheet1.NonEmptyRowCount - 1
            If Not Row = e.Row Then
                If sprAddLess_Sheet1.Cells(Row, e.Column).Text = sprAddLess_Sheet1.Cells(e.Row, e.Column).Text And sprAddLess_Sheet1.Cells(Row, e.Column).Text <> "" Then
                    MsgBox("Section already Selected")
                    sprAddLess_Sheet1.Cells(e.Row, e.Column).Text = ""
                    ChangeSpreadAddLess(e.Row, e.Column)
                    Exit Sub
                End If
            End If
        Next

        ' This flag tells ChangeSpreadAddLess to move the active column once after a combo pick;
        ' it is cleared there, so plain typing does not move the cursor.
        blnComboClose = True

        ' For 35AC from 2018-19, and for items that clsNewRegimeInc flags under the new tax
        ' regime, the method shows a message and returns before the cell type is changed.
        If sprAddLess_Sheet1.Cells(e.Row, e.Column).Text = "Deduction allowable u/s 35AC" And strAY >= "2018-19" Then
            ShowMessage(" Deduction Allowable u/s 35AC Not Available from A.Y. 2018-19 ")
            Exit Sub
        End If

        If strAY >= "2021-22" And blnNewTaxRegime = True Then
            Dim objNR As New clsNewRegimeInc
            If objNR.BPDeductionType(sprAddLess_Sheet1.Cells(e.Row, e.Column).Text) Then
                objNR.NewRegimeMSG(sprAddLess_Sheet1.Cells(e.Row, e.Column).Text)
                Exit Sub
            End If
        End If

        ChangeSpreadAddLess(e.Row, e.Column)

    End Sub

    Private Sub sprAddLess_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAddLess.Change
        ChangeSpreadAddLess(e.Row, e.Column)
    End Sub

    Private Sub sprAddLess_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAddLess.EditChange

        ChangeSpreadAddLess(e.Row, e.Column)

    End Sub

    ''' <summary>
    ''' Column 0 holds addition descriptions, with the amount in column 1 and a details cell in
    ''' column 2. Columns 3, 4 and 5 hold the same for deductions. For items that have details, the
    ''' amount cell is locked and the details cell becomes a "Details" button. Other items get an
    ''' editable amount and a locked text cell. For example, picking "Deduction u/s 10A" in column 3
    ''' gives VisColumn 5, locks column 4 and puts a button in column 5.
    ''' </summary>
    Public Sub ChangeSpreadAddLess(ByVal Row As Integer, ByVal Col As Integer)

        Dim Action As String, VisColumn As Integer
        Dim BtnCell As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TxtCell As New FarPoint.Win.Spread.CellType.TextCellType
        Dim SpreadCell As Object

        ' An empty cell ends the method here, so clearing a description leaves the row's cell
        ' types as they were.
        If sprAddLess_Sheet1.Cells(Row, Col).Text = "" Then
            Exit Sub
        End If

        Select Case Col
            Case 0
                Select Case sprAddLess_Sheet1.Cells(Row, Col).Text
                    Case "Any other item or items of addition u/s 28 to 44DA", "Deemed income under section 43CA", "Expenses debited to P&L A/c considered under other heads of income", "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA", "Amount debited to P & L A/c to the extent disallowable u/s 36", "Amount debited to P & L A/c to the extent disallowable u/s 37", "Amount debited to P & L A/c to the extent disallowable u/s 40", "Amount debited to P & L A/c to the extent disallowable u/s 40A", "Amount debited to P & L A/c disallowable u/s 43B", "Others income not included in profit and loss account", "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                        Action = "Details"
                        VisColumn = 2
                    Case Else
                        Action = "None"
                        VisColumn = 2
                End Select
            Case 3
                Select Case sprAddLess_Sheet1.Cells(Row, Col).Text
                    Case "Deduction u/s 35 in excess of amount debited to P & L A/c", "Deduction u/s 10A", "Deduction u/s 10AA", "Deduction u/s 10B", "Deduction u/s 10BA", "Exempt Income included  in P & L A/c", "Income credited to P&L A/c consider under other heads of income", "Amt disallowable u/s 43B in any preceding PY but allowable during PY", "Deduction allowable u/s 35AC", "Decrease in Profit or Increase in Loss on account of ICDS adjustments"
                        Action = "Details"
                        VisColumn = 5
                    Case Else
                        Action = "None"
                        VisColumn = 5
                End Select
            ' Edits to the amount columns only need the totals recalculated, not a change of cell
            ' type.
            Case 1, 4
                TotalAddLessAmount()
                Exit Sub
            Case Else
                Exit Sub
        End Select

        If Action = "" Then
            Action = "None"
        End If

        If Action = "None" Then
            SpreadCell = TxtCell
            sprAddLess_Sheet1.Cells(Row, VisColumn - 1).Locked = False
            sprAddLess_Sheet1.Cells(Row, VisColumn).Locked = True
            If blnComboClose = True Then
                sprAddLess_Sheet1.ActiveColumnIndex = VisColumn - 1
                blnComboClose = False
            End If

        Else
            SpreadCell = BtnCell
            SpreadCell.Text = Action
            SpreadCell.ButtonColor = Color.Transparent
            ' When the row has details, its amount is locked in the grid so that it is changed
            ' only through the details.
            sprAddLess_Sheet1.Cells(Row, VisColumn - 1).Locked = True
            sprAddLess_Sheet1.Cells(Row, VisColumn).Locked = False
            If blnComboClose = True Then
                sprAddLess_Sheet1.ActiveColumnIndex = VisColumn
                blnComboClose = False
            End If

        End If

        sprAddLess_Sheet1.Cells(Row, VisColumn).CellType = SpreadCell

    End Sub

    ''' <summary>
    ''' Both totals are rebuilt from zero by summing columns 1 and 4 over the non-empty rows, with
    ''' Val treating blanks as 0; for example, additions of 1000 and 250 give 1250.
    ''' </summary>
    Private Sub TotalAddLessAmount()
        Dim Row As Short

        txtTotalAdditionAmt.Text = ""
        txtTotalDeductionAmt.Text = ""

        For Row = 0 To sprAddLess_Sheet1.NonEmptyRowCount - 1
            txtTotalAdditionAmt.Text = Val(txtTotalAdditionAmt.Text) + Val(sprAddLess_Sheet1.Cells(Row, 1).Value)
            txtTotalDeductionAmt.Text = Val(txtTotalDeductionAmt.Text) + Val(sprAddLess_Sheet1.Cells(Row, 4).Value)
        Next
    End Sub

#End Region

#Region "Grid Loading"

    Private Sub LoadBussAddLessDetails()

        ' Each visible group loads its own data. The non-add-less groups hide the audit icon and
        ' label. If several of the listed groups are visible, LoadBookAccountDetails runs once for
        ' each of them.
        If grpAddLess.Visible = True Then
            LoadAddLessDetails()
            SetSpreadAlternatingRowColor(sprAddLess_Sheet1)
        End If

        If grbCivilConstruction.Visible = True Then
            picnew.Visible = False
            lblOI.Visible = False
            LoadBookAccountDetails()
        End If

        If grbGoodsCarriage.Visible = True Then
            picnew.Visible = False
            lblOI.Visible = False
            Load44AE()
        End If

        If grpLIC.Visible = True Then
            picnew.Visible = False
            lblOI.Visible = False
            LoadLICDetails()
            SetSpreadAlternatingRowColor(sprLICAgent_Sheet1)
            sprLICAgent.Focus()
            sprLICAgent_Sheet1.SetActiveCell(0, 0)
        End If

        If grp44AD.Visible = True Or grp44ADA.Visible = True Or grpBooksNotMaintained.Visible = True Then
            LoadBookAccountDetails()
        End If

        If grpGovtAgent.Visible = True Then
            picnew.Visible = False
            lblOI.Visible = False
            LoadBookAccountDetails()
        End If

        If grpIncomeFromFirm.Visible = True Then
            ' Column 12 of the firm income grid is shown only when the assessee status contains
            ' "Company".
            If strAssesseeStatus.Contains("Company") Then
                sprBussIncomeFromFirm_Sheet1.Columns(12).Visible = True
            End If
            picnew.Visible = False
            lblOI.Visible = False
            LoadFirmAssesseeList()
            LoadInComeFromFirmDetails()
            TotalFirmIncome()
            SetSpreadAlternatingRowColor(sprBussIncomeFromFirm_Sheet1)
            sprBussIncomeFromFirm.Focus()
            sprBussIncomeFromFirm_Sheet1.SetActiveCell(0, 0)
        End If

        If grpInterestAndSalary.Visible = True Then
            picnew.Visible = False
            lblOI.Visible = False
            LoadBookAccountDetails()
        End If

    End Sub

    Private Sub LoadFirmAssesseeList()
        Dim CmbBox As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim tblFirmAssessee As New DataTable
        Dim intFirm As Integer
        Dim strFirm() As String

        StrSql = "SELECT AssesseeName,PAN FROM AssesseeInfo " & _
            "WHERE status LIKE '%Firm'"

        tblFirmAssessee = GetTable(StrSql)
        ' The array size is set from the row count. One row or none both give a single-element
        ' array, and with no rows that element is never filled.
        If tblFirmAssessee.Rows.Count - 1 > 0 Then
            intFirm = tblFirmAssessee.Rows.Count - 1
        End If
        ReDim strFirm(intFirm)
        For intFirm = 0 To tblFirmAssessee.Rows.Count - 1
            ' Each combo entry combines the firm's name and PAN with " | " between them.
            strFirm(intFirm) = tblFirmAssessee.Rows(intFirm)("AssesseeName").ToString + " | " + tblFirmAssessee.Rows(intFirm)("PAN").ToString
        Next

        CmbBox.Items = strFirm
        CmbBox.ListOffset = 0
        CmbBox.ListWidth = 0
        CmbBox.MaxDrop = 10
        ' The combo is editable, so a firm that is not in the list can still be typed into column
        ' 0.
        CmbBox.Editable = True
        sprBussIncomeFromFirm_Sheet1.Columns(0).CellType = CmbBox
    End Sub


#End Region

End Class
