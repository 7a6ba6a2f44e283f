' Loads one assessee's depreciation and section 35 deduction figures into three spreadsheet grids
' on the form. FillDepreciation reads the depreciation sheet for intAssesseeNo and strFY through
' Connect.GetTable. Plant & Machinery rows are added into sprDPM and the other asset blocks into
' sprDOA, with the column picked from the depreciation rate and block name. Section 35 totals for
' strAY are then written into fixed rows of sprDeduction35. Last, it calls the two grids' change
' handlers, so intAssesseeNo, strFY and strAY must be set before it runs.
Imports System.Data
Imports System.Data.OleDb
Partial Public Class frmITR5_19
	Inherits System.Windows.Forms.Form

	Dim i As Integer

	Private Sub FillDepreciation()
		Dim intRow As Integer
		Dim dt As DataTable
		Dim dtrow() As DataRow
		Dim dtcol() As DataRow

		strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
		dt = Connect.GetTable(strsql)
		' Inside the quoted filter value the ampersand is literal text, so only rows whose block
		' is exactly Plant & Machinery are taken.
		dtcol = dt.Select("BlockOfAsset='Plant & Machinery'", "")

		' Grids are reset only when the year has rows; with none, earlier values stay on screen.
		' Column 0 is never reset.
		If dt.Rows.Count > 0 Then
			Dim r As Integer
			Dim c As Integer
			For r = 0 To sprDPM_Sheet1.RowCount - 1
				For c = 1 To sprDPM_Sheet1.ColumnCount - 1
					sprDPM_Sheet1.Cells(r, c).Value = 0
				Next
			Next

			For Each dr As DataRow In dtcol
				' DepRate's text is compared with a number, so the string is converted to a number
				' first. For example "30" or "30.00" both land in column 2, and an unlisted rate
				' such as 60 gives -1 and the row is skipped.
				If dr("DepRate").ToString = 15 Then
					intRow = 1 'Tangible Assets
				ElseIf dr("DepRate").ToString = 30 Then
					intRow = 2 'Computer
				ElseIf dr("DepRate").ToString = 40 Then
					intRow = 3 'Other
				Else
					intRow = -1
				End If

				If Not intRow = -1 Then
					' Each amount is added onto the cell, not assigned, so several rows with the
					' same rate are summed into one column. Rows 1, 4, 7, 13, 15 and 16 are not
					' written here.
					sprDPM_Sheet1.Cells(0, intRow).Value = Val(sprDPM_Sheet1.Cells(0, intRow).Value) + Val(dr("OpeningBal").ToString)

					sprDPM_Sheet1.Cells(2, intRow).Value = Val(sprDPM_Sheet1.Cells(2, intRow).Value) + Val(dr("AddBef30Sep").ToString)
					sprDPM_Sheet1.Cells(3, intRow).Value = Val(sprDPM_Sheet1.Cells(3, intRow).Value) + Val(dr("SaleBef30Sep").ToString)

					sprDPM_Sheet1.Cells(5, intRow).Value = Val(sprDPM_Sheet1.Cells(5, intRow).Value) + Val(dr("AddAft30Sep").ToString)
					sprDPM_Sheet1.Cells(6, intRow).Value = Val(sprDPM_Sheet1.Cells(6, intRow).Value) + Val(dr("SaleAft30Sep").ToString)

					sprDPM_Sheet1.Cells(8, intRow).Value = Val(sprDPM_Sheet1.Cells(8, intRow).Value) + Val(dr("DeprOn30Sep").ToString)
					sprDPM_Sheet1.Cells(9, intRow).Value = Val(sprDPM_Sheet1.Cells(9, intRow).Value) + Val(dr("DeprOn31Mar").ToString)

					sprDPM_Sheet1.Cells(10, intRow).Value = Val(sprDPM_Sheet1.Cells(10, intRow).Value) + Val(dr("DeprOnBefore30Sep").ToString)
					sprDPM_Sheet1.Cells(11, intRow).Value = Val(sprDPM_Sheet1.Cells(11, intRow).Value) + Val(dr("DeprOnAfter30Sep").ToString)
					sprDPM_Sheet1.Cells(12, intRow).Value = Val(sprDPM_Sheet1.Cells(12, intRow).Value) + Val(dr("AdditionalDep180Days").ToString)

					sprDPM_Sheet1.Cells(14, intRow).Value = Val(sprDPM_Sheet1.Cells(14, intRow).Value) + Val(dr("DepDisallow").ToString)
					sprDPM_Sheet1.Cells(17, intRow).Value = Val(sprDPM_Sheet1.Cells(17, intRow).Value) + Val(dr("Expenditure").ToString)
					sprDPM_Sheet1.Cells(18, intRow).Value = Val(sprDPM_Sheet1.Cells(18, intRow).Value) + Val(dr("CapitalGainOrLoss").ToString)
				End If
			Next
		End If

		' This is the complement of the first filter, so every fetched row goes to exactly one of
		' the two grids.
		dtcol = dt.Select("BlockOfAsset NOT IN('Plant & Machinery')", "")
		If dt.Rows.Count > 0 Then
			Dim r As Integer
			Dim c As Integer
			For r = 0 To sprDOA_Sheet1.RowCount - 1
				For c = 1 To sprDOA_Sheet1.ColumnCount - 1
					sprDOA_Sheet1.Cells(r, c).Value = 0
				Next
			Next

			For Each dr As DataRow In dtcol
				' Rate and block name must both match. A Building at 10 goes to column 3, while a
				' Building at 15 matches nothing and is dropped.
				If dr("DepRate").ToString = 0 And dr("BlockOfAsset").ToString = "Land" Then
					intRow = 1 'Land
				ElseIf dr("DepRate").ToString = 5 And dr("BlockOfAsset").ToString = "Building" Then
					intRow = 2 'Building
				ElseIf dr("DepRate").ToString = 10 And dr("BlockOfAsset").ToString = "Building" Then
					intRow = 3 'Building
				ElseIf dr("DepRate").ToString = 40 And dr("BlockOfAsset").ToString = "Building" Then
					intRow = 4 'Building
				ElseIf dr("DepRate").ToString = 10 And dr("BlockOfAsset").ToString = "Furniture & Fittings" Then
					intRow = 5
				ElseIf dr("DepRate").ToString = 25 And dr("BlockOfAsset").ToString = "Intangible Assets" Then
					intRow = 6
				ElseIf dr("DepRate").ToString = 20 And dr("BlockOfAsset").ToString = "Ships" Then
					intRow = 7
				Else
					intRow = -1
				End If
				' Land rows fill only the opening balance cells, rows 0 and 15. None of the
				' addition, sale or depreciation rows are written for them.
				If intRow = 1 Then
					sprDOA_Sheet1.Cells(0, intRow).Value = Val(sprDOA_Sheet1.Cells(0, intRow).Value) + Val(dr("OpeningBal").ToString)
					sprDOA_Sheet1.Cells(15, intRow).Value = Val(sprDOA_Sheet1.Cells(0, intRow).Value) + Val(dr("OpeningBal").ToString)
				ElseIf Not intRow = -1 Then
					sprDOA_Sheet1.Cells(0, intRow).Value = Val(sprDOA_Sheet1.Cells(0, intRow).Value) + Val(dr("OpeningBal").ToString)

					sprDOA_Sheet1.Cells(1, intRow).Value = Val(sprDOA_Sheet1.Cells(1, intRow).Value) + Val(dr("AddBef30Sep").ToString)
					sprDOA_Sheet1.Cells(2, intRow).Value = Val(sprDOA_Sheet1.Cells(2, intRow).Value) + Val(dr("SaleBef30Sep").ToString)

					sprDOA_Sheet1.Cells(4, intRow).Value = Val(sprDOA_Sheet1.Cells(4, intRow).Value) + Val(dr("AddAft30Sep").ToString)
					sprDOA_Sheet1.Cells(5, intRow).Value = Val(sprDOA_Sheet1.Cells(5, intRow).Value) + Val(dr("SaleAft30Sep").ToString)

					sprDOA_Sheet1.Cells(7, intRow).Value = Val(sprDOA_Sheet1.Cells(7, intRow).Value) + Val(dr("DeprOn30Sep").ToString)
					sprDOA_Sheet1.Cells(8, intRow).Value = Val(sprDOA_Sheet1.Cells(8, intRow).Value) + Val(dr("DeprOn31Mar").ToString)

					sprDOA_Sheet1.Cells(10, intRow).Value = Val(sprDOA_Sheet1.Cells(10, intRow).Value) + Val(dr("DepDisallow").ToString)
					sprDOA_Sheet1.Cells(13, intRow).Value = Val(sprDOA_Sheet1.Cells(13, intRow).Value) + Val(dr("Expenditure").ToString)
					sprDOA_Sheet1.Cells(14, intRow).Value = Val(sprDOA_Sheet1.Cells(14, intRow).Value) + Val(dr("CapitalGainOrLoss").ToString)
				End If
			Next
		End If

		Dim SecName As String = ""

		' The database sums the amounts per SectionName, so each distinct name arrives as one row.
		strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable " &
					"FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString &
					" AND AY = '" & strAY & "' group by SectionName "
		' The previous table is replaced, so the depreciation rows are no longer reachable from dt
		' after this point.
		dt = New DataTable
		dt.Clear() 'Mandatory
		dt = Connect.GetTable(strsql)
		If dt.Rows.Count > 0 Then
			For rwCount As Int16 = 0 To dt.Rows.Count - 1
				If dt.Rows(rwCount)("SectionName").ToString <> "" Then
					' Only the text before the first hyphen is kept. For example "35CCC-xyz"
					' becomes "35CCC" and is then matched below.
					SecName = dt.Rows(rwCount)("SectionName").ToString.Split(New Char() {"-"c})(0)
				End If
				' Cells are assigned, not added. Two SectionNames sharing a prefix therefore leave
				' the later row's amounts, and prefixes not listed are ignored.
				Select Case Trim(SecName)
					Case "35(1)(i)"
						sprDeduction35_Sheet1.Cells(0, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(0, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
					Case "35(1)(ii)"
						sprDeduction35_Sheet1.Cells(1, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(1, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
					Case "35(1)(iia)"
						sprDeduction35_Sheet1.Cells(2, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(2, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
					Case "35(1)(iii)"
						sprDeduction35_Sheet1.Cells(3, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(3, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
					Case "35(1)(iv)"
						sprDeduction35_Sheet1.Cells(4, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(4, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
					Case "35(2AA)"
						sprDeduction35_Sheet1.Cells(5, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(5, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
					Case "35(2AB)"
						sprDeduction35_Sheet1.Cells(6, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(6, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
					Case "35CCC"
						sprDeduction35_Sheet1.Cells(7, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(7, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
					Case "35CCD"
						sprDeduction35_Sheet1.Cells(8, 1).Value = Val(dt.Rows(rwCount)("AmtDebited").ToString)
						sprDeduction35_Sheet1.Cells(8, 2).Value = Val(dt.Rows(rwCount)("AmtAllowable").ToString)
				End Select
			Next
		End If
		dt.Dispose()

		' Called with Nothing arguments only after every cell is written, so whatever these
		' handlers derive from the grids uses the totals just loaded.
		sprDPM_Change(Nothing, Nothing)
		sprDOA_Change(Nothing, Nothing)
	End Sub

End Class
