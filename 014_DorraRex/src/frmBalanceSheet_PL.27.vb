' Part of a form class that drives the balance sheet, profit and loss and depreciation
' spreadsheets. The hover and leave handlers restyle buttons by copying images from the btnGreen
' and btnViolet buttons. LoadLRSpradCombo fills drop-down lists from the particulars tables.
' CopyPreviousDataBase seeds empty Fin* tables from older tables. SaveAccountFormula stores sheet
' formulas per assessee, year and account, and mnuPreview_Click prints whichever sheet was last
' activated. The methods share form-level state: StrSql and dr as scratch values, activeSpread,
' strFY, intAssesseeNo, dtAssessee and the Connect helper.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each hover and leave pair copies btnGreen's image on hover and btnViolet's image on leave,
    ''' so those two buttons serve as image holders. Changing their images restyles every button
    ''' handled here.
    ''' </summary>
    Private Sub btnBSImport_MouseLeave(sender As Object, e As System.EventArgs) Handles btnBSImport.MouseLeave
        btnBSImport.BackgroundImage = btnViolet.BackgroundImage
    End Sub
    Private Sub btnSavePL_MouseHover(sender As Object, e As System.EventArgs) Handles btnSavePL.MouseHover
        btnSavePL.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnSavePL_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSavePL.MouseLeave
        btnSavePL.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnDeletePL_MouseHover(sender As Object, e As System.EventArgs) Handles btnDeletePL.MouseHover
        btnDeletePL.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnDeletePL_MouseLeave(sender As Object, e As System.EventArgs) Handles btnDeletePL.MouseLeave
        btnDeletePL.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnPLImport_MouseHover(sender As Object, e As System.EventArgs) Handles btnPLImport.MouseHover
        btnPLImport.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnPLImport_MouseLeave(sender As Object, e As System.EventArgs) Handles btnPLImport.MouseLeave
        btnPLImport.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnDepreciationSave_MouseHover(sender As Object, e As System.EventArgs) Handles btnDepreciationSave.MouseHover
        btnDepreciationSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnDepreciationSave_MouseLeave(sender As Object, e As System.EventArgs) Handles btnDepreciationSave.MouseLeave
        btnDepreciationSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnGrossSave_MouseHover(sender As Object, e As System.EventArgs) Handles btnGrossSave.MouseHover
        btnGrossSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnGrossSave_MouseLeave(sender As Object, e As System.EventArgs) Handles btnGrossSave.MouseLeave
        btnGrossSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub txtGorssExit_MouseHover(sender As Object, e As System.EventArgs) Handles txtGorssExit.MouseHover
        txtGorssExit.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub txtGorssExit_MouseLeave(sender As Object, e As System.EventArgs) Handles txtGorssExit.MouseLeave
        txtGorssExit.BackgroundImage = btnViolet.BackgroundImage
    End Sub
    Private Sub btnSave_MouseHover(sender As Object, e As System.EventArgs) Handles btnSave.MouseHover
        btnSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As System.EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As System.EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnDepreciation_MouseHover(sender As Object, e As System.EventArgs) Handles btnDepreciation.MouseHover
        btnDepreciation.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnDepreciation_MouseLeave(sender As Object, e As System.EventArgs) Handles btnDepreciation.MouseLeave
        ' While the depreciation panel is visible, the button keeps its green highlight so it
        ' reads as the active section. Only a hidden panel restores the violet image.
        If pnlDepreciation.Visible = False Then
            btnDepreciation.BackgroundImage = btnViolet.BackgroundImage
        End If
    End Sub

    Private Sub btnFinalAccount1_MouseHover(sender As Object, e As System.EventArgs) Handles btnFinalAccount1.MouseHover
        btnFinalAccount1.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnFinalAccount2_MouseHover(sender As Object, e As System.EventArgs) Handles btnFinalAccount2.MouseHover
        btnFinalAccount2.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnFinalAccount2_MouseLeave(sender As Object, e As System.EventArgs) Handles btnFinalAccount2.MouseLeave
    End Sub

    Private Sub btnDownloadXls_Click(sender As System.Object, e As System.EventArgs)
        Dim br As New WebBrowser
        br.Navigate("https://products.example/temp/TaxPro%20PL_BS.rar")

    End Sub

    ''' <summary>
    ''' Builds two editable combo cell types for the sheet. Column 1 gets the LHS particulars of the
    ''' given account group and column 5 gets the RHS particulars. A column whose query returns no
    ''' rows keeps the cell type it already had. Any runtime error jumps to ErrHand, which logs
    ''' under the frmFinancialDesktop label and reports, so the method never throws to its caller.
    ''' </summary>
    Private Sub LoadLRSpradCombo(ByRef Spread As SheetView, ByVal AcId As Short)
        On Error GoTo ErrHand
        Dim i As Short
        Dim strval() As String
        Dim content As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim dtAsst As New DataTable
        ' AcId is a Short, so its text is a plain number and goes into the SQL unquoted.
        StrSql = "Select * From FinLHSAccountParticulars" & " where AccountGroupID=" & AcId.ToString & ""
        dtAsst = Connect.GetTable(StrSql)
        If dtAsst.Rows.Count > 0 Then
            ' The array is sized to exactly the row count. For example, 4 matching rows give
            ' indexes 0 to 3, which become the combo items in table order.
            ReDim strval(dtAsst.Rows.Count - 1)
            For i = 0 To dtAsst.Rows.Count - 1
                strval(i) = dtAsst.Rows(i)("AccountParticulars").ToString
            Next

            content = New FarPoint.Win.Spread.CellType.ComboBoxCellType

            content.Editable = True
            ' At most 10 items show in the open list before it scrolls. Editable lets the user
            ' type a particular that is not in the list.
            content.MaxDrop = 10
            content.ListOffset = 0
            content.Items = strval
            Spread.Columns(1).CellType = content
        End If

        ' The variable is reassigned by the next GetTable call, so the RHS query starts from a
        ' fresh table.
        dtAsst.Clear()
        StrSql = "Select * From FinRHSAccountParticulars" & " where AccountGroupID=" & AcId.ToString & ""
        dtAsst = Connect.GetTable(StrSql)
        If dtAsst.Rows.Count > 0 Then
            ReDim strval(dtAsst.Rows.Count - 1)
            For i = 0 To dtAsst.Rows.Count - 1
                strval(i) = dtAsst.Rows(i)("AccountParticulars").ToString
            Next

            content = New FarPoint.Win.Spread.CellType.ComboBoxCellType

            content.Editable = True
            content.MaxDrop = 10
            content.ListOffset = 0
            content.Items = strval
            ' RHS items go to column 5 so they mirror the LHS list in column 1, matching the left
            ' and right halves of the sheet.
            Spread.Columns(5).CellType = content
        End If
        Exit Sub

ErrHand:
        LogError("frmFinancialDesktop - LoadLRSpradCombo()")
        ReportErrors()
    End Sub
    ''' <summary>
    ''' Copies three source tables into their Fin* counterparts: LHS particulars, RHS particulars
    ''' and account names. A target is only filled when it has no rows, so running this again leaves
    ''' populated tables untouched. Each block reads the source through a data reader on
    ''' cnOleFinDeskTop, which must already be open. It adds the rows to the DataTable from the
    ''' target's SELECT *, which supplies the schema, and writes them back with UpdateDataSet.
    ''' Errors go to err_ for logging and reporting.
    ''' </summary>
    Private Sub CopyPreviousDataBase()

        On Error GoTo err_

        Dim cmd As OleDbCommand
        Dim rset As OleDbDataReader
        Dim drowL As DataRow
        'Lhs Acc Particulars
        Dim lsql As String
        lsql = "SELECT * FROM FinLHSAccountParticulars"
        Dim dtLhs As DataTable
        dtLhs = Connect.GetTable(lsql)
        If dtLhs.Rows.Count <= 0 Then
            StrSql = "Select * from LHSAccountParticulars"
            cmd = New OleDbCommand(StrSql, cnOleFinDeskTop)
            rset = cmd.ExecuteReader
            If rset.HasRows = True Then

                Do While rset.Read = True
                    drowL = dtLhs.NewRow
                    ' Null values are replaced rather than copied. A missing group ID becomes "0"
                    ' and a missing particular becomes an empty string.
                    drowL("AccountGroupID") = IIf(IsDBNull(rset("AccountGroupID")), "0", rset("AccountGroupID"))
                    drowL("AccountParticulars") = IIf(IsDBNull(rset("AccountParticulars")), "", rset("AccountParticulars"))


                    dtLhs.Rows.Add(drowL)
                Loop
            End If
            rset.Close()

            Connect.UpdateDataSet(lsql, dtLhs)

        End If
        'Rhs Acc Particulars
        lsql = "SELECT * FROM FinRHSAccountParticulars"
        dtLhs = Connect.GetTable(lsql)
        ' The RHS block repeats the LHS steps with the same variables, reusing dtLhs for the RHS
        ' table.
        If dtLhs.Rows.Count <= 0 Then
            StrSql = "Select * from RHSAccountParticulars"
            dtLhs = Connect.GetTable(lsql)
            cmd = New OleDbCommand(StrSql, cnOleFinDeskTop)
            rset = cmd.ExecuteReader
            If rset.HasRows = True Then

                Do While rset.Read = True
                    drowL = dtLhs.NewRow
                    drowL("AccountGroupID") = IIf(IsDBNull(rset("AccountGroupID")), "0", rset("AccountGroupID"))
                    drowL("AccountParticulars") = IIf(IsDBNull(rset("AccountParticulars")), "", rset("AccountParticulars"))


                    dtLhs.Rows.Add(drowL)
                Loop
            End If
            rset.Close()

            Connect.UpdateDataSet(lsql, dtLhs)

        End If
        'Account Names
        lsql = "SELECT * FROM FinAccountNames"
        dtLhs = Connect.GetTable(lsql)
        If dtLhs.Rows.Count <= 0 Then
            StrSql = "Select * from AccountNames"
            cmd = New OleDbCommand(StrSql, cnOleFinDeskTop)
            rset = cmd.ExecuteReader
            ' AccGuId is declared once per copy, and each source row overwrites it before use.
            Dim AccGuId As String = ""
            If rset.HasRows = True Then

                Do While rset.Read = True
                    drowL = dtLhs.NewRow
                    drowL("AccountName") = IIf(IsDBNull(rset("AccountName")), "", rset("AccountName"))

                    ' The numeric group ID is converted to a group name for the target table. "0"
                    ' becomes "General", "1" becomes "Capital" and "2" becomes "Balance Sheet".
                    ' Any other value, for example "5", is stored unchanged, and a null is stored
                    ' as an empty string.
                    AccGuId = IIf(IsDBNull(rset("AccountGroupId")), "", rset("AccountGroupId"))

                    If AccGuId = "0" Then
                        AccGuId = "General"
                    ElseIf AccGuId = "1" Then
                        AccGuId = "Capital"
                    ElseIf AccGuId = "2" Then
                        AccGuId = "Balance Sheet"
                    End If

                    drowL("AccountGroupID") = AccGuId

                    dtLhs.Rows.Add(drowL)
                Loop
            End If
            rset.Close()

            Connect.UpdateDataSet(lsql, dtLhs)

        End If
        Exit Sub
err_:
        LogError("frmFinancialDesktop - CopyPreviousDataBase()")
        ReportErrors()
    End Sub

    ''' <summary>
    ''' Replaces every stored formula for one assessee, financial year and account by deleting the
    ''' old rows and inserting the current ones. Only columns 3 and 7 of the sheet are scanned. Each
    ''' cell with a formula becomes one row holding the column number, the row index as text and the
    ''' formula text. The delete filters on cboFY.Text while new rows carry strFY, so this assumes
    ''' both hold the same year. Single quotes in the year and account name are doubled to keep the
    ''' SQL literals intact.
    ''' </summary>
    Private Sub SaveAccountFormula(ByRef sprSpread As SheetView, ByVal strAccountName As String)
        Dim dtAs As DataTable

        StrSql = "Delete from FinAccountSheetFormula" & " where AssesseeNo=" & "'" & intAssesseeNo.ToString & "' AND FY=" & "'" & Replace(cboFY.Text, "'", "''") & "' AND AccountID='" & Replace(strAccountName, "'", "''") & "'"

        Connect.RunSql(StrSql)
        ' The SELECT runs right after the delete, so it normally returns an empty table that still
        ' has the target's columns. New rows are added to it.
        StrSql = "Select * from FinAccountSheetFormula" & " where AssesseeNo=" & "'" & intAssesseeNo.ToString & "' AND FY=" & "'" & Replace(cboFY.Text, "'", "''") & "' AND AccountID='" & Replace(strAccountName, "'", "''") & "'"

        dtAs = Connect.GetTable(StrSql)

        Dim i As Short
        ' The scan stops at NonEmptyRowCount, so rows past the last non-empty row are never read.
        ' A Short index limits the scan to 32767 rows.
        For i = 0 To sprSpread.NonEmptyRowCount - 1

            ' A worked case: formulas in row 2 of both columns 3 and 7 produce two rows. One has
            ' ColName 3 and RowName "2", and the other has ColName 7 and RowName "2".
            If sprSpread.Cells(i, 3).Formula <> "" Then
                dr = dtAs.NewRow

                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("FY") = strFY.ToString
                dr("ColName") = 3
                dr("RowName") = i.ToString
                dr("AccountID") = strAccountName
                dr("AccountFormula") = sprSpread.Cells(i, 3).Formula

                dtAs.Rows.Add(dr)
            End If
            If sprSpread.Cells(i, 7).Formula <> "" Then
                dr = dtAs.NewRow

                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("FY") = strFY.ToString
                dr("ColName") = 7
                dr("RowName") = i.ToString
                dr("AccountID") = strAccountName
                dr("AccountFormula") = sprSpread.Cells(i, 7).Formula

                dtAs.Rows.Add(dr)
            End If
        Next
        ' UpdateDataSet gets the same SELECT text so it can push the added rows back into
        ' FinAccountSheetFormula.
        Connect.UpdateDataSet(StrSql, dtAs)
    End Sub

    ''' <summary>
    ''' Prints the sheet stored in activeSpread and picks the titles by the control's Name. A name
    ''' that matches no branch does nothing. The header strings use FarPoint print codes for font
    ''' size, centering, bold on or off, and new line. They always take the assessee name from the
    ''' first row of dtAssessee, so that table must hold at least one row.
    ''' </summary>
    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        Dim strHeaderHead, strHeaderBody As String
        Dim i As Short
        ' activeSpread is empty until a sheet has been clicked, so the user is asked to click a
        ' sheet first.
        If activeSpread Is Nothing Then
            ShowMessage("Click on sheet after that Click here.")
            Exit Sub
        ElseIf activeSpread.Name = "sprBalSheetInd" Then

            ' The year after "March" is the first four characters of strFY plus one. For example,
            ' if strFY starts with 1234 the header prints 1235. Val returns 0 for text that is not
            ' numeric, which would print 1.
            strHeaderHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Balance Sheet" & "/fz""11""/n/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Left(strFY, 4)) + 1).ToString & "/n"
            strHeaderBody = "/fz""8""" & "TaxPro Financial Desktop Balance Sheet of " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " / F.Y. " & strFY
            ' Columns 5 and 7 are hidden only around the PrintSpreadSheet call and shown again
            ' afterwards. There is no error handling, so an exception during printing leaves them
            ' hidden.
            sprBalSheetInd_Sheet1.Columns(5).Visible = False
            sprBalSheetInd_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHeaderHead, strHeaderBody)
            sprBalSheetInd_Sheet1.Columns(5).Visible = True
            sprBalSheetInd_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprBSComp" Then

            strHeaderHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Balance Sheet" & "/fz""11""/n/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Left(strFY, 4)) + 1).ToString & "/n"
            strHeaderBody = "/fz""8""" & "TaxPro Financial Desktop Balance Sheet of " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " / F.Y. " & strFY
            sprBSComp_Sheet1.Columns(5).Visible = False
            sprBSComp_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHeaderHead, strHeaderBody)
            sprBSComp_Sheet1.Columns(5).Visible = True
            sprBSComp_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprBSFirm" Then

            strHeaderHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Balance Sheet" & "/fz""11""/n/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Left(strFY, 4)) + 1).ToString & "/n"
            strHeaderBody = "/fz""8""" & "TaxPro Financial Desktop Balance Sheet of " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " / F.Y. " & strFY
            sprBSFirm_Sheet1.Columns(5).Visible = False
            sprBSFirm_Sheet1.Columns(7).Visible = False

            PrintSpreadSheet(activeSpread, strHeaderHead, strHeaderBody)
            sprBSFirm_Sheet1.Columns(5).Visible = True
            sprBSFirm_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprPLAccountInd" Then

            ' The P&L branches use the same layout as the balance sheet branches, with "Profit &
            ' Loss Account" in the title and the footer.
            strHeaderHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Profit & Loss Account" & "/fz""11""/n/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Left(strFY, 4)) + 1).ToString & "/n"
            strHeaderBody = "/fz""8""" & "TaxPro Financial Desktop Profit & Loss Account of " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " /F.Y. " & strFY

            sprPLAccountInd_Sheet1.Columns(5).Visible = False
            sprPLAccountInd_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHeaderHead, strHeaderBody)
            sprPLAccountInd_Sheet1.Columns(7).Visible = True
            sprPLAccountInd_Sheet1.Columns(5).Visible = True
        ElseIf activeSpread.Name = "sprPLComp" Then

            strHeaderHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Profit & Loss Account" & "/fz""11""/n/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Left(strFY, 4)) + 1).ToString & "/n"
            strHeaderBody = "/fz""8""" & "TaxPro Financial Desktop Profit & Loss Account of " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " /F.Y. " & strFY

            sprPLComp_Sheet1.Columns(5).Visible = False
            sprPLComp_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHeaderHead, strHeaderBody)
            sprPLComp_Sheet1.Columns(5).Visible = True
            sprPLComp_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprPLFirm" Then

            strHeaderHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Profit & Loss Account" & "/fz""11""/n/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Left(strFY, 4)) + 1).ToString & "/n"
            strHeaderBody = "/fz""8""" & "TaxPro Financial Desktop Profit & Loss Account of " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " /F.Y. " & strFY

            sprPLFirm_Sheet1.Columns(5).Visible = False
            sprPLFirm_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHeaderHead, strHeaderBody)
            sprPLFirm_Sheet1.Columns(5).Visible = True
            sprPLFirm_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprDepChart" Then

            ' A temporary totals row goes two rows below the last non-empty row, which leaves one
            ' blank row as a gap. For example, with 10 non-empty rows the totals land in row 12.
            ' If the sheet has only 12 rows, it grows to 15 first so the row exists.
            i = sprDepChart_Sheet1.NonEmptyRowCount + 2
            If i >= sprDepChart_Sheet1.RowCount Then sprDepChart_Sheet1.RowCount += 3

            ' Column 20 is left out of the printout only. It is shown again after printing.
            sprDepChart_Sheet1.Columns(20).Visible = False

            ' The totals are read from the form's text boxes through Val, so blank or non-numeric
            ' text prints as 0.
            sprDepChart_Sheet1.Cells(i, 8).Value = Val(txtSalesConsideration.Text)
            sprDepChart_Sheet1.Cells(i, 9).Value = Val(txtFullRate1.Text)
            sprDepChart_Sheet1.Cells(i, 10).Value = Val(txtHalfRate1.Text)
            sprDepChart_Sheet1.Cells(i, 11).Value = Val(txtTotalValue.Text)
            sprDepChart_Sheet1.Cells(i, 13).Value = Val(txtFullRate2.Text)
            sprDepChart_Sheet1.Cells(i, 14).Value = Val(txtHalfRate2.Text)
            sprDepChart_Sheet1.Cells(i, 21).Value = Val(txtTotalDepriciation.Text)
            sprDepChart_Sheet1.Cells(i, 23).Value = Val(txtClosingBal.Text)
            sprDepChart_Sheet1.Cells(i, 24).Value = Val(txtSTCG.Text)
            ' Each total cell gets a thin black bevel border so the totals row stands apart from
            ' the detail rows on paper.
            sprDepChart_Sheet1.Cells(i, 8).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(i, 9).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(i, 10).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(i, 11).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(i, 13).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(i, 14).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(i, 21).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(i, 23).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart_Sheet1.Cells(i, 24).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            ' The depreciation header uses txtDepDate.Text as its date line instead of the year
            ' computed from strFY.
            strHeaderHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Depreciation Chart" & "/fz""11""/n/c/fb0" & txtDepDate.Text & "/n"
            strHeaderBody = "/fz""8""" & "TaxPro Financial Desktop Depreciation " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " / F.Y." & strFY
            PrintSpreadSheet(activeSpread, strHeaderHead, strHeaderBody)
            sprDepChart_Sheet1.Columns(20).Visible = True
            ' The temporary totals row is removed so the on-screen sheet keeps only its data. Any
            ' rows added to make room for it stay on the sheet.
            sprDepChart_Sheet1.RemoveRows(i, 1)

        ElseIf activeSpread.Name = "sprDepChart2" Then
            ' The second chart uses the same temporary-row approach with its own total boxes. No
            ' column is hidden here, and the footer year comes from cboDep2FY.Text rather than
            ' strFY.
            i = sprDepChart2_Sheet1.NonEmptyRowCount + 2
            If i >= sprDepChart2_Sheet1.RowCount Then sprDepChart2_Sheet1.RowCount += 3
            sprDepChart2_Sheet1.Cells(i, 4).Value = Val(txtComPurchase.Text)
            sprDepChart2_Sheet1.Cells(i, 5).Value = Val(txtComWDV.Text)
            sprDepChart2_Sheet1.Cells(i, 6).Value = Val(txtComAddition.Text)
            sprDepChart2_Sheet1.Cells(i, 8).Value = Val(txtComSalvage.Text)
            sprDepChart2_Sheet1.Cells(i, 10).Value = Val(txtComSale.Text)
            sprDepChart2_Sheet1.Cells(i, 15).Value = Val(txtComDep.Text)
            sprDepChart2_Sheet1.Cells(i, 16).Value = Val(txtComNetBlock.Text)
            sprDepChart2_Sheet1.Cells(i, 4).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(i, 5).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(i, 6).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(i, 10).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(i, 15).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)
            sprDepChart2_Sheet1.Cells(i, 16).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, True, False, False)

            strHeaderHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Depreciation Chart" & "/fz""11""/n/c/fb0" & txtDepDate.Text & "/n"
            strHeaderBody = "/fz""8""" & "TaxPro Financial Desktop Depreciation " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " / F.Y." & cboDep2FY.Text
            PrintSpreadSheet(activeSpread, strHeaderHead, strHeaderBody)
            sprDepChart2_Sheet1.RemoveRows(i, 1)

        End If
    End Sub
End Class
