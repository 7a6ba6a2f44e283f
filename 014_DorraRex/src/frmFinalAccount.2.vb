' Loads the final-account form, filling three account-name combo boxes with the distinct names in
' FinAccountNames from either SQL Server or MySQL, chosen by blnIsMySql, and setting the
' financial-year boxes to strFY. DefaultSetting runs first during the load, adding the year lists
' and resetting the shared detail-row state. The Word button copies a report template to a working
' document, opens it in Word through the shared ITRDoc, and calls PreviewFinalAccount before
' saving and showing it.
Imports System.Data.SqlClient
Imports System.IO
Imports FarPoint.Win.Spread
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmFinalAccount
    Inherits System.Windows.Forms.Form

    Private Sub frmFinalAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtFinalName.Text = dtAssessee.Rows(0)("AssesseeName").ToString
        Panel1.Height = 40
        ' DefaultSetting adds the year lists to both year combos, so it runs before their text is
        ' set to strFY.
        Call DefaultSetting()
        cboFY.Text = strFY
        cboFYAcc2.Text = strFY
        lblFYAcc2.Text = cboFYAcc2.Text
        StrSql = "Select distinct AccountName FROM FinAccountNames"
        ' Both branches run the same query and fill the same three combos; only the client library
        ' and connection differ.
        If blnIsMySql = False Then
            OpenConnection()
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            fpcboAccount1.Items.Clear()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            If reader.HasRows = True Then
                While reader.Read
                    fpcboAccount1.Items.Add(reader("AccountName").ToString)
                    fpcboAccountList1.Items.Add(reader("AccountName").ToString)
                    fpcboAccount2.Items.Add(reader("AccountName").ToString)
                End While
            End If
            reader.Close()
        Else
            OpenConnection()
            Dim cmdMysql As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            fpcboAccount1.Items.Clear()
            Dim readerMysql As MySql.Data.MySqlClient.MySqlDataReader = cmdMysql.ExecuteReader
            If readerMysql.HasRows = True Then
                While readerMysql.Read
                    fpcboAccount1.Items.Add(readerMysql("AccountName").ToString)
                    fpcboAccountList1.Items.Add(readerMysql("AccountName").ToString)
                    fpcboAccount2.Items.Add(readerMysql("AccountName").ToString)
                End While

            End If
            readerMysql.Close()
        End If
        ' Makes sprAccount1 and its first sheet the default targets of the shared activeSpread and
        ' sprActiveSheet.
        activeSpread = sprAccount1
        sprActiveSheet = sprAccount1_Sheet1
        ' Blank text leaves no account selected even though the lists are now filled.
        fpcboAccount1.Text = ""
        fpcboAccountList1.Text = ""
        fpcboAccount2.Text = ""

    End Sub

    Private Sub DefaultSetting()
        TextBackColor(Panel1)
        TextBackColor(Panel2)

        cboFYAcc2.Items.AddRange(strFYList)
        cboFY.Items.AddRange(strFYList)

        ' A zero row number and an empty account type reset the shared detail-row state before any
        ' account is edited.
        intDetailRowNo = 0
        strDetailsAcType = ""
        btnFSave.BackgroundImage = btnViolet.BackgroundImage
        btnParticulars2.BackgroundImage = btnViolet.BackgroundImage
        btnSaveAcc3.BackgroundImage = btnViolet.BackgroundImage
        btnAccount1.BackgroundImage = btnViolet.BackgroundImage
        btnAccount2.BackgroundImage = btnViolet.BackgroundImage
        btnSaveAcc2.BackgroundImage = btnViolet.BackgroundImage
        btnFinancialAccount.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub picFinWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFinWord.Click
        Me.Cursor = Cursors.WaitCursor
        Dim strDocPath As Object
        Dim strActPath As Object
        strDocPath = Application.StartupPath & "\Report\FinalAcc"
        strActPath = Application.StartupPath & "\ITRWord\FinalAcc.docx"
        ' File.Copy without an overwrite flag throws if the target exists, so any earlier working
        ' copy is deleted first.
        If File.Exists(strActPath) Then
            File.Delete(strActPath)
        End If
        File.Copy(strDocPath, strActPath)
        Dim myWord As New Word.Application()
        ITRDoc = myWord.Documents.Open(strActPath, ReadOnly:=False, Visible:=True)
        ITRDoc.Activate()
        ' Sets Find to search forward with no formatting and wrap past the end, so a later Find on
        ' this selection covers the whole document.
        With myWord.ActiveWindow.Selection.Find
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            .Wrap = Word.WdFindWrap.wdFindContinue
        End With

        ' PreviewFinalAccount runs while ITRDoc is open and active; the document is saved only
        ' after it returns.
        PreviewFinalAccount()
        ITRDoc.Save()
        With ITRDoc.ActiveWindow.Selection
            ' Moves the selection to the first section so Word opens at the top of the document.
            .GoTo(What:=Word.WdGoToItem.wdGoToSection, Which:=Word.WdGoToDirection.wdGoToFirst)
        End With
        myWord.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        myWord.Activate()
        myWord.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        myWord.Activate()

        Me.Cursor = Cursors.Default
    End Sub
End Class
