' Saves the capital gain entries for one assessee and assessment year, and also sets the grid's
' Enter key, shows or hides the extra panel and looks up cost index values. SaveCapitalGain writes
' four tables in turn: the detail grid, the installment breakup grid, the other text boxes and
' check boxes, and the set-off grid. Every table is filled the same way: delete the rows for
' intAssesseeNo and strAY, select the same key to get an empty table with the right columns, add
' new rows, then write them with UpdateDataSet. The shared values intAssesseeNo, strAY, StrSql and
' dicCGIndex tie the methods to the rest of the form.
Imports FarPoint.Win.Spread

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The delete must run before each select so the select returns no rows, and every row added
    ''' afterwards is new. Any runtime error jumps to L1, which logs and reports it, then resumes at
    ''' L0 and exits, so no later step runs.
    ''' </summary>
    Private Sub SaveCapitalGain()
        On Error GoTo L1
        Dim i As Integer
        Dim RowCapital As DataRow
        Dim j As Integer
        ' temp1 and temp2 gather 1-based row numbers, each with a comma in front, so bad rows 0
        ' and 3 give ",1,4".
        Dim temp1 As String = ""
        Dim temp2 As String = ""
        StrSql = "Delete from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        StrSql = "Select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim dtCapitalGain As DataTable = GetTable(StrSql)
        ' Only rows up to NonEmptyRowCount are read, and a row with a blank asset type in column 0
        ' is skipped entirely, whatever else it holds.
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(i, 0).Text <> "" Then
                RowCapital = dtCapitalGain.NewRow()
                RowCapital("AY") = strAY
                RowCapital("AssesseeNo") = intAssesseeNo
                RowCapital("AssetType") = sprCapitalGain_Sheet1.Cells(i, 0).Text
                RowCapital("AssetDesc") = Trim(sprCapitalGain_Sheet1.Cells(i, 1).Text)
                ' Val turns each cell value into a number, and text that does not start with
                ' digits becomes 0.
                RowCapital("ISSTTPaid") = Val(sprCapitalGain_Sheet1.Cells(i, 2).Value)
                RowCapital("ISINCode") = Trim(sprCapitalGain_Sheet1.Cells(i, 3).Text)
                RowCapital("NoofShare") = Val(sprCapitalGain_Sheet1.Cells(i, 4).Value)
                RowCapital("SalePricePerShare") = Val(sprCapitalGain_Sheet1.Cells(i, 5).Value)
                RowCapital("FMVPerShare") = Val(sprCapitalGain_Sheet1.Cells(i, 6).Value)
                RowCapital("SalePrice") = Val(sprCapitalGain_Sheet1.Cells(i, 7).Value)
                RowCapital("ValuationForStamp") = Val(sprCapitalGain_Sheet1.Cells(i, 8).Value)
                RowCapital("SaleDate") = sprCapitalGain_Sheet1.Cells(i, 9).Text
                RowCapital("FMV") = Val(sprCapitalGain_Sheet1.Cells(i, 10).Value)
                RowCapital("COA") = Val(sprCapitalGain_Sheet1.Cells(i, 11).Value)
                RowCapital("PurchasePrice") = Val(sprCapitalGain_Sheet1.Cells(i, 12).Value)
                RowCapital("PurchaseDate") = sprCapitalGain_Sheet1.Cells(i, 13).Text
                ' A row whose purchase date text is not a date is still saved with that text; its
                ' number is only added to temp1 for the warning.
                If IsDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) = False Then
                    temp1 = temp1 + "," + (i + 1).ToString
                End If
                If IsDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) = True Then
                    If sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(i, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Securities/Units" Then
                        ' CDate reads the cutoff literal with the current culture. For the three
                        ' listed-security types bought before the cutoff, the row is listed in
                        ' temp2 when the share count or the sale price per share is 0. For
                        ' example, 100 shares at price 0 is listed.
                        If CDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) < CDate("01/02/2018") And (Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) = 0 Or Val(sprCapitalGain_Sheet1.Cells(i, 5).Value) = 0) Then
                            temp2 = temp2 + "," + (i + 1).ToString
                        End If
                    End If
                End If
                RowCapital("AdvMoneyRet") = Val(sprCapitalGain_Sheet1.Cells(i, 14).Value)
                RowCapital("TransferExpences") = Val(sprCapitalGain_Sheet1.Cells(i, 15).Value)
                RowCapital("IndexCast") = Val(sprCapitalGain_Sheet1.Cells(i, 16).Value)
                ' This stores the Tag object of the cost-index cell, not its displayed value,
                ' which goes into IndexCast just above.
                RowCapital("IndexCastRate") = sprCapitalGain_Sheet1.Cells(i, 16).Tag
                RowCapital("TotalImprovement") = Val(sprCapitalGain_Sheet1.Cells(i, 17).Value)
                RowCapital("CapitalGain") = Val(sprCapitalGain_Sheet1.Cells(i, 19).Value)
                RowCapital("ShareOfAsset") = Val(sprCapitalGain_Sheet1.Cells(i, 20).Value)
                RowCapital("CapitalGainShares") = Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                RowCapital("TotalInvestment") = Val(sprCapitalGain_Sheet1.Cells(i, 22).Value)
                RowCapital("TotalLTCG") = Val(sprCapitalGain_Sheet1.Cells(i, 24).Value)
                RowCapital("TotalSTCG") = Val(sprCapitalGain_Sheet1.Cells(i, 25).Value)
                RowCapital("CGType") = Trim(sprCapitalGain_Sheet1.Cells(i, 26).Text)
                RowCapital("TaxRate") = Val(sprCapitalGain_Sheet1.Cells(i, 27).Value) 'DTAA % if Available
                RowCapital("DTAAAmount") = Val(sprCapitalGain_Sheet1.Cells(i, 28).Value) 'DTAA Amount if Available
                RowCapital("LTCG20WithIndex") = Val(sprCapitalGain_Sheet1.Cells(i, 30).Value)
                RowCapital("LTCG20WithIndexTax") = Val(sprCapitalGain_Sheet1.Cells(i, 31).Value)
                RowCapital("LTCG125WithoutIndex") = Val(sprCapitalGain_Sheet1.Cells(i, 32).Value)
                RowCapital("LTCG125WithoutIndexTax") = Val(sprCapitalGain_Sheet1.Cells(i, 33).Value)
                RowCapital("LTCGApplicable") = Val(sprCapitalGain_Sheet1.Cells(i, 34).Value)
                RowCapital("IndexCastAF23July24") = Val(sprCapitalGain_Sheet1.Cells(i, 35).Value)
                RowCapital("TotalImpCostIndex") = Val(sprCapitalGain_Sheet1.Cells(i, 36).Value)
                ' RowID is the 0-based grid row, so skipped blank-type rows leave gaps, such as 0,
                ' 1, 3.
                RowCapital("RowID") = i.ToString
                dtCapitalGain.Rows.Add(RowCapital)
            End If
        Next
        ' UpdateDataSet is given the same select text as the table, and after the delete every row
        ' in the table is an insert.
        UpdateDataSet(StrSql, dtCapitalGain)

        StrSql = "Delete from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtCapitalGain = New DataTable()
        dtCapitalGain = GetTable(StrSql)
        ' Grid rows 1 to 6 are read and row 0 is not. Six rows with InstallmentNo 1 to 6 are
        ' always written, and empty cells become 0.
        For i = 1 To 6
            RowCapital = dtCapitalGain.NewRow()
            RowCapital("AY") = strAY
            RowCapital("AssesseeNo") = intAssesseeNo
            RowCapital("InstallmentNo") = i
            RowCapital("LTCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value)
            RowCapital("LTCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value)
            RowCapital("STCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value)
            RowCapital("STCG") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value)
            RowCapital("STCG30") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value)
            RowCapital("VDA") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value)
            RowCapital("STCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value)
            RowCapital("LTCG125") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 8).Value)
            RowCapital("TotalAmount") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 9).Value)
            RowCapital("LTCG10Other") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 10).Value)
            RowCapital("LTCG125Other") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 11).Value)
            RowCapital("LTCG125234C") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 12).Value)
            dtCapitalGain.Rows.Add(RowCapital)
        Next
        UpdateDataSet(StrSql, dtCapitalGain)

        StrSql = "Delete from CGOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtCapitalGain = New DataTable()
        dtCapitalGain = GetTable(StrSql)
        ' CGOther gets exactly one row for each assessee and year.
        RowCapital = dtCapitalGain.NewRow()
        RowCapital("AY") = strAY
        RowCapital("AssesseeNo") = intAssesseeNo
        RowCapital("us947111A") = Val(txt947111A.Text)
        RowCapital("us947Not111A") = Val(txt947Not111A.Text)
        RowCapital("LTCG10") = Val(txtLTCGExemptCalculated.Text)
        RowCapital("BuyBackShare") = Val(txtBuyBcakShares.Text)
        RowCapital("LandAcquired") = Val(txtLanAcquir.Text)
        RowCapital("ExemptAgriculture") = Val(txtAgriLandExempt.Text)
        RowCapital("LTCG112A") = Val(txt112A.Text)
        ' The flags use different forms: "Yes"/"No", the strings "True"/"False", and the integer
        ' 1/0. Code that reads them back must match each one.
        RowCapital("LTCG112AOnly") = IIf(chkLTCG112AOnly.Checked = True, "Yes", "No")
        RowCapital("CGDetailsAnnux") = IIf(chkCGDetailsAnnux.Checked, "True", "False")
        RowCapital("MultipalExemptionFlag") = IIf(chkMultipalExemption.Checked = True, 1, 0)
        RowCapital("LTCG10MultipalExemptionFlag") = IIf(chkLTCG10.Checked = True, "True", "False")
        RowCapital("LTCG20MultipalExemptionFlag") = IIf(chkLTCG20.Checked = True, "True", "False")
        dtCapitalGain.Rows.Add(RowCapital)
        UpdateDataSet(StrSql, dtCapitalGain)

        StrSql = "Delete from CGSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From CGSetOff Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtCapitalGain = New DataTable()
        dtCapitalGain = GetTable(StrSql)
        ' Unlike the detail grid, set-off rows are saved without checking for a blank first
        ' column.
        For j = 0 To sprCGSetOff_Sheet1.NonEmptyRowCount - 1
            RowCapital = dtCapitalGain.NewRow()
            ' AssesseeNo is assigned as a string here and as an integer in the other tables.
            RowCapital("AssesseeNo") = intAssesseeNo.ToString
            RowCapital("AY") = strAY
            RowCapital("TypeOfCapital") = sprCGSetOff_Sheet1.Cells(j, 0).Text
            RowCapital("Income") = Val(sprCGSetOff_Sheet1.Cells(j, 1).Value)
            RowCapital("STCG15") = Val(sprCGSetOff_Sheet1.Cells(j, 2).Value)
            RowCapital("STCG30") = Val(sprCGSetOff_Sheet1.Cells(j, 3).Value)
            RowCapital("STCGApp") = Val(sprCGSetOff_Sheet1.Cells(j, 4).Value)
            RowCapital("LTCG10") = Val(sprCGSetOff_Sheet1.Cells(j, 5).Value)
            RowCapital("LTCG20") = Val(sprCGSetOff_Sheet1.Cells(j, 6).Value)
            RowCapital("STCG20") = Val(sprCGSetOff_Sheet1.Cells(j, 7).Value)
            RowCapital("LTCG125") = Val(sprCGSetOff_Sheet1.Cells(j, 8).Value)
            RowCapital("CGafterSetOff") = Val(sprCGSetOff_Sheet1.Cells(j, 9).Value)
            dtCapitalGain.Rows.Add(RowCapital)
        Next
        UpdateDataSet(StrSql, dtCapitalGain)

        ' The warnings come only after all four tables are saved, so they never block saving. The
        ' row list starts with a comma, as in ",1,4".
        If Trim(temp1) <> "" Then
            ShowMessage("Please enter date of Purchase / Acquisition in Row No. " & temp1)
        End If
        If Trim(temp2) <> "" Then
            ShowMessage("For share purchase on or before 31/01/2018 then Please enter No of share/Sale price per unit in Row No. " & temp2)
        End If
L0:
        Exit Sub

L1:
        ' The error is logged with the form and method name, then reported, before control goes
        ' back to L0.
        Call ClsError.LogError("frmCapitalGain26 - SaveCapitalGain()")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub sprCapitalGain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCapitalGain.KeyUp
        ' Each key release puts Enter back in the map as MoveToNextRow for the focused grid.
        ' Putting the same keystroke again replaces the earlier mapping.
        Dim inputMap As InputMap = sprCapitalGain.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        inputMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextRow)
    End Sub
    Private Sub btnCGOthers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCGOthers.Click
        ' When the panel is shown, it is moved and resized to fixed values each time and brought
        ' in front of the other controls.
        If grbOthers.Visible = True Then
            grbOthers.Visible = False
        Else
            grbOthers.Visible = True
            grbOthers.Location = New Point(4, 420)
            grbOthers.Size = New Point(1100, 300)
            grbOthers.BringToFront()
            TextBackColorSubForm(grbOthers)
        End If
    End Sub
    ''' <summary>
    ''' Returns 0, the Integer default, when strFY is 6 characters or shorter or the key is not in
    ''' dicCGIndex. Years are compared as strings, which works for the fixed "yyyy-yy" form. For
    ''' example, strAY "2020-21" with strFY "1995-96" is raised to "2001-02" before the lookup.
    ''' </summary>
    Private Function SearchCostIndex(ByVal strFY As String) As Integer
        If strFY.Length > 6 Then
            If strAY >= "2018-19" Then
                If strFY < "2001-02" Then strFY = "2001-02"
                ' The dictionary value is turned into text and then converted back to Integer for
                ' the return value.
                If dicCGIndex.ContainsKey(strFY) = True Then SearchCostIndex = dicCGIndex.Item(strFY).ToString
            Else
                ' For assessment years before "2018-19", the earliest year used for the lookup is
                ' "1981-82".
                If strFY < "1981-82" Then strFY = "1981-82"
                If dicCGIndex.ContainsKey(strFY) = True Then SearchCostIndex = dicCGIndex.Item(strFY).ToString
            End If
        End If
    End Function
End Class
