' Handles the UI events of a form that edits balance sheet and profit and loss schedules held in
' FarPoint Spread grids. It switches between docked panels, shifts rows up or down inside one of
' two side-by-side column blocks, and makes Enter in an empty column-5 cell act like that grid's
' button click. It also toggles label prefixes, indentation, fonts and number formats on the
' active sheet, and renames a business in both its status-specific table and FinAmountDetails so
' the two stay keyed by the same name. Most handlers read shared state set elsewhere, such as
' strFY, intAssesseeNo, intPANStatusType, activeSpread, sprSpreadSheet, sprFont and blnFormload.
Imports Microsoft.Office.Interop
Imports Syncfusion.Pdf
Imports TaxProII.DepreciationOption
Imports Newtonsoft.Json

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

#Region "GOTFOCUS"

    ''' <summary>
    ''' The PL panel is shown only when strFY is at or below a fixed year label. strFY is compared
    ''' as text, so the order depends on year labels sharing one fixed-width format.
    ''' </summary>
    Private Sub btnPLAccount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPLAccount.GotFocus
        If strFY > "2017-18" Then Exit Sub
        pnlPL.Dock = DockStyle.Fill
        pnlPL.BringToFront()
        ' PanelVisibleFalse runs before Visible is set to True, so this panel ends up shown
        ' whatever that call does to the other panels.
        PanelVisibleFalse(btnPLAccount)
        pnlPL.Visible = True
    End Sub

    Private Sub btnDepreciation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDepreciation.GotFocus
        pnlDepreciation.Dock = DockStyle.Fill
        pnlDepreciation.BringToFront()
        PanelVisibleFalse(btnDepreciation)
        pnlDepreciation.Visible = True
    End Sub

#End Region

    ''' <summary>
    ''' Opens a blank row at the active row inside one half of the sheet: columns 0 to 3 when the
    ''' active column is 3 or less, otherwise columns 4 to 7. It walks upward from the last
    ''' non-empty row and copies each row's text one row down. A formula in the key column (3 or 7)
    ''' is moved down instead, and the borders on the row above and on the cleared cell are redrawn.
    ''' For example, active cell (5, 2) with 10 non-empty rows gives key column 3: rows 9 down to 5
    ''' shift to 10 down to 6, and then row 5 is blanked.
    ''' </summary>
    Private Sub InsertRowHorizontal(ByRef sprSpread As FarPoint.Win.Spread.SheetView)
        ' The extra row gives the copy from the last non-empty row into intCount + 1 a row to land
        ' in.
        sprSpread.RowCount += 1
        Dim intCurrentRow As Short = sprSpread.ActiveRowIndex
        Dim intCurrentCol As Short = sprSpread.ActiveColumnIndex
        If intCurrentCol <= 3 Then
            intCurrentCol = 3
        Else
            intCurrentCol = 7
        End If
        Dim strformula As String = ""
        For intCount As Short = sprSpread.NonEmptyRowCount - 1 To intCurrentRow Step -1
            ' When the key cell holds a formula, only that formula is moved in this pass. The
            ' row's other three text cells are not copied.
            If sprSpread.Cells(intCount, intCurrentCol).Formula <> "" Then
                strformula = sprSpread.Cells(intCount, intCurrentCol).Formula
                sprSpread.Cells(intCount, intCurrentCol).Formula = ""
                sprSpread.Cells(intCount, intCurrentCol).Text = ""
                Dim bv As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, False)
                sprSpread.Cells(intCount - 1, intCurrentCol).Border = bv
                Dim bvDetails As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, True)
                sprSpread.Cells(intCount, intCurrentCol).Border = bvDetails
                sprSpread.Cells(intCount + 1, intCurrentCol).Formula = strformula
            Else
                If intCurrentCol = 3 Then
                    sprSpread.Cells(intCount + 1, 0).Text = sprSpread.Cells(intCount, 0).Text
                    sprSpread.Cells(intCount + 1, 1).Text = sprSpread.Cells(intCount, 1).Text
                    sprSpread.Cells(intCount + 1, 2).Text = sprSpread.Cells(intCount, 2).Text
                    sprSpread.Cells(intCount + 1, 3).Text = sprSpread.Cells(intCount, 3).Text
                Else
                    sprSpread.Cells(intCount + 1, 4).Text = sprSpread.Cells(intCount, 4).Text
                    sprSpread.Cells(intCount + 1, 5).Text = sprSpread.Cells(intCount, 5).Text
                    sprSpread.Cells(intCount + 1, 6).Text = sprSpread.Cells(intCount, 6).Text
                    sprSpread.Cells(intCount + 1, 7).Text = sprSpread.Cells(intCount, 7).Text
                End If
            End If
        Next
        ' After the shift, the active row still holds its old text, so only its four cells in the
        ' chosen half are cleared.
        If intCurrentCol = 3 Then
            sprSpread.Cells(intCurrentRow, 0).Text = ""
            sprSpread.Cells(intCurrentRow, 1).Text = ""
            sprSpread.Cells(intCurrentRow, 2).Text = ""
            sprSpread.Cells(intCurrentRow, 3).Text = ""
        Else
            sprSpread.Cells(intCurrentRow, 4).Text = ""
            sprSpread.Cells(intCurrentRow, 5).Text = ""
            sprSpread.Cells(intCurrentRow, 6).Text = ""
            sprSpread.Cells(intCurrentRow, 7).Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reverses InsertRowHorizontal within the same half. It walks downward from the active row and
    ''' pulls each row's text up from the row below, which overwrites the active row's contents. A
    ''' key-column formula moves up one row, with the same border redraw.
    ''' </summary>
    Private Sub DeleteRowHorizontal(ByRef sprSpread As FarPoint.Win.Spread.SheetView)
        ' Adding a row here keeps the read of intCount + 1 inside the sheet on the last pass.
        sprSpread.RowCount += 1
        Dim intCurrentRow As Short = sprSpread.ActiveRowIndex
        Dim intCurrentCol As Short = sprSpread.ActiveColumnIndex
        If intCurrentCol <= 3 Then
            intCurrentCol = 3
        Else
            intCurrentCol = 7
        End If
        Dim strformula As String = ""
        For intCount As Short = intCurrentRow To sprSpread.NonEmptyRowCount - 1

            If sprSpread.Cells(intCount, intCurrentCol).Formula <> "" Then
                strformula = sprSpread.Cells(intCount, intCurrentCol).Formula
                sprSpread.Cells(intCount, intCurrentCol).Formula = ""
                sprSpread.Cells(intCount, intCurrentCol).Text = ""
                Dim bv As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, False)
                sprSpread.Cells(intCount - 1, intCurrentCol).Border = bv
                Dim bvDetails As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, True)
                sprSpread.Cells(intCount, intCurrentCol).Border = bvDetails
                sprSpread.Cells(intCount - 1, intCurrentCol).Formula = strformula
            Else
                If intCurrentCol = 3 Then
                    sprSpread.Cells(intCount, 0).Text = sprSpread.Cells(intCount + 1, 0).Text
                    sprSpread.Cells(intCount, 1).Text = sprSpread.Cells(intCount + 1, 1).Text
                    sprSpread.Cells(intCount, 2).Text = sprSpread.Cells(intCount + 1, 2).Text
                    sprSpread.Cells(intCount, 3).Text = sprSpread.Cells(intCount + 1, 3).Text
                Else
                    sprSpread.Cells(intCount, 4).Text = sprSpread.Cells(intCount + 1, 4).Text
                    sprSpread.Cells(intCount, 5).Text = sprSpread.Cells(intCount + 1, 5).Text
                    sprSpread.Cells(intCount, 6).Text = sprSpread.Cells(intCount + 1, 6).Text
                    sprSpread.Cells(intCount, 7).Text = sprSpread.Cells(intCount + 1, 7).Text
                End If
            End If
        Next
    End Sub

#Region "CONTEXT-MENU"

    ''' <summary>
    ''' Turns on merged preview and tells frmPrint which sheet to use: sprAccount1 maps to 1,
    ''' sprFinancialAccount to 2 and sprAccount2 to 3. Any other active spread leaves
    ''' txtAccountSheet as it was.
    ''' </summary>
    Private Sub MultiplePreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiplePreviewToolStripMenuItem.Click
        blnMergePreview = True
        frmPrint.Show()
        frmPrint.BringToFront()
        If activeSpread.Name = "sprAccount1" Then
            frmPrint.txtAccountSheet.Text = 1
        ElseIf activeSpread.Name = "sprAccount2" Then
            frmPrint.txtAccountSheet.Text = 3
        ElseIf activeSpread.Name = "sprFinancialAccount" Then
            frmPrint.txtAccountSheet.Text = 2
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the total from scratch on every edit by summing Val of column 1 over all non-empty
    ''' rows. Text that Val cannot read counts as 0, so "100", "abc" and "50" give 150.
    ''' </summary>
    Private Sub sprBSDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSDetails.Change
        txtBSTotal.Text = 0
        For intCount As Integer = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            txtBSTotal.Text = Val(txtBSTotal.Text) + Val(sprBSDetails_Sheet1.Cells(intCount, 1).Text)
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Profit after tax is read from one fixed cell, row 139 and column 6, so moving that row in
    ''' the sheet layout changes what this shows.
    ''' </summary>
    Private Sub sprPLComp_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLComp.Change
        txtProfitAfterTaxPL.Text = Val(sprPLComp_Sheet1.Cells(139, 6).Value)
    End Sub

    ''' <summary>
    ''' When Enter is pressed on an empty column-5 cell, this calls the grid's ButtonClicked handler
    ''' directly with arguments built for the active row and column 5. The other KeyDown handlers
    ''' below repeat this pattern for their own grids.
    ''' </summary>
    Private Sub sprBalSheetInd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBalSheetInd.KeyDown
        If sprBalSheetInd_Sheet1.ActiveColumnIndex = 5 Then
            Dim intRow As Integer = sprBalSheetInd_Sheet1.ActiveRowIndex
            If sprBalSheetInd_Sheet1.Cells(intRow, 5).Text = "" Then
                If e.KeyCode = Keys.Enter Then
                    sprBalSheetInd_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprBalSheetInd), sprBalSheetInd.EditingControl, sprBalSheetInd_Sheet1.ActiveRowIndex, 5))
                End If
            End If
        End If
    End Sub

    Private Sub sprBSFirm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBSFirm.KeyDown
        If sprBSFirm_Sheet1.ActiveColumnIndex = 5 Then
            Dim intRow As Integer = sprBSFirm_Sheet1.ActiveRowIndex
            If sprBSFirm_Sheet1.Cells(intRow, 5).Text = "" Then
                If e.KeyCode = Keys.Enter Then
                    sprBSFirm_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSFirm), sprBSFirm.EditingControl, sprBSFirm_Sheet1.ActiveRowIndex, 5))
                End If
            End If
        End If
    End Sub

    Private Sub sprBSComp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBSComp.KeyDown
        If sprBSComp_Sheet1.ActiveColumnIndex = 5 Then
            Dim intRow As Integer = sprBSComp_Sheet1.ActiveRowIndex
            If sprBSComp_Sheet1.Cells(intRow, 5).Text = "" Then
                If e.KeyCode = Keys.Enter Then
                    sprBSComp_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSComp), sprBSComp.EditingControl, sprBSComp_Sheet1.ActiveRowIndex, 5))
                End If
            End If
        End If
    End Sub

    Private Sub sprPLAccountInd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprPLAccountInd.KeyDown
        If sprPLAccountInd_Sheet1.ActiveColumnIndex = 5 Then
            Dim intRow As Integer = sprPLAccountInd_Sheet1.ActiveRowIndex
            If sprPLAccountInd_Sheet1.Cells(intRow, 5).Text = "" Then
                If e.KeyCode = Keys.Enter Then
                    sprPLAccountInd_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprPLAccountInd), sprPLAccountInd.EditingControl, sprPLAccountInd_Sheet1.ActiveRowIndex, 5))
                End If
            End If
        End If
    End Sub

    Private Sub sprPLComp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprPLComp.KeyDown
        If sprPLComp_Sheet1.ActiveColumnIndex = 5 Then
            Dim intRow As Integer = sprPLComp_Sheet1.ActiveRowIndex
            If sprPLComp_Sheet1.Cells(intRow, 5).Text = "" Then
                If e.KeyCode = Keys.Enter Then
                    sprPLComp_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprPLComp), sprPLComp.EditingControl, sprPLComp_Sheet1.ActiveRowIndex, 5))
                End If
            End If
        End If
    End Sub

    Private Sub sprPLFirm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprPLFirm.KeyDown
        If sprPLFirm_Sheet1.ActiveColumnIndex = 5 Then
            Dim intRow As Integer = sprPLFirm_Sheet1.ActiveRowIndex
            If sprPLFirm_Sheet1.Cells(intRow, 5).Text = "" Then
                If e.KeyCode = Keys.Enter Then
                    sprPLFirm_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprPLFirm), sprPLFirm.EditingControl, sprPLFirm_Sheet1.ActiveRowIndex, 5))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles an "Add: " prefix on the label cell, which is column 1 or 5. Because the test uses
    ''' Contains and Replace, the text is removed wherever it appears: "Add: Sales" becomes "Sales",
    ''' and "Sales" becomes "Add: Sales".
    ''' </summary>
    Private Sub tsbAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If sprSpreadSheet.ActiveColumnIndex = 1 Or sprSpreadSheet.ActiveColumnIndex = 5 Then
            Dim strText As String = sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text.ToString
            If strText.Contains("Add: ") Then
                sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = Replace(strText, "Add: ", "")
            Else
                sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = "Add: " & strText
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way with "Less: ". The two toggles are independent, so a label can carry
    ''' both, as in "Less: Add: Sales".
    ''' </summary>
    Private Sub tsbLess_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If sprSpreadSheet.ActiveColumnIndex = 1 Or sprSpreadSheet.ActiveColumnIndex = 5 Then
            Dim strText As String = sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text.ToString
            If strText.Contains("Less: ") Then
                sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = Replace(strText, "Less: ", "")
            Else
                sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = "Less: " & strText
            End If
        End If
    End Sub

    ''' <summary>
    ''' Indents by prefixing eight spaces each time it is used. tsbOut removes at most eight leading
    ''' spaces per click, so one click undoes one indent.
    ''' </summary>
    Private Sub tsbIndentIn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If sprSpreadSheet.ActiveColumnIndex = 1 Or sprSpreadSheet.ActiveColumnIndex = 5 Then
            Dim strText As String = sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text.ToString
            sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = "        " & strText
        End If
    End Sub

    ''' <summary>
    ''' Bold, italic and underline all go through FontBold with a single-letter flag. They act on
    ''' sprFont's active cell, not on sprSpreadSheet.
    ''' </summary>
    Private Sub tsbBold_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FontBold(sprFont, "B", sprFont.ActiveRowIndex, sprFont.ActiveColumnIndex, False)
    End Sub

    Private Sub tsbItalic_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FontBold(sprFont, "I", sprFont.ActiveRowIndex, sprFont.ActiveColumnIndex, False)
    End Sub

    Private Sub tsbUnderline_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FontBold(sprFont, "U", sprFont.ActiveRowIndex, sprFont.ActiveColumnIndex, False)
    End Sub

    ''' <summary>
    ''' Outdenting works only in column 1, not column 5. It strips up to eight leading spaces and
    ''' stops at the first non-space, so ten leading spaces leave two.
    ''' </summary>
    Private Sub tsbOut_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If sprSpreadSheet.ActiveColumnIndex = 1 Then
            Dim strText As String = sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, 1).Text
            Dim strChar As String
            For intCount As Short = 0 To 7
                ' Stops once every character has been removed, so Substring is never called on an
                ' empty string.
                If strText = "" Then Exit For
                strChar = strText.Substring(0, 1)
                If strChar = " " Then
                    strText = strText.Remove(0, 1)
                    sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, 1).Text = strText
                Else
                    sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, 1).Text = strText
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Flips the amount columns between 0 and 2 decimals based on the current setting of column 2.
    ''' One NumberCellType object is shared by columns 2, 3, 6 and 7, so all four always match.
    ''' </summary>
    Private Sub tsbDecimal_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim numCell As New FarPoint.Win.Spread.CellType.NumberCellType
        ' This is read late-bound as Object, so column 2 must already have a cell type that
        ' exposes DecimalPlaces.
        Dim objCellType As Object = sprSpreadSheet.Columns(2).CellType
        numCell.MaximumValue = 99999999999.0
        numCell.MinimumValue = -99999999999.0
        numCell.ShowSeparator = True
        numCell.Separator = ","
        If objCellType.DecimalPlaces = 0 Then
            numCell.DecimalPlaces = 2
        Else
            numCell.DecimalPlaces = 0
        End If
        sprSpreadSheet.Columns(2).CellType = numCell
        sprSpreadSheet.Columns(3).CellType = numCell
        sprSpreadSheet.Columns(6).CellType = numCell
        sprSpreadSheet.Columns(7).CellType = numCell
    End Sub

    Private Sub tsbCalculation_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CalculateTotalinSheet(sprSpreadSheet)
    End Sub

    ''' <summary>
    ''' Columns 4 and 0 are each flipped separately, so they stay in step only if they start with
    ''' the same visibility.
    ''' </summary>
    Private Sub tsbHide_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If sprSpreadSheet.Columns(4).Visible = False Then
            sprSpreadSheet.Columns(4).Visible = True
        ElseIf sprSpreadSheet.Columns(4).Visible = True Then
            sprSpreadSheet.Columns(4).Visible = False
        End If
        If sprSpreadSheet.Columns(0).Visible = False Then
            sprSpreadSheet.Columns(0).Visible = True
        ElseIf sprSpreadSheet.Columns(0).Visible = True Then
            sprSpreadSheet.Columns(0).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Expands the active account grid from its docked height (255 or 350) to the form height less
    ''' 100, or restores it. The restore picks the height by name, so a grid with any other name
    ''' stays expanded. A height that matches neither case is left unchanged.
    ''' </summary>
    Private Sub tsbOneAcc_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If activeSpread.Height = 255 Or activeSpread.Height = 350 Then
            activeSpread.Height = Me.Height - 100
            activeSpread.BringToFront()
        ElseIf activeSpread.Height = Me.Height - 100 Then
            If activeSpread.Name = "sprAccount1" Then
                activeSpread.Height = 255
            ElseIf activeSpread.Name = "sprAccount2" Then
                activeSpread.Height = 350
            End If
        End If
    End Sub

    Private Sub btnExpand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        pnlDepreciation2.Height = 400
    End Sub

    ''' <summary>
    ''' Sending Tab after the dropdown closes moves the cursor on to the next cell.
    ''' </summary>
    Private Sub sprAccount2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub btnIAS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIAS.Click
        frmIAS_BS_PL.Show()
        frmIAS_BS_PL.BringToFront()
    End Sub

    ''' <summary>
    ''' Makes this grid the target of the shared context menu and hides every item except Delete
    ''' Row.
    ''' </summary>
    Private Sub sprBSDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBSDetails.MouseDown
        activeSpread = sprBSDetails
        mnuExcel.Visible = False
        mnuPDF.Visible = False
        mnuPreview.Visible = False
        mnuDeleteRow.Visible = True
        mnuPrint.Visible = False
    End Sub

    Private Sub btnTally_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTally.Click
        frmodbc.Show()
        frmodbc.BringToFront()
    End Sub

#Region "ADD BUSSINESS"

    ''' <summary>
    ''' Starts a new business: it clears the sheets and the combo, then asks for a name. Apostrophes
    ''' are stripped. A cancelled or empty prompt returns an empty string, so nothing is added. The
    ''' name is only added to the combo here, not saved.
    ''' </summary>
    Private Sub picAddBussName_Click(sender As Object, e As EventArgs) Handles picAddBussName.Click

        ClearSheetData()
        cboBusinessPL.Text = Nothing
        Dim strBusinessName As String = InputBox("Enter the name of Business ", "TaxPro Financial Desktop")
        strBusinessName = strBusinessName.Replace("'", "")
        If strBusinessName <> "" Then
            cboBusinessPL.Items.Add(strBusinessName)
            cboBusinessPL.Text = strBusinessName
        End If

    End Sub

    ''' <summary>
    ''' Renames the current PL business. intPANStatusType picks which table to update. The old name
    ''' is taken from cboBusinessPL.Text with quotes doubled, so these updates must run before the
    ''' combo text changes.
    ''' </summary>
    Private Sub picUpdateBussName_Click(sender As Object, e As EventArgs) Handles picUpdateBussName.Click
        Dim strBusinessName As String = InputBox("Update the name of Business ", "TaxPro Financial Desktop", cboBusinessPL.Text)
        strBusinessName = strBusinessName.Replace("'", "")
        If strBusinessName <> "" Then

            Select Case intPANStatusType
                Case PanStatusType.Individual
                    StrSql = "Update FinPLIndOrHUF set BusinessName='" & strBusinessName & "' where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "'"
                    RunSql(StrSql)
                Case PanStatusType.Company
                    StrSql = "Update FinPLCompany set BusinessName='" & strBusinessName & "' where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "'"
                    RunSql(StrSql)
                Case PanStatusType.Firm
                    StrSql = "Update FinPLFirm set BusinessName='" & strBusinessName & "' where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "' "
                    RunSql(StrSql)
            End Select

            ' The AccountType 'PL' filter limits the change to PL amounts, so BS rows under the
            ' same name keep the old name.
            StrSql = "Update FinAmountDetails set BusinessName='" & strBusinessName & "' where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "' and AccountType='PL'"
            RunSql(StrSql)

            ' The new name is added as a further combo item, and the old item stays in the list.
            cboBusinessPL.Items.Add(strBusinessName)
            cboBusinessPL.Text = strBusinessName
        End If
        ShowMessage("Business Rename Successfully...")
    End Sub

    ''' <summary>
    ''' Balance sheet counterpart of picAddBussName_Click, working on cboBusinessBS.
    ''' </summary>
    Private Sub picAddBussNameBS_Click(sender As Object, e As EventArgs) Handles picAddBussNameBS.Click
        ClearSheetData()
        cboBusinessBS.Text = Nothing
        Dim strBusinessName As String = InputBox("Enter the name of Business ", "TaxPro Financial Desktop")
        strBusinessName = strBusinessName.Replace("'", "")
        If strBusinessName <> "" Then
            cboBusinessBS.Items.Add(strBusinessName)
            cboBusinessBS.Text = strBusinessName
        End If

    End Sub

    ''' <summary>
    ''' Balance sheet counterpart of the PL rename. It updates the status-specific BS table, then
    ''' the FinAmountDetails rows with AccountType 'BS'.
    ''' </summary>
    Private Sub picUpdateBussNameBS_Click(sender As Object, e As EventArgs) Handles picUpdateBussNameBS.Click
        Dim strBusinessName As String = InputBox("Update the name of Business ", "TaxPro Financial Desktop", cboBusinessBS.Text)
        strBusinessName = strBusinessName.Replace("'", "")
        If strBusinessName <> "" Then
            Select Case intPANStatusType
                Case PanStatusType.Individual
                    StrSql = "Update FinBSIndOrHUF set BusinessName='" & strBusinessName & "' where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "'"
                    RunSql(StrSql)
                Case PanStatusType.Company
                    StrSql = "Update FinBSCompany set BusinessName='" & strBusinessName & "' where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "' "
                    RunSql(StrSql)
                Case PanStatusType.Firm
                    StrSql = "Update FinBSFirm set BusinessName='" & strBusinessName & "' where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "' "
                    RunSql(StrSql)
            End Select

            StrSql = "Update FinAmountDetails set BusinessName='" & strBusinessName & "' where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "' and AccountType='BS'"
            RunSql(StrSql)

            cboBusinessBS.Items.Add(strBusinessName)
            cboBusinessBS.Text = strBusinessName
        End If

        ShowMessage("Business Rename Successfully...")

    End Sub

#End Region

    ''' <summary>
    ''' Saves the auto-populate setting only when blnFormload is 0, so setting the checkbox while
    ''' the form loads writes nothing. The delete-then-insert replaces the row for this assessee and
    ''' year, and the insert sets only AutoDepPL.
    ''' </summary>
    Private Sub chkDepAutoPopulate_CheckedChanged(sender As Object, e As EventArgs) Handles chkDepAutoPopulate.CheckedChanged
        If blnFormload = 0 Then
            StrSql = "Delete from FinDeskOption where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
            RunSql(StrSql)
            StrSql = "Insert into FinDeskOption (AssesseeNo,FY,AutoDepPL)values(" & intAssesseeNo.ToString & ",'" & strFY.ToString & "','" & chkDepAutoPopulate.Checked.ToString & "')"
            RunSql(StrSql)
        End If
    End Sub


    ''' <summary>
    ''' Hosts the final account form inside Panel2, but only for years after the fixed year label.
    ''' TopLevel must be False before Parent is set, because a top-level form cannot be a child
    ''' control. Any error jumps to L0 to be logged and reported.
    ''' </summary>
    Private Sub btnFinalAccount1_Click(sender As Object, e As EventArgs) Handles btnFinalAccount1.Click
        If strFY <= "2017-18" Then Exit Sub
        On Error GoTo L0
        frmFinalAccount.TopLevel = False
        frmFinalAccount.Parent = Me.Panel2
        frmFinalAccount.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.Panel2.Controls.Add(frmFinalAccount)
        frmFinalAccount.Show()
        frmFinalAccount.Visible = True
        frmFinalAccount.BringToFront()
        Exit Sub
L0:     LogError("frmFinancialDesktop - btnFinalAccount1_Click")
        ReportErrors()
    End Sub


    ''' <summary>
    ''' Chooses between two download targets depending on whether strFY is at or past a fixed year
    ''' label.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim WebBrowser As New WebBrowser
        If strFY >= "2018-19" Then
            WebBrowser.Navigate("https://downloads.vendor.example/temp/TaxPro%20PL_BS.rar")
        Else
            WebBrowser.Navigate("https://downloads.vendor.example/temp/TaxPro%20PL_BS_Upto_1819.rar")
        End If
    End Sub

    ''' <summary>
    ''' Opens the options form with its depreciation panel in front and sets blnAssetName on that
    ''' form.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblDepAssetMaster.LinkClicked
        frmOptions.Show()
        frmOptions.BringToFront()
        frmOptions.pnlDep.BringToFront()
        frmOptions.pnlDep.Visible = True
        frmOptions.blnAssetName = True
    End Sub

End Class
