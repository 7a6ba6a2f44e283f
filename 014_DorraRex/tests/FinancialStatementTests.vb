' Enters figures in the ICAI-format balance sheets, saves them and checks the table column, and
' for the non-corporate entity the value shown again when a new form opens. Row and column indexes
' are zero-based.
Imports Xunit
Imports DorraRex

''' <summary>The statements in ICAI format (non-corporate entity and LLP): entered, saved and filled again on load.</summary>
Public Class FinancialStatementTests

    <Fact>
    Public Sub NonCorporateStatementIsSavedAndFilledAgain()
        Assessee.Open("Firm")
        Dim frm As New frmFinStateNCE
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' Row 3 and row 35 both get 400000; the save stores OwnCapAcc and the new instance shows
        ' row 35 again.
        frm.sprBalanceSheet_Sheet1.Cells(3, 3).Value = 400000
        frm.sprBalanceSheet_Sheet1.Cells(35, 3).Value = 400000
        Assessee.Click(frm.btnSave)
        frm.Close()
        Assert.Equal(400000.0, CDbl(Assessee.Scalar("select OwnCapAcc from FinStatementNCEBS where AssesseeNo=1 and FY='2024-25'")))

        Dim again As New frmFinStateNCE
        again.MdiParent = Assessee.MainWindow()
        again.Show()
        Assert.Equal("400000", again.sprBalanceSheet_Sheet1.Cells(35, 3).Text)
        again.Close()
    End Sub

    <Fact>
    Public Sub LLPStatementIsSaved()
        Assessee.Open("LLP")
        Dim frm As New frmFinStateLPP
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' Row 4, column 3 of the LLP grid is stored as PatCont.
        frm.sprBalanceSheet_Sheet1.Cells(4, 3).Value = 250000
        Assessee.Click(frm.btnSave)
        frm.Close()
        Assert.Equal(250000.0, CDbl(Assessee.Scalar("select PatCont from FinStatementLLPBS where AssesseeNo=1 and FY='2024-25'")))
    End Sub

End Class
