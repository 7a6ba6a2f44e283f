' Handlers for a capital-gains entry form whose stored rows are keyed by the shared assessee
' number and assessment year. Database work goes through the form-level strSql and the shared
' RunSql, GetTable and UpdateDataSet helpers. Buyer details are the exception: they are inserted
' with parameterised commands on the SQL Server or MySQL connection, chosen by blnIsMySql.
' Handlers that change stored rows then call LoadCapitalGains and PicReferesh_Click, in that
' order, so the grid and its totals match the database. Grid-only actions such as rounding, share
' filtering and filling ISINs read sprCapitalGain_Sheet1 by fixed column index over its non-empty
' rows.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.IO
Imports MySql.Data.MySqlClient
Imports RestSharp
Imports WindowsApplication1.BriteRexMain
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Data.OleDb
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only runs after the user confirms. It removes the capital gain rows and the rows of every
    ''' related table held for the current assessee and year. The grid is then reloaded from the now
    ''' empty tables and refreshed.
    ''' </summary>
    Private Sub DeleteAllCapitalGainDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllCapitalGainDataToolStripMenuItem.Click
        If ShowDialogMSG("Do you sure want to Delete All Capital Gain Records ?") = DialogResult.Yes Then
            strSql = "Delete from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Call RunSql(strSql)
            strSql = "Delete from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Call RunSql(strSql)
            strSql = "Delete from CGOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Call RunSql(strSql)
            strSql = "Delete from CGSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Call RunSql(strSql)

            strSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Call RunSql(strSql)

            ' In this statement and the next one, AssesseeNo is compared as a bare number, while
            ' the statements above quote it as text.
            strSql = "Delete  from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Call RunSql(strSql)

            strSql = "Delete  from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Call RunSql(strSql)

            ' The reload must come after every delete, or the grid would show rows that no longer
            ' exist.
            Call LoadCapitalGains()

            PicReferesh_Click(Nothing, Nothing)
            ShowMessage("All Capital Gain Records Deleted Successfully")
        End If

    End Sub

    ''' <summary>
    ''' Opens the document in whatever program the shell registers for that address.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/tutorials/65.exemptions-from-capital-gains.pdf")

    End Sub

    Private Sub TStButom_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TStButom.ItemClicked

    End Sub

    ''' <summary>
    ''' Does nothing when dtIncomeHead has no rows. Otherwise it saves first, so the statement of
    ''' income is built from the stored figures. It then shows the tax detail form, runs its
    ''' statement button, and closes and disposes that form.
    ''' </summary>
    Private Sub TsbComputation_Click(sender As Object, e As EventArgs) Handles TsbComputation.Click

        If dtIncomeHead.Rows.Count > 0 Then
            SaveData()
            frmTaxDetail.Show()
            frmTaxDetail.BringToFront()
            frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
            frmTaxDetail.Close()
            frmTaxDetail.Dispose()

        End If
    End Sub

    Private Sub lnkTaxProCGCalc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkTaxProCGCalc.LinkClicked
        System.Diagnostics.Process.Start("https://products.example/temp/TaxProCGCalc.xlsx")
    End Sub

    Private Sub txtLTCGTotal_TextChanged(sender As Object, e As EventArgs) Handles txtSTCGTotal.TextChanged, txtLTCGTotal.TextChanged

    End Sub

    Private Sub txt112A_TextChanged(sender As Object, e As EventArgs) Handles txt112A.TextChanged

    End Sub

    ''' <summary>
    ''' Delegates to the tax details button handler, so both controls behave the same.
    ''' </summary>
    Private Sub TsbReturn_Click(sender As Object, e As EventArgs) Handles TsbReturn.Click
        Call btnTaxDetails_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Joins the table to itself. A row is deleted when another row for the same assessee, year and
    ''' AssetType has a smaller RowID, so only the lowest RowID of each asset type survives. For
    ''' example, rows with RowID 4, 7 and 9 and the same AssetType leave only row 4. Rows count as
    ''' duplicates by AssetType alone; other columns are not compared.
    ''' </summary>
    Private Sub DeleteDuplicateDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteDuplicateDataToolStripMenuItem.Click
        If ShowDialogMSG("Do you sure want to delete duplicate data from capital gain sheet") = DialogResult.Yes Then
            strSql = "DELETE cg1 FROM capitalGain cg1 JOIN capitalGain cg2  ON cg1.AssesseeNo = cg2.AssesseeNo
  AND cg1.AY = cg2.AY  AND cg1.AssetType = cg2.AssetType AND cg1.RowID > cg2.RowID WHERE cg1.AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Call RunSql(strSql)
            Call LoadCapitalGains()

            PicReferesh_Click(Nothing, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' blnRefreshImprovementDetails is raised only for the length of this call, so
    ''' sprImprovement_Change can tell a forced refresh from an ordinary cell change.
    ''' </summary>
    Private Sub PicRefreshImprovement_Click(sender As Object, e As EventArgs) Handles PicRefreshImprovement.Click
        blnRefreshImprovementDetails = True
        Call sprImprovement_Change(Nothing, Nothing)
        blnRefreshImprovementDetails = False

    End Sub

    ''' <summary>
    ''' Only checking the box does anything. If the user declines, the box is unchecked again; that
    ''' raises this handler once more, but the Checked test stops it there. Unchecking does not
    ''' restore the earlier values.
    ''' </summary>
    Private Sub checkRoudoff_CheckedChanged(sender As Object, e As EventArgs) Handles checkRoudoff.CheckedChanged
        If checkRoudoff.Checked Then
            If ShowDialogMSG("Do you want to Rounding off all amount ?") = DialogResult.Yes Then
                Call RoundUpAll()
            Else
                checkRoudoff.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rounds columns 7, 8, 10, 12 and 15 of every non-empty row to whole numbers, with halves
    ''' going away from zero. For example, 1234.5 becomes 1235 and -2.5 becomes -3. Val turns blank
    ''' or non-numeric text into 0, so such cells end up holding 0. It then runs the sales-value
    ''' round-off handler and refreshes the totals.
    ''' </summary>
    Sub RoundUpAll()
        Dim intRow As Int16
        For intRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            sprCapitalGain_Sheet1.Cells(intRow, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value), 0, MidpointRounding.AwayFromZero)

            sprCapitalGain_Sheet1.Cells(intRow, 8).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 8).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(intRow, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(intRow, 12).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(intRow, 15).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 15).Value), 0, MidpointRounding.AwayFromZero)

        Next

        Call mnuRoundOffsalesValueShare_Click(Nothing, Nothing)
        Call PicReferesh_Click(Nothing, Nothing)
        Call ShowMessage("All Amount Rounded off Successfully.")
    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click

    End Sub

    ''' <summary>
    ''' Builds a list of the asset numbers that have DTAA rows for this assessee and year, sorted by
    ''' AssetNo. Each number is added with a leading ", ", so assets 2 and 5 give ", 2, 5". When
    ''' there are no rows the string stays empty and no message appears.
    ''' </summary>
    Private Sub GetTheAssetNumberWhereDTAAGivenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetTheAssetNumberWhereDTAAGivenToolStripMenuItem.Click
        Dim dtDTAAAssetNo As DataTable
        Dim strAssetNo As String
        Dim intRow As Int16
        strAssetNo = ""
        strSql = "select AssetNo from CGDTAA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'  order by AssetNo"
        dtDTAAAssetNo = GetTable(strSql)
        If dtDTAAAssetNo.Rows.Count > 0 Then


            For intRow = 0 To dtDTAAAssetNo.Rows.Count - 1
                strAssetNo = strAssetNo & ", " & dtDTAAAssetNo.Rows(intRow)("AssetNo").ToString

            Next
        End If
        dtDTAAAssetNo.Dispose()
        If strAssetNo <> "" Then

            Call ShowMessage("DTAA Details given in Asset No- " & strAssetNo.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Index 1 shows only LTCG rows whose column 2 evaluates to -1 and whose column 13 date is on
    ''' or before 31/01/2018. Index 2 shows the same kind of row dated after that day. Any other
    ''' index shows every row. Rows whose column 13 is not a date keep their current visibility.
    ''' </summary>
    Private Sub Cbofiltershares_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cbofiltershares.SelectedIndexChanged
        Dim intRow As Int16
        Dim intTotalRows As Integer = 0
        For intRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                If Cbofiltershares.SelectedIndex = 1 Then

                    ' CDate reads "31/01/2018" by the current culture's date order, and the cell
                    ' text is converted the same way.
                    If Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) <= CDate("31/01/2018") And sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG" Then

                        sprCapitalGain_Sheet1.Rows(intRow).Visible = True
                        intTotalRows = intTotalRows + 1
                    Else
                        sprCapitalGain_Sheet1.Rows(intRow).Visible = False

                    End If
                ElseIf Cbofiltershares.SelectedIndex = 2 Then
                    If Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) > CDate("31/01/2018") And sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG" Then

                        sprCapitalGain_Sheet1.Rows(intRow).Visible = True
                        intTotalRows = intTotalRows + 1
                    Else
                        sprCapitalGain_Sheet1.Rows(intRow).Visible = False

                    End If
                Else
                    sprCapitalGain_Sheet1.Rows(intRow).Visible = True

                End If
            End If
        Next

        ' The count includes only rows made visible by index 1 or 2, so it reads 0 for any other
        ' selection.
        lblfilterShare.Text = "Filter-LTCG Shares acquired-" & intTotalRows.ToString
    End Sub

    Private Sub PicSaveCG_Click(sender As Object, e As EventArgs) Handles PicSaveCG.Click
        SaveData()
        Call ShowMessage("Data Saved Successfully.")

    End Sub

    Private Sub sprInvestment_CellClick(sender As Object, e As CellClickEventArgs) Handles sprInvestment.CellClick

    End Sub

    Private Sub lnkCII_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCII.LinkClicked
        System.Diagnostics.Process.Start("https://www.incometaxindia.gov.in/charts%20%20tables/cost-inflation-index.htm")

    End Sub

    Private Sub picNew_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start("https://products.example/temp/FAQs%20on%20LTCG.pdf")

    End Sub

    ''' <summary>
    ''' Adds one row when the user moves forward past the end of the buyer grid, so entry can go on
    ''' without a separate add action.
    ''' </summary>
    Private Sub sprBuyer_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBuyer.Advance
        If e.AdvanceNext = True Then
            'add next row
            sprBuyer_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Replaces every buyer row for this assessee and year with the rows of sprExcel_Sheet1. The
    ''' select runs after the delete, so it returns an empty table that still has the CGBuyer
    ''' columns; this serves as the template for new rows. UpdateDataSet is then passed the same
    ''' select text.
    ''' </summary>
    Private Sub ImportExcelSheetBuserDtls()
        Dim dtAY As DataTable
        Dim drAY As DataRow
        Dim intRow As Int16

        strSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Call RunSql(strSql)
        strSql = "Select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtAY = GetTable(strSql)

        ' Row 0 is skipped as the header row. Reading stops at the first row whose asset number
        ' cell is blank, even if filled rows follow.
        For intRow = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(intRow, 0).Text = "" Then Exit For

            drAY = dtAY.NewRow
            drAY("AssesseeNo") = intAssesseeNo.ToString
            drAY("AY") = strAY
            drAY("AssetNo") = Val(sprExcel_Sheet1.Cells(intRow, 0).Value)
            drAY("BuyName") = sprExcel_Sheet1.Cells(intRow, 1).Text
            drAY("BuyPAN") = sprExcel_Sheet1.Cells(intRow, 2).Text
            drAY("BuyAadhar") = sprExcel_Sheet1.Cells(intRow, 3).Text
            drAY("BuyPer") = Val(sprExcel_Sheet1.Cells(intRow, 4).Value)

            drAY("BuyAmount") = Val(sprExcel_Sheet1.Cells(intRow, 5).Value)
            drAY("BuyAddress") = sprExcel_Sheet1.Cells(intRow, 6).Text
            drAY("BuyPin") = sprExcel_Sheet1.Cells(intRow, 7).Text
            drAY("Buystate") = Trim(sprExcel_Sheet1.Cells(intRow, 8).Text)


            dtAY.Rows.Add(drAY)
        Next
        Call UpdateDataSet(strSql, dtAY)

    End Sub

    ''' <summary>
    ''' Saves the buyer grid for the current asset only. It deletes the stored buyers for asset
    ''' intAssetNo + 1, then inserts each grid row that has a non-zero percentage or a name. For
    ''' example, intAssetNo 0 stores the buyers under AssetNo 1. The grid columns are name, PAN,
    ''' Aadhar, percentage, amount, address, PIN and state; in the Excel import, column 0 is the
    ''' asset number instead.
    ''' </summary>
    Private Sub btnBuyer_Click(sender As Object, e As EventArgs) Handles btnBuyer.Click
        grbCGBuyer.Visible = False


        strSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
        Call RunSql(strSql)

        ' The two branches run the same insert with the same parameters; they differ only in
        ' provider and connection. Each connection is opened only if it is not already open, and
        ' it is left open afterwards.
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()



            End If
            Dim intRow As Int16
            For intRow = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                If Val(sprBuyer_Sheet1.Cells(intRow, 3).Value) <> 0 Or sprBuyer_Sheet1.Cells(intRow, 0).Text <> "" Then


                    strSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar,Buystate) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar,@Buystate)"

                    Dim cmd As New SqlClient.SqlCommand(strSql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
                    cmd.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(intRow, 0).Text)
                    cmd.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(intRow, 1).Text)
                    cmd.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(intRow, 2).Text)
                    cmd.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(intRow, 3).Value))
                    cmd.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(intRow, 4).Value))
                    cmd.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(intRow, 5).Text)
                    cmd.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(intRow, 6).Text)
                    cmd.Parameters.AddWithValue("Buystate", sprBuyer_Sheet1.Cells(intRow, 7).Text)


                    cmd.ExecuteNonQuery()
                End If
            Next
        Else

            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            Dim intRow As Int16
            For intRow = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                If Val(sprBuyer_Sheet1.Cells(intRow, 3).Value) <> 0 Or sprBuyer_Sheet1.Cells(intRow, 0).Text <> "" Then


                    strSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar,Buystate) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar,@Buystate)"

                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strSql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
                    cmd.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(intRow, 0).Text)
                    cmd.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(intRow, 1).Text)
                    cmd.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(intRow, 2).Text)
                    cmd.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(intRow, 3).Value))
                    cmd.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(intRow, 4).Value))
                    cmd.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(intRow, 5).Text)
                    cmd.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(intRow, 6).Text)
                    cmd.Parameters.AddWithValue("Buystate", sprBuyer_Sheet1.Cells(intRow, 7).Text)


                    cmd.ExecuteNonQuery()
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' ".xls" is always added to the chosen name, so typing "Gains.xls" writes "Gains.xls.xls". The
    ''' export includes only the custom row and column headers.
    ''' </summary>
    Private Sub picExportExcel_Click(sender As Object, e As EventArgs) Handles picExportExcel.Click

        On Error GoTo L1

        Dim sStr As String
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 2
        saveFileDialog1.RestoreDirectory = True
        saveFileDialog1.FileName = "Capital Gains AY-" & strAY.ToString
        If saveFileDialog1.ShowDialog() = DialogResult.OK Then

            sprCapitalGain.SaveExcel(saveFileDialog1.FileName.ToString() & ".xls", IncludeHeaders.BothCustomOnly)
            Call ShowMessage("File Exported Successfully.")
        End If
' After an error, the handler logs a fixed label, reports the error and resumes here to exit. Any
' error in the dialog or the save ends the export without the success message.
L0:
        Exit Sub
L1:
        sStr = "frmCapitalGain25s - picExportExcel_Click"
        LogError(sStr)
        ReportErrors()
        Resume L0
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        frmCapitalISIN.Show()
        frmCapitalISIN.BringToFront()

    End Sub

    ''' <summary>
    ''' Toggles the grid between nearly the full panel height, 100 less than pnlmain, and a fixed
    ''' 320. blnMaxi records which of the two states is current.
    ''' </summary>
    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click
        If Not blnMaxi Then
            sprCapitalGain.Height = pnlmain.Height - 100
            sprCapitalGain.BringToFront()
            blnMaxi = True
        Else
            sprCapitalGain.Height = 320
            blnMaxi = False
        End If
    End Sub

    ''' <summary>
    ''' Only rows of the three listed-security asset types with a blank ISIN cell (column 3) get the
    ''' fixed placeholder text. Cells that already hold an ISIN are left as they are.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim intRow As Int16
        For intRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If (sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(intRow, 3).Text = "" Then
                sprCapitalGain_Sheet1.Cells(intRow, 3).Text = "INNOTREQUIRD"
            End If
        Next
        Call ShowMessage("Default ISIN filled Successfully...")
    End Sub
End Class
