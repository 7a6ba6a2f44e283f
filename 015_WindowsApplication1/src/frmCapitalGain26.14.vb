' Handles part of the capital-gain entry form: removing an asset and renumbering the rest, moving
' to other income-head forms, Enter-key movement across the grid, syncing the deemed gain fields,
' and importing rows from CSV or Excel. Both import paths fill sprCapitalGain_Sheet1 one row at a
' time and hand each row to CapitalGainCalculation. They then rerun CalculateCapitalGainBreakUp
' and CalculateTotal. The form-level state shared here includes intAssesseeNo and strAY, which
' scope the SQL, StrSql, blnCntrl and blnImportExcel.
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

#Region " Varriable Declaration for Capital Gain "
#End Region

    ' Delete Data of Capital Gain Table From DataBase When Delete From Form And Set New Asset No
    Private Sub DeleteAndSetNewAssetNo(ByVal TableName As String, ByVal CGAssetNO As Integer)
        ' The numbering column is the same on both database paths; only the UPDATE's table quoting
        ' differs, with square brackets outside the MySQL branch.
        Dim strcolumn As String
        strcolumn = "AssetNo"
        If blnIsMySql = False Then
            ' Delete before shifting. With assets 1 to 5 and asset 3 removed, 4 and 5 become 3 and
            ' 4, so numbering stays without gaps. If the UPDATE ran first, the old asset 4 would
            ' become 3 and the DELETE would remove it as well.
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & strcolumn & " = " & CGAssetNO.ToString
            Connect.RunSql(StrSql)

            StrSql = "UPDATE [" & TableName & "] SET " & strcolumn & "=" & strcolumn & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & strcolumn & " > " & CGAssetNO.ToString
            Connect.RunSql(StrSql)
        Else
            strcolumn = "AssetNo"
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & strcolumn & " = " & CGAssetNO.ToString
            Connect.RunSql(StrSql)

            StrSql = "UPDATE " & TableName & " SET " & strcolumn & "=" & strcolumn & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & strcolumn & " > " & CGAssetNO.ToString
            Connect.RunSql(StrSql)
        End If
    End Sub

    Private Sub picNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNext.Click
        ' Toggles the control strip. Hiding it also clears blnCntrl, which the navigation buttons
        ' set to True; showing it resizes the strip to 955 by 42.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New System.Drawing.Point(955, 42)
        End If

    End Sub

    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        ' blnCntrl is set before TsbNext_Click runs, so that call sees it as True. The target form
        ' is then shown, and this form is hidden rather than closed, so its grid and fields
        ' survive a return visit.
        blnCntrl = True
        TsbNext_Click(sender, e)
        My.Forms.frmHouseProperty.Show()
        My.Forms.frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        My.Forms.frmOtherSource.Show()
        My.Forms.frmOtherSource.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        My.Forms.frmSalary.Show()
        My.Forms.frmSalary.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        ' Unlike btnDeduction_Click, this opens the same deduction form and then also runs that
        ' form's own TsbNext_Click with this click's arguments.
        blnCntrl = True
        TsbNext_Click(sender, e)
        My.Forms.frmDeduction.Show()
        My.Forms.frmDeduction.BringToFront()
        My.Forms.frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub

    Private Sub btnBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        My.Forms.frmBusiness.Show()
        My.Forms.frmBusiness.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        My.Forms.frmDeduction.Show()
        My.Forms.frmDeduction.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Every hover and leave handler below passes the button as sender to the shared
    ''' MouseHoverEvent or MouseLeaveEvent, so each button gets the same visual feedback.
    ''' </summary>
    Private Sub btnBusiness_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCG_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCGOthers_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCGOthers.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCGOthers_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCGOthers.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnHP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnHP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

#Region " Using Enter Key on Sheet For Move Left to Right "
    Private Sub sprCapitalGain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCapitalGain.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves one column right by default. At column 16 it wraps back to column 0 of
            ' the same row, so Enter alone never walks into columns 17 and up. At column 0 it
            ' sends F4 to the grid instead of moving.
            Select Case sprCapitalGain_Sheet1.ActiveColumnIndex
                Case 0
                    SendKeys.Send("{F4}")
                Case 17, 21
                    ' Columns 17 and 21 act as buttons. A row with an asset type in column 0 gets
                    ' a simulated button click through sprCapitalGain_ButtonClicked, built for the
                    ' active cell. An empty row just moves one row down in the same column.
                    If sprCapitalGain_Sheet1.Cells(sprCapitalGain_Sheet1.ActiveRowIndex, 0).Text <> "" Then
                        Me.sprCapitalGain_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(Me.sprCapitalGain), sprCapitalGain.EditingControl, sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex))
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
#End Region

    Private Sub grbInvestment_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbInvestment.VisibleChanged
        ' Fires on both showing and hiding of the investment panel. Focus returns to the grid at
        ' column 22, the column right after button column 21.
        sprCapitalGain.Focus()
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 22)
    End Sub

    Private Sub grbImprovement_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbImprovement.VisibleChanged
        ' Same as the investment panel, but lands on column 18, just after button column 17.
        sprCapitalGain.Focus()
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, 18)
    End Sub

#Region " Reflect value of txtDeemedSTCG and txtDeemedLTCG to dblDeemedSTCG and dblDeemedLTCG varriable "

    Private Sub txtDeemedSTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeemedSTCG.TextChanged
        ' Val reads only the leading number, so "12abc" gives 12 and empty or non-numeric text
        ' gives 0.
        dblDeemedSTCG = Val(txtDeemedSTCG.Text)
    End Sub

    Private Sub txtDeemedLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeemedLTCG.TextChanged
        dblDeemedLTCG = Val(txtDeemedLTCG.Text)
    End Sub

#End Region

    Private Sub txt947111A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txt947111A.TextChanged, txt947Not111A.TextChanged, txtLTCGExemptCalculated.TextChanged
        ' Runs on every text change in any of the three boxes: break-up first, then totals, then
        ' inter-head set-off.
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub

    Private Sub sprImprovement_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprImprovement.MouseDown
        ' Records sprImprovement as activeSpread whenever the mouse is pressed on it.
        activeSpread = sprImprovement
    End Sub

#Region " Import Capital Gain Data From Excel "

    ''' <summary>
    ''' The import entry point. CSV files are loaded into sprExcel_Sheet1 and handed to one of two
    ''' parsers; any other file is read through OLE DB. Both paths end with break-up and total
    ''' recalculation and an optional rounding pass.
    ''' </summary>
    Private Sub picExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExport.Click
        Dim ofdAttacthement As New OpenFileDialog
        ofdAttacthement.DefaultExt = ".xls"
        ofdAttacthement.Filter = "CSV files (*.csv)|*.csv|Excel File (*.xls)|*.xls|All files (*.*)|*.*"

        If ofdAttacthement.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim strFileName = ofdAttacthement.FileName

        ' String.EndsWith is case-sensitive here, so a name ending in ".CSV" takes the OLE DB
        ' branch.
        If strFileName.EndsWith(".csv") Then
            ' Setting the row count to 0 clears any previous load before the grid is given 10 rows
            ' for LoadTextFile. Rows split on line feed, columns on comma, and double quotes
            ' enclose fields.
            sprExcel_Sheet1.Rows.Count = 0
            sprExcel_Sheet1.Rows.Count = 10
            Me.sprExcel_Sheet1.LoadTextFile(strFileName, True, FarPoint.Win.Spread.Model.IncludeHeaders.None, vbLf, ",", Chr(34))
            Me.Cursor = Cursors.WaitCursor
            ' The header text in row 0, column 2 picks the parser, compared in upper case. "Pan of
            ' Buyer" goes to ImportExcelSheetBuserDtls; anything else goes to ImportExcelSheet.
            If UCase(sprExcel_Sheet1.Cells(0, 2).Text) = "PAN OF BUYER" Then
                ImportExcelSheetBuserDtls()
            Else
                ImportExcelSheet()
            End If
        Else
            ' HDR=NO makes the ACE provider name the columns F1, F2 and so on, and return the
            ' header row as data row 0. IMEX=1 reads mixed-type columns as text.
            Dim objConnExcel As New OleDbConnection("provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & strFileName & "';Extended Properties=""Excel 12.0;HDR=NO;IMEX=1;""")
            ' Only Sheet1 is read, and rows whose first column is empty are dropped by the query.
            Dim da As New OleDbDataAdapter("select * from [Sheet1$] where F1<>''", objConnExcel)
            Dim dt As New DataTable
            da.TableMappings.Add("Table", "TestTable")
            da.Fill(dt)
            objConnExcel.Close()

            Me.Cursor = Cursors.WaitCursor

            'Data Export to Capital Gain Sheet
            Dim j As Short = 0
            Dim i As Integer
            ' Yes clears the grid and sizes it to the data row count plus one spare. For example,
            ' 11 fetched rows (header plus 10) gives 12 grid rows. No appends after the existing
            ' non-empty rows.
            If ShowDialogMSG("Do you want to delete existing Data and add new Data") = Windows.Forms.DialogResult.Yes Then
                sprCapitalGain_Sheet1.RowCount = 0
                sprCapitalGain_Sheet1.RowCount = 2
                If dt.Rows.Count > 0 Then
                    sprCapitalGain_Sheet1.RowCount = dt.Rows.Count + 1
                End If
            Else
                j = sprCapitalGain_Sheet1.NonEmptyRowCount
            End If

            ' Starts at 1 to skip the header row that HDR=NO returns.
            For i = 1 To dt.Rows.Count - 1
                ' Keeps at least one empty row below the one being written. With RowCount 2 and j
                ' = 1, the grid grows to 3.
                If j >= sprCapitalGain_Sheet1.RowCount - 1 Then sprCapitalGain_Sheet1.RowCount += 1
                sprCapitalGain_Sheet1.Cells(j, 0).Text = Trim(dt.Rows(i)("F1").ToString)
                sprCapitalGain_Sheet1.Cells(j, 1).Text = Trim(dt.Rows(i)("F2").ToString)
                sprCapitalGain_Sheet1.Cells(j, 3).Text = Trim(dt.Rows(i)("F3").ToString)
                sprCapitalGain_Sheet1.Cells(j, 4).Text = dt.Rows(i)("F4").ToString
                sprCapitalGain_Sheet1.Cells(j, 5).Text = dt.Rows(i)("F5").ToString
                sprCapitalGain_Sheet1.Cells(j, 6).Text = dt.Rows(i)("F6").ToString
                ' Commas are stripped so grouped amounts such as "1,00,000" store as 100000; F9
                ' and F11 below are copied only when they parse as dates.
                sprCapitalGain_Sheet1.Cells(j, 7).Value = Replace(dt.Rows(i)("F7").ToString, ",", "")
                If IsDate(dt.Rows(i)("F9").ToString) = True Then
                    sprCapitalGain_Sheet1.Cells(j, 9).Text = dt.Rows(i)("F9").ToString
                End If
                'CostofAcqWithoutIn
                If Val(sprCapitalGain_Sheet1.Cells(j, 5).Value) = 0 Then sprCapitalGain_Sheet1.Cells(j, 10).Text = Val(Replace(dt.Rows(i)("F6").ToString, ",", ""))
                sprCapitalGain_Sheet1.Cells(j, 12).Value = Val(Replace(dt.Rows(i)("F10").ToString, ",", ""))
                If IsDate(dt.Rows(i)("F11").ToString) = True Then
                    sprCapitalGain_Sheet1.Cells(j, 13).Text = dt.Rows(i)("F11").ToString
                End If

                ' Only the three listed-security types read the STT flag in F13. "YES" in any
                ' case, or text starting with a capital "Y", ticks column 2 after ShowChkAndBtn;
                ' otherwise F8's numeric value goes to column 8.
                If sprCapitalGain_Sheet1.Cells(j, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(j, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(j, 0).Text = "Listed Securities/Units" Then
                    If UCase(dt.Rows(i)("F13").ToString.Trim) = "YES" Then
                        ShowChkAndBtn(j, 0)
                        sprCapitalGain_Sheet1.Cells(j, 2).Value = -1
                        sprCapitalGain_Sheet1.Cells(j, 2).Value = True
                    ElseIf dt.Rows(i)("F13").ToString.StartsWith("Y") Then
                        ShowChkAndBtn(j, 0)
                        sprCapitalGain_Sheet1.Cells(j, 2).Value = -1
                        sprCapitalGain_Sheet1.Cells(j, 2).Value = True
                    Else
                        sprCapitalGain_Sheet1.Cells(j, 8).Text = Val(dt.Rows(i)("F8").ToString)
                    End If
                End If

                ' F12 goes to column 15, and the row is computed before its result columns are
                ' tested. The checks below read the gain type in column 26 and the rate in column
                ' 27, which must already be filled by CapitalGainCalculation.
                sprCapitalGain_Sheet1.Cells(j, 15).Text = Val(Replace(dt.Rows(i)("F12").ToString, ",", ""))
                CapitalGainCalculation(j, 15, False)
                ' STCG at rate 20 ticks the STT box with a note, except for the "STCG111A @ 20%
                ' (Specify)" type. LTCG at rate 0 does the same for any residential status other
                ' than "Non-Resident".
                If sprCapitalGain_Sheet1.Cells(j, 26).Text = "STCG" And Val(sprCapitalGain_Sheet1.Cells(j, 27).Value) = 20 And sprCapitalGain_Sheet1.Cells(j, 0).Text <> "STCG111A @ 20% (Specify)" Then
                    sprCapitalGain_Sheet1.Cells(j, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."
                    sprCapitalGain_Sheet1.Cells(j, 2).Value = True
                ElseIf sprCapitalGain_Sheet1.Cells(j, 26).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(j, 27).Value) = 0 And (Not strResStatus = "Non-Resident") Then
                    sprCapitalGain_Sheet1.Cells(j, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."
                    sprCapitalGain_Sheet1.Cells(j, 2).Value = True
                End If
                j += 1
            Next
            Me.Cursor = Cursors.WaitCursor
        End If
        ' Runs after either branch. The CSV path has already run these inside ImportExcelSheet, so
        ' they run twice for CSV files.
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        MsgBox("File Imported Successfully.")
        Dim dlgRes As DialogResult
        ' Rounding is offered once for the whole grid only after totals are computed; the cursor
        ' is restored to default afterwards.
        dlgRes = ShowDialogMSG("Do you want to Rounding off all amount ?")
        If dlgRes = Windows.Forms.DialogResult.Yes Then
            RoundUpAll()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies rows from sprExcel_Sheet1, loaded from CSV, into the capital gain grid. Source column
    ''' k mostly lands in grid column k + 1, with column 2 kept for the STT checkbox. Rows are
    ''' written first and then calculated in a second pass.
    ''' </summary>
    Private Sub ImportExcelSheet()
        Dim j As Short = 0
        ' Yes resets the grid to 2 rows, and the loop grows it one row at a time. No appends after
        ' the existing non-empty rows.
        If ShowDialogMSG("Do you want to delete existing Data and add new Data") = Windows.Forms.DialogResult.Yes Then
            sprCapitalGain_Sheet1.RowCount = 0
            sprCapitalGain_Sheet1.RowCount = 2
        Else
            j = sprCapitalGain_Sheet1.NonEmptyRowCount
        End If
        ' Row 0 is the header. The loop stops at the first row with an empty first column, even if
        ' later rows hold data.
        For i As Integer = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(i, 0).Text = "" Then Exit For
            ' blnImportExcel stays True for the whole copy and calculation and is cleared only
            ' after set-off. DoEvents lets Label1 repaint during long imports.
            blnImportExcel = True
            If j >= sprCapitalGain_Sheet1.RowCount - 1 Then sprCapitalGain_Sheet1.RowCount += 1
            Application.DoEvents()
            ' This short asset name from the file is widened to the longer label used in the grid;
            ' every other type is copied as trimmed.
            If Trim(sprExcel_Sheet1.Cells(i, 0).Text) = "Zero Coupon Bonds / Mutual Fund Not listed" Then
                sprCapitalGain_Sheet1.Cells(j, 0).Text = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation"
            Else
                sprCapitalGain_Sheet1.Cells(j, 0).Text = Trim(sprExcel_Sheet1.Cells(i, 0).Text)  ''Asset Type
            End If
            sprCapitalGain_Sheet1.Cells(j, 1).Text = Replace(sprExcel_Sheet1.Cells(i, 1).Text, ",", "") ''PAN of Buyer
            sprCapitalGain_Sheet1.Cells(j, 3).Text = sprExcel_Sheet1.Cells(i, 2).Text ''Start Date of Investment

            sprCapitalGain_Sheet1.Cells(j, 4).Text = sprExcel_Sheet1.Cells(i, 3).Text ''category
            sprCapitalGain_Sheet1.Cells(j, 5).Text = sprExcel_Sheet1.Cells(i, 4).Text ''Investment Amount
            sprCapitalGain_Sheet1.Cells(j, 6).Text = sprExcel_Sheet1.Cells(i, 5).Text ''CostofAcqWithoutIn
            sprCapitalGain_Sheet1.Cells(j, 7).Text = sprExcel_Sheet1.Cells(i, 6).Text  ''Investment Amount as on 01-Apr-2001/Cost of Asset 

            If sprCapitalGain_Sheet1.Cells(j, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(j, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(j, 0).Text = "Listed Securities/Units" Then
                ' For the three listed types, source column 12 decides the STT tick by the same
                ' rule as F13 in the OLE DB path; otherwise source column 7 goes to grid column 8.
                If UCase(sprExcel_Sheet1.Cells(i, 12).Text.ToString.Trim) = "YES" Then
                    ShowChkAndBtn(j, 0)
                    sprCapitalGain_Sheet1.Cells(j, 2).Value = -1
                    sprCapitalGain_Sheet1.Cells(j, 2).Value = True
                ElseIf sprExcel_Sheet1.Cells(i, 12).Text.StartsWith("Y") Then
                    ShowChkAndBtn(j, 0)
                    sprCapitalGain_Sheet1.Cells(j, 2).Value = -1
                    sprCapitalGain_Sheet1.Cells(j, 2).Value = True
                Else
                    sprCapitalGain_Sheet1.Cells(j, 8).Text = sprExcel_Sheet1.Cells(i, 7).Text
                End If
            End If
            ' Called again for every row, whatever its asset type.
            ShowChkAndBtn(j, 0)

            If IsDate(sprExcel_Sheet1.Cells(i, 8).Text) = True Then ''Date Of TRansfer(S.No.3 of Pre Colunn)
                ' CDate parses with the current culture, and the result is stored as dd/MM/yyyy so
                ' both dates below share one text form.
                sprCapitalGain_Sheet1.Cells(j, 9).Text = Format(CDate(sprExcel_Sheet1.Cells(i, 8).Text), "dd/MM/yyyy")
            End If
            ' Cost goes to column 10 only when column 5 reads as zero; source column 9 becomes the
            ' sale price in column 12.
            If Val(sprCapitalGain_Sheet1.Cells(j, 5).Value) = 0 Then sprCapitalGain_Sheet1.Cells(j, 10).Text = sprExcel_Sheet1.Cells(i, 5).Text ''Cost of Acquistion
            sprCapitalGain_Sheet1.Cells(j, 12).Text = sprExcel_Sheet1.Cells(i, 9).Text ''Sale Price

            If IsDate(sprExcel_Sheet1.Cells(i, 10).Text) = True Then ''Purchase Date
                sprCapitalGain_Sheet1.Cells(j, 13).Text = Format(CDate(sprExcel_Sheet1.Cells(i, 10).Text), "dd/MM/yyyy")
            End If
            sprCapitalGain_Sheet1.Cells(j, 15).Text = sprExcel_Sheet1.Cells(i, 11).Text  ''STT
            j += 1
            Label1.Text = "Data Importing....." & i.ToString
        Next

        ' Second pass over every non-empty row, counted from 0, so rows that existed before the
        ' import are recalculated too. It passes column 12, while the OLE DB path passes 15.
        For i As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Label1.Text = "Data Importing....." & i.ToString
            CapitalGainCalculation(i, 12, False)
        Next
        ' Break-up, totals and set-off run once, after every row has been calculated.
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        blnImportExcel = False
        Me.Cursor = Cursors.Default
    End Sub


#End Region

End Class
