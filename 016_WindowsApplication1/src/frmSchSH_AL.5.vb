' Handles three clicks: each link label uses Shell to start explorer, maximized and focused, with
' a fixed web address and without waiting for it, while the previous-year button asks for
' confirmation and passes BriteRexMain.strPrevAY to LoadData only on a Yes answer.
Partial Public Class frmSchSH_AL
    Inherits System.Windows.Forms.Form


    Private Sub lnkExcel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked
        Shell("explorer https://downloads.example/temp/ScheduleSH-AL.rar", AppWinStyle.MaximizedFocus, False)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Shell("explorer https://downloads.example/temp/circular_26_2019.pdf", AppWinStyle.MaximizedFocus, False)
    End Sub

    Private Sub btnPreYearData_Click(sender As Object, e As EventArgs) Handles btnPreYearData.Click
        If BriteRexMain.ShowDialogMSG("Are you sure want to copy data from prevous year?") <> DialogResult.Yes Then Exit Sub
        LoadData(BriteRexMain.strPrevAY)
    End Sub
End Class
