' Seeds rows straight into the database, opens the list screens as plain windows and checks what
' they show or save. It also merges two Word templates and reads the result with the Open XML SDK.
' Insert opens its own connection from the string that Assessee.Open set.
Imports Xunit
Imports DorraRex
Imports MySql.Data.MySqlClient
Imports DocumentFormat.OpenXml.Packaging

''' <summary>The filed returns and acknowledgements, the list of uploaded forms and the merge of two Word reports.</summary>
Public Class ReturnListTests

    Private Shared Sub Insert(sql As String)
        Using cn As New MySqlConnection(Global.DorraRex.DorraRex.strSqlConnection)
            cn.Open()
            Call New MySqlCommand(sql, cn).ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub AcknowledgementEnteredInTheListIsSaved()
        Assessee.Open("Firm")
        ' A pending 3CB return with an empty AckNo, the row the screen must list first.
        Insert("INSERT INTO AuditReturnFile (AssesseeNo, AY, AssesseeName, AssesseePAN, FiledBy, FiledOn, FormName, AckNo, Status) VALUES (1, '2025-26', 'Test Assessee', 'ABCPT1234K', 'CA R Shah', '30/09/2025', '3CB', '', 'Pending')")
        Dim frm As New frmReturnDetails
        frm.Show()
        ' Column 5 of the list shows FormName; columns 6 and 7 take the acknowledgement number and
        ' status.
        Assert.Equal("3CB", frm.sprReturnDetails_Sheet1.Cells(0, 5).Text)
        frm.sprReturnDetails_Sheet1.Cells(0, 6).Text = "123456789012345"
        frm.sprReturnDetails_Sheet1.Cells(0, 7).Text = "Filed"
        Assessee.Click(frm.btnSave)
        frm.Close()
        ' The row is saved under the assessee number of the program's command line (the test host's here).
        Assert.Equal("123456789012345", Assessee.Scalar("select AckNo from AuditReturnFile where FormName='3CB'").ToString())
    End Sub

    <Fact>
    Public Sub UploadedFormsOfTheAuditorAreListed()
        Assessee.Open("Firm")
        ' One auditor in Master, with its user ID in col13, and two uploads, of which only the
        ' first has that user ID.
        Insert("INSERT INTO Master (Description, col13, col17) VALUES ('Auditor', 'ARCA123456', 'CA R Shah'); INSERT INTO AuditUploadedReturn (AssesseeName, UserID, AY, FormName, SubmittedOn, ApproveStatus) VALUES ('Test Assessee', 'ARCA123456', '2025-26', 'Form 10B', '01/10/2025', 'Pending'), ('Other', 'ARCA999999', '2025-26', 'Form 29C', '02/10/2025', 'Accepted')")
        Dim frm As New frmUploadedReturnLIst
        frm.Show()
        Assert.Equal("ARCA123456", frm.txtUserID.Text)
        Assert.Equal("Form 10B", frm.sprReturnDetails_Sheet1.Cells(0, 1).Text)
        ' The other user's upload is left out, so row 1 stays empty.
        Assert.Equal("", frm.sprReturnDetails_Sheet1.Cells(1, 1).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub TwoWordReportsAreMergedIntoOne()
        Assessee.Open("Firm")
        Dim folder As String = Path.Combine(Global.DorraRex.DorraRex.strSharedFolderPath, "TaxProAuditReport")
        Dim first As String = Path.Combine(folder, "first.docx"), second As String = Path.Combine(folder, "second.docx")
        ' The Report templates have no extension and are copied in as .docx files for the merge to
        ' open.
        File.Copy(Path.Combine(AppContext.BaseDirectory, "Report", "Form29C"), first)
        File.Copy(Path.Combine(AppContext.BaseDirectory, "Report", "Form6B"), second)
        Dim frm As New frmMerge
        frm.Show()
        frm.txtFirstFile.Text = first
        frm.txtSecondFile.Text = second
        Assessee.Click(frm.btnMerge)
        frm.Close()
        ' The merge writes Merge_ followed by the first file's name, in the first file's folder.
        Using d = WordprocessingDocument.Open(Path.Combine(folder, "Merge_first.docx"), False)
            Dim text As String = d.MainDocumentPart.Document.Body.InnerText
            Assert.Contains("Form No. 29C", text)
            Assert.Contains("Form No. 6B", text)
        End Using
    End Sub

End Class
