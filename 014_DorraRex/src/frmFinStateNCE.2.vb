' Sets up a maximized MDI child form with balance sheet and profit and loss spreadsheets, labels
' their year columns from the assessment and financial year strings, then loads their data;
' closing asks whether to save when either change flag is set, while the save button saves at
' once.
Partial Public Class frmFinStateNCE
    Inherits System.Windows.Forms.Form

    Private Sub frmFinStateNCE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMainForm
        Me.WindowState = FormWindowState.Maximized
        TextBackColor(Me)
        TextBackColor(Panel1)
        TextBackColor(sprBalanceSheet)
        TextBackColor(sprPL)
        TextBackColor(TabPage1)
        TextBackColor(TabPage2)

        ' Only the text before the first hyphen is kept, so a year string "X-Y" puts just "X" into
        ' the "31 March" headings.
        Dim strCurrentAY() As String = strAY.Split("-"c)
        Dim strCurrentFY() As String = strFY.Split("-"c)
        Dim strAY1 As String = strCurrentAY(0)
        Dim strFY1 As String = strCurrentFY(0)

        ' In both sheets, row 0 column 3 holds the assessment-year heading and column 4 the
        ' financial-year heading.
        sprBalanceSheet_Sheet1.Cells(0, 3).Text = "31 March " + strAY1.ToString()
        sprBalanceSheet_Sheet1.Cells(0, 4).Text = "31 March " + strFY1.ToString()

        sprPL_Sheet1.Cells(0, 3).Text = "31 March " + strAY1.ToString()
        sprPL_Sheet1.Cells(0, 4).Text = "31 March " + strFY1.ToString()

        ' Reads row 0 of dtAssessee, so that table needs at least one row before the form loads.
        lblName.Text = "Name of the Non-Corporate Entity- " + dtAssessee.Rows(0).Item("AssesseeName").ToString()
        lblFY.Text = "FY-" + strFY.ToString + "   [ AY-" + strAY.ToString + "]"
        LoadData()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Any answer other than Yes skips saving, but the form still closes below.
        If blnChangeBS = True Or blnChangePL = True Then
            If ShowDialogMSG("Do you want to save the changes made to the Balance Sheet / P&L ?") = Windows.Forms.DialogResult.Yes Then
                SaveData()
                Me.Close()
            End If
        End If
        Me.Close()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Saves without asking and leaves the form open.
        SaveData()
    End Sub
End Class
