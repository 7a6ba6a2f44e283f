' Saves the capital gain form's grids and fields to four tables and handles a few of the form's
' events. For each of capitalGain, CGInstallmentBreakup, CGOther and CGSetOff, SaveCapitalGain
' deletes the assessee's rows for the assessment year, loads a table with the same filter, adds
' rows built from the form and writes them back with UpdateDataSet. After the saves, it warns
' about rows whose purchase date is not a date. SearchCostIndex turns a financial year into a cost
' index from dicCGIndex, raising years below a floor that depends on the assessment year.
Imports System.Data.OleDb
Imports Syncfusion.Pdf
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.DocIO.DLS
Imports FarPoint.Win.Spread


Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any runtime error jumps to L1, which logs and reports it and then leaves through L0. Tables
    ''' written before the error stay written, and a table whose delete ran but whose insert failed
    ''' is left empty.
    ''' </summary>
    Private Sub SaveCapitalGain()

        On Error GoTo L1
        StrSql = "Delete from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)

        ' The select uses the same filter as the delete, so the table it returns gives the columns
        ' for the new rows before UpdateDataSet writes them with this same statement.
        StrSql = "Select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim drCapital As DataRow
        Dim i As Integer
        Dim strCapInvalidRowNo As String = ""
        Dim dtCapital As DataTable = GetTable(StrSql)
        ' NonEmptyRowCount bounds the scan, and rows with a blank asset type in column 0 are
        ' skipped. Val turns blank or non-numeric cells into 0.
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If Not sprCapitalGain_Sheet1.Cells(i, 0).Text = "" Then
                drCapital = dtCapital.NewRow
                drCapital("AY") = strAY
                drCapital("AssesseeNo") = intAssesseeNo
                drCapital("AssetType") = sprCapitalGain_Sheet1.Cells(i, 0).Text
                drCapital("AssetDesc") = Trim(sprCapitalGain_Sheet1.Cells(i, 1).Text)
                drCapital("ISSTTPaid") = Val(sprCapitalGain_Sheet1.Cells(i, 2).Value)
                drCapital("ISINCode") = Trim(sprCapitalGain_Sheet1.Cells(i, 3).Text)
                drCapital("NoofShare") = Val(sprCapitalGain_Sheet1.Cells(i, 4).Value)
                drCapital("SalePricePerShare") = Val(sprCapitalGain_Sheet1.Cells(i, 5).Value)
                drCapital("FMVPerShare") = Val(sprCapitalGain_Sheet1.Cells(i, 6).Value)
                drCapital("SalePrice") = Val(sprCapitalGain_Sheet1.Cells(i, 7).Value)
                drCapital("ValuationForStamp") = Val(sprCapitalGain_Sheet1.Cells(i, 8).Value)
                drCapital("SaleDate") = sprCapitalGain_Sheet1.Cells(i, 9).Text
                drCapital("FMV") = Val(sprCapitalGain_Sheet1.Cells(i, 10).Value)
                drCapital("COA") = Val(sprCapitalGain_Sheet1.Cells(i, 11).Value)
                drCapital("PurchasePrice") = Val(sprCapitalGain_Sheet1.Cells(i, 12).Value)
                drCapital("PurchaseDate") = sprCapitalGain_Sheet1.Cells(i, 13).Text
                ' The purchase date is stored even when it is not a valid date. Its 1-based row
                ' number is appended with a leading comma, so bad dates in sheet rows 0 and 3 give
                ' ",1,4" in the final message.
                If Not IsDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) Then
                    strCapInvalidRowNo = strCapInvalidRowNo & "," & (i + 1).ToString
                End If
                drCapital("AdvMoneyRet") = Val(sprCapitalGain_Sheet1.Cells(i, 14).Value)
                drCapital("TransferExpences") = Val(sprCapitalGain_Sheet1.Cells(i, 15).Value)
                drCapital("IndexCast") = Val(sprCapitalGain_Sheet1.Cells(i, 16).Value)
                ' The indexation rate comes from the cell's Tag, not its value, so it is saved
                ' only if other code put it there.
                drCapital("IndexCastRate") = sprCapitalGain_Sheet1.Cells(i, 16).Tag
                drCapital("TotalImprovement") = Val(sprCapitalGain_Sheet1.Cells(i, 17).Value)
                drCapital("CapitalGain") = Val(sprCapitalGain_Sheet1.Cells(i, 19).Value)
                drCapital("ShareOfAsset") = Val(sprCapitalGain_Sheet1.Cells(i, 20).Value)
                drCapital("CapitalGainShares") = Val(sprCapitalGain_Sheet1.Cells(i, 21).Value)
                drCapital("TotalInvestment") = Val(sprCapitalGain_Sheet1.Cells(i, 22).Value)
                drCapital("TotalLTCG") = Val(sprCapitalGain_Sheet1.Cells(i, 24).Value)
                drCapital("TotalSTCG") = Val(sprCapitalGain_Sheet1.Cells(i, 25).Value)
                drCapital("CGType") = Trim(sprCapitalGain_Sheet1.Cells(i, 26).Text)
                drCapital("TaxRate") = Val(sprCapitalGain_Sheet1.Cells(i, 27).Value)
                drCapital("DTAAAmount") = Val(sprCapitalGain_Sheet1.Cells(i, 28).Value)
                ' RowID is the sheet row index, so skipped blank rows leave gaps in the numbering.
                drCapital("RowID") = i.ToString
                dtCapital.Rows.Add(drCapital)
            End If

        Next
        UpdateDataSet(StrSql, dtCapital)

        '*****   Update CGInstallmentBreakup  *********
        StrSql = "Delete from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtCapital = New DataTable
        dtCapital = GetTable(StrSql)
        ' Exactly six installment rows are always written, taken from sheet rows 1 to 6. Sheet row
        ' 0 is never read, and InstallmentNo equals the sheet row index.
        For i = 1 To 6
            drCapital = dtCapital.NewRow
            drCapital("AY") = strAY
            drCapital("AssesseeNo") = intAssesseeNo
            drCapital("InstallmentNo") = i
            drCapital("LTCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value)
            drCapital("LTCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value)
            drCapital("STCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value)
            drCapital("STCG") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value)
            drCapital("STCG30") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value)
            drCapital("VDA") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value)
            drCapital("TotalAmount") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value)

            dtCapital.Rows.Add(drCapital)
        Next
        UpdateDataSet(StrSql, dtCapital)

        '*****   Update other Capital Gain Details  ********
        StrSql = "Delete from CGOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtCapital = New DataTable
        dtCapital = GetTable(StrSql)
        ' CGOther holds a single row per assessee and year, built from the text boxes. The
        ' checkbox is stored as the text "True" or "False".
        drCapital = dtCapital.NewRow
        drCapital("AY") = strAY
        drCapital("AssesseeNo") = intAssesseeNo
        drCapital("us947111A") = Val(txt947111A.Text)
        drCapital("us947Not111A") = Val(txt947Not111A.Text)
        drCapital("LTCG10") = Val(txtLTCGExemptCalculated.Text)
        drCapital("BuyBackShare") = Val(txtBuyBcakShares.Text)
        drCapital("LandAcquired") = Val(txtLanAcquir.Text)
        drCapital("ExemptAgriculture") = Val(txtAgriLandExempt.Text)
        drCapital("LTCG112A") = Val(txt112A.Text)
        drCapital("CGDetailsAnnux") = IIf(chkCGDetailsAnnux.Checked, "True", "False")
        dtCapital.Rows.Add(drCapital)
        UpdateDataSet(StrSql, dtCapital)

        '*****   Update CG SET OFF  ********
        StrSql = "Delete from CGSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * From CGSetOff Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dtCapital = New DataTable
        dtCapital = GetTable(StrSql)
        ' Unlike the capital gain grid, this loop has no blank-row check, so every row below
        ' NonEmptyRowCount is saved.
        For i = 0 To sprCGSetOff_Sheet1.NonEmptyRowCount - 1
            drCapital = dtCapital.NewRow
            drCapital("AssesseeNo") = intAssesseeNo.ToString
            drCapital("AY") = strAY
            drCapital("TypeOfCapital") = sprCGSetOff_Sheet1.Cells(i, 0).Text
            drCapital("Income") = Val(sprCGSetOff_Sheet1.Cells(i, 1).Value)
            drCapital("STCG15") = Val(sprCGSetOff_Sheet1.Cells(i, 2).Value)
            drCapital("STCG30") = Val(sprCGSetOff_Sheet1.Cells(i, 3).Value)
            drCapital("STCGApp") = Val(sprCGSetOff_Sheet1.Cells(i, 4).Value)
            drCapital("LTCG10") = Val(sprCGSetOff_Sheet1.Cells(i, 5).Value)
            drCapital("LTCG20") = Val(sprCGSetOff_Sheet1.Cells(i, 6).Value)
            drCapital("CGafterSetOff") = Val(sprCGSetOff_Sheet1.Cells(i, 7).Value)
            dtCapital.Rows.Add(drCapital)
        Next
        UpdateDataSet(StrSql, dtCapital)

        ' The warning comes only after all four tables are saved, so rows with invalid dates are
        ' still written.
        If Trim(strCapInvalidRowNo) <> "" Then
            ShowMessage("Please enter date of Purchase / Acquisition in Row No. " & strCapInvalidRowNo)
        End If
L0:
        Exit Sub
L1:
        LogError("frmCapitalGain - SaveCapitalGain()")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub sprCapitalGain_KeyUp(sender As Object, e As KeyEventArgs) Handles sprCapitalGain.KeyUp

        ' Each key release puts the Enter mapping into the focused-ancestor input map again. From
        ' the first key-up on, Enter moves to the next row.
        Dim im As FarPoint.Win.Spread.InputMap = sprCapitalGain.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)

    End Sub
    Private Sub btnCGOthers_Click(sender As Object, e As EventArgs) Handles btnCGOthers.Click
        ' The button toggles the group box. Each time it is shown, it is placed at (4, 420) with
        ' size 1000 by 260 and brought in front of the other controls.
        If grbOthers.Visible = True Then
            grbOthers.Visible = False
        Else
            grbOthers.Visible = True
            grbOthers.Location = New Point(4, 420)
            grbOthers.Size = New Point(1000, 260)
            grbOthers.BringToFront()
            TextBackColorSubForm(grbOthers)
        End If
    End Sub
    ''' <summary>
    ''' The result stays 0 when strFY is at most six characters long or when dicCGIndex has no entry
    ''' for the year.
    ''' </summary>
    Private Function SearchCostIndex(ByVal strFY As String) As Integer
        Dim intIndex As Integer
        If strFY.Length > 6 Then
            ' The years are compared as strings, which orders them correctly only for the fixed
            ' "yyyy-yy" form. For example, with AY "2020-21" and FY "1995-96", the FY is raised to
            ' "2001-02" before the lookup.
            If strAY >= "2018-19" Then
                If strFY < "2001-02" Then
                    strFY = "2001-02"
                End If
                If dicCGIndex.ContainsKey(strFY) Then
                    ' With implicit conversion, the value's string form is converted back to an
                    ' Integer. A value that is not an integer string raises an error here.
                    intIndex = dicCGIndex(strFY).ToString
                End If
            Else
                ' For assessment years before "2018-19", the floor is "1981-82" instead. So FY
                ' "1975-76" is looked up as "1981-82".
                If strFY < "1981-82" Then
                    strFY = "1981-82"
                End If
                If dicCGIndex.ContainsKey(strFY) Then
                    intIndex = dicCGIndex(strFY).ToString
                End If
            End If
        End If
        Return intIndex
    End Function

End Class
