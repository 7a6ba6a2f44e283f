' Itemises an amount under one balance-sheet or profit-and-loss heading in a detail panel, totals
' it, and stores the items in ITR6IASDetail under the key of assessee, year, heading and account
' type. Clicking an asset button cell records the row and target sheet and loads any stored items.
' Saving replaces the stored items for that key, writes the total back into column 6 of the
' original grid and re-runs that grid's change handler. The form also fills a business code combo,
' splits the chosen entry into code and sub sector, and keeps running totals for the capital gains
' deduction grids.
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ElvaTec

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row in the original grid whose column 6 receives the detail total when btnSave_Click runs.
    ''' </summary>
    Private intIASRow As Integer
    ''' <summary>
    ''' Chooses the grid that gets the total: 0 liability, 1 asset, 2 IndPL. Any other value writes
    ''' nothing back.
    ''' </summary>
    Private intIASSheet As Integer

    ''' <summary>
    ''' The heading taken from the column 5 Tag and the account type "IASBS" form the key that
    ''' btnSave_Click deletes and rewrites, so both must be set here before the panel is saved.
    ''' </summary>
    Private Sub sprBSAsset_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSAsset.ButtonClicked
        intIASRow = sprBSAsset_Sheet1.ActiveRowIndex
        lblHD.Text = sprBSAsset_Sheet1.Cells(intIASRow, 5).Tag

        grbBSDetail.Visible = True
        strAccountType = "IASBS"
        intIASSheet = 1
        ' Apostrophes in the heading are doubled to keep the SQL literal valid, so O'Brien is sent
        ' as O''Brien.
        strsql = "Select Discription,Amount from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' and Header= '" & lblHD.Text.Replace("'", "''") & "' and AccountType='" & strAccountType & "'"
        Dim dtpMaster As DataTable = Connect.GetTable(strsql)
        If dtpMaster.Rows.Count > 0 Then
            ' With automatic cell types and headings off, binding keeps the detail grid's own
            ' column setup.
            sprIASDetails_Sheet1.DataAutoCellTypes = False
            sprIASDetails_Sheet1.DataAutoHeadings = False
            sprIASDetails_Sheet1.DataSource = dtpMaster
        Else
            ' Clearing to zero first drops the rows of the previous heading, and then two blank
            ' rows are left for entry.
            sprIASDetails_Sheet1.RowCount = 0
            sprIASDetails_Sheet1.RowCount = 2
        End If
        ' Loading does not raise Change, so the total is recomputed here; the handler ignores its
        ' arguments, which allows Nothing to be passed.
        sprIASDetails_Change(Nothing, Nothing)

        ' The group box is moved into pnlBS so it appears over the balance sheet.
        pnlBS.Controls.Add(grbBSDetail)
        grbBSDetail.Visible = True
        grbBSDetail.BringToFront()
    End Sub

    ''' <summary>
    ''' The profit-and-loss grid uses a separate panel. The clicked cell's Tag is handed to
    ''' ITRDetailsSheet through ITRDetailsTag.
    ''' </summary>
    Private Sub sprIndPL_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIndPL.ButtonClicked
        TabPage30.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ITRDetailsTag = sprIndPL_Sheet1.Cells(e.Row, e.Column).Tag
        ITRDetailsSheet()
    End Sub

    Private Sub sprIASDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIASDetails.Change
        ' The total sums column 1 over the non-empty rows, and Val turns blank or non-numeric text
        ' into 0. For example, the entries 100, "" and "25abc" give 125.
        txtBSTotal.Text = 0
        For intRCnt As Int16 = 0 To sprIASDetails_Sheet1.NonEmptyRowCount - 1
            txtBSTotal.Text = Val(txtBSTotal.Text) + Val(sprIASDetails_Sheet1.Cells(intRCnt, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Advancing past the last cell adds a row so entry can continue.
    ''' </summary>
    Private Sub sprIASDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIASDetails.Advance
        If e.AdvanceNext Then
            sprIASDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Saving deletes and then inserts, so the stored items are replaced rather than merged; an
    ''' empty grid leaves nothing stored for the key.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        strsql = "Delete from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' and Header= '" & lblHD.Text.Replace("'", "''") & "' and AccountType='" & strAccountType.ToString & "'"
        Connect.RunSql(strsql)

        If sprIASDetails_Sheet1.NonEmptyRowCount > 0 Then
            ' Run after the delete, this query returns an empty table with the table's columns.
            ' The rows added to it are then passed with the same query to Connect.UpdateDataSet.
            strsql = "Select * from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' and Header= '" & lblHD.Text.Replace("'", "''") & "' and AccountType='" & strAccountType & "'"
            Dim dtpMaster As DataTable = Connect.GetTable(strsql)
            Dim drwMaster As DataRow

            For intRowC As Int16 = 0 To sprIASDetails_Sheet1.NonEmptyRowCount - 1
                drwMaster = dtpMaster.NewRow
                drwMaster("AssesseeNo") = intAssesseeNo.ToString
                drwMaster("FY") = strFY
                ' The heading is stored unescaped, because the doubling is needed only inside SQL
                ' text.
                drwMaster("Header") = lblHD.Text
                drwMaster("AccountType") = strAccountType
                drwMaster("Discription") = sprIASDetails_Sheet1.Cells(intRowC, 0).Text
                ' A blank amount is stored as 0 through Val.
                drwMaster("Amount") = Val(sprIASDetails_Sheet1.Cells(intRowC, 1).Value)
                dtpMaster.Rows.Add(drwMaster)
            Next
            Connect.UpdateDataSet(strsql, dtpMaster)
        End If

        ' Re-running the target grid's change handler lets the totals that depend on column 6 pick
        ' up the new value.
        If intIASSheet = 0 Then
            sprBSLiability_Sheet1.Cells(intIASRow, 6).Text = Val(txtBSTotal.Text)
            sprBSLiability_Change(Nothing, Nothing)
        ElseIf intIASSheet = 1 Then
            sprBSAsset_Sheet1.Cells(intIASRow, 6).Text = Val(txtBSTotal.Text)
            sprBSAsset_Change(Nothing, Nothing)
        ElseIf intIASSheet = 2 Then
            sprIndPL_Sheet1.Cells(intIASRow, 6).Text = Val(txtBSTotal.Text)
            sprIndPL_Change(Nothing, Nothing)
        End If

        btnClose_Click(Nothing, Nothing)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        grbBSDetail.Visible = False
    End Sub

    ''' <summary>
    ''' When the assessee has no codes of its own, the full BusinessNatureCode list is used instead.
    ''' Item 0 is a header line.
    ''' </summary>
    Public Sub AddBusinessCode()
        Dim cboSector As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo.ToString & " order by Sector"
        Dim dtbBusinessCode As DataTable = Connect.GetTable(strsql)
        If dtbBusinessCode.Rows.Count = 0 Then
            strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode order by Sector"
            dtbBusinessCode = Connect.GetTable(strsql)
        End If

        ' Dim with bound n gives n+1 slots, so three rows fill indices 1 to 3 and leave index 0
        ' for the header.
        Dim comboarray(dtbBusinessCode.Rows.Count) As String
        comboarray(0) = "    Sector     |    Sub Sector    |     Code  "

        For lngROWS As Int16 = 0 To dtbBusinessCode.Rows.Count - 1
            comboarray(lngROWS + 1) = dtbBusinessCode.Rows(lngROWS)("Sector").ToString & " | " & dtbBusinessCode.Rows(lngROWS)("SubSector").ToString & " | " & dtbBusinessCode.Rows(lngROWS)("Code").ToString
        Next

        cboSector.Items = comboarray
        cboSector.ListOffset = 0
        cboSector.ListWidth = 0
        cboSector.MaxDrop = 10
        cboSector.Editable = True
        sprBusinessActivity_Sheet1.Columns(0).CellType = cboSector
    End Sub

    ''' <summary>
    ''' A picked entry "Sector | SubSector | Code" is split so that piece 2 goes to column 0 and
    ''' piece 1 to column 1, with Trim removing the padding. Typed text without "|" is left as it
    ''' is. The header item also contains "|", so picking it writes "Code" and "Sub Sector".
    ''' </summary>
    Private Sub sprBusinessActivity_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusinessActivity.ComboCloseUp
        Dim str As String = sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text
        If str.Contains("|") Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "|")(2))
            sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "|")(1))
        End If
    End Sub

    Private Sub sprBusinessActivity_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBusinessActivity.MouseDown
        ' The last grid clicked is kept in activeSpread for use elsewhere.
        activeSpread = sprBusinessActivity
    End Sub

    ''' <summary>
    ''' Each deduction handler sums one column into its text box: column 3 for 54EC and 54EE, column
    ''' 4 for the others. Starting from "" means an empty grid leaves the box blank rather than
    ''' showing 0.
    ''' </summary>
    Private Sub sprCGDeduction54EC_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54EC.Change
        txtTotalDeduction54EC.Text = ""
        For intCtr As Int32 = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EC.Text = Val(txtTotalDeduction54EC.Text) + Val(sprCGDeduction54EC_Sheet1.Cells(intCtr, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54EE_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54EE.Change
        txtTotalDeduction54EE.Text = ""
        For intCtr As Int32 = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EE.Text = Val(txtTotalDeduction54EE.Text) + Val(sprCGDeduction54EE_Sheet1.Cells(intCtr, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54G_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54G.Change
        txtTotalDeduction54G.Text = ""
        For intCtr As Int32 = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54G.Text = Val(txtTotalDeduction54G.Text) + Val(sprCGDeduction54G_Sheet1.Cells(intCtr, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54GA_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54GA.Change
        txtTotalDeduction54GA.Text = ""
        For intCtr As Int32 = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54GA.Text = Val(txtTotalDeduction54GA.Text) + Val(sprCGDeduction54GA_Sheet1.Cells(intCtr, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54D_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54D.Change
        txtTotalDeduction54D.Text = ""
        For intCtr As Int32 = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54D.Text = Val(txtTotalDeduction54D.Text) + Val(sprCGDeduction54D_Sheet1.Cells(intCtr, 4).Value)
        Next
    End Sub

    Private Sub txtTotalDeduction54B_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction54EE.TextChanged, txtTotalDeduction54EC.TextChanged, txtTotalDeduction54D.TextChanged, txtTotalDeduction54G.TextChanged, txtTotalDeduction54GA.TextChanged

    End Sub

End Class
