' Handles the capital gain form's navigation buttons, hover styling and Enter-key movement in the
' main gain grid, and imports transaction rows into that grid. A CSV file is loaded into
' sprExcel_Sheet1 and then handed to a row mapper. An Excel workbook is read through the ACE OLE
' DB provider into a DataTable and mapped directly. ImportAIScsvFile also maps rows out of
' sprExcel_Sheet1. Every importer writes raw cells into sprCapitalGain_Sheet1, runs
' CapitalGainCalculation on each row, and then runs CalculateCapitalGainBreakUp and
' CalculateTotal, in that order. The flags blnCntrl and blnImportExcel, the activeSpread reference
' and the deemed gain amounts are set here and shared with the rest of the class.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blnCntrl is set before TsbNext_Click runs, so that handler sees it as True. The form is then
    ''' hidden rather than closed, so its instance and grid contents stay in memory while the
    ''' business form is shown.
    ''' </summary>
    Private Sub btnBusiness_Click(sender As Object, e As EventArgs) Handles btnBusiness.Click
        blnCntrl = True
        Call TsbNext_Click(sender, e)
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Follows the same order as btnBusiness_Click: set the flag, run TsbNext_Click, show the
    ''' deduction form, then hide this form.
    ''' </summary>
    Private Sub btnDeduction_Click(sender As Object, e As EventArgs) Handles btnDeduction.Click
        blnCntrl = True
        Call TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Every hover and leave handler below passes its button to the shared BriteRexMain routines,
    ''' so all navigation buttons share one visual behaviour.
    ''' </summary>
    Private Sub btnBusiness_MouseHover(sender As Object, e As EventArgs) Handles btnBusiness.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnBusiness_MouseLeave(sender As Object, e As EventArgs) Handles btnBusiness.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    Private Sub btnCG_MouseHover(sender As Object, e As EventArgs) Handles btnCG.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnCG_MouseLeave(sender As Object, e As EventArgs) Handles btnCG.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    Private Sub btnCGOthers_MouseHover(sender As Object, e As EventArgs) Handles btnCGOthers.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnCGOthers_MouseLeave(sender As Object, e As EventArgs) Handles btnCGOthers.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    Private Sub btnDeduction_MouseHover(sender As Object, e As EventArgs) Handles btnDeduction.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnDeduction_MouseLeave(sender As Object, e As EventArgs) Handles btnDeduction.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    Private Sub btnHP_MouseHover(sender As Object, e As EventArgs) Handles btnHP.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnHP_MouseLeave(sender As Object, e As EventArgs) Handles btnHP.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    Private Sub btnOS_MouseHover(sender As Object, e As EventArgs) Handles btnOS.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnOS_MouseLeave(sender As Object, e As EventArgs) Handles btnOS.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSalary_MouseHover(sender As Object, e As EventArgs) Handles btnSalary.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnSalary_MouseLeave(sender As Object, e As EventArgs) Handles btnSalary.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    Private Sub btnTaxDetails_MouseHover(sender As Object, e As EventArgs) Handles btnTaxDetails.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnTaxDetails_MouseLeave(sender As Object, e As EventArgs) Handles btnTaxDetails.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Only Enter is handled, and the action depends on the active column. For example, Enter in
    ''' column 5 moves to column 6, and Enter in column 16 moves back to column 0 of the same row.
    ''' </summary>
    Private Sub sprCapitalGain_KeyDown(sender As Object, e As KeyEventArgs) Handles sprCapitalGain.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprCapitalGain_Sheet1.ActiveColumnIndex
                Case 0
                    ' F4 is sent as a keystroke to column 0, the category cell, rather than moving
                    ' the cursor.
                    SendKeys.Send("{F4}")
                ' Columns 17 and 21 call sprCapitalGain_ButtonClicked directly with event
                ' arguments built for the active cell, as if their cell button had been pressed.
                ' This happens only when the row has a category in column 0; on an empty row,
                ' Enter moves down one row instead.
                Case 17, 21
                    If sprCapitalGain_Sheet1.Cells(sprCapitalGain_Sheet1.ActiveRowIndex, 0).Text <> "" Then
                        Call sprCapitalGain_ButtonClicked(sender, New EditorNotifyEventArgs(New SpreadView(sprCapitalGain), sprCapitalGain.EditingControl, sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex))
                    Else
                        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex + 1, sprCapitalGain_Sheet1.ActiveColumnIndex)
                    End If
                Case 16
                    sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 0)
                Case Else
                    sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex + 1)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' VisibleChanged fires both when the group is shown and when it is hidden, so focus returns to
    ''' the grid at column 22 of the current row in both cases.
    ''' </summary>
    Private Sub grbInvestment_VisibleChanged(sender As Object, e As EventArgs) Handles grbInvestment.VisibleChanged
        sprCapitalGain.Focus()
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 22)

    End Sub
    ''' <summary>
    ''' Behaves like the investment group handler, but places the cursor in column 18.
    ''' </summary>
    Private Sub grbImprovement_VisibleChanged(sender As Object, e As EventArgs) Handles grbImprovement.VisibleChanged
        sprCapitalGain.Focus()
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 18)

    End Sub
    ''' <summary>
    ''' Val reads only the leading number, so "12abc" gives 12 and text with no leading number gives
    ''' 0.
    ''' </summary>
    Private Sub txtDeemedSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSTCG.TextChanged
        dblDeemedSTCG = Val(txtDeemedSTCG.Text)
    End Sub
    Private Sub txtDeemedLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedLTCG.TextChanged
        dblDeemedLTCG = Val(txtDeemedLTCG.Text)
    End Sub
    ''' <summary>
    ''' A single handler serves three text boxes. The break-up is recalculated first, then the
    ''' totals, then the inter-head set-off.
    ''' </summary>
    Private Sub txt947111A_TextChanged(sender As Object, e As EventArgs) Handles txtLTCGExemptCalculated.TextChanged, txt947Not111A.TextChanged, txt947111A.TextChanged
        Call CalculateCapitalGainBreakUp()
        Call CalculateTotal()
        Call CGInterHeadSetoff()
    End Sub
    ''' <summary>
    ''' activeSpread records which grid the user last clicked, for use by other code in the class.
    ''' </summary>
    Private Sub sprImprovement_MouseDown(sender As Object, e As MouseEventArgs) Handles sprImprovement.MouseDown
        activeSpread = sprImprovement
    End Sub
    ''' <summary>
    ''' Despite the name, this opens a file and imports it. A name ending in ".csv" goes through the
    ''' text loader; any other name is opened as an Excel workbook. The EndsWith check is
    ''' case-sensitive, so ".CSV" takes the workbook path.
    ''' </summary>
    Private Sub picExport_Click(sender As Object, e As EventArgs) Handles picExport.Click
        Dim objDialog As New OpenFileDialog()
        objDialog.DefaultExt = ".xls"
        objDialog.Filter = "CSV files (*.csv)|*.csv|Excel File (*.xls)|*.xls|All files (*.*)|*.*"
        If objDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim StrFileName As String = objDialog.FileName
        If StrFileName.EndsWith(".csv") Then
            ' Setting the row count to 0 and then to 10 clears any earlier load before the new
            ' file is read.
            sprExcel_Sheet1.Rows.Count = 0
            sprExcel_Sheet1.Rows.Count = 10
            ' Rows are split on line feeds and columns on commas, with double quotes as the text
            ' qualifier. No header row is treated specially, so row 0 holds the file's header.
            sprExcel_Sheet1.LoadTextFile(StrFileName, True, IncludeHeaders.None, vbLf, ",", """")
            Me.Cursor = Cursors.WaitCursor
            ' Column 2 of the header row selects the mapper: "PAN OF BUYER" in any letter case
            ' chooses the buyer-details import, and anything else chooses ImportExcelSheet.
            If UCase(sprExcel_Sheet1.Cells(0, 2).Text) = "PAN OF BUYER" Then
                ImportExcelSheetBuserDtls()
            Else
                Call ImportExcelSheet()
            End If
        Else
            ' HDR=NO makes the provider name the columns F1, F2 and so on, and keeps the header
            ' line as the first data row. IMEX=1 asks for mixed-type columns to be read as text.
            Dim connection As New OleDbConnection("provider=Microsoft.ACE.OLEDB.12.0;" & "Data Source='" & StrFileName & "';" & "Extended Properties=""Excel 12.0;" & "HDR=NO;IMEX=1;""")
            ' Rows with an empty first column are dropped by the query itself.
            Dim adapter As New OleDbDataAdapter("select * from [Sheet1$] where F1<>''", connection)
            adapter.TableMappings.Add("Table", "TestTable")
            Dim dtExcel As New DataTable()
            adapter.Fill(dtExcel)
            connection.Close()
            Me.Cursor = Cursors.WaitCursor
            Dim SheetRow As Short = 0

            ' Choosing Yes clears the grid and sizes it to the number of DataTable rows plus one.
            ' For example, a header plus four data rows gives 5 rows, so RowCount becomes 6.
            ' Choosing No appends after the last non-empty row.
            If ShowDialogMSG("Do you want to delete existing Data and add new Data") = DialogResult.Yes Then
                sprCapitalGain_Sheet1.RowCount = 0
                sprCapitalGain_Sheet1.RowCount = 2
                If dtExcel.Rows.Count > 0 Then sprCapitalGain_Sheet1.RowCount = dtExcel.Rows.Count + 1
            Else
                SheetRow = sprCapitalGain_Sheet1.NonEmptyRowCount
            End If

            ' The loop starts at index 1 to skip the header row. With five DataTable rows it
            ' writes grid rows 0 to 3.
            For SrNo As Integer = 1 To dtExcel.Rows.Count - 1
                ' One spare row is kept below the write position by growing the grid one row at a
                ' time.
                If SheetRow >= sprCapitalGain_Sheet1.RowCount - 1 Then sprCapitalGain_Sheet1.RowCount += 1
                sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = Trim(dtExcel.Rows(SrNo).Item("F1").ToString)
                sprCapitalGain_Sheet1.Cells(SheetRow, 1).Text = Trim(dtExcel.Rows(SrNo).Item("F2").ToString)
                sprCapitalGain_Sheet1.Cells(SheetRow, 3).Text = Trim(dtExcel.Rows(SrNo).Item("F3").ToString)
                sprCapitalGain_Sheet1.Cells(SheetRow, 4).Text = dtExcel.Rows(SrNo).Item("F4").ToString
                sprCapitalGain_Sheet1.Cells(SheetRow, 5).Text = dtExcel.Rows(SrNo).Item("F5").ToString
                sprCapitalGain_Sheet1.Cells(SheetRow, 6).Text = dtExcel.Rows(SrNo).Item("F6").ToString
                ' Thousands separators are removed from F7 before it is stored. Other amount
                ' fields below are also passed through Val after stripping commas.
                sprCapitalGain_Sheet1.Cells(SheetRow, 7).Value = Replace(dtExcel.Rows(SrNo).Item("F7").ToString(), ",", "")
                ' Dates in F9 and F11 are copied only when IsDate accepts the text; otherwise the
                ' target cell keeps whatever it had.
                If IsDate(dtExcel.Rows(SrNo).Item("F9").ToString()) Then sprCapitalGain_Sheet1.Cells(SheetRow, 9).Text = dtExcel.Rows(SrNo).Item("F9").ToString()
                ' When column 5 evaluates to zero, column 10 is filled from F6 as a number.
                If Val(sprCapitalGain_Sheet1.Cells(SheetRow, 5).Value) = 0 Then
                    sprCapitalGain_Sheet1.Cells(SheetRow, 10).Text = Val(Replace(dtExcel.Rows(SrNo).Item("F6").ToString(), ",", ""))

                End If
                sprCapitalGain_Sheet1.Cells(SheetRow, 12).Value = Val(Replace(dtExcel.Rows(SrNo).Item("F10").ToString(), ",", ""))
                If IsDate(dtExcel.Rows(SrNo).Item("F11").ToString()) Then sprCapitalGain_Sheet1.Cells(SheetRow, 13).Text = dtExcel.Rows(SrNo).Item("F11").ToString()
                ' The STT flag from F13 is applied only to the three listed-security categories.
                ' "YES" in any case, or any text starting with a capital Y, shows the check box
                ' and button and ticks column 2. Otherwise F8 goes into column 8.
                If sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = "Listed Securities/Units" Then
                    If UCase(dtExcel.Rows(SrNo).Item("F13").ToString.Trim) = "YES" Then
                        Call ShowChkAndBtn(SheetRow, 0)
                        sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = -1
                        sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = CBool(True)
                    ElseIf dtExcel.Rows(SrNo).Item("F13").ToString.StartsWith("Y") Then
                        Call ShowChkAndBtn(SheetRow, 0)

                        sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = -1
                        sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = CBool(True)
                    Else
                        sprCapitalGain_Sheet1.Cells(SheetRow, 8).Text = Val(dtExcel.Rows(SrNo).Item("F8").ToString)

                    End If
                End If
                sprCapitalGain_Sheet1.Cells(SheetRow, 15).Text = Val(Replace(dtExcel.Rows(SrNo).Item("F12").ToString(), ",", ""))

                ' This must run before the STT block, because that block reads columns 26 and 27
                ' from the calculated row.
                Call CapitalGainCalculation(SheetRow, 15)
                '=============================STT
                If sprCapitalGain_Sheet1.Cells(SheetRow, 26).Text = "STCG" And Val(sprCapitalGain_Sheet1.Cells(SheetRow, 27).Value) = 15 And sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text <> "STCG111A @ 15% (Specify)" Then
                    sprCapitalGain_Sheet1.Cells(SheetRow, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."
                    sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = True
                ElseIf sprCapitalGain_Sheet1.Cells(SheetRow, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(SheetRow, 27).Value) = 0 And strResStatus <> "Non-Resident" Then
                    sprCapitalGain_Sheet1.Cells(SheetRow, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."
                    sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = True
                End If
                SheetRow += 1
            Next
            Me.Cursor = Cursors.WaitCursor
        End If

        ' Both file paths end here. The break-up and totals are recalculated over the whole grid
        ' after all rows are written.
        Call CalculateCapitalGainBreakUp()
        Call CalculateTotal()
        MsgBox("File Imported Successfully.")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Maps the CSV already loaded into sprExcel_Sheet1, skipping its header row 0. It stops at the
    ''' first row whose first column is blank.
    ''' </summary>
    Private Sub ImportExcelSheet()
        Dim SheetRow As Short
        If ShowDialogMSG("Do you want to delete existing Data and add new Data") = DialogResult.Yes Then
            sprCapitalGain_Sheet1.RowCount = 0
            ' After clearing, only two rows exist. The loop below grows the grid one row per
            ' imported line.
            sprCapitalGain_Sheet1.RowCount = 2
        Else
            SheetRow = sprCapitalGain_Sheet1.NonEmptyRowCount
        End If
        For Rowindex As Integer = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(Rowindex, 0).Text = "" Then Exit For
            ' blnImportExcel stays True from the first imported row until every recalculation is
            ' finished, and is reset at the end of the method.
            blnImportExcel = True
            If SheetRow >= sprCapitalGain_Sheet1.RowCount - 1 Then sprCapitalGain_Sheet1.RowCount += 1
            ' DoEvents keeps the form responsive and lets Label1 repaint its progress text during
            ' long imports.
            Application.DoEvents()
            ' This category text is renamed to the grid's longer label before it is stored. Other
            ' categories are stored trimmed, as they appear in the file.
            If Trim(sprExcel_Sheet1.Cells(Rowindex, 0).Text) = "Zero Coupon Bonds / Mutual Fund Not listed" Then
                sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation"
            Else
                sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = Trim(sprExcel_Sheet1.Cells(Rowindex, 0).Text)
            End If

            sprCapitalGain_Sheet1.Cells(SheetRow, 1).Text = Replace(sprExcel_Sheet1.Cells(Rowindex, 1).Text, ",", "")
            sprCapitalGain_Sheet1.Cells(SheetRow, 3).Text = sprExcel_Sheet1.Cells(Rowindex, 2).Text
            sprCapitalGain_Sheet1.Cells(SheetRow, 4).Text = sprExcel_Sheet1.Cells(Rowindex, 3).Text
            sprCapitalGain_Sheet1.Cells(SheetRow, 5).Text = sprExcel_Sheet1.Cells(Rowindex, 4).Text
            sprCapitalGain_Sheet1.Cells(SheetRow, 6).Text = sprExcel_Sheet1.Cells(Rowindex, 5).Text
            sprCapitalGain_Sheet1.Cells(SheetRow, 7).Text = sprExcel_Sheet1.Cells(Rowindex, 6).Text
            ' The STT rule matches the workbook path, with the flag read from CSV column 12 and
            ' the fallback value from column 7.
            If sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(SheetRow, 0).Text = "Listed Securities/Units" Then
                If UCase(sprExcel_Sheet1.Cells(Rowindex, 12).Text.ToString.Trim) = "YES" Then
                    Call ShowChkAndBtn(SheetRow, 0)
                    sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = -1
                    sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = CBool(True)
                ElseIf sprExcel_Sheet1.Cells(Rowindex, 12).Text.StartsWith("Y") Then
                    Call ShowChkAndBtn(SheetRow, 0)

                    sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = -1
                    sprCapitalGain_Sheet1.Cells(SheetRow, 2).Value = CBool(True)
                Else
                    sprCapitalGain_Sheet1.Cells(SheetRow, 8).Text = sprExcel_Sheet1.Cells(Rowindex, 7).Text

                End If
            End If

            ' Dates are rewritten in dd/MM/yyyy form after CDate parses them with the current
            ' culture.
            If IsDate(sprExcel_Sheet1.Cells(Rowindex, 8).Text) Then sprCapitalGain_Sheet1.Cells(SheetRow, 9).Text = Format(CDate(sprExcel_Sheet1.Cells(Rowindex, 8).Text), "dd/MM/yyyy")
            If Val(sprCapitalGain_Sheet1.Cells(SheetRow, 5).Value) = 0 Then
                sprCapitalGain_Sheet1.Cells(SheetRow, 10).Text = sprExcel_Sheet1.Cells(Rowindex, 5).Text
            End If
            sprCapitalGain_Sheet1.Cells(SheetRow, 12).Text = sprExcel_Sheet1.Cells(Rowindex, 9).Text
            If IsDate(sprExcel_Sheet1.Cells(Rowindex, 10).Text) Then sprCapitalGain_Sheet1.Cells(SheetRow, 13).Text = Format(CDate(sprExcel_Sheet1.Cells(Rowindex, 10).Text), "dd/MM/yyyy")
            sprCapitalGain_Sheet1.Cells(SheetRow, 15).Text = sprExcel_Sheet1.Cells(Rowindex, 11).Text

            SheetRow += 1
            Label1.Text = "Data Importing....." & Rowindex.ToString()
        Next
        ' A second pass recalculates every non-empty row, including rows that existed before an
        ' append, with column 12 as the changed column. The per-row figures are therefore complete
        ' before the totals run.
        For Rowindex As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Label1.Text = "Data Importing....." & Rowindex.ToString()
            Call CapitalGainCalculation(Rowindex, 12)
        Next
        Call CalculateCapitalGainBreakUp()
        Call CalculateTotal()
        Call CGInterHeadSetoff()
        blnImportExcel = False
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Appends rows from a statement layout held in sprExcel_Sheet1, without asking whether to
    ''' clear existing data. Data starts at row 2.
    ''' </summary>
    Private Sub ImportAIScsvFile()
        Dim AISColumn As Short = 0
        Dim SecurityNameCol As Short
        Dim AcquCostCol As Short

        Dim SaleValCol As Short
        Dim SaleDateCol As Short
        Dim SaleRateCol As Short
        Dim AcquDateCol As Short
        Dim UnitsCol As Short
        Dim GainLossFMVCol As Short
        Dim STTCol As Short
        Dim DescriptionCol As Short
        Dim CostOfSaleCol As Short
        Dim GainTypeCol As Short
        Dim ActualGainLossCol As Short
        ' The text in cell (1,7) selects between two column maps. In the second map most columns
        ' sit one position to the left of the first.
        If Trim(sprExcel_Sheet1.Cells(1, 7).Text) = "AMC Name (Code)" Then
            SaleRateCol = 2
            SecurityNameCol = 10
            AcquCostCol = 10
            AcquDateCol = 14
            SaleValCol = 15
            CostOfSaleCol = 20
            STTCol = 16
            SaleDateCol = 8
            DescriptionCol = 9
            GainLossFMVCol = 20
            UnitsCol = 18
            GainTypeCol = 13
            ActualGainLossCol = 17
        Else
            SaleRateCol = 2
            SecurityNameCol = 8
            AcquCostCol = 8
            DescriptionCol = 9
            AcquDateCol = 13
            SaleValCol = 14
            STTCol = 15
            SaleDateCol = 7
            CostOfSaleCol = 17
            GainLossFMVCol = 18
            UnitsCol = 16
            GainTypeCol = 12
        End If
        ' Appending starts at the first row after the existing non-empty rows, and a negative
        ' count is clamped to 0.
        AISColumn = sprCapitalGain_Sheet1.NonEmptyRowCount
        If AISColumn < 0 Then
            AISColumn = 0
        End If
        For rowindex As Integer = 2 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(rowindex, 0).Text = "" Then Exit For

            blnImportExcel = True
            If AISColumn >= sprCapitalGain_Sheet1.RowCount - 1 Then sprCapitalGain_Sheet1.RowCount += 1
            Application.DoEvents()
            ' The description is matched after trimming and upper-casing. Any description other
            ' than the mutual fund one, including unknown ones, is stored as listed shares.
            Select Case Trim(UCase(sprExcel_Sheet1.Cells(rowindex, DescriptionCol).Text))
                Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                    sprCapitalGain_Sheet1.Cells(AISColumn, 0).Text = "Units of UTI or Equity Oriented Mutual Fund"
                Case "LISTED EQUITY SHARE"
                    sprCapitalGain_Sheet1.Cells(AISColumn, 0).Text = "Listed Shares and Securities"
                Case Else
                    sprCapitalGain_Sheet1.Cells(AISColumn, 0).Text = "Listed Shares and Securities"
            End Select
            sprCapitalGain_Sheet1.Cells(AISColumn, 1).Text = Replace(sprExcel_Sheet1.Cells(rowindex, SecurityNameCol).Text, ",", "")
            ' Only values longer than 15 characters are used. Column 3 takes 12 characters
            ' starting 13 from the end, so the final character is dropped. For example, a
            ' 20-character value yields characters 7 through 18.
            If sprExcel_Sheet1.Cells(rowindex, AcquCostCol).Text.Length > 15 Then
                sprCapitalGain_Sheet1.Cells(AISColumn, 3).Text = sprExcel_Sheet1.Cells(rowindex, AcquCostCol).Text.Substring(Len(sprExcel_Sheet1.Cells(rowindex, AcquCostCol).Text) - 13, 12)
            End If

            sprCapitalGain_Sheet1.Cells(AISColumn, 4).Text = sprExcel_Sheet1.Cells(rowindex, AcquDateCol).Text
            sprCapitalGain_Sheet1.Cells(AISColumn, 5).Text = sprExcel_Sheet1.Cells(rowindex, SaleValCol).Text

            ' When both source values are positive, column 6 gets their ratio rounded to four
            ' decimals; for example, 1000 and 50 give 20. Otherwise the cost-of-sale value is
            ' used.
            If Val(sprExcel_Sheet1.Cells(rowindex, GainLossFMVCol).Value) > 0 And Val(sprExcel_Sheet1.Cells(rowindex, AcquDateCol).Value) > 0 Then
                sprCapitalGain_Sheet1.Cells(AISColumn, 6).Text = Math.Round(Val(sprExcel_Sheet1.Cells(rowindex, GainLossFMVCol).Value) / Val(sprExcel_Sheet1.Cells(rowindex, AcquDateCol).Value), 4)
            Else
                sprCapitalGain_Sheet1.Cells(AISColumn, 6).Text = Val(sprExcel_Sheet1.Cells(rowindex, CostOfSaleCol).Text)

            End If
            sprCapitalGain_Sheet1.Cells(AISColumn, 10).Text = Val(sprExcel_Sheet1.Cells(rowindex, GainLossFMVCol).Text)
            sprCapitalGain_Sheet1.Cells(AISColumn, 7).Text = sprExcel_Sheet1.Cells(rowindex, STTCol).Text
            ' Every row from this layout gets the check box and button and is ticked in column 2,
            ' with no per-row condition.
            Call ShowChkAndBtn(AISColumn, 0)
            sprCapitalGain_Sheet1.Cells(AISColumn, 2).Value = -1
            sprCapitalGain_Sheet1.Cells(AISColumn, 2).Value = CBool(True)
            If IsDate(sprExcel_Sheet1.Cells(rowindex, SaleDateCol).Text) Then sprCapitalGain_Sheet1.Cells(AISColumn, 9).Text = Format(CDate(sprExcel_Sheet1.Cells(rowindex, SaleDateCol).Text), "dd/MM/yyyy")
            sprCapitalGain_Sheet1.Cells(AISColumn, 12).Text = sprExcel_Sheet1.Cells(rowindex, UnitsCol).Text

            ' When the gain type contains "SHORT", column 13 is built from "01/04/" followed by
            ' the first four characters of strFinancialYear. Otherwise one of two fixed dates is
            ' written, chosen by whether the cost-of-sale value is positive.
            If UCase(sprExcel_Sheet1.Cells(rowindex, GainTypeCol).Text).Contains("SHORT") = True Then
                sprCapitalGain_Sheet1.Cells(AISColumn, 13).Text = "01/04/" & Strings.Left(strFinancialYear, 4)
            Else
                If Val(sprExcel_Sheet1.Cells(rowindex, CostOfSaleCol).Value) > 0 Then
                    sprCapitalGain_Sheet1.Cells(AISColumn, 13).Text = "01/01/2018"
                Else
                    sprCapitalGain_Sheet1.Cells(AISColumn, 13).Text = "30/03/2018"
                End If
            End If

            AISColumn += 1
            Label1.Text = "Data Importing....." & rowindex.ToString()
        Next
        ' The recalculation and totals sequence matches ImportExcelSheet, so appended and existing
        ' rows are all recalculated before the message is shown.
        For Rowindex As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Label1.Text = "Data Importing....." & Rowindex.ToString()
            Call CapitalGainCalculation(Rowindex, 12)
        Next
        Call CalculateCapitalGainBreakUp()
        Call CalculateTotal()
        Call CGInterHeadSetoff()
        blnImportExcel = False
        Call ShowMessage("File Imported Successful..")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub picPreviousData_Click(sender As Object, e As EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub
    ''' <summary>
    ''' Like sprImprovement_MouseDown, this records the clicked grid in the shared activeSpread
    ''' field.
    ''' </summary>
    Private Sub sprInvestment_MouseDown(sender As Object, e As MouseEventArgs) Handles sprInvestment.MouseDown
        activeSpread = sprInvestment
    End Sub
End Class
