' Copies the displayed text of cells from three grid sheets into named text fields of the report
' held in ReportToPreview, one SetCrText call per field. PreviewScheduleDEP and PreviewScheduleDCG
' use fixed row-to-field mappings on column index 2 of their sheets. PreviewScheduleESR loops over
' a sheet and builds each field name from the cell's position.
Option Strict Off
Option Explicit On

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub PreviewScheduleDEP()
        Dim C As Integer
        ' Every field in this method reads column index 2. Rows 1–8 and 10–17 are copied, and row
        ' 9 is not read.
        C = 2

        SetCrText(ReportToPreview, "txtPlantMachinery15Percent", sprDEP_Sheet1.Cells(1, C).Text)
        SetCrText(ReportToPreview, "txtPlantMachinery30Percent", sprDEP_Sheet1.Cells(2, C).Text)
        SetCrText(ReportToPreview, "txtPlantMachinery40Percent", sprDEP_Sheet1.Cells(3, C).Text)
        SetCrText(ReportToPreview, "txtPlantMachinery50Percent", sprDEP_Sheet1.Cells(4, C).Text)
        SetCrText(ReportToPreview, "txtPlantMachinery60Percent", sprDEP_Sheet1.Cells(5, C).Text)
        SetCrText(ReportToPreview, "txtPlantMachinery80Percent", sprDEP_Sheet1.Cells(6, C).Text)
        SetCrText(ReportToPreview, "txtPlantMachinery100Percent", sprDEP_Sheet1.Cells(7, C).Text)
        SetCrText(ReportToPreview, "txtTotalDeprOnPlantMachinery", sprDEP_Sheet1.Cells(8, C).Text)

        SetCrText(ReportToPreview, "txtBuilding5Percent", sprDEP_Sheet1.Cells(10, C).Text)
        SetCrText(ReportToPreview, "txtBuilding10Percent", sprDEP_Sheet1.Cells(11, C).Text)
        SetCrText(ReportToPreview, "txtBuilding100Percent", sprDEP_Sheet1.Cells(12, C).Text)
        SetCrText(ReportToPreview, "txtTotalDeprBuilding", sprDEP_Sheet1.Cells(13, C).Text)

        SetCrText(ReportToPreview, "txtFurnitureFitting", sprDEP_Sheet1.Cells(14, C).Text)
        SetCrText(ReportToPreview, "txtIntangibleAssets", sprDEP_Sheet1.Cells(15, C).Text)
        SetCrText(ReportToPreview, "txtShips", sprDEP_Sheet1.Cells(16, C).Text)
        SetCrText(ReportToPreview, "txtDEP_TotalDepreciation", sprDEP_Sheet1.Cells(17, C).Text)

    End Sub

    Private Sub PreviewScheduleDCG()
        Dim C As Integer
        ' Same layout as PreviewScheduleDEP: column index 2, rows 1–8 and 10–17, with row 9
        ' skipped. Only the sheet and the field names differ.
        C = 2

        SetCrText(ReportToPreview, "txtDCGPlantMachinery15Perct", sprDCG_Sheet1.Cells(1, C).Text)
        SetCrText(ReportToPreview, "txtDCGPlantMachinery30Perct", sprDCG_Sheet1.Cells(2, C).Text)
        SetCrText(ReportToPreview, "txtDCGPlantMachinery40Perct", sprDCG_Sheet1.Cells(3, C).Text)
        SetCrText(ReportToPreview, "txtDCGPlantMachinery50Perct", sprDCG_Sheet1.Cells(4, C).Text)
        SetCrText(ReportToPreview, "txtDCGPlantMachinery60Perct", sprDCG_Sheet1.Cells(5, C).Text)
        SetCrText(ReportToPreview, "txtDCGPlantMachinery80Perct", sprDCG_Sheet1.Cells(6, C).Text)
        SetCrText(ReportToPreview, "txtDCGPlantMachinery100Perct", sprDCG_Sheet1.Cells(7, C).Text)
        SetCrText(ReportToPreview, "txtDCGTotalDeprOnPlantMachinery", sprDCG_Sheet1.Cells(8, C).Text)

        SetCrText(ReportToPreview, "txtDCGBuilding5Perct", sprDCG_Sheet1.Cells(10, C).Text)
        SetCrText(ReportToPreview, "txtDCGBuilding10Perct", sprDCG_Sheet1.Cells(11, C).Text)
        SetCrText(ReportToPreview, "txtDCGBuilding100Perct", sprDCG_Sheet1.Cells(12, C).Text)
        SetCrText(ReportToPreview, "txtDCGTotalDeprBuilding", sprDCG_Sheet1.Cells(13, C).Text)

        SetCrText(ReportToPreview, "txtDCGFurnitureFitting", sprDCG_Sheet1.Cells(14, C).Text)
        SetCrText(ReportToPreview, "txtDCGIntangibleAssets", sprDCG_Sheet1.Cells(15, C).Text)
        SetCrText(ReportToPreview, "txtDCGShips", sprDCG_Sheet1.Cells(16, C).Text)
        SetCrText(ReportToPreview, "txtDCGTotalDepreciation", sprDCG_Sheet1.Cells(17, C).Text)

    End Sub


    Private Sub PreviewScheduleESR()

        Dim iRow As Integer
        Dim iCol As Short

        ' The bounds come from the sheet's non-empty counts, so an empty sheet sets no fields.
        ' Column 0 is never copied, because iCol starts at 1.
        For iRow = 0 To sprDeduction35_Sheet1.NonEmptyRowCount - 1
            For iCol = 1 To sprDeduction35_Sheet1.NonEmptyColumnCount - 1
                ' Because + binds tighter than &, each index is incremented as a number before it
                ' is joined to the name. For example, row 0, column 1 gives "txtESR" & 1 & 2,
                ' which is "txtESR12".
                SetCrText(ReportToPreview, ("txtESR" & iRow + 1 & iCol + 1), sprDeduction35_Sheet1.Cells(iRow, iCol).Text)
            Next
        Next

    End Sub

End Class
