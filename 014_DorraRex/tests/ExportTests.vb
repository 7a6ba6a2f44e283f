' Checks a firm's 2019-format P&L: figures typed in the trading sheet are totalled and carried to
' the firm P&L sheet, then saved to FinPLFirm.
Imports Xunit
Imports DorraRex

''' <summary>The P&L of 2019 for a firm.</summary>
Public Class ExportTests

    <Fact>
    Public Sub FirmProfitAndLossOf2019FormatIsTotalledAndSaved()
        Assessee.Open("Firm")
        Global.DorraRex.DorraRex.intPANStatusType = 2
        Dim frm As New frmPL_2019
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        frm.spr_Trading_Ind_Sheet1.Cells(2, 6).Value = 600000
        frm.spr_Trading_Ind_Sheet1.Cells(21, 6).Value = 400000
        ' The change handler is called directly, with no sender or arguments, so the totals are
        ' worked out before they are asserted.
        frm.spr_Trading_Ind_Change(Nothing, Nothing)
        ' 600000 sales less 400000 purchases = 200000, in row 41 and carried to row 0 of
        ' sprPLFirm.
        Assert.Equal(200000.0, CDbl(frm.spr_Trading_Ind_Sheet1.Cells(41, 6).Value))
        Assert.Equal(200000.0, CDbl(frm.sprPLFirm_Sheet1.Cells(0, 6).Value))
        Assessee.Click(frm.btnSavePL)
        Assert.Equal(600000.0, CDbl(Assessee.Scalar("select SaleOfGoods from FinPLFirm where AssesseeNo=1 and FY='2024-25'")))
        Assert.Equal(400000.0, CDbl(Assessee.Scalar("select Purchases from FinPLFirm where AssesseeNo=1 and FY='2024-25'")))
        frm.Close()
    End Sub

End Class
