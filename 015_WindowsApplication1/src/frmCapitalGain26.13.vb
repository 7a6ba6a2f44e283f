' Handles editing on the capital gain form, which has several FarPoint Spread grids. The main
' asset grid reshapes each row when an asset type is picked from its combo: it swaps cell types,
' colours, locks and notes, and can fill security details from an ISIN list loaded from the
' database. Mouse-down handlers record the last clicked grid in the shared activeSpread field, and
' the Delete key handlers and the Delete menu act on that grid. Totals are rebuilt by summing grid
' cells, and exemption details are saved by deleting the matching CGExemption rows and writing the
' grid back.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds short-term and long-term totals from row 6 of the break-up grid, which must already be
    ''' filled by CalculateCapitalGainBreakUp. Val turns blank or non-numeric cells into 0. For
    ''' example, columns 3, 4, 5 and 7 holding 100, 200, blank and 50 give a short-term total of
    ''' 350.
    ''' </summary>
    Private Sub CalculateTotal()
        ' Short-term uses columns 3, 4, 5 and 7, and long-term uses columns 1, 2 and 8 of the same
        ' row; the numeric sum is converted implicitly to text.
        txtSTCGTotal.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value)
        txtLTCGTotal.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 8).Value)
    End Sub
    ''' <summary>
    ''' Grows the deemed gain grid by one row at its end when the Advance event reports a forward
    ''' move, so the user can keep entering entries.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeemedCapitalGain.Advance
        If e.AdvanceNext Then
            sprDeemedCapitalGain_Sheet1.Rows.Add(sprDeemedCapitalGain_Sheet1.RowCount, 1)
        End If
    End Sub
    ''' <summary>
    ''' Records this grid as the target for the Delete key and the Delete menu.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeemedCapitalGain.MouseDown
        activeSpread = sprDeemedCapitalGain
    End Sub
    ''' <summary>
    ''' Deletes rows in whichever grid activeSpread last held, which is the grid last set by a
    ''' mouse-down handler, not necessarily the grid that raised this key event.
    ''' </summary>
    Private Sub sprInvestment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprInvestment.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub
    Private Sub sprImprovement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprImprovement.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub
    ''' <summary>
    ''' Hides columns 25 to 27 and then shows them again, so the columns end up visible.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sprCapitalGain_Sheet1.Columns(25).Visible = False
        sprCapitalGain_Sheet1.Columns(26).Visible = False
        sprCapitalGain_Sheet1.Columns(27).Visible = False
        sprCapitalGain_Sheet1.Columns(25).Visible = True
        sprCapitalGain_Sheet1.Columns(26).Visible = True
        sprCapitalGain_Sheet1.Columns(27).Visible = True
    End Sub
    ''' <summary>
    ''' Runs after the user closes a combo in the asset grid. The row is first reshaped for its
    ''' asset type; during an Excel import the handler stops there. Otherwise it applies the
    ''' type-specific locks and notes, ticks the STT box if one is present, moves the cursor right
    ''' and splits any chosen ISIN entry into the row.
    ''' </summary>
    Private Sub sprCapitalGain_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ComboCloseUp
        Dim strISINEntry As String
        ShowChkAndBtn(e.Row, 0)
        If blnImportExcel = True Then Exit Sub

        EnableImprovementDetails(e.Row)
        ' The STT checkbox exists only when ShowChkAndBtn has just given column 2 a
        ' CheckBoxCellType, which it does for listed securities.
        If TypeOf sprCapitalGain.ActiveSheet.Cells(e.Row, 2).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
            sprCapitalGain_Sheet1.Cells(e.Row, 2).Value = True
        End If
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex + 1)

        If sprCapitalGain_Sheet1.Cells(e.Row, 0).Text = "Convert to Stock in Trade" Then
            sprCapitalGain_Sheet1.Cells(e.Row, 1).Note = ("Fair market value of such inventory will be included in income.")
        End If

        ' Column 3 holds the raw combo text. An entry containing "|" is taken to have the
        ' three-part form "ISIN | FundName | FMV" built by AddISINList.
        strISINEntry = sprCapitalGain_Sheet1.Cells(e.Row, 3).Text
        If strISINEntry.Contains("|") Then
            ' Split keeps the spaces around each "|". For example, "INE1 | Alpha Fund | 10.5" puts
            ' "INE1 " in column 3, " Alpha Fund " in column 1 and " 10.5" in column 6.
            sprCapitalGain_Sheet1.Cells(e.Row, 3).Text = Split(strISINEntry, "|")(0).ToString
            ' A fund name longer than 25 characters is cut to its first 25 characters and then
            ' trimmed. A shorter name is stored as split, with its surrounding spaces.
            If Len(Split(strISINEntry, "|")(1).ToString) > 25 Then
                sprCapitalGain_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strISINEntry, "|")(1).ToString.Substring(0, 25))
            Else
                sprCapitalGain_Sheet1.Cells(e.Row, 1).Text = Split(strISINEntry, "|")(1).ToString
            End If
            sprCapitalGain_Sheet1.Cells(e.Row, 6).Text = Split(strISINEntry, "|")(2).ToString
        End If
        ' Recalculation runs last so that it sees the name, ISIN and value just written into
        ' columns 1, 3 and 6.
        CapitalGainCalculation(e.Row, 1, True)
    End Sub
    ''' <summary>
    ''' Sets up the cells of one asset row to suit the asset type in column 0. The type is matched
    ''' in upper case, so "Listed Securities/Units" matches "LISTED SECURITIES/UNITS". While
    ''' blnFormLoad is set, colour changes, clearing and the ISIN list are skipped so that loaded
    ''' data stays untouched, but the listed and land branches still assign their cell types.
    ''' </summary>
    Private Sub ShowChkAndBtn(ByVal intRow As Short, Optional ByVal intB As Short = 0)
        If blnFormLoad = False Then
            sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""
            sprCapitalGain_Sheet1.Cells(intRow, 14).Text = ""
            ' By default columns 3 to 6 are tinted lavender; only the listed-securities branch
            ' turns them white again, which marks them as the fields to fill.
            sprCapitalGain_Sheet1.Cells(intRow, 3).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(intRow, 4).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(intRow, 5).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(intRow, 6).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
        End If
        Select Case UCase(sprCapitalGain_Sheet1.Cells(intRow, 0).Text)
            Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                If blnFormLoad = False Then
                    sprCapitalGain_Sheet1.Cells(intRow, 3).BackColor = System.Drawing.Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 4).BackColor = System.Drawing.Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 5).BackColor = System.Drawing.Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 6).BackColor = System.Drawing.Color.White
                    ' The ISIN combo is not loaded during an Excel import, so the imported column
                    ' 3 text is not replaced by a combo.
                    If blnImportExcel = False Then
                        AddISINList(intRow)
                    End If
                End If

                Dim objTextCellType As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                objTextCellType.Caption = "STT Paid"
                sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = objTextCellType
                sprCapitalGain_Sheet1.Cells(intRow, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."

                ' Columns 10 and 11 are opened for editing only for listed securities; the Case
                ' Else branch locks and clears them.
                sprCapitalGain_Sheet1.Cells(intRow, 10).Locked = False
                sprCapitalGain_Sheet1.Cells(intRow, 11).Locked = False

                ' Column 1 goes back to plain text if an earlier asset type had left a button
                ' there.
                If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 1).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                    Dim objTextCellType1 As New FarPoint.Win.Spread.CellType.TextCellType
                    sprCapitalGain_Sheet1.Cells(intRow, 1).CellType = objTextCellType1
                End If

            ' Land and property rows get a "Buyer Details" button in column 2, and columns 10 and
            ' 11 are cleared. Their lock state is left as it was.
            Case "AGRICULTURAL LAND", "LAND", "PLOT", "RESIDENTIAL PROPERTY", "BUILDING", "SHOP"
                Dim objButtonCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
                objButtonCellType.Text = "Buyer Details"
                sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = objButtonCellType

                Dim objNumberCellType As New FarPoint.Win.Spread.CellType.NumberCellType
                objNumberCellType.DecimalPlaces = 0
                objNumberCellType.MaximumValue = 999999999999.0R
                objNumberCellType.MinimumValue = -999999999999.0R
                objNumberCellType.ShowSeparator = True
                sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""
                sprCapitalGain_Sheet1.Cells(intRow, 10).Text = ""
            Case Else
                If blnFormLoad = False Then

                    ' A button or STT checkbox left over from a previous asset type is replaced
                    ' with an empty text cell, so column 2 never keeps a control that does not fit
                    ' the new type.
                    If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 2).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                        Dim objTextCellType As New FarPoint.Win.Spread.CellType.TextCellType
                        sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = objTextCellType
                        sprCapitalGain_Sheet1.Cells(intRow, 2).Text = ""
                    End If

                    If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 2).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                        Dim objTextCellType As New FarPoint.Win.Spread.CellType.TextCellType
                        sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = objTextCellType
                        sprCapitalGain_Sheet1.Cells(intRow, 2).Text = ""
                    End If

                    Dim objNumberCellType As New FarPoint.Win.Spread.CellType.NumberCellType
                    Dim dblFMVNSE As Double
                    dblFMVNSE = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
                    objNumberCellType.DecimalPlaces = 0
                    objNumberCellType.MaximumValue = 999999999999.0R
                    objNumberCellType.MinimumValue = -999999999999.0R
                    objNumberCellType.ShowSeparator = True
                    sprCapitalGain_Sheet1.Cells(intRow, 10).Locked = True
                    sprCapitalGain_Sheet1.Cells(intRow, 11).Locked = True
                    sprCapitalGain_Sheet1.Cells(intRow, 10).Text = ""
                    sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Fills column 3 of one row with an editable combo of every ISINMaster record that has a fund
    ''' name, sorted by fund name. Each item reads "ISIN | FundName | FMV", the form that
    ''' sprCapitalGain_ComboCloseUp splits apart.
    ''' </summary>
    Sub AddISINList(ByVal intRow As Short)
        Dim strList() As String
        Dim dtbISIN As DataTable
        Dim objTextCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim I As Short
        ' Any error jumps to L1, which logs and reports it, then resumes at L0 and returns. In
        ' that case the cell keeps its previous type.
        On Error GoTo L1
        StrSql = ("select ISIN,FundName,FMV from ISINMaster where FundName<>'' order by FundName")
        dtbISIN = GetTable(StrSql)
        ' With zero rows, ReDim to -1 gives an empty array and the loop body never runs, so the
        ' combo is created with no items.
        ReDim strList(dtbISIN.Rows.Count - 1)
        For I = 0 To dtbISIN.Rows.Count - 1
            strList(I) = dtbISIN.Rows(I).Item("ISIN").ToString & " | " & dtbISIN.Rows(I).Item("Fundname").ToString & " | " & dtbISIN.Rows(I).Item("FMV").ToString
        Next
        objTextCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        objTextCellType.ListOffset = 0
        objTextCellType.ListWidth = 0
        objTextCellType.MaxDrop = 20
        ' Editable lets the user type an ISIN that is not in the list; such text has no "|" and is
        ' left as typed by the close-up handler.
        objTextCellType.Editable = True
        objTextCellType.Items = strList
        sprCapitalGain_Sheet1.Cells(intRow, 3).CellType = objTextCellType

L0:
        Exit Sub
L1:
        LogError("frmCapitalGain26 - AddISINList()")
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Stores the row's asset type in the shared strAssetType field and applies per-type locks and
    ''' notes. The match is exact and case-sensitive, unlike the upper-case match in ShowChkAndBtn.
    ''' Column 18 is locked for several types and unlocked in Case Else. The trade mark, rights and
    ''' slump sale cases do not touch column 18, so it keeps whatever lock state it already had.
    ''' </summary>
    Private Sub EnableImprovementDetails(ByVal intRow As Integer)
        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        Dim objButtonCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
        Select Case strAssetType
            Case "Listed Securities/Units", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other Securities"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True
            Case "Bouns Issue"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True
            Case "Right Entitlement"
                sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "'Date of Renouncement' in favour of Renouncee."
                sprCapitalGain_Sheet1.Cells(intRow, 13).Note = "'Date of Offer' made by the Company."
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True
            Case "Goodwill"
                sprCapitalGain_Sheet1.Cells(intRow, 12).Note = "Cost of acquisition of self generated goodwill should be taken as NIL. If goodwill is purchased and later on sold then the actual purchase price will be taken as cost of acquisition."
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True
            Case "Trade mark or Brand Name", "Rights or Permits"
                sprCapitalGain_Sheet1.Cells(intRow, 17).Note = "Cost of acquisition of self generated asset should be taken as NIL. If asset is purchased and later on sold then the actual purchase price will be taken as cost of acquisition."
            Case "Depreciable Asset"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True
            Case "Slump Sale"
                sprCapitalGain_Sheet1.Cells(intRow, 12).Note = "'Net Worth' of the undertaking or division shall be deemed to be the cost of acquisition, and improvement; and no indexation will be allowed."
            ' Foreign exchange assets are accepted only when strAssesseeStatus is "Foreign
            ' Company" or strResStatus is "Non-Resident". Otherwise the type is cleared and the
            ' method returns before any notes or locks are set.
            Case "Foreign Exchange Assets"
                If strAssesseeStatus = "Foreign Company" Or strResStatus = "Non-Resident" Then
                Else
                    MsgBox("Applicable only in case of Non Resident or Foreign Company", MsgBoxStyle.Information)
                    sprCapitalGain_Sheet1.Cells(intRow, 0).Text = ""
                    Exit Sub
                End If

                sprCapitalGain_Sheet1.Cells(intRow, 0).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbNewLine & vbNewLine & "The following are 'specified assets' for this purpose:" & vbNewLine & vbNewLine & "a. Shares in an Indian company (public or private)" & vbNewLine & vbNewLine & "b. Debentures issued by an Indian Company which is not private company." & vbNewLine & vbNewLine & "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbNewLine & vbNewLine & "d. Any security of the Central Government; and" & vbNewLine & vbNewLine & "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"
                sprCapitalGain_Sheet1.Cells(intRow, 1).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbNewLine & vbNewLine & "The following are 'specified assets' for this purpose:" & vbNewLine & vbNewLine & "a. Shares in an Indian company (public or private)" & vbNewLine & vbNewLine & "b. Debentures issued by an Indian Company which is not private company." & vbNewLine & vbNewLine & "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbNewLine & vbNewLine & "d. Any security of the Central Government; and" & vbNewLine & vbNewLine & "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"
                ' Column 12 is set to 0 and column 17 is locked, so no value is entered in those
                ' cells for this type.
                sprCapitalGain_Sheet1.Cells(intRow, 12).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 17).Locked = True

            Case Else
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = False
        End Select
    End Sub
    ''' <summary>
    ''' Saves the investment detail grid for one exemption entry, keyed by assessee, assessment year
    ''' and intExemptionSrNo. Old rows are deleted first. The same filter is then queried again,
    ''' which returns an empty table with the CGExemption columns, and new rows are appended to it.
    ''' UpdateDataSet is given that same query together with the table.
    ''' </summary>
    Private Sub btnInvestmentOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentOk.Click
        Dim intI As Short
        Dim R As DataRow
        ' Single quotes in the assessment year are doubled so the text stays a valid SQL string
        ' literal.
        StrSql = "Delete from CGExemption where AssesseeNo='" & intAssesseeNo.ToString + "' and AY='" & Replace(strAY, "'", "''") & "' and Srno=" & intExemptionSrNo.ToString & ""
        RunSql(StrSql)
        StrSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString + "' and AY='" & Replace(strAY, "'", "''") & "' and Srno=" & intExemptionSrNo.ToString & ""
        Dim dtb As DataTable = GetTable(StrSql)
        ' Grid rows 0 to NonEmptyRowCount - 1 each become one record; blank cells are saved as 0
        ' through Val.
        For intI = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            R = dtb.NewRow
            R("AY") = strAY
            R("AssesseeNo") = intAssesseeNo
            R("Srno") = intExemptionSrNo
            R("AssetNo") = Val(sprInvestmentDetails_Sheet1.Cells(intI, 0).Value)
            R("CapitalGain") = Val(sprInvestmentDetails_Sheet1.Cells(intI, 1).Value)
            R("Investment") = Val(sprInvestmentDetails_Sheet1.Cells(intI, 2).Value)
            R("Exemption") = Val(sprInvestmentDetails_Sheet1.Cells(intI, 3).Value)
            dtb.Rows.Add(R)
        Next
        UpdateDataSet(StrSql, dtb)
        grbInvestmentDetails.Visible = False
        ' intExemptionSrNo is 1-based, so serial number 3 writes its totals into row 2 of the
        ' investment grid, in columns 4 and 5.
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 4).Value = Val(txtTotalInvestment.Text)
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 5).Value = Val(txtTotalExemption.Text)
    End Sub
    ''' <summary>
    ''' Sets each row's exemption to the smaller of capital gain and investment. For example, a gain
    ''' of 50000 with an investment of 30000 gives 30000. When the two are equal, column 2 is used,
    ''' which is the same value. Both totals are then rebuilt from scratch over all filled rows.
    ''' </summary>
    Private Sub sprInvestmentDetails_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestmentDetails.Change
        Dim intI As Short
        sprInvestmentDetails_Sheet1.Cells(e.Row, 3).Value = IIf(Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value) < Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value))
        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0
        For intI = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(intI, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(intI, 3).Value)
        Next
    End Sub
    Private Sub sprCapitalGain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCapitalGain.MouseDown
        activeSpread = sprCapitalGain
    End Sub
    ''' <summary>
    ''' Chooses the delete action by the Name of the last clicked grid. Each branch rebuilds the
    ''' totals that depend on that grid once its rows are gone.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        Dim I As Short
        If activeSpread.Name = "sprCapitalGain" Then
            ' Asset numbers are 1-based row positions, so the active row index plus 1 identifies
            ' the asset. The linked improvement, investment and DTAA records are handled before
            ' the grid row is removed, while the active row still points at that asset.
            DeleteAndSetNewAssetNo("CGImprovement", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteAndSetNewAssetNo("CGInvestment", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteAndSetNewAssetNo("CGDTAA", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteRows(activeSpread)
            ' The order matters: CalculateTotal reads row 6 of the break-up grid, so the break-up
            ' must be recalculated first, and the inter-head set-off runs last on the new totals.
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        ElseIf activeSpread.Name = "sprImprovement" Then
            DeleteRows(activeSpread)
            txtTotalImprovement.Text = 0
            For I = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                ' The improvement total is rounded to a whole number at each step, as the sum
                ' builds up.
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(I, 2).Value))
            Next
        ElseIf activeSpread.Name = "sprInvestment" Then
            DeleteRows(activeSpread)
            txtTotalCGExempt.Text = 0
            For I = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(I, 5).Value)
            Next
        ElseIf activeSpread.Name = "sprInvestmentDetails" Then
            txtTotalInvestment.Text = 0
            txtTotalExemption.Text = 0
            For I = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
                txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(I, 2).Value)
                txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(I, 3).Value)
            Next
        ElseIf activeSpread.Name = "sprDeemedCapitalGain" Then
            DeleteRows(activeSpread)
            DeemedTotal()
        Else
            DeleteRows(activeSpread)
        End If
    End Sub
End Class
