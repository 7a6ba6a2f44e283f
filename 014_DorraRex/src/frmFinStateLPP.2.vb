' Shows an LLP's balance sheet and profit and loss statement in two grids inside an MDI parent. On
' load, the grid column headers are dated from the assessment and financial year strings, then
' LoadData fills the grids. Saving goes through SaveData, either from the Save button or when
' closing with the change flags set.
Partial Public Class frmFinStateLPP
    Inherits System.Windows.Forms.Form

    Private Sub frmFinStateLPP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMainForm
        Me.WindowState = FormWindowState.Maximized
        TextBackColor(Me)
        TextBackColor(Panel1)
        TextBackColor(sprBalanceSheet)
        TextBackColor(sprPL)
        TextBackColor(TabPage1)
        TextBackColor(TabPage2)

        ' Keeps only the text before the first hyphen of each year string, so the current column
        ' uses the assessment year and the prior column the financial year.
        Dim CYear As String = strAY.Split("-"c)(0)
        Dim PYear As String = strFY.Split("-"c)(0)

        'BS
        sprBalanceSheet_Sheet1.Cells(0, 3).Text = "31 March " + CYear.ToString
        sprBalanceSheet_Sheet1.Cells(0, 4).Text = "31 March " + PYear.ToString
        'Profit & Loss 
        sprPL_Sheet1.Cells(0, 3).Text = "31 March " + CYear.ToString
        sprPL_Sheet1.Cells(0, 4).Text = "31 March " + PYear.ToString
        ' Reads the first row of dtAssessee, so that table needs at least one row here.
        lblName.Text = "Name of the LLP- " + dtAssessee.Rows(0).Item("AssesseeName").ToString
        lblFY.Text = "FY-" + strFY.ToString + "   [ AY-" + CStr(strAY.ToString) + "]"

        LoadData()

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' The form closes whatever the answer; only Yes runs SaveData first.
        If blnChangeBS = True Or blnChangePL = True Then
            If ShowDialogMSG("Do you want to save the changes made to the Balance Sheet / P&L ?") = Windows.Forms.DialogResult.Yes Then
                SaveData()
                Me.Close()
            End If
        End If
        Me.Close()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveData()
    End Sub
End Class
