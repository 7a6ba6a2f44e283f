' Saves, deletes, exports and prints the profit-and-loss detail data for one assessee and
' financial year, using a manufacturing sheet, a trading sheet and a P&L sheet. Rows typed into
' the sprBSDetails grid go to IT_TablePrint for the bad-debts header and to FinAmountDetails for
' every other header. After a save, the grid total is written back into the account-sheet cell
' that opened the grid, and the sheets are recomputed through their Change handlers.
' intPANStatusType picks the P&L sheet and its table: 0 means sprPLAccountInd with FinPLIndOrHUF,
' 1 means sprPLComp with FinPLCompany, and 2 means sprPLFirm with FinPLFirm. Every handler shares
' form-level state such as intAssesseeNo, strFY, cboBusinessPL19 and activeSpread, so the
' assessee, the year and the business must be set before saving or deleting.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the stored detail rows for the current header and business with the grid's
    ''' contents. Old rows are deleted first and each non-empty grid row is then inserted, so saving
    ''' twice does not duplicate rows. strAccountType is only passed on to CalculateTotalBSPL.
    ''' </summary>
    Private Sub SaveAmountDetails(ByVal strAccountType As String)
        Dim intROWNO As Short
        ' The label text is compared exactly to choose the target table, so any other wording of
        ' the header sends the rows to FinAmountDetails.
        If lblHD.Text = "Bad debts more than 1 lakh-PL Account" Then
            ' Single quotes in the business name are doubled to keep the SQL literal intact. The
            ' delete clears all earlier bad-debt rows for this assessee, year and business before
            ' the inserts below.
            StrSql = "Delete from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strFY & "' and Description='PLBaddbts' and ITRType='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
            RunSql(StrSql)
            ' NonEmptyRowCount bounds the loop, so an empty grid inserts nothing and leaves the
            ' rows for this key cleared. The counter is a Short.
            For intROWNO = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
                StrSql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
                If blnIsMySql = False Then
                    ' The condition parses as (State = Open) = False, so the connection is opened
                    ' only when it is not already open, and it is left open afterwards.
                    If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                    ' A new command is built for each row. Values are bound as named parameters
                    ' instead of being concatenated into the SQL text.
                    Dim cmd As New SqlCommand(StrSql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strFY.ToString)
                    cmd.Parameters.AddWithValue("Description", "PLBaddbts")
                    cmd.Parameters.AddWithValue("Col1", sprBSDetails_Sheet1.Cells(intROWNO, 0).Text)
                    cmd.Parameters.AddWithValue("Col2", sprBSDetails_Sheet1.Cells(intROWNO, 1).Text)
                    cmd.Parameters.AddWithValue("Col3", sprBSDetails_Sheet1.Cells(intROWNO, 2).Text)
                    cmd.Parameters.AddWithValue("Col4", sprBSDetails_Sheet1.Cells(intROWNO, 3).Text)
                    cmd.Parameters.AddWithValue("Col5", sprBSDetails_Sheet1.Cells(intROWNO, 4).Text)
                    cmd.Parameters.AddWithValue("Col6", sprBSDetails_Sheet1.Cells(intROWNO, 5).Text)
                    cmd.Parameters.AddWithValue("Col7", sprBSDetails_Sheet1.Cells(intROWNO, 6).Text)
                    cmd.Parameters.AddWithValue("Col8", sprBSDetails_Sheet1.Cells(intROWNO, 7).Text)
                    cmd.Parameters.AddWithValue("Col9", sprBSDetails_Sheet1.Cells(intROWNO, 8).Text)
                    cmd.Parameters.AddWithValue("Col10", sprBSDetails_Sheet1.Cells(intROWNO, 9).Text)
                    cmd.Parameters.AddWithValue("ITRType", cboBusinessPL19.Text)
                    cmd.ExecuteNonQuery()
                Else
                    ' The MySQL branch binds the same named parameters against the MySQL
                    ' connection, which is opened on demand in the same way.
                    If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                    Dim cmdmysql As New MySqlCommand(StrSql, cnTPITMysql)
                    cmdmysql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmdmysql.Parameters.AddWithValue("AY", strFY.ToString)
                    cmdmysql.Parameters.AddWithValue("Description", "PLBaddbts")
                    cmdmysql.Parameters.AddWithValue("Col1", sprBSDetails_Sheet1.Cells(intROWNO, 0).Text)
                    ' On MySQL, Col2 receives the numeric Val of the cell value instead of its
                    ' text. Val yields 0 for a blank or non-numeric cell.
                    cmdmysql.Parameters.AddWithValue("Col2", Val(sprBSDetails_Sheet1.Cells(intROWNO, 1).Value))
                    cmdmysql.Parameters.AddWithValue("Col3", sprBSDetails_Sheet1.Cells(intROWNO, 2).Text)
                    cmdmysql.Parameters.AddWithValue("Col4", sprBSDetails_Sheet1.Cells(intROWNO, 3).Text)
                    cmdmysql.Parameters.AddWithValue("Col5", sprBSDetails_Sheet1.Cells(intROWNO, 4).Text)
                    cmdmysql.Parameters.AddWithValue("Col6", sprBSDetails_Sheet1.Cells(intROWNO, 5).Text)
                    cmdmysql.Parameters.AddWithValue("Col7", sprBSDetails_Sheet1.Cells(intROWNO, 6).Text)
                    cmdmysql.Parameters.AddWithValue("Col8", sprBSDetails_Sheet1.Cells(intROWNO, 7).Text)
                    cmdmysql.Parameters.AddWithValue("Col9", sprBSDetails_Sheet1.Cells(intROWNO, 8).Text)
                    cmdmysql.Parameters.AddWithValue("Col10", sprBSDetails_Sheet1.Cells(intROWNO, 9).Text)
                    cmdmysql.Parameters.AddWithValue("ITRType", cboBusinessPL19.Text)
                    cmdmysql.ExecuteNonQuery()
                End If
            Next intROWNO
        Else
            ' Deletes the existing FinAmountDetails rows for this header and business under
            ' AccountType 'PL'. Quotes in the header and business name are doubled first.
            StrSql = "Delete  from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "' and AccountType='PL'"
            RunSql(StrSql)

            ' The filter is the same as the delete just run, so this normally returns an empty
            ' table. The table supplies the FinAmountDetails schema for NewRow, and the same query
            ' goes to UpdateDataSet below.
            StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "'and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "'and AccountType='PL'"
            Dim dtupdate As DataTable = GetTable(StrSql)
            Dim drwUpdate As DataRow
            ' Each non-empty grid row becomes one new DataRow. Column 0 is stored as the
            ' description and column 1 as the amount.
            For intErrorNo = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
                drwUpdate = dtupdate.NewRow
                drwUpdate("AssesseeNo") = intAssesseeNo.ToString
                drwUpdate("FY") = strFY
                drwUpdate("Header") = lblHD.Text
                drwUpdate("Discription") = sprBSDetails_Sheet1.Cells(intErrorNo, 0).Text
                ' Val turns a blank or non-numeric amount cell into 0, so such a row is still
                ' stored, with a zero amount.
                drwUpdate("Amount") = Val(sprBSDetails_Sheet1.Cells(intErrorNo, 1).Value)
                drwUpdate("BusinessName") = cboBusinessPL19.Text
                drwUpdate("AccountType") = strDetailsAcType
                dtupdate.Rows.Add(drwUpdate)
            Next
            ' Hands the filled table and its select text to UpdateDataSet to persist the added
            ' rows. The table is disposed only after that call returns.
            UpdateDataSet(StrSql, dtupdate)
            dtupdate.Dispose()
        End If
        ' Pushes the grid total into the sheet cell recorded in intDetailRowNo and intDetailColNo
        ' before recalculating, so the totals include it. Val makes a blank total 0.
        sprActiveSheet.Cells(intDetailRowNo, intDetailColNo).Value = Val(txtBSTotal.Text)
        Call CalculateTotalBSPL(strAccountType)
    End Sub
    ''' <summary>
    ''' Recomputes the sheets by calling their Change handlers with Nothing for sender and e. Every
    ''' branch runs manufacturing first, then trading, then a P&amp;L sheet. Status 0 uses the
    ''' individual sheet, 1 the company sheet, and any other value the firm sheet.
    ''' </summary>
    Private Sub CalculateTotalBSPL(ByVal strAccountType As String)
        If intPANStatusType = 0 Then
            Call sprManu_Ac_Ind_Change(Nothing, Nothing)
            Call spr_Trading_Ind_Change(Nothing, Nothing)
            Call sprPLAccountInd_Change(Nothing, Nothing)
        ElseIf intPANStatusType = 1 Then
            Call sprManu_Ac_Ind_Change(Nothing, Nothing)
            Call spr_Trading_Ind_Change(Nothing, Nothing)
            Call sprPLComp_Change(Nothing, Nothing)
        Else
            Call sprManu_Ac_Ind_Change(Nothing, Nothing)
            Call spr_Trading_Ind_Change(Nothing, Nothing)
            Call sprPLFirm_Change(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Acts only when the last sheet clicked was the detail grid; any other active sheet is
    ''' silently ignored. activeSpread is set by MouseDown handlers such as sprBSDetails_MouseDown.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        If activeSpread Is Nothing Then
            ShowMessage("Click on sheet after that Click here.")
            Exit Sub
        End If
        Select Case activeSpread.Name
            Case "sprBSDetails"
                ' After the rows are removed, sprBSDetails_Change is run so the totals that depend
                ' on the grid are recalculated.
                DeleteRows(activeSpread)
                Call sprBSDetails_Change(Nothing, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Exports the manufacturing sheet, the trading sheet and the status's P&amp;L sheet each to
    ''' its own file in the folder of the chosen path. mergexcelfile then combines them into the
    ''' chosen file.
    ''' </summary>
    Private Sub mnuExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExportExcel.Click
        If activeSpread Is Nothing Then
            ShowMessage("Click on sheet after that Click here.")
            Exit Sub
        End If
        Dim savefiledialog1 As New SaveFileDialog
        Dim strSourceName As String
        savefiledialog1.Filter = "Microsoft Excel Files (*.xls)|*.xls"
        savefiledialog1.FilterIndex = 1
        ' The default file name is built from row 0 of dtAssessee, so that table must hold at
        ' least one row.
        savefiledialog1.FileName = dtAssessee.Rows(0)("AssesseeName").ToString & " PL 1"

        ' Cancelling the dialog leaves before any file is written.
        If savefiledialog1.ShowDialog <> DialogResult.Cancel Then
            strSourceName = savefiledialog1.FileName
        Else
            Exit Sub
        End If
        ' Example: for a chosen path of C:\Out\X.xls, the three sheets are written as C:\Out\Manu
        ' plus strFY, C:\Out\Trading plus strFY and C:\Out\P and L plus strFY. The P&L name has no
        ' space before the year.
        Dim strStartupPath As String = My.Computer.FileSystem.GetParentPath(strSourceName)

        Call ExportheetToExcelwithMerge(sprManu_Ac_Ind, strStartupPath & "\Manu " & strFY.ToString)
        Call ExportheetToExcelwithMerge(spr_Trading_Ind, strStartupPath & "\Trading " & strFY.ToString)

        ' Only the values 0, 1 and 2 export a P&L sheet. The merge call below names the same three
        ' base names in every case.
        Select Case intPANStatusType
            Case 0
                Call ExportheetToExcelwithMerge(sprPLAccountInd, strStartupPath & "\P and L" & strFY.ToString)
            Case 1
                Call ExportheetToExcelwithMerge(sprPLComp, strStartupPath & "\P and L" & strFY.ToString)
            Case 2
                Call ExportheetToExcelwithMerge(sprPLFirm, strStartupPath & "\P and L" & strFY.ToString)
        End Select
        Call mergexcelfile(strSourceName, "Manu " & strFY.ToString, "Trading " & strFY.ToString, "P and L" & strFY.ToString)
    End Sub
    ''' <summary>
    ''' Marks the detail grid as the target for the Delete Row and Export menu items.
    ''' </summary>
    Private Sub sprBSDetails_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles sprBSDetails.MouseDown
        activeSpread = sprBSDetails
    End Sub
    ''' <summary>
    ''' Fills the Word template Report\PL through Syncfusion DocIO. The Name, Title and FY bookmarks
    ''' get the assessee name and year in bold 8-point Arial. The manufacturing, trading and P&amp;L
    ''' sheets are then written into tables 0, 1 and 2 of the first section. Each sheet row gives a
    ''' serial number, columns 0 to 4 joined with spaces, and the amount from column 6.
    ''' </summary>
    Private Sub btnPLImport_Click(sender As Object, e As EventArgs) Handles btnPLPrint.Click
        ' Any runtime error from here on jumps to L1.
        On Error GoTo L1
        Dim strFileName, strReport As Object
        Me.Cursor = Cursors.WaitCursor
        strReport = Application.StartupPath & "\Report\PL"
        Dim WordDoc, WordDoc1 As Syncfusion.DocIO.DLS.WordDocument
        strFileName = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString & "_PL.docx"
        ' The template path has no extension, and FormatType.Automatic lets DocIO detect the file
        ' format.
        WordDoc1 = New Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath & "\Report\PL", Syncfusion.DocIO.FormatType.Automatic)
        WordDoc = WordDoc1
        Dim ParaBookMark As Syncfusion.DocIO.DLS.BookmarksNavigator
        ParaBookMark = New Syncfusion.DocIO.DLS.BookmarksNavigator(WordDoc)
        Dim CellCharacterFormat As Syncfusion.DocIO.DLS.WCharacterFormat
        ' One bold 8-point Arial format object is built here and applied to every bookmark text
        ' and every table cell below.
        CellCharacterFormat = New Syncfusion.DocIO.DLS.WCharacterFormat(WordDoc)
        CellCharacterFormat.Bold = True
        CellCharacterFormat.FontSize = 8
        CellCharacterFormat.FontName = "Arial"


        ParaBookMark.MoveToBookmark("Name")
        ParaBookMark.InsertText(dtAssessee.Rows(0)("AssesseeName").ToString).ApplyCharacterFormat(CellCharacterFormat)

        ParaBookMark.MoveToBookmark("Title")
        ParaBookMark.InsertText("Profit and Loss Account for the Financial Year " & strFY.ToString).ApplyCharacterFormat(CellCharacterFormat)

        ParaBookMark.MoveToBookmark("FY")
        ParaBookMark.InsertText(strFY).ApplyCharacterFormat(CellCharacterFormat)
        Dim TableNo2Row As Short = 0
        Dim ITRTable2 As Syncfusion.DocIO.DLS.IWTable
        Dim RowCount1 As Short
        TableNo2Row = 0
        ' Table rows start at index 2, so sheet row n fills table row n+2. For example, sheet row
        ' 0 goes to table row 2 with serial "1".
        ITRTable2 = WordDoc.Sections(0).Tables(0)

        For RowCount1 = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1 Step 1
            TableNo2Row = RowCount1 + 2
            CType(ITRTable2(TableNo2Row, 0), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(CStr(RowCount1 + 1)).ApplyCharacterFormat(CellCharacterFormat)
            CType(ITRTable2(TableNo2Row, 1), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(RowCount1, 0).Text & "   " & sprManu_Ac_Ind_Sheet1.Cells(RowCount1, 1).Text & "   " & sprManu_Ac_Ind_Sheet1.Cells(RowCount1, 2).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(RowCount1, 3).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(RowCount1, 4).Text).ApplyCharacterFormat(CellCharacterFormat)
            CType(ITRTable2(TableNo2Row, 2), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(RowCount1, 6).Text).ApplyCharacterFormat(CellCharacterFormat)
        Next

        ' The trading table continues from the last row index used in table 0 and advances by one
        ' for each trading row. The serial goes to row TableNo7Row+2, while the text and amount go
        ' one row above it. Example: after 3 manufacturing rows TableNo2Row is 4, so the first
        ' trading serial lands in row 6 and its text in row 5.
        Dim TableNo7Row As Short
        TableNo7Row = TableNo2Row
        ITRTable2 = WordDoc.Sections(0).Tables(1)
        For RowCount1 = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 1 Step 1
            TableNo2Row = TableNo7Row + 2
            CType(ITRTable2(TableNo2Row, 0), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(CStr(RowCount1 + 1)).ApplyCharacterFormat(CellCharacterFormat)
            CType(ITRTable2(TableNo2Row - 1, 1), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(RowCount1, 0).Text & "   " & spr_Trading_Ind_Sheet1.Cells(RowCount1, 1).Text & "   " & spr_Trading_Ind_Sheet1.Cells(RowCount1, 2).Text & " " & spr_Trading_Ind_Sheet1.Cells(RowCount1, 3).Text & " " & spr_Trading_Ind_Sheet1.Cells(RowCount1, 4).Text).ApplyCharacterFormat(CellCharacterFormat)
            CType(ITRTable2(TableNo2Row - 1, 2), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(RowCount1, 6).Text).ApplyCharacterFormat(CellCharacterFormat)
            TableNo7Row = TableNo7Row + 1
        Next

        ' The P&L table continues from TableNo7Row with an offset of 1: the serial goes to
        ' TableNo8Row+1 and the text and amount to TableNo8Row. Continuing the example, 2 trading
        ' rows leave TableNo7Row at 6, so the first P&L serial lands in row 7 and its text in row
        ' 6.
        Dim RowCount7 As Short
        If intPANStatusType = 0 Then
            Dim TableNo8Row As Short
            TableNo8Row = TableNo7Row
            ITRTable2 = WordDoc.Sections(0).Tables(2)
            For RowCount7 = 0 To sprPLAccountInd_Sheet1.NonEmptyRowCount - 1 Step 1
                TableNo2Row = TableNo8Row + 1
                CType(ITRTable2(TableNo2Row, 0), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(CStr(RowCount7 + 1)).ApplyCharacterFormat(CellCharacterFormat)
                CType(ITRTable2(TableNo2Row - 1, 1), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(RowCount7, 0).Text & "   " & sprPLAccountInd_Sheet1.Cells(RowCount7, 1).Text & "   " & sprPLAccountInd_Sheet1.Cells(RowCount7, 2).Text & " " & sprPLAccountInd_Sheet1.Cells(RowCount7, 3).Text & " " & sprPLAccountInd_Sheet1.Cells(RowCount7, 4).Text).ApplyCharacterFormat(CellCharacterFormat)
                CType(ITRTable2(TableNo2Row - 1, 2), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(RowCount7, 6).Text).ApplyCharacterFormat(CellCharacterFormat)
                TableNo8Row = TableNo8Row + 1
            Next
        ElseIf intPANStatusType = 1 Then
            Dim TableNo8Row As Short
            TableNo8Row = TableNo7Row
            ITRTable2 = WordDoc.Sections(0).Tables(2)
            For RowCount7 = 0 To sprPLComp_Sheet1.NonEmptyRowCount - 1 Step 1
                TableNo2Row = TableNo8Row + 1
                CType(ITRTable2(TableNo2Row, 0), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(CStr(RowCount7 + 1)).ApplyCharacterFormat(CellCharacterFormat)
                CType(ITRTable2(TableNo2Row - 1, 1), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(sprPLComp_Sheet1.Cells(RowCount7, 0).Text & "   " & sprPLComp_Sheet1.Cells(RowCount7, 1).Text & "   " & sprPLComp_Sheet1.Cells(RowCount7, 2).Text & " " & sprPLComp_Sheet1.Cells(RowCount7, 3).Text & " " & sprPLComp_Sheet1.Cells(RowCount7, 4).Text).ApplyCharacterFormat(CellCharacterFormat)
                CType(ITRTable2(TableNo2Row - 1, 2), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(sprPLComp_Sheet1.Cells(RowCount7, 6).Text).ApplyCharacterFormat(CellCharacterFormat)
                TableNo8Row = TableNo8Row + 1
            Next
        ElseIf intPANStatusType = 2 Then
            Dim TableNo8Row As Short
            TableNo8Row = TableNo7Row
            ITRTable2 = WordDoc.Sections(0).Tables(2)
            For RowCount7 = 0 To sprPLFirm_Sheet1.NonEmptyRowCount - 1 Step 1
                TableNo2Row = TableNo8Row + 1
                CType(ITRTable2(TableNo2Row, 0), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(CStr(RowCount7 + 1)).ApplyCharacterFormat(CellCharacterFormat)
                CType(ITRTable2(TableNo2Row - 1, 1), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(RowCount7, 0).Text & "   " & sprPLFirm_Sheet1.Cells(RowCount7, 1).Text & "   " & sprPLFirm_Sheet1.Cells(RowCount7, 2).Text & " " & sprPLFirm_Sheet1.Cells(RowCount7, 3).Text & " " & sprPLFirm_Sheet1.Cells(RowCount7, 4).Text).ApplyCharacterFormat(CellCharacterFormat)
                CType(ITRTable2(TableNo2Row - 1, 2), Syncfusion.DocIO.DLS.WTableCell).AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(RowCount7, 6).Text).ApplyCharacterFormat(CellCharacterFormat)
                TableNo8Row = TableNo8Row + 1
            Next
        End If
        ' The wait cursor is reset only on the normal path that reaches this line.
        Me.Cursor = Cursors.Default
L0:
        Exit Sub
' Logs and reports the error. If the message says a file is in use, the PAN-named .docx is opened
' with Process.Start; otherwise execution resumes at L0 and the method leaves.
L1:
        LogError("frmPL_2019 - Preview")
        ReportErrors()
        If Err.Description.Contains("because it is being used by another process.") Then
            Dim intProcessId As Integer = Process.Start(strFileName).Id
        Else
            Resume L0
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, clears amount columns 6 and 7 of the manufacturing, trading and status
    ''' P&amp;L sheets, deletes the stored P&amp;L rows, clears the detail grid and reloads the
    ''' business list. Any error jumps to L0, which logs it.
    ''' </summary>
    Private Sub btnDeletePL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeletePL.Click
        On Error GoTo L0
        If MsgBox("Are you sure want to delete Profit && Loss a/c Data", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim MfgCount, TradingCount, plCount As Short
            Dim strCName As String

            ' strCName picks the P&L table that matches the status and is used by the deletes and
            ' the reload below.
            Select Case intPANStatusType
                Case 0
                    strCName = "FinPLIndOrHUF"
                    For MfgCount = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1 Step 1
                        sprManu_Ac_Ind_Sheet1.Cells(MfgCount, 6).Value = Nothing
                        sprManu_Ac_Ind_Sheet1.Cells(MfgCount, 7).Value = Nothing
                    Next
                    For TradingCount = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 1 Step 1
                        spr_Trading_Ind_Sheet1.Cells(TradingCount, 6).Value = Nothing
                        spr_Trading_Ind_Sheet1.Cells(TradingCount, 7).Value = Nothing
                    Next

                    For plCount = 0 To sprPLAccountInd_Sheet1.NonEmptyRowCount - 1 Step 1
                        sprPLAccountInd_Sheet1.Cells(plCount, 6).Value = Nothing
                        sprPLAccountInd_Sheet1.Cells(plCount, 7).Value = Nothing
                    Next
                Case 1
                    strCName = "FinPLCompany"
                    For MfgCount = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1 Step 1
                        sprManu_Ac_Ind_Sheet1.Cells(MfgCount, 6).Value = Nothing
                        sprManu_Ac_Ind_Sheet1.Cells(MfgCount, 7).Value = Nothing
                    Next
                    For TradingCount = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 1 Step 1
                        spr_Trading_Ind_Sheet1.Cells(TradingCount, 6).Value = Nothing
                        spr_Trading_Ind_Sheet1.Cells(TradingCount, 7).Value = Nothing
                    Next

                    For plCount = 0 To sprPLComp_Sheet1.NonEmptyRowCount - 1 Step 1
                        sprPLComp_Sheet1.Cells(plCount, 6).Value = Nothing
                        sprPLComp_Sheet1.Cells(plCount, 7).Value = Nothing
                    Next
                Case 2
                    strCName = "FinPLFirm"
                    For MfgCount = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1 Step 1
                        sprManu_Ac_Ind_Sheet1.Cells(MfgCount, 6).Value = Nothing
                        sprManu_Ac_Ind_Sheet1.Cells(MfgCount, 7).Value = Nothing
                    Next

                    For TradingCount = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 1 Step 1
                        spr_Trading_Ind_Sheet1.Cells(TradingCount, 6).Value = Nothing
                        spr_Trading_Ind_Sheet1.Cells(TradingCount, 7).Value = Nothing
                    Next

                    For plCount = 0 To sprPLFirm_Sheet1.NonEmptyRowCount - 1 Step 1
                        sprPLFirm_Sheet1.Cells(plCount, 6).Value = Nothing
                        sprPLFirm_Sheet1.Cells(plCount, 7).Value = Nothing
                    Next
            End Select
            ' When no business is selected and the combo holds exactly one item, all rows for the
            ' assessee and year are deleted. Otherwise only the selected business's rows are
            ' removed from both tables.
            If cboBusinessPL19.Text = "" And cboBusinessPL19.Items.Count = 1 Then
                StrSql = "Delete from " & strCName & " where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "'"
                RunSql(StrSql)
                StrSql = "Delete from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' AND AccountType='PL'"
                RunSql(StrSql)
                ' The last argument True makes ClearRange remove data only and keep cell
                ' formatting. The range spans the grid's non-empty rows and columns.
                sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
                cboBusinessPL19.Items.Clear()
                ' Reloading the business list after the delete drops the deleted business from the
                ' combo. If no rows remain for strFY, FillPLBusinessName falls back to last year's
                ' names.
                FillPLBusinessName(strCName)
            Else
                StrSql = "Delete from " & strCName & " where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
                RunSql(StrSql)
                StrSql = "Delete from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "' AND AccountType='PL'"
                RunSql(StrSql)
                sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
                cboBusinessPL19.Items.Clear()
                FillPLBusinessName(strCName)
            End If
        End If
        Exit Sub
L0:
        LogError("frmFinancialDesktop - btnDeletePL")
        ReportErrors()
    End Sub
    ''' <summary>
    ''' Fills the business combo from the given P&amp;L table for the assessee and strFY. If that
    ''' year has no rows, it falls back to strPreFY so the combo still offers last year's
    ''' businesses. Single quotes are removed from each name before it is added.
    ''' </summary>
    Private Sub FillPLBusinessName(ByVal strBussName As String)
        cboBusinessPL19.Items.Clear()
        Dim dtresult As DataTable
        StrSql = "Select BusinessName from " & strBussName & " where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
        dtresult = GetTable(StrSql)
        Dim strBName As String = ""
        ' The fallback runs only when the current year returns no rows; if both years are empty,
        ' the combo stays empty.
        If dtresult.Rows.Count > 0 Then
            For i = 0 To dtresult.Rows.Count - 1
                strBName = dtresult.Rows(i)("BusinessName").ToString
                cboBusinessPL19.Items.Add(strBName.Replace("'", ""))
            Next
        Else
            StrSql = "Select BusinessName from " & strBussName & " where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strPreFY.ToString & "'"
            dtresult = GetTable(StrSql)
            For i = 0 To dtresult.Rows.Count - 1
                strBName = dtresult.Rows(i)("BusinessName").ToString
                cboBusinessPL19.Items.Add(strBName.Replace("'", ""))
            Next
        End If
        dtresult.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads the sheets for the chosen business unless blnFormload is True, so filling the combo
    ''' during form load does not start a reload.
    ''' </summary>
    Private Sub cboBusinessPL19_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBusinessPL19.SelectedIndexChanged
        If blnFormload = True Then Exit Sub
        ' The sheets are cleared first so the loader for this status writes onto empty sheets
        ' rather than on top of the previous business's values.
        Call ClearSheetData()
        Select Case intPANStatusType
            Case 0
                Call LoadPLIndOrHUF(strFY)
            Case 1
                Call LoadPLCompany(strFY)
            Case 2
                Call LoadPLFirm(strFY)
        End Select
    End Sub
End Class
