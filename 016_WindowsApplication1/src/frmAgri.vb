' Shows and saves the agricultural land rows of one assessee for one assessment year in a
' five-column spreadsheet grid. On load, the saved rows are read in RowNo order into the grid. On
' save, every stored row for that assessee and year is deleted, one row is inserted per grid row
' up to NonEmptyRowCount, and the form closes. Each database handler branches on blnIsMySql to use
' either the SQL Server connection cnTPIT or the MySQL connection cnTPITMysql with identical SQL
' text. The context-menu row commands act on activeSpread, which the mouse-down handler sets.
Imports System.Data.SqlClient
Imports MySql
Imports MySql.Data.MySqlClient
Public Class frmAgri

	''' <summary>
	''' Saving replaces rather than updates, so rows removed from the grid also vanish from the
	''' table, and an empty grid leaves no stored rows.
	''' </summary>
	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		If blnIsMySql = False Then
			StrSql = "Delete from AgriIncDtls where AssesseeNo=@AssesseeNo and AY=@AY"
			If cnTPIT.State = ConnectionState.Open Then
			Else
				cnTPIT.Open()
			End If
			Dim delCmd = New SqlCommand(StrSql, cnTPIT)
			delCmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
			delCmd.Parameters.AddWithValue("AY", strAY)
			delCmd.ExecuteNonQuery()

			' RowNo is the loop index, so saving three rows stores RowNo 0, 1 and 2; the load
			' query's ORDER BY RowNo restores that order. Grid columns 0 to 4 map to district, pin
			' code, land measurement, owned flag and irrigated flag.
			For i As Int16 = 0 To sprAgri_Sheet1.NonEmptyRowCount - 1
				StrSql = "Insert into AgriIncDtls (AssesseeNo,AY,NameOfDistrict,PinCode,MeasurementOfLand,AgriLandOwnedFlag,AgriLandIrrigatedFlag,RowNo) values(@AssesseeNo,@AY,@NameOfDistrict,@PinCode,@MeasurementOfLand,@AgriLandOwnedFlag,@AgriLandIrrigatedFlag,@RowNo)"
				If cnTPIT.State = ConnectionState.Open Then
				Else
					cnTPIT.Open()
				End If
				Dim cmd = New SqlCommand(StrSql, cnTPIT)
				cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
				cmd.Parameters.AddWithValue("AY", strAY)
				cmd.Parameters.AddWithValue("NameOfDistrict", sprAgri_Sheet1.Cells(i, 0).Text)
				cmd.Parameters.AddWithValue("PinCode", sprAgri_Sheet1.Cells(i, 1).Text)
				cmd.Parameters.AddWithValue("MeasurementOfLand", sprAgri_Sheet1.Cells(i, 2).Text)
				cmd.Parameters.AddWithValue("AgriLandOwnedFlag", sprAgri_Sheet1.Cells(i, 3).Text)
				cmd.Parameters.AddWithValue("AgriLandIrrigatedFlag", sprAgri_Sheet1.Cells(i, 4).Text)
				cmd.Parameters.AddWithValue("RowNo", i.ToString)
				cmd.ExecuteNonQuery()
			Next
			' The form closes only after every insert has run; an exception from any command
			' leaves it open.
			Me.Close()
		Else

			StrSql = "Delete from AgriIncDtls where AssesseeNo=@AssesseeNo and AY=@AY"
			If cnTPITMysql.State = ConnectionState.Open Then
			Else
				cnTPITMysql.Open()
			End If
			Dim delCmd = New MySqlCommand(StrSql, cnTPITMysql)
			delCmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
			delCmd.Parameters.AddWithValue("AY", strAY)
			delCmd.ExecuteNonQuery()

			' Same column mapping and RowNo numbering as the SQL Server branch, so either database
			' restores rows in grid order.
			For i As Int16 = 0 To sprAgri_Sheet1.NonEmptyRowCount - 1
				StrSql = "Insert into AgriIncDtls (AssesseeNo,AY,NameOfDistrict,PinCode,MeasurementOfLand,AgriLandOwnedFlag,AgriLandIrrigatedFlag,RowNo) values(@AssesseeNo,@AY,@NameOfDistrict,@PinCode,@MeasurementOfLand,@AgriLandOwnedFlag,@AgriLandIrrigatedFlag,@RowNo)"
				If cnTPITMysql.State = ConnectionState.Open Then
				Else
					cnTPITMysql.Open()
				End If
				Dim cmd = New MySqlCommand(StrSql, cnTPITMysql)
				cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
				cmd.Parameters.AddWithValue("AY", strAY)
				cmd.Parameters.AddWithValue("NameOfDistrict", sprAgri_Sheet1.Cells(i, 0).Text)
				cmd.Parameters.AddWithValue("PinCode", sprAgri_Sheet1.Cells(i, 1).Text)
				cmd.Parameters.AddWithValue("MeasurementOfLand", sprAgri_Sheet1.Cells(i, 2).Text)
				cmd.Parameters.AddWithValue("AgriLandOwnedFlag", sprAgri_Sheet1.Cells(i, 3).Text)
				cmd.Parameters.AddWithValue("AgriLandIrrigatedFlag", sprAgri_Sheet1.Cells(i, 4).Text)
				cmd.Parameters.AddWithValue("RowNo", i.ToString)
				cmd.ExecuteNonQuery()
			Next
			Me.Close()
		End If
	End Sub

	Private Sub frmAgri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		Me.Text = "TaxPro IT - Agricultural Income Details - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
		TextBackColor(grbAgriculture)
		' Both providers run this one statement with the same @-prefixed parameter names.
		StrSql = "select * from AgriIncDtls where AssesseeNo=@AssesseeNo and AY=@AY" & " order by RowNo"
		If blnIsMySql = False Then

			If cnTPIT.State = ConnectionState.Open Then
			Else
				cnTPIT.Open()
			End If

			Dim cmd = New SqlCommand(StrSql, cnTPIT)
			cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
			cmd.Parameters.AddWithValue("AY", strAY)
			' The reader is closed further down so the shared connection can run later commands.
			Dim rs As SqlDataReader = cmd.ExecuteReader
			If rs.HasRows Then
				Dim i As Int16 = 0
				Do While rs.Read
					' The grid grows whenever the next record would land on or past its last row,
					' keeping one blank row below the data. For example, with RowCount 3 and three
					' records, i = 2 meets 2 >= 2, so RowCount becomes 4 and row 3 stays empty for
					' typing.
					If i >= sprAgri_Sheet1.RowCount - 1 Then
						sprAgri_Sheet1.RowCount += 1
					End If
					sprAgri_Sheet1.Cells(i, 0).Text = rs("NameOfDistrict").ToString
					sprAgri_Sheet1.Cells(i, 1).Text = rs("PinCode").ToString
					sprAgri_Sheet1.Cells(i, 2).Text = rs("MeasurementOfLand").ToString
					sprAgri_Sheet1.Cells(i, 3).Text = rs("AgriLandOwnedFlag").ToString
					sprAgri_Sheet1.Cells(i, 4).Text = rs("AgriLandIrrigatedFlag").ToString
					i += 1
				Loop
			End If
			rs.Close()

		Else
			If cnTPITMysql.State = ConnectionState.Open Then
			Else
				cnTPITMysql.Open()
			End If

			Dim cmd = New MySqlCommand(StrSql, cnTPITMysql)
			cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
			cmd.Parameters.AddWithValue("AY", strAY)
			Dim rs As MySqlDataReader = cmd.ExecuteReader
			If rs.HasRows Then
				Dim i As Int16 = 0
				Do While rs.Read
					' Same growth rule as the SQL Server branch.
					If i >= sprAgri_Sheet1.RowCount - 1 Then
						sprAgri_Sheet1.RowCount += 1
					End If
					sprAgri_Sheet1.Cells(i, 0).Text = rs("NameOfDistrict").ToString
					sprAgri_Sheet1.Cells(i, 1).Text = rs("PinCode").ToString
					sprAgri_Sheet1.Cells(i, 2).Text = rs("MeasurementOfLand").ToString
					sprAgri_Sheet1.Cells(i, 3).Text = rs("AgriLandOwnedFlag").ToString
					sprAgri_Sheet1.Cells(i, 4).Text = rs("AgriLandIrrigatedFlag").ToString
					i += 1
				Loop
			End If
			rs.Close()
		End If
	End Sub

	''' <summary>
	''' When the user advances past the end of the grid, a row is appended so entry can continue.
	''' </summary>
	Private Sub sprAgri_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAgri.Advance
		If e.AdvanceNext Then
			sprAgri_Sheet1.RowCount += 1
		End If
	End Sub

	Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
		DeleteRows(activeSpread)
	End Sub

	Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
		InsertRows(activeSpread)
	End Sub

	''' <summary>
	''' Records which grid was last clicked, so the insert and delete menu items act on it.
	''' </summary>
	Private Sub sprAgri_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAgri.MouseDown
		activeSpread = sprAgri
	End Sub

End Class
