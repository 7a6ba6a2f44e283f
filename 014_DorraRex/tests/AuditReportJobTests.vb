' Drives the audit-report forms the way a user does, then checks what their saves leave behind.
' Each test rebuilds the test database through Assessee.Open with an assessee status and sets
' blnSaveinDB. It then shows a new form as an MDI child, fills a few controls and raises btnSave's
' click. Last, it either opens a second instance to see the draft come back, or checks the saved
' file against its schema. Open deletes and recreates the TaxProAuditReport folder, and the
' assembly runs tests one at a time, so the folder holds only the current test's files.
Imports Xunit
Imports DorraRex
Imports Newtonsoft.Json.Linq

''' <summary>
''' The audit-report forms' jobs past the first save: the draft filled again on load (from the file or the
''' database) and the saved file checked against the schema shipped beside the program.
''' </summary>
Public Class AuditReportJobTests

    ''' <summary>
    ''' Single throws on zero or several matches, so a pattern such as "10B*.json", which would also
    ''' match a 10BB file, is safe only because Open empties the folder and each test saves one
    ''' form.
    ''' </summary>
    Private Shared Function Saved(pattern As String) As String
        Return Directory.GetFiles(Path.Combine(Global.DorraRex.DorraRex.strSharedFolderPath, "TaxProAuditReport"), pattern).Single()
    End Function

    ''' <summary>
    ''' The schema path is taken from the DITSchema folder beside the test binaries; the file counts
    ''' as valid only when the validator's ErrorList comes back empty.
    ''' </summary>
    Private Shared Sub AssertValidJson(schema As String, file As String)
        Dim result = BriteRex.API21.JsonValidator.ValidateITRJson(Path.Combine(AppContext.BaseDirectory, "DITSchema", schema), IO.File.ReadAllText(file))
        Assert.Empty(result.ErrorList)
    End Sub

    <Fact>
    Public Sub Form10BBFillsFromTheDatabaseAndItsDraftOnLoad()
        Assessee.Open("Trust")
        Global.DorraRex.DorraRex.blnSaveinDB = False
        Dim frm As New frm10BB
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' The PAN is not typed: it can only come from the AssesseeInfo row that Open inserted.
        Assert.Equal("ABCPT1234K", frm.txtPAN.Text)
        frm.cboPoint13a.SelectedIndex = 1
        frm.txtPoint13b.Text = "Point 13 details"
        Assessee.Click(frm.btnSave)
        frm.Close()

        ' A new instance, not the closed one, so both values below must be loaded on show: the
        ' name from AssesseeInfo and Point 13's text from the first instance's save.
        Dim again As New frm10BB
        again.MdiParent = Assessee.MainWindow()
        again.Show()
        Assert.Equal("Test Assessee", again.txtName.Text)
        Assert.Equal("Point 13 details", again.txtPoint13b.Text)
        again.Close()
    End Sub

    <Fact>
    Public Sub Form10BFilePassesItsSchema()
        Assessee.Open("Trust")
        Global.DorraRex.DorraRex.blnSaveinDB = False
        Dim frm As New frm10B
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' One choice is made so the saved file has that field filled; the form writes the rest
        ' from the database row.
        frm.cboI.SelectedIndex = 1
        Assessee.Click(frm.btnSave)
        frm.Close()
        AssertValidJson("Form10BNew.json", Saved("10B*.json"))
    End Sub

    <Fact>
    Public Sub Form10BBOfAY2023IsSavedAndPassesItsSchema()
        Assessee.Open("Trust")
        Global.DorraRex.DorraRex.blnSaveinDB = False
        Dim frm As New frm10BBAY2023
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' SelectToken without ".." below means form10bbnewAuditeePan must sit at the JSON root.
        frm.cboform10bnewIorWe.SelectedIndex = 2
        Assessee.Click(frm.btnSave)
        frm.Close()
        Dim file As String = Saved("10BB*.json")
        Assert.Equal("ABCPT1234K", JObject.Parse(IO.File.ReadAllText(file)).SelectToken("form10bbnewAuditeePan").ToString())
        AssertValidJson("FORM10BBNew.json", file)
    End Sub

    <Fact>
    Public Sub Form29CDraftInTheDatabaseFillsTheFormAgain()
        Assessee.Open("Private Company")
        ' With blnSaveinDB True the draft also goes to the database, which the second half relies
        ' on once the file is gone.
        Global.DorraRex.DorraRex.blnSaveinDB = True
        Dim frm As New frm29C
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        frm.cboTaxrate.Text = "15"
        frm.txtAdjustedTotalInc.Text = "100000"
        Assessee.Click(frm.btnSave)
        frm.Close()
        Dim file As String = Saved("29C*.json")
        AssertValidJson("FORM29C.json", file)
        ' Deleting the file leaves the database as the only place the second instance can refill
        ' from.
        IO.File.Delete(file)

        Dim again As New frm29C
        again.MdiParent = Assessee.MainWindow()
        again.Show()
        Assert.Equal("100000", again.txtAdjustedTotalInc.Text)
        ' 15000 is 15% of 100000: the form works it out again from the refilled rate and income,
        ' since neither instance typed it.
        Assert.Equal("15000", again.txtMinAltrnteTax.Text)
        again.Close()
    End Sub

    <Fact>
    Public Sub Form6BXmlPassesItsSchema()
        Assessee.Open("Firm")
        Global.DorraRex.DorraRex.blnSaveinDB = False
        Dim frm As New frm6B
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' Saved with nothing entered, so the XML carries only what the form fills from the
        ' assessee row.
        Assessee.Click(frm.btnSave)
        frm.Close()
        ' XMLValidation sets XmlResolver to Nothing, with which Mono's XmlValidatingReader finds no schema information at
        ' all (the validator program leaves it and reports as it should): the file is checked through XmlReaderSettings.
        Dim errors As New List(Of String)
        Dim settings As New Xml.XmlReaderSettings With {.ValidationType = Xml.ValidationType.Schema}
        settings.Schemas.Add(Nothing, Path.Combine(AppContext.BaseDirectory, "AuditReportSchema", "FORM6B", "Form6B.xsd"))
        ' Collecting messages in the handler keeps the reader going past the first error; without
        ' a handler XmlReader throws at once.
        AddHandler settings.ValidationEventHandler, Sub(s, e) errors.Add(e.Message)
        ' Reading to the end is what validates each node; the loop body stays empty.
        Using reader = Xml.XmlReader.Create(Saved("6B*.xml"), settings)
            While reader.Read()
            End While
        End Using
        Assert.Empty(errors)
    End Sub

End Class
