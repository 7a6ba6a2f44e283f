' Copies cell text from several grid sheets on the form into named text objects of the Crystal
' report held in ReportToPreview, one SetCrText call per cell. Grid-shaped sheets are copied by
' nested loops that build each object name from the row and column. The depreciation sheets are
' instead mapped row by row to fixed object names. Every call reads the report from
' ReportToPreview and stores it back, so ReportToPreview must already hold the loaded report
' before this runs.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR4
	Inherits System.Windows.Forms.Form

	Private Sub PreviewPage10()
		' With errors resumed, a failing statement (for example a report with no object of a built
		' name) is skipped, and filling continues with the next cell.
		On Error Resume Next
		Dim i, j As Integer
		Dim varMaxRows As Short
		Dim vari As Short
		Dim varj As Short
		Dim rptdocument As ReportDocument
		' The last row index is the non-empty count minus one. An empty sheet gives -1, so the
		' outer loop does not run.
		varMaxRows = CShort(sprDPM_Sheet1.NonEmptyRowCount - 1)

		For vari = 0 To varMaxRows
			' Columns start at 1, so column 0 of the sheet is never copied.
			For varj = 1 To CShort(sprDPM_Sheet1.NonEmptyColumnCount - 1)
				rptdocument = ReportToPreview
				' Addition binds tighter than concatenation, so the row is incremented before
				' joining. Row index 0, column 2 gives "txtDPM12". Row index 9, column 3 gives
				' "txtDPM103".
				SetCrText(rptdocument, "txtDPM" & vari + 1 & varj, sprDPM_Sheet1.Cells(vari, varj).Text)
				ReportToPreview = rptdocument
			Next
		Next
		' Same one-based row, raw column naming as the DPM loop, here for "txtDOA" objects.
		For i = 0 To sprDOA_Sheet1.NonEmptyRowCount - 1
			For j = 1 To sprDOA_Sheet1.NonEmptyColumnCount - 1
				rptdocument = ReportToPreview
				SetCrText(rptdocument, "txtDOA" & i + 1 & j, sprDOA_Sheet1.Cells(i, j).Text)
				ReportToPreview = rptdocument
			Next
		Next
		' Every fixed depreciation field below reads from column index 2 of its sheet.
		j = 2
		rptdocument = ReportToPreview
		' Rows 1 to 8 hold the plant and machinery lines and their total. Row 9 is skipped. Rows
		' 10 to 17 follow, so rows 0 and 9 are never read.
		SetCrText(rptdocument, "txtPlantMachinery15Percent", sprDEP_Sheet1.Cells(1, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtPlantMachinery30Percent", sprDEP_Sheet1.Cells(2, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtPlantMachinery40Percent", sprDEP_Sheet1.Cells(3, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtPlantMachinery50Percent", sprDEP_Sheet1.Cells(4, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtPlantMachinery60Percent", sprDEP_Sheet1.Cells(5, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtPlantMachinery80Percent", sprDEP_Sheet1.Cells(6, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtPlantMachinery100Percent", sprDEP_Sheet1.Cells(7, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtTotalDeprOnPlantMachinery", sprDEP_Sheet1.Cells(8, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtBuilding5Percent", sprDEP_Sheet1.Cells(10, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtBuilding10Percent", sprDEP_Sheet1.Cells(11, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtBuilding100Percent", sprDEP_Sheet1.Cells(12, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtTotalDeprBuilding", sprDEP_Sheet1.Cells(13, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		' Row 14 of this sheet goes to an object named only "Text583". Rows 15 and 16 go to ships
		' and then intangible assets.
		SetCrText(rptdocument, "Text583", sprDEP_Sheet1.Cells(14, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtShips", sprDEP_Sheet1.Cells(15, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtIntangibleAssets", sprDEP_Sheet1.Cells(16, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDEP_TotalDepreciation", sprDEP_Sheet1.Cells(17, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		' The DCG sheet uses the same row numbers as DEP for rows 1 to 13 and row 17. Rows 15 and
		' 16 are swapped against DEP: row 15 goes to intangible assets and row 16 to ships.
		SetCrText(rptdocument, "txtDCGPlantMachinery15Perct", sprDCG_Sheet1.Cells(1, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGPlantMachinery30Perct", sprDCG_Sheet1.Cells(2, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGPlantMachinery40Perct", sprDCG_Sheet1.Cells(3, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGPlantMachinery50Perct", sprDCG_Sheet1.Cells(4, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGPlantMachinery60Perct", sprDCG_Sheet1.Cells(5, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGPlantMachinery80Perct", sprDCG_Sheet1.Cells(6, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGPlantMachinery100Perct", sprDCG_Sheet1.Cells(7, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGTotalDeprOnPlantMachinery", sprDCG_Sheet1.Cells(8, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGBuilding5Perct", sprDCG_Sheet1.Cells(10, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGBuilding10Perct", sprDCG_Sheet1.Cells(11, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGBuilding100Perct", sprDCG_Sheet1.Cells(12, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGTotalDeprBuilding", sprDCG_Sheet1.Cells(13, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGFurnitureFitting", sprDCG_Sheet1.Cells(14, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGIntangibleAssets", sprDCG_Sheet1.Cells(15, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGShips", sprDCG_Sheet1.Cells(16, j).Text)
		ReportToPreview = rptdocument
		rptdocument = ReportToPreview
		SetCrText(rptdocument, "txtDCGTotalDepreciation", sprDCG_Sheet1.Cells(17, j).Text)
		ReportToPreview = rptdocument

		' Unlike the other loops, the name uses the column index plus one. Row index 0, column 1
		' gives "txtESR12", and row index 2, column 3 gives "txtESR34".
		For i = 0 To sprDeduction35_Sheet1.NonEmptyRowCount - 1
			For varj = 1 To CShort(sprDeduction35_Sheet1.NonEmptyColumnCount - 1)
				rptdocument = ReportToPreview
				SetCrText(rptdocument, "txtESR" & (i + 1) & (varj + 1), sprDeduction35_Sheet1.Cells(i, varj).Text)
				ReportToPreview = rptdocument
			Next
		Next
	End Sub
End Class
