' Reacts to edits in the capital-gain grids on this form. When an asset type is picked in a row of
' the main grid, the row is reshaped: cell types, colours, locks and notes change, an ISIN list
' entry is split across three columns, and the gain calculation is rerun. It also saves the
' investment rows of one exemption to CGExemption, and deletes rows from whichever grid was last
' clicked while renumbering the linked database rows. Shared form state decides which branches
' run: blnFormLoad, blnImportExcel, activeSpread, intAssesseeNo, strAY and intExemptionSrNo. The
' navigation buttons run TsbNext_Click before showing another form.
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After a dropdown closes in the main grid, the row's cells are reshaped first, so this also
    ''' happens during an Excel import. The rest (notes, the default tick, splitting the ISIN entry
    ''' and recalculation) is skipped while importing.
    ''' </summary>
    Private Sub sprCapitalGain_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ComboCloseUp
        ShowChkAndBtn(CShort(e.Row))

        If blnImportExcel Then Exit Sub
        EnableImprovementDetails(e.Row)
        ' If the asset type just made column 2 an "STT Paid" checkbox, it starts ticked.
        If TypeOf sprCapitalGain.ActiveSheet.Cells.Item(e.Row, 2).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
            sprCapitalGain_Sheet1.Cells(e.Row, 2).Value = True
        End If

        ' Moves one column right of the sheet's current active cell, which is not necessarily in
        ' row e.Row.
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex + 1)
        If sprCapitalGain_Sheet1.Cells(e.Row, 0).Text = "Convert to Stock in Trade" Then
            sprCapitalGain_Sheet1.Cells(e.Row, 1).Note = "Fair market value of such inventory will be included in income."
        End If

        ' After a pick from the ISIN combo, column 3 holds text of the form "ISIN | FundName |
        ' FMV", as built by AddISINList. Splitting on "|" keeps the spaces around each part, so "A
        ' | Fund | 100" gives "A ", " Fund " and " 100". The parts go to column 3, column 1 and
        ' column 6.
        Dim strTempASTDESC As String = sprCapitalGain_Sheet1.Cells(e.Row, 3).Text
        If strTempASTDESC.Contains("|") Then
            sprCapitalGain_Sheet1.Cells(e.Row, 3).Text = Split(strTempASTDESC, "|")(0).ToString
            ' The length includes the leading space left by the separator. A 30-character segment
            ' is cut to its first 25 characters and then trimmed. Shorter names are copied
            ' untrimmed.
            If Len(Split(strTempASTDESC, "|")(1).ToString) > 25 Then
                sprCapitalGain_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTempASTDESC, "|")(1).ToString.Substring(0, 25))
            Else
                sprCapitalGain_Sheet1.Cells(e.Row, 1).Text = Split(strTempASTDESC, "|")(1).ToString
            End If
            ' This relies on the three-part format produced by AddISINList.
            sprCapitalGain_Sheet1.Cells(e.Row, 6).Text = Split(strTempASTDESC, "|")(2).ToString

        End If
        ' Reruns the gain calculation for this row now that the asset type and details are set.
        CapitalGainCalculation(e.Row, 1)
    End Sub

    ''' <summary>
    ''' Configures a row by the asset type in column 0, compared in upper case. Outside form load,
    ''' columns 11 and 14 are cleared and columns 3 to 6 are tinted lavender. Security types then
    ''' turn those columns back to white, so the tint remains only for other asset types.
    ''' </summary>
    Private Sub ShowChkAndBtn(ByVal intRow As Short, Optional ByVal intB As Short = 0)

        If blnFormLoad = False Then
            sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""
            sprCapitalGain_Sheet1.Cells(intRow, 14).Text = ""

            sprCapitalGain_Sheet1.Cells(intRow, 3).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(intRow, 4).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(intRow, 5).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(intRow, 6).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)

        End If
        Select Case UCase(sprCapitalGain_Sheet1.Cells(intRow, 0).Text)
            ' Security rows get an "STT Paid" checkbox in column 2 and editable columns 10 and 11.
            ' Outside form load and Excel import, column 3 also becomes the ISIN dropdown. A
            ' button in column 1 is replaced by a plain text cell.
            Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                If blnFormLoad = False Then
                    sprCapitalGain_Sheet1.Cells(intRow, 3).BackColor = System.Drawing.Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 4).BackColor = System.Drawing.Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 5).BackColor = System.Drawing.Color.White
                    sprCapitalGain_Sheet1.Cells(intRow, 6).BackColor = System.Drawing.Color.White

                    If blnImportExcel = False Then AddISINList(intRow)
                End If
                Dim CTS As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                CTS.Caption = "STT Paid"
                sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = CTS
                sprCapitalGain_Sheet1.Cells(intRow, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."

                sprCapitalGain_Sheet1.Cells(intRow, 10).Locked = False
                sprCapitalGain_Sheet1.Cells(intRow, 11).Locked = False

                If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 1).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                    Dim EnableBtnFNName As New FarPoint.Win.Spread.CellType.TextCellType()
                    sprCapitalGain_Sheet1.Cells(intRow, 1).CellType = EnableBtnFNName
                End If
            ' Property-type rows get a "Buyer Details" button in column 2, and columns 10 and 11
            ' are emptied.
            Case "AGRICULTURAL LAND", "RESIDENTIAL PROPERTY", "BUILDING", "SHOP", "LAND", "PLOT"
                Dim CTS As New FarPoint.Win.Spread.CellType.ButtonCellType
                CTS.Text = "Buyer Details"
                sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = CTS


                Dim NCT As New FarPoint.Win.Spread.CellType.NumberCellType
                With NCT
                    .DecimalPlaces = 0
                    .MaximumValue = 999999999999.99
                    .MinimumValue = -999999999999.99
                    .ShowSeparator = True
                End With
                sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""

                sprCapitalGain_Sheet1.Cells(intRow, 10).Text = ""

            ' For any other asset type, and only outside form load, column 2 goes back to an empty
            ' text cell and columns 10 and 11 are locked and cleared.
            Case Else
                If blnFormLoad = False Then

                    ' Column 2 may hold either a button or a checkbox from an earlier asset type,
                    ' so both cases are checked in turn.
                    If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 2).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                        Dim EnableBtnFNName As New FarPoint.Win.Spread.CellType.TextCellType()
                        sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = EnableBtnFNName
                        sprCapitalGain_Sheet1.Cells(intRow, 2).Text = ""

                    End If
                    If TypeOf sprCapitalGain_Sheet1.Cells(intRow, 2).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                        Dim EnableBtnFNName As New FarPoint.Win.Spread.CellType.TextCellType()
                        sprCapitalGain_Sheet1.Cells(intRow, 2).CellType = EnableBtnFNName
                        sprCapitalGain_Sheet1.Cells(intRow, 2).Text = ""

                    End If


                    Dim NCT As New FarPoint.Win.Spread.CellType.NumberCellType
                    Dim CostF As Double = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
                    With NCT
                        .DecimalPlaces = 0
                        .MaximumValue = 999999999999.99
                        .MinimumValue = -999999999999.99
                        .ShowSeparator = True
                    End With
                    sprCapitalGain_Sheet1.Cells(intRow, 10).Locked = True
                    sprCapitalGain_Sheet1.Cells(intRow, 11).Locked = True
                    sprCapitalGain_Sheet1.Cells(intRow, 10).Text = ""
                    sprCapitalGain_Sheet1.Cells(intRow, 11).Text = ""
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Builds the dropdown for column 3 from ISINMaster rows that have a non-empty fund name,
    ''' sorted by fund name. Each item joins ISIN, fund name and FMV with " | ". The combo is
    ''' editable, so values not in the list can also be typed. With no rows, the array has length
    ''' zero and the combo is empty. Any error is logged and reported, and then the sub exits
    ''' through L0.
    ''' </summary>
    Public Sub AddISINList(ByVal intRow As Short)
        On Error GoTo L1
        StrSql = "select ISIN,FundName,FMV from ISINMaster where FundName<>'' order by FundName"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim values(dt.Rows.Count - 1) As String
        For i As Short = 0 To dt.Rows.Count - 1
            values(i) = dt.Rows(i).Item("ISIN").ToString & " | " & dt.Rows(i).Item("Fundname").ToString & " | " & dt.Rows(i).Item("FMV").ToString
        Next
        Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        combo.ListOffset = 0
        combo.ListWidth = 0
        combo.MaxDrop = 20
        combo.Editable = True
        combo.Items = values
        sprCapitalGain_Sheet1.Cells(intRow, 3).CellType = combo

' Shared exit point for the normal path and for the Resume after an error.
L0:     Exit Sub
L1:     ClsError.LogError("frmCapitalGain - AddISINList()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Stores the column 0 text in the shared strAssetType and adjusts the row by that text. The
    ''' match is exact and case-sensitive, so the strings must equal the list text as written,
    ''' including "Bouns Issue". Several types lock column 18. Types that fall to Case Else unlock
    ''' column 17.
    ''' </summary>
    Private Sub EnableImprovementDetails(ByVal intRow As Integer)
        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        Dim CTS As New FarPoint.Win.Spread.CellType.ButtonCellType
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
            Case "Foreign Exchange Assets"
                ' The empty True branch lets a foreign company or non-resident carry on. Anyone
                ' else is told the type does not apply, the asset type is blanked, and the sub
                ' exits before any notes are set.
                If strAssesseeStatus = "Foreign Company" Or strResStatus = "Non-Resident" Then
                Else
                    MsgBox("Applicable only in case of Non Resident or Foreign Company", MsgBoxStyle.Information)
                    sprCapitalGain_Sheet1.Cells(intRow, 0).Text = ""
                    Exit Sub
                End If
                ' The same explanation note goes on both the asset type cell and column 1.
                sprCapitalGain_Sheet1.Cells(intRow, 0).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbCrLf & vbCrLf & _
                                                                "The following are 'specified assets' for this purpose:" & vbCrLf & vbCrLf & _
                                                                "a. Shares in an Indian company (public or private)" & vbCrLf & vbCrLf & _
                                                                "b. Debentures issued by an Indian Company which is not private company." & vbCrLf & vbCrLf & _
                                                                "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbCrLf & vbCrLf & _
                                                                "d. Any security of the Central Government; and" & vbCrLf & vbCrLf & _
                                                                "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"

                sprCapitalGain_Sheet1.Cells(intRow, 1).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbCrLf & vbCrLf & _
                                                                "The following are 'specified assets' for this purpose:" & vbCrLf & vbCrLf & _
                                                                "a. Shares in an Indian company (public or private)" & vbCrLf & vbCrLf & _
                                                                "b. Debentures issued by an Indian Company which is not private company." & vbCrLf & vbCrLf & _
                                                                "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbCrLf & vbCrLf & _
                                                                "d. Any security of the Central Government; and" & vbCrLf & vbCrLf & _
                                                                "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"

                ' For foreign exchange assets, column 12 is set to 0 and column 17 is locked.
                sprCapitalGain_Sheet1.Cells(intRow, 12).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 17).Locked = True

            Case Else

                sprCapitalGain_Sheet1.Cells(intRow, 17).Locked = False

        End Select

    End Sub


    ''' <summary>
    ''' Replaces the stored investment details for one exemption serial. All CGExemption rows for
    ''' this assessee, year and Srno are deleted first, so the following select returns an empty
    ''' table that still carries the table's columns. One new row is added per non-empty grid row,
    ''' and UpdateDataSet writes them with the same select. The totals are then copied into the
    ''' investment grid at row intExemptionSrNo - 1, which assumes the serial is 1-based.
    ''' </summary>
    Private Sub btnInvestmentOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentOk.Click
        StrSql = "Delete from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        Connect.RunSql(StrSql)
        StrSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim dr As DataRow
        For i As Short = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AY") = strAY
            dr("AssesseeNo") = intAssesseeNo
            dr("Srno") = intExemptionSrNo
            ' Val turns blank or non-numeric cells into 0, so empty grid cells are saved as zero.
            dr("AssetNo") = Val(sprInvestmentDetails_Sheet1.Cells(i, 0).Value)
            dr("CapitalGain") = Val(sprInvestmentDetails_Sheet1.Cells(i, 1).Value)
            dr("Investment") = Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
            dr("Exemption") = Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)
        grbInvestmentDetails.Visible = False
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 4).Value = Val(txtTotalInvestment.Text)
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 5).Value = Val(txtTotalExemption.Text)
    End Sub

    ''' <summary>
    ''' The exemption in column 3 is the smaller of the capital gain (column 1) and the investment
    ''' (column 2). For example, a gain of 50000 with an investment of 30000 gives 30000. Equal
    ''' values give that same value. Both totals are then rebuilt from scratch over every non-empty
    ''' row.
    ''' </summary>
    Private Sub sprInvestmentDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestmentDetails.Change
        sprInvestmentDetails_Sheet1.Cells(e.Row, 3).Value = IIf(Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value) < Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value))
        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0
        For i As Short = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Records the main grid as the one the context-menu delete acts on.
    ''' </summary>
    Private Sub sprCapitalGain_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCapitalGain.MouseDown
        activeSpread = Me.sprCapitalGain
    End Sub

    ''' <summary>
    ''' Deletes from the grid recorded in activeSpread, chosen by its control name, then refreshes
    ''' the totals that depend on that grid.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If activeSpread.Name = "sprCapitalGain" Then
            ' The asset number is the active row index plus one. Linked improvement and investment
            ' rows are removed and renumbered before DeleteRows runs, while the active row still
            ' points at the asset being deleted. Breakup, totals and inter-head set-off are then
            ' recalculated in that order.
            DeleteAndSetNewAssetNo("CGImprovement", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteAndSetNewAssetNo("CGInvestment", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteRows(activeSpread)
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        ElseIf activeSpread.Name = "sprImprovement" Then
            DeleteRows(activeSpread)
            txtTotalImprovement.Text = 0
            For i As Short = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                ' The improvement total is rebuilt by adding each row and rounding the running sum
                ' at every step.
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(i, 2).Value))
            Next
        ElseIf activeSpread.Name = "sprInvestment" Then
            DeleteRows(activeSpread)
            txtTotalCGExempt.Text = 0
            For i As Short = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(i, 5).Value)
            Next
        ElseIf activeSpread.Name = "sprInvestmentDetails" Then
            ' Rebuilds the investment and exemption totals from the rows now in the details grid.
            txtTotalInvestment.Text = 0
            txtTotalExemption.Text = 0
            For i As Short = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
                txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
                txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
            Next
        ElseIf activeSpread.Name = "sprDeemedCapitalGain" Then
            DeleteRows(activeSpread)
            DeemedTotal()
        Else
            DeleteRows(activeSpread)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the rows for one asset number in the given table, then shifts every higher number
    ''' down by one so the numbers stay equal to grid row index + 1. Deleting asset 3 from 1..5
    ''' leaves 1, 2, 4, 5, and the update turns them into 1, 2, 3, 4. The delete must run first, or
    ''' the shifted asset 4 would become 3 and be deleted too.
    ''' </summary>
    Private Sub DeleteAndSetNewAssetNo(ByVal TableName As String, ByVal CGAssetNO As Integer)
        Dim UpdateField As String = "AssetNo"
        If Not blnIsMySql Then
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & UpdateField & " = " & CGAssetNO.ToString
            Connect.RunSql(StrSql)
            ' The bracket quoting of the table name is Access/SQL Server syntax. The MySQL branch
            ' below builds the same statement without brackets.
            StrSql = "UPDATE [" & TableName & "] SET " & UpdateField & "=" & UpdateField & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & UpdateField & " > " & CGAssetNO.ToString
            Connect.RunSql(StrSql)
        Else
            UpdateField = "AssetNo"
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & UpdateField & " = " & CGAssetNO.ToString
            Connect.RunSql(StrSql)
            StrSql = "UPDATE " & TableName & " SET " & UpdateField & "=" & UpdateField & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & UpdateField & " > " & CGAssetNO.ToString
            Connect.RunSql(StrSql)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the navigation panel. Hiding it also resets blnCntrl. Showing it sets its size to
    ''' 955 by 42.
    ''' </summary>
    Private Sub picNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picNext.Click
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        End If
    End Sub
    ''' <summary>
    ''' blnCntrl is set before TsbNext_Click runs, and this form is hidden only after the house
    ''' property form is shown and brought to the front. The other navigation buttons follow the
    ''' same order.
    ''' </summary>
    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        blnCntrl = True
        Call TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCntrl = True
        Call TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click
        blnCntrl = True
        Call TsbNext_Click(sender, e)
        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' After showing the deduction form, its own TsbNext_Click is also run, so navigation continues
    ''' from that form.
    ''' </summary>
    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        blnCntrl = True
        Call TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Call frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub

End Class
