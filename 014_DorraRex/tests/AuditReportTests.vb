' Checks the first save of three audit-report forms by opening the file at the exact name each
' form writes and reading single values from it. For 10B it also counts the SaveFiles row that
' blnSaveinDB adds. File names join the form, the PAN ABCPT1234K and the assessment year.
Imports Xunit
Imports DorraRex
Imports Newtonsoft.Json.Linq

Public Class AuditReportTests

    <Fact>
    Public Sub Form10BIsSavedAsJsonAndInTheDatabase()
        Assessee.Open("Trust")
        Global.DorraRex.DorraRex.blnSaveinDB = True
        Dim frm As New frm10B
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        ' Index 2 is the choice that the asserts below tie to the salutations "We" and "our".
        frm.cboI.SelectedIndex = 2
        frm.txtAnn1.Text = "1200"
        Assessee.Click(frm.btnSave)
        ' The name joins "10B", the PAN, the year shown in cboYearEndedAY and "-1", such as
        ' 10BABCPT1234K-2025-26-1.json when the combo shows 2025-26.
        Dim saved As String = Path.Combine(Global.DorraRex.DorraRex.strSharedFolderPath, "TaxProAuditReport", "10BABCPT1234K-" & frm.cboYearEndedAY.Text & "-1.json")
        Dim json As JObject = JObject.Parse(File.ReadAllText(saved))
        ' ".." searches the whole tree, so these checks hold wherever the form nests the field.
        Assert.Equal("ABCPT1234K", json.SelectToken("..trustPan").ToString())
        Assert.Equal("We", json.SelectToken("..verSalut1").ToString())
        Assert.Equal("our", json.SelectToken("..verSalut2").ToString())
        Assert.Equal(1200, CInt(json.SelectToken("..prevYrAmt")))
        ' Open dropped the database, so exactly one row means one save wrote one SaveFiles record.
        Assert.Equal(1L, CLng(Assessee.Scalar("select count(*) from SaveFiles where AssesseeNo=1 and Description='Form10B'")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Form6BIsSavedAsXml()
        Assessee.Open("Private Company")
        Global.DorraRex.DorraRex.blnSaveinDB = False
        Dim frm As New frm6B
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        frm.cbo2ii.SelectedIndex = 1
        frm.txt2ii.Text = "Changed to mercantile"
        Assessee.Click(frm.btnSave)
        Dim xml As New Xml.XmlDocument
        ' Here the name puts dashes after "6B" and the PAN: 6B-ABCPT1234K-2025-26-1.xml.
        xml.Load(Path.Combine(Global.DorraRex.DorraRex.strSharedFolderPath, "TaxProAuditReport", "6B-ABCPT1234K-2025-26-1.xml"))
        ' local-name() matches the element whatever namespace the form's XML declares.
        Assert.Equal("ABCPT1234K", xml.SelectSingleNode("//*[local-name()='AssesseePAN']").InnerText)
        Assert.Equal("Y", xml.SelectSingleNode("//*[local-name()='ChangeInMethodOfAcc']").InnerText)
        Assert.Equal("Changed to mercantile", xml.SelectSingleNode("//*[local-name()='ChangeDetailsOfAccMethod']").InnerText)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Form10BBIsSavedAsJson()
        Assessee.Open("Trust")
        Global.DorraRex.DorraRex.blnSaveinDB = False
        Dim frm As New frm10BB
        frm.MdiParent = Assessee.MainWindow()
        frm.Show()
        frm.txtPAN.Text = "ABCPT1234K"
        frm.cboPoint12a.SelectedIndex = 1
        frm.txtPoint12b.Text = "Details of 12"
        Assessee.Click(frm.btnSave)
        Dim json As JObject = JObject.Parse(File.ReadAllText(Path.Combine(Global.DorraRex.DorraRex.strSharedFolderPath, "TaxProAuditReport", "10BBABCPT1234K-2025-26-1.json")))
        Assert.Equal("ABCPT1234K", json.SelectToken("..pan").ToString())
        Assert.Equal("Details of 12", json.SelectToken("..incmNotExcAppTxt").ToString())
        frm.Close()
    End Sub

End Class
