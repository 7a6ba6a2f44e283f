' Saves a final account from its grid and reopens the form to see the rows put back where they
' were typed. The account name must exist in FinAccountNames first, since the account is chosen
' from fpcboAccount1.
Imports Xunit
Imports DorraRex

''' <summary>The final accounts (frmFinalAccount): an account saved row by row and loaded back in place.</summary>
Public Class FinalAccountTests

    Private Shared Function OpenFinalAccount() As frmFinalAccount
        Dim frm As New frmFinalAccount
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub AccountIsSavedAndLoadedBackInItsRows()
        Assessee.Open("Individual")
        ' The only name in the table, so the second instance reaches it at SelectedIndex 0.
        Assessee.Scalar("insert into FinAccountNames (AccountName) values ('Trading Account')")
        Dim frm = OpenFinalAccount()
        frm.fpcboAccount1.Text = "Trading Account"
        frm.sprAccount1_Sheet1.Cells(0, 1).Text = "Opening Stock"
        frm.sprAccount1_Sheet1.Cells(0, 3).Value = 5000
        frm.sprAccount1_Sheet1.Cells(2, 5).Text = "Sales"
        frm.sprAccount1_Sheet1.Cells(2, 7).Value = 8000
        Assessee.Click(frm.btnFSave)
        frm.Close()
        ' Sales was typed in grid row 2 and is stored with SrNo 2, which is how rows go back to
        ' their place.
        Assert.Equal(2L, CLng(Assessee.Scalar("select SrNo from FinAccountSheet where AssesseeNo=1 and FY='2024-25' and RParticulars='Sales'")))

        Dim again = OpenFinalAccount()
        ' Choosing the account is what loads its rows into the grid.
        again.fpcboAccount1.SelectedIndex = 0
        Assert.Equal("Opening Stock", again.sprAccount1_Sheet1.Cells(0, 1).Text)
        Assert.Equal("Sales", again.sprAccount1_Sheet1.Cells(2, 5).Text)
        Assert.Equal(8000.0, CDbl(again.sprAccount1_Sheet1.Cells(2, 7).Value))
        again.Close()
    End Sub

End Class
