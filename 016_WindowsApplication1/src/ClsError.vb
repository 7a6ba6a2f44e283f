' Turns runtime errors into messages for the user and appends records to a text log in the
' application's startup folder. ReportErrors reads the VB Err object, so it has to be called while
' Err still holds the error being handled. It picks a message from the error number and the start
' of the description, and for database-open and missing-table errors it clears the shared
' blnConnect flag. LogError and LogException each open, write and close the same log file through
' file number 1 within one call. The overload that takes a procedure name logs first and then
' reports.
Option Strict Off
Option Explicit On

Public Class ClsError
    ''' <summary>
    ''' Each entry joins a name and a number with a hyphen, so a caller needs the last hyphen to
    ''' separate them; splitting at the first hyphen would cut names such as GUINEA-BISSAU-245 or
    ''' TIMOR-LESTE-670. Unlike the shared members, this is an instance field, so it needs a
    ''' ClsError object.
    ''' </summary>
    Public arrCountryList() As String = New String() {"AFGHANISTAN-93", "ALBANIA-355", "ALGERIA-213", "ANDORRA-376", "ANGOLA-244", "ANTIGUA AND BARBUDA-1268", "ARGENTINA-54", "ARMENIA-374", "AUSTRALIA-61", "AUSTRIA-43", "AZERBAIJAN REPUBLIC-994", "BAHAMAS-1242", "BAHRAIN-973", "BANGLADESH-880", "BARBADOS-1246", "BELARUS-375", "BELGIUM-32", "BELIZE-501", "BENIN-229", "BHUTAN-975", "BOLIVIA-591", "BOSNIA AND HERZEGOVINA-387", "BOTSWANA-267", "BRAZIL-55", "BRUNEI DARUSSALAM-673", "BULGARIA-359", "BURKINA FASO-226", "BURUNDI-257", "CAMBODIA-855", "CAMEROON-237", "CANADA-1", "CAPE VERDE-238", "CAYMAN ISLAND-1345", "CENTRAL AFRICAN REPUBLIC-236", "CHAD-235", "CHILE-56", "CHINA-86", "COLOMBIA-57", "COMOROS-270", "CONGO, REPUBLIC OF THE...-242", "COSTA RICA-506", "COTE D'IVOIRE (IVORY COAST)-225", "CROATIA-385", "CUBA-53", "CYPRUS-357", "CZECH REPUBLIC-420", "DEMOCRATIC PEOPLE'S REPUBLIC OF KOREA (NORTH KOREA)-850", "DEMOCRATIC REPUBLIC OF THE CONGO-242", "DENMARK-45", "DJIBOUTI-253", "DOMINICCAN REPUBLIC-1809", "DOMINICA-1767", "EAST TIMOR-670", "ECUADOR-593", "EGYPT-20", "EL SALVADOR-503", "EQUATORIAL GUINEA-240", "ERITREA-291", "ETHIOPIA-251", "FIJI ISLANDS-679", "FINLAND-358", "FRANCE-33", "GABONESE REPUBLIC-241", "GAMBIA-220", "GEORGIA-995", "GERMANY-49", "GHANA-233", "GREECE-30", "GRENADA-1473", "GUATEMALA-502", "GUINEA-BISSAU-245", "GUINEA REPUBLIC-224", "GUYANA REPUBLIC-592", "HAITI REPUBLIC-509", "HONDURAS-504", "HUNGARY-36", "ICELAND-354", "INDIA-91", "INDONESIA-62", "IRAN-98", "IRAQ-964", "IRELAND-353", "ISRAEL-972", "ITALY-5", "IVORY COAST (COTE D' IVORIE)-225", "JAMAICA-1876", "JAPAN-81", "JORDAN-962", "KAMPUCHEA (CAMBODIA)-855", "KAZAKHSTAN-7", "KENYA-254", "KIRGHISTAN-996", "KIRIBATI-686", "KUWAIT-965", "LAOS-856", "LATVIA-371", "LEBANON-961", "LESOTHO-266", "LIBERIA-231", "LIBYA-218", "LIECHTENSTEIN-423", "LITHUANIA-370", "LUXUMBURG-352", "MACEDONIA-389", "MADAGASCAR-261", "MALAWI-265", "MALAYSIA-60", "MALDIVES-960", "MALI-223", "MALTA-356", "MONGOLIA-976", "MARSHALL ISLANDS-692", "MAURITANIA-222", "MAURITIUS-230", "MEXICO-52", "MICRONESIA, FEDERATED STATES OF...-691", "MOLDOVA-373", "MONACO-377", "MONTENEGRO-382", "MOROCCO-212", "MOZAMBIQUE-258", "MYANMAR-95", "NAMIBIA-264", "NAURU-674", "NEPAL-977", "NETHERLANDS-31", "NEW ZEALAND-64", "NICARAGUA-505", "NIGER-227", "NIGERIA-234", "NORTH KOREA-850", "NORWAY-47", "OMAN-968", "PAKISTAN-92", "PALAU-680", "PANAMA-507", "PAPUA NEW GUINEA-675", "PARAGUAY-595", "PERU-51", "PHILIPPINES-63", "POLAND-48", "PORTUGAL-14", "QATAR-974", "REPUBLIC OF KOREA (SOUTH KOREA)-82", "ROMANIA-40", "RUSSIAN FEDERATION-8", "RWANDESE REPUBLIC-250", "SAINT KITTS AND NEVIS-1869", "SAINT LUCIA-1758", "SAINT TOME & PRINCEP-239", "SAINT VINCENT AND THE GRENADINES-1784", "SAMOA WESTERN-685", "SAN MARINO-378", "SAO TOME AND PRINCIPE-239", "SAUDI ARABIA-966", "SENEGAL-221", "SEYCHELLES-248", "SIERRALEONE-232", "SINGAPORE-65", "SLOVAK REPUBLIC-421", "SLOVENIA-386", "SOLOMON ISLANDS-677", "SOMALIA DEMOCRATIC REPUBLIC-252", "SOUTH AFRICA-28", "SOUTH SUDAN-211", "SPAIN-35", "SRILANKA-94", "SUDAN-249", "SURINAM-597", "SWAZILAND-268", "SWEDEN-46", "SWITZERLAND-41", "SYRIAN ARAB REPUBLIC-963", "TAZAKISTAN-992", "THAILAND-66", "TIMOR-LESTE-670", "TOGOLESE REPUBLIC-228", "TONGA-676", "TRINIDAD AND TOBAGO-1868", "TUNISIA-216", "TURKEY-90", "TURKMENISTAN-993", "TUVALU-688", "UGANDA-256", "UKRAINE-380", "UNITED ARAB EMIRATES-971", "UNITED KINGDOM-44", "UNITED REPUBLIC OF TANZANIA-255", "UNITED STATES OF AMERICA-2", "URUGUAY-598", "UZBEKISTAN-998", "VANUATU-678", "VENEZUELA, BOLIVARIAN REPUBLIC OF...-58", "VIETNAM-84", "YEMEN-967", "YUGOSLAVIA-381", "ZAIRE-243", "ZAMBIA-260", "ZIMBABWE-263", "OTHERS-9999"}
    ''' <summary>
    ''' Starts True. ReportErrors sets it False for connection and missing-table errors, and nothing
    ''' in this class sets it back to True.
    ''' </summary>
    Public Shared blnConnect As Boolean = True
    ''' <summary>
    ''' The branches are tested in order, so only the first match applies. The last two special
    ''' cases need Err.Number 5 as well as the description prefix.
    ''' </summary>
    Public Shared Sub ReportErrors()
        Dim strMsg As String
        ' This one number gets a fixed message and leaves blnConnect unchanged.
        If Err.Number = -2147217887 Then
            strMsg = "You have enter maximum Data provided in Data Base size"
            BriteRexMain.ShowErrorMessage(strMsg)
        ElseIf Err.Description.StartsWith("Cannot open database") Then
            BriteRexMain.ShowErrorMessage("DataBase file 'BriteRex' not connected with Sql Server or not found in DataBase folder.")
            blnConnect = False
        ElseIf (Err.Number = 5 And Err.Description.StartsWith("Invalid object name")) Then
            BriteRexMain.ShowErrorMessage("Table Name not Find in Database. " & Err.Description)
            blnConnect = False
        ElseIf (Err.Number = 5 And Err.Description.StartsWith("Dynamic SQL generation is not supported against a SelectCommand")) Then
            BriteRexMain.ShowErrorMessage("Table Name not Find in Database. " & Err.Description)
            blnConnect = False
        Else
            ' Any other error shows its number and description in one line, for example "13 Type
            ' mismatch", in a box with style 48 (the exclamation icon with an OK button).
            strMsg = Err.Number & " " & Err.Description
            Dim j As Short
            j = MsgBox(strMsg, 48, "TaxPro IT - Error")
        End If
    End Sub
    ''' <summary>
    ''' Appends one record to the log: the current time, the procedure name, and "number:
    ''' description" taken from Err. If no error is set, the last field is "0: ". The fixed file
    ''' number 1 must not already be open when this runs.
    ''' </summary>
    Public Shared Function LogError(ByRef strProcName As String)
        Dim strFile As String
        strFile = System.Windows.Forms.Application.StartupPath & "\TPIT ErrorLog.txt"
        ' Append mode creates the file if it is missing and keeps earlier records.
        FileOpen(1, strFile, OpenMode.Append)

        Dim strError As String
        strError = Err.Number & ": " & Err.Description

        ' WriteLine separates the fields with commas and puts strings in quotes, giving one record
        ' per call that Input can read back.
        WriteLine(1, Now, strProcName, strError)
        FileClose(1)
    End Function
    ''' <summary>
    ''' Uses the same file and record layout as LogError, but the third field is the exception's
    ''' stack trace instead of Err. The empty Catch stops a failure while logging from raising a
    ''' second error.
    ''' </summary>
    Public Shared Function LogException(ByVal strProcName As String, ByVal ex As Exception)
        Try
            Dim strFile As String
            strFile = System.Windows.Forms.Application.StartupPath & "\TPIT ErrorLog.txt"
            FileOpen(1, strFile, OpenMode.Append)
            WriteLine(1, Now, strProcName, ex.StackTrace.ToString)
            FileClose(1)
        Catch
        End Try

    End Function
    ''' <summary>
    ''' Reports a caught exception the way ReportErrors reports the Err object: its message in a
    ''' warning box.
    ''' </summary>
    Public Shared Sub ReportException(ByVal ex As Exception)
        MsgBox(ex.Message, 48, "TaxPro IT - Error")
    End Sub
    ''' <summary>
    ''' Form of ReportErrors that the screens call with the procedure's name (and the Err object):
    ''' the name goes to the error log, then the error is reported as ReportErrors does.
    ''' </summary>
    Public Shared Sub ReportErrors(ByVal strProcName As String, Optional ByVal objErr As ErrObject = Nothing)
        ' The log record is written before ReportErrors shows a message box and waits for the
        ' user.
        LogError(strProcName)
        ReportErrors()
    End Sub
End Class
