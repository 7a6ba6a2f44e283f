' Shared state and helper routines for a desktop program. The public fields hold connection
' objects, the active fiscal year and assessee, the current spread sheet and loaded settings;
' other code sets them, and the helpers here read them. The helpers do several jobs: look up
' address master rows in a local SQLite file, insert, delete, colour and print rows in FarPoint
' spreads, export sheets to HTML or Excel, map state, country, unit and form codes to names, check
' PAN-style identifiers and strip unwanted characters from text. Some calls depend on order.
' CreateApplicationSetting must run before AddUpdateApplicationSetting or CheckWebBrowser, because
' both read Tables(0). activeSpread must be set before ExportSpreadsheetToExcel or
' PrintSpreadSheet runs. blnIsMySql picks which connection DeleteAndSetNewSrNo uses.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.IO
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports CrystalDecisions.CrystalReports.Engine
Imports HtmlAgilityPack
Imports Microsoft.Office.Interop

Module DorraRex

    ''' <summary>
    ''' Window identifiers numbered from 1, so a zero in an Integer such as NavigationVariable
    ''' matches no member.
    ''' </summary>
    Public Enum NavigationWindow
        AddCA = 1
        UploadForm = 2
        ApproveForm = 3
        UploadedForm = 4
        ACKDetails = 5
        DownloadUpdate = 6
    End Enum

    Public UserCompName As String

    Public strInstallationType As String
    Public intSQLServerType As Integer           '1 = LOCAL, 2 = LAN
    Public strSQLServerName As String
    Public intAuthenticationMode As Integer      '1 = WINDOWS, 2 = SQL SERVER
    Public strUserID As String
    Public strPassword As String
    Public strSqlConnection As String
    ''' <summary>
    ''' Shared SQL Server command and reader fields; any routine that reuses them replaces what
    ''' another routine left there.
    ''' </summary>
    Public sqlCmdTPIT As SqlCommand
    Public sqlReaderTPIT As SqlDataReader
    ''' <summary>
    ''' Scratch SQL text shared across the program; DeleteAndSetNewSrNo and GetSharedFolderPath
    ''' overwrite it, so it only holds the last statement built.
    ''' </summary>
    Public StrSql As String
    Public strSqlAssessee As String
    Public strQsql As String
    Public sqlCon As SqlClient.SqlConnection
    ''' <summary>
    ''' SQL Server connection used by DeleteAndSetNewSrNo when blnIsMySql is False; it is opened on
    ''' demand there and left open afterwards.
    ''' </summary>
    Public cnTPIT As SqlConnection
    ''' <summary>
    ''' MySQL connection used by DeleteAndSetNewSrNo when blnIsMySql is True; like cnTPIT, it is
    ''' opened on demand and not closed.
    ''' </summary>
    Public cnTPITMysql As MySqlConnection
    Public strRegConnectionString As String
    Public blnForm3CB3CD As Boolean
    ''' <summary>
    ''' Sheet references kept for the rest of the program; InsertRows and DeleteRows overwrite
    ''' sprSpreadSheet with the sheet they just worked on.
    ''' </summary>
    Public sprActiveSheet As SheetView
    ''' <summary>
    ''' The spread control last made active; ExportSpreadsheetToExcel and PrintSpreadSheet branch on
    ''' its Name, so it must not be Nothing when they run.
    ''' </summary>
    Public activeSpread As Control
    ''' <summary>
    ''' Fiscal year text in the same "YYYY-YY" form as strFYList; GetDayFromDate reads the two
    ''' characters at offset 5 as the closing year.
    ''' </summary>
    Public strFY As String
    Public strPreFY As String
    ''' <summary>
    ''' Assessee key held as a Double and written into SQL with ToString by DeleteAndSetNewSrNo, so
    ''' a whole number such as 12 appears as "12".
    ''' </summary>
    Public intAssesseeNo As Double
    Public intPANStatusType As Byte
    Public blnCustomize As String
    Public dtAssessee As DataTable
    Public dtAssetName As DataTable
    Public cnOleAssessee As OleDbConnection
    Public cnOleTPAdmin As OleDbConnection
    Public cnOleTPIT As OleDbConnection
    Public cnOleAudit As OleDbConnection
    Public cnOleFinDeskTop As OleDbConnection
    Public strLicense As String
    ''' <summary>
    ''' Sheet most recently touched by InsertRows or DeleteRows; each call replaces it.
    ''' </summary>
    Public sprSpreadSheet As SheetView
    Public DBPath As String
    ''' <summary>
    ''' License states numbered from 1; LicenseType stays 0, which is not a member, until something
    ''' assigns it.
    ''' </summary>
    Public Enum License_Type
        DEMO_ACTIVE = 1
        DEMO_EXPIRED = 2
        LIC_VER = 3
    End Enum
    Public LicenseType As License_Type
    Public strSharedFolderPath As String
    Public strUserDOI As String
    Public strAssesseeUserID As String
    Public strAssesseeUserPassword As String
    Public strAssesseeUserDOI As String
    Public strFormToPrint As String
    Public blnGoldIT As Boolean
    Public blnLicVersion As Boolean
    Public intHorzAccID As Integer
    Public intDetailRowNo As Integer
    Public intDetailColNo As Integer
    Public strDetailsAcType As String
    Public strUserPassword As String
    ''' <summary>
    ''' Integer counterpart of the NavigationWindow values; its default of 0 matches none of them.
    ''' </summary>
    Public NavigationVariable As Integer
    ''' <summary>
    ''' Crystal report object handed between forms for preview; nothing in this module sets it.
    ''' </summary>
    Public ReportToPreview As ReportClass
    Public blnDepr1 As Boolean
    Public blnDepr2 As Boolean
    Public IsSprPLACCOUNT As Boolean
    Public IsSprBALSHEET As Boolean
    ''' <summary>
    ''' Becomes True only in GetSharedFolderPath when the SaveFileDB option reads "Yes"; nothing
    ''' here sets it back to False.
    ''' </summary>
    Public blnSaveinDB As Boolean = False
    ''' <summary>
    ''' Starts with no tables. CreateApplicationSetting adds the one table that
    ''' AddUpdateApplicationSetting and CheckWebBrowser reach through Tables(0), and the whole set
    ''' is serialised to ApplicationSetting.xml.
    ''' </summary>
    Public dsApplicationSetting As New DataSet
    ''' <summary>
    ''' Replaced by the result table each time GetSharedFolderPath runs.
    ''' </summary>
    Public dtOption As New DataTable
    ''' <summary>
    ''' Fiscal years from newest to oldest, each as four-digit start year, hyphen, two-digit end
    ''' year; for example "2024-25" has "25" at offset 5, which GetDayFromDate depends on.
    ''' </summary>
    Public strFYList() As String = {"2026-27", "2025-26", "2024-25", "2023-24", "2022-23", "2021-22", "2020-21", "2019-20", "2018-19", "2017-18", "2016-17", "2015-16", "2014-15", "2013-14"}
    Public strForm As String = Nothing
    Public strAY As String = Nothing
    Public blnStartAssesseeIndex As Boolean = False
    ''' <summary>
    ''' Selects the MySQL branch in DeleteAndSetNewSrNo; when False the SQL Server connection cnTPIT
    ''' is used.
    ''' </summary>
    Public blnIsMySql As Boolean = False

    ''' <summary>
    ''' Code lists of the same type that loaddistrict, loadState, loadlocality and loadpostoffice
    ''' accept.
    ''' </summary>
    Public DistrictCodeList As New List(Of String)
    Public StateCodeList As New List(Of String)
    Public LocalityCodeList As New List(Of String)
    Public PostOfficeCodeList As New List(Of String)

    ''' <summary>
    ''' State names in title case; EncodeState uppercases its argument before matching, so an entry
    ''' such as "West Bengal" becomes "WEST BENGAL" and maps to "32".
    ''' </summary>
    Public arrStateList() As String = {"Andmaan And Nicobar Island", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Dadra And Nagar Haveli", "Daman And Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Karnataka", "Kerala", "Lakshwadeep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Pondicherry", "Punjab", "Rajasthan", "Sikkim", "TamilNadu", "Tripura", "Uttar Pradesh", "West Bengal", "Chhattisgarh", "Uttarachal", "Jharkhand", "Telangana", "Ladakh", "State outside India"}

    ''' <summary>
    ''' Each entry is a name, a hyphen and a dialling-style code; GetCountry_Code takes the second
    ''' hyphen-separated piece, so "INDIA-91" yields "91".
    ''' </summary>
    Public arrCountryList() As String = {"AFGHANISTAN-93", "ALBANIA-355", "ALGERIA-213", "ANDORRA-376", "ANGOLA-244", "ANTIGUA AND BARBUDA-1268", "ARGENTINA-54", "ARMENIA-374", "AUSTRALIA-61", "AUSTRIA-43", "AZERBAIJAN REPUBLIC-994", "BAHAMAS-1242", "BAHRAIN-973", "BANGLADESH-880", "BARBADOS-1246", "BELARUS-375", "BELGIUM-32", "BELIZE-501", "BENIN-229", "BHUTAN-975", "BOLIVIA-591", "BOSNIA AND HERZEGOVINA-387", "BOTSWANA-267", "BRAZIL-55", "BRUNEI DARUSSALAM-673", "BULGARIA-359", "BURKINA FASO-226", "BURUNDI-257", "CAMBODIA-855", "CAMEROON-237", "CANADA-1", "CAPE VERDE-238", "CENTRAL AFRICAN REPUBLIC-236", "CHAD-235", "CHILE-56", "CHINA-86", "COLOMBIA-57", "COMOROS-270", "CONGO, REPUBLIC OF THE...-242", "COSTA RICA-506", "COTE D'IVOIRE (IVORY COAST)-225", "CROATIA-385", "CUBA-53", "CYPRUS-357", "CZECH REPUBLIC-420", "DEMOCRATIC PEOPLE'S REPUBLIC OF KOREA (NORTH KOREA)-850", "DEMOCRATIC REPUBLIC OF THE CONGO-242", "DENMARK-45", "DJIBOUTI-253", "DOMINICCAN REPUBLIC-1809", "DOMINICA-1767", "EAST TIMOR-670", "ECUADOR-593", "EGYPT-20", "EL SALVADOR-503", "EQUATORIAL GUINEA-240", "ERITREA-291", "ETHIOPIA-251", "FIJI ISLANDS-679", "FINLAND-358", "FRANCE-33", "GABONESE REPUBLIC-241", "GAMBIA-220", "GEORGIA-995", "GERMANY-49", "GHANA-233", "GREECE-30", "GRENADA-1473", "GUATEMALA-502", "GUINEA-BISSAU-245", "GUINEA REPUBLIC-224", "GUYANA REPUBLIC-592", "HAITI REPUBLIC-509", "HONDURAS-504", "HUNGARY-36", "ICELAND-354", "INDIA-91", "INDONESIA-62", "IRAN-98", "IRAQ-964", "IRELAND-353", "ISRAEL-972", "ITALY-5", "IVORY COAST (COTE D' IVORIE)-225", "JAMAICA-1876", "JAPAN-81", "JORDAN-962", "KAMPUCHEA (CAMBODIA)-855", "KAZAKHSTAN-7", "KENYA-254", "KIRGHISTAN-996", "KIRIBATI-686", "KUWAIT-965", "LAOS-856", "LATVIA-371", "LEBANON-961", "LESOTHO-266", "LIBERIA-231", "LIBYA-218", "LIECHTENSTEIN-423", "LITHUANIA-370", "LUXUMBURG-352", "MACEDONIA-389", "MADAGASCAR-261", "MALAWI-265", "MALAYSIA-60", "MALDIVES-960", "MALI-223", "MALTA-356", "MONGOLIA-976", "MARSHALL ISLANDS-692", "MAURITANIA-222", "MAURITIUS-230", "MEXICO-52", "MICRONESIA, FEDERATED STATES OF...-691", "MOLDOVA-373", "MONACO-377", "MONTENEGRO-382", "MOROCCO-212", "MOZAMBIQUE-258", "MYANMAR-95", "NAMIBIA-264", "NAURU-674", "NEPAL-977", "NETHERLANDS-31", "NEW ZEALAND-64", "NICARAGUA-505", "NIGER-227", "NIGERIA-234", "NORTH KOREA-850", "NORWAY-47", "OMAN-968", "PAKISTAN-92", "PALAU-680", "PANAMA-507", "PAPUA NEW GUINEA-675", "PARAGUAY-595", "PERU-51", "PHILIPPINES-63", "POLAND-48", "PORTUGAL-14", "QATAR-974", "REPUBLIC OF KOREA (SOUTH KOREA)-82", "ROMANIA-40", "RUSSIAN FEDERATION-8", "RWANDESE REPUBLIC-250", "SAINT KITTS AND NEVIS-1869", "SAINT LUCIA-1758", "SAINT TOME & PRINCEP-239", "SAINT VINCENT AND THE GRENADINES-1784", "SAMOA WESTERN-685", "SAN MARINO-378", "SAO TOME AND PRINCIPE-239", "SAUDI ARABIA-966", "SENEGAL-221", "SEYCHELLES-248", "SIERRALEONE-232", "SINGAPORE-65", "SLOVAK REPUBLIC-421", "SLOVENIA-386", "SOLOMON ISLANDS-677", "SOMALIA DEMOCRATIC REPUBLIC-252", "SOUTH AFRICA-28", "SOUTH SUDAN-211", "SPAIN-35", "SRILANKA-94", "SUDAN-249", "SURINAM-597", "SWAZILAND-268", "SWEDEN-46", "SWITZERLAND-41", "SYRIAN ARAB REPUBLIC-963", "TAZAKISTAN-992", "THAILAND-66", "TIMOR-LESTE-670", "TOGOLESE REPUBLIC-228", "TONGA-676", "TRINIDAD AND TOBAGO-1868", "TUNISIA-216", "TURKEY-90", "TURKMENISTAN-993", "TUVALU-688", "UGANDA-256", "UKRAINE-380", "UNITED ARAB EMIRATES-971", "UNITED KINGDOM-44", "UNITED REPUBLIC OF TANZANIA-255", "UNITED STATES OF AMERICA-2", "URUGUAY-598", "UZBEKISTAN-998", "VANUATU-678", "VENEZUELA, BOLIVARIAN REPUBLIC OF...-58", "VIETNAM-84", "YEMEN-967", "YUGOSLAVIA-381", "ZAIRE-243", "ZAMBIA-260", "ZIMBABWE-263", "OTHERS-9999"}

    ''' <summary>
    ''' TextChanged handler helper that rebuilds the box text from its digits plus a minus sign
    ''' allowed only as the first character. For example, "12a3" becomes "123" and "4-5" becomes
    ''' "45".
    ''' </summary>
    Public Sub AllowOnlyNumbersTextChanged(txt As TextBox)
        Dim validText As String = ""
        ' Each character is tested in order, so a minus at index 0 survives and a minus anywhere
        ' else is dropped.
        For i As Integer = 0 To txt.Text.Length - 1
            Dim c As Char = txt.Text(i)
            If Char.IsDigit(c) Then
                validText &= c
            ElseIf c = "-"c AndAlso i = 0 AndAlso Not validText.Contains("-") Then
                validText &= c
            End If
        Next
        ' Text is only rewritten when something was removed. Assigning Text raises TextChanged
        ' again, and on that second pass the text is already valid, so the handler stops instead
        ' of looping.
        If txt.Text <> validText Then
            ' The caret position is saved before the text is replaced, because assigning Text
            ' resets it.
            Dim oldSelectionStart As Integer = txt.SelectionStart
            txt.Text = validText
            ' The caret moves back one place to make up for the removed character and is clamped
            ' between 0 and the new length. Typing "a" after "12" leaves the caret at 3; the text
            ' becomes "12" and the caret goes to 2, the end.
            txt.SelectionStart = Math.Max(0, Math.Min(oldSelectionStart - 1, txt.Text.Length))
        End If
    End Sub

    Public Function loadlocality(lstLocality As List(Of String)) As DataTable
        Dim dt As New DataTable()
        Dim locality As String = ""
        Dim intParam As Integer = 0
        ' Only the count of items matters in this loop; the values themselves are bound later by
        ' index.
        For Each localitycode As String In lstLocality
            If String.IsNullOrEmpty(locality) Then
                locality = "@p" & intParam
            Else
                locality += ",@p" & intParam
            End If
            intParam += 1
        Next

        ' An empty placeholder list means the list had no items; an IN clause with nothing inside
        ' is not valid SQL, so the query is skipped.
        If Not String.IsNullOrEmpty(locality) Then
            ' The SQLite file sits in a Report folder under the executable's folder, so the lookup
            ' works wherever the program is installed as long as that file ships with it.
            Dim address As String = Application.StartupPath + "\Report\address.db"
            Dim connectionString As String = "Data Source=" & address & ";Version=3;"
            Dim query As String = "select * from locality_mstr where locality_cd In (" & locality & ")"
            Try
                Using connection As New SQLiteConnection(connectionString)
                    Using command As New SQLiteCommand(query, connection)
                        ' The loop runs to intParam - 1, so parameter names line up one-to-one
                        ' with the placeholders built above; for example, @p2 is bound to list
                        ' item 2.
                        For intIndex As Integer = 0 To intParam - 1
                            command.Parameters.AddWithValue("@p" & intIndex, lstLocality(intIndex))
                        Next
                        ' The connection is opened explicitly before Fill runs. All three Using
                        ' blocks dispose the adapter, command and connection even if Fill throws.
                        connection.Open()
                        Using reader As New SQLiteDataAdapter(command)
                            reader.Fill(dt)
                        End Using
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Same parameterised IN lookup as loadlocality, here against district_mstr by district_cd; an
    ''' empty list or any error returns an empty or partly filled table.
    ''' </summary>
    Public Function loaddistrict(lstDistrict As List(Of String)) As DataTable
        Dim dt As New DataTable()
        Dim district As String = ""
        Dim intParam As Integer = 0

        For Each distcode As String In lstDistrict
            If String.IsNullOrEmpty(district) Then
                district = "@p" & intParam
            Else
                district += ",@p" & intParam
            End If
            intParam += 1
        Next

        If Not String.IsNullOrEmpty(district) Then
            Dim address As String = Application.StartupPath + "\Report\address.db"
            Dim connectionString As String = "Data Source=" & address & ";Version=3;"
            Dim query As String = "select * from district_mstr where district_cd In (" & district & ")"
            Try
                Using connection As New SQLiteConnection(connectionString)
                    Using command As New SQLiteCommand(query, connection)
                        ' Parameter @pN takes item N of lstDistrict, matching the placeholder
                        ' string built in the loop above.
                        For intIndex As Integer = 0 To intParam - 1
                            command.Parameters.AddWithValue("@p" & intIndex, lstDistrict(intIndex))
                        Next
                        connection.Open()
                        Using reader As New SQLiteDataAdapter(command)
                            reader.Fill(dt)
                        End Using
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If

        Return dt
    End Function

    ''' <summary>
    ''' Same parameterised IN lookup as loadlocality, here against post_office_mstr by
    ''' post_office_cd, with the same handling of empty lists and errors.
    ''' </summary>
    Public Function loadpostoffice(lstpostoffice As List(Of String)) As DataTable
        Dim dt As New DataTable()
        Dim postoffice As String = ""
        Dim intParam As Integer = 0

        For Each postcode As String In lstpostoffice
            If String.IsNullOrEmpty(postoffice) Then
                postoffice = "@p" & intParam
            Else
                postoffice += ",@p" & intParam
            End If
            intParam += 1
        Next

        If Not String.IsNullOrEmpty(postoffice) Then
            Dim address As String = Application.StartupPath + "\Report\address.db"
            Dim connectionString As String = "Data Source=" & address & ";Version=3;"
            Dim query As String = "select * from post_office_mstr where post_office_cd In (" & postoffice & ")"
            Try
                Using connection As New SQLiteConnection(connectionString)
                    Using command As New SQLiteCommand(query, connection)
                        ' Binds each post office code to the placeholder with the same index.
                        For intIndex As Integer = 0 To intParam - 1
                            command.Parameters.AddWithValue("@p" & intIndex, lstpostoffice(intIndex))
                        Next
                        connection.Open()
                        Using reader As New SQLiteDataAdapter(command)
                            reader.Fill(dt)
                        End Using
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If

        Return dt
    End Function

    ''' <summary>
    ''' Same parameterised IN lookup as loadlocality, here against state_mstr by state_cd, with the
    ''' same handling of empty lists and errors.
    ''' </summary>
    Public Function loadState(lstState As List(Of String)) As DataTable
        Dim dt As New DataTable()

        Dim strstate As String = ""
        Dim intParam As Integer = 0
        For Each statecode As String In lstState
            If String.IsNullOrEmpty(strstate) Then
                strstate = "@p" & intParam
            Else
                strstate += ",@p" & intParam
            End If
            intParam += 1
        Next
        If Not String.IsNullOrEmpty(strstate) Then
            Dim address As String = Application.StartupPath + "\Report\address.db"
            Dim connectionString As String = "Data Source=" & address & ";Version=3;"
            Dim query As String = "select * from state_mstr where state_cd In (" & strstate & ")"
            Try
                Using connection As New SQLiteConnection(connectionString)
                    Using command As New SQLiteCommand(query, connection)
                        ' Binds each state code to the placeholder with the same index.
                        For intIndex As Integer = 0 To intParam - 1
                            command.Parameters.AddWithValue("@p" & intIndex, lstState(intIndex))
                        Next
                        connection.Open()
                        Using reader As New SQLiteDataAdapter(command)
                            reader.Fill(dt)
                        End Using
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If
        Return dt
    End Function

    ''' <summary>
    ''' To insert a row below the active row
    ''' </summary>
    ''' <param name="crActiveControl">Current Cell Being Selected</param>
    Public Function InsertRows(crActiveControl As Control)

        ' The control passed in is assigned to an FpSpread without a check, so it must be a spread
        ' control.
        Dim spdCurrentSpread As FpSpread
        Dim crSelectionModel As CellRange
        spdCurrentSpread = crActiveControl
        ' Replaces the module-level sprSpreadSheet with this spread's active sheet, which other
        ' code may read afterwards.
        sprSpreadSheet = spdCurrentSpread.ActiveSheet
        ' The range starts one row below the active row and is one row tall, so one blank row is
        ' added there; with row 4 active, the new row becomes index 5 and the old row 5 moves to
        ' 6.
        crSelectionModel = New CellRange(sprSpreadSheet.ActiveRowIndex + 1, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        sprSpreadSheet.AddRows(crSelectionModel.Row,
                               crSelectionModel.RowCount)

    End Function

    Public Function InsertRowsAbove(crActiveControl As Control)
    End Function

    ''' <summary>
    ''' Turns a three-digit unit code into "code-name" text, for example "109" to "109-Ton". A code
    ''' not listed leaves the function result unassigned, so the caller gets Nothing.
    ''' </summary>
    Function PopulateUnit(UnitCode As String) As String
        Select Case UnitCode
            Case "101"
                PopulateUnit = "101-Gms"
            Case "102"
                PopulateUnit = "102-Kilograms"
            Case "103"
                PopulateUnit = "103-Liter"
            Case "104"
                PopulateUnit = "104-Kiloliter"
            Case "105"
                PopulateUnit = "105-Meter"
            Case "106"
                PopulateUnit = "106-kilometer"
            Case "107"
                PopulateUnit = "107-Numbers"
            Case "108"
                PopulateUnit = "108-Quintal"
            Case "109"
                PopulateUnit = "109-Ton"
            Case "110"
                PopulateUnit = "110-Pound"
            Case "111"
                PopulateUnit = "111-Milligrams"
            Case "112"
                PopulateUnit = "112-Carat"
            Case "113"
                PopulateUnit = "113-Numbers(1000s)"
            Case "114"
                PopulateUnit = "114-Kwatt"
            Case "115"
                PopulateUnit = "115-Mwatt"
            Case "116"
                PopulateUnit = "116-Inch"
            Case "117"
                PopulateUnit = "117-Feet"
            Case "118"
                PopulateUnit = "118-Sqft"
            Case "119"
                PopulateUnit = "119-Acre"
            Case "120"
                PopulateUnit = "120-Cubicft"
            Case "121"
                PopulateUnit = "121-Sqmeter"
            Case "122"
                PopulateUnit = "122-Cubicmeter"
            Case "999"
                PopulateUnit = "999-Residual"
        End Select
    End Function
    ''' <summary>
    ''' To Delete the Current Selected Row
    ''' </summary>
    ''' <param name="crActiveControl">Current Cell Being Selected</param>

    Public Function DeleteRows(crActiveControl As Control)

        ' The passed control must be an FpSpread. The sheet actually worked on is taken from its
        ' root workbook's active workbook, not from the control's ActiveSheet.
        Dim spdCurrentSpread As FpSpread
        Dim crSelectionModel As CellRange
        spdCurrentSpread = crActiveControl
        'To remove the Range selected by Ctrl+Mouse
        sprSpreadSheet = spdCurrentSpread.GetRootWorkbook.GetActiveWorkbook.GetSheetView
        ' With a block selection, only the first range is used; a Ctrl+click multi-range selection
        ' deletes just the rows of that first range.
        If sprSpreadSheet.IsBlockSelected Then
            crSelectionModel = sprSpreadSheet.GetSelection(0)
        Else
            ' Without a block selection, only the active row is removed, as a range of one row
            ' starting at ActiveRowIndex.
            crSelectionModel = New CellRange(sprSpreadSheet.ActiveRowIndex,
                                       sprSpreadSheet.ActiveColumnIndex,
                                       1, 1)
        End If

        ' DefaultButton2 makes "No" the default, so pressing Enter keeps the rows.
        If MsgBox("Remove selected rows ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            sprSpreadSheet.RemoveRows(crSelectionModel.Row,
                                      crSelectionModel.RowCount)
        End If
        ' The selection is cleared whether or not the user confirmed.
        sprSpreadSheet.ClearSelection()
    End Function

    ''' <summary>
    ''' Removes the row with the given serial number for the current assessee (intAssesseeNo) and
    ''' year (strAY), then moves every higher serial down by one so the numbers stay contiguous.
    ''' Deleting 3 from 1 to 5 leaves 1, 2, 3, 4, where the old 4 and 5 become 3 and 4. TableName
    ''' and SrNo are placed straight into the SQL text; only AY is passed as a parameter, and
    ''' Nothing becomes an empty string.
    ''' </summary>
    Public Sub DeleteAndSetNewSrNo(TableName As String, SrNo As Integer)
        If Not blnIsMySql Then
            ' Opens the shared connection if needed and leaves it open for later callers.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim fieldname As String = "SrNo"
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & fieldname & " = " & SrNo.ToString
            ' The DELETE must run before the UPDATE. Renumbering first would turn the old 4 into
            ' 3, and the DELETE would then remove both rows numbered 3.
            Dim sqlCmdSql As New SqlCommand(StrSql, cnTPIT)
            sqlCmdSql.Parameters.AddWithValue("@AY", If(strAY, ""))
            sqlCmdSql.ExecuteNonQuery()
            StrSql = "UPDATE " & TableName & " SET " & fieldname & "=" & fieldname & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & fieldname & " > " & SrNo.ToString
            sqlCmdSql = New SqlCommand(StrSql, cnTPIT)
            sqlCmdSql.Parameters.AddWithValue("@AY", If(strAY, ""))
            sqlCmdSql.ExecuteNonQuery()
        Else
            ' MySQL branch: the same DELETE then UPDATE sequence against cnTPITMysql, which is
            ' opened on demand and left open.
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim fieldname As String = "SrNo"
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & fieldname & " = " & SrNo.ToString
            Dim sqlCmdSql As New MySqlCommand(StrSql, cnTPITMysql)
            sqlCmdSql.Parameters.AddWithValue("@AY", If(strAY, ""))
            sqlCmdSql.ExecuteNonQuery()
            StrSql = "UPDATE " & TableName & " SET " & fieldname & "=" & fieldname & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & fieldname & " > " & SrNo.ToString
            sqlCmdSql = New MySqlCommand(StrSql, cnTPITMysql)
            sqlCmdSql.Parameters.AddWithValue("@AY", If(strAY, ""))
            sqlCmdSql.ExecuteNonQuery()
        End If
    End Sub

    'Set the text object to a given string
    Public Sub SetCrText(ByRef crReport As ReportDocument, strTextObjectName As String, strTextToSet As String)
        ' The object is looked up by name in the report definition and treated as a TextObject, so
        ' the name must exist in the report and must refer to a text object.
        Dim crtRepObj As TextObject
        crtRepObj = crReport.ReportDefinition.ReportObjects(strTextObjectName)
        crtRepObj.Text = strTextToSet
    End Sub

    'Format Active cell
    Public Sub TextBackColor(ByRef Text As Control)
        ' Same lavender as the alternating and minor spread rows, so a focused box matches the
        ' highlighted rows.
        Text.BackColor = Color.FromArgb(236, 229, 255)
    End Sub
    'Default Control Color 
    Public Sub TextDefaultColor(ByRef Text As Control)
        ' Returns a control to a plain white background, undoing TextBackColor.
        Text.BackColor = Color.White
    End Sub
    'Button Default Setting
    Public Sub ButtonDefaultSetting(ByRef Button As Button)
        ' Standard flat style with a transparent background undoes what ButtonMouseHoverSetting
        ' applied.
        Button.FlatStyle = FlatStyle.Standard
        Button.BackColor = Color.Transparent
    End Sub
    'Button Mouse hover Setting
    Public Sub ButtonMouseHoverSetting(ByRef Button As Button)
        Button.FlatStyle = FlatStyle.Flat
        ' The image path is relative, so it is resolved against the current working directory;
        ' Image.FromFile throws if the file is not there.
        Button.BackgroundImage = Image.FromFile("BackGround12.gif")
        Button.FlatAppearance.BorderColor = Color.Blue
    End Sub
    Public Sub ButtonTaxProSetting(ByRef Button As Button)
        ' Also loads its image from a relative path, so it fails in the same way when the working
        ' directory lacks the file.
        Button.BackgroundImage = Image.FromFile("VioletBackGround.png")
        Button.FlatAppearance.BorderColor = Color.FromArgb(200, 200, 230)
    End Sub
    'Alternate Rows Color Setting
    Public Sub SetSpreadAlternatingRowColor(ByRef sprSpread As SheetView)
        ' Colours every odd row from 1 up that is not locked, skipping row 0; with rows 0 to 5,
        ' rows 1, 3 and 5 get the colour unless locked.
        Dim intRowCount As Integer
        For intRowCount = 1 To sprSpread.RowCount - 1
            ' The active row is moved on each pass, so after the loop the sheet's active row is
            ' the last row.
            sprSpread.ActiveRowIndex = intRowCount
            If (intRowCount Mod 2) = 1 And Not sprSpread.Rows(intRowCount).Locked Then
                sprSpread.Rows(intRowCount).BackColor = Color.FromArgb(236, 229, 255)
            End If
        Next
    End Sub
    'Set Default color of whole sheet
    Public Sub SetSpreadMinorColor(ByRef sprSpread As SheetView)
        ' Colours every row from 0, including locked rows, unlike the alternating version above.
        Dim intRowCount As Integer
        For intRowCount = 0 To sprSpread.RowCount - 1
            sprSpread.Rows(intRowCount).BackColor = Color.FromArgb(236, 229, 255)
        Next
    End Sub
    ''' <summary>
    ''' Create the table for Application Setting
    ''' </summary>
    Public Sub CreateApplicationSetting()
        ' Adds a table named ApplicationSetting with text columns KeyName and KeyValue to the
        ' shared DataSet. Calling this a second time makes the DataSet reject a duplicate table
        ' name. The table is reached elsewhere as Tables(0).
        Dim dtExcludePeriod As DataTable
        Dim dcColumn As DataColumn
        dtExcludePeriod = New DataTable("ApplicationSetting")
        dcColumn = New DataColumn("KeyName")
        dtExcludePeriod.Columns.Add(dcColumn)
        dcColumn = New DataColumn("KeyValue")
        dtExcludePeriod.Columns.Add(dcColumn)
        dsApplicationSetting.Tables.Add(dtExcludePeriod)
    End Sub

    ''' <summary>
    ''' Add or Update settings in Xml
    ''' </summary>
    ''' <param name="KeyName">Key Name for Setting</param>
    ''' <param name="KeyValue">Value of the Setting</param>
    Public Sub AddUpdateApplicationSetting(ByVal KeyName As String, KeyValue As String)
        ' Updates the value of an existing key or appends a new row, then writes the whole DataSet
        ' to ApplicationSetting.xml next to the executable on every call. The key goes inside
        ' single quotes in the Select filter, so a key that contains an apostrophe breaks the
        ' filter expression.
        Dim dtSetting As DataTable
        Dim intRow As Short
        dtSetting = dsApplicationSetting.Tables(0)
        ' The row count taken before the add equals the index the new row will get; with 3 rows
        ' present, the new row lands at index 3. As a Short, it holds counts up to 32767.
        intRow = dtSetting.Rows.Count
        If dtSetting.Select("KeyName = '" & KeyName & "'").Length > 0 Then
            ' Only the first matching row is updated, so a duplicate key added some other way
            ' would keep its extra rows unchanged.
            dtSetting.Select("KeyName = '" & KeyName & "'")(0)("KeyValue") = KeyValue
            'Not Required to update intRow Variable 
        Else
            intRow = intRow
            ' The new row is added empty first and then filled by position: column 0 is KeyName
            ' and column 1 is KeyValue, matching the order in CreateApplicationSetting.
            dtSetting.Rows.Add(dtSetting.NewRow())
            dtSetting.Rows(intRow)(0) = KeyName
            dtSetting.Rows(intRow)(1) = KeyValue
        End If
        ' Saving after each change keeps the file in step with memory, but it also rewrites the
        ' whole file for every single key.
        dsApplicationSetting.WriteXml(Application.StartupPath & "\ApplicationSetting.xml")
    End Sub

    'Check the validity of PAN No.
    Public Function ValidatePAN(strPAN As String) As Boolean
        ' Checks the pattern of five letters, four digits and one letter. Letters are compared by
        ' uppercase ASCII code from 65 to 90, so lowercase input also passes. Only the first ten
        ' characters are examined, so longer input is judged on those ten. "ABCPE1234F" passes.
        Dim intI As Integer
        ValidatePAN = True
        ' Nothing compares equal to "" in Visual Basic, so a null argument also returns False
        ' here.
        If strPAN = "" Then
            ValidatePAN = False
            Exit Function
        End If

        If Len(strPAN) < 10 Then
            ValidatePAN = False
        Else
            ' Positions 1 to 5 and 10 must be letters and 6 to 9 must be numeric; the first
            ' failure ends the loop with False.
            For intI = 1 To 10
                'check for first five and tenth position in PAN (alphabet)
                Select Case intI
                    Case 1 To 5, 10
                        If Asc(UCase(Mid(strPAN, intI, 1))) < 65 Or
                            Asc(UCase(Mid(strPAN, intI, 1))) > 90 Then
                            ValidatePAN = False
                            Exit For
                        End If
                        'num.letters
                    Case 6 To 9
                        ' Each position is tested on its own with IsNumeric, so only a single
                        ' character from 0 to 9 counts as a digit.
                        If Not IsNumeric(Mid(strPAN, intI, 1)) Then
                            ValidatePAN = False
                            Exit For
                        End If
                End Select
            Next
        End If

        'check for alphabet at 4th position
        Select Case UCase(Mid(strPAN, 4, 1))
            ' The fourth character must be one of these nine letters; the empty branch keeps the
            ' result from the checks above. For input shorter than four characters, Mid returns ""
            ' and falls to Case Else.
            Case "P", "H", "C", "F", "A", "T", "B", "L", "J"
            Case Else
                ValidatePAN = False
                Exit Function
        End Select

    End Function

    Public Function FYOfDate(dtDate As Date) As String

    End Function

    ''' <summary>
    ''' On equal values the first argument is returned, which gives the same number either way.
    ''' </summary>
    Public Function MinOf2(dblVal1 As Double, dblVal2 As Double) As Double
        If dblVal1 <= dblVal2 Then
            MinOf2 = dblVal1
        Else
            MinOf2 = dblVal2
        End If
    End Function

    ''' <summary>
    ''' Takes the smaller of the first two, then compares it with the third; for 5, 2, 3 the result
    ''' is 2.
    ''' </summary>
    Public Function MinOf3(dblVal1 As Double, dblVal2 As Double, dblVal3 As Double) As Double
        Dim dblMin As Double
        If dblVal1 <= dblVal2 Then
            dblMin = dblVal1
        Else
            dblMin = dblVal2
        End If
        If dblMin <= dblVal3 Then
            MinOf3 = dblMin
        Else
            MinOf3 = dblVal3
        End If
    End Function

    ''' <summary>
    ''' On equal values the second argument is returned, which is numerically the same.
    ''' </summary>
    Public Function MaxOf2(dblVal1 As Double, dblVal2 As Double) As Double
        If dblVal1 > dblVal2 Then
            MaxOf2 = dblVal1
        Else
            MaxOf2 = dblVal2
        End If
    End Function

    ''' <summary>
    ''' Takes the larger of the first two, then compares it with the third; for 5, 2, 9 the result
    ''' is 9.
    ''' </summary>
    Public Function MaxOf3(dblVal1 As Double, dblVal2 As Double, dblVal3 As Double) As Double
        Dim dblMax As Double
        If dblVal1 > dblVal2 Then
            dblMax = dblVal1
        Else
            dblMax = dblVal2
        End If
        If dblMax > dblVal3 Then
            MaxOf3 = dblMax
        Else
            MaxOf3 = dblVal3
        End If
    End Function

    ''' <summary>
    ''' Finds the remainder above the lower multiple of ten, stores it as an Integer, and rounds up
    ''' when that remainder is 5 or more. 47 has remainder 7 and gives 50; 44 gives 40; 45 gives 50.
    ''' </summary>
    Public Function RoundNumberToNearest10(dblNumber As Double) As Double
        Dim intLastDig As Integer
        ' Assigning the Double remainder to an Integer rounds it, so 44.6 has remainder 4.6,
        ' stored as 5, and goes up to 50. Int floors negatives: for -3, Int(-0.3) is -1, the
        ' remainder is 7, and the result is 0.
        intLastDig = (dblNumber - (Int((dblNumber / 10)) * 10))
        If intLastDig >= 5 And intLastDig <> 0 Then
            RoundNumberToNearest10 = (Int((dblNumber / 10)) + 1) * 10
        Else
            RoundNumberToNearest10 = Int(dblNumber / 10) * 10
        End If
    End Function

    ''' <summary>
    ''' Writes the spread's active sheet as HTML and renames it to .xls in the folder of XlFileName.
    ''' The base name is cut at the first dot, so "report.v1.xls" becomes "report". Any error is
    ''' shown in a message box, and the method then exits.
    ''' </summary>
    Public Sub ExportheetToExcelwithMerge(strSpreadName As FpSpread, XlFileName As String)
        On Error GoTo ErrHand
        Dim sprSaveas As FpSpread
        Dim shvnew As SheetView
        Dim shvold As SheetView

        shvnew = New SheetView
        shvold = New SheetView

        sprSaveas = strSpreadName
        Dim XlFilePath As String = XlFileName
        ' A blank name skips the trimming, and the parent path of a blank name is then used as the
        ' folder.
        If Trim(XlFileName) <> "" Then
            XlFileName = My.Computer.FileSystem.GetName(XlFileName)
            XlFileName = Split(XlFileName, ".")(0)
        End If

        ' An existing .xls is deleted first because Rename below fails when the target name
        ' already exists.
        If File.Exists(My.Computer.FileSystem.GetParentPath(XlFilePath) + "\" + XlFileName + ".xls") Then
            File.Delete(My.Computer.FileSystem.GetParentPath(XlFilePath) + "\" + XlFileName + ".xls")
        End If
        ' Hiding the row header leaves it hidden on the spread in the form after the export.
        sprSaveas.ActiveSheet.RowHeader.Visible = False

        sprSaveas.ActiveSheet.SaveHtml(My.Computer.FileSystem.GetParentPath(XlFilePath) + "\" + XlFileName + ".html")
        ' The HTML file keeps its content and only gets the .xls extension, so Excel opens it as
        ' an HTML table.
        Rename(My.Computer.FileSystem.GetParentPath(XlFilePath) + "\" + XlFileName + ".html", My.Computer.FileSystem.GetParentPath(XlFilePath) + "\" + XlFileName + ".xls")
ErrExit:
        Exit Sub
ErrHand:
        MsgBox("Financial Desktop - ExportToExcelToolStripMenuItem_Click : " & vbNewLine & Err.Description)
        Resume ErrExit
    End Sub

    ''' <summary>
    ''' Combines three .xls files named strF1 to strF3, found in the folder of XlFileName, into one
    ''' workbook saved at XlFileName. They may be files written by ExportheetToExcelwithMerge. Array
    ''' slot 0 is left empty, so indexes 1 to 3 match the file numbers.
    ''' </summary>
    Public Sub mergexcelfile(XlFileName As String, strF1 As String, strF2 As String, strF3 As String)
        Dim str(3) As String
        Dim OpenFDialog As New SaveFileDialog

        str(1) = My.Computer.FileSystem.GetParentPath(XlFileName) & "\" & strF1.ToString & ".xls"
        str(2) = My.Computer.FileSystem.GetParentPath(XlFileName) & "\" & strF2.ToString & ".xls"
        str(3) = My.Computer.FileSystem.GetParentPath(XlFileName) & "\" & strF3.ToString & ".xls"

        Dim xlfilename1 As String = XlFileName
        ' An older output file is removed first so that SaveAs below does not meet an existing
        ' file.
        If File.Exists(xlfilename1) = True Then
            File.Delete(xlfilename1)
        End If
        Dim xlApp As New Excel.Application
        ' The first file becomes the destination workbook, and its sheets stay first.
        Dim xlWorkbook As Excel.Workbook = xlApp.Workbooks.Open(str(1))
        Dim xlWorkbook2 As Excel.Workbook
        Dim i As Integer = 2
        ' The loop body runs for i = 2 and i = 3: it copies sheet 1 of each file to the end of the
        ' destination, then closes that file with save set to True.
        Do
            xlWorkbook2 = xlApp.Workbooks.Open(str(i))
            xlWorkbook2.Sheets(1).copy(after:=xlWorkbook.Sheets(xlWorkbook.Sheets.Count))
            xlWorkbook2.Close(True)
            i = i + 1
        Loop While (i < 4)
        xlWorkbook2 = Nothing
        ' The merged workbook is saved in Excel's XML spreadsheet format, whatever extension
        ' XlFileName has.
        xlWorkbook.SaveAs(xlfilename1, Excel.XlFileFormat.xlXMLSpreadsheet, Excel.XlSaveAsAccessMode.xlNoChange)
        xlWorkbook.Close()
        xlWorkbook = Nothing
        ' Excel is closed before the sources are deleted, because open workbooks would keep the
        ' files locked.
        xlApp.Quit()
        xlApp = Nothing

        ' The three source files are deleted only after a successful save; a failure before this
        ' point throws out of the method and leaves them in place.
        File.Delete(str(1))
        File.Delete(str(2))
        File.Delete(str(3))

        Dim strSpreadsheet As String = ""
        If Trim(xlfilename1) <> "" Then
            strSpreadsheet = My.Computer.FileSystem.GetName(xlfilename1)
            strSpreadsheet = Split(strSpreadsheet, ".")(0)
        End If
        MsgBox("Report Successfully exported on " & My.Computer.FileSystem.GetParentPath(XlFileName), MsgBoxStyle.Information)

    End Sub


    ''' <summary>
    ''' Asks for a path, writes the active sheet as HTML under an .xls name as in
    ''' ExportheetToExcelwithMerge, then reopens it in Excel to add a heading block and a totals
    ''' row. The heading and totals come from frmFinalAccount and depend on activeSpread.Name. Any
    ''' error, including a cancelled Excel start, shows a message and exits.
    ''' </summary>
    Public Sub ExportSpreadsheetToExcel(strSpreadName As FpSpread, strFileName As String)
        On Error GoTo ErrHand

        Dim sprSaveas As FpSpread
        Dim shvnew As SheetView
        Dim shvold As SheetView

        shvnew = New SheetView
        shvold = New SheetView

        sprSaveas = strSpreadName
        Dim OpenFDialog As New SaveFileDialog
        OpenFDialog.Filter = "Microsoft Excel Files (*.xls)|*.xls"
        OpenFDialog.FilterIndex = 1
        OpenFDialog.FileName = strFileName
        ' Cancelling the dialog exits before any file is touched.
        If OpenFDialog.ShowDialog = DialogResult.Cancel Then Exit Sub

        Dim xlFileName As String = OpenFDialog.FileName
        If Trim(xlFileName) <> "" Then
            ' Only the base name before the first dot is kept; the dialog's folder is then added
            ' back in each path below.
            xlFileName = My.Computer.FileSystem.GetName(xlFileName)
            xlFileName = Split(xlFileName, ".")(0)
        End If

        If File.Exists(My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".xls") Then
            File.Delete(My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".xls")
        End If
        sprSaveas.ActiveSheet.RowHeader.Visible = False

        sprSaveas.ActiveSheet.SaveHtml(My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".html")
        Rename(My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".html", My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".xls")

        Dim xlApp As New Excel.Application

        Dim xlWorkbook As Excel.Workbook = xlApp.Workbooks.Open(My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".xls")
        xlWorkbook.Activate()

        Dim xlWorksheet As Excel.Worksheet = xlApp.Sheets(1)
        ' Five inserts at row 1 push the exported table down to start at row 6, leaving rows 1 to
        ' 5 for headings.
        xlWorksheet.Rows(1).Insert()
        xlWorksheet.Rows(1).Insert()
        xlWorksheet.Rows(1).Insert()
        xlWorksheet.Rows(1).Insert()
        xlWorksheet.Rows(1).Insert()
        Dim cell_A1B2 As Excel.Range
        cell_A1B2 = xlWorksheet.Range("a2", "i2")
        cell_A1B2.Merge()
        cell_A1B2.Font.Size = 14
        cell_A1B2.Font.Bold = True
        cell_A1B2.HorizontalAlignment = 3
        cell_A1B2.FormulaR1C1 = frmFinalAccount.txtFinalName.Text

        Dim cell_A1B3 As Excel.Range
        cell_A1B3 = xlWorksheet.Range("a3", "i3")
        cell_A1B3.Merge()
        cell_A1B3.Font.Size = 12
        cell_A1B3.Font.Bold = True
        cell_A1B3.HorizontalAlignment = 3
        cell_A1B3.FormulaR1C1 = frmFinalAccount.txtFinalDate.Text

        Dim cell_A1B4 As Excel.Range
        cell_A1B4 = xlWorksheet.Range("a4", "i4")
        cell_A1B4.Merge()
        cell_A1B4.Font.Size = 12
        cell_A1B4.Font.Bold = True
        cell_A1B4.HorizontalAlignment = 3

        Dim lastCell As Excel.Range
        Dim lastCellRange As Excel.Range = Nothing
        Dim lastRow As Integer = -1
        Dim lastColumn As Integer = -1
        lastCellRange = xlWorksheet.Cells
        ' The last used cell is found after the rows were inserted, so lastRow and lastColumn
        ' describe the table as it now stands in the sheet.
        lastCell = lastCellRange.SpecialCells(Excel.XlCellType.xlCellTypeLastCell)
        lastRow = lastCell.Row
        lastColumn = lastCell.Column

        Dim lhstotal As String = Nothing
        Dim rhstotal As String = Nothing
        Dim lhsdifference As String = Nothing
        Dim rhsdifference As String = Nothing
        ' The row 4 heading and the four totals come from whichever of the three account spreads
        ' is active. Any other spread leaves the heading blank and the totals unset.
        If activeSpread.Name = "sprAccount1" Then
            cell_A1B4.FormulaR1C1 = frmFinalAccount.fpcboAccount1.Text
            lhstotal = frmFinalAccount.txtLHSTotal1.Text
            lhsdifference = frmFinalAccount.txtLHSDifference1.Text
            rhstotal = frmFinalAccount.txtRHSTotal1.Text
            rhsdifference = frmFinalAccount.txtRHSDifference1.Text

        ElseIf activeSpread.Name = "sprFinancialAccount" Then
            cell_A1B4.FormulaR1C1 = frmFinalAccount.fpcboAccountList1.Text
            lhstotal = frmFinalAccount.txtLHSTotal2.Text
            lhsdifference = frmFinalAccount.txtLHSDifference2.Text
            rhstotal = frmFinalAccount.txtRHSTotal2.Text
            rhsdifference = frmFinalAccount.txtRHSDifference2.Text
        ElseIf activeSpread.Name = "sprAccount2" Then
            cell_A1B4.FormulaR1C1 = frmFinalAccount.fpcboAccount2.Text
            lhstotal = frmFinalAccount.txtLHSTotal3.Text
            lhsdifference = frmFinalAccount.txtLHSDifference3.Text
            rhstotal = frmFinalAccount.txtRHSTotal3.Text
            rhsdifference = frmFinalAccount.txtRHSDifference3.Text
        End If


        ' The totals row is written one row below the last used row. The right-hand total goes in
        ' the last column and the right-hand difference one column to its left.
        xlWorksheet.Cells(lastRow + 1, lastColumn).value = Val(rhstotal)
        xlWorksheet.Cells(lastRow + 1, lastColumn - 1).value = Val(rhsdifference)
        ' The left-hand cells depend on the width of the table. With 9 columns, the left total
        ' goes in column 5 and its difference in column 4. With 8 columns, the left total goes in
        ' column 4 and its difference in column 5.
        If lastColumn = 9 Then
            xlWorksheet.Cells(lastRow + 1, lastColumn - 4).value = Val(lhstotal)
            xlWorksheet.Cells(lastRow + 1, lastColumn - 5).value = Val(lhsdifference)
        Else
            xlWorksheet.Cells(lastRow + 1, lastColumn - 4).value = Val(lhstotal)
            xlWorksheet.Cells(lastRow + 1, lastColumn - 3).value = Val(lhsdifference)
        End If

        ' The whole totals row is made bold by going through one of its cells to EntireRow.
        xlWorksheet.Cells(lastRow + 1, lastColumn - 1).EntireRow.Font.bold = True
        xlWorksheet.Cells.Columns.Font.Size = 10
        xlWorksheet.Columns.autofit()
        ' The active workbook, which is the one just opened, is saved and closed before Excel
        ' quits, so the file on disk includes the headings and totals.
        xlWorkbook.Application.ActiveWorkbook.Close(True)
        xlApp.Quit()
        MsgBox("Report Successfully exported on " + My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".xls", MsgBoxStyle.Information)

ErrExit:
        Exit Sub
ErrHand:
        MsgBox("Financial Desktop - ExportToExcel_Click : " & vbNewLine & Err.Description)
        Resume ErrExit
    End Sub

    ''' <summary>
    ''' Saves the active sheet as an .htm file at a path chosen in a dialog, with the row header
    ''' hidden. Errors end the method with no message, so a failed save looks the same as a cancel
    ''' to the user.
    ''' </summary>
    Public Sub ExportToHTML(strSpreadName As FpSpread, strFileName As String)
        On Error GoTo ErrHand
        Dim sprSaveas As FpSpread
        Dim shvnew As SheetView
        Dim shvold As SheetView

        shvnew = New SheetView
        shvold = New SheetView

        sprSaveas = strSpreadName
        Dim OpenFDialog As New SaveFileDialog
        OpenFDialog.Filter = "Microsoft Excel Files (*.htm)|*.htm"
        OpenFDialog.FilterIndex = 1
        OpenFDialog.FileName = strFileName
        If OpenFDialog.ShowDialog = DialogResult.Cancel Then Exit Sub

        Dim xlFileName As String = OpenFDialog.FileName
        If Trim(xlFileName) <> "" Then
            xlFileName = My.Computer.FileSystem.GetName(xlFileName)
            xlFileName = Split(xlFileName, ".")(0)
        End If

        ' An existing file of the same name is deleted before SaveHtml writes the new one.
        If File.Exists(My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".htm") Then
            File.Delete(My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".htm")
        End If
        sprSaveas.ActiveSheet.RowHeader.Visible = False

        sprSaveas.ActiveSheet.SaveHtml(My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".htm")
        MsgBox("Report Successfully exported on " + My.Computer.FileSystem.GetParentPath(OpenFDialog.FileName) + "\" + xlFileName + ".htm", MsgBoxStyle.Information)
ErrExit:
        Exit Sub
ErrHand:
        Resume ErrExit
    End Sub

    ''' <summary>
    ''' Prints the active sheet of the given spread with a preview and a print dialog. The print
    ''' settings and the removed row-header columns stay on the sheet after printing. Only the
    ''' depreciation and account spreads get a fixed orientation; any other spread keeps whatever
    ''' PrintInfo it already had.
    ''' </summary>
    Public Sub PrintSpreadSheet(sprActiveCintrol As Control, Optional strSheetHeader As String = "", Optional strSheetFooter As String = "")
        Dim sprSpread As FpSpread
        Dim shtView As SheetView

        sprSpread = sprActiveCintrol
        shtView = New SheetView
        shtView = sprSpread.ActiveSheet
        ' Setting the row-header column count to 0 removes the row header from the sheet itself,
        ' not only from the printout.
        shtView.RowHeaderColumnCount = 0
        shtView.PrintInfo.Margin.Left = 50
        shtView.PrintInfo.Margin.Top = 60
        shtView.PrintInfo.Header = strSheetHeader
        shtView.PrintInfo.Footer = strSheetFooter
        shtView.PrintInfo.Preview = True
        shtView.PrintInfo.ShowPrintDialog = True
        shtView.PrintInfo.ShowShadows = False
        shtView.PrintInfo.ShowGrid = True
        shtView.PrintInfo.ShowColor = False
        shtView.PrintInfo.JobName = "Financial Desktop"
        ' activeSpread is read without a check, and there is no error handler, so a Nothing value
        ' throws to the caller.
        If activeSpread.Name = "sprDepChart" Or activeSpread.Name = "sprDepChart2" Then
            shtView.PrintInfo.BestFitCols = False
            shtView.PrintInfo.Orientation = PrintOrientation.Landscape
        ElseIf activeSpread.Name = "sprAccount1" Or activeSpread.Name = "sprFinancialAccount" Or activeSpread.Name = "sprAccount2" Then
            shtView.PrintInfo.BestFitCols = False
            shtView.PrintInfo.Orientation = PrintOrientation.Portrait
        End If
        ' Prints the sheet at the spread's active index, which is the same sheet whose settings
        ' were changed above.
        sprSpread.PrintSheet(sprSpread.ActiveSheetIndex)
    End Sub

    ''' <summary>
    ''' Strips control and extended characters from the text in two passes: a fixed list of
    ''' characters, then a loop over codes 0 to 254. Printable ASCII survives except the apostrophe,
    ''' question mark, backtick and tilde. Tab and carriage return survive, but line feed does not.
    ''' For example, "O'Neil~x" becomes "ONeilx".
    ''' </summary>
    Public Function ReplaceSpecialCharacter(strSourceString As String) As String
        strSourceString = strSourceString.Replace(Chr(2), "")
        strSourceString = strSourceString.Replace(Chr(4), "")
        strSourceString = strSourceString.Replace(Chr(16), "")
        strSourceString = strSourceString.Replace(Chr(26), "")
        strSourceString = strSourceString.Replace("ß", "")
        strSourceString = strSourceString.Replace("?", "")
        strSourceString = strSourceString.Replace("Œ", "")
        strSourceString = strSourceString.Replace(Chr(126), "")
        strSourceString = strSourceString.Replace("¢", "")
        strSourceString = strSourceString.Replace("£", "")
        strSourceString = strSourceString.Replace("¤", "")
        strSourceString = strSourceString.Replace("¥", "")
        strSourceString = strSourceString.Replace("¦", "")
        strSourceString = strSourceString.Replace("§", "")
        strSourceString = strSourceString.Replace("¨", "")
        strSourceString = strSourceString.Replace("©", "")
        strSourceString = strSourceString.Replace("ª", "")
        strSourceString = strSourceString.Replace("«", "")
        strSourceString = strSourceString.Replace("¬", "")
        strSourceString = strSourceString.Replace("®", "")
        strSourceString = strSourceString.Replace("¯", "")
        strSourceString = strSourceString.Replace("°", "")
        strSourceString = strSourceString.Replace("±", "")
        strSourceString = strSourceString.Replace("²", "")
        strSourceString = strSourceString.Replace("³", "")
        strSourceString = strSourceString.Replace("µ", "")
        strSourceString = strSourceString.Replace("¶", "")
        strSourceString = strSourceString.Replace("¿", "")
        strSourceString = strSourceString.Replace("À", "")
        strSourceString = strSourceString.Replace("Þ", "")
        strSourceString = strSourceString.Replace(Chr(7), "")
        strSourceString = strSourceString.Replace("�", "")
        strSourceString = strSourceString.Replace(Chr(3), "")
        strSourceString = strSourceString.Replace(Chr(2), "")
        strSourceString = strSourceString.Replace(Chr(4), "")
        strSourceString = strSourceString.Replace(Chr(5), "")
        strSourceString = strSourceString.Replace(Chr(6), "")
        strSourceString = strSourceString.Replace(Chr(7), "")
        strSourceString = strSourceString.Replace(Chr(11), "")
        strSourceString = strSourceString.Replace(Chr(12), "")
        strSourceString = strSourceString.Replace(Chr(14), "")
        strSourceString = strSourceString.Replace(Chr(15), "")
        strSourceString = strSourceString.Replace(Chr(16), "")
        strSourceString = strSourceString.Replace("ÿ", "")
        strSourceString = strSourceString.Replace(Chr(1), "")
        strSourceString = strSourceString.Replace("Ó", "")
        strSourceString = strSourceString.Replace(Chr(8), "")
        strSourceString = strSourceString.Replace(Chr(39), "")
        strSourceString = strSourceString.Replace(Chr(20), "")
        strSourceString = strSourceString.Replace(ChrW(145), "")
        strSourceString = strSourceString.Replace(ChrW(146), "")
        strSourceString = strSourceString.Replace(Chr(96), "")
        strSourceString = strSourceString.Replace(ChrW(150), "")
        strSourceString = strSourceString.Replace(ChrW(147), "")
        strSourceString = strSourceString.Replace(ChrW(147), "")
        strSourceString = strSourceString.Replace(ChrW(148), "")
        strSourceString = strSourceString.Replace(ChrW(150), "")
        strSourceString = strSourceString.Replace(ChrW(151), "")
        ' Codes 9, 11 and 13 are not in the loop's removal set, but 11 was already removed above,
        ' so only tab and carriage return remain among the control codes.
        For intIndex As Integer = 0 To 254
            Select Case intIndex
                ' Chr maps codes 128 to 254 through the system's ANSI code page, so the exact
                ' characters removed in that range depend on the machine's code page.
                Case 0 To 8, 10, 12, 14 To 31, 127 To 159, 161 To 254
                    strSourceString = strSourceString.Replace(Chr(intIndex), "")
                ' Code 160 becomes a space instead of being removed, so two words joined by it
                ' stay separated.
                Case 160
                    strSourceString = strSourceString.Replace(Chr(intIndex), " ")
            End Select
        Next
        Return strSourceString
    End Function


    Public Function PerformAutomation(NavVar As Integer) As Integer

    End Function

    ''' <summary>
    ''' Parses each web element's inner HTML with HtmlAgilityPack, gathers cell texts from its tr
    ''' rows into list2, and passes them on five at a time to PopulateSpreadSheet. Ten gathered
    ''' texts make two calls, with items 0 to 4 and 5 to 9.
    ''' </summary>
    Public Sub RetriveTableData(list As IList(Of OpenQA.Selenium.IWebElement))
        Dim list2 As List(Of String) = New List(Of String)
        For Each element As OpenQA.Selenium.IWebElement In list
            Dim documentHtmlAttributeValue As Object = element.GetAttribute("innerHTML")
            Dim htmlDoc As New HtmlAgilityPack.HtmlDocument()
            htmlDoc.LoadHtml(element.GetAttribute("innerHTML"))

            ' SelectNodes returns Nothing rather than an empty collection when there are no
            ' matches, so the Nothing check guards the row loop.
            Dim trNodeCol As HtmlNodeCollection = htmlDoc.DocumentNode.SelectNodes("//tr")

            If trNodeCol IsNot Nothing Then

                For i As Integer = 1 To trNodeCol.Count - 1    'start from 1 to leave header row
                    Dim tds As HtmlNodeCollection = trNodeCol(i).SelectNodes("//td")

                    If tds IsNot Nothing Then
                        list2.Clear()
                        For Each td As HtmlNode In tds
                            ' Cells are kept only when the selected set holds at least five,
                            ' because each group sent on needs five values.
                            If tds.Count >= 5 Then
                                list2.Add(td.InnerText)
                            End If
                        Next
                    End If
                Next
            End If
            ' col steps by five, so each call gets one record's five consecutive values from the
            ' flat list.
            Dim col As Integer = 0
            For i As Integer = 1 To list2.Count / 5
                Dim list3 As New List(Of String)
                For j As Integer = 0 To 4
                    list3.Add(list2(col + j))
                Next
                PopulateSpreadSheet(list3)
                col = col + 5
            Next
        Next
    End Sub

    ''' <summary>
    ''' Needs a five-item list. Existing rows whose columns 0, 1 and 2 match items 0, 2 and 1 after
    ''' trimming are overwritten with all five items. Every matching row is updated.
    ''' </summary>
    Public Sub PopulateSpreadSheet(list2populate As List(Of String))
        Dim blnarnflag As Boolean = False
        For i As Integer = 0 To frmUploadedReturnLIst.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            Dim inarn As String = frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(i, 0).Text
            Dim indocno As String = frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(i, 1).Text
            Dim cformtyp As String = frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(i, 2).Text
            ' The match needs all three keys: column 0 with item 0, column 1 with item 1 and
            ' column 2 with item 2.
            If inarn = list2populate(0).Trim And cformtyp = list2populate(2).Trim And indocno = list2populate(1).Trim Then
                frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(i, 0).Text = list2populate(0).Trim
                frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(i, 1).Text = list2populate(1).Trim
                frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(i, 2).Text = list2populate(2).Trim
                frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(i, 3).Text = list2populate(3).Trim
                frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(i, 4).Text = list2populate(4).Trim
                blnarnflag = True
            End If
        Next
        Dim cform As String = list2populate(2).Trim
        ' A new row is added only when nothing matched and item 2 is not blank, so records without
        ' that value are dropped.
        If blnarnflag = False And cform <> "" Then
            ' The new row goes at index NonEmptyRowCount. With 3 filled rows it lands at 3, and
            ' the sheet grows by one row when that index is past RowCount.
            Dim newrow As Integer = frmUploadedReturnLIst.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            newrow = newrow + 1
            If newrow >= frmUploadedReturnLIst.sprReturnDetails_Sheet1.RowCount Then
                frmUploadedReturnLIst.sprReturnDetails_Sheet1.RowCount += 1
            End If
            frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(newrow, 0).Text = list2populate(0).Trim
            frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(newrow, 1).Text = list2populate(1).Trim
            frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(newrow, 2).Text = list2populate(2).Trim
            frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(newrow, 3).Text = list2populate(3).Trim
            frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(newrow, 4).Text = list2populate(4).Trim
        End If
    End Sub
    Public Sub ICDSList()
        Dim ICDS As New Dictionary(Of String, String)
        ICDS.Add("ICDS I- Accountion Policies", "The financial statement are prepared based on the significant accounting policies including" +
                 "accounting assumptions referred to in ICDS 1. Accounting Policies adopted are disclosed in the" +
                 "Notes to and forming part of Accounts enclosed to Financial Statement. There is no change" +
                 "from the Accounting Policies adopted in the immediately preceding year. In view of the same," +
                 "there is no deviation in the Income computed as per the financial statement and that as per" +
                 "ICDS - 1")
        ICDS.Add("ICDS II-Valuation of Inventories", "In preparing the Financial Statement, the Inventories falling under the scope of ICDS - II are" +
                 "valued at cost or net realizable value, whichever is lower as prescribed under ICDS - II. There is" +
                 "no change from the method of valuation of inventories adopted in the immediately preceding" +
                 "year. In view of the same, there is no deviation in the Income computed as per the financial statements and that as per ICDS - II")
        ICDS.Add("ICDS III-Construction Contracts", "It is preparing the Financial Statements , for determination of income for a construction contracts , Contract revenue and contract costs associated with the relevant" +
                 "construction contract are recognized as revenue and expenses respectively by reference" +
                 "to the stage of completion of the contract i.e. as the percentage of completion method," +
                 "as prescribed under ICDS-III. There is no change from the method adopted in the immediately" +
                 "preceding year. In view of the same , there is no deviation  in the Income computed as per the" +
                 "financial statements and that as per ICDS-III" +
                 "In case of contracts in progress on 31-03-2017 i.e. the reporting date , the required details as" +
                 "prescribed are follows - A. The Amount of costs incurred -B.Recognized(profits - C. The Amount of advances received" +
                 "D. The Amount of retentions")
        ICDS.Add("ICDS IV-Revenue Recognition", "jkl")
        ICDS.Add("ICDS V-Tangible Fixed Assets", "mno")
        ICDS.Add("ICDS VII-Governments Grants", "pqr")
        ICDS.Add("ICDS IX-Borrowing Costs", "stu")
        ICDS.Add("ICDS X-Provisions, Contingent Liabilities and Contongent Assets", "vwx")
    End Sub

    ''' <summary>
    ''' Reverse lookup: returns the key of the first entry whose description contains the argument,
    ''' or an empty string when none does. The search is case-sensitive. Entries are checked in the
    ''' order they were added, so "FORM NO.10B" matches FORM10B before FORM10BB, whose text also
    ''' contains it.
    ''' </summary>
    Public Function GetSelectedFormName(strFormName As String) As String
        Dim SelectedFormLIst As New Dictionary(Of String, String)
        SelectedFormLIst.Add("FORM10B", "FORM NO.10B - Audit report u/s 12A(b) [charitable or religious trusts or institutions]")
        SelectedFormLIst.Add("FORM10BB", "FORM NO.10BB - Audit report u/s 10 (23C)")
        SelectedFormLIst.Add("FORM10CCB", "FORM NO.10CCB - Audit report u/s 80-I(7)/80-IA(7)/80-IB ")
        SelectedFormLIst.Add("FORM10CCBBA", "FORM NO.10CCBBA - Audit report u/s 80-IB(14)")
        SelectedFormLIst.Add("FORM10CCBC", "FORM NO.10CCBC - Audit report u/s 80-IA(11B)")
        SelectedFormLIst.Add("FORM10CCBD", "FORM NO.10CCBD - Audit report u/s 80-IB(11C)")
        SelectedFormLIst.Add("FORM10CCC", "FORM NO.10CCC - Audit report u/s 80-IA(6)")
        SelectedFormLIst.Add("FORM10CCF", "FORM NO.10CCF - Audit report u/s 80LA(3)")
        SelectedFormLIst.Add("FORM10DA", "FORM NO.10DA - Audit report u/s 80JJAA")
        SelectedFormLIst.Add("FORM15CB", "FORM NO.15CB - Certificate of an accountant as per rule 37BB [Payment to Non Resident]")
        SelectedFormLIst.Add("FORM29B", "FORM NO.29B-Report u/s 115JB of the Income-tax Act,1961")
        SelectedFormLIst.Add("FORM29C", "FORM NO.29C - Report u/s 115JC of the Income-tax Act, 1961")
        SelectedFormLIst.Add("FORM3AC", "FORM NO.3AC - Audit report u/s 33AB(2)")
        SelectedFormLIst.Add("FORM3AD", "FORM NO.3AD - Audit report u/s 33ABA(2)")
        SelectedFormLIst.Add("FORM3AE", "FORM NO.3AE - Audit report u/s 35D(4)/35E(6)")
        SelectedFormLIst.Add("FORM3CA", "FORM NO.3CA-3CD - Audit report u/s 44AB [Audited under any other law]")
        SelectedFormLIst.Add("FORM3CB", "FORM NO.3CB-3CD - Audit report u/s 44AB [Audited under Income Tax Act]")
        SelectedFormLIst.Add("FORM3CE", "FORM NO.3CE - Audit report u/s 44DA(2)")
        SelectedFormLIst.Add("FORM3CEA", "FORM NO.3CEA - Audit Report u/s 50B(3) [Slump sale]")
        SelectedFormLIst.Add("FORM3CEB", "FORM NO.3CEB - Report from an accountant u/s 92E (Transfer Pricing)")
        SelectedFormLIst.Add("FORM3CEJ", "FORM NO.3CEJ - Report u/s 9A (Arm’s Length Price for remuneration paid to Fund Manager)")
        SelectedFormLIst.Add("FORM3CLA", "FORM NO. 3CLA - Report to be submitted by the Prescribed Authority u/s 35(2AB)")
        SelectedFormLIst.Add("FORM49C", "FORM NO.49C - Annual Statement u/s 285")
        SelectedFormLIst.Add("FORM56F", "FORM NO.56F - Report u/s 10A [Free trade zone]")
        SelectedFormLIst.Add("FORM62", "FORM NO.62 - Certificate u/s 72A(2)(b)(iii)")
        SelectedFormLIst.Add("FORM63", "FORM NO.63 - Statement u/s 115R(3A)[Income distributed by UTI]")
        SelectedFormLIst.Add("FORM63A", "FORM NO.63A - Statement u/s 115R(3A)[Income distributed by MF]")
        SelectedFormLIst.Add("FORM64", "FORM NO.64 - Statement u/s 115U [Venture Capital Company/Fund]")
        SelectedFormLIst.Add("FORM64A", "FORM NO.64A - Statement of income distributed by a Business Trust u/s 115UA")
        SelectedFormLIst.Add("FORM64D", "FORM NO.64D - Statement of income paid or credited by investment fund u/s 115UB")
        SelectedFormLIst.Add("FORM64E", "FORM NO.64E - Statement of income paid or credited by a securitisation trust to be furnished u/s 115TCA of the Incometax Act, 1961")
        SelectedFormLIst.Add("FORM66", "FORM NO.66 - Audit report u/s 115VW(ii)")
        SelectedFormLIst.Add("FORM6B", "FORM NO.6B - Audit report u/s 142(2A) [Special Audit]")
        Dim strSelectedForm As String = ""
        For Each CheckForm As KeyValuePair(Of String, String) In SelectedFormLIst
            If CheckForm.Value.Contains(strFormName) Then
                strSelectedForm = CheckForm.Key
                Exit For
            End If
        Next
        Return strSelectedForm
    End Function

    ''' <summary>
    ''' Maps an audit name to its schema file under AuditReportSchema. With no XML, it starts an
    ''' external validator program with that relative path. With XML, it calls XMLValidation with
    ''' the full path under the executable's folder. An unlisted name leaves the file part empty, so
    ''' only the folder path is passed.
    ''' </summary>
    Public Sub SchemaValidation(AuditName As String, Optional myXML As String = "")

        Dim strFileName As String = ""
        Select Case AuditName
            Case "29C"
                strFileName = "FORM29C\Form29C.xsd"
            Case "29B"
                strFileName = "FORM29B\Form29B.xsd"
            Case "3CA"
                strFileName = "FORM3CA3CD\FORM.xsd"
            Case "3CB"
                strFileName = "FORM3CB3CD\FORM.xsd"
            Case "3CEB"
                strFileName = "FORM3CEB\Form3CEB.xsd"
            Case "10B"
                strFileName = "FORM10B\Form10B.xsd"
            Case "10BB"
                strFileName = "FORM10BB\Form10BB.xsd"
            Case "6B"
                strFileName = "FORM6B\Form6B.xsd"
        End Select
        Dim selectedFile As String = "\AuditReportSchema\" & strFileName
        If myXML = "" Then
            ' The exe's name holds spaces: it is quoted so that the whole path names the program, and joined with the
            ' system's separator so that the started program finds its own folder and .config under Mono.
            Call Shell("""" & IO.Path.Combine(Application.StartupPath, "TaxPro XML Validator.exe") & """ " & selectedFile, AppWinStyle.MaximizedFocus)
        Else
            ' The XML text goes first, then the schema path built from Application.StartupPath
            ' plus the relative path.
            Dim obj As New XMLValidation()
            obj.SchemaValidation(myXML, Application.StartupPath & selectedFile.ToString())
        End If

    End Sub

    ''' <summary>
    ''' Uppercases a state name and returns its two-digit code; "Maharashtra" gives "19". Some codes
    ''' accept several spellings, such as "33" and "34". Any unlisted name, including blank, gives
    ''' "99", the same code as "OTHERS".
    ''' </summary>
    Public Function EncodeState(ByVal strState As String) As String
        EncodeState = ""
        Select Case UCase(strState)
            Case "ANDAMAN AND NICOBAR ISLANDS"
                EncodeState = "01"
            Case "ANDHRA PRADESH"
                EncodeState = "02"
            Case "ARUNACHAL PRADESH"
                EncodeState = "03"
            Case "ASSAM"
                EncodeState = "04"
            Case "BIHAR"
                EncodeState = "05"
            Case "CHANDIGARH"
                EncodeState = "06"
            Case "DADAR AND NAGAR HAVELI"
                EncodeState = "07"
            Case "DAMAN AND DIU"
                EncodeState = "08"
            Case "DELHI"
                EncodeState = "09"
            Case "GOA"
                EncodeState = "10"
            Case "GUJARAT"
                EncodeState = "11"
            Case "HARYANA"
                EncodeState = "12"
            Case "HIMACHAL PRADESH"
                EncodeState = "13"
            Case "JAMMU AND KASHMIR"
                EncodeState = "14"
            Case "KARNATAKA"
                EncodeState = "15"
            Case "KERALA"
                EncodeState = "16"
            Case "LAKHSWADEEP"
                EncodeState = "17"
            Case "MADHYA PRADESH"
                EncodeState = "18"
            Case "MAHARASHTRA"
                EncodeState = "19"
            Case "MANIPUR"
                EncodeState = "20"
            Case "MEGHALAYA"
                EncodeState = "21"
            Case "MIZORAM"
                EncodeState = "22"
            Case "NAGALAND"
                EncodeState = "23"
            Case "ORISSA"
                EncodeState = "24"
            Case "PONDICHERRY"
                EncodeState = "25"
            Case "PUNJAB"
                EncodeState = "26"
            Case "RAJASTHAN"
                EncodeState = "27"
            Case "SIKKIM"
                EncodeState = "28"
            Case "TAMILNADU"
                EncodeState = "29"
            Case "TRIPURA"
                EncodeState = "30"
            Case "UTTAR PRADESH"
                EncodeState = "31"
            Case "WEST BENGAL"
                EncodeState = "32"
            Case "CHHATTISGARH", "CHHATISHGARH", "CHHATISGARH"
                EncodeState = "33"
            Case "UTTARAKHAND", "UTTARANCHAL"
                EncodeState = "34"
            Case "JHARKHAND"
                EncodeState = "35"
            Case "TELANGANA"
                EncodeState = "36"
            Case "LADAKH"
                EncodeState = "37"
            Case "OTHERS"
                EncodeState = "99"
            Case Else
                EncodeState = "99"
        End Select
    End Function

    ''' <summary>
    ''' Turns a two-digit code back into an uppercase state name. The match is on the exact string,
    ''' so "7" without its leading zero is not found. Unknown codes return "99", a code, not a name.
    ''' </summary>
    Public Function DecodeState(ByVal strStateCode As String) As String
        Select Case strStateCode
            Case "01"
                DecodeState = "ANDAMAN AND NICOBAR ISLANDS"
            Case "02"
                DecodeState = "ANDHRA PRADESH"
            Case "03"
                DecodeState = "ARUNACHAL PRADESH"
            Case "04"
                DecodeState = "ASSAM"
            Case "05"
                DecodeState = "BIHAR"
            Case "06"
                DecodeState = "CHANDIGARH"
            Case "07"
                DecodeState = "DADRA AND NAGAR HAVELI"
            Case "08"
                DecodeState = "DAMAN AND DIU"
            Case "09"
                DecodeState = "DELHI"
            Case "10"
                DecodeState = "GOA"
            Case "11"
                DecodeState = "GUJARAT"
            Case "12"
                DecodeState = "HARYANA"
            Case "13"
                DecodeState = "HIMACHAL PRADESH"
            Case "14"
                DecodeState = "JAMMU AND KASHMIR"
            Case "15"
                DecodeState = "KARNATAKA"
            Case "16"
                DecodeState = "KERALA"
            Case "17"
                DecodeState = "LAKHSWADEEP"
            Case "18"
                DecodeState = "MADHYA PRADESH"
            Case "19"
                DecodeState = "MAHARASHTRA"
            Case "20"
                DecodeState = "MANIPUR"
            Case "21"
                DecodeState = "MEGHALAYA"
            Case "22"
                DecodeState = "MIZORAM"
            Case "23"
                DecodeState = "NAGALAND"
            Case "24"
                DecodeState = "ORISSA"
            Case "25"
                DecodeState = "PONDICHERRY"
            Case "26"
                DecodeState = "PUNJAB"
            Case "27"
                DecodeState = "RAJASTHAN"
            Case "28"
                DecodeState = "SIKKIM"
            Case "29"
                DecodeState = "TAMILNADU"
            Case "30"
                DecodeState = "TRIPURA"
            Case "31"
                DecodeState = "UTTAR PRADESH"
            Case "32"
                DecodeState = "WEST BENGAL"
            Case "33"
                DecodeState = "CHHATTISGARH"
            Case "34"
                DecodeState = "UTTARAKHAND"
            Case "35"
                DecodeState = "JHARKHAND"
            Case "36"
                DecodeState = "TELANGANA"
            Case "37"
                DecodeState = "LADAKH"
            Case "99"
                DecodeState = "OTHERS"
            Case Else
                DecodeState = "99"
        End Select
    End Function

    ''' <summary>
    ''' Maps a trimmed dialling-style code to a country name, for example "91" to "INDIA". Any code
    ''' not listed, including blank, returns "Others". Names are spelled here independently of
    ''' arrCountryList.
    ''' </summary>
    Public Function GetCountryName(strCountryCode As String) As String
        GetCountryName = ""
        Select Case Trim(strCountryCode)
            Case "2"
                GetCountryName = "United States"
            Case "93"
                GetCountryName = "AFGHANISTAN"
            Case "1907"
                GetCountryName = "ALASKA"
            Case "355"
                GetCountryName = "ALBANIA"
            Case "213"
                GetCountryName = "ALGERIA"
            Case "376"
                GetCountryName = "ANDORRA"
            Case "244"
                GetCountryName = "ANGOLA"
            Case "1264"
                GetCountryName = "ANGUILLA"
            Case "1268"
                GetCountryName = "ANTIGUA"
            Case "54"
                GetCountryName = "ARGENTINA"
            Case "374"
                GetCountryName = "ARMENIA"
            Case "297"
                GetCountryName = "ARUBA"
            Case "247"
                GetCountryName = "ASCENSION"
            Case "61"
                GetCountryName = "AUSTRALIA"
            Case "43"
                GetCountryName = "AUSTRIA"
            Case "994"
                GetCountryName = "AZERBAIJAN REPUBLIC"
            Case "351"
                GetCountryName = "AZORES"
            Case "1242"
                GetCountryName = "BAHAMAS"
            Case "973"
                GetCountryName = "BAHARIN"
            Case "880"
                GetCountryName = "BANGLADESH"
            Case "1246"
                GetCountryName = "BARBADOS"
            Case "375"
                GetCountryName = "BELARUS"
            Case "32"
                GetCountryName = "BELGIUM"
            Case "501"
                GetCountryName = "BELIZE"
            Case "229"
                GetCountryName = "BENIN"
            Case "975"
                GetCountryName = "BHUTAN"
            Case "591"
                GetCountryName = "BOLIVIA"
            Case "387"
                GetCountryName = "BOSNIA & HERZEGOVINA"
            Case "267"
                GetCountryName = "BOTSWANA, REPUBLIC OF"
            Case "55"
                GetCountryName = "BRAZIL"
            Case "673"
                GetCountryName = "BRUNEI"
            Case "359"
                GetCountryName = "BULGARIA"
            Case "226"
                GetCountryName = "BURKINA FASSO"
            Case "257"
                GetCountryName = "BURUNDI"
            Case "1"
                GetCountryName = "CANADA"
            Case "34"
                GetCountryName = "CANARY ISLAND"
            Case "238"
                GetCountryName = "CAPE VERDE"
            Case "1345"
                GetCountryName = "CAYMAN ISLAND"
            Case "236"
                GetCountryName = "CENTRAL AFRICAN REPUBLIC"
            Case "56"
                GetCountryName = "CHILE"
            Case "86"
                GetCountryName = "CHINA"
            Case "27"
                GetCountryName = "CISKEI"
            Case "672"
                GetCountryName = "COCOSKEELING ISLAND"
            Case "57"
                GetCountryName = "COLOMBIA"
            Case "682"
                GetCountryName = "COOK ISLAND"
            Case "506"
                GetCountryName = "COSTA RICA"
            Case "385"
                GetCountryName = "CROATIA"
            Case "53"
                GetCountryName = "CUBA"
            Case "357"
                GetCountryName = "CYPRUS"
            Case "420"
                GetCountryName = "CZECH REPUBLIC"
            Case "246"
                GetCountryName = "DIEGO GARCIA"
            Case "253"
                GetCountryName = "DJIBOUTI"
            Case "1809"
                GetCountryName = "DOMANICCAN REPUBLIC"
            Case "1767"
                GetCountryName = "DOMINICA ISLAND"
            Case "670"
                GetCountryName = "EAST TIMOR"
            Case "20"
                GetCountryName = "EGYPT"
            Case "503"
                GetCountryName = "EL SALVADOR"
            Case "240"
                GetCountryName = "EQUATORIAL GUINEA"
            Case "291"
                GetCountryName = "ERITREA"
            Case "372"
                GetCountryName = "ESTONIA"
            Case "251"
                GetCountryName = "ETHIOPIA"
            Case "500"
                GetCountryName = "FALKLAND ISLAND"
            Case "298"
                GetCountryName = "FAROE ISLAND"
            Case "679"
                GetCountryName = "FIJI REPUBLIC"
            Case "358"
                GetCountryName = "FINLAND"
            Case "689"
                GetCountryName = "FR POLYNESIA"
            Case "33"
                GetCountryName = "FRANCE"
            Case "594"
                GetCountryName = "FRENCH GUIANA"
            Case "241"
                GetCountryName = "GABONESE REPUBLIC"
            Case "220"
                GetCountryName = "GAMBIA"
            Case "995"
                GetCountryName = "GEORGIA"
            Case "350"
                GetCountryName = "GIBRALTOR"
            Case "299"
                GetCountryName = "GREENLAND"
            Case "590"
                GetCountryName = "GUADELOPE"
            Case "502"
                GetCountryName = "GUATEMALA"
            Case "245"
                GetCountryName = "GUINEA BISSAU"
            Case "224"
                GetCountryName = "GUINEA REPUBLIC"
            Case "592"
                GetCountryName = "GUYANA REPUBLIC"
            Case "509"
                GetCountryName = "HAITI REPUBLIC"
            Case "1808"
                GetCountryName = "HAWAII"
            Case "36"
                GetCountryName = "HUNGARY"
            Case "354"
                GetCountryName = "ICELAND"
            Case "91"
                GetCountryName = "INDIA"
            Case "62"
                GetCountryName = "INDONESIA"
            Case "98"
                GetCountryName = "IRAN"
            Case "964"
                GetCountryName = "IRAQ"
            Case "353"
                GetCountryName = "IRELAND"
            Case "972"
                GetCountryName = "ISRAEL"
            Case "39"
                GetCountryName = "ITALY"
            Case "225"
                GetCountryName = "IVORY COAST (COTE D' IVORIE)"
            Case "1876"
                GetCountryName = "JAMAICA"
            Case "81"
                GetCountryName = "JAPAN"
            Case "962"
                GetCountryName = "JORDAN"
            Case "855"
                GetCountryName = "KAMPUCHEA (CAMBODIA)"
            Case "7"
                GetCountryName = "KAZAKISTAN"
            Case "254"
                GetCountryName = "KENYA"
            Case "996"
                GetCountryName = "KIRGHISTAN"
            Case "686"
                GetCountryName = "KIRIBATI"
            Case "965"
                GetCountryName = "KUWAIT"
            Case "856"
                GetCountryName = "LAOS"
            Case "371"
                GetCountryName = "LATVIA"
            Case "961"
                GetCountryName = "LEBANON"
            Case "266"
                GetCountryName = "LESOTHO"
            Case "231"
                GetCountryName = "LIBERIA"
            Case "218"
                GetCountryName = "LIBYA"
            Case "423"
                GetCountryName = "LIECHTENSTEIN"
            Case "370"
                GetCountryName = "LITHVANIA"
            Case "389"
                GetCountryName = "MACEDONIA"
            Case "265"
                GetCountryName = "MALAWI"
            Case "60"
                GetCountryName = "MALAYSIA"
            Case "960"
                GetCountryName = "MALDIVES"
            Case "223"
                GetCountryName = "MALI"
            Case "356"
                GetCountryName = "MALTA"
            Case "976"
                GetCountryName = "MANGOLIA"
            Case "1670"
                GetCountryName = "MARIANA ISLAND"
            Case "692"
                GetCountryName = "MARSHALL ISLAND"
            Case "596"
                GetCountryName = "MARTINIQUE"
            Case "222"
                GetCountryName = "MAURITANIA"
            Case "230"
                GetCountryName = "MAURITIUS"
            Case "269"
                GetCountryName = "MAYOTTE"
            Case "52"
                GetCountryName = "MEXICO"
            Case "691"
                GetCountryName = "MICRONESIA"
            Case "1664"
                GetCountryName = "MONTSERRAT"
            Case "258"
                GetCountryName = "MOZAMBIQUE"
            Case "264"
                GetCountryName = "NAMIBIA"
            Case "977"
                GetCountryName = "NEPAL"
            Case "31"
                GetCountryName = "NETHERLANDS"
            Case "599"
                GetCountryName = "NETHERLANDS ANTHILLES"
            Case "687"
                GetCountryName = "NEW CALEDONIA"
            Case "64"
                GetCountryName = "NEW ZEALAND"
            Case "505"
                GetCountryName = "NICARAGUA"
            Case "227"
                GetCountryName = "NIGER"
            Case "234"
                GetCountryName = "NIGERIA"
            Case "683"
                GetCountryName = "NIUE ISLAND"
            Case "850"
                GetCountryName = "NORTH KOREA"
            Case "92"
                GetCountryName = "PAKISTAN"
            Case "680"
                GetCountryName = "PALAU"
            Case "970"
                GetCountryName = "PALESTINE"
            Case "507"
                GetCountryName = "PANAMA"
            Case "675"
                GetCountryName = "PAPUA NEW GUINEA"
            Case "595"
                GetCountryName = "PARAGUAY"
            Case "51"
                GetCountryName = "PERU"
            Case "63"
                GetCountryName = "PHILIPPINES"
            Case "48"
                GetCountryName = "POLAND"
            Case "1787"
                GetCountryName = "PUERTO RICO"
            Case "974"
                GetCountryName = "QATAR"
            Case "262"
                GetCountryName = "REUNION"
            Case "40"
                GetCountryName = "ROMANIA"
            Case "250"
                GetCountryName = "RWANDESE REPUBLIC"
            Case "684"
                GetCountryName = "SAMOA AMERICAN"
            Case "685"
                GetCountryName = "SAMOA WESTERN"
            Case "378"
                GetCountryName = "SAN MARINO"
            Case "966"
                GetCountryName = "SAUDI ARABIA"
            Case "221"
                GetCountryName = "SENEGAL"
            Case "248"
                GetCountryName = "SEYCHELLES"
            Case "232"
                GetCountryName = "SIERRALEONE"
            Case "65"
                GetCountryName = "SINGAPORE"
            Case "421"
                GetCountryName = "SLOVAK REPUBLIC"
            Case "386"
                GetCountryName = "SLOVENIA"
            Case "677"
                GetCountryName = "SOLOMAN ISLAND"
            Case "252"
                GetCountryName = "SOMALIA DEMOCRATIC REPUBLIC"
            Case "82"
                GetCountryName = "SOUTH KOREA"
            Case "94"
                GetCountryName = "SRILANKA"
            Case "290"
                GetCountryName = "ST.HELENA"
            Case "1869"
                GetCountryName = "ST. KITTS/NAVIS ISLAND"
            Case "1758"
                GetCountryName = "ST.LUCIA"
            Case "508"
                GetCountryName = "ST. PIERRE & MIQUELIOM"
            Case "239"
                GetCountryName = "ST. TOME & PRINCEP"
            Case "1784"
                GetCountryName = "ST. VINCENT & THE GRENADIAN"
            Case "249"
                GetCountryName = "SUDAN"
            Case "597"
                GetCountryName = "SURINAM"
            Case "268"
                GetCountryName = "SWAZILAND"
            Case "41"
                GetCountryName = "SWITZERLAND"
            Case "963"
                GetCountryName = "SYRIA"
            Case "886"
                GetCountryName = "TAIWAN"
            Case "255"
                GetCountryName = "TANZANIA"
            Case "992"
                GetCountryName = "TAZAKISTAN"
            Case "66"
                GetCountryName = "THAILAND"
            Case "228"
                GetCountryName = "TOGOLESE REPUBLIC"
            Case "690"
                GetCountryName = "TOKELAU ISLAND"
            Case "1868"
                GetCountryName = "TRINIDAD & TOBAGO"
            Case "216"
                GetCountryName = "TUNISIA"
            Case "90"
                GetCountryName = "TURKEY"
            Case "993"
                GetCountryName = "TURKMENISTAN"
            Case "1649"
                GetCountryName = "TURKS & CAICOS ISLANDS"
            Case "688"
                GetCountryName = "TUVALU"
            Case "971"
                GetCountryName = "UAE"
            Case "44"
                GetCountryName = "UK"
            Case "380"
                GetCountryName = "UKRAINE"
            Case "998"
                GetCountryName = "UZBEKISTAN"
            Case "678"
                GetCountryName = "VANAUTU"
            Case "58"
                GetCountryName = "VENEZUELA"
            Case "84"
                GetCountryName = "VIETNAM"
            Case "1284"
                GetCountryName = "VIRGIN ISLAND (BRI)"
            Case "1340"
                GetCountryName = "VIRGIN ISLAND (USA)"
            Case "681"
                GetCountryName = "WALLIS & FUTUNA ISLAND"
            Case "381"
                GetCountryName = "YUGOSLAVIA"
            Case "243"
                GetCountryName = "ZAIRE"
            Case "260"
                GetCountryName = "ZAMBIA"
            Case "263"
                GetCountryName = "ZIMBABWE"
            Case "1441"
                GetCountryName = "BERMUDA"
            Case "237"
                GetCountryName = "CAMEROON"
            Case "235"
                GetCountryName = "CHAD"
            Case "242"
                GetCountryName = "CONGO"
            Case "45"
                GetCountryName = "DENMARK"
            Case "593"
                GetCountryName = "ECUADOR"
            Case "49"
                GetCountryName = "GERMANY"
            Case "233"
                GetCountryName = "GHANA"
            Case "30"
                GetCountryName = "GREECE"
            Case "1473"
                GetCountryName = "GRENEDA"
            Case "1671"
                GetCountryName = "GUAM"
            Case "504"
                GetCountryName = "HONDURAS"
            Case "852"
                GetCountryName = "HONGKONG"
            Case "352"
                GetCountryName = "LUXUMBURG"
            Case "853"
                GetCountryName = "MACAO"
            Case "261"
                GetCountryName = "MADAGASCAR"
            Case "373"
                GetCountryName = "MOLDOVA"
            Case "377"
                GetCountryName = "MONACO"
            Case "212"
                GetCountryName = "MOROCCO"
            Case "95"
                GetCountryName = "MYANMAR"
            Case "674"
                GetCountryName = "NAURU"
            Case "47"
                GetCountryName = "NORWAY"
            Case "968"
                GetCountryName = "OMAN"
            Case "46"
                GetCountryName = "SWEDEN"
            Case "676"
                GetCountryName = "TONGA"
            Case "598"
                GetCountryName = "URUGUAY"
            Case "967"
                GetCountryName = "YEMEN"
            Case "382"
                GetCountryName = "MONTENEGRO"
            Case "211"
                GetCountryName = "SOUTH SUDAN"
            Case Else
                GetCountryName = "Others"
        End Select
    End Function

    ''' <summary>
    ''' Sets one style on a cell and remembers it in the cell's Tag. Passing the style the cell
    ''' already has switches it back to regular, unless blnLoad is True; then the style is always
    ''' applied, which reapplies saved styles. Only one style holds at a time, so "I" on a bold cell
    ''' makes it italic and not bold. Other values of strB change nothing.
    ''' </summary>
    Public Sub FontBold(ByRef sprSpread As SheetView, ByVal strB As String, ByVal intRow As Short, ByVal intCol As Short, Optional ByVal blnLoad As Boolean = False)
        With sprSpread.Cells(intRow, intCol)
            If strB = "B" Then
                ' Tag is both the toggle memory and the record of the current style, so code that
                ' sets the Tag elsewhere changes what the next toggle does.
                If Not blnLoad And .Tag = "B" Then
                    .Font = New Font("MS Sans Serif", 10, FontStyle.Regular)
                    .Tag = ""
                Else
                    .Font = New Font("MS Sans Serif", 10, FontStyle.Bold)
                    .Tag = "B"
                End If
            End If
            If strB = "I" Then
                If Not blnLoad And .Tag = "I" Then
                    .Font = New Font("MS Sans Serif", 10, FontStyle.Regular)
                    .Tag = ""
                Else
                    .Font = New Font("MS Sans Serif", 10, FontStyle.Italic)
                    .Tag = "I"
                End If
            End If
            If strB = "U" Then
                If Not blnLoad And .Tag = "U" Then
                    .Font = New Font("MS Sans Serif", 10, FontStyle.Regular)
                    .Tag = ""
                Else
                    .Font = New Font("MS Sans Serif", 10, FontStyle.Underline)
                    .Tag = "U"
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the stored DefaultWebBrowser value, or an empty string when the key is missing. The
    ''' Select Case assigns each listed value to itself, so any other stored value is also returned
    ''' unchanged. The settings table must already exist at Tables(0).
    ''' </summary>
    Public Function CheckWebBrowser() As String
        CheckWebBrowser = ""
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            CheckWebBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
            Select Case CheckWebBrowser
                Case "Chrome"
                    CheckWebBrowser = "Chrome"
                Case "FireFox"
                    CheckWebBrowser = "FireFox"
                Case "IE"
                    CheckWebBrowser = "IE"
            End Select
        End If

    End Function

    ''' <summary>
    ''' Error-icon message box captioned with Application.ProductName, so every error box carries
    ''' the same title.
    ''' </summary>
    Public Sub ShowErrorMessage(strMessage As String)
        MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub ShowMessage(strMessage As String)
        MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Returns Yes only when the user picks Yes; closing the box any other way counts as No.
    ''' </summary>
    Public Function ShowDialogMSG(strMessage As String) As DialogResult
        If MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Return DialogResult.Yes
        Else
            Return DialogResult.No
        End If
    End Function

    ''' <summary>
    ''' Counts the days from strSDate to 31 March of the fiscal year's closing year. With strFY
    ''' "2024-25", the end date is "31/03/2025", and a start of 1 April 2024 gives 364. Later start
    ''' dates give negative counts. If either date does not parse, the result is 0.
    ''' </summary>
    Public Function GetDayFromDate(strSDate As String) As Integer
        Dim strDay As String
        Dim strEDate As String

        ' The year is "20" plus the two characters at offset 5 of strFY, so strFY must be at least
        ' seven characters in the "YYYY-YY" form.
        strEDate = "31/03/20" + strFY.Substring(5, 2)

        strDay = Nothing
        ' IsDate and CDate use the current culture, so the day-first text "31/03/20xx" only parses
        ' where day-month order applies; elsewhere the check fails and 0 is returned.
        If IsDate(strEDate) And IsDate(strSDate) Then
            Dim dtSPDate, dtETDate As Date
            dtSPDate = CDate(strSDate)
            dtETDate = CDate(strEDate)
            Dim oDateDiff As TimeSpan = dtETDate - dtSPDate
            ' TotalDays is kept as text and read back through Val, then converted to Integer on
            ' return, which rounds any fractional day caused by a time part.
            strDay = oDateDiff.TotalDays.ToString
        End If
        Return Val(strDay)
    End Function

    ''' <summary>
    ''' Subtracts 127 from the character code of each character in turn; a character with code 200
    ''' becomes code 73. A character with a code below 127 gives a negative value, which Chr rejects
    ''' with an exception.
    ''' </summary>
    Public Function DecryptString(strIn As String) As String
        Dim strDecryptedString As String = ""

        For i As Integer = 1 To Len(strIn)
            strDecryptedString &= Chr(Asc(Mid(strIn, i, 1)) - 127)
        Next
        Return strDecryptedString
    End Function

    ''' <summary>
    ''' Returns the text after the first hyphen, trimmed, so "INDIA-91" gives "91". A name without a
    ''' hyphen gives "91".
    ''' </summary>
    Public Function GetCountry_Code(strCountryName As String) As String
        If strCountryName.Contains("-") Then
            Return Trim(strCountryName.Split("-"c)(1))
        End If
        Return "91"
    End Function

    ''' <summary>
    ''' Joins GetCountryName's spelling with the code, so "44" gives "UK-44" rather than the "UNITED
    ''' KINGDOM-44" found in arrCountryList. An unlisted code gives "Others-" plus the code.
    ''' </summary>
    Public Function GetC_Code_N(strCountrycode As String) As String
        Return GetCountryName(strCountrycode) & "-" & strCountrycode.ToString
    End Function

    ''' <summary>
    ''' Loads the ITOptions rows into dtOption and reads two options from them. blnSaveinDB becomes
    ''' True only when SaveFileDB is exactly "Yes", and a missing or other value leaves it
    ''' unchanged. DBPath takes the SharedFolder value when that key exists and otherwise keeps its
    ''' earlier value.
    ''' </summary>
    Public Sub GetSharedFolderPath()
        StrSql = "Select * from ITOptions"
        dtOption = Connect.GetTable(StrSql)
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName ='SaveFileDB'").Length > 0 Then
                ' The comparison is case-sensitive, so "yes" or "YES" does not turn the flag on.
                If dtOption.Select("KeyName = 'SaveFileDB'")(0)("KeyValue").ToString = "Yes" Then
                    blnSaveinDB = True
                End If
            End If
            If dtOption.Select("KeyName ='SharedFolder'").Length > 0 Then
                DBPath = dtOption.Select("KeyName = 'SharedFolder'")(0)("KeyValue")
            End If
        End If
    End Sub

End Module
