''' <summary>
''' Copies assessee records from the main data source into the AssesseeInfo table of a separate
''' Access challan database, adding only PANs not already there, and separately deletes short
''' acknowledgement numbers from ReturnInfo. SaveData first finds the database folder. It then pulls
''' every source row through GetTable, checks each eligible PAN against the challan table with a
''' parameterized lookup, and inserts the missing ones. Text values such as status, residential
''' status and sex are turned into numeric codes through GetStatusCompanyType and inline branches.
''' It relies on the shared StrSql variable, which it overwrites several times per row.
''' </summary>
Public Class ClsSaveToChallan

    ''' <summary>
    ''' An empty or omitted strDBPath means the folder comes from the registry; a path passed in
    ''' must already end with a backslash, since the file name is appended to it directly.
    ''' </summary>
    Public Sub SaveData(Optional ByVal strDBPath As String = "")
        Dim stConString, stDBPath As String

        stDBPath = strDBPath
        Select Case stDBPath
            Case ""
                ' When the installation setting reads Client the server-side folder is used,
                ' otherwise the local one; in both cases a trailing backslash is added so the file
                ' name can follow.
                If GetKeyValue("Software\JalviDex\TaxPro IT", "IT Installation") = "Client" Then
                    stDBPath = GetKeyValue("Software\JalviDex\Shared", "TPDBPathServer") & "\"
                Else
                    stDBPath = GetKeyValue("Software\JalviDex\Shared", "TPDBPath") & "\"
                End If
        End Select

        stConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & stDBPath & "TaxPro Challan.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' This one connection is opened on first need and reused for every lookup and insert in
        ' the loop.
        Dim cnTPChallan As New OleDb.OleDbConnection(stConString)
        StrSql = "Select  * from AssesseeInfo"
        Dim drTermDatabase As DataTable
        drTermDatabase = GetTable(StrSql)
        Dim drImportData As New DataTable
        Dim intI As Short
        For intI = 0 To drTermDatabase.Rows.Count - 1
            ' Rows qualify only with a ten-character PAN and a non-blank name. The name parts are
            ' joined with single spaces and trimmed only at the ends, so First A, Middle empty,
            ' Last B gives A, two spaces, B, while three empty parts give an empty string and the
            ' row is skipped.
            If Len(drTermDatabase.Rows(intI).Item("PAN").ToString) = 10 And Trim(drTermDatabase.Rows(intI).Item("FirstName").ToString & " " & drTermDatabase.Rows(intI).Item("MiddleName").ToString & " " & drTermDatabase.Rows(intI).Item("LastName").ToString) <> "" Then
                StrSql = "select * from AssesseeInfo where PAN=?"
                drImportData.Clear()

                drImportData = New DataTable
                If (cnTPChallan.State <> ConnectionState.Open) Then cnTPChallan.Open()
                Dim oledaBankList As New OleDb.OleDbDataAdapter(StrSql, cnTPChallan)
                oledaBankList.SelectCommand.Parameters.AddWithValue("PAN", drTermDatabase.Rows(intI).Item("PAN").ToString)
                oledaBankList.Fill(drImportData)
                ' An existing PAN is left untouched, so rerunning adds only new assessees and
                ' never updates ones already copied.
                If drImportData.Rows.Count = 0 Then
                    ' There are two statement shapes because Date_of_Birth is left out entirely
                    ' when DOB does not parse as a date; the same IsDate test below decides
                    ' whether that parameter is added, and the two must agree.
                    If (IsDate(drTermDatabase.Rows(intI).Item("DOB").ToString)) Then
                        StrSql = "Insert into AssesseeInfo (Name_Prefix,Assessee_Name,Assessee_Group,Father_Name,PAN,TAN,Office_Name,Address1,Address2,City,District,State,PIN,Phone,Status,Residential_Status,Date_of_Birth,Ward,Sex,File_No,email,Cell)" & "values(@Name_Prefix,@Assessee_Name,@Assessee_Group,@Father_Name,@PAN,@TAN,@Office_Name,@Address1,@Address2,@City,@District,@State,@PIN,@Phone,@Status,@Residential_Status,@Date_of_Birth,@Ward,@Sex,@File_No,@email,@Cell)"
                    Else
                        StrSql = "Insert into AssesseeInfo (Name_Prefix,Assessee_Name,Assessee_Group,Father_Name,PAN,TAN,Office_Name,Address1,Address2,City,District,State,PIN,Phone,Status,Residential_Status,Ward,Sex,File_No,email,Cell)" & "values(@Name_Prefix,@Assessee_Name,@Assessee_Group,@Father_Name,@PAN,TAN,@Office_Name,@Address1,@Address2,@City,@District,@State,@PIN,@Phone,@Status,@Residential_Status,@Ward,@Sex,@File_No,@email,@Cell)"
                    End If

                    If (cnTPChallan.State <> ConnectionState.Open) Then cnTPChallan.Open()
                    Dim cmdNewAssessee As New OleDb.OleDbCommand(StrSql, cnTPChallan)
                    ' OleDb binds parameters by position, not by name, so these AddWithValue calls
                    ' must follow the column order of the insert text exactly.
                    cmdNewAssessee.Parameters.AddWithValue("Name_Prefix", drTermDatabase.Rows(intI).Item("Name_Prefix").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("Assessee_Name", Trim(drTermDatabase.Rows(intI).Item("FirstName").ToString & " " & drTermDatabase.Rows(intI).Item("MiddleName").ToString & " " & drTermDatabase.Rows(intI).Item("LastName").ToString))
                    cmdNewAssessee.Parameters.AddWithValue("Assessee_Group", drTermDatabase.Rows(intI).Item("Assessee_Group").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("Father_Name", drTermDatabase.Rows(intI).Item("FatherName").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("PAN", drTermDatabase.Rows(intI).Item("PAN").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("TAN", drTermDatabase.Rows(intI).Item("TAN").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("Office_Name", drTermDatabase.Rows(intI).Item("OfficeName").ToString)
                    ' Flat and premises are joined with no separator, e.g. 12 and Park View become
                    ' 12Park View.
                    cmdNewAssessee.Parameters.AddWithValue("Address1", drTermDatabase.Rows(intI).Item("PAFlat").ToString & drTermDatabase.Rows(intI).Item("PAPremises").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("Address2", drTermDatabase.Rows(intI).Item("PAArea").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("City", drTermDatabase.Rows(intI).Item("PARoad").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("District", drTermDatabase.Rows(intI).Item("PADistrict").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("State", drTermDatabase.Rows(intI).Item("PAState").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("PIN", drTermDatabase.Rows(intI).Item("PAPin").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("Phone", drTermDatabase.Rows(intI).Item("PAPhone").ToString)
                    ' GetStatusCompanyType returns 0 for unrecognized text, which is the same code
                    ' as Individual.
                    cmdNewAssessee.Parameters.AddWithValue("Status", GetStatusCompanyType(drTermDatabase.Rows(intI).Item("status").ToString))
                    ' Residential status is coded as follows: Resident is 0, Non-Resident is 1,
                    ' and any other value, including empty, is 2.
                    If drTermDatabase.Rows(intI).Item("ResidentialStatus").ToString = "Resident" Then
                        cmdNewAssessee.Parameters.AddWithValue("Residential_Status", "0")
                    Else
                        If drTermDatabase.Rows(intI).Item("ResidentialStatus").ToString = "Non-Resident" Then
                            cmdNewAssessee.Parameters.AddWithValue("Residential_Status", "1")
                        Else
                            cmdNewAssessee.Parameters.AddWithValue("Residential_Status", "2")

                        End If
                    End If

                    If (IsDate(drTermDatabase.Rows(intI).Item("DOB").ToString)) Then cmdNewAssessee.Parameters.AddWithValue("Date_of_Birth", drTermDatabase.Rows(intI).Item("DOB").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("Ward", drTermDatabase.Rows(intI).Item("Ward").ToString)
                    ' Sex is coded as follows: Male is 0, Female is 1, and anything else,
                    ' including empty, is -1.
                    If drTermDatabase.Rows(intI).Item("Sex").ToString = "Male" Then
                        cmdNewAssessee.Parameters.AddWithValue("Sex", "0")
                    Else
                        If drTermDatabase.Rows(intI).Item("Sex").ToString = "Female" Then
                            cmdNewAssessee.Parameters.AddWithValue("Sex", "1")
                        Else

                            cmdNewAssessee.Parameters.AddWithValue("Sex", "-1")

                        End If

                    End If
                    cmdNewAssessee.Parameters.AddWithValue("File_No", drTermDatabase.Rows(intI).Item("File_No").ToString)
                    cmdNewAssessee.Parameters.AddWithValue("email", drTermDatabase.Rows(intI).Item("eFileMail").ToString)
                    ' Val reads leading digits and skips spaces, so 98 76 becomes 9876 and
                    ' non-numeric text becomes 0; the value goes in as a number, not text.
                    cmdNewAssessee.Parameters.AddWithValue("Cell", Val(drTermDatabase.Rows(intI).Item("PAMobileNo").ToString))

                    cmdNewAssessee.ExecuteNonQuery()
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Maps status text to a numeric code by exact, case-sensitive match; an unmatched string
    ''' assigns nothing, so the function returns the Integer default of 0.
    ''' </summary>
    Private Function GetStatusCompanyType(ByVal strStatus As String) As Integer

        Select Case strStatus
            Case "Individual"
                GetStatusCompanyType = 0
            Case "HUF"
                GetStatusCompanyType = 1
            Case "Firm"
                GetStatusCompanyType = 2
            Case "Professional Firm"
                GetStatusCompanyType = 3
            Case "Unregistered Firm"
                GetStatusCompanyType = 4
            Case "AOP"
                GetStatusCompanyType = 5
            Case "AOP(Trust)"
                GetStatusCompanyType = 6
            Case "BOI"
                GetStatusCompanyType = 7
            Case "Artificial Juridical Person"
                GetStatusCompanyType = 8
            Case "Co-operative Society"
                GetStatusCompanyType = 9
            Case "Public Company"
                GetStatusCompanyType = 10
            Case "Private Company"
                GetStatusCompanyType = 11
            Case "Local Authority"
                GetStatusCompanyType = 12
            Case "Foreign Company"
                GetStatusCompanyType = 13
            Case "Limited Liability Firm"
                GetStatusCompanyType = 14

        End Select
    End Function

    ''' <summary>
    ''' Deletes ReturnInfo rows whose ACKNo is shorter than ten characters, e.g. ABC123; rows with a
    ''' null ACKNo are not matched because the length of null is null.
    ''' </summary>
    Public Sub FiltetReturnFile()

        StrSql = "Delete from ReturnInfo where len(ACKNo)<10"
        RunSql(StrSql)
    End Sub

End Class
