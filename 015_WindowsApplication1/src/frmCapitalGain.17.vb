' Manages the buyer details, Excel export, layout toggle and ISIN defaults for the capital gain
' form's spreadsheets. Buyer rows are first deleted for the current assessee and assessment year
' (and, for manual entry, the current asset), then written back. The form-level fields
' intAssesseeNo, strAY, intAssetNo and blnMaxi are shared by these handlers. Database writes go
' through Connect or straight to cnTPIT or cnTPITMysql, chosen by blnIsMySql.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Private Sub picNew_Click(sender As Object, e As EventArgs)
        ' Opens the FAQ PDF through Explorer in a maximized, focused window.
        Shell("explorer https://docs.example/temp/FAQs%20on%20LTCG.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub sprBuyer_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBuyer.Advance
        If e.AdvanceNext Then

            ' Adds one row each time the user advances forward past the grid, so entry can go on
            ' without a fixed row count.
            sprBuyer_Sheet1.RowCount += 1

        End If

    End Sub

    Private Sub ImportExcelSheetBuserDtls()

        ' Removes every buyer row for this assessee and year, across all assets, so the import
        ' replaces rather than appends.
        StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Connect.RunSql(StrSql)

        ' Runs after the delete, so the table comes back empty and gives the column layout for the
        ' new rows.
        StrSql = "Select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim rsCGBuyer As DataTable = Connect.GetTable(StrSql)
        Dim rowCGBuyer As DataRow

        ' Starts at row 1, so row 0 of the imported sheet is never stored. The loop stops early at
        ' the first row whose column 0 is blank.
        For intCnt As Int16 = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(intCnt, 0).Text = "" Then Exit For
            rowCGBuyer = rsCGBuyer.NewRow
            rowCGBuyer("AssesseeNo") = intAssesseeNo.ToString
            rowCGBuyer("AY") = strAY
            ' In the Excel layout, column 0 holds the asset number and the buyer fields follow
            ' from column 1. The buyer grid has no asset column and starts at name.
            rowCGBuyer("AssetNo") = Val(sprExcel_Sheet1.Cells(intCnt, 0).Value)
            rowCGBuyer("BuyName") = sprExcel_Sheet1.Cells(intCnt, 1).Text
            rowCGBuyer("BuyPAN") = sprExcel_Sheet1.Cells(intCnt, 2).Text
            rowCGBuyer("BuyAadhar") = sprExcel_Sheet1.Cells(intCnt, 3).Text
            rowCGBuyer("BuyPer") = Val(sprExcel_Sheet1.Cells(intCnt, 4).Value)
            rowCGBuyer("BuyAmount") = Val(sprExcel_Sheet1.Cells(intCnt, 5).Value)
            rowCGBuyer("BuyAddress") = sprExcel_Sheet1.Cells(intCnt, 6).Text
            rowCGBuyer("BuyPin") = sprExcel_Sheet1.Cells(intCnt, 7).Text
            rowCGBuyer("Buystate") = Trim(sprExcel_Sheet1.Cells(intCnt, 8).Text)

            rsCGBuyer.Rows.Add(rowCGBuyer)
        Next
        ' Hands the same query and the filled table to Connect.UpdateDataSet.
        Connect.UpdateDataSet(StrSql, rsCGBuyer)

    End Sub
    Private Sub btnBuyer_Click(sender As Object, e As EventArgs) Handles btnBuyer.Click

        grbCGBuyer.Visible = False

        ' Deletes only the current asset's buyers. The stored asset number is intAssetNo + 1, so
        ' intAssetNo 0 maps to AssetNo 1; the inserts below must use the same value.
        StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetNo=" & intAssetNo + 1 & ""
        Connect.RunSql(StrSql)

        ' Both branches run the same parameterised insert and differ only in the provider and
        ' connection.
        If blnIsMySql = False Then

            If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()

            For intCntInv As Int16 = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                ' Skips a row only when its percentage (column 3) is zero and its name (column 0)
                ' is empty. A named row with zero percent is still saved.
                If Val(sprBuyer_Sheet1.Cells(intCntInv, 3).Value) = 0 And Not sprBuyer_Sheet1.Cells(intCntInv, 0).Text <> "" Then Continue For

                StrSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar,Buystate) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar,@Buystate)"


                Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                cmdInsert.Parameters.AddWithValue("AY", strAY)
                cmdInsert.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
                cmdInsert.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(intCntInv, 0).Text)
                cmdInsert.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(intCntInv, 1).Text)
                cmdInsert.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(intCntInv, 2).Text)
                cmdInsert.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(intCntInv, 3).Value))
                cmdInsert.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(intCntInv, 4).Value))
                cmdInsert.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(intCntInv, 5).Text)
                cmdInsert.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(intCntInv, 6).Text)
                cmdInsert.Parameters.AddWithValue("Buystate", sprBuyer_Sheet1.Cells(intCntInv, 7).Text)
                cmdInsert.ExecuteNonQuery()

            Next
        Else
            If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()

            For intCntInv As Int16 = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                If Val(sprBuyer_Sheet1.Cells(intCntInv, 3).Value) = 0 And Not sprBuyer_Sheet1.Cells(intCntInv, 0).Text <> "" Then Continue For

                StrSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar,Buystate) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar,@Buystate)"

                Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                cmdInsert.Parameters.AddWithValue("AY", strAY)
                cmdInsert.Parameters.AddWithValue("AssetNo", intAssetNo + 1)
                cmdInsert.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(intCntInv, 0).Text)
                cmdInsert.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(intCntInv, 1).Text)
                cmdInsert.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(intCntInv, 2).Text)
                cmdInsert.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(intCntInv, 3).Value))
                cmdInsert.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(intCntInv, 4).Value))
                cmdInsert.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(intCntInv, 5).Text)
                cmdInsert.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(intCntInv, 6).Text)
                cmdInsert.Parameters.AddWithValue("Buystate", sprBuyer_Sheet1.Cells(intCntInv, 7).Text)
                cmdInsert.ExecuteNonQuery()

            Next
        End If
    End Sub


    Private Sub picExportExcel_Click(sender As Object, e As EventArgs) Handles picExportExcel.Click

        ' Any error jumps to L1, which logs and reports it, then resumes at L0 to leave the
        ' handler.
        On Error GoTo L1
        Dim sfile As New System.Windows.Forms.SaveFileDialog

        sfile.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' Index 2 preselects the "All files" filter.
        sfile.FilterIndex = 2
        sfile.RestoreDirectory = True

        sfile.FileName = "Capital Gains AY-" & strAY.ToString
        If sfile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' ".xls" is always added to the name the dialog returns. For example, the default name
            ' becomes "Capital Gains AY-" plus strAY plus ".xls".
            sprCapitalGain.SaveExcel(sfile.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully.")
        End If

L0:
        Exit Sub
L1:
        ClsError.LogError("frmCapitalGains - picExportExcel_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        frmCapitalISIN.Show()
        frmCapitalISIN.BringToFront()
    End Sub

    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click
        ' blnMaxi tracks the state between clicks, so each click switches between stretched and
        ' normal height.
        If blnMaxi = False Then
            sprCapitalGain.Height = pnlmain.Height - 100
            sprCapitalGain.BringToFront()
            blnMaxi = True
        Else
            ' 366 is the grid's normal height, restored when the form is collapsed.
            sprCapitalGain.Height = 366
            blnMaxi = False
        End If

    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For intDefault As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            ' Only rows with one of these three asset descriptions in column 0 and an empty ISIN
            ' column (3) receive the marker. Values already filled in are kept.
            If (sprCapitalGain_Sheet1.Cells(intDefault, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(intDefault, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(intDefault, 0).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(intDefault, 3).Text = "" Then
                sprCapitalGain_Sheet1.Cells(intDefault, 3).Text = "INNOTREQUIRD"
            End If
        Next
        ShowMessage("Default ISIN filled Successfully...")
    End Sub
End Class
