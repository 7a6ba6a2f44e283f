' Holds the program's shared state and a few helpers used across forms: connection settings and
' the open database connection, the current spreadsheet, the application-settings table, and fixed
' state and country lists. MakeConnection opens either a SQL Server or a MySQL connection from
' strRegConnectionString, chosen by blnIsMySql, so both must be set before it is called.
' InsertRows and DeleteRows work on a FarPoint spread passed in as a plain Control and leave the
' sheet they touched in sprSpreadSheet. CreateApplicationSetting must run before
' AddUpdateApplicationSetting, which reads the first table of dsApplicationSetting and saves the
' whole DataSet to XML after each change.
Imports System.Data.OleDb
Imports System.Globalization
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Imports System.Data.Odbc
Imports Microsoft.VisualBasic.FileIO

Partial Module TPITRMod1

    Public intAssesseeNo As Integer 'Contains id (Primary key) of TblAsseeMaster'
    Public strAY, strsql, strFY As String
    Public DBPath, ErrorFileName, strErrDetails As String
    Public StrSqlConnection As String
    ''' <summary>
    ''' Filled by MakeConnection only when blnIsMySql is False; cnTPITMysql is filled in the other
    ''' case.
    ''' </summary>
    Public cnTPIT As SqlConnection
    Public cnTPITMysql As MySqlConnection

    ''' <summary>
    ''' Overwritten by InsertRows and DeleteRows with the sheet they last acted on.
    ''' </summary>
    Public sprSpreadSheet As SheetView
    Public activeSpread As Control
    Public intAuthenticationMode As Integer
    Public strUserID As String
    Public strPassword As String
    Public strSQLServerName, strSqlAssessee, strQsql, strPCname As String
    Public struserDomainName, strRegConnectionString, strCnTaxPorIconnect As String
    Public strFormToPrint As String
    Public LicenseType As String
    Public strITRFile As String
    Public intInstallationType As Integer
    Public blnImportITR As Boolean
    Public blnSaveinDB As Boolean
    Public blnITRU As Boolean

    ''' <summary>
    ''' Passing False as the second argument makes date and number formatting follow plain en-GB
    ''' rules and ignore the user's own Windows regional overrides.
    ''' </summary>
    Public UK_Culture As Object = New CultureInfo("en-GB", False)
    Public dtAssesseeInfo As New DataTable
    ''' <summary>
    ''' Gets its single table from CreateApplicationSetting; AddUpdateApplicationSetting reads it as
    ''' Tables(0).
    ''' </summary>
    Public dsApplicationSetting As DataSet = New DataSet()
    Public dtOption As DataTable = New DataTable()
    Public DicExemptItemList As New Dictionary(Of String, String)
    ''' <summary>
    ''' Decides which provider MakeConnection opens and which connection object its error path
    ''' closes.
    ''' </summary>
    Public blnIsMySql As Boolean = False
    Public dtScheduleSH_AL As New DataTable

    Public arrStateList() As String = {"Andmaan And Nicobar Island", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Dadra And Nagar Haveli", "Daman And Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Karnataka", "Kerala", "Lakshwadeep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Pondicherry", "Punjab", "Rajasthan", "Sikkim", "TamilNadu", "Tripura", "Uttar Pradesh", "West Bengal", "Chhatisgarh", "Uttarakhand", "Jharkhand", "Telangana", "Ladakh", "State outside India"}
    ''' <summary>
    ''' Each entry is a name and a number joined by a hyphen; some names contain hyphens themselves,
    ''' as in "GUINEA-BISSAU-245", so the number is what follows the last hyphen.
    ''' </summary>
    Public arrCountryList() As String = {"AFGHANISTAN-93", "ALBANIA-355", "ALGERIA-213", "ANDORRA-376", "ANGOLA-244", "ANTIGUA AND BARBUDA-1268", "ARGENTINA-54", "ARMENIA-374", "AUSTRALIA-61", "AUSTRIA-43", "AZERBAIJAN REPUBLIC-994", "BAHAMAS-1242", "BAHRAIN-973", "BANGLADESH-880", "BARBADOS-1246", "BELARUS-375", "BELGIUM-32", "BELIZE-501", "BENIN-229", "BHUTAN-975", "BOLIVIA-591", "BOSNIA AND HERZEGOVINA-387", "BOTSWANA-267", "BRAZIL-55", "BRUNEI DARUSSALAM-673", "BULGARIA-359", "BURKINA FASO-226", "BURUNDI-257", "CAMBODIA-855", "CAMEROON-237", "CANADA-1", "CAPE VERDE-238", "CENTRAL AFRICAN REPUBLIC-236", "CHAD-235", "CHILE-56", "CHINA-86", "COLOMBIA-57", "COMOROS-270", "CONGO, REPUBLIC OF THE...-242", "COSTA RICA-506", "COTE D'IVOIRE (IVORY COAST)-225", "CROATIA-385", "CUBA-53", "CYPRUS-357", "CZECH REPUBLIC-420", "DEMOCRATIC PEOPLE'S REPUBLIC OF KOREA (NORTH KOREA)-850", "DEMOCRATIC REPUBLIC OF THE CONGO-242", "DENMARK-45", "DJIBOUTI-253", "DOMINICCAN REPUBLIC-1809", "DOMINICA-1767", "EAST TIMOR-670", "ECUADOR-593", "EGYPT-20", "EL SALVADOR-503", "EQUATORIAL GUINEA-240", "ERITREA-291", "ETHIOPIA-251", "FIJI ISLANDS-679", "FINLAND-358", "FRANCE-33", "GABONESE REPUBLIC-241", "GAMBIA-220", "GEORGIA-995", "GERMANY-49", "GHANA-233", "GREECE-30", "GRENADA-1473", "GUATEMALA-502", "GUINEA-BISSAU-245", "GUINEA REPUBLIC-224", "GUYANA REPUBLIC-592", "HAITI REPUBLIC-509", "HONDURAS-504", "HONG KONG-852", "HUNGARY-36", "ICELAND-354", "INDIA-91", "INDONESIA-62", "IRAN-98", "IRAQ-964", "IRELAND-353", "ISRAEL-972", "ITALY-5", "IVORY COAST (COTE D' IVORIE)-225", "JAMAICA-1876", "JAPAN-81", "JORDAN-962", "KAMPUCHEA (CAMBODIA)-855", "KAZAKHSTAN-7", "KENYA-254", "KIRGHISTAN-996", "KIRIBATI-686", "KUWAIT-965", "LAOS-856", "LATVIA-371", "LEBANON-961", "LESOTHO-266", "LIBERIA-231", "LIBYA-218", "LIECHTENSTEIN-423", "LITHUANIA-370", "LUXUMBURG-352", "MACEDONIA-389", "MADAGASCAR-261", "MALAWI-265", "MALAYSIA-60", "MALDIVES-960", "MALI-223", "MALTA-356", "MONGOLIA-976", "MARSHALL ISLANDS-692", "MAURITANIA-222", "MAURITIUS-230", "MEXICO-52", "MICRONESIA, FEDERATED STATES OF...-691", "MOLDOVA-373", "MONACO-377", "MONTENEGRO-382", "MOROCCO-212", "MOZAMBIQUE-258", "MYANMAR-95", "NAMIBIA-264", "NAURU-674", "NEPAL-977", "NETHERLANDS-31", "NEW ZEALAND-64", "NICARAGUA-505", "NIGER-227", "NIGERIA-234", "NORTH KOREA-850", "NORWAY-47", "OMAN-968", "PAKISTAN-92", "PALAU-680", "PANAMA-507", "PAPUA NEW GUINEA-675", "PARAGUAY-595", "PERU-51", "PHILIPPINES-63", "POLAND-48", "PORTUGAL-14", "QATAR-974", "REPUBLIC OF KOREA (SOUTH KOREA)-82", "ROMANIA-40", "RUSSIAN FEDERATION-8", "RWANDESE REPUBLIC-250", "SAINT KITTS AND NEVIS-1869", "SAINT LUCIA-1758", "SAINT TOME & PRINCEP-239", "SAINT VINCENT AND THE GRENADINES-1784", "SAMOA WESTERN-685", "SAN MARINO-378", "SAO TOME AND PRINCIPE-239", "SAUDI ARABIA-966", "SENEGAL-221", "SEYCHELLES-248", "SIERRALEONE-232", "SINGAPORE-65", "SLOVAK REPUBLIC-421", "SLOVENIA-386", "SOLOMON ISLANDS-677", "SOMALIA DEMOCRATIC REPUBLIC-252", "SOUTH AFRICA-28", "SOUTH SUDAN-211", "SPAIN-35", "SRILANKA-94", "SUDAN-249", "SURINAM-597", "SWAZILAND-268", "SWEDEN-46", "SWITZERLAND-41", "SYRIAN ARAB REPUBLIC-963", "TAZAKISTAN-992", "THAILAND-66", "TIMOR-LESTE-670", "TOGOLESE REPUBLIC-228", "TONGA-676", "TRINIDAD AND TOBAGO-1868", "TUNISIA-216", "TURKEY-90", "TURKMENISTAN-993", "TUVALU-688", "UGANDA-256", "UKRAINE-380", "UNITED ARAB EMIRATES-971", "UNITED KINGDOM-44", "UNITED REPUBLIC OF TANZANIA-255", "UNITED STATES OF AMERICA-2", "URUGUAY-598", "UZBEKISTAN-998", "VANUATU-678", "VENEZUELA, BOLIVARIAN REPUBLIC OF...-58", "VIETNAM-84", "YEMEN-967", "YUGOSLAVIA-381", "ZAIRE-243", "ZAMBIA-260", "ZIMBABWE-263", "OTHERS-9999"}

    ''' <summary>
    ''' Win32 calls from user32 for reading and setting the 256-key keyboard state buffer.
    ''' </summary>
    Public Declare Sub GetKeyboardState Lib "user32" (ByVal lpKeyState As String)
    Public Declare Sub SetKeyboardState Lib "user32" (ByVal lpKeyState As String)

    ''' <summary>
    ''' On failure the error is reported and logged and the sub returns normally, so callers see no
    ''' exception and must not assume the connection is open.
    ''' </summary>
    Sub MakeConnection()
        On Error GoTo InnError

        ' The registry-derived string is copied into StrSqlConnection, so both hold the string
        ' used for the last attempt.
        StrSqlConnection = strRegConnectionString
        If blnIsMySql = False Then
            cnTPIT = New SqlConnection(StrSqlConnection)
            cnTPIT.Open()
        Else
            cnTPITMysql = New MySqlConnection(StrSqlConnection)
            cnTPITMysql.Open()
        End If

InnExit:
        Exit Sub

' Closes the connection object of the provider that was being opened, then resumes at InnExit so
' the sub ends after logging.
InnError:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        ClsError.ReportErrors()
        ClsError.LogError("Connection Could Not Open.")
        Resume InnExit
    End Sub


    ''' <summary>
    ''' Adds exactly one empty row directly below the active cell; for example, with row 4 active,
    ''' the new row goes in at index 5 and the old row 5 moves down to 6.
    ''' </summary>
    Sub InsertRows(ByVal crActiveControl As Control)
        Dim vSpread As FpSpread = CType(crActiveControl, FpSpread)
        sprSpreadSheet = vSpread.ActiveSheet
        Dim cr As CellRange
        cr = New CellRange(sprSpreadSheet.ActiveRowIndex + 1, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        sprSpreadSheet.AddRows(cr.Row, cr.RowCount)
    End Sub

    ''' <summary>
    ''' Removes the first selected block, or the active cell's row if nothing is selected, after a
    ''' Yes/No prompt. For example, a selection over rows 3 to 5 gives Row 3 and RowCount 3, so
    ''' three rows go.
    ''' </summary>
    Function DeleteRows(ByVal crActiveControl As Control)
        Dim vSpread As FpSpread = CType(crActiveControl, FpSpread)
        ' Uses the active sheet of the root workbook rather than vSpread.ActiveSheet, so the sheet
        ' comes from the workbook that is active at that moment.
        sprSpreadSheet = vSpread.GetRootWorkbook.GetActiveWorkbook().GetSheetView()
        Dim cr As CellRange
        If sprSpreadSheet.IsBlockSelected Then
            cr = sprSpreadSheet.GetSelection(0)
        Else
            cr = New CellRange(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        End If
        ' vbDefaultButton2 makes No the default, so pressing Enter keeps the rows.
        If MsgBox("Remove selected rows ?", vbQuestion Or vbDefaultButton2 Or vbYesNo) = vbYes Then
            sprSpreadSheet.RemoveRows(cr.Row, cr.RowCount)
        End If
        ' The selection is cleared whether or not the user confirmed.
        sprSpreadSheet.ClearSelection()
    End Function

    Sub TextBackColor(ByRef Text As Control)
        Text.BackColor = Color.FromArgb(236, 229, 255)
    End Sub

    ''' <summary>
    ''' Builds the key/value table with two untyped string columns; calling it a second time would
    ''' add another table with the same name, which DataSet refuses with an exception.
    ''' </summary>
    Public Sub CreateApplicationSetting()
        Dim dCol As DataColumn
        Dim dt As New DataTable("ApplicationSetting")
        dCol = New DataColumn("KeyName")
        dt.Columns.Add(dCol)
        dCol = New DataColumn("KeyValue")
        dt.Columns.Add(dCol)
        dsApplicationSetting.Tables.Add(dt)
    End Sub
    ''' <summary>
    ''' Updates the first row whose KeyName matches, or appends a new row when none does; either way
    ''' the full DataSet is saved to ApplicationSetting.xml beside the executable.
    ''' </summary>
    Public Sub AddUpdateApplicationSetting(ByVal KeyName As String, ByVal KeyValue As String)

        Dim dt As DataTable = dsApplicationSetting.Tables(0)
        ' The count taken before adding is the index of the row about to be appended; with 3
        ' existing rows the new row is at index 3.
        Dim i As Int16 = dt.Rows.Count

        If dt.Select("KeyName = '" + KeyName + "'").Length > 0 Then
            dt.Select("KeyName = '" + KeyName + "'")(0)("KeyValue") = KeyValue
        Else
            i = i
            dt.Rows.Add(dt.NewRow())
            dt.Rows(i)(0) = KeyName
            dt.Rows(i)(1) = KeyValue
        End If

        ' Saving on each call keeps the file in step with the table but rewrites the whole file
        ' every time.
        dsApplicationSetting.WriteXml(Application.StartupPath + "\ApplicationSetting.xml")
    End Sub

    Public Sub OldITRMsg()
        MsgBox("Retun form in Old Format of AY 2020-21. New ITR form for AY 2021-22 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", vbInformation)
    End Sub

End Module
