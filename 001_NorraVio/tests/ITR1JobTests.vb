Imports MySql.Data.MySqlClient
Imports Xunit

''' <summary>
''' The ITR-1 form of AY 2019-20 (frmITR1_19) run through its own routines as the program joins them:
''' an assessee is written to the computation database, the module is connected as frmMain connects it,
''' and the form's jobs are called. The form's routines are private, so they are reached by reflection.
''' </summary>
Public Class ITR1JobTests
    Private Const ConnStr As String = "Server=127.0.0.1;Port=3306;Database=briterex;Uid=tax;Pwd=tax;"
    Private Const TestAssessee As Integer = 900101
    Private Shared ReadOnly ModType As Type = GetType(NorraVio.frmITR1_19).Assembly.GetType("NorraVio.TPITRMod1")

    Private Shared Sub SetModule(strName As String, objValue As Object)
        ModType.GetField(strName, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, objValue)
    End Sub

    Private Shared Function Run(frm As Object, strMethod As String, ParamArray args As Object()) As Object
        Return frm.GetType().GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(frm, args)
    End Function

    Private Shared Function Ctl(frm As Object, strName As String) As System.Windows.Forms.Control
        Return CType(frm.GetType().GetProperty(strName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(frm), System.Windows.Forms.Control)
    End Function

    ''' <summary>An assessee with a computation for 2019-20, and the program connected to the database.</summary>
    Private Shared Function OpenForm() As NorraVio.frmITR1_19
        Using cn As New MySqlConnection(ConnStr)
            cn.Open()
            Using cmd As New MySqlCommand("DELETE FROM AssesseeInfo WHERE AssesseeNo=@no; DELETE FROM TaxDetails WHERE AssesseeNo=@no; " &
                "INSERT INTO AssesseeInfo (AssesseeNo, FirstName, LastName, AssesseeName, PAN, DOB, Sex, PAFlat, PARoad, PATown, PAState, PAPin, PAMobileNo, eFileMail, status) " &
                "VALUES (@no, 'Mira', 'Rao', 'Mira Rao', 'AQRPR4321M', '01/04/1975', 'Female', '4', 'Hill Road', 'Nagpur', 'Maharashtra', '440001', '9822000000', 'mira@example.com', 'Individual'); " &
                "INSERT INTO TaxDetails (TaxRowId, AY, AssesseeNo, SalIncome, OthIncome) VALUES (@no, '2019-20', @no, 500000, 12000);", cn)
                cmd.Parameters.AddWithValue("@no", TestAssessee)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        SetModule("strAY", "2019-20")
        SetModule("strFY", "2018-19")
        SetModule("intAssesseeNo", TestAssessee)
        SetModule("blnIsMySql", True)
        SetModule("strRegConnectionString", ConnStr)
        ModType.GetMethod("MakeConnection", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
        Return New NorraVio.frmITR1_19()
    End Function

    <Fact>
    Public Sub LoadFillsFromComputation_PutsTheAssesseeOfTheDatabaseOnTheReturn()
        Dim frm = OpenForm()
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
        If File.Exists(strFile) Then File.Delete(strFile)
        Run(frm, "GenerateXML", strFile)
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(strFile)
        Dim strPan As String = "", strDigest As String = ""
        For Each xNode As XmlNode In xmlDoc.GetElementsByTagName("*")
            If xNode.LocalName = "PAN" AndAlso strPan = "" Then strPan = xNode.InnerText
            If xNode.LocalName = "Digest" Then strDigest = xNode.InnerText
        Next
        Assert.Equal("AQRPR4321M", strPan)
        Assert.NotEqual("-", strDigest)
        Assert.NotEqual("", strDigest)
    End Sub
End Class
