' Handles the capital-gain screen's delete menu, navigation to sibling forms, Enter-key movement
' in the main grid, and importing of asset rows from CSV or Excel files. The module-level
' activeSpread is set by mouse-down handlers and later read by mnuDelete_Click to decide which
' grid loses a row and which totals are rebuilt. CSV files are first loaded into the hidden
' sprExcel sheet and then copied into sprCapitalGain. Excel files are read through OLE DB into a
' DataTable and mapped column by column. Both import paths end with CalculateCapitalGainBreakUp
' and CalculateTotal, so derived figures always follow the raw cells.
Imports System
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports System.Data
Imports FarPoint.Win.Spread
Imports System.Type
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports System.Windows.Forms
Imports System.Data.SqlClient
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the name of the grid last clicked. For the main grid, the database rows are
    ''' removed before DeleteRows runs, because the asset number comes from ActiveRowIndex + 1, and
    ''' the grid row 0 matches AssetNo 1.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If activeSpread.Name = "sprCapitalGain" Then
            ' For example, with active row 2, AssetNo 3 is deleted from each of the three tables,
            ' and assets 4 and 5 are renumbered to 3 and 4. This keeps the numbers contiguous with
            ' the grid rows that remain after DeleteRows.
            DeleteAndSetNewAssetNo("CGImprovement", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteAndSetNewAssetNo("CGInvestment", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteAndSetNewAssetNo("CGDTAA", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteRows(activeSpread)
            ' Recalculation runs in this order after the row is gone: break-up, then totals, then
            ' inter-head set-off.
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        ElseIf activeSpread.Name = "sprImprovement" Then
            DeleteRows(activeSpread)
            ' The total is reset and rebuilt from column 2. Math.Round is applied to the running
            ' sum at each step, not once at the end. With 10.4 and 10.4, the first step gives 10
            ' and the second gives Round(20.4) = 20, whereas rounding the full 20.8 would give 21.
            txtTotalImprovement.Text = 0
            For intRow As Short = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(intRow, 2).Value))
            Next intRow
        ElseIf activeSpread.Name = "sprInvestment" Then
            DeleteRows(activeSpread)
            ' Exempt total is rebuilt from column 5 without rounding. Val turns empty or
            ' non-numeric cells into 0.
            txtTotalCGExempt.Text = 0
            For intRow As Short = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(intRow, 5).Value)
            Next intRow
        ElseIf activeSpread.Name = "sprInvestmentDetails" Then
            ' Both the investment total and the exemption total are rebuilt from columns 2 and 3
            ' of the details grid.
            txtTotalInvestment.Text = 0
            txtTotalExemption.Text = 0
            For intRow As Short = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
                txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(intRow, 2).Value)
                txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(intRow, 3).Value)
            Next intRow
        ElseIf activeSpread.Name = "sprDeemedCapitalGain" Then
            DeleteRows(activeSpread)
            ' DeemedTotal refreshes the deemed figures once the row has been removed.
            DeemedTotal()
        Else
            DeleteRows(activeSpread)
        End If
    End Sub
    ''' <summary>
    ''' Removes one asset's rows for the current assessee and AY, then shifts every higher AssetNo
    ''' down by one. Single quotes in strAY are doubled so the literal stays valid. DELETE must run
    ''' before UPDATE: if the order were swapped, asset N+1 would first become N and then be deleted
    ''' together with the original N.
    ''' </summary>
    Private Sub DeleteAndSetNewAssetNo(ByVal TableName As String, ByVal CGAssetNO As Integer)
        Dim strAssetNo As String = "AssetNo"
        If Not blnIsMySql Then
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & Replace(strAY, "'", "''") & "' AND " & strAssetNo & " = " & CGAssetNO.ToString()
            RunSql(StrSql)
            ' Only the non-MySQL branch wraps the table name in square brackets. MySQL does not
            ' accept bracketed identifiers, which is why the other branch omits them.
            StrSql = "UPDATE [" & TableName & "] SET " & strAssetNo & "=" & strAssetNo & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & Replace(strAY, "'", "''") & "' AND " & strAssetNo & " > " & CGAssetNO.ToString()
            RunSql(StrSql)
        Else
            strAssetNo = "AssetNo"
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & Replace(strAY, "'", "''") & "' AND " & strAssetNo & " = " & CGAssetNO.ToString()
            RunSql(StrSql)
            StrSql = "UPDATE " & TableName & " SET " & strAssetNo & "=" & strAssetNo & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & Replace(strAY, "'", "''") & "' AND " & strAssetNo & " > " & CGAssetNO.ToString()
            RunSql(StrSql)
        End If
    End Sub
    ''' <summary>
    ''' Toggles the navigation panel. Hiding it also clears blnCntrl, and showing it resizes it to
    ''' 955 by 42.
    ''' </summary>
    Private Sub picNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNext.Click
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New System.Drawing.Point(955, 42)
        End If
    End Sub

    ''' <summary>
    ''' Each navigation button raises blnCntrl before calling TsbNext_Click, then shows and fronts
    ''' the target form, and only then hides this form.
    ''' </summary>
    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this one also invokes frmDeduction's own TsbNext_Click after
    ''' bringing that form to the front.
    ''' </summary>
    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub

    Private Sub btnBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Hover and leave handlers for every navigation button pass the button itself to the shared
    ''' MouseHoverEvent and MouseLeaveEvent routines.
    ''' </summary>
    Private Sub btnBusiness_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCG_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCG_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCGOthers_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCGOthers.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCGOthers_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCGOthers.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnHP_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnHP_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOS_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Enter-key routing by column. Column 0 sends F4, which opens the drop-down of a combo cell.
    ''' Column 16 wraps back to column 0 of the same row. Any other column not listed moves one
    ''' column right, so Enter in column 5 lands in column 6.
    ''' </summary>
    Private Sub sprCapitalGain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCapitalGain.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Select Case sprCapitalGain_Sheet1.ActiveColumnIndex
                Case 0
                    SendKeys.Send("{F4}")
                ' Columns 17 and 21 open their button action through a synthesised
                ' EditorNotifyEventArgs for the current cell. If the row has no asset type in
                ' column 0, Enter moves down a row instead.
                Case 17, 21
                    If sprCapitalGain_Sheet1.Cells(sprCapitalGain_Sheet1.ActiveRowIndex, 0).Text = "" Then
                        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex + 1, sprCapitalGain_Sheet1.ActiveColumnIndex)
                    Else
                        sprCapitalGain_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprCapitalGain), sprCapitalGain.EditingControl, sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex))
                    End If
                Case 16
                    sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 0)
                Case Else
                    sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex + 1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' When the investment panel opens or closes, focus returns to the grid at column 22, one past
    ''' button column 21.
    ''' </summary>
    Private Sub grbInvestment_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grbInvestment.VisibleChanged
        sprCapitalGain.Focus()
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 22)
    End Sub

    ''' <summary>
    ''' Same as the investment panel, but focus lands on column 18, one past button column 17.
    ''' </summary>
    Private Sub grbImprovement_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grbImprovement.VisibleChanged
        sprCapitalGain.Focus()
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 18)
    End Sub

    ''' <summary>
    ''' Keeps the numeric field in step with the text. Val yields 0 for empty text or text that does
    ''' not start with a number.
    ''' </summary>
    Private Sub txtDeemedSTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeemedSTCG.TextChanged
        dblDeemedSTCG = Val(txtDeemedSTCG.Text)
    End Sub

    Private Sub txtDeemedLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeemedLTCG.TextChanged
        dblDeemedLTCG = Val(txtDeemedLTCG.Text)
    End Sub

    ''' <summary>
    ''' Any of the three text boxes changing reruns the full break-up, total and set-off chain. This
    ''' happens on every keystroke.
    ''' </summary>
    Private Sub txt947111A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCGExemptCalculated.TextChanged, txt947Not111A.TextChanged, txt947111A.TextChanged
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub

    ''' <summary>
    ''' Records the grid so that mnuDelete_Click knows which branch to take.
    ''' </summary>
    Private Sub sprImprovement_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprImprovement.MouseDown
        activeSpread = sprImprovement
    End Sub

    ''' <summary>
    ''' Asks for a file and imports it into the capital-gain grid. The extension check is
    ''' case-sensitive, so only a name ending in lower-case ".csv" takes the text path, and every
    ''' other file goes through OLE DB.
    ''' </summary>
    Private Sub picExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExport.Click
        Dim dlgImport As New OpenFileDialog
        dlgImport.DefaultExt = ".xls"
        dlgImport.Filter = ("CSV files (*.csv)|*.csv|Excel File (*.xls)|*.xls|All files (*.*)|*.*")
        If dlgImport.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            Dim current As String

            current = dlgImport.FileName
            If current.EndsWith(".csv") Then
                ' The sheet is cleared and presized before LoadTextFile, which splits rows on LF,
                ' columns on commas, and honours double-quote qualifiers.
                sprExcel_Sheet1.Rows.Count = 0
                sprExcel_Sheet1.Rows.Count = 10
                sprExcel_Sheet1.LoadTextFile(current, True, FarPoint.Win.Spread.Model.IncludeHeaders.None, vbLf, ",", """")
                Me.Cursor = Cursors.WaitCursor
                ' The header text in cell (0, 2) selects between the buyer-details layout and the
                ' standard layout.
                If UCase(sprExcel_Sheet1.Cells(0, 2).Text) = "PAN OF BUYER" Then
                    ImportExcelSheetBuserDtls()
                Else
                    ImportExcelSheet()
                End If

            Else
                ' HDR=NO makes the columns come back as F1, F2 and so on. IMEX=1 reads mixed-type
                ' columns as text. The WHERE clause drops rows whose first column is blank.
                Dim con As New OleDbConnection("provider=Microsoft.ACE.OLEDB.12.0;" & "Data Source='" & current & "';" & "Extended Properties=""Excel 12.0;HDR=NO;IMEX=1;""")
                Dim da2 As New OleDbDataAdapter("select * from [Sheet1$] where F1<>''", con)

                da2.TableMappings.Add("Table", "TestTable")

                Dim dtPayment As New DataTable
                da2.Fill(dtPayment)
                con.Close()

                Me.Cursor = Cursors.WaitCursor
                Dim intRowNoNew As Short = 0

                ' Yes replaces the grid, sized to the row count plus one. No appends after the
                ' last non-empty row.
                If ShowDialogMSG("Do you want to delete existing Data and add new Data") = Windows.Forms.DialogResult.Yes Then
                    sprCapitalGain_Sheet1.RowCount = 0
                    sprCapitalGain_Sheet1.RowCount = 2
                    If dtPayment.Rows.Count > 0 Then
                        sprCapitalGain_Sheet1.RowCount = dtPayment.Rows.Count + 1
                    End If
                Else
                    intRowNoNew = sprCapitalGain_Sheet1.NonEmptyRowCount
                End If

                Dim intRowNo As Integer

                ' Starts at 1 to skip the header row. For a DataTable of 5 rows (a header plus 4
                ' data rows), the replace branch sets RowCount to 6 and writes grid rows 0 to 3.
                For intRowNo = 1 To dtPayment.Rows.Count - 1

                    ' Keeps a spare blank row after the last one written. With RowCount 6, writing
                    ' row 5 grows the grid to 7.
                    If intRowNoNew >= sprCapitalGain_Sheet1.RowCount - 1 Then
                        sprCapitalGain_Sheet1.RowCount += 1
                    End If
                    ' Mapping: F1 goes to column 0, F2 to 1, F3 to 3, F4 to F6 to columns 4 to 6,
                    ' and F7 to 7 with commas removed. Column 2 is left for the STT tick.
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = Trim(dtPayment.Rows(intRowNo)("F1").ToString())
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 1).Text = Trim(dtPayment.Rows(intRowNo)("F2").ToString())
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 3).Text = Trim(dtPayment.Rows(intRowNo)("F3").ToString())
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 4).Text = dtPayment.Rows(intRowNo)("F4").ToString()
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 5).Text = dtPayment.Rows(intRowNo)("F5").ToString()
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 6).Text = dtPayment.Rows(intRowNo)("F6").ToString()
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 7).Value = Replace(dtPayment.Rows(intRowNo)("F7").ToString(), ",", "")

                    ' Dates are copied only when IsDate accepts them; otherwise the cell keeps
                    ' whatever it held.
                    If IsDate(dtPayment.Rows(intRowNo)("F9").ToString()) Then
                        sprCapitalGain_Sheet1.Cells(intRowNoNew, 9).Text = dtPayment.Rows(intRowNo)("F9").ToString()
                    End If

                    ' When column 5 evaluates to 0, the comma-stripped F6 amount is also written
                    ' into column 10.
                    If Val(sprCapitalGain_Sheet1.Cells(intRowNoNew, 5).Value) = 0 Then
                        sprCapitalGain_Sheet1.Cells(intRowNoNew, 10).Text = Val(Replace(dtPayment.Rows(intRowNo)("F6").ToString(), ",", ""))
                    End If
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 12).Value = Val(Replace(dtPayment.Rows(intRowNo)("F10").ToString(), ",", ""))

                    If IsDate(dtPayment.Rows(intRowNo)("F11").ToString()) Then
                        sprCapitalGain_Sheet1.Cells(intRowNoNew, 13).Text = dtPayment.Rows(intRowNo)("F11").ToString()
                    End If

                    ' For the three listed-security asset types, an F13 of "YES" (any case) or any
                    ' text starting with upper-case "Y" ticks column 2 through ShowChkAndBtn. Any
                    ' other value instead puts the numeric F8 into column 8.
                    If sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = "Listed Securities/Units" Then
                        If UCase(dtPayment.Rows(intRowNo)("F13").ToString.Trim()) = "YES" Then
                            ShowChkAndBtn(intRowNoNew, 0)
                            sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = -1
                            sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = True
                        ElseIf dtPayment.Rows(intRowNo)("F13").ToString.StartsWith("Y") Then
                            ShowChkAndBtn(intRowNoNew, 0)
                            sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = -1
                            sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = True
                        Else
                            sprCapitalGain_Sheet1.Cells(intRowNoNew, 8).Text = Val(dtPayment.Rows(intRowNo)("F8").ToString())
                        End If
                    End If
                    ' F12 goes to column 15, and the row is recalculated from that column before
                    ' the STT checks below read the results.
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 15).Text = Val(Replace(dtPayment.Rows(intRowNo)("F12").ToString(), ",", ""))

                    CapitalGainCalculation(intRowNoNew, 15)

                    ' Reads columns 26 and 27 after the calculation. STCG with 15 in column 27
                    ' ticks STT unless the asset is the STCG111A entry. LTCG with 0 in column 27
                    ' ticks STT unless the status is Non-Resident. Each case also attaches the
                    ' same note.
                    If sprCapitalGain_Sheet1.Cells(intRowNoNew, 26).Text = "STCG" And Val(sprCapitalGain_Sheet1.Cells(intRowNoNew, 27).Value) = 15 And sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text <> "STCG111A @ 15% (Specify)" Then
                        sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."
                        sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = True
                    ElseIf sprCapitalGain_Sheet1.Cells(intRowNoNew, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(intRowNoNew, 27).Value) = 0 And strResStatus <> "Non-Resident" Then
                        sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."
                        sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = True
                    End If
                    intRowNoNew += 1
                Next

                Me.Cursor = Cursors.WaitCursor

            End If
            ' Both import paths meet here. Totals are recomputed before the optional rounding
            ' pass, so RoundUpAll works on calculated figures.
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            MsgBox("File Imported Successfully.")
            If ShowDialogMSG("Do you want to Rounding off all amount ?") = Windows.Forms.DialogResult.Yes Then
                RoundUpAll()
            End If

            ' Restores the cursor that was set during the import.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Copies rows of the loaded CSV from sprExcel into the grid in two passes: first raw cell
    ''' copies, then a per-row calculation. blnImportExcel stays True for the whole copy and is
    ''' cleared only after totals and set-off have run.
    ''' </summary>
    Private Sub ImportExcelSheet()
        Dim intRowNo As Integer

        Dim intRowNoNew As Short = 0
        If ShowDialogMSG("Do you want to delete existing Data and add new Data") = Windows.Forms.DialogResult.Yes Then
            sprCapitalGain_Sheet1.RowCount = 0
            sprCapitalGain_Sheet1.RowCount = 2
        Else
            intRowNoNew = sprCapitalGain_Sheet1.NonEmptyRowCount
        End If

        ' Row 0 of sprExcel is the header. Copying stops at the first row whose column 0 is blank,
        ' even if later rows hold data.
        For intRowNo = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(intRowNo, 0).Text = "" Then
                Exit For
            End If
            blnImportExcel = True
            If intRowNoNew >= sprCapitalGain_Sheet1.RowCount - 1 Then
                sprCapitalGain_Sheet1.RowCount += 1
            End If
            ' DoEvents lets the progress label repaint and keeps the window responsive during long
            ' imports.
            Application.DoEvents()
            ' This short asset-type label is widened to the longer label the grid uses.
            If Trim(sprExcel_Sheet1.Cells(intRowNo, 0).Text) = "Zero Coupon Bonds / Mutual Fund Not listed" Then
                sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation"
            Else
                sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = Trim(sprExcel_Sheet1.Cells(intRowNo, 0).Text)
            End If
            ' Source columns shift right past the STT column. Source 1 goes to 1 with commas
            ' removed, 2 to 6 go to 3 to 7, 7 goes to 8, 9 goes to 12, and 11 goes to 15. Source
            ' 12 holds the STT flag.
            sprCapitalGain_Sheet1.Cells(intRowNoNew, 1).Text = Replace(sprExcel_Sheet1.Cells(intRowNo, 1).Text, ",", "")
            sprCapitalGain_Sheet1.Cells(intRowNoNew, 3).Text = sprExcel_Sheet1.Cells(intRowNo, 2).Text
            sprCapitalGain_Sheet1.Cells(intRowNoNew, 4).Text = sprExcel_Sheet1.Cells(intRowNo, 3).Text
            sprCapitalGain_Sheet1.Cells(intRowNoNew, 5).Text = sprExcel_Sheet1.Cells(intRowNo, 4).Text
            sprCapitalGain_Sheet1.Cells(intRowNoNew, 6).Text = sprExcel_Sheet1.Cells(intRowNo, 5).Text
            sprCapitalGain_Sheet1.Cells(intRowNoNew, 7).Text = sprExcel_Sheet1.Cells(intRowNo, 6).Text
            If sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(intRowNoNew, 0).Text = "Listed Securities/Units" Then
                If UCase(sprExcel_Sheet1.Cells(intRowNo, 12).Text.ToString().Trim()) = "YES" Then
                    ShowChkAndBtn(intRowNoNew, 0)
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = -1
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = True
                ElseIf sprExcel_Sheet1.Cells(intRowNo, 12).Text.StartsWith("Y") Then
                    ShowChkAndBtn(intRowNoNew, 0)
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = -1
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 2).Value = True
                Else
                    sprCapitalGain_Sheet1.Cells(intRowNoNew, 8).Text = sprExcel_Sheet1.Cells(intRowNo, 7).Text
                End If
            End If
            If IsDate(sprExcel_Sheet1.Cells(intRowNo, 8).Text) Then
                ' Dates are parsed with CDate under the current culture and then stored as
                ' dd/MM/yyyy. Text that IsDate rejects leaves the cell untouched.
                sprCapitalGain_Sheet1.Cells(intRowNoNew, 9).Text = Format(CDate(sprExcel_Sheet1.Cells(intRowNo, 8).Text), "dd/MM/yyyy")
            End If
            ' When column 5 evaluates to 0, source column 5 is also copied into column 10.
            If Val(sprCapitalGain_Sheet1.Cells(intRowNoNew, 5).Value) = 0 Then
                sprCapitalGain_Sheet1.Cells(intRowNoNew, 10).Text = sprExcel_Sheet1.Cells(intRowNo, 5).Text
            End If

            sprCapitalGain_Sheet1.Cells(intRowNoNew, 12).Text = sprExcel_Sheet1.Cells(intRowNo, 9).Text
            If IsDate(sprExcel_Sheet1.Cells(intRowNo, 10).Text) Then
                sprCapitalGain_Sheet1.Cells(intRowNoNew, 13).Text = Format(CDate(sprExcel_Sheet1.Cells(intRowNo, 10).Text), "dd/MM/yyyy")
            End If

            sprCapitalGain_Sheet1.Cells(intRowNoNew, 15).Text = sprExcel_Sheet1.Cells(intRowNo, 11).Text
            intRowNoNew += 1
            Label1.Text = "Data Importing....." + intRowNo.ToString
        Next
        ' Second pass over every non-empty row, including rows that existed before an append. Each
        ' row is recalculated from column 12 after all raw values are in place.
        For intRow As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Label1.Text = "Data Importing....." + intRow.ToString
            CapitalGainCalculation(intRow, 12)
        Next
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        ' The flag is lowered only after the break-up, totals and set-off have finished.
        blnImportExcel = False
        Me.Cursor = Cursors.Default

    End Sub
End Class
