' Saves the capital gain entries shown on this form and supports the grid and panel around them.
' SaveCapitalGain writes four tables in turn: asset rows from the main grid, six installment rows
' from the break-up grid, one row of other amounts and flags from text boxes and check boxes, and
' the set-off grid rows. For each table it deletes the assessee's rows for the year, then fills a
' freshly read table and hands it to UpdateDataSet. A key handler makes Enter move down a row, a
' button toggles the others panel, and SearchCostIndex looks up an index value by financial year.
Imports System.Math
Imports System.Web
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    Private Sub SaveCapitalGain()
        On Error GoTo L1
        ' Capital Gain
        StrSql = "Delete from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        ' Deleting first means the Select that follows reads no rows for this assessee and year.
        ' The table it returns then holds only the column layout, and each save rebuilds the whole
        ' set rather than merging with stored rows.
        RunSql(StrSql)
        StrSql = "Select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"


        Dim dtrCapitalGain As DataRow
        Dim i As Integer
        Dim strDate As String = ""

        Dim dtaCapitalGain As DataTable = GetTable(StrSql)
        ' Rows with an empty first column are skipped, but RowID still records the sheet index. If
        ' rows 0 and 2 are filled and row 1 is blank, the RowIDs saved are "0" and "2".
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(i, 0).Text = "" Then Continue For
            dtrCapitalGain = dtaCapitalGain.NewRow
            dtrCapitalGain.Item("AY") = strAY
            dtrCapitalGain.Item("AssesseeNo") = intAssesseeNo
            dtrCapitalGain.Item("AssetType") = sprCapitalGain_Sheet1.Cells(i, 0).Text
            dtrCapitalGain.Item("AssetDesc") = Trim(sprCapitalGain_Sheet1.Cells(i, 1).Text)
            dtrCapitalGain.Item("ISSTTPaid") = Val(sprCapitalGain_Sheet1.Cells(i, 2).Value)
            dtrCapitalGain.Item("ISINCode") = Trim(sprCapitalGain_Sheet1.Cells(i, 3).Text)
            dtrCapitalGain.Item("NoofShare") = Val(sprCapitalGain_Sheet1.Cells(i, 4).Value)
            dtrCapitalGain.Item("SalePricePerShare") = Val(sprCapitalGain_Sheet1.Cells(i, 5).Value)
            dtrCapitalGain.Item("FMVPerShare") = Val(sprCapitalGain_Sheet1.Cells(i, 6).Value)
            dtrCapitalGain.Item("SalePrice") = Val(sprCapitalGain_Sheet1.Cells(i, 7).Value)
            dtrCapitalGain.Item("ValuationForStamp") = Val(sprCapitalGain_Sheet1.Cells(i, 8).Value)
            dtrCapitalGain.Item("SaleDate") = sprCapitalGain_Sheet1.Cells(i, 9).Text
            dtrCapitalGain.Item("FMV") = Val(sprCapitalGain_Sheet1.Cells(i, 10).Value)
            dtrCapitalGain.Item("COA") = Val(sprCapitalGain_Sheet1.Cells(i, 11).Value)
            dtrCapitalGain.Item("PurchasePrice") = Val(sprCapitalGain_Sheet1.Cells(i, 12).Value)
            dtrCapitalGain.Item("PurchaseDate") = sprCapitalGain_Sheet1.Cells(i, 13).Text
            ' A row whose purchase date is not a valid date is still saved with that text. Its
            ' 1-based row number is added to strDate: bad dates in rows 0 and 3 give ",1,4".
            If Not IsDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) Then
                strDate = strDate & "," & (i + 1).ToString
            End If
            dtrCapitalGain.Item("AdvMoneyRet") = Val(sprCapitalGain_Sheet1.Cells(i, 14).Value)
            dtrCapitalGain.Item("TransferExpences") = Val(sprCapitalGain_Sheet1.Cells(i, 15).Value)
            dtrCapitalGain.Item("IndexCast") = Val(sprCapitalGain_Sheet1.Cells(i, 16).Value)
            ' The rate comes from the cell's Tag, while IndexCast on the line above comes from the
            ' same cell's Value. Columns 18 and 23 are not saved.
            dtrCapitalGain.Item("IndexCastRate") = sprCapitalGain_Sheet1.Cells(i, 16).Tag
            dtrCapitalGain.Item("TotalImprovement") = Val(sprCapitalGain_Sheet1.Cells(i, 17).Value)
            dtrCapitalGain.Item("CapitalGain") = Val(sprCapitalGain_Sheet1.Cells(i, 19).Value)
            dtrCapitalGain.Item("ShareOfAsset") = Val(sprCapitalGain_Sheet1.Cells(i, 20).Value)
            dtrCapitalGain.Item("CapitalGainShares") = Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
            dtrCapitalGain.Item("TotalInvestment") = Val(sprCapitalGain_Sheet1.Cells(i, 22).Value)
            dtrCapitalGain.Item("TotalLTCG") = Val(sprCapitalGain_Sheet1.Cells(i, 24).Value)
            dtrCapitalGain.Item("TotalSTCG") = Val(sprCapitalGain_Sheet1.Cells(i, 25).Value)
            dtrCapitalGain.Item("CGType") = Trim(sprCapitalGain_Sheet1.Cells(i, 26).Text)
            dtrCapitalGain.Item("TaxRate") = Val(sprCapitalGain_Sheet1.Cells(i, 27).Value)
            dtrCapitalGain.Item("DTAAAmount") = Val(sprCapitalGain_Sheet1.Cells(i, 28).Value)
            dtrCapitalGain.Item("RowID") = i.ToString
            dtaCapitalGain.Rows.Add(dtrCapitalGain)
        Next
        UpdateDataSet(StrSql, dtaCapitalGain)

        StrSql = "Delete from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtaCapitalGain = New DataTable
        dtaCapitalGain = GetTable(StrSql)
        ' Break-up sheet rows 1 to 6 are read, and InstallmentNo equals the sheet row index. Row 0
        ' of that sheet is not saved.
        For i = 1 To 6
            dtrCapitalGain = dtaCapitalGain.NewRow
            dtrCapitalGain.Item("AY") = strAY
            dtrCapitalGain.Item("AssesseeNo") = intAssesseeNo
            dtrCapitalGain.Item("InstallmentNo") = i
            dtrCapitalGain.Item("LTCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value)
            dtrCapitalGain.Item("LTCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value)
            dtrCapitalGain.Item("STCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value)
            dtrCapitalGain.Item("STCG") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value)
            dtrCapitalGain.Item("STCG30") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value)
            dtrCapitalGain.Item("VDA") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value)
            dtrCapitalGain.Item("TotalAmount") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value)
            dtaCapitalGain.Rows.Add(dtrCapitalGain)
        Next
        UpdateDataSet(StrSql, dtaCapitalGain)


        StrSql = "Delete from CGOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtaCapitalGain = New DataTable
        dtaCapitalGain = GetTable(StrSql)

        ' CGOther gets exactly one row per assessee and year, built from the text boxes. Val turns
        ' blank or non-numeric text into 0.
        dtrCapitalGain = dtaCapitalGain.NewRow
            dtrCapitalGain.Item("AY") = strAY
            dtrCapitalGain.Item("AssesseeNo") = intAssesseeNo
            dtrCapitalGain.Item("us947111A") = Val(txt947111A.Text)
            dtrCapitalGain.Item("us947Not111A") = Val(txt947Not111A.Text)
            dtrCapitalGain.Item("LTCG10") = Val(txtLTCGExemptCalculated.Text)
            dtrCapitalGain.Item("BuyBackShare") = Val(txtBuyBcakShares.Text)
            dtrCapitalGain.Item("LandAcquired") = Val(txtLanAcquir.Text)
            dtrCapitalGain.Item("ExemptAgriculture") = Val(txtAgriLandExempt.Text)
            dtrCapitalGain.Item("LTCG112A") = Val(txt112A.Text)
            ' The flags are stored in mixed forms. CGDetailsAnnux and the two LTCG flags are saved
            ' as the strings "True"/"False", while MultipalExemptionFlag is saved as 1/0, so any
            ' reader has to match each form.
            dtrCapitalGain.Item("CGDetailsAnnux") = IIf(chkCGDetailsAnnux.Checked = True, "True", "False")
            dtrCapitalGain.Item("MultipalExemptionFlag") = IIf(chkMultipalExemption.Checked = True, 1, 0)
        dtrCapitalGain.Item("LTCG10MultipalExemptionFlag") = IIf(chkLTCG10.Checked = True, "True", "False")
        dtrCapitalGain.Item("LTCG20MultipalExemptionFlag") = IIf(chkLTCG20.Checked = True, "True", "False")

        dtaCapitalGain.Rows.Add(dtrCapitalGain)

        UpdateDataSet(StrSql, dtaCapitalGain)

        StrSql = "Delete from CGSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From CGSetOff Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtaCapitalGain = New DataTable
        dtaCapitalGain = GetTable(StrSql)

        ' Unlike the asset grid, set-off rows are not filtered for blanks: every row up to
        ' NonEmptyRowCount is saved. AssesseeNo is written as a string here.
        For i = 0 To sprCGSetOff_Sheet1.NonEmptyRowCount - 1
            dtrCapitalGain = dtaCapitalGain.NewRow
            dtrCapitalGain.Item("AssesseeNo") = intAssesseeNo.ToString
            dtrCapitalGain.Item("AY") = strAY
            dtrCapitalGain.Item("TypeOfCapital") = sprCGSetOff_Sheet1.Cells(i, 0).Text
            dtrCapitalGain.Item("Income") = Val(sprCGSetOff_Sheet1.Cells(i, 1).Value)
            dtrCapitalGain.Item("STCG15") = Val(sprCGSetOff_Sheet1.Cells(i, 2).Value)
            dtrCapitalGain.Item("STCG30") = Val(sprCGSetOff_Sheet1.Cells(i, 3).Value)
            dtrCapitalGain.Item("STCGApp") = Val(sprCGSetOff_Sheet1.Cells(i, 4).Value)
            dtrCapitalGain.Item("LTCG10") = Val(sprCGSetOff_Sheet1.Cells(i, 5).Value)
            dtrCapitalGain.Item("LTCG20") = Val(sprCGSetOff_Sheet1.Cells(i, 6).Value)
            dtrCapitalGain.Item("CGafterSetOff") = Val(sprCGSetOff_Sheet1.Cells(i, 7).Value)

            dtaCapitalGain.Rows.Add(dtrCapitalGain)
        Next
        UpdateDataSet(StrSql, dtaCapitalGain)

        ' The date warning appears only after all four tables have been written, so rows with bad
        ' dates are already stored when the user sees it.
        If Trim(strDate) <> "" Then
            ShowMessage("Please enter date of Purchase / Acquisition in Row No. " & strDate)
        End If
L0:
        Exit Sub
' On any error the handler logs, reports and exits through L0. Tables written before the failing
' step keep their new contents, and later tables keep their old rows or none at all if their
' delete had already run.
L1:
        LogError("frmCapitalGain - SaveCapitalGain()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub sprCapitalGain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCapitalGain.KeyUp
        ' Each key release installs the Enter mapping again on the grid's ancestor-of-focused
        ' input map. After the first key press, Enter moves to the next row instead of doing its
        ' default action.
        Dim map As InputMap = sprCapitalGain.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
    End Sub

    Private Sub btnCGOthers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCGOthers.Click
        ' A second click hides the panel and returns. Otherwise the panel is shown at a fixed
        ' position and size, raised above other controls, and its text colours are set.
        If grbOthers.Visible = True Then
            grbOthers.Visible = False
            Exit Sub
        End If

        grbOthers.Visible = True
        grbOthers.Location = New Point(4, 420)
        grbOthers.Size = New Point(1000, 260)
        grbOthers.BringToFront()
        TextBackColorSubForm(grbOthers)
    End Sub

    ''' <summary>
    ''' Returns the index for a financial-year string such as "2005-06". Exit Function leaves the
    ''' default Integer 0 when the string has 6 or fewer characters or when no key matches.
    ''' </summary>
    Private Function SearchCostIndex(ByVal strFY As String) As Integer
        If strFY.Length <= 6 Then Exit Function

        ' The comparisons are ordinal string comparisons, which order years correctly only because
        ' every value uses the same "yyyy-yy" form.
        If strAY >= "2018-19" Then
            ' For assessment years from "2018-19" on, earlier years are clamped up to "2001-02".
            ' With strAY "2020-21", an input of "1995-96" looks up "2001-02".
            If strFY < "2001-02" Then strFY = "2001-02"
            If dicCGIndex.ContainsKey(strFY) Then
                ' The dictionary value is turned to a string and then implicitly converted back to
                ' Integer by the return type.
                Return dicCGIndex(strFY).ToString
            End If
        Else
            ' Before "2018-19", the floor year is "1981-82" instead.
            If strFY < "1981-82" Then strFY = "1981-82"
            If dicCGIndex.ContainsKey(strFY) Then
                Return dicCGIndex(strFY).ToString
            End If
        End If
    End Function
End Class
