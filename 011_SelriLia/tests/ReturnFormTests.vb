Imports MySql.Data.MySqlClient
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

' The jobs of the ITR program for the years before AY 2018-19, through its own forms and shared module.
Public Class ReturnFormTests

    Private Const strServer As String = "Server=127.0.0.1;Port=3306;Uid=tax;Pwd=tax;"
    Private Const strDb As String = "briterex_selrilia_tests"

    ' A database with the main program's schema and one assessee with a computation for AY 2016-17.
    Private Shared Sub CreateDatabase()
        Using cn As New MySqlConnection(strServer)
            cn.Open()
            Call New MySqlCommand("DROP DATABASE IF EXISTS " & strDb & "; CREATE DATABASE " & strDb, cn).ExecuteNonQuery()
        End Using
        Using cn As New MySqlConnection(strServer & "Database=" & strDb & ";")
            cn.Open()
            Dim script As New MySqlScript(cn, File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "015_WindowsApplication1", "src", "Database", "WindowsApplication1.MariaDB.sql")))
            AddHandler script.Error, Sub(s, e) e.Ignore = True
            script.Execute()
            Call New MySqlScript(cn, File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "src", "Database", "SelriLia.MariaDB.sql"))).Execute()
            ' The forms name this table in another case than the schema does.
            Try
                Call New MySqlCommand("CREATE OR REPLACE VIEW capitalGain AS SELECT * FROM CapitalGain", cn).ExecuteNonQuery()
            Catch ex As MySqlException
            End Try
            Dim cmd As New MySqlCommand("INSERT INTO AssesseeInfo (AssesseeNo, FirstName, LastName, AssesseeName, PAN, DOB, Sex, status, PATown, PAState, PAPin, ResAddressFlag, RepFlag) VALUES (1, @First, @Last, @Name, @PAN, '15/08/1975', 'Male', 'Individual', 'Mumbai', 'MAHARASHTRA', '400058', 'False', 'False'); INSERT INTO TaxDetails (AY, AssesseeNo, SalIncome, BussIncome) VALUES ('2016-17', 1, 600000, 250000)", cn)
            cmd.Parameters.AddWithValue("@First", "Ravi")
            cmd.Parameters.AddWithValue("@Last", "Sharma")
            cmd.Parameters.AddWithValue("@Name", "Ravi Sharma")
            cmd.Parameters.AddWithValue("@PAN", "ABCPS1234K")
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub ITR4_2016_OpensFilledFromTheDatabase()
        CreateDatabase()
        TPITRMod1.strAY = "2016-17"
        TPITRMod1.strFY = "2015-16"
        TPITRMod1.intAssesseeNo = 1
        TPITRMod1.software = "IT"
        TPITRMod1.blnIsMySql = True
        TPITRMod1.strRegConnectionString = strServer & "Database=" & strDb & ";"
        TPITRMod1.makeConnection()
        TPITRMod1.DBPath = Path.Combine(Path.GetTempPath(), "selrilia_none")
        Dim frm As New frmITR416
        frm.Show()
        Try
            Assert.Equal("ABCPS1234K", frm.txtPAN.Text)
            Assert.Equal("Ravi", frm.txtFirstName.Text)
            Assert.Equal("Sharma", frm.txtLastName.Text)
        Finally
            frm.Close()
        End Try
    End Sub

    ' The Word return: each "[Schedule:Control]" field of a schedule takes the text of that control.
    <Fact>
    Public Sub WordSchedule_TakesTheFormsFigures()
        Dim strDoc As String = Path.Combine(Path.GetTempPath(), "selrilia_schedule.docx")
        Using doc As WordprocessingDocument = WordprocessingDocument.Create(strDoc, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            doc.AddMainDocumentPart().Document = New W.Document(New W.Body(New W.Paragraph(New W.Run(New W.Text("PAN [PI:txtPAN] Salary [TI:txtSalIncome]")))))
        End Using
        Dim frm As New Form
        frm.Controls.Add(New TextBox With {.Name = "txtPAN", .Text = "ABCPS1234K"})
        frm.Controls.Add(New TextBox With {.Name = "txtSalIncome", .Text = "600000"})
        Dim wordApp As New Microsoft.Office.Interop.Word.Application
        Dim docWord As Microsoft.Office.Interop.Word.Document = wordApp.Documents.Open(strDoc)
        TPITRMod1.PopulateWordSchedule(docWord, frm, "PI")
        docWord.Save()
        docWord.Close()
        Using doc As WordprocessingDocument = WordprocessingDocument.Open(strDoc, False)
            Dim strText As String = doc.MainDocumentPart.Document.Body.InnerText
            Assert.Contains("PAN ABCPS1234K", strText)
            ' Another schedule's field stays until that schedule is filled.
            Assert.Contains("[TI:txtSalIncome]", strText)
        End Using
    End Sub

    ' A generated return is completed for upload: the digest of the file takes the place of "-".
    <Fact>
    Public Sub GeneratedReturn_GetsItsDigest()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "selrilia_return.xml")
        File.WriteAllText(strFile, "<ITR><CreationInfo><Digest>-</Digest></CreationInfo><PAN>ABCPS1234K</PAN></ITR>")
        Dim strDigest As String = Convert.ToBase64String(System.Security.Cryptography.SHA256.Create().ComputeHash(File.ReadAllBytes(strFile)))
        TPITRMod1.ConvertXmlToString(strFile)
        Dim xDoc As New System.Xml.XmlDocument
        xDoc.Load(strFile)
        Assert.Equal(strDigest, xDoc.SelectSingleNode("//Digest").InnerText)
        Assert.Equal("ABCPS1234K", xDoc.SelectSingleNode("//PAN").InnerText)
    End Sub

    Private Shared ReadOnly strShared As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "selrilia_shared")).FullName
    Private Shared ReadOnly strSaved As String = Path.Combine(strShared, "ITR", "ITR-4 1 2016-17")

    ' The ITR-4 form of AY 2016-17 opened on the test assessee, as frmMain opens it.
    Private Shared Function OpenITR416() As frmITR416
        CreateDatabase()
        TPITRMod1.strAY = "2016-17"
        TPITRMod1.strFY = "2015-16"
        TPITRMod1.intAssesseeNo = 1
        TPITRMod1.software = "IT"
        TPITRMod1.LicenseType = "P"
        TPITRMod1.blnIsMySql = True
        TPITRMod1.blnSaveinDB = False
        TPITRMod1.strRegConnectionString = strServer & "Database=" & strDb & ";"
        TPITRMod1.makeConnection()
        ' The shared folder of the returns, as the settings screen keeps it in ITOptions.
        Dim cmd As New MySqlCommand("INSERT INTO ITOptions (KeyName, KeyValue) VALUES ('SharedFolder', @Folder)", New MySqlConnection(TPITRMod1.strRegConnectionString))
        cmd.Parameters.AddWithValue("@Folder", strShared)
        cmd.Connection.Open()
        cmd.ExecuteNonQuery()
        cmd.Connection.Close()
        If File.Exists(strSaved) Then File.Delete(strSaved)
        Dim frm As New frmITR416
        frm.Show()
        Return frm
    End Function

    ' A toolbar job of the form, as its click runs it.
    Private Shared Sub ClickJob(ByVal frm As Form, ByVal strHandler As String)
        frm.GetType().GetMethod(strHandler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
    End Sub

    ' Save writes the return under the shared folder; the form opened again fills from it, personal part included.
    <Fact>
    Public Sub ITR4_SavedReturn_IsLoadedAgain()
        Dim frm As frmITR416 = OpenITR416()
        ClickJob(frm, "PicSave_Click")
        frm.Close()
        Assert.True(File.Exists(strSaved))
        Dim frmAgain As New frmITR416
        frmAgain.Show()
        Try
            Assert.Equal("Filled From Saved Data", frmAgain.lblFillFrom.Text)
            Assert.Equal("ABCPS1234K", frmAgain.txtPAN.Text)
            Assert.Equal("Sharma", frmAgain.txtLastName.Text)
        Finally
            frmAgain.Close()
            File.Delete(strSaved)
        End Try
    End Sub

    ' The return the form writes passes the department's schema shipped beside the exe (ITR-4_2016_Main.xsd).
    <Fact>
    Public Sub ITR4_WrittenReturn_PassesTheSchema()
        Dim frm As frmITR416 = OpenITR416()
        ClickJob(frm, "PicSave_Click")
        frm.Close()
        Dim lstErrors As New List(Of String)
        Dim settings As New Xml.XmlReaderSettings With {.ValidationType = Xml.ValidationType.Schema}
        settings.ValidationFlags = settings.ValidationFlags Or Xml.Schema.XmlSchemaValidationFlags.ReportValidationWarnings
        settings.Schemas.Add(Nothing, Path.Combine(AppContext.BaseDirectory, "ITR-4_2016_Main.xsd"))
        AddHandler settings.ValidationEventHandler, Sub(s, e) lstErrors.Add(e.Message)
        Using reader As Xml.XmlReader = Xml.XmlReader.Create(strSaved, settings)
            While reader.Read()
            End While
        End Using
        File.Delete(strSaved)
        Assert.Empty(lstErrors)
    End Sub

    ' Tax payable and refund follow the liability and the taxes paid, rounded to the nearest ten.
    <Fact>
    Public Sub ITR4_TaxTotals_FollowAnEdit()
        Dim frm As frmITR416 = OpenITR416()
        Try
            frm.txtAggregateLiability.Text = "50000"
            frm.txtTotalTaxesPaid.Text = "62004"
            Assert.Equal("0", frm.txtTaxPayable.Text)
            Assert.Equal("12000", frm.txtRefund.Text)
            frm.txtTotalTaxesPaid.Text = "41003"
            Assert.Equal("9000", frm.txtTaxPayable.Text)
            Assert.Equal("0", frm.txtRefund.Text)
        Finally
            frm.Close()
        End Try
    End Sub
    ' A return written by the form is imported into a fresh form (the import job after its file dialog):
    ' the figures come from the file, not from the computation.
    <Fact>
    Public Sub ITR4_WrittenReturn_IsImportedIntoAFreshForm()
        Dim frm As frmITR416 = OpenITR416()
        frm.txtFirstName.Text = "Ravindra"
        frm.txtMobileNo1.Text = "9820012345"
        ClickJob(frm, "PicSave_Click")
        frm.Close()
        Dim strImport As String = Path.Combine(strShared, "import.xml")
        File.Copy(strSaved, strImport, True)
        File.Delete(strSaved)
        Dim frmNew As New frmITR416
        frmNew.Show()
        Try
            Assert.Equal("Ravi", frmNew.txtFirstName.Text)
            frmNew.GetType().GetMethod("ClearForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frmNew, Nothing)
            frmNew.GetType().GetMethod("ImportFromXML", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frmNew, New Object() {strImport})
            Assert.Equal("Ravindra", frmNew.txtFirstName.Text)
            Assert.Equal("ABCPS1234K", frmNew.txtPAN.Text)
            Assert.Equal("9820012345", frmNew.txtMobileNo1.Text)
        Finally
            frmNew.Close()
        End Try
    End Sub
    ' The bulk ITR-1 sheet opens on the database and works out each row's tax as the row is edited.
    <Fact>
    Public Sub BulkITR1_RowTax_FollowsTheEnteredFigures()
        ' Dates are entered day first, as the program runs (LANG=en_IN).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-IN")
        OpenITR416().Close()
        Dim frm As New frmBulkITR1
        frm.Show()
        Try
            frm.sprITR_Sheet1.Cells(0, 7).Text = "15/08/1975"
            frm.sprITR_Sheet1.Cells(0, 27).Value = 700000
            frm.sprITR_Sheet1.Cells(0, 31).Value = 150000
            frm.sprITR_Sheet1.Cells(0, 63).Value = 40000
            frm.GetType().GetMethod("SalaryTaxCalculation", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, New Object() {0L})
            Assert.Equal(550000.0, Val(frm.sprITR_Sheet1.Cells(0, 50).Value))
            Assert.Equal(35000.0, Val(frm.sprITR_Sheet1.Cells(0, 51).Value))
            Assert.Equal(36050.0, Val(frm.sprITR_Sheet1.Cells(0, 56).Value))
            Assert.Equal("Tax Refundable", frm.sprITR_Sheet1.Cells(0, 26).Text)
            Assert.Equal(3950.0, Val(frm.sprITR_Sheet1.Cells(0, 65).Value))
        Finally
            frm.Close()
        End Try
    End Sub

    ' A challan 286 saved on the form is listed again for the assessee and year.
    <Fact>
    Public Sub Challan286_Saved_IsListed()
        ' Dates are entered day first, as the program runs (LANG=en_IN).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-IN")
        OpenITR416().Close()
        ' The settings that frmMain reads beside the exe (the challan's print margins).
        If TPITRMod1.dsApplicationSetting.Tables.Count = 0 Then TPITRMod1.dsApplicationSetting.ReadXml(Path.Combine(AppContext.BaseDirectory, "ApplicationSetting.xml"))
        Dim frm As New frmChallan286
        frm.Show()
        Try
            frm.mskChallanDate.Text = "15/03/2016"
            frm.txtIncomeTax.Text = "12000"
            frm.txtPenalty.Text = "500"
            Assert.Equal("12500", frm.txtTotal.Text)
            ClickJob(frm, "btnSave_Click")
            Assert.Equal(1, frm.cboChallanList.Items.Count)
            Assert.StartsWith("2016-17|15", frm.cboChallanList.Items(0).ToString())
            Assert.Contains("|12500|", frm.cboChallanList.Items(0).ToString())
        Finally
            frm.Close()
        End Try
    End Sub
End Class
