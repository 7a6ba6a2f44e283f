' Shows a saved trial balance in a spreadsheet grid and lets the user fold and unfold its groups
' of rows. Rows whose column 1 reads "P" act as group headers, and the rows below them, up to the
' next "P" row, form that header's group. On load the form styles its buttons and fills the grid
' through LoadTrialBalance. It then calls btnCollapse_Click and builds the navigation tree that
' matches intPANStatusType. Alt+F1 later switches between the expand and collapse handlers
' according to blnMaximised.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works from the sheet's active cell, not from the event arguments. Only column 0 reacts: "+"
    ''' turns to "-" and shows the group's rows, and "-" turns to "+" and hides them. For example,
    ''' with a header at row 2, child rows 3 to 5 and the next "P" at row 6, only rows 3 to 5
    ''' change. The last group runs to the last non-empty row.
    ''' </summary>
    Private Sub sprCompanyList_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTB.CellDoubleClick
        Dim lRowindex, lColIndex As Int16
        lRowindex = sprTB_Sheet1.ActiveRowIndex
        lColIndex = sprTB_Sheet1.ActiveColumnIndex

        If lColIndex = 0 And sprTB_Sheet1.Cells(lRowindex, lColIndex).Text = "+" Then
            sprTB_Sheet1.Cells(lRowindex, lColIndex).Text = "-"
            For i As Int16 = lRowindex + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                If sprTB_Sheet1.Cells(i, 1).Text = "P" Then
                    Exit For
                End If
                sprTB_Sheet1.Rows(i).Visible = True
            Next
        ElseIf lColIndex = 0 And sprTB_Sheet1.Cells(lRowindex, lColIndex).Text = "-" Then
            sprTB_Sheet1.Cells(lRowindex, lColIndex).Text = "+"
            For i As Int16 = lRowindex + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                If sprTB_Sheet1.Cells(i, 1).Text = "P" Then
                    Exit For
                End If
                sprTB_Sheet1.Rows(i).Visible = False
            Next
        End If
    End Sub

    Private Sub frmodbc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' Alt must be the only modifier held; F1 alone, or with other keys, does nothing here.
            If e.Modifiers = Keys.Alt Then
                If blnMaximised = False Then
                    btnExpand_Click(sender, e)
                Else
                    btnCollapse_Click(sender, e)
                End If
            End If
        End If
    End Sub

    Private Sub frmodbc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBackColor(Panel1)
        btnImport.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnShowCompany.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnCancle.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnProfitLoss.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnBalanceSheet.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnSave.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        ' Starts in the not-maximised state, so the first Alt+F1 goes to btnExpand_Click.
        blnMaximised = False

        lblMessage.Text = ""
        Call LoadTrialBalance()
        ' The message appears only if the grid holds any non-empty rows once loading is done.
        If sprTB_Sheet1.NonEmptyRowCount > 0 Then
            lblMessage.Text = "Load From Saved Data"
        End If
        btnCollapse_Click(sender, e)  'Load Left Navigation

        ' Values other than 0, 1 or 2 leave the tree unbuilt.
        Select Case intPANStatusType
            Case Is = 0
                TreeViewItemForIndHuf()
            Case Is = 1
                TreeViewItemForCompany()
            Case Is = 2
                TreeViewItemForFirm()
        End Select
    End Sub

    ''' <summary>
    ''' The year range comes from the first four characters of strFY, so a year beginning "2023"
    ''' gives "01/04/2023 To 31/03/2024". The totals are reset to 0 before the rows are summed.
    ''' </summary>
    Private Sub LoadTrialBalance()

        sprTB_Sheet1.ColumnHeader.Cells(0, 3).Text = dtAssessee.Rows(0)("AssesseeName").ToString
        sprTB_Sheet1.ColumnHeader.Cells(1, 3).Text = "01/04/" & Strings.Left(strFY, 4).ToString & " To 31/03/" & Val(Strings.Left(strFY, 4) + 1).ToString
        Dim dtTrialBal As New DataTable
        txtTotDebit.Text = 0
        txtTotCredit.Text = 0

        ' Single quotes in the year are doubled to keep the SQL literal intact. Ordering by SrNo
        ' keeps each header directly above its group, which the fold logic relies on.
        StrSql = "select * from FinTallyTrialBalance where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "' order by SrNo "
        dtTrialBal = GetTable(StrSql)

        For i As Int16 = 0 To dtTrialBal.Rows.Count - 1
            ' The grid grows one row at a time only when the data outruns the existing rows.
            If i >= sprTB_Sheet1.RowCount Then
                sprTB_Sheet1.RowCount += 1
            End If
            sprTB_Sheet1.Cells(i, FpTB.SrNo).Text = dtTrialBal.Rows(i)("ListMaxi").ToString
            sprTB_Sheet1.Cells(i, FpTB.ParentNode).Text = dtTrialBal.Rows(i)("ParentNode").ToString
            sprTB_Sheet1.Cells(i, FpTB.Particulars).Text = dtTrialBal.Rows(i)("Particulars").ToString
            sprTB_Sheet1.Cells(i, FpTB.Debit).Value = Val(dtTrialBal.Rows(i)("DebitBalance").ToString)
            ' Zero amounts are shown blank rather than as 0.
            If sprTB_Sheet1.Cells(i, FpTB.Debit).Value = 0 Then sprTB_Sheet1.Cells(i, FpTB.Debit).Text = ""
            sprTB_Sheet1.Cells(i, FpTB.Credit).Value = Val(dtTrialBal.Rows(i)("CreditBalance").ToString)
            If sprTB_Sheet1.Cells(i, FpTB.Credit).Value = 0 Then sprTB_Sheet1.Cells(i, FpTB.Credit).Text = ""
            sprTB_Sheet1.Cells(i, FpTB.LinkToITR).Text = dtTrialBal.Rows(i)("LinkToITR").ToString

            ' Only header rows add to the totals, and "Closing Stock" is left out. For example,
            ' headers with debits of 500 and 300 give a total debit of 800.
            If sprTB_Sheet1.Cells(i, FpTB.ParentNode).Text = "P" Then
                sprTB_Sheet1.Rows(i).BackColor = Color.FromArgb(236, 229, 255)
                sprTB_Sheet1.Cells(i, FpTB.ParentNode).Font = New Font("MS Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel, CType(1, Byte))
                sprTB_Sheet1.Cells(i, FpTB.Particulars).Font = New Font("MS Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel, CType(1, Byte))
                sprTB_Sheet1.Cells(i, FpTB.Debit).Font = New Font("MS Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel, CType(1, Byte))
                sprTB_Sheet1.Cells(i, FpTB.Credit).Font = New Font("MS Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel, CType(1, Byte))
                If sprTB_Sheet1.Cells(i, FpTB.Particulars).Text <> "Closing Stock" Then
                    txtTotDebit.Text = Val(txtTotDebit.Text) + Val(sprTB_Sheet1.Cells(i, FpTB.Debit).Value)
                    txtTotCredit.Text = Val(txtTotCredit.Text) + Val(sprTB_Sheet1.Cells(i, FpTB.Credit).Value)
                End If
            Else
                ' Child rows with no ITR link get a yellow cell to flag them.
                If sprTB_Sheet1.Cells(i, FpTB.LinkToITR).Text = "" Then
                    sprTB_Sheet1.Cells(i, FpTB.LinkToITR).BackColor = Color.FromArgb(255, 255, 128)
                End If
            End If
        Next
    End Sub

End Class
