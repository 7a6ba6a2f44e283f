Imports Xunit
Imports DorraRex

Public Class BalanceSheetTests

    <Fact>
    Public Sub IndividualBalanceSheetIsSaved()
        Assessee.Open("Individual")
        Dim frm As New frmBalanceSheet_PL
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        frm.sprBalSheetInd_Sheet1.Cells(1, 6).Text = "50000"
        frm.sprBalSheetInd_Sheet1.Cells(3, 6).Text = "1500"
        Assessee.Click(frm.btnSaveBS)
        Assert.Equal(50000.0, CDbl(Assessee.Scalar("select PropritorCapital from FinBSIndOrHUF where AssesseeNo=1 and FY='2024-25'")))
        Assert.Equal(1500.0, CDbl(Assessee.Scalar("select RevaluationReserve from FinBSIndOrHUF where AssesseeNo=1 and FY='2024-25'")))
        frm.Close()
    End Sub

End Class
