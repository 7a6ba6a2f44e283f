' Event handlers for a capital gains form. They clear or deduplicate the assessee's capital gain
' records, save and run the tax computation, filter and round the grid, import and save buyer
' details, and export the grid to Excel. Every query is scoped by intAssesseeNo and strAY, and
' each handler reuses the shared StrSql field to build its statement. After changing the database,
' handlers call LoadCapitalGains and then PicReferesh_Click so the grid shows what is stored.
' Writes go through the Connect helpers, except buyer saving, which builds a SqlClient or MySQL
' command depending on blnIsMySql.
Imports System.Data.SqlClient
Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only after the user confirms, then deletes the assessee's rows for this assessment year
    ''' from seven capital-gain tables, one statement at a time through Connect.RunSql. There is no
    ''' transaction around the statements, so a failure partway leaves the earlier deletions in
    ''' place.
    ''' </summary>
    Private Sub DeleteAllCapitalGainDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllCapitalGainDataToolStripMenuItem.Click
        If ShowDialogMSG("Do you sure want to Delete All Capital Gain Records ?") = DialogResult.Yes Then
            StrSql = "Delete from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            StrSql = "Delete from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            StrSql = "Delete from CGOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            StrSql = "Delete from CGSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            StrSql = "Delete  from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            StrSql = "Delete  from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            ' Reloads from the now-emptied tables first, then runs the refresh handler so the
            ' form's display follows the deletions before the success message appears.
            LoadCapitalGains()
            PicReferesh_Click(Nothing, Nothing)
            ShowMessage("All Capital Gain Records Deleted Successfully")
        End If
    End Sub

    ''' <summary>
    ''' Opens a reference document in the default browser through the shell.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Process.Start("https://incometaxindia.gov.in/tutorials/65.exemptions-from-capital-gains.pdf")
    End Sub

    Private Sub TStButom_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TStButom.ItemClicked

    End Sub

    ''' <summary>
    ''' Does nothing when dtIncomeHead has no rows. Otherwise it saves first so current entries are
    ''' stored before the computation runs. It then opens the default frmTaxDetail instance,
    ''' triggers its statement-of-income button directly, and closes and disposes that form.
    ''' </summary>
    Private Sub TsbComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbComputation.Click
        If dtIncomeHead.Rows.Count <= 0 Then Exit Sub
        SaveData()
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
        frmTaxDetail.Close()
        frmTaxDetail.Dispose()
    End Sub

    Private Sub lnkTaxProCGCalc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTaxProCGCalc.LinkClicked
        System.Diagnostics.Process.Start("https://downloads.example/temp/TaxProCGCalc.xlsx")
    End Sub

    Private Sub txtLTCGTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCGTotal.TextChanged, txtSTCGTotal.TextChanged

    End Sub

    Private Sub txt112A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt112A.TextChanged

    End Sub

    ''' <summary>
    ''' The Return button just reuses the tax-details button handler.
    ''' </summary>
    Private Sub TsbReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbReturn.Click
        btnTaxDetails_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes duplicate capital gain rows for the assessee and year.
    ''' </summary>
    Private Sub DeleteDuplicateDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDuplicateDataToolStripMenuItem.Click
        If ShowDialogMSG("Do you sure want to delete duplicate data from capital gain sheet") <> DialogResult.Yes Then Exit Sub

        ' The self-join pairs rows with the same assessee, year and AssetType and deletes the one
        ' with the larger RowID, so only the lowest RowID per AssetType survives. For example,
        ' with RowIDs 5, 8 and 12 of one type, 8 and 12 each find 5 and are deleted, leaving 5.
        ' Rows are matched on asset type alone, so differing amounts or dates do not protect a
        ' row.
        StrSql = "DELETE cg1 FROM capitalGain cg1 JOIN capitalGain cg2  ON cg1.AssesseeNo = cg2.AssesseeNo" & vbCrLf &
                "  AND cg1.AY = cg2.AY " & " AND cg1.AssetType = cg2.AssetType" & " AND cg1.RowID > cg2.RowID" &
                " WHERE cg1.AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        LoadCapitalGains()
        PicReferesh_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Raises blnRefreshImprovementDetails only for the length of the sprImprovement_Change call
    ''' and lowers it right afterwards, so the flag is set only while this refresh runs.
    ''' </summary>
    Private Sub PicRefreshImprovement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicRefreshImprovement.Click
        blnRefreshImprovementDetails = True
        sprImprovement_Change(Nothing, Nothing)
        blnRefreshImprovementDetails = False
    End Sub

    ''' <summary>
    ''' Acts only when the box becomes checked. Declining the prompt unchecks it again; that
    ''' re-raises this event, but with Checked false nothing runs. Unchecking later does not undo
    ''' any rounding.
    ''' </summary>
    Private Sub checkRoudoff_CheckedChanged(sender As Object, e As EventArgs) Handles checkRoudoff.CheckedChanged
        If checkRoudoff.Checked = True Then
            If ShowDialogMSG("Do you want to Rounding off all amount ?") = DialogResult.Yes Then
                RoundUpAll()
            Else
                checkRoudoff.Checked = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Rounds all amounts, then runs the share sales-value rounding handler, then refreshes the
    ''' form, in that order, before confirming to the user.
    ''' </summary>
    Public Sub RoundUpAll()
        RoundingAllAmt()
        mnuRoundOffsalesValueShare_Click(Nothing, Nothing)
        PicReferesh_Click(Nothing, Nothing)
        ShowMessage("All Amount Rounded off Successfully.")

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    ''' <summary>
    ''' Collects the asset numbers that have DTAA rows for this assessee and year and shows them in
    ''' one message.
    ''' </summary>
    Private Sub GetTheAssetNumberWhereDTAAGivenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetTheAssetNumberWhereDTAAGivenToolStripMenuItem.Click
        StrSql = "select AssetNo from CGDTAA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'  order by AssetNo"
        Dim rsTmp As DataTable = Connect.GetTable(StrSql)
        Dim strTmp As String = ""
        For Rowcnt As Int16 = 0 To rsTmp.Rows.Count - 1
            ' Each number is prefixed with ", ", so assets 2 and 5 give ", 2, 5". An empty result
            ' leaves the string empty, and then no message is shown.
            strTmp = strTmp & ", " & rsTmp.Rows(Rowcnt).Item("AssetNo").ToString
        Next
        rsTmp.Dispose()
        If strTmp <> "" Then
            ShowMessage("DTAA Details given in Asset No- " & strTmp.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Filters the capital gain grid by the dropdown. Rows whose column 13 text is not a date are
    ''' skipped, and their visibility stays as it was.
    ''' </summary>
    Private Sub Cbofiltershares_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cbofiltershares.SelectedIndexChanged

        Dim count As Integer
        count = 0
        For i As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If IsDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) = True Then
                ' Index 1 keeps rows where column 2 evaluates to -1, the column 13 date is on or
                ' before the fixed cutoff, and column 26 reads LTCG. Index 2 is the same test with
                ' dates after the cutoff. Every other index shows all dated rows.
                If Cbofiltershares.SelectedIndex = 1 Then
                    If Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) = -1 And CDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) <= CDate("31/01/2018") And sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" Then
                        sprCapitalGain_Sheet1.Rows(i).Visible = True
                        count = count + 1
                    Else
                        sprCapitalGain_Sheet1.Rows(i).Visible = False

                    End If
                ElseIf Cbofiltershares.SelectedIndex = 2 Then
                    If Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) = -1 And CDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) > CDate("31/01/2018") And sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" Then
                        sprCapitalGain_Sheet1.Rows(i).Visible = True
                        count = count + 1
                    Else
                        sprCapitalGain_Sheet1.Rows(i).Visible = False

                    End If
                Else
                    sprCapitalGain_Sheet1.Rows(i).Visible = True

                End If

            End If
        Next
        ' count only grows under index 1 or 2, so choosing any other entry shows 0.
        lblfilterShare.Text = "Filter-LTCG Shares acquired-" + count.ToString
    End Sub

    ''' <summary>
    ''' Saves the form's data and confirms to the user.
    ''' </summary>
    Private Sub PicSaveCG_Click(sender As Object, e As EventArgs) Handles PicSaveCG.Click
        SaveData()
        ShowMessage("Data Saved Successfully.")
    End Sub

    Private Sub sprInvestment_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprInvestment.CellClick

    End Sub

    ''' <summary>
    ''' Opens a reference page in the default browser.
    ''' </summary>
    Private Sub lnkCII_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCII.LinkClicked
        Process.Start("https://www.incometaxindia.gov.in/charts%20%20tables/cost-inflation-index.htm")
    End Sub

    Private Sub picNew_Click(sender As Object, e As EventArgs)
        Process.Start("https://downloads.example/temp/FAQs%20on%20LTCG.pdf")
    End Sub

    ''' <summary>
    ''' When the cursor advances past the end of the buyer grid in the forward direction, one row is
    ''' appended so entry can continue.
    ''' </summary>
    Private Sub sprBuyer_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBuyer.Advance
        If e.AdvanceNext = True Then
            sprBuyer_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Replaces all buyer rows for this assessee and year with the rows read from the Excel grid.
    ''' Row 0 is skipped, and reading stops at the first row whose column 0 (asset number) is empty.
    ''' </summary>
    Private Sub ImportExcelSheetBuserDtls()
        StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        ' Runs after the delete, so it returns no rows. The empty table supplies the schema for
        ' the new rows, and the same query and table are then handed to Connect.UpdateDataSet.
        StrSql = "Select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        For i As Int16 = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(i, 0).Text = "" Then
                Exit For
            End If
            Dim dr As DataRow
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            ' Excel columns 0 to 8 map, in order, to asset number, name, PAN, Aadhaar, percentage,
            ' amount, address, PIN and state. Numeric fields go through Val, so non-numeric text
            ' becomes 0.
            dr("AssetNo") = Val(sprExcel_Sheet1.Cells(i, 0).Value)
            dr("BuyName") = sprExcel_Sheet1.Cells(i, 1).Text
            dr("BuyPAN") = sprExcel_Sheet1.Cells(i, 2).Text
            dr("BuyAadhar") = sprExcel_Sheet1.Cells(i, 3).Text
            dr("BuyPer") = Val(sprExcel_Sheet1.Cells(i, 4).Value)
            dr("BuyAmount") = Val(sprExcel_Sheet1.Cells(i, 5).Value)
            dr("BuyAddress") = sprExcel_Sheet1.Cells(i, 6).Text
            dr("BuyPin") = sprExcel_Sheet1.Cells(i, 7).Text
            dr("Buystate") = Trim(sprExcel_Sheet1.Cells(i, 8).Text)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)
    End Sub
    ''' <summary>
    ''' Saves the buyer grid for the current asset. The stored AssetNo is intAssetNo + 1, so
    ''' intAssetNo 0 is written as asset 1. Existing rows for that asset are deleted first, then one
    ''' row is inserted for each grid row that has a non-zero percentage (column 3) or a name
    ''' (column 0).
    ''' </summary>
    Private Sub btnBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyer.Click
        grbCGBuyer.Visible = False
        StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
        Connect.RunSql(StrSql)
        ' Both branches insert the same named parameters and differ only in the provider and
        ' connection used. Each opens its connection if it is not already open and leaves it open
        ' afterwards.
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            For i As Int16 = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                If Val(sprBuyer_Sheet1.Cells(i, 3).Value) <> 0 Or sprBuyer_Sheet1.Cells(i, 0).Text <> "" Then
                    StrSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar,Buystate) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar,@Buystate)"
                    Dim cmd As New SqlCommand(StrSql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
                    ' Unlike the Excel import, the buyer grid has no asset-number column: columns
                    ' 0 to 7 hold name, PAN, Aadhaar, percentage, amount, address, PIN and state.
                    cmd.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(i, 0).Text)
                    cmd.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(i, 1).Text)
                    cmd.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(i, 2).Text)
                    cmd.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(i, 3).Value))
                    cmd.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(i, 4).Value))
                    cmd.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(i, 5).Text)
                    cmd.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(i, 6).Text)
                    cmd.Parameters.AddWithValue("Buystate", sprBuyer_Sheet1.Cells(i, 7).Text)
                    cmd.ExecuteNonQuery()
                End If
            Next
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            For i As Int16 = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                If Val(sprBuyer_Sheet1.Cells(i, 3).Value) <> 0 Or sprBuyer_Sheet1.Cells(i, 0).Text <> "" Then
                    StrSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar,Buystate) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar,@Buystate)"
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
                    cmd.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(i, 0).Text)
                    cmd.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(i, 1).Text)
                    cmd.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(i, 2).Text)
                    cmd.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(i, 3).Value))
                    cmd.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(i, 4).Value))
                    cmd.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(i, 5).Text)
                    cmd.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(i, 6).Text)
                    cmd.Parameters.AddWithValue("Buystate", sprBuyer_Sheet1.Cells(i, 7).Text)
                    cmd.ExecuteNonQuery()
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Any error jumps to L1, which logs and reports it, then resumes at L0 to exit.
    ''' </summary>
    Private Sub picExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExportExcel.Click
        On Error GoTo L1
        Dim fsave As New SaveFileDialog
        fsave.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex 2 preselects the All files entry. The ".xls" extension is appended to
        ' whatever name the dialog returns, and headers are written using BothCustomOnly.
        fsave.FilterIndex = 2
        fsave.RestoreDirectory = True
        fsave.FileName = "Capital Gains AY-" & strAY.ToString
        If fsave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sprCapitalGain.SaveExcel(fsave.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully.")
        End If

L0:
        Exit Sub
L1:
        ClsError.LogError("frmCapitalGain26s - picExportExcel_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Shows the default frmCapitalISIN instance and brings it to the front.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        frmCapitalISIN.Show()
        frmCapitalISIN.BringToFront()
    End Sub

    ''' <summary>
    ''' Toggles the grid between filling the panel less 100 pixels and a fixed height of 320.
    ''' blnMaxi records which state is current, and the grid is brought to the front only when it
    ''' expands.
    ''' </summary>
    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        If blnMaxi = False Then
            sprCapitalGain.Height = pnlmain.Height - 100
            sprCapitalGain.BringToFront()
            blnMaxi = True
        Else
            sprCapitalGain.Height = 320
            blnMaxi = False
        End If
    End Sub

    ''' <summary>
    ''' Fills column 3 with the fixed placeholder text for rows of the three listed-security asset
    ''' types where that column is empty. Existing values are kept, and the message appears even
    ''' when no row changed.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For i As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If (sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(i, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(i, 3).Text = "" Then
                sprCapitalGain_Sheet1.Cells(i, 3).Text = "INNOTREQUIRD"
            End If
        Next
        ShowMessage("Default ISIN filled Successfully...")
    End Sub

End Class
