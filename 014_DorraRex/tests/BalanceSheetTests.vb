' Fills the balance sheet, P&L and depreciation grids cell by cell, then raises the save button.
' Each test reads back one column per value with Assessee.Scalar for assessee 1 and FY 2024-25.
' Grid cells are zero-based, so each test fixes which row and column feed which table column. The
' last test instead imports an Excel workbook and checks the grid.
Imports Xunit
Imports DorraRex

Public Class BalanceSheetTests

    <Fact>
    Public Sub IndividualBalanceSheetIsSaved()
        Assessee.Open("Individual")
        Dim frm As New frmBalanceSheet_PL
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' Row 1, column 6 feeds PropritorCapital and row 3, column 6 feeds RevaluationReserve, as
        ' the asserts below show.
        frm.sprBalSheetInd_Sheet1.Cells(1, 6).Text = "50000"
        frm.sprBalSheetInd_Sheet1.Cells(3, 6).Text = "1500"
        Assessee.Click(frm.btnSaveBS)
        ' CDbl reads the stored number whatever numeric type the column returns.
        Assert.Equal(50000.0, CDbl(Assessee.Scalar("select PropritorCapital from FinBSIndOrHUF where AssesseeNo=1 and FY='2024-25'")))
        Assert.Equal(1500.0, CDbl(Assessee.Scalar("select RevaluationReserve from FinBSIndOrHUF where AssesseeNo=1 and FY='2024-25'")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FirmBalanceSheetIsSaved()
        Assessee.Open("Firm")
        Dim frm As New frmBalanceSheet_PL
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' For a firm the grid is sprBSFirm: row 2 feeds PartenerCapital and row 15 feeds
        ' SecBankLoan.
        frm.sprBSFirm_Sheet1.Cells(2, 6).Text = "300000"
        frm.sprBSFirm_Sheet1.Cells(15, 6).Text = "75000"
        Assessee.Click(frm.btnSaveBS)
        Assert.Equal(300000.0, CDbl(Assessee.Scalar("select PartenerCapital from FinBSFirm where AssesseeNo=1 and FY='2024-25'")))
        Assert.Equal(75000.0, CDbl(Assessee.Scalar("select SecBankLoan from FinBSFirm where AssesseeNo=1 and FY='2024-25'")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub CompanyProfitAndLossOf2019FormatIsSaved()
        ' Needs the columns that SavePLCompany writes (GST, AnyOtherApp, FNOTurnover) in the main program's schema.
        Assessee.Open("Private Company")
        ' Set before the form is created and shown; the firm test in ExportTests uses 2 with
        ' status Firm.
        Global.DorraRex.DorraRex.intPANStatusType = 1
        Dim frm As New frmPL_2019
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' Numbers go in through Value rather than Text.
        frm.spr_Trading_Ind_Sheet1.Cells(2, 6).Value = 900000
        frm.spr_Trading_Ind_Sheet1.Cells(3, 6).Value = 100000
        Assessee.Click(frm.btnSavePL)
        Assert.Equal(900000.0, CDbl(Assessee.Scalar("select GrossReceiptSales from FinPLCompany where AssesseeNo=1 and FY='2024-25'")))
        Assert.Equal(100000.0, CDbl(Assessee.Scalar("select GrossReceiptService from FinPLCompany where AssesseeNo=1 and FY='2024-25'")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DepreciationIsWorkedOutAndSaved()
        Assessee.Open("Individual")
        Dim frm As New frmBalanceSheet_PL
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' Row 0 gets a name, a rate of 15 in column 2, an opening balance of 100000 in column 3
        ' and True in column 12.
        frm.sprDepChart_Sheet1.Cells(0, 0).Text = "Plant & Machinery"
        frm.sprDepChart_Sheet1.Cells(0, 2).Value = 15
        frm.sprDepChart_Sheet1.Cells(0, 3).Value = 100000
        frm.sprDepChart_Sheet1.Cells(0, 12).Value = True
        ' Called directly for row 0 so the worked-out columns are filled before the save reads the
        ' grid.
        frm.DepreciationCalculation(0)
        Assessee.Click(frm.btnDepreciationSave)
        Assert.Equal(100000.0, CDbl(Assessee.Scalar("select OpeningBal from FinDepreciationSheet where AssesseeNo=1 and FY='2024-25'")))
        ' 15% of 100000 = 15000, the depreciation for the year.
        Assert.Equal(15000.0, CDbl(Assessee.Scalar("select TotDepreciation from FinDepreciationSheet where AssesseeNo=1 and FY='2024-25'")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub BalanceSheetIsImportedFromExcel()
        Assessee.Open("Individual")
        ' The workbook goes in the shared folder, which Open deletes and recreates each run.
        Dim book As String = Path.Combine(Global.DorraRex.DorraRex.strSharedFolderPath, "bs.xlsx")
        Using wb As New ClosedXML.Excel.XLWorkbook()
            Dim ws = wb.AddWorksheet("Balance Sheet")
            ' ClosedXML counts from 1, so cell (2,7) lands in grid cell (1,6) and (4,7) in (3,6).
            ws.Cell(2, 7).Value = 500000
            ws.Cell(4, 7).Value = 20000
            wb.SaveAs(book)
        End Using
        Dim frm As New frmBalanceSheet_PL
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' ImportBSIndExcel is private, so it is reached by reflection and passed the workbook
        ' path.
        frm.GetType().GetMethod("ImportBSIndExcel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {book})
        Assert.Equal(500000.0, CDbl(frm.sprBalSheetInd_Sheet1.Cells(1, 6).Value))
        ' Row 8 carries the total: 500000 + 20000 = 520000, shown without separators.
        Assert.Equal("520000", frm.sprBalSheetInd_Sheet1.Cells(8, 6).Text)
        frm.Close()
    End Sub

End Class
