' Saves a capital gain return form and supports its grid and panels. SaveCapitalGain writes four
' tables for the current assessee and assessment year: the asset grid, the six-row installment
' breakup, a single "Other" row and the set-off grid. Each table is saved the same way: delete the
' stored rows, select the now-empty set to get its columns, add rows from the form, then call
' UpdateDataSet with the same select. SearchCostIndex looks up a cost index for a financial-year
' string in dicCGIndex, which is filled elsewhere.
Imports FarPoint.Win.Spread
Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

#Region "Save Capital Gain"

    ''' <summary>
    ''' Each section commits on its own, so an error after one section's delete leaves that table
    ''' emptied while earlier sections stay saved.
    ''' </summary>
    Private Sub SaveCapitalGain()
        On Error GoTo L1

        Dim I As Integer
        Dim R As DataRow
        Dim dt As DataTable
        Dim Colno As String = ""

        ' The key is the pair AssesseeNo and AY, so a save fully replaces the earlier rows instead
        ' of merging with them.
        StrSql = "Delete from " & "capitalGain" & " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        Connect.RunSql(StrSql)

        '----------------------------- Fill Capital Gain Sheet
        StrSql = "Select * from " & "capitalGain" & " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        ' The delete has already run, so this returns an empty table whose columns are used to
        ' build the new rows.
        dt = Connect.GetTable(StrSql)
        ' The asset grid is laid out one asset per column, with the fields going down the rows.
        ' Column 0 is never read. A column is saved only when its row 0 (asset type) is not blank.
        For I = 1 To sprCapitalGain_Sheet1.NonEmptyColumnCount - 1
            If Not sprCapitalGain_Sheet1.Cells(0, I).Text = "" Then
                R = dt.NewRow
                R("AY") = strAY
                R("AssesseeNo") = intAssesseeNo
                R("AssetType") = sprCapitalGain_Sheet1.Cells(0, I).Text
                R("AssetDesc") = sprCapitalGain_Sheet1.Cells(1, I).Text
                R("ISINCode") = sprCapitalGain_Sheet1.Cells(2, I).Text
                ' Val reads only the leading number in the text, so a non-numeric cell is stored
                ' as 0.
                R("NoofShare") = Val(sprCapitalGain_Sheet1.Cells(3, I).Value)
                R("SalePricePerShare") = Val(sprCapitalGain_Sheet1.Cells(4, I).Value)
                R("FMVPerShare") = Val(sprCapitalGain_Sheet1.Cells(5, I).Value)
                R("SalePrice") = Val(sprCapitalGain_Sheet1.Cells(6, I).Value)
                R("ValuationForStamp") = Val(sprCapitalGain_Sheet1.Cells(7, I).Value)
                R("SaleDate") = sprCapitalGain_Sheet1.Cells(8, I).Text
                R("FMV") = Val(sprCapitalGain_Sheet1.Cells(9, I).Value)
                R("COA") = Val(sprCapitalGain_Sheet1.Cells(10, I).Value)
                R("PurchasePrice") = Val(sprCapitalGain_Sheet1.Cells(11, I).Value)
                R("PurchaseDate") = sprCapitalGain_Sheet1.Cells(12, I).Text
                ' Adds each column whose purchase date is not a valid date. For example, bad dates
                ' in columns 2 and 5 give ",2,5". The row is still saved.
                If IsDate(sprCapitalGain_Sheet1.Cells(12, I).Text) = False Then
                    Colno = Colno & "," & I.ToString
                End If
                R("AdvMoneyRet") = Val(sprCapitalGain_Sheet1.Cells(13, I).Value)
                R("TransferExpences") = Val(sprCapitalGain_Sheet1.Cells(14, I).Value)
                R("IndexCast") = Val(sprCapitalGain_Sheet1.Cells(15, I).Value)
                ' The rate is read from the cell's Tag, not from its displayed value, and is
                ' stored as it is.
                R("IndexCastRate") = sprCapitalGain_Sheet1.Cells(15, I).Tag
                R("TotalImprovement") = Val(sprCapitalGain_Sheet1.Cells(16, I).Value)
                R("CapitalGain") = Val(sprCapitalGain_Sheet1.Cells(17, I).Value)
                R("ShareOfAsset") = Val(sprCapitalGain_Sheet1.Cells(18, I).Value)
                R("CapitalGainShares") = Val(sprCapitalGain_Sheet1.Cells(19, I).Value)
                R("TotalInvestment") = Val(sprCapitalGain_Sheet1.Cells(20, I).Value)
                R("TotalLTCG") = Val(sprCapitalGain_Sheet1.Cells(21, I).Value)
                R("TotalSTCG") = Val(sprCapitalGain_Sheet1.Cells(22, I).Value)
                R("CGType") = sprCapitalGain_Sheet1.Cells(23, I).Text
                R("TaxRate") = Val(sprCapitalGain_Sheet1.Cells(24, I).Value)
                R("DTAAAmount") = Val(sprCapitalGain_Sheet1.Cells(25, I).Value)
                ' Stores the grid column index, so columns with a blank asset type leave gaps in
                ' the numbering.
                R("RowID") = I.ToString
                dt.Rows.Add(R)
            End If
        Next I
        Connect.UpdateDataSet(StrSql, dt)

        '--------------------------------Fill Installent Breakup

        StrSql = "Delete from " & "CGInstallmentBreakup" & " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        Connect.RunSql(StrSql)

        StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)

        ' Reads rows 1 to 6 and columns 1 to 6 of the breakup sheet, so its row 0 and column 0 are
        ' never saved. Exactly six installment rows are written, even when they are zero.
        For I = 1 To 6
            R = dt.NewRow
            R("AY") = strAY
            R("AssesseeNo") = intAssesseeNo
            R("InstallmentNo") = I
            R("LTCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(I, 1).Value)
            R("LTCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(I, 2).Value)
            R("STCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(I, 3).Value)
            R("STCG") = Val(sprCapitalGainBreakUp_Sheet1.Cells(I, 4).Value)
            R("STCG30") = Val(sprCapitalGainBreakUp_Sheet1.Cells(I, 5).Value)
            R("TotalAmount") = Val(sprCapitalGainBreakUp_Sheet1.Cells(I, 6).Value)
            dt.Rows.Add(R)
        Next
        Connect.UpdateDataSet(StrSql, dt)


        '----------------------------- Fill Other Tab
        StrSql = "Delete from " & "CGOther" & " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        Connect.RunSql(StrSql)

        StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"

        dt = New DataTable
        dt = Connect.GetTable(StrSql)

        ' Exactly one row is written per assessee and year, taken from the text boxes and check
        ' boxes.
        R = dt.NewRow
        R("AY") = strAY
        R("AssesseeNo") = intAssesseeNo
        R("us947111A") = Val(txt947111A.Text)
        R("us947Not111A") = Val(txt947Not111A.Text)
        R("LTCG10") = Val(txtLTCGExemptCalculated.Text)


        R("BuyBackShare") = Val(txtBuyBcakShares.Text)
        R("LandAcquired") = Val(txtLanAcquir.Text)
        R("ExemptAgriculture") = Val(txtAgriLandExempt.Text)

        R("LTCG112A") = Val(txt112A.Text)
        ' The check box states are stored as the strings "True" or "False", not as Boolean values.
        R("MultipalExemptionFlag") = IIf(chk112AFill.Checked = True, "True", "False")
        R("CGDetailsAnnux") = IIf(chkCGDetailsAnnux.Checked = True, "True", "False")
        dt.Rows.Add(R)
        Connect.UpdateDataSet(StrSql, dt)
        '----------------------------- Fill SetOff
        StrSql = "Delete from " & "CGSetOff" & " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        Connect.RunSql(StrSql)

        StrSql = "Select * From CGSetOff Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"

        dt = New DataTable
        dt = Connect.GetTable(StrSql)

        ' Every row up to NonEmptyRowCount is saved, including blank rows that fall inside that
        ' range.
        For I = 0 To sprCGSetOff_Sheet1.NonEmptyRowCount - 1
            R = dt.NewRow
            R("AssesseeNo") = intAssesseeNo.ToString
            R("AY") = strAY
            R("TypeOfCapital") = sprCGSetOff_Sheet1.Cells(I, 0).Text
            R("Income") = Val(sprCGSetOff_Sheet1.Cells(I, 1).Value)
            R("STCG15") = Val(sprCGSetOff_Sheet1.Cells(I, 2).Value)
            R("STCG30") = Val(sprCGSetOff_Sheet1.Cells(I, 3).Value)
            R("STCGApp") = Val(sprCGSetOff_Sheet1.Cells(I, 4).Value)
            R("LTCG10") = Val(sprCGSetOff_Sheet1.Cells(I, 5).Value)
            R("LTCG20") = Val(sprCGSetOff_Sheet1.Cells(I, 6).Value)
            R("CGafterSetOff") = Val(sprCGSetOff_Sheet1.Cells(I, 7).Value)


            dt.Rows.Add(R)

        Next I
        Connect.UpdateDataSet(StrSql, dt)

        ' The warning appears only after every table has been written, so an invalid purchase date
        ' never stops the save.
        If Trim(Colno) <> "" Then
            ShowMessage("Please enter date of Purchase / Acquisition in Column No. " & Colno)
        End If
L0:     Exit Sub
' Any runtime error in the steps above is logged and reported, and Resume L0 then leaves the
' method without running the remaining steps.
L1:     ClsError.LogError("frmCapitalGain - SaveCapitalGain()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

#End Region


    Private Sub sprCapitalGain_KeyUp(sender As Object, e As KeyEventArgs) Handles sprCapitalGain.KeyUp
        ' Runs on every key release and registers the same mapping again. Put replaces any
        ' existing binding, so Enter moves to the next row while the grid or one of its child
        ' controls has focus.
        Dim spreadKeyMap As InputMap = sprCapitalGain.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        spreadKeyMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextRow)
    End Sub

    Private Sub btnCGOthers_Click(sender As Object, e As EventArgs) Handles btnCGOthers.Click


        ' Works as a toggle: a click on a visible panel hides it and returns at once. Only when
        ' the panel is shown does the code set its position, size and front order.
        If grbOthers.Visible = True Then
            grbOthers.Visible = False
            Exit Sub
        Else
            grbOthers.Visible = True
        End If
        grbOthers.Location = New Point(4, 420)
        grbOthers.Size = New Point(1000, 260)
        grbOthers.BringToFront()

    End Sub

    ''' <summary>
    ''' Returns 0 when strFY has six characters or fewer, or when the year is not in dicCGIndex,
    ''' because the function value is then never assigned.
    ''' </summary>
    Private Function SearchCostIndex(strFY As String) As Integer
        If strFY.Length > 6 Then
            ' The years are compared as strings, which orders "yyyy-yy" text by year. For example,
            ' with strAY "2019-20", an strFY of "1995-96" is raised to "2001-02" before the
            ' lookup.
            If strAY >= "2018-19" Then
                If strFY < "2001-02" Then strFY = "2001-02"
                If dicCGIndex.ContainsKey(strFY) = True Then
                    SearchCostIndex = dicCGIndex.Item(strFY).ToString
                End If

            Else
                ' For assessment years before "2018-19", the earliest year used is "1981-82"
                ' instead.
                If strFY < "1981-82" Then strFY = "1981-82"
                If dicCGIndex.ContainsKey(strFY) = True Then
                    SearchCostIndex = dicCGIndex.Item(strFY).ToString
                End If
            End If

        End If

    End Function


End Class
