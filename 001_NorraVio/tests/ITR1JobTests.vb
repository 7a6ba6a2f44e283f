' Checks the 2019-20 ITR-1 form against a real MySQL database, calling its private jobs by
' reflection. Each test first rewrites one fixed assessee's rows and sets the tax module's static
' fields, then builds a form and calls its load handler. After that it calls the job under test,
' such as generating XML, saving, validating, previewing to Word or importing. Because the
' module's fields and the database rows are shared state, the tests sit in one xUnit collection so
' they do not run in parallel with each other.
Imports MySql.Data.MySqlClient
Imports Xunit

''' <summary>
''' The ITR-1 form of AY 2019-20 (frmITR1_19) run through its own routines as the program joins them:
''' an assessee is written to the computation database, the module is connected as frmMain connects it,
''' and the form's jobs are called. The form's routines are private, so they are reached by reflection.
''' </summary>
<Collection("Assessee 900101")>
Public Class ITR1JobTests
    Friend Const ConnStr As String = "Server=127.0.0.1;Port=3306;Database=briterex;Uid=tax;Pwd=tax;"
    Friend Const TestAssessee As Integer = 900101
    ''' <summary>
    ''' The module is looked up by name in the form's assembly, so these helpers depend on the form
    ''' assembly still containing a type with that exact name.
    ''' </summary>
    Private Shared ReadOnly ModType As Type = GetType(NorraVio.frmITR1_19).Assembly.GetType("NorraVio.TPITRMod1")

    ''' <summary>
    ''' Writes a static field of the module, public or not. An unknown name makes GetField return
    ''' Nothing, and the SetValue call then throws, so a renamed field fails the test at once.
    ''' </summary>
    Friend Shared Sub SetModule(strName As String, objValue As Object)
        ModType.GetField(strName, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, objValue)
    End Sub

    ''' <summary>
    ''' Calls an instance method by name whatever its access. Handlers take the (sender, e) pair the
    ''' caller supplies. An overloaded name makes GetMethod throw an ambiguity error, and a missing
    ''' one throws when Invoke is reached.
    ''' </summary>
    Friend Shared Function Run(frm As Object, strMethod As String, ParamArray args As Object()) As Object
        Return frm.GetType().GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(frm, args)
    End Function

    ''' <summary>
    ''' Controls are read through their properties on the form, not its Controls tree, so a nested
    ''' control is reached by name alone.
    ''' </summary>
    Friend Shared Function Ctl(frm As Object, strName As String) As System.Windows.Forms.Control
        Return CType(frm.GetType().GetProperty(strName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(frm), System.Windows.Forms.Control)
    End Function

    ''' <summary>An assessee with a computation for 2019-20, and the program connected to the database.</summary>
    Private Shared Function OpenForm() As NorraVio.frmITR1_19
        ' The database is set up before the form is constructed, in case the constructor already
        ' reads the module's state.
        ConnectAssessee()
        Return New NorraVio.frmITR1_19()
    End Function

    Friend Shared Sub ConnectAssessee()
        Using cn As New MySqlConnection(ConnStr)
            cn.Open()
            ' Deleting before inserting lets the test rerun without duplicate keys, and each run
            ' starts from the same two rows. The tax row reuses the assessee number as its row id.
            ' The address has flat, road, town, state and pin but no area or locality, which the
            ' validation test relies on.
            Using cmd As New MySqlCommand("DELETE FROM AssesseeInfo WHERE AssesseeNo=@no; DELETE FROM TaxDetails WHERE AssesseeNo=@no; " &
                "INSERT INTO AssesseeInfo (AssesseeNo, FirstName, LastName, AssesseeName, PAN, DOB, Sex, PAFlat, PARoad, PATown, PAState, PAPin, PAMobileNo, eFileMail, status, ResidentialStatus, AssDirector) " &
                "VALUES (@no, 'Mira', 'Rao', 'Mira Rao', 'AQRPR4321M', '01/04/1975', 'Female', '4', 'Hill Road', 'Nagpur', 'Maharashtra', '440001', '9822000000', 'mira@example.com', 'Individual', 'Resident', 'No'); " &
                "INSERT INTO TaxDetails (TaxRowId, AY, AssesseeNo, SalIncome, OthIncome) VALUES (@no, '2019-20', @no, 500000, 12000);", cn)
                cmd.Parameters.AddWithValue("@no", TestAssessee)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' The year, assessee and connection string are set first and MakeConnection is invoked
        ' last, so they are in place when it runs.
        SetModule("strAY", "2019-20")
        SetModule("strFY", "2018-19")
        SetModule("intAssesseeNo", TestAssessee)
        SetModule("blnIsMySql", True)
        SetModule("strRegConnectionString", ConnStr)
        ModType.GetMethod("MakeConnection", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub LoadFillsFromComputation_PutsTheAssesseeOfTheDatabaseOnTheReturn()
        Dim frm = OpenForm()
        ' The form itself and EventArgs.Empty stand in for the sender and arguments of the load
        ' event.
        Run(frm, "ITR1_Load", frm, EventArgs.Empty)
        Assert.Equal("AQRPR4321M", Ctl(frm, "txtPAN").Text)
        Assert.Equal("Mira", Ctl(frm, "txtFirstName").Text)
        Assert.Equal("Nagpur", Ctl(frm, "txtCity").Text)
    End Sub

    <Fact>
    Public Sub GenerateXML_WritesTheReturnWithItsDigest()
        Dim frm = OpenForm()
        Run(frm, "ITR1_Load", frm, EventArgs.Empty)
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "ITR-1 " & TestAssessee & " 2019-20.xml")
        ' An earlier run's file is removed so the load below can only succeed if GenerateXML
        ' writes the file again.
        If File.Exists(strFile) Then File.Delete(strFile)
        Run(frm, "GenerateXML", strFile)
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(strFile)
        Dim strPan As String = "", strDigest As String = ""
        ' Selecting "*" visits every element in document order. The first PAN is kept because the
        ' element may occur more than once, while for Digest the last occurrence wins.
        For Each xNode As XmlNode In xmlDoc.GetElementsByTagName("*")
            If xNode.LocalName = "PAN" AndAlso strPan = "" Then strPan = xNode.InnerText
            If xNode.LocalName = "Digest" Then strDigest = xNode.InnerText
        Next
        Assert.Equal("AQRPR4321M", strPan)
        ' A digest of "-" or an empty one both count as a failure.
        Assert.NotEqual("-", strDigest)
        Assert.NotEqual("", strDigest)
    End Sub

    ''' <summary>Closes each message box the job shows (they are modal), keeping its text, until the timer is stopped.</summary>
    Private Shared Function DismissMessages(lstText As List(Of String)) As System.Windows.Forms.Timer
        ' A WinForms timer ticks on the UI thread, and a modal message box runs its own message
        ' loop, so the ticks keep coming while the job under test is blocked in a dialog.
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 ' OpenForms is copied to a list first, because closing a form
                                 ' while enumerating the live collection would change it mid-loop.
                                 For Each frmOpen As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                     If frmOpen.Modal Then
                                         ' A dialog's text is taken as the text of its child
                                         ' controls joined with spaces.
                                         lstText.Add(String.Join(" ", frmOpen.Controls.Cast(Of System.Windows.Forms.Control)().Select(Function(c) c.Text)))
                                         frmOpen.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    ''' <summary>
    ''' The jobs read their schema and template, and write their documents, beside the running exe
    ''' (Application.StartupPath, here the test host): the shipped folder is put there for the test and removed after.
    ''' </summary>
    Private Shared Function PlaceBesideHost(strFolder As String) As String
        ' The folder is created even if nothing is copied into it, so callers can always delete
        ' the returned path.
        Dim strTarget As String = Path.Combine(System.Windows.Forms.Application.StartupPath, strFolder)
        Directory.CreateDirectory(strTarget)
        ' Files come from the test's output directory and overwrite any earlier copies; subfolders
        ' are not copied.
        Dim strShipped As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFolder)
        If Directory.Exists(strShipped) Then
            For Each strFile As String In Directory.GetFiles(strShipped)
                File.Copy(strFile, Path.Combine(strTarget, Path.GetFileName(strFile)), True)
            Next
        End If
        Return strTarget
    End Function

    <Fact>
    Public Sub Save_WritesTheReturnThatTheNextLoadReadsBack()
        ' The SharedFolder option points the save at a temporary folder, which is removed again in
        ' the Finally block whether or not the assertions pass.
        Dim strShared As String = Path.Combine(Path.GetTempPath(), "NorraVioShared")
        Directory.CreateDirectory(strShared)
        Using cn As New MySqlConnection(ConnStr)
            cn.Open()
            Using cmd As New MySqlCommand("DELETE FROM ITOptions WHERE KeyName='SharedFolder'; INSERT INTO ITOptions (KeyName, KeyValue) VALUES ('SharedFolder', @path);", cn)
                cmd.Parameters.AddWithValue("@path", strShared)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Try
            Dim frm = OpenForm()
            Run(frm, "ITR1_Load", frm, EventArgs.Empty)
            ' The mobile number is changed after loading, so reading it back proves it came from
            ' the saved return and not from the assessee row.
            Ctl(frm, "txtMobileNo1").Text = "9811111111"
            Run(frm, "PicSave_Click", frm, EventArgs.Empty)
            Assert.Equal("Form Saved", Ctl(frm, "lblFillFrom").Text)

            ' A second, fresh form is needed so the reload cannot reuse anything still held by the
            ' first.
            Dim frmAgain = New NorraVio.frmITR1_19()
            Run(frmAgain, "ITR1_Load", frmAgain, EventArgs.Empty)
            Assert.Equal("Filled from Saved Data", Ctl(frmAgain, "lblFillFrom").Text)
            Assert.Equal("9811111111", Ctl(frmAgain, "txtMobileNo1").Text)
        Finally
            Using cn As New MySqlConnection(ConnStr)
                cn.Open()
                Using cmd As New MySqlCommand("DELETE FROM ITOptions WHERE KeyName='SharedFolder'", cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Directory.Delete(strShared, True)
        End Try
    End Sub

    <Fact>
    Public Sub ValidateData_ListsTheBlankFieldsOfTheReturn()
        Dim frm = OpenForm()
        Run(frm, "ITR1_Load", frm, EventArgs.Empty)
        ' The short argument is passed as the method's parameter type requires; Invoke does not
        ' convert it.
        Run(frm, "CheckXMLFileForValidation", CShort(0))
        Dim sprValidation = CType(Ctl(frm, "sprValidation"), FarPoint.Win.Spread.FpSpread)
        Dim lstRows As New List(Of String)
        ' Columns 0 and 1 of each filled row are concatenated so a message matches whichever
        ' column holds it.
        For intRow As Integer = 0 To sprValidation.Sheets(0).NonEmptyRowCount - 1
            lstRows.Add(sprValidation.Sheets(0).Cells(intRow, 0).Text & sprValidation.Sheets(0).Cells(intRow, 1).Text)
        Next
        ' The assessee row has no area or locality but does have a PAN, so exactly one of these
        ' two messages is expected.
        Assert.Contains(lstRows, Function(s) s.Contains("Area or Locality should not be Blank"))
        Assert.DoesNotContain(lstRows, Function(s) s.Contains("PAN should not be Blank"))
    End Sub

    <Fact>
    Public Sub GeneratedReturn_PassesTheSchemaThatTheValidationLoads()
        Dim frm = OpenForm()
        Run(frm, "ITR1_Load", frm, EventArgs.Empty)
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "ITR-1 schema " & TestAssessee & ".xml")
        Run(frm, "GenerateXML", strFile)
        Dim lstMessages As New List(Of String)
        ' The schemas are copied beside the host before validation starts, and the message timer
        ' is stopped and the folder deleted even if validation throws.
        Dim strSchemas As String = PlaceBesideHost("DITSchema")
        Dim tmr = DismissMessages(lstMessages)
        Dim objValidation As New NorraVio.XMLValidation
        Try
            objValidation.ITRSelection("1", strFile)
        Finally
            tmr.Stop()
            Directory.Delete(strSchemas, True)
        End Try
        ' On failure, the assertion message is the error text the test reads from "Validation
        ' Error.txt" in the temp folder.
        Assert.True(objValidation.blnValidFile, File.ReadAllText(Path.Combine(Path.GetTempPath(), "Validation Error.txt")))
        ' Exactly one message box is expected during a validation that passes.
        Assert.Single(lstMessages)
    End Sub

    <Fact>
    Public Sub Preview_WritesTheReturnsFiguresIntoTheWordTemplate()
        Dim frm = OpenForm()
        Run(frm, "ITR1_Load", frm, EventArgs.Empty)
        ' The city is edited after loading, so finding the edited value in the document shows the
        ' preview reads the form's controls.
        Ctl(frm, "txtCity").Text = "Nagpur East"
        Dim strTemplates As String = PlaceBesideHost("Report")
        Dim strWord As String = PlaceBesideHost("ITRWord")
        Dim strText As String
        Try
            Run(frm, "PopulateWordPartA")
            ' A .docx file is a zip archive, and word/document.xml holds its main body text.
            Using zip = System.IO.Compression.ZipFile.OpenRead(Path.Combine(strWord, "AQRPR4321MITR2 AY 2019-20.docx")), rdr As New StreamReader(zip.GetEntry("word/document.xml").Open())
                strText = rdr.ReadToEnd()
            End Using
        Finally
            Directory.Delete(strTemplates, True)
            Directory.Delete(strWord, True)
        End Try
        Assert.Contains("AQRPR4321M", strText)
        Assert.Contains("Nagpur East", strText)
        Assert.Contains("Mira Rao", strText)
    End Sub

    <Fact>
    Public Sub HealthInsuranceEdit_CarriesTheCappedAmountInto80DOfTheReturn()
        ' This test uses the 2020 form, without a database or a load call. The expected figures
        ' come only from the form's text-change handling.
        Dim frm As New NorraVio.frmITR1_20()
        Ctl(frm, "txtGrossTotalIncome").Text = "500000"
        Ctl(frm, "txtHlthInsPremParentsSrCtzn").Text = "60000"
        ' 60000 entered for senior-citizen parents is expected to become 50000. The eligible total
        ' is then 50000 + 20000 = 70000 once 20000 is added for self and family.
        Assert.Equal("50000", Ctl(frm, "txtParentsSeniorCitizen").Text)
        Assert.Equal("50000", Ctl(frm, "txtEligibleAmountOfDedn").Text)
        Ctl(frm, "txtHealthInsPremSlfFam").Text = "20000"
        Assert.Equal("70000", Ctl(frm, "txtEligibleAmountOfDedn").Text)
    End Sub
    <Fact>
    Public Sub ImportXML_ReadsTheGeneratedReturnIntoAFreshForm()
        ' The program reads and writes dates as dd/MM/yyyy (its own UK_Culture), as under the Indian settings it runs with.
        Dim objCulture = Threading.Thread.CurrentThread.CurrentCulture
        ' The caller's culture is saved and put back in Finally, so other tests on the thread are
        ' not affected.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Dim frm = OpenForm()
            Run(frm, "ITR1_Load", frm, EventArgs.Empty)
            Ctl(frm, "txtAddress4").Text = "Civil Lines"
            Ctl(frm, "txtSal").Text = "450000"
            Dim strFile As String = Path.Combine(Path.GetTempPath(), "ITR-1 import " & TestAssessee & ".xml")
            Run(frm, "GenerateXML", strFile)
            Dim frmImport As New NorraVio.frmITR1_19()
            ' ClearForm runs first so every value checked below must have come from the imported
            ' file.
            Run(frmImport, "ClearForm")
            Run(frmImport, "ImportITRReturn", strFile)
            Assert.Equal("AQRPR4321M", Ctl(frmImport, "txtPAN").Text)
            Assert.Equal("Rao", Ctl(frmImport, "txtLastName").Text)
            Assert.Equal("Civil Lines", Ctl(frmImport, "txtAddress4").Text)
            Assert.Equal("01/04/1975", Ctl(frmImport, "mskDOB").Text)
            Assert.Equal("450000", Ctl(frmImport, "txtSal").Text)
            ' The import is expected to reproduce the gross total income the first form computed
            ' from the changed salary.
            Assert.Equal(Ctl(frm, "txtGrossTotalIncome").Text, Ctl(frmImport, "txtGrossTotalIncome").Text)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = objCulture
        End Try
    End Sub
    <Fact>
    Public Sub ValidateXMLWithNoFile_StartsTheValidatorOnTheSchemaOfTheReturn()
        ' Only the year is set; this test makes no database connection.
        SetModule("strAY", "2019-20")
        Dim strExe As String = Path.Combine(System.Windows.Forms.Application.StartupPath, "GalreRen XML Validator.exe")
        ' The validator program is copied beside the host, because the click starts it from there.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GalreRen XML Validator.exe"), strExe, True)
        Dim strArgs As String() = {}, intPid As Integer = 0
        Try
            Dim frm As New NorraVio.frmITR1_19()
            Run(frm, "picValidateXML_Click", frm, EventArgs.Empty)
            ' The validator is a program of its own: it is found among the processes by its command line.
            For intTry As Integer = 1 To 50
                ' Each numeric folder under /proc is a process, and its cmdline file holds the
                ' arguments separated by NUL characters.
                For Each strProc As String In Directory.GetDirectories("/proc")
                    Dim intId As Integer
                    If Integer.TryParse(Path.GetFileName(strProc), intId) AndAlso File.Exists(strProc & "/cmdline") Then
                        Dim strLine As String = ""
                        Try
                            strLine = File.ReadAllText(strProc & "/cmdline")
                        Catch ex As IOException
                        End Try
                        If strLine.Contains("GalreRen XML Validator.exe") Then strArgs = strLine.Split(ChrW(0)) : intPid = intId
                    End If
                Next
                If intPid <> 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Finally
            ' The validator is killed before the test asserts anything, so it is not left running
            ' even when the search times out.
            If intPid <> 0 Then Process.GetProcessById(intPid).Kill()
            ' The pause gives the killed process time to end before its executable file is
            ' deleted.
            Threading.Thread.Sleep(300)
            File.Delete(strExe)
        End Try
        ' One argument for the program's path with its spaces, one for the schema.
        Dim intExe As Integer = Array.FindIndex(strArgs, Function(a) a.EndsWith("GalreRen XML Validator.exe"))
        ' The executable must not be the first argument, so at least one argument comes before it.
        ' If no process was found, the index is -1 and this assertion fails with the empty
        ' argument list.
        Assert.True(intExe > 0, String.Join("|", strArgs))
        ' The argument right after the program is expected to be the schema path as one whole
        ' argument, even though the program's own path contains spaces.
        Assert.Equal("\DITSchema\ITR-1_2019_Main.xsd", strArgs(intExe + 1))
    End Sub
End Class
