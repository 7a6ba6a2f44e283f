' Event handlers for the capital gains form. The buyer button hides the buyer group box, deletes
' the CGBuyer rows for the current assessee, assessment year and asset, and then rebuilds them
' from the buyer grid on SQL Server or MySQL, chosen by blnIsMySql. The other handlers export the
' main grid to an Excel file, open the ISIN form, toggle the main grid's height, and fill a
' default value into empty column 3 cells of listed-security rows. They rely on shared form state:
' intAssesseeNo, strAY, intAssetNo, strSql and blnMaxi.
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Private Sub btnBuyer_Click(sender As Object, e As EventArgs) Handles btnBuyer.Click
        Dim i As Short
        grbCGBuyer.Visible = False
        ' Deleting first and then inserting replaces this asset's whole buyer list, so rows
        ' removed from the grid also disappear from the table.
        strSql = "Delete From CGBuyer where AssesseeNo=@AssesseeNo and AY=@AY and AssetNo=@AssetNo"
        If blnIsMySql = False Then
            ' The connection is opened only when it is not already open, and it is left open for
            ' later calls.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmdCGDel As New SqlClient.SqlCommand(strSql, cnTPIT)
            cmdCGDel.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
            cmdCGDel.Parameters.AddWithValue("AY", strAY)
            ' The stored asset key is one more than intAssetNo, so 0 is saved as 1. The insert
            ' below uses the same offset, so both statements act on the same rows.
            cmdCGDel.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
            cmdCGDel.ExecuteNonQuery()
            ' NonEmptyRowCount limits the loop to the rows in use, and the check below skips blank
            ' rows among them.
            For i = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                ' A row is saved if it has a non-zero percentage or a name. Val returns 0 for
                ' empty or non-numeric text, so a row with only a PAN is dropped.
                If Val(sprBuyer_Sheet1.Cells(i, 3).Value) <> 0 Or sprBuyer_Sheet1.Cells(i, 0).Text <> "" Then
                    strSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar,Buystate) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar,@Buystate)"
                    Dim cmdCGBuy As New SqlClient.SqlCommand(strSql, cnTPIT)
                    cmdCGBuy.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmdCGBuy.Parameters.AddWithValue("AY", strAY)
                    cmdCGBuy.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
                    cmdCGBuy.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(i, 0).Text)
                    cmdCGBuy.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(i, 1).Text)
                    cmdCGBuy.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(i, 2).Text)
                    ' Val turns the percentage and amount cells into numbers, so text in those
                    ' cells is stored as 0.
                    cmdCGBuy.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(i, 3).Value))
                    cmdCGBuy.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(i, 4).Value))
                    cmdCGBuy.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(i, 5).Text)
                    cmdCGBuy.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(i, 6).Text)
                    cmdCGBuy.Parameters.AddWithValue("Buystate", sprBuyer_Sheet1.Cells(i, 7).Text)
                    cmdCGBuy.ExecuteNonQuery()
                End If
            Next
        Else
            ' Same delete-then-insert sequence as above, sent through the MySQL connection with
            ' identical SQL text and parameter names.
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmdCGDel As New MySql.Data.MySqlClient.MySqlCommand(strSql, cnTPITMysql)
            cmdCGDel.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
            cmdCGDel.Parameters.AddWithValue("AY", strAY)
            cmdCGDel.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
            cmdCGDel.ExecuteNonQuery()
            For i = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                If Val(sprBuyer_Sheet1.Cells(i, 3).Value) <> 0 Or sprBuyer_Sheet1.Cells(i, 0).Text <> "" Then
                    strSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar,Buystate) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar,@Buystate)"
                    Dim cmdCGBuy As New MySql.Data.MySqlClient.MySqlCommand(strSql, cnTPITMysql)
                    cmdCGBuy.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmdCGBuy.Parameters.AddWithValue("AY", strAY)
                    cmdCGBuy.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
                    cmdCGBuy.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(i, 0).Text)
                    cmdCGBuy.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(i, 1).Text)
                    cmdCGBuy.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(i, 2).Text)
                    cmdCGBuy.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(i, 3).Value))
                    cmdCGBuy.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(i, 4).Value))
                    cmdCGBuy.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(i, 5).Text)
                    cmdCGBuy.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(i, 6).Text)
                    cmdCGBuy.Parameters.AddWithValue("Buystate", sprBuyer_Sheet1.Cells(i, 7).Text)
                    cmdCGBuy.ExecuteNonQuery()
                End If
            Next
        End If
    End Sub
    Private Sub picExportExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picExportExcel.Click
        ' Any error jumps to L1, which logs it, reports it and leaves through L0.
        On Error GoTo L1
        Dim f As New SaveFileDialog()
        f.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        f.FilterIndex = 2
        f.RestoreDirectory = True
        f.FileName = "Capital Gains AY-" & strAY.ToString
        If (f.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' The .xls extension is added to whatever name the dialog returns, and both custom
            ' headers are written with the grid data.
            sprCapitalGain.SaveExcel(f.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully.")
        End If
L0:     Exit Sub
L1:     LogError("frmCapitalGains - picExportExcel_Click") : ReportErrors() : Resume L0
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        frmCapitalISIN.Show() : frmCapitalISIN.BringToFront()
    End Sub

    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click

        ' blnMaxi records the current state, so each click switches between full height and normal
        ' height.
        If blnMaxi = False Then
            ' Full height is the main panel's height minus 100, and the grid is brought to the
            ' front so other controls do not cover it.
            sprCapitalGain.Height = Me.pnlmain.Height - 100
            sprCapitalGain.BringToFront()
            blnMaxi = True
        Else
            ' 366 is the grid's normal height, restored on the second click.
            sprCapitalGain.Height = 366
            blnMaxi = False
        End If
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim i As Short
        For i = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            ' Only rows whose column 0 text matches one of these three labels exactly and whose
            ' column 3 is empty are changed. Values already typed are kept.
            If (sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(i, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(i, 3).Text = "" Then
                sprCapitalGain_Sheet1.Cells(i, 3).Text = "INNOTREQUIRD"
            End If
        Next
        ' The message appears even if no row was changed.
        ShowMessage("Default ISIN filled Successfully...")
    End Sub
End Class
