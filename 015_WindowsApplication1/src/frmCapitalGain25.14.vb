' Data-entry logic for a capital gains form built on FarPoint Spread grids, driven entirely by
' grid and button events. Editing the deemed-gain grid recomputes each row's net amount and the
' LTCG, STCG and grand totals, and changes to the break-up grid refresh two summary boxes from its
' row 6. Choosing an asset type in sprCapitalGain reshapes that row's cells (check box, button,
' ISIN combo, locks, notes) and unpacks a picked ISIN entry into the row. The investment-details
' panel computes exemptions per row and, on OK, replaces the saved CGExemption rows for the
' current assessee, AY and serial number. MouseDown handlers record the clicked grid in
' BriteRexMain.activeSpread, which the Delete-key handlers then act on.
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    Private Sub sprDeemedCapitalGain_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeemedCapitalGain.EditChange
        ' Column 7 holds column 5 minus column 6, floored at zero: 1000 and 400 give 600, while
        ' 300 and 500 give -200, which becomes 0.
        If e.Column = 5 Or e.Column = 6 Then
            sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Text = Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 5).Value) - Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 6).Value)
            If Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Value) < 0 Then sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Text = 0
        End If
        ' The message numbers columns from one, so "Column 9" is index 8 and "Column 7" is index
        ' 6. It only warns; the row is kept and the totals are still recomputed.
        If e.Column = 2 Or e.Column = 5 Or e.Column = 6 Or e.Column = 7 Or e.Column = 8 Then
            If Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 8).Value) > Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 6).Value) Then BriteRexMain.ShowErrorMessage("Column 9 should be less than or equal to Column 7.")
            DeemedTotal()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the three totals from scratch on each call by summing column 7 over every row up to
    ''' NonEmptyRowCount. Column 2 must be exactly "LTCG" or "STCG" to count toward those boxes, but
    ''' every row counts toward the total: rows LTCG 600, STCG 200 and blank 50 give 600, 200 and
    ''' 850. Blank cells add 0 through Val.
    ''' </summary>
    Private Sub DeemedTotal()
        txtDeemedLTCG.Text = 0
        txtDeemedTotal.Text = 0
        txtDeemedSTCG.Text = 0

        For intLoop As Int16 = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprDeemedCapitalGain_Sheet1.Cells(intLoop, 2).Text = "LTCG" Then txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(intLoop, 7).Value)
            If sprDeemedCapitalGain_Sheet1.Cells(intLoop, 2).Text = "STCG" Then txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(intLoop, 7).Value)
            txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(intLoop, 7).Value)
        Next intLoop
    End Sub


    ''' <summary>
    ''' Any cell change in the break-up grid refreshes both summary boxes, whichever cell was
    ''' edited.
    ''' </summary>
    Private Sub sprCapitalGainBreakUp_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGainBreakUp.Change
        CalculateTotal()
    End Sub

    ''' <summary>
    ''' Reads only row 6 of the break-up grid. STCG sums columns 3, 4, 5 and 7, and LTCG sums
    ''' columns 1, 2 and 8, so columns 0 and 6 feed neither. For example, 100, 200, 0 and 50 in
    ''' columns 3, 4, 5 and 7 give an STCG total of 350.
    ''' </summary>
    Private Sub CalculateTotal()
        txtSTCGTotal.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value)
        txtLTCGTotal.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 8).Value)
    End Sub

    ''' <summary>
    ''' When the user advances past the last cell, one row is appended at index RowCount, so the
    ''' deemed-gain grid grows as entry continues.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeemedCapitalGain.Advance
        If e.AdvanceNext Then sprDeemedCapitalGain_Sheet1.Rows.Add(sprDeemedCapitalGain_Sheet1.RowCount, 1)
    End Sub

    Private Sub sprDeemedCapitalGain_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeemedCapitalGain.MouseDown
        BriteRexMain.activeSpread = sprDeemedCapitalGain
    End Sub

    ''' <summary>
    ''' Deletes rows from whichever grid BriteRexMain.activeSpread last recorded, not necessarily
    ''' from sender. The MouseDown handlers here set that field.
    ''' </summary>
    Private Sub sprInvestment_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprInvestment.KeyDown
        If e.KeyValue = Keys.Delete Then
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
        End If
    End Sub

    Private Sub sprImprovement_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprImprovement.KeyDown
        If e.KeyValue = Keys.Delete Then
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sprCapitalGain_Sheet1.Columns(25).Visible = False
        sprCapitalGain_Sheet1.Columns(26).Visible = False
        sprCapitalGain_Sheet1.Columns(27).Visible = False

        sprCapitalGain_Sheet1.Columns(25).Visible = True
        sprCapitalGain_Sheet1.Columns(26).Visible = True
        sprCapitalGain_Sheet1.Columns(27).Visible = True
    End Sub

    ''' <summary>
    ''' Cell types are applied before the import check, so Excel import still gets them but skips
    ''' everything after. Later steps need the cell type: column 2 is ticked by default only when
    ''' ShowChkAndBtn made it a check box, as it does for listed securities.
    ''' </summary>
    Private Sub sprCapitalGain_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ComboCloseUp
        ShowChkAndBtn(e.Row)
        If blnImportExcel Then Exit Sub
        EnableImprovementDetails(e.Row)
        If TypeOf sprCapitalGain.ActiveSheet.Cells(e.Row, 2).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
            sprCapitalGain_Sheet1.Cells(e.Row, 2).Value = CBool(True)
        End If
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex + 1)
        If sprCapitalGain_Sheet1.Cells(e.Row, 0).Text = "Convert to Stock in Trade" Then sprCapitalGain_Sheet1.Cells(e.Row, 1).Note = "Fair market value of such inventory will be included in income."
        Dim strVal As String
        strVal = sprCapitalGain_Sheet1.Cells(e.Row, 3).Text
        ' Unpacks an entry picked from the AddISINList combo, whose items read "ISIN | FundName |
        ' FMV". Part 0 stays in column 3, part 1 goes to column 1 (cut to 25 characters and
        ' trimmed when longer), and part 2 goes to column 6. The text needs at least two '|'
        ' separators for index 2 to exist. Because the separators are " | ", the parts keep their
        ' surrounding spaces, and only names over 25 characters are trimmed.
        If strVal.Contains("|") Then
            sprCapitalGain_Sheet1.Cells(e.Row, 3).Text = Split(strVal, "|")(0).ToString
            If Len(Split(strVal, "|")(1).ToString) > 25 Then
                sprCapitalGain_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strVal, "|")(1).ToString.Substring(0, 25))
            Else
                sprCapitalGain_Sheet1.Cells(e.Row, 1).Text = Split(strVal, "|")(1).ToString
            End If
            sprCapitalGain_Sheet1.Cells(e.Row, 6).Text = Split(strVal, "|")(2).ToString
        End If
        ' Runs after the row's cells are updated above, so it receives the parsed values.
        CapitalGainCalculation(e.Row, 1)
    End Sub

    ''' <summary>
    ''' Matches column 0 case-insensitively through UCase. While blnFormLoad is set, clearing and
    ''' shading are skipped, but cell types are still assigned, so loaded rows keep their values.
    ''' </summary>
    Private Sub ShowChkAndBtn(ByVal intRow As Int16, Optional ByVal intB As Int16 = 0)

        If Not blnFormLoad Then
            sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""
            sprCapitalGain_Sheet1.Cells(intRow, 14).Text = ""

            ' Outside form load, columns 3 to 6 are first shaded with ARGB 236,229,255. Only the
            ' listed-securities branch turns them back to white.
            sprCapitalGain_Sheet1.Cells(intRow, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
            sprCapitalGain_Sheet1.Cells(intRow, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
            sprCapitalGain_Sheet1.Cells(intRow, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
            sprCapitalGain_Sheet1.Cells(intRow, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        End If

        Select Case UCase(sprCapitalGain_Sheet1.Cells(intRow, 0).Text)
            ' Listed types get an STT Paid check box in column 2, have columns 10 and 11 unlocked,
            ' and get the ISIN combo in column 3 unless an Excel import is running. A button left
            ' in column 1 is turned back into text.
            Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                If Not blnFormLoad Then
                    sprCapitalGain_Sheet1.Cells(intRow, 3).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 4).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 5).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 6).BackColor = Color.White
                    If Not blnImportExcel Then
                        AddISINList(intRow)
                    End If
                End If
                Dim STTPaid As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                STTPaid.Caption = "STT Paid"
                sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = STTPaid
                sprCapitalGain_Sheet1.Cells(intRow, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."
                sprCapitalGain_Sheet1.Cells(intRow, 10).Locked = False
                sprCapitalGain_Sheet1.Cells(intRow, 11).Locked = False
                If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 1).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                    Dim txtCell As New FarPoint.Win.Spread.CellType.TextCellType
                    sprCapitalGain_Sheet1.Cells(intRow, 1).CellType = txtCell
                End If

            ' Land and property types get a "Buyer Details" button in column 2. Columns 10 and 11
            ' are cleared even during form load.
            Case "AGRICULTURAL LAND", "LAND", "PLOT", "RESIDENTIAL PROPERTY", "BUILDING", "SHOP"

                Dim btnCell As New FarPoint.Win.Spread.CellType.ButtonCellType()
                btnCell.Text = "Buyer Details"
                sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = btnCell
                Dim nCell8 As New FarPoint.Win.Spread.CellType.NumberCellType
                nCell8.DecimalPlaces = 0
                nCell8.MaximumValue = 999999999999.0
                nCell8.MinimumValue = -999999999999.0
                nCell8.ShowSeparator = True

                sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""
                sprCapitalGain_Sheet1.Cells(intRow, 10).Text = ""

            Case Else
                ' Other types lose any button or check box in column 2, reverting it to empty
                ' text, and have columns 10 and 11 locked and cleared. This happens only outside
                ' form load.
                If Not blnFormLoad Then
                    If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 2).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                        Dim txtButtonCell As New FarPoint.Win.Spread.CellType.TextCellType
                        sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = txtButtonCell
                        sprCapitalGain_Sheet1.Cells(intRow, 2).Text = ""
                    End If
                    If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 2).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                        Dim txtCheckCell As New FarPoint.Win.Spread.CellType.TextCellType
                        sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = txtCheckCell
                        sprCapitalGain_Sheet1.Cells(intRow, 2).Text = ""
                    End If
                    Dim nCell9 As New FarPoint.Win.Spread.CellType.NumberCellType
                    Dim dblNetWorth As Double = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
                    nCell9.DecimalPlaces = 0
                    nCell9.MaximumValue = 999999999999.0
                    nCell9.MinimumValue = -999999999999.0
                    nCell9.ShowSeparator = True
                    sprCapitalGain_Sheet1.Cells(intRow, 10).Locked = True
                    sprCapitalGain_Sheet1.Cells(intRow, 11).Locked = True
                    sprCapitalGain_Sheet1.Cells(intRow, 10).Text = ""
                    sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Fills column 3 with a combo of ISINMaster entries that have a non-empty FundName, sorted by
    ''' name. Items use the "ISIN | FundName | FMV" layout that the ComboCloseUp handler splits. An
    ''' empty table yields an empty list, and any error is logged and reported before the method
    ''' exits through ExitProc.
    ''' </summary>
    Sub AddISINList(ByVal intRow As Int16)
        On Error GoTo err_Renamed
        StrSql = "select ISIN,FundName,FMV from ISINMaster where FundName<>'' order by FundName"
        Dim shDt As DataTable = GetTable(StrSql)
        Dim finalArr(shDt.Rows.Count - 1) As String
        For cnt As Int16 = 0 To shDt.Rows.Count - 1
            finalArr(cnt) = shDt.Rows(cnt).Item("ISIN").ToString + " | " + shDt.Rows(cnt).Item("Fundname").ToString + " | " + shDt.Rows(cnt).Item("FMV").ToString
        Next

        Dim cbo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cbo.ListOffset = 0
        cbo.ListWidth = 0
        cbo.MaxDrop = 20
        ' Editable, so the user can type a value that is not in the list. That text only gets
        ' unpacked if it contains '|'.
        cbo.Editable = True
        cbo.Items = finalArr
        sprCapitalGain_Sheet1.Cells(intRow, 3).CellType = cbo

ExitProc:
        Exit Sub
err_Renamed:
        ClsError.LogError("frmCapitalGain25 - AddISINList()")
        ClsError.ReportErrors()
        Resume ExitProc
    End Sub


    ''' <summary>
    ''' Stores column 0 in the form-level strAssetType and sets per-type notes and locks on column
    ''' 18 and others. Unlike ShowChkAndBtn, the comparison is case-sensitive. "Trade mark or Brand
    ''' Name", "Rights or Permits", "Slump Sale" and "Foreign Exchange Assets" leave the lock on
    ''' column 18 as it was, and only Case Else unlocks it.
    ''' </summary>
    Private Sub EnableImprovementDetails(ByVal intRow As Integer)
        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        Dim btnCell As New FarPoint.Win.Spread.CellType.ButtonCellType()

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
            ' Accepted only when strAssesseeStatus is "Foreign Company" or strResStatus is
            ' "Non-Resident". Otherwise the user is told, column 0 is blanked and the method
            ' returns before any notes, value or lock are set.
            Case "Foreign Exchange Assets"
                If strAssesseeStatus = "Foreign Company" Or strResStatus = "Non-Resident" Then
                Else
                    MsgBox("Applicable only in case of Non Resident or Foreign Company", MsgBoxStyle.Information)
                    sprCapitalGain_Sheet1.Cells(intRow, 0).Text = ""
                    Exit Sub
                End If
                sprCapitalGain_Sheet1.Cells(intRow, 0).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbCrLf & vbCrLf & "The following are 'specified assets' for this purpose:" & vbCrLf & vbCrLf & "a. Shares in an Indian company (public or private)" & vbCrLf & vbCrLf & "b. Debentures issued by an Indian Company which is not private company." & vbCrLf & vbCrLf & "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbCrLf & vbCrLf & "d. Any security of the Central Government; and" & vbCrLf & vbCrLf & "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"
                sprCapitalGain_Sheet1.Cells(intRow, 1).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbCrLf & vbCrLf & "The following are 'specified assets' for this purpose:" & vbCrLf & vbCrLf & "a. Shares in an Indian company (public or private)" & vbCrLf & vbCrLf & "b. Debentures issued by an Indian Company which is not private company." & vbCrLf & vbCrLf & "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbCrLf & vbCrLf & "d. Any security of the Central Government; and" & vbCrLf & vbCrLf & "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"
                ' For this type, column 12 is forced to 0 and column 17 is locked.
                sprCapitalGain_Sheet1.Cells(intRow, 12).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 17).Locked = True
            Case Else
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = False
        End Select
    End Sub


    ''' <summary>
    ''' Replaces the saved exemption rows for this assessee, AY and Srno. The delete must run first
    ''' so that the following select returns an empty table carrying the schema. Every non-empty
    ''' detail row is then added as a new row, and UpdateDataSet writes them back using the same
    ''' select.
    ''' </summary>
    Private Sub btnInvestmentOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentOk.Click
        Dim strSafeAY As String = strAY
        ' Backslashes and quotes are escaped only for the SQL literal. The DataRow below gets the
        ' unescaped strAY.
        If strSafeAY IsNot Nothing Then strSafeAY = strSafeAY.Replace("\", "\\").Replace("'", "''")
        StrSql = "Delete from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strSafeAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        RunSql(StrSql)
        StrSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strSafeAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        Dim dr As DataRow
        Dim dt As DataTable = GetTable(StrSql)

        For intLoop As Int16 = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AY") = strAY
            dr("AssesseeNo") = intAssesseeNo
            dr("Srno") = intExemptionSrNo
            dr("AssetNo") = Val(sprInvestmentDetails_Sheet1.Cells(intLoop, 0).Value)
            dr("CapitalGain") = Val(sprInvestmentDetails_Sheet1.Cells(intLoop, 1).Value)
            dr("Investment") = Val(sprInvestmentDetails_Sheet1.Cells(intLoop, 2).Value)
            dr("Exemption") = Val(sprInvestmentDetails_Sheet1.Cells(intLoop, 3).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        grbInvestmentDetails.Visible = False
        ' Srno counts from one, so Srno 3 writes the totals into sprInvestment row 2, columns 4
        ' and 5.
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 4).Value = Val(txtTotalInvestment.Text)
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 5).Value = Val(txtTotalExemption.Text)
    End Sub

    ''' <summary>
    ''' The exemption in column 3 is the lower of capital gain (column 1) and investment (column 2):
    ''' a gain of 500000 with an investment of 300000 gives 300000. Both totals are then rebuilt
    ''' from every non-empty row.
    ''' </summary>
    Private Sub sprInvestmentDetails_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestmentDetails.Change
        sprInvestmentDetails_Sheet1.Cells(e.Row, 3).Value = IIf(Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value) < Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value))
        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0
        For intLoop As Int16 = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(intLoop, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(intLoop, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Records this grid as the target for the Delete-key handlers.
    ''' </summary>
    Private Sub sprCapitalGain_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCapitalGain.MouseDown
        BriteRexMain.activeSpread = sprCapitalGain
    End Sub
End Class
