' Saves one assessee's capital gain data for one assessment year. The data comes from the form's
' spreadsheet grids and text boxes and goes into four tables: capitalGain, CGInstallmentBreakup,
' CGOther and CGSetOff. Each table is handled the same way: delete rows matching intAssesseeNo and
' strAY, select with the same key to get an empty table with the right columns, add new rows, then
' pass the Select text and table to UpdateDataSet. The form also maps Enter in the main grid,
' shows or hides the others panel, and looks up index values in dicCGIndex by financial-year
' string.
#Region "Imports"

Imports System.Data
Imports System.Data.OleDb
#End Region

Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

#Region "Save Capital Gain Details"

    ''' <summary>
    ''' Each save fully replaces the key's rows in all four tables, in the order capitalGain,
    ''' installment breakup, others, set-off. Rows with a bad purchase date are still saved and are
    ''' only reported at the end.
    ''' </summary>
    Private Sub SaveCapitalGain()
        ' Any runtime error jumps to err_Handler, which logs and reports it and then exits. Tables
        ' already written stay written and later tables are skipped.
        On Error GoTo err_Handler

        Dim DRow As DataRow

        Dim Ctr As Integer
        Dim strInvalidRows As String = ""

        ' Deleting first means the Select below returns the table's columns with no rows, so only
        ' the rows added in the loop reach the database.
        StrSql = "Delete from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        RunSql(StrSql)

        StrSql = "Select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        Dim dtr As DataTable = GetTable(StrSql)

        ' Rows up to NonEmptyRowCount are scanned, and any row whose column 0 text is blank is
        ' skipped entirely.
        For Ctr = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1


            If sprCapitalGain_Sheet1.Cells(Ctr, 0).Text <> "" Then
                DRow = dtr.NewRow

                DRow("AY") = strAY
                DRow("AssesseeNo") = intAssesseeNo
                DRow("AssetType") = sprCapitalGain_Sheet1.Cells(Ctr, 0).Text
                DRow("AssetDesc") = Trim(sprCapitalGain_Sheet1.Cells(Ctr, 1).Text)
                ' Val turns empty or non-numeric text into 0 and reads only a leading number, so
                ' "12abc" is stored as 12.
                DRow("ISSTTPaid") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 2).Value)
                DRow("ISINCode") = Trim(sprCapitalGain_Sheet1.Cells(Ctr, 3).Text)
                DRow("NoofShare") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 4).Value)
                DRow("SalePricePerShare") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 5).Value)
                DRow("FMVPerShare") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 6).Value)
                DRow("SalePrice") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 7).Value)
                DRow("ValuationForStamp") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 8).Value)
                DRow("SaleDate") = sprCapitalGain_Sheet1.Cells(Ctr, 9).Text

                DRow("FMV") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 10).Value)
                DRow("COA") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 11).Value)
                DRow("PurchasePrice") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 12).Value)

                DRow("PurchaseDate") = sprCapitalGain_Sheet1.Cells(Ctr, 13).Text

                ' Column 13 is stored as text even when it is not a date, and its 1-based row
                ' number is appended. For example, grid rows 0 and 3 invalid give ",1,4".
                If IsDate(sprCapitalGain_Sheet1.Cells(Ctr, 13).Text) = False Then
                    strInvalidRows = strInvalidRows & "," & Ctr + 1
                End If

                DRow("AdvMoneyRet") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 14).Value)
                DRow("TransferExpences") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 15).Value)
                DRow("IndexCast") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 16).Value)
                ' The rate comes from the cell's Tag, not its value, so it holds whatever was
                ' placed there when column 16 was filled.
                DRow("IndexCastRate") = sprCapitalGain_Sheet1.Cells(Ctr, 16).Tag
                DRow("TotalImprovement") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 17).Value)
                ' Column 18 is not read; the mapping goes from 17 straight to 19. Columns 23 and
                ' 29 are likewise skipped below.
                DRow("CapitalGain") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 19).Value)
                DRow("ShareOfAsset") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 20).Value)
                DRow("CapitalGainShares") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 21).Value)
                DRow("TotalInvestment") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 22).Value)

                DRow("TotalLTCG") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 24).Value)
                DRow("TotalSTCG") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 25).Value)
                DRow("CGType") = Trim(sprCapitalGain_Sheet1.Cells(Ctr, 26).Text)
                DRow("TaxRate") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 27).Value)
                DRow("DTAAAmount") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 28).Value)

                DRow("LTCG20WithIndex") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 30).Value)
                DRow("LTCG20WithIndexTax") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 31).Value)
                DRow("LTCG125WithoutIndex") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 32).Value)
                DRow("LTCG125WithoutIndexTax") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 33).Value)
                DRow("LTCGApplicable") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 34).Value)

                DRow("IndexCastAF23July24") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 35).Value)
                DRow("TotalImpCostIndex") = Val(sprCapitalGain_Sheet1.Cells(Ctr, 36).Value)

                ' RowID is the grid row index, so it has gaps wherever blank rows were skipped.
                DRow("RowID") = Ctr.ToString

                dtr.Rows.Add(DRow)
            End If
        Next

        ' UpdateDataSet receives the same Select text that produced dtr, together with the rows
        ' added to it.
        UpdateDataSet(StrSql, dtr)

        'For Breakup of Capital Gain
        StrSql = "Delete from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"

        RunSql(StrSql)

        StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"

        dtr = New DataTable
        dtr = GetTable(StrSql)

        ' Exactly six installment rows are always written, taken from grid rows 1 to 6, even when
        ' every cell is empty, in which case all amounts are 0. Grid row 0 and column 0 are not
        ' read.
        For Ctr = 1 To 6


            DRow = dtr.NewRow

            DRow("AY") = strAY
            DRow("AssesseeNo") = intAssesseeNo
            DRow("InstallmentNo") = Ctr
            DRow("LTCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 1).Value)
            DRow("LTCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 2).Value)
            DRow("STCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 3).Value)
            DRow("STCG") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 4).Value)
            DRow("STCG30") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 5).Value)
            DRow("VDA") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 6).Value)
            DRow("STCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 7).Value)
            DRow("LTCG125") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 8).Value)
            DRow("TotalAmount") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 9).Value)
            DRow("LTCG10Other") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 10).Value)
            DRow("LTCG125Other") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 11).Value)
            DRow("LTCG125234C") = Val(sprCapitalGainBreakUp_Sheet1.Cells(Ctr, 12).Value)

            dtr.Rows.Add(DRow)
        Next

        UpdateDataSet(StrSql, dtr)

        StrSql = "Delete from CGOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"

        dtr = New DataTable
        dtr = GetTable(StrSql)

        ' CGOther always gets exactly one row per assessee and year.
        DRow = dtr.NewRow
        DRow("AY") = strAY
        DRow("AssesseeNo") = intAssesseeNo
        DRow("us947111A") = Val(txt947111A.Text)
        DRow("us947Not111A") = Val(txt947Not111A.Text)
        DRow("LTCG10") = Val(txtLTCGExemptCalculated.Text)
        DRow("BuyBackShare") = Val(txtBuyBcakShares.Text)
        DRow("LandAcquired") = Val(txtLanAcquir.Text)
        DRow("ExemptAgriculture") = Val(txtAgriLandExempt.Text)
        DRow("LTCG112A") = Val(txt112A.Text)
        ' The checkbox flags are stored in three forms: "Yes"/"No", "True"/"False" and 1/0. Code
        ' that reads these columns must match each form.
        DRow("LTCG112AOnly") = IIf(chkLTCG112AOnly.Checked, "Yes", "No") 'LTCG112AOnly
        DRow("CGDetailsAnnux") = IIf(chkCGDetailsAnnux.Checked, "True", "False") 'CGDetailsAnnux
        DRow("MultipalExemptionFlag") = IIf(chkMultipalExemption.Checked, 1, 0)
        DRow("LTCG10MultipalExemptionFlag") = IIf(chkLTCG10.Checked, "True", "False")
        DRow("LTCG20MultipalExemptionFlag") = IIf(chkLTCG20.Checked, "True", "False")
        dtr.Rows.Add(DRow)

        UpdateDataSet(StrSql, dtr)

        StrSql = "Delete from CGSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        StrSql = "Select * From CGSetOff Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"

        dtr = New DataTable
        dtr = GetTable(StrSql)

        ' Unlike the main grid, there is no blank-row check here, so every row below
        ' NonEmptyRowCount is saved. AssesseeNo is assigned as a string here but as an integer in
        ' the other tables.
        For Ctr = 0 To sprCGSetOff_Sheet1.NonEmptyRowCount - 1
            DRow = dtr.NewRow
            DRow("AssesseeNo") = intAssesseeNo.ToString
            DRow("AY") = strAY
            DRow("TypeOfCapital") = sprCGSetOff_Sheet1.Cells(Ctr, 0).Text
            DRow("Income") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 1).Value)
            DRow("STCG15") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 2).Value)
            DRow("STCG30") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 3).Value)
            DRow("STCGApp") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 4).Value)
            DRow("LTCG10") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 5).Value)
            DRow("LTCG20") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 6).Value)
            DRow("STCG20") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 7).Value)
            DRow("LTCG125") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 8).Value)
            DRow("CGafterSetOff") = Val(sprCGSetOff_Sheet1.Cells(Ctr, 9).Value)
            dtr.Rows.Add(DRow)
        Next

        UpdateDataSet(StrSql, dtr)

        ' The warning appears only after all four tables are saved, and the text keeps its leading
        ' comma, e.g. "Row No. ,1,4".
        If Trim(strInvalidRows) <> "" Then
            ShowMessage("Please enter date of Purchase / Acquisition in Row No. " & strInvalidRows)

        End If

Exit_Sub:
        Exit Sub

' Resume Exit_Sub clears the error state before leaving the sub.
err_Handler:
        LogError("frmCapitalGain25 - SaveCapitalGain()")
        ReportErrors()
        Resume Exit_Sub
    End Sub

    ''' <summary>
    ''' Every key release in the grid re-registers Enter as MoveToNextRow for the focused-ancestor
    ''' input map, replacing any earlier mapping for that keystroke.
    ''' </summary>
    Private Sub sprCapitalGain_KeyUp(sender As Object, e As KeyEventArgs) Handles sprCapitalGain.KeyUp
        Dim im As FarPoint.Win.Spread.InputMap
        im = sprCapitalGain.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
    End Sub

    ''' <summary>
    ''' Each time the panel is shown, its position, size, z-order and text box colours are set
    ''' again, so changes made while it was hidden are overwritten.
    ''' </summary>
    Private Sub btnCGOthers_Click(sender As Object, e As EventArgs) Handles btnCGOthers.Click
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
    ''' Year strings are compared as text. This orders correctly only for the fixed "YYYY-YY" form.
    ''' Strings of six characters or fewer, and years missing from dicCGIndex, leave the result at
    ''' its default of 0. For example, with strAY "2019-20" and strFY "1995-96", the year is raised
    ''' to "2001-02" before the lookup.
    ''' </summary>
    Private Function SearchCostIndex(ByVal strFY As String) As Integer
        If strFY.Length > 6 Then
            If strAY >= "2018-19" Then
                If strFY < "2001-02" Then
                    strFY = "2001-02"
                End If
                If dicCGIndex.ContainsKey(strFY) Then
                    SearchCostIndex = dicCGIndex(strFY).ToString
                End If
            Else
                ' Before assessment year "2018-19" the floor is "1981-82" instead of "2001-02".
                If strFY < "1981-82" Then
                    strFY = "1981-82"
                End If
                If dicCGIndex.ContainsKey(strFY) Then
                    SearchCostIndex = dicCGIndex(strFY).ToString
                End If
            End If
        End If
    End Function

#End Region
End Class
