' Loads profit-and-loss figures for a tax return from Excel, opens a detail grid for account heads
' on the company sheet, and keeps that sheet's subtotals and profit lines current as cells change.
' An import uses one of three layouts (individual, company or firm), chosen by intPANStatusType.
' Clicking a button cell on the company sheet records the row, column and sheet in form-level
' fields, shows the detail box and fills sprBSDetails from one of two database tables. It then
' calls the detail grid's change handler directly. All recalculation on the company sheet uses
' fixed row positions in column 6, so inserting or moving rows in that layout shifts every
' formula.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports FarPoint.Win

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private Sub btnImport_Click
    ''' Purpose:   Calls routine to Import Excel for different iind,companies & firm
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim StrFile As String

        Dim dlgImport As OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        ' Only .xls workbooks can be picked; the filter offers no other file type.
        dlgImport.DefaultExt = ".xls"
        dlgImport.Filter = "Excel File (*.xls)|*.xls"
        ' Cancelling returns before the cursor changes, so nothing is imported.
        If dlgImport.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        StrFile = dlgImport.FileName
        Me.Cursor = Cursors.WaitCursor
        ' 0 selects the individual layout, 1 the company layout and 2 the firm layout; any other
        ' value imports nothing, but the cursor is still restored.
        If intPANStatusType = 0 Then
            ImportPLIndExcel(StrFile)
        ElseIf intPANStatusType = 1 Then
            ImportPLCompExcel(StrFile)
        ElseIf intPANStatusType = 2 Then
            ImportPLFirmExcel(StrFile)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub sprPLComp_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLComp.ButtonClicked
        ' Clears the contents left from the previous head so a shorter list does not show stale
        ' rows.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = sprPLComp_Sheet1.ActiveRowIndex
        ' Stores the column one to the right of the clicked button, not the button's own column,
        ' for use by other code on the form.
        intDetailColNo = e.Column + 1
        ' The cell Tag names the account head; the bad-debts head lists entries by PAN, so the
        ' first column heading changes to match.
        If sprPLComp_Sheet1.Cells(e.Row, e.Column).Tag = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If
        ' These form-level fields tell the detail box which account type and sheet the entries
        ' belong to.
        strDetailsAcType = "PL"
        sprActiveSheet = sprPLComp_Sheet1

        ShowPLAccountBox("Profit and Loss Account", sprPLComp_Sheet1.Cells(e.Row, e.Column).Tag)
        Call sprBSDetails.SetViewportTopRow(0, 0)
        ' The header label decides the data source: the bad-debts header reads ten columns from
        ' IT_TablePrint, and any other header reads description and amount pairs from
        ' FinAmountDetails.
        If lblHD.Text = "Bad debts more than 1 lakh-PL Account" Then
            ' Single quotes in the business name are doubled so the SQL string literal stays
            ' intact.
            StrSql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strFY & "' and Description='PLBaddbts' and ITRType='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
            Dim dttable As DataTable = GetTable(StrSql)
            For i As Int16 = 0 To dttable.Rows.Count - 1
                ' Adds a row once the loop reaches the last one, which keeps one empty row spare;
                ' with RowCount 5, filling index 4 grows the grid to 6.
                If i >= sprBSDetails_Sheet1.RowCount - 1 Then sprBSDetails_Sheet1.RowCount += 1
                sprBSDetails_Sheet1.Cells(i, 0).Text = dttable.Rows(i).Item("Col1").ToString
                sprBSDetails_Sheet1.Cells(i, 1).Text = dttable.Rows(i).Item("Col2").ToString
                sprBSDetails_Sheet1.Cells(i, 2).Text = dttable.Rows(i).Item("Col3").ToString
                sprBSDetails_Sheet1.Cells(i, 3).Text = dttable.Rows(i).Item("Col4").ToString
                sprBSDetails_Sheet1.Cells(i, 4).Text = dttable.Rows(i).Item("Col5").ToString
                sprBSDetails_Sheet1.Cells(i, 5).Text = dttable.Rows(i).Item("Col6").ToString
                sprBSDetails_Sheet1.Cells(i, 6).Text = dttable.Rows(i).Item("Col7").ToString
                sprBSDetails_Sheet1.Cells(i, 7).Text = dttable.Rows(i).Item("Col8").ToString
                sprBSDetails_Sheet1.Cells(i, 8).Text = dttable.Rows(i).Item("Col9").ToString
                sprBSDetails_Sheet1.Cells(i, 9).Text = dttable.Rows(i).Item("Col10").ToString

            Next


        Else
            ' Rows are matched on assessee, year, the header text, the business and account type
            ' PL; the header and business name have their quotes doubled.
            StrSql = "Select Discription,Amount from FinAmountDetails where" & _
            " AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "' and AccountType='PL'"
            Dim dttable As DataTable = GetTable(StrSql)
            For i As Integer = 0 To dttable.Rows.Count - 1
                If i >= sprBSDetails_Sheet1.Rows.Count - 1 Then sprBSDetails_Sheet1.Rows.Count += 1
                sprBSDetails_Sheet1.Cells(i, 0).Text = dttable.Rows(i).Item("Discription").ToString
                sprBSDetails_Sheet1.Cells(i, 1).Value = dttable.Rows(i).Item("Amount").ToString
            Next
        End If
        ' Calls the detail grid's change handler with Nothing arguments so its totals match the
        ' rows just loaded.
        Call sprBSDetails_Change(Nothing, Nothing)

        sprBSDetails.Focus()
        ' Puts the cursor in the first cell so the user can start editing the list at once.
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub
    Public Sub sprPLComp_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLComp.Change
        ' Val turns each cell into a number, and text that does not start with a number counts as
        ' 0. The lines run in dependency order: later lines read subtotals written earlier in this
        ' pass, so moving a line makes it read the previous values.
        sprPLComp_Sheet1.Cells(13, 6).Text = Val(sprPLComp_Sheet1.Cells(2, 6).Value) + Val(sprPLComp_Sheet1.Cells(3, 6).Value) + Val(sprPLComp_Sheet1.Cells(4, 6).Value) + Val(sprPLComp_Sheet1.Cells(5, 6).Value) + Val(sprPLComp_Sheet1.Cells(6, 6).Value) + Val(sprPLComp_Sheet1.Cells(7, 6).Value) + Val(sprPLComp_Sheet1.Cells(8, 6).Value) + Val(sprPLComp_Sheet1.Cells(9, 6).Value) + Val(sprPLComp_Sheet1.Cells(10, 6).Value) + Val(sprPLComp_Sheet1.Cells(11, 6).Value) + Val(sprPLComp_Sheet1.Cells(12, 6).Value)
        ' Row 14 adds row 0 to the subtotal of rows 2 to 12 that was just computed in row 13.
        sprPLComp_Sheet1.Cells(14, 6).Text = Val(sprPLComp_Sheet1.Cells(0, 6).Value) + Val(sprPLComp_Sheet1.Cells(13, 6).Value)
        'Other expenses 23 to 31
        sprPLComp_Sheet1.Cells(32, 6).Text = Val(sprPLComp_Sheet1.Cells(22, 6).Value) + Val(sprPLComp_Sheet1.Cells(23, 6).Value) + Val(sprPLComp_Sheet1.Cells(24, 6).Value) + Val(sprPLComp_Sheet1.Cells(25, 6).Value) + Val(sprPLComp_Sheet1.Cells(26, 6).Value) + Val(sprPLComp_Sheet1.Cells(27, 6).Value) + Val(sprPLComp_Sheet1.Cells(28, 6).Value) + Val(sprPLComp_Sheet1.Cells(29, 6).Value) + Val(sprPLComp_Sheet1.Cells(30, 6).Value) + Val(sprPLComp_Sheet1.Cells(31, 6).Value)
        'Selling & distribution expenses 37 to 40
        sprPLComp_Sheet1.Cells(40, 6).Text = Val(sprPLComp_Sheet1.Cells(36, 6).Value) + Val(sprPLComp_Sheet1.Cells(37, 6).Value) + Val(sprPLComp_Sheet1.Cells(38, 6).Value) + Val(sprPLComp_Sheet1.Cells(39, 6).Value)

        ' Rows 50, 54 and 58 each add the two rows directly above them.
        sprPLComp_Sheet1.Cells(50, 6).Text = Val(sprPLComp_Sheet1.Cells(49, 6).Value) + Val(sprPLComp_Sheet1.Cells(48, 6).Value)
        sprPLComp_Sheet1.Cells(54, 6).Text = Val(sprPLComp_Sheet1.Cells(53, 6).Value) + Val(sprPLComp_Sheet1.Cells(52, 6).Value)
        sprPLComp_Sheet1.Cells(58, 6).Text = Val(sprPLComp_Sheet1.Cells(57, 6).Value) + Val(sprPLComp_Sheet1.Cells(56, 6).Value)
        'admin exp
        sprPLComp_Sheet1.Cells(80, 6).Text = Val(sprPLComp_Sheet1.Cells(71, 6).Value) + Val(sprPLComp_Sheet1.Cells(72, 6).Value) + Val(sprPLComp_Sheet1.Cells(73, 6).Value) + Val(sprPLComp_Sheet1.Cells(74, 6).Value) + Val(sprPLComp_Sheet1.Cells(75, 6).Value) + Val(sprPLComp_Sheet1.Cells(76, 6).Value) + Val(sprPLComp_Sheet1.Cells(77, 6).Value) + Val(sprPLComp_Sheet1.Cells(78, 6).Value) + Val(sprPLComp_Sheet1.Cells(79, 6).Value)
        'fin cost
        sprPLComp_Sheet1.Cells(86, 6).Text = Val(sprPLComp_Sheet1.Cells(83, 6).Value) + Val(sprPLComp_Sheet1.Cells(84, 6).Value) + Val(sprPLComp_Sheet1.Cells(85, 6).Value)
        ' Row 89 subtracts every expense from row 14. For each group it takes the subtotal (32,
        ' 40, 50, 54, 58, 80, 86) instead of the detail rows, so nothing is counted twice; for
        ' example, 1000 in row 14 and 600 of expenses gives 400.
        sprPLComp_Sheet1.Cells(89, 6).Text = Val(sprPLComp_Sheet1.Cells(14, 6).Value) - (Val(sprPLComp_Sheet1.Cells(15, 6).Value) + Val(sprPLComp_Sheet1.Cells(16, 6).Value) + Val(sprPLComp_Sheet1.Cells(17, 6).Value) + Val(sprPLComp_Sheet1.Cells(18, 6).Value) + Val(sprPLComp_Sheet1.Cells(19, 6).Value) + Val(sprPLComp_Sheet1.Cells(20, 6).Value) + Val(sprPLComp_Sheet1.Cells(32, 6).Value) + Val(sprPLComp_Sheet1.Cells(40, 6).Value) + Val(sprPLComp_Sheet1.Cells(41, 6).Value) + Val(sprPLComp_Sheet1.Cells(42, 6).Value) + Val(sprPLComp_Sheet1.Cells(43, 6).Value) + Val(sprPLComp_Sheet1.Cells(44, 6).Value) + Val(sprPLComp_Sheet1.Cells(45, 6).Value) + Val(sprPLComp_Sheet1.Cells(46, 6).Value) + Val(sprPLComp_Sheet1.Cells(50, 6).Value) + Val(sprPLComp_Sheet1.Cells(54, 6).Value) + Val(sprPLComp_Sheet1.Cells(58, 6).Value) + Val(sprPLComp_Sheet1.Cells(59, 6).Value) + Val(sprPLComp_Sheet1.Cells(60, 6).Value) + Val(sprPLComp_Sheet1.Cells(61, 6).Value) + Val(sprPLComp_Sheet1.Cells(62, 6).Value) + Val(sprPLComp_Sheet1.Cells(63, 6).Value) + Val(sprPLComp_Sheet1.Cells(64, 6).Value) + Val(sprPLComp_Sheet1.Cells(65, 6).Value) + Val(sprPLComp_Sheet1.Cells(66, 6).Value) + Val(sprPLComp_Sheet1.Cells(67, 6).Value) + Val(sprPLComp_Sheet1.Cells(68, 6).Value) + Val(sprPLComp_Sheet1.Cells(69, 6).Value) + Val(sprPLComp_Sheet1.Cells(80, 6).Value) + Val(sprPLComp_Sheet1.Cells(81, 6).Value) + Val(sprPLComp_Sheet1.Cells(82, 6).Value) + Val(sprPLComp_Sheet1.Cells(86, 6).Value) + Val(sprPLComp_Sheet1.Cells(87, 6).Value) + Val(sprPLComp_Sheet1.Cells(88, 6).Value))
        ' Row 93 adds rows 91 and 92, and the next step takes it away from row 89 together with
        ' row 94.
        sprPLComp_Sheet1.Cells(93, 6).Text = Val(sprPLComp_Sheet1.Cells(92, 6).Value) + Val(sprPLComp_Sheet1.Cells(91, 6).Value)
        '95	Net profit cf to Balance sheet
        sprPLComp_Sheet1.Cells(95, 6).Text = Val(sprPLComp_Sheet1.Cells(89, 6).Value) - Val(sprPLComp_Sheet1.Cells(93, 6).Value) - Val(sprPLComp_Sheet1.Cells(94, 6).Value)
        '98	Net profit for the year
        sprPLComp_Sheet1.Cells(98, 6).Text = Val(sprPLComp_Sheet1.Cells(95, 6).Value) - Val(sprPLComp_Sheet1.Cells(96, 6).Value) - Val(sprPLComp_Sheet1.Cells(97, 6).Value)

        '100	net for year
        sprPLComp_Sheet1.Cells(100, 6).Text = Val(sprPLComp_Sheet1.Cells(98, 6).Value) + Val(sprPLComp_Sheet1.Cells(99, 6).Value)
        'other
        sprPLComp_Sheet1.Cells(107, 6).Text = Val(sprPLComp_Sheet1.Cells(102, 6).Value) + Val(sprPLComp_Sheet1.Cells(103, 6).Value) + Val(sprPLComp_Sheet1.Cells(104, 6).Value) + Val(sprPLComp_Sheet1.Cells(105, 6).Value) + Val(sprPLComp_Sheet1.Cells(106, 6).Value)
        ' Row 108 takes the row 107 total of rows 102 to 106 away from row 100.
        sprPLComp_Sheet1.Cells(108, 6).Text = Val(sprPLComp_Sheet1.Cells(100, 6).Value) - Val(sprPLComp_Sheet1.Cells(107, 6).Value)
        'After Tax Profit
        txtProfitAfterTaxPL.Text = Val(sprPLComp_Sheet1.Cells(98, 6).Value)
    End Sub

    ''' <summary>
    ''' Each MouseDown handler records the grid last clicked in activeSpread, so code elsewhere on
    ''' the form can act on that grid.
    ''' </summary>
    Private Sub sprManu_Ac_Ind_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprManu_Ac_Ind.MouseDown
        activeSpread = sprManu_Ac_Ind
    End Sub
    Private Sub spr_Trading_Ind_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr_Trading_Ind.MouseDown
        activeSpread = spr_Trading_Ind
    End Sub
    Private Sub sprPLAccountInd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLAccountInd.MouseDown
        activeSpread = sprPLAccountInd
    End Sub
    Private Sub sprPLComp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLComp.MouseDown
        activeSpread = sprPLComp
    End Sub
    Private Sub sprPLFirm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLFirm.MouseDown
        activeSpread = sprPLFirm
    End Sub

    ''' <summary>
    ''' Although the handler is named for preview, it is wired to the export-PDF menu item and runs
    ''' PrintPDF.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuExportPDF.Click
        Call PrintPDF()
    End Sub


End Class
