' Shared helpers and application-wide state for a desktop income-tax program. The public fields
' carry the selected assessee, assessment year, license details, database objects and user
' settings from form to form. The routines cover message boxes, colouring of controls and
' spreadsheet rows, PAN checks, financial-year and state-code conversion, amounts in words,
' rounding and cost-index tables. Several routines read these fields instead of taking parameters,
' so the fields must be set first: DeleteAndSetNewAssetNo uses intAssesseeNo and strAY, and
' GetIncTaxSlab uses blnNewTaxRegime, labSeniorCitizen, strAY and dtTaxSlabAndRate.
' CheckWebBrowser and AddUpdateApplicationSetting need CreateApplicationSetting to have built the
' settings table, and the spreadsheet helpers leave the sheet they touched in sprSpreadSheet.
Option Explicit On
Imports System
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.IO
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading
Imports System.Web
''' <summary>
''' Because this is a Module, each Public field and routine below is shared by the whole program and
''' callable without qualification, so a value set on one form is seen by every other form until
''' something overwrites it.
''' </summary>
Module BriteRexMain

    ''Structures
    Public Enum ContextMenu
        ''' <summary>
        ''' Members are numbered explicitly from 1, so a variable of this type left at its default
        ''' of 0 matches none of them.
        ''' </summary>
        StatementOfIncome = 1
        PartnerDetails = 2
        CYLA = 3
        BFLA = 4
        UnAbsorbedLosses = 5
        Arrears = 6
        Compensation = 7
    End Enum

    Public Enum CurrentIncomeHead
        ''' <summary>
        ''' Only Salary is given a value; the following heads take the next integers, so HP is 2, BP
        ''' 3, OS 4 and CG 5.
        ''' </summary>
        Salary = 1
        HP
        BP
        OS
        CG
    End Enum

    Public Enum License_Type
        ''' <summary>
        ''' Values run from 1 to 7 with no gaps; the LicenseType field below holds one of them.
        ''' </summary>
        DEMO_ACTIVE = 1
        DEMO_EXPIRED = 2
        LIC_WO_EFILING = 3
        LIC_W_EFILING = 4
        LIC_WO_EFILING_GL = 5
        LIC_W_EFILING_GL = 6
        LIC_FREE_VERSION = 7
    End Enum

    Public Enum License_Product
        IT_Gold_With_Efiling = 1
        IT_Gold_Without_Efiling = 2
        IT_Platinum_With_Efiling = 3
        IT_Platinum_Without_Efiling = 3

    End Enum
    Public UserCompName As String
    Public ApiProductName As String = "TaxPro IT"
    ''' <summary>
    ''' Assessment years are listed newest first, so index 0 is the latest year and each later index
    ''' is one year older; this list has twelve entries, while the advance-tax list below has ten
    ''' and starts at a different year.
    ''' </summary>
    Public strAYList() As String = {"2026-27", "2025-26", "2024-25", "2023-24", "2022-23", "2021-22", "2020-21", "2019-20", "2018-19", "2017-18", "2016-17", "2015-16"}
    Public StrAYAdvTaxList() As String = {"2024-25", "2023-24", "2022-23", "2021-22", "2020-21", "2019-20", "2018-19", "2017-18", "2016-17", "2015-16"}
    Public strRegisteredEmailID As String = ""
    Public strRegisteredMobileNo As String = ""
    Public strLastOTPReceived As String = ""
    Public strRegisteredFreeUser As String = ""
    Public blnNewTaxRegime As Boolean = False
    Public blnChangeNewRegimeStatus As Boolean = False
    Public strSMSMobileNumbers As String = ""
    Public DBTPLicensePath As String
    ''' <summary>
    ''' Holds no tables until CreateApplicationSetting adds the ApplicationSetting table;
    ''' AddUpdateApplicationSetting and CheckWebBrowser both read Tables(0), so they depend on that
    ''' call having run first.
    ''' </summary>
    Public dsApplicationSetting As New DataSet

    Public strCnTPLicense As String
    Public EncKey As String = "YOUR_ENCRYPTION_KEY"
    Public blnUpdateSW As Boolean = False
    Public blnExtendDemo As Boolean
    Public blnBulkExport As Boolean = False
    Public blnIsMySql As Boolean = False
    Public blnImportLicenseFile As Boolean
    Public blnServer As Boolean
    Public TrialVersionExpired As Boolean
    Public DemoExtendedPreviously As Boolean
    Public blnNotGenXML As Boolean
    Public blnShoweFilingPwdOnlyAdmin As Boolean

    ''Database Global Variables
    Public blnClient As Boolean
    Public strInstallationType As String
    Public intSQLServerType As Integer


    Public strSQLServerName As String
    ''Authentication Mode = 1 Windows Authentication
    ''Authentication Mode = 2 SQL  Authentication

    Public intAuthenticationMode As Integer
    Public struserDomainName As String
    Public strPCname As String
    Public strUserID As String
    Public strPassword As String
    Public strSqlConnection As String
    ''' <summary>
    ''' Shared buffer for SQL text: DeleteAndSetNewAssetNo overwrites it twice per call, so a caller
    ''' that built a statement here before calling that helper must rebuild it afterwards.
    ''' </summary>
    Public StrSql As String
    Public strSqlAssessee As String
    Public strQsql As String
    Public strReportTable As String
    Public sqlCmdTPIT As SqlCommand
    Public sqlReaderTPIT As SqlDataReader
    Public sqlCon As SqlConnection
    Public cnTPIT As SqlConnection
    Public cnTPITMysql As MySql.Data.MySqlClient.MySqlConnection
    Public strRegConnectionString As String
    Public strSurchargDesc As String
    Public intInstallationType As String

    ''License Manager
    Public LicenseUserId As String
    Public LicenseProductName As String
    Public LicenseLocation As String
    Public LicensePWD As String
    Public LicenseSiteKey As String
    Public LicenseSiteKeyComputerName As String
    Public IsLicenseBlocked As Boolean
    Public IsLicenseMultiuser As Boolean

    Public blnCustomize As String
    Public dtAssessee As New DataTable
    ''' <summary>
    ''' Maps a financial year written as yyyy-yy to its cost index number; each of the two
    ''' CapitalGainGIndex routines clears and refills it, so it holds only the table loaded most
    ''' recently.
    ''' </summary>
    Public dicCGIndex As New Dictionary(Of String, Integer)

    Public strUserLevel As String
    Public strLogin As String

    ''For SMS 
    Public strSMSUserID As String
    Public strSMSPassword As String
    Public strSMSHostName As String

    Public strAddInPath As String
    Public strFormToPrint As String
    Public strResStatus As String
    Public strGender As String
    Public strAssesseeName As String
    Public strAssesseeStatus As String

    ''Senior Citizen Var & other global variable
    Public labSeniorCitizen As String
    Public dtAYBeginDate As String
    Public strFinancialYear As String
    Public strPrevAY As String
    Public strAYLeft As String
    ''' <summary>
    ''' Current assessment year in the same yyyy-yy form as strAYList; DeleteAndSetNewAssetNo puts
    ''' it in its WHERE clauses, and GetIncTaxSlab uses it to pick the slab row.
    ''' </summary>
    Public strAY As String
    Public strSharedFolderPath As String

    Public dtBday As New DataTable 'Store birthdate

    Public strFormStatus As String
    'global variable for senior citizen
    Public blnSeniorCitizen As Boolean
    Public blnVerySeniorCitizen As Boolean

    ''AdvTax
    Public blnAdvTaxCalc As Boolean

    ''Global variable to hold the assessee no.
    Public intAssesseeNo As Integer
    Public intBussSrNo As Integer

    ''Global variable to hold the tax slab & rate
    Public strTaxSlabRateCalc As String
    Public strTaxSlabRateCalcNewRegime As String

    ' version no. of the Software 
    Public strSWversion As String
    Public strDownloadACK As String
    Public strIFSCFile As String
    Public strSaveFile As String


    'Global variables
    'Prev AY
    Public dblDepCarryForwad As Double
    Public dblDepCurrentYear As Double

    'Cess Rate
    Public dblCessRate As Double

    Public dtTaxDetails As New DataTable
    Public dtIncomeHead As New DataTable


    ''' <summary>
    ''' GetIncTaxSlab expects at least the columns AY and Slab1Income here, with a row for the
    ''' current strAY.
    ''' </summary>
    Public dtTaxSlabAndRate As New DataTable
    Public dtOption As New DataTable
    ''' <summary>
    ''' InsertRows, DeleteRows, DeleteColums and PrintSpr each reassign this to the sheet they act
    ''' on, so after any of them it points at the last sheet touched rather than at a fixed sheet.
    ''' </summary>
    Public sprSpreadSheet As SheetView


    '' Declare Global Variables
    Public activeSpread As FarPoint.Win.Spread.FpSpread


    ''License    
    Public strSiteKey As String

    Public LicenseType As License_Type
    Public LicenseProduct As License_Product
    Public strLicenseProduct As String
    Public strLicenseStatus As String
    Public LicenseTPCRN As String
    Public strLocation As String
    Public strComputerName As String
    Public LicenseFY As String
    Public LicenseAY As String
    '''To check WhatsApp Enable   
    Public IsWhatsAppEnabled As Boolean = False
    Public strWhatsAppMsg As String
    Public blnNothing As Boolean = False

    ''' To check the Sms
    Public blnSelectedSMS As Boolean
    Public blnChromeNothing As Boolean
    Public ReportToPreview As ReportClass
    ''Slected Array To Use...
    Public arrStateList() As String = {"Andmaan And Nicobar Island", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Dadra And Nagar Haveli", "Daman And Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Karnataka", "Kerala", "Lakshwadeep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Pondicherry", "Punjab", "Rajasthan", "Sikkim", "TamilNadu", "Tripura", "Uttar Pradesh", "West Bengal", "Chhatisgarh", "Uttarakhand", "Jharkhand", "Telangana", "Ladakh", "Foreign"}

    ''' <summary>
    ''' Reverse lookup from a security question's wording to its numeric key. The dictionary is
    ''' rebuilt on every call, and each entry's text is tested with a case-sensitive substring
    ''' match, so a fragment works as well as the full question: 'first school name' returns '3'. A
    ''' fragment found in several questions returns the key of the first match met while
    ''' enumerating. For example, 'first name' occurs in the texts for both '11' and '10', and the
    ''' key returned depends on the order the dictionary yields them. Text that matches no question
    ''' gives the initial result value.
    ''' </summary>
    Public Function GetQuestionValue(Question As String) As String
        Dim dict As Dictionary(Of String, String) = New Dictionary(Of String, String)()
        dict.Add("11", "What is your oldest sibling's (brother or sister) first name?")
        dict.Add("12", "What school did you attend for sixth grade/class?")
        dict.Add("13", "In what city does your nearest sibling live?")
        dict.Add("14", "What is your oldest sibling's birthday month and year? (e.g., January 1900)")
        dict.Add("15", "In what city or town was your first job?")
        dict.Add("1", "What is your pet name?")
        dict.Add("2", "What is your mothers maiden name?")
        dict.Add("3", "What is your first school name?")
        dict.Add("4", "What is your favorite time pass?")
        dict.Add("5", "Last 4 digits of your father's mobile number")
        dict.Add("6", "Last 4 digits of your mother's mobile number")
        dict.Add("7", "Which is your favorite sports person")
        dict.Add("8", "What is the name of your favorite teacher")
        dict.Add("9", "What is the name of your favorite childhood friend?")
        dict.Add("10", "What is the first name of your oldest child?")



        Dim result As String = ""
        For Each keyValue In dict
            If keyValue.Value.Contains(Question) Then
                result = keyValue.Key
                Return result
            End If
        Next

        Return result
    End Function

    Public Sub TextBackColor(ByRef Text As Control)
        ' Lavender tint, the same RGB value that SetSpreadAlternatingRowColor and
        ' SetSpreadMinorColor give to spreadsheet rows.
        Text.BackColor = Color.FromArgb(236, 229, 255)
    End Sub

    Public Sub TextBackColorSubForm(ByRef Text As Control)
        ' Uses a different tint from TextBackColor; TextDefaultColor resets either one to white.
        Text.BackColor = Color.FromArgb(230, 205, 200)
    End Sub

    Public Sub TextDefaultColor(ByRef Text As Control)
        Text.BackColor = Color.White
    End Sub

    Public Sub ButtonDefaultSetting(ByRef Button As Button)
        Button.FlatStyle = FlatStyle.Standard
        Button.BackColor = Color.Transparent
    End Sub

    Public Sub ButtonMouseHoverSetting(ByRef Button As Button)
        Button.FlatStyle = FlatStyle.Flat
        ' Image.FromFile resolves the bare file name against the current working directory and
        ' throws FileNotFoundException if the image is not there; a new Image is loaded on every
        ' call.
        Button.BackgroundImage = Image.FromFile("BackGround12.gif")
        Button.FlatAppearance.BorderColor = Color.Blue
    End Sub

    Public Sub ButtonTaxProSetting(ByRef Button As Button)
        ' The same relative-path lookup as in ButtonMouseHoverSetting applies to this image file.
        Button.BackgroundImage = Image.FromFile("VioletBackGround.png")
        Button.FlatAppearance.BorderColor = Color.FromArgb(200, 200, 230)
    End Sub


    Public Sub ShowErrorMessage(ByVal strMessage As String)
        ' Every message box in this module uses Application.ProductName as its caption, so all
        ' these dialogs share one title.
        MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub ShowMessage(ByVal strMessage As String)
        MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Function ShowDialogMSG(ByVal strMessage As String) As DialogResult
        ' Only Yes and No buttons are shown, and any answer other than Yes is reported as No.
        If MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Return DialogResult.Yes
        Else
            Return DialogResult.No
        End If
    End Function

    Public Sub LockAssesseeMsg()
        ShowMessage("Return of the Selected Assessee already submitted to DIT. If you want to make corrections again, click on Lock/Unlock Assessee Button in Tool Bar to unlock Computation & Return.")
    End Sub

    ''' <summary>
    ''' Tints every odd-numbered row that is not locked. The loop starts at 1, so row 0 is left
    ''' alone, and locked rows keep their colour. With five rows, rows 1 and 3 are tinted if
    ''' unlocked. Setting ActiveRowIndex on each pass moves the active row, which ends on the last
    ''' row once the loop finishes.
    ''' </summary>
    Public Sub SetSpreadAlternatingRowColor(ByRef sprSpread As SheetView)
        Dim intSrow As Short
        For intSrow = 1 To sprSpread.RowCount - 1
            sprSpread.ActiveRowIndex = intSrow
            If intSrow Mod 2 = 1 And sprSpread.Rows(intSrow).Locked = False Then
                sprSpread.Rows(intSrow).BackColor = Color.FromArgb(236, 229, 255) '' lavender
            End If
        Next intSrow
    End Sub

    ''' <summary>
    ''' Unlike SetSpreadAlternatingRowColor, this tints every row from 0, locked or not; with an
    ''' empty sheet the upper bound is -1 and the loop body never runs.
    ''' </summary>
    Public Sub SetSpreadMinorColor(ByRef sprSpread As SheetView)
        Dim intRowCount As Integer
        Dim intSrow As Integer
        intRowCount = sprSpread.RowCount - 1
        For intSrow = 0 To intRowCount
            sprSpread.Rows(intSrow).BackColor = Color.FromArgb(236, 229, 255) '' lavender

        Next intSrow
    End Sub

    ''' <summary>
    ''' Builds the two-column KeyName/KeyValue table that the settings helpers read as Tables(0). It
    ''' must run once before them; a second call would try to add another table with the same name,
    ''' which DataSet rejects with a DuplicateNameException.
    ''' </summary>
    Public Sub CreateApplicationSetting()
        Dim dtApplicationSetting As DataTable
        Dim colKeyName As DataColumn
        Dim colKeyValue As DataColumn
        dtApplicationSetting = New DataTable("ApplicationSetting")
        colKeyName = New DataColumn("KeyName")
        dtApplicationSetting.Columns.Add(colKeyName)

        colKeyValue = New DataColumn("KeyValue")
        dtApplicationSetting.Columns.Add(colKeyValue)

        dsApplicationSetting.Tables.Add(dtApplicationSetting)
    End Sub
    ''' <summary>
    ''' Writes a one-row, one-column XML file naming a default backup folder into the program's
    ''' startup folder; WriteXml overwrites any file already there, so each call resets that
    ''' setting.
    ''' </summary>
    Public Sub CreateBackSettingFile()
        Dim dsBackUp As New DataSet
        Dim dtBackUp As New DataTable("BackUpPath")
        Dim colPath As New DataColumn("Path")
        dtBackUp.Columns.Add(colPath)
        Dim drBackUp As DataRow = dtBackUp.NewRow
        drBackUp(0) = "D:\TaxPro Auto BackUp\SQLBackup"
        dtBackUp.Rows.Add(drBackUp)
        dsBackUp.Tables.Add(dtBackUp)
        dsBackUp.WriteXml(Application.StartupPath + "\TaxPro IT 2015 Auto Backup.xml")
    End Sub

    ''' <summary>
    ''' Inserts or updates one setting and then saves the whole dataset to ApplicationSetting.xml
    ''' beside the executable, so every call rewrites the file. The key is matched through a
    ''' DataTable.Select filter, and DataTable comparisons ignore case by default, so keys differing
    ''' only in case reach the same row.
    ''' </summary>
    Public Sub AddUpdateApplicationSetting(ByVal KeyName As String, ByVal KeyValue As String)
        Dim dtApplicationSetting As DataTable = dsApplicationSetting.Tables(0)
        ' Taken before the new row is added, so it equals the index the new row receives: with
        ' three rows present, the new one is at index 3.
        Dim intRow As Short = dtApplicationSetting.Rows.Count
        If dtApplicationSetting.Select("KeyName = '" & KeyName & "'").Length > 0 Then
            ''Update the KeyValue
            dtApplicationSetting.Select("KeyName = '" & KeyName & "'")(0)("KeyValue") = KeyValue

        Else
            ''Need to create new row with the KeyName in the datatable
            intRow = intRow
            dtApplicationSetting.Rows.Add(dtApplicationSetting.NewRow())
            ' Columns 0 and 1 are KeyName and KeyValue, in the order CreateApplicationSetting
            ' added them.
            dtApplicationSetting.Rows(intRow)(0) = KeyName
            dtApplicationSetting.Rows(intRow)(1) = KeyValue

        End If
        dsApplicationSetting.WriteXml(Application.StartupPath & "\ApplicationSetting.xml")
    End Sub

    ''' <summary>
    ''' Checks the shape of a PAN only. The rules are: non-empty, at least ten characters, letters
    ''' in positions 1 to 5 and 10, digits in positions 6 to 9, and a fourth character from a fixed
    ''' set. Characters are upper-cased before the letter tests, so lower-case input passes, and
    ''' only the first ten characters are examined. For example, 'ABCPE1234F' returns True, while
    ''' 'ABCDE1234F' fails because D is not in the allowed set for the fourth character.
    ''' </summary>
    Public Function ValidatePAN(ByVal strPAN As String) As Boolean
        ''Return true if the PAN No. Valid

        Dim intCount As Integer
        ' Starts as True, and each failed rule sets False; no later step sets it back to True, so
        ' any single failure is final.
        ValidatePAN = True

        If strPAN = "" Then
            Return False
        End If

        If Len(strPAN) >= 10 Then
            For intCount = 1 To 10
                Select Case intCount
                    Case 1 To 5, 10
                        ''First 5 and last character must be in Textual
                        If Not (Asc(UCase(Mid(strPAN, intCount, 1))) >= 65 And Asc(UCase(Mid(strPAN, intCount, 1))) <= 90) Then
                            ValidatePAN = False
                            Exit For
                        End If
                    Case 6 To 9
                        ''6 to 9 are numbers
                        If Not (IsNumeric(Mid(strPAN, intCount, 1))) Then
                            ValidatePAN = False
                            Exit For
                        End If
                End Select

            Next intCount
        Else
            ValidatePAN = False
        End If

        ' This check also runs when the length test has already failed; it can only clear the
        ' result, never restore it.
        Select Case UCase(Mid(strPAN, 4, 1))
            Case "P", "H", "C", "F", "A", "T", "B", "L", "J"
                '' Fourth Character of PAN must be in ("P","H","C","F","A","T","B","L","J")
            Case Else
                ValidatePAN = False
        End Select

    End Function

    ''' <summary>
    ''' The cutoff is built as day/month/year text, so CDate has to read it under a day-first
    ''' culture. Dates after 31 March belong to the financial year that starts in their own calendar
    ''' year, and earlier dates belong to the year before. For example, 15 February 2006 gives 2005
    ''' and then '2005-06'. A date of 31 March at midnight is not greater than the cutoff, so it
    ''' stays in the earlier year.
    ''' </summary>
    Public Function FYOfDate(ByVal dtDate As Date) As String
        ''Return FY of the Date
        ''e.g. Date = 04 June 05 FYOfDate = 2005-06
        If dtDate > CDate("31/03/" & Year(dtDate)) Then
            FYOfDate = Trim(Str(Year(dtDate)))
        Else
            FYOfDate = Trim(Str(Year(dtDate) - 1))
        End If
        ' Adds one to the last two digits and keeps the last two digits of a three-digit format,
        ' so the century rolls over: 1999 gives 99+1=100, formatted '100', trimmed to '00', giving
        ' '1999-00'; 2009 gives '010' and '2009-10'.
        FYOfDate = FYOfDate & "-" & Right(Format(Val(Right(FYOfDate, 2)) + 1, "000"), 2)
    End Function

    ''' <summary>
    ''' On equal inputs the first argument is returned; the value is the same either way.
    ''' </summary>
    Public Function MinOf2(ByVal dblVal1 As Double, ByVal dblVal2 As Double) As Double
        If dblVal1 <= dblVal2 Then
            MinOf2 = dblVal1
        Else
            MinOf2 = dblVal2
        End If
    End Function

    ''' <summary>
    ''' Takes the smaller of the first two values and then compares it with the third; MaxOf3 below
    ''' follows the same two-step pattern with the larger value.
    ''' </summary>
    Public Function MinOf3(ByVal dblVal1 As Double, ByVal dblVal2 As Double, ByVal dblVal3 As Double) As Double
        Dim dblVal As Double
        If dblVal1 <= dblVal2 Then
            dblVal = dblVal1
        Else
            dblVal = dblVal2
        End If
        If dblVal <= dblVal3 Then
            MinOf3 = dblVal
        Else
            MinOf3 = dblVal3
        End If
    End Function

    Public Function MaxOf2(ByVal dblVal1 As Double, ByVal dblVal2 As Double) As Double
        If dblVal1 > dblVal2 Then
            MaxOf2 = dblVal1
        Else
            MaxOf2 = dblVal2
        End If
    End Function

    Public Function MaxOf3(ByVal dblVal1 As Double, ByVal dblVal2 As Double, ByVal dblVal3 As Double) As Double
        Dim dblVal As Double
        If dblVal1 > dblVal2 Then
            dblVal = dblVal1
        Else
            dblVal = dblVal2
        End If
        If dblVal > dblVal3 Then
            MaxOf3 = dblVal
        Else
            MaxOf3 = dblVal3
        End If
    End Function

    ''' <summary>
    ''' Rounds the absolute value to the nearest multiple of ten and restores the sign afterwards,
    ''' so halves move away from zero: 1234 gives 1230, 1235 gives 1240 and -1235 gives -1240.
    ''' </summary>
    Public Function RoundNumberToNearest10(ByVal dblNumber As Double) As Double
        Dim dblVal1 As Double
        Dim intVal As Integer
        If dblNumber < 0 Then
            dblVal1 = -dblNumber
        Else
            dblVal1 = dblNumber
        End If
        ' Assigning the Double remainder to an Integer first rounds it to a whole number, so a
        ' fraction can tip the result: 24.6 leaves 4.6, which becomes 5, and the value rounds up
        ' to 30.
        intVal = dblVal1 - (Int(dblVal1 / 10) * 10)
        If intVal >= 5 And intVal <> 0 Then
            RoundNumberToNearest10 = (Int(dblVal1 / 10) + 1) * 10
        Else
            RoundNumberToNearest10 = (Int(dblVal1 / 10) * 10)
        End If
        If dblNumber < 0 Then
            RoundNumberToNearest10 = -RoundNumberToNearest10
        End If
    End Function

    ''' <summary>
    ''' Maps a state name to the two-digit code of a separate e-payment numbering that differs from
    ''' EncodeState's: Andhra Pradesh is '02' here and Andaman and Nicobar '03', where EncodeState
    ''' gives '02' and '01'. Input is upper-cased but not trimmed, so surrounding spaces or unlisted
    ''' spellings fall through to '99', the same code as OTHERS.
    ''' </summary>
    Public Function EncodeStateForEpayment2(ByVal strState As String) As String
        EncodeStateForEpayment2 = ""
        Select Case UCase(strState)
            Case "ANDHRA PRADESH"
                EncodeStateForEpayment2 = "02"
            Case "ANDAMAN AND NICOBAR ISLANDS"
                EncodeStateForEpayment2 = "03"
            Case "ARUNACHAL PRADESH"
                EncodeStateForEpayment2 = "04"
            Case "ASSAM"
                EncodeStateForEpayment2 = "05"
            Case "BIHAR"
                EncodeStateForEpayment2 = "06"
            Case "CHANDIGARH"
                EncodeStateForEpayment2 = "07"
            Case "CHHATTISGARH", "CHHATISHGARH", "CHHATISGARH"
                EncodeStateForEpayment2 = "08"
            Case "DADRA AND NAGAR HAVELI"
                EncodeStateForEpayment2 = "09"
            Case "DELHI"
                EncodeStateForEpayment2 = "10"
            Case "GOA"
                EncodeStateForEpayment2 = "11"
            Case "GUJARAT"
                EncodeStateForEpayment2 = "12"
            Case "HARYANA"
                EncodeStateForEpayment2 = "13"
            Case "HIMACHAL PRADESH"
                EncodeStateForEpayment2 = "14"
            Case "JAMMU AND KASHMIR"
                EncodeStateForEpayment2 = "15"
            Case "JHARKHAND"
                EncodeStateForEpayment2 = "16"
            Case "KARNATAKA"
                EncodeStateForEpayment2 = "17"
            Case "KERALA"
                EncodeStateForEpayment2 = "18"
            Case "LADAKH"
                EncodeStateForEpayment2 = "19"
            Case "LAKSHWADEEP"
                EncodeStateForEpayment2 = "20"
            Case "MADHYA PRADESH"
                EncodeStateForEpayment2 = "21"
            Case "MAHARASHTRA"
                EncodeStateForEpayment2 = "22"
            Case "MANIPUR"
                EncodeStateForEpayment2 = "23"
            Case "MEGHALAYA"
                EncodeStateForEpayment2 = "24"
            Case "MIZORAM"
                EncodeStateForEpayment2 = "25"
            Case "NAGALAND"
                EncodeStateForEpayment2 = "26"
            Case "ORISSA"
                EncodeStateForEpayment2 = "27"
            Case "PONDICHERRY"
                EncodeStateForEpayment2 = "28"
            Case "PUNJAB"
                EncodeStateForEpayment2 = "29"
            Case "RAJASTHAN"
                EncodeStateForEpayment2 = "30"
            Case "SIKKIM"
                EncodeStateForEpayment2 = "31"
            Case "TAMILNADU"
                EncodeStateForEpayment2 = "32"
            Case "TELANGANA"
                EncodeStateForEpayment2 = "33"
            Case "TRIPURA"
                EncodeStateForEpayment2 = "34"
            Case "UTTAR PRADESH"
                EncodeStateForEpayment2 = "35"
            Case "UTTARAKHAND"
                EncodeStateForEpayment2 = "36"
            Case "WEST BENGAL"
                EncodeStateForEpayment2 = "37"
            Case "OTHERS"
                EncodeStateForEpayment2 = "99"
            Case Else
                EncodeStateForEpayment2 = "99"
        End Select
    End Function

    ''' <summary>
    ''' Maps a challan assessment year to a number: 1 for 2022-23, rising by one for each earlier
    ''' year to 23 for 2000-01. The result starts as Nothing, which for a Long is 0, so a year
    ''' matching no case returns 0.
    ''' </summary>
    Public Function GetChallanAYIndex(ByVal strChallanAY As String) As Long
        GetChallanAYIndex = Nothing
        Select Case strChallanAY
            Case "2022-23"
                GetChallanAYIndex = 1
            Case "2021-22"
                GetChallanAYIndex = 2
            Case "2020-21"
                GetChallanAYIndex = 3
            Case "2019-20"
                GetChallanAYIndex = 4
            Case "2018-19"
                GetChallanAYIndex = 5
            Case "2017-18"
                GetChallanAYIndex = 6
            Case "2016-17"
                GetChallanAYIndex = 7
            Case "2015-16"
                GetChallanAYIndex = 8
            Case "2014-15"
                GetChallanAYIndex = 9
            Case "2013-14"
                GetChallanAYIndex = 10
            Case "2012-13"
                GetChallanAYIndex = 11
            Case "2011-12"
                GetChallanAYIndex = 12
            Case "2010-11"
                GetChallanAYIndex = 13
            Case "2009-10"
                GetChallanAYIndex = 14
            Case "2008-09"
                GetChallanAYIndex = 15
            Case "2007-08"
                GetChallanAYIndex = 16
            Case "2006-07"
                GetChallanAYIndex = 17
            Case "2005-06"
                GetChallanAYIndex = 18
            Case "2004-05"
                GetChallanAYIndex = 19
            Case "2003-04"
                GetChallanAYIndex = 20
            Case "2002-03"
                GetChallanAYIndex = 21
            Case "2001-02"
                GetChallanAYIndex = 22
            Case "2000-01"
                GetChallanAYIndex = 23
            Case "1999-00"
                GetChallanAYIndex = 1
        End Select

    End Function

    ''' <summary>
    ''' Returns a zero-based position as text: '0' for 2022-23, rising by one for each earlier year
    ''' to '17' for 2005-06. The parameter itself is reused to carry the result, and any unlisted
    ''' input returns '1'.
    ''' </summary>
    Public Function GetAYIndex(ByVal strAYIndex As String) As String
        Select Case strAYIndex
            Case "2022-23"
                strAYIndex = "0"
            Case "2021-22"
                strAYIndex = "1"
            Case "2020-21"
                strAYIndex = "2"
            Case "2019-20"
                strAYIndex = "3"
            Case "2018-19"
                strAYIndex = "4"
            Case "2017-18"
                strAYIndex = "5"
            Case "2016-17"
                strAYIndex = "6"
            Case "2015-16"
                strAYIndex = "7"
            Case "2014-15"
                strAYIndex = "8"
            Case "2013-14"
                strAYIndex = "9"
            Case "2012-13"
                strAYIndex = "10"
            Case "2011-12"
                strAYIndex = "11"
            Case "2010-11"
                strAYIndex = "12"
            Case "2009-10"
                strAYIndex = "13"
            Case "2008-09"
                strAYIndex = "14"
            Case "2007-08"
                strAYIndex = "15"
            Case "2006-07"
                strAYIndex = "16"
            Case "2005-06"
                strAYIndex = "17"
            Case Else
                strAYIndex = "1"
        End Select
        Return strAYIndex
    End Function

    ''' <summary>
    ''' Expands a nature-of-payment section code into 'code - description' display text by exact,
    ''' case-sensitive match. The function declares no return type, so callers receive an Object
    ''' holding the string, and a code that is not listed leaves the initial value.
    ''' </summary>
    Public Function EncodeNatureOfPayment(ByVal strCode As String)
        EncodeNatureOfPayment = ""
        Select Case strCode
            Case "193"
                EncodeNatureOfPayment = "193 - Interest on Securities"
            Case "194"
                EncodeNatureOfPayment = "194 - Dividend"
            Case "195"
                EncodeNatureOfPayment = "195 - Other sums payable to a non-resident"
            Case "4BB"
                EncodeNatureOfPayment = "4BB - Winning from Horse race"
            Case "4EE"
                EncodeNatureOfPayment = "4EE - Payments in respect of Deposits under National Saving Schemes"
            Case "6CA"
                EncodeNatureOfPayment = "6CA - Alcoholic liquor for human consumption"
            Case "6CB"
                EncodeNatureOfPayment = "6CB - Timber obtained under forest lease"
            Case "6CC"
                EncodeNatureOfPayment = "6CC - Timber obtained other than forest lease"
            Case "6CD"
                EncodeNatureOfPayment = "6CD - Any other forest produce not being timber or tendu leaves"
            Case "6CE"
                EncodeNatureOfPayment = "6CE - Scrap"
            Case "6CF"
                EncodeNatureOfPayment = "6CF - Parking Lot"
            Case "6CG"
                EncodeNatureOfPayment = "6CG - Toll Plaza"
            Case "6CH"
                EncodeNatureOfPayment = "6CH - Mining and Quarrying"
            Case "6CI"
                EncodeNatureOfPayment = "6CI - Tendu Leaves"
            Case "6CJ"
                EncodeNatureOfPayment = "6CJ - Minerals"
            Case "6CK"
                EncodeNatureOfPayment = "6CK - Bullion and Jewellery"
            Case "6CO"
                EncodeNatureOfPayment = "6CO - TCS on foreign remittance"
            Case "6CP"
                EncodeNatureOfPayment = "6CP - Remittance under LRS for educational loan taken from financial institution mentioned in section 80E"
            Case "6CQ"
                EncodeNatureOfPayment = "6CQ - Remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution"
            Case "6CR"
                EncodeNatureOfPayment = "6CR - TCS on sale of Goods"
            Case "92A"
                EncodeNatureOfPayment = "92A - Payment to Govt. Employees other than Union Govt. employees"
            Case "92B"
                EncodeNatureOfPayment = "92B - Payment of Employees other than Govt. Employees"
            Case "94A"
                EncodeNatureOfPayment = "94A - Interest other than Interest on Securities"
            Case "94B"
                EncodeNatureOfPayment = "94B - Winning from lotteries and crossword puzzles"
            Case "94C"
                EncodeNatureOfPayment = "94C - Payment of contractors and sub-contractors"
            Case "94D"
                EncodeNatureOfPayment = "94D - Insurence commission"
            Case "94E"
                EncodeNatureOfPayment = "94E - Payments to non-resident Sportsmen/Sport Associations"
            Case "94F"
                EncodeNatureOfPayment = "94F - Payments on account of Re-purchase of Units by Mutual Funds of UTI"
            Case "94G"
                EncodeNatureOfPayment = "94G - Commission,prize etc. on sale of Lottery tickets"
            Case "94H"
                EncodeNatureOfPayment = "94H - Commission or Brokerage"
            Case "94I"
                EncodeNatureOfPayment = "94I - Rent"
            Case "94J"
                EncodeNatureOfPayment = "94J - Fees for Professional or Technical Services"
            Case "94K"
                EncodeNatureOfPayment = "94K - Income Payable to a resident assesse in respect of units of a specified Mutual Fund or of the Units of the UTI"
            Case "94L"
                EncodeNatureOfPayment = "94L - Payment of Compensation on Acquisition of Certain Immovable property"
            Case "96A"
                EncodeNatureOfPayment = "96A - Income in respect of Units of non-residents"
            Case "96B"
                EncodeNatureOfPayment = "96B - Payments in respect of Units to an Offshore Fund"
            Case "96C"
                EncodeNatureOfPayment = "96C - Income from foreign currency Bonds or Shares of Indian company payable to a non-resident"
            Case "96D"
                EncodeNatureOfPayment = "96D - Income of Foreign Institutional investors from securities"
            Case "4LB"
                EncodeNatureOfPayment = "4LB - Income by way of interest from infrastructure debt fund payable to a non-resident"
            Case "4LC"
                EncodeNatureOfPayment = "4LC - Income by way of interest from specified company payable to a non-resident"
        End Select
    End Function

    ''' <summary>
    ''' Inserts one row directly below the active row of the control's active sheet: with row 4
    ''' active, the new row becomes row 5. An empty sheet gets its row at index 0. The control must
    ''' be a spreadsheet control, otherwise CType throws InvalidCastException. There is no Return,
    ''' so the function yields Nothing.
    ''' </summary>
    Public Function InsertRows(ByVal crActiveControl As Control)
        Dim crCellRange As CellRange
        Dim spread As FpSpread
        ''Get the spread sheet object from active control
        spread = CType(crActiveControl, FpSpread)
        sprSpreadSheet = spread.ActiveSheet
        ' Only Row and RowCount of this range are used below; its column and column count play no
        ' part in the insert.
        crCellRange = New CellRange(sprSpreadSheet.ActiveRowIndex + 1, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        If sprSpreadSheet.Rows.Count > 0 Then
            sprSpreadSheet.AddRows(crCellRange.Row, crCellRange.RowCount)
        Else
            sprSpreadSheet.AddRows(0, crCellRange.RowCount)
        End If
    End Function

    ''' <summary>
    ''' The row count comes from the first selected block when one is selected, otherwise from the
    ''' active cell, so it is 1 without a selection. The prompt defaults to No, and the selection is
    ''' cleared whether or not rows were removed. With three rows selected and row 7 active, rows 7
    ''' to 9 are removed.
    ''' </summary>
    Public Function DeleteRows(ByVal crActiveControl As Control)
        Dim crCellRange As CellRange
        Dim spread As FpSpread
        spread = CType(crActiveControl, FpSpread)
        sprSpreadSheet = spread.GetRootWorkbook.GetActiveWorkbook.GetSheetView

        If sprSpreadSheet.IsBlockSelected Then
            crCellRange = sprSpreadSheet.GetSelection(0)
        Else
            crCellRange = New CellRange(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        End If
        If crCellRange.RowCount > 0 Then
            If MsgBox("Remove selected rows ?", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.Yes Then
                ''Remove rows starting at the active row
                sprSpreadSheet.RemoveRows(sprSpreadSheet.ActiveRowIndex, crCellRange.RowCount)
            End If
        End If
        sprSpreadSheet.ClearSelection()
    End Function

    ''' <summary>
    ''' Column counterpart of DeleteRows: the count comes from the first selected block or from the
    ''' active cell, removal starts at the active column after a prompt that defaults to No, and the
    ''' selection is cleared either way.
    ''' </summary>
    Public Function DeleteColums(ByVal crActiveControl As Control)
        Dim crCellRange As CellRange

        Dim spread As FpSpread
        spread = CType(crActiveControl, FpSpread)
        sprSpreadSheet = spread.GetRootWorkbook.GetActiveWorkbook.GetSheetView

        If sprSpreadSheet.IsBlockSelected Then
            crCellRange = sprSpreadSheet.GetSelection(0)
        Else
            crCellRange = New CellRange(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        End If

        If crCellRange.ColumnCount > 0 Then
            If MsgBox("Remove selected columns ?", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.Yes Then
                sprSpreadSheet.RemoveColumns(sprSpreadSheet.ActiveColumnIndex, crCellRange.ColumnCount)
            End If
        End If
        sprSpreadSheet.ClearSelection()
    End Function

    ''' <summary>
    ''' Removes the row with the given HPNo for the current assessee and assessment year, then
    ''' closes the gap by lowering every higher HPNo by one, so the numbers stay contiguous. With
    ''' rows 1 to 4, deleting 2 turns 3 into 2 and 4 into 3. The delete must run before the update;
    ''' in the reverse order, the row renumbered from 3 to 2 would be deleted too. The column name
    ''' is fixed, so the table must have AssesseeNo, AY and HPNo columns.
    ''' </summary>
    Public Sub DeleteAndSetNewAssetNo(ByVal TableName As String, ByVal HPNO As Integer)
        Dim ColName As String
        ColName = "HPNo"
        StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & ColName & " = " & HPNO.ToString
        RunSql(StrSql)
        StrSql = "UPDATE " & TableName & " SET " & ColName & "=" & ColName & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & ColName & " > " & HPNO.ToString
        RunSql(StrSql)
    End Sub

    ''' <summary>
    ''' Prints the active sheet of a spreadsheet control with a preview and a print dialog, grid
    ''' lines on and colour off. Controls whose names appear in the list below print landscape with
    ''' UseSmartPrint set; every other control prints portrait. The header and footer come from the
    ''' optional arguments.
    ''' </summary>
    Public Function PrintSpr(ByVal sprActiveCintrol As Control, Optional ByVal strSheetHeader As String = "", Optional ByVal strSheetFooter As String = "TaxPro IT") ''Used with an fpspread control
        Dim spread As FpSpread
        spread = CType(sprActiveCintrol, FpSpread)
        sprSpreadSheet = spread.ActiveSheet
        sprSpreadSheet.PrintInfo.Margin.Left = 50
        sprSpreadSheet.PrintInfo.Margin.Top = 60
        sprSpreadSheet.PrintInfo.Header = strSheetHeader
        sprSpreadSheet.PrintInfo.Footer = strSheetFooter
        sprSpreadSheet.PrintInfo.Preview = True
        sprSpreadSheet.PrintInfo.ShowPrintDialog = True
        sprSpreadSheet.PrintInfo.ShowShadows = False
        sprSpreadSheet.PrintInfo.ShowGrid = True
        Select Case sprActiveCintrol.Name
            Case "sprPaidDetails", "sprTaxCredit115JAA", "sprCapitalGain", "sprBfLosses", "sprTaxRefundRegister", "sprAssesseeWorkStatus", "sprArrears", "sprDemandstatus"
                sprSpreadSheet.PrintInfo.UseSmartPrint = True
                sprSpreadSheet.PrintInfo.Orientation = PrintOrientation.Landscape
            Case Else '' For all other Screen 
                sprSpreadSheet.PrintInfo.Orientation = PrintOrientation.Portrait
        End Select

        sprSpreadSheet.PrintInfo.ShowColor = False
        sprSpreadSheet.PrintInfo.JobName = "TaxPro IT "

        ' Prints by the control's active sheet index, the same sheet whose PrintInfo was set
        ' above.
        spread.PrintSheet(spread.ActiveSheetIndex)
    End Function

    ''' <summary>
    ''' Reads a string value from a key under HKEY_CURRENT_USER. CreateSubKey opens the key and
    ''' creates it when it is absent, so reading an unset entry leaves an empty key behind. A
    ''' missing value returns the default passed to GetValue. The Finally block closes the key on
    ''' both paths, including after the Exit Function inside Catch.
    ''' </summary>
    Public Function GetKeyValue(ByVal KeyName As String, ByVal SubKeyEntry As String) As String
        Dim k As Microsoft.Win32.RegistryKey = Nothing
        Try
            k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(KeyName)
            GetKeyValue = k.GetValue(SubKeyEntry, "").ToString
        Catch e As NullReferenceException
            GetKeyValue = ""
            Exit Function

        Finally
            k.Close()
        End Try

    End Function

    ''' <summary>
    ''' Shifts each character code up by 127, and DecryptString subtracts the same amount, so the
    ''' two undo each other: 'A' (65) becomes Chr(192) and comes back as 'A'. Codes above 127 pass
    ''' through the system ANSI code page in Chr and Asc, so the round trip relies on running under
    ''' the same code page.
    ''' </summary>
    Public Function EncryptString(ByVal strIn As String) As String
        Dim intIDX As Integer
        EncryptString = ""
        For intIDX = 1 To Len(strIn)
            EncryptString = EncryptString & Chr(Asc(Mid(strIn, intIDX, 1)) + 127)
        Next intIDX
    End Function

    ''' <summary>
    ''' Undoes EncryptString; the shift here must stay equal to the one used there.
    ''' </summary>
    Public Function DecryptString(ByVal strIn As String) As String
        Dim intIDX As Integer
        DecryptString = ""
        For intIDX = 1 To Len(strIn)
            DecryptString = DecryptString & Chr(Asc(Mid(strIn, intIDX, 1)) - 127)
        Next intIDX

    End Function

    ''' <summary>
    ''' The key is the SHA-256 hash of the key text's ASCII bytes, which gives a 32-byte key for
    ''' AES-256, derived exactly as in AesEncryptBase64 so that the two pair up. ECB mode uses no
    ''' IV, so Nothing is passed. The output is the decrypted bytes re-encoded as base-64, not text.
    ''' For example, decrypting the result of AesEncryptBase64('AB', key) with the same key returns
    ''' 'QUI=', the base-64 of the bytes of 'AB', which the caller must still decode.
    ''' </summary>
    Public Function AesDecryptBase64(ByVal msgtodescript As String, ByVal decryKey As String) As String
        ' Create security objects and set their properties.
        Dim aes As System.Security.Cryptography.AesManaged = New System.Security.Cryptography.AesManaged()
        Dim sha As System.Security.Cryptography.SHA256Cng = New System.Security.Cryptography.SHA256Cng()

        aes.Padding = System.Security.Cryptography.PaddingMode.PKCS7
        aes.Mode = System.Security.Cryptography.CipherMode.ECB

        ' Convert the base-64 encoded input string.
        Dim txt As Byte() = System.Convert.FromBase64String(msgtodescript)

        Dim decryptor As System.Security.Cryptography.ICryptoTransform = aes.CreateDecryptor(sha.ComputeHash(System.Text.Encoding.ASCII.GetBytes(decryKey)), Nothing)

        ' Return the decrypted value as a base-64 encoded string.
        Return System.Convert.ToBase64String(decryptor.TransformFinalBlock(txt, 0, txt.Length))

    End Function

    Public Function AesEncryptBase64(ByVal msgToEncrypt As String, ByVal EncryptionKey As String) As String
        Dim aes As System.Security.Cryptography.AesManaged = New System.Security.Cryptography.AesManaged()
        Dim sha As System.Security.Cryptography.SHA256Cng = New System.Security.Cryptography.SHA256Cng()

        ' Same key derivation as in AesDecryptBase64; changing only one of them breaks decryption
        ' of values produced by the other.
        aes.Key = sha.ComputeHash(System.Text.Encoding.ASCII.GetBytes(EncryptionKey))

        ' Specify the encryption and padding modes.
        aes.Mode = System.Security.Cryptography.CipherMode.ECB
        aes.Padding = System.Security.Cryptography.PaddingMode.PKCS7

        ' Convert the string to encrypt to a byte array.
        Dim txt As Byte() = System.Text.Encoding.ASCII.GetBytes(msgToEncrypt)

        ' Create an encryptor and encrypt the string.
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = aes.CreateEncryptor()

        ' Return the encrypted value as a base-64 encoded string.
        Return System.Convert.ToBase64String(encryptor.TransformFinalBlock(txt, 0, txt.Length))
    End Function

    ''' <summary>
    ''' Copies the background image already loaded on frmAssesseeIndex.btnGreen, and MouseLeaveEvent
    ''' copies the one on btnViolet, so hover styling follows whatever images that form holds.
    ''' </summary>
    Public Sub MouseHoverEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnGreen.BackgroundImage
    End Sub

    Public Sub MouseLeaveEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage

    End Sub
    ''' <summary>
    ''' Sets the text of a named text object in a report definition. Because of On Error Resume
    ''' Next, a missing name or an object that is not a text object leaves the report unchanged
    ''' without raising an error.
    ''' </summary>
    Public Sub SetCrText(ByRef crReport As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal strTextObjectName As String, ByVal strTextToSet As String)
        On Error Resume Next
        Dim txtObject As CrystalDecisions.CrystalReports.Engine.TextObject
        txtObject = crReport.ReportDefinition.ReportObjects(strTextObjectName)
        txtObject.Text = strTextToSet

    End Sub

    Public Sub ResetChanges(ByRef FormChangedComp As FormChangedComponent)
        FormChangedComp.ResetDirtyFlags()

    End Sub

    ''' <summary>
    ''' Returns True when the tracker's ControlsThatHaveChanged holds any entry, so an empty
    ''' collection reads as no unsaved edits.
    ''' </summary>
    Public Function CheckChanges(ByRef FormChangedComp As FormChangedComponent) As Boolean
        If FormChangedComp.ControlsThatHaveChanged.Count > 0 Then
            CheckChanges = True
        Else
            CheckChanges = False
        End If

    End Function

    ''' <summary>
    ''' Spells out a whole amount using Indian grouping: crores of 10,000,000, lakhs of 100,000,
    ''' thousands, hundreds and the last two digits. AmtPartToWords words each group, and a group
    ''' that is zero is skipped. For example, 1234567 gives 'Twelve lakh Thirty Four thousand Five
    ''' hundred Sixty Seven'. Zero adds no words at all. An amount ending in a round group keeps a
    ''' trailing space: 1000 gives 'One thousand '.
    ''' </summary>
    Public Function AmtToWords(ByVal Amount As Long) As String
        Dim lngTemp As Long
        Dim bytTemp As Long

        AmtToWords = ""
        lngTemp = Amount

        ' Int floors the quotient of the / division, and subtracting group times divisor below
        ' leaves the remainder for the next, smaller group.
        bytTemp = Int(lngTemp / 10000000)
        If bytTemp > 0 Then
            AmtToWords = AmtPartToWords(bytTemp)
            AmtToWords = AmtToWords & " crore "
        End If
        lngTemp = lngTemp - (bytTemp * 10000000)

        bytTemp = Int(lngTemp / 100000)
        If bytTemp > 0 Then
            AmtToWords = AmtToWords & AmtPartToWords(bytTemp)
            AmtToWords = AmtToWords & " lakh "
        End If
        lngTemp = lngTemp - (bytTemp * 100000)

        bytTemp = Int(lngTemp / 1000)
        If bytTemp > 0 Then
            AmtToWords = AmtToWords & AmtPartToWords(bytTemp)
            AmtToWords = AmtToWords & " thousand "
        End If
        lngTemp = lngTemp - (bytTemp * 1000)

        bytTemp = Int(lngTemp / 100)
        If bytTemp > 0 Then
            AmtToWords = AmtToWords & AmtPartToWords(bytTemp)
            AmtToWords = AmtToWords & " hundred "
        End If
        lngTemp = lngTemp - (bytTemp * 100)

        If lngTemp > 0 Then
            AmtToWords = AmtToWords & AmtPartToWords(lngTemp)
            AmtToWords = AmtToWords
        End If

    End Function

    ''' <summary>
    ''' Puts a number from 0 to 99 into words. Two-digit values are detected from the length of
    ''' Str's text, whose leading space Trim removes. 10 returns 'Ten' at once, and 11 to 19 have
    ''' their own words. Other two-digit values take the tens word from the first digit and, when
    ''' the second digit is not 0, add a recursive call for the units: 67 gives 'Sixty' plus '
    ''' Seven'. Single digits never set bytTemp, so it stays 0 and the units table is used.
    ''' </summary>
    Public Function AmtPartToWords(ByVal Amt As Byte) As String
        Dim strTemp1, strTemp2 As String
        Dim bytTemp As Byte
        AmtPartToWords = ""
        If Len(Trim(Str(Amt))) = 2 Then
            If Amt = 10 Then
                AmtPartToWords = "Ten"
                Exit Function
            End If
            strTemp1 = Left(Trim(Str(Amt)), 1)
            strTemp2 = Right(Trim(Str(Amt)), 1)
            bytTemp = 2
        End If

        If bytTemp < 2 Then
            Select Case Amt
                Case 0
                    AmtPartToWords = "Zero"
                Case 1
                    AmtPartToWords = "One"
                Case 2
                    AmtPartToWords = "Two"
                Case 3
                    AmtPartToWords = "Three"
                Case 4
                    AmtPartToWords = "Four"
                Case 5
                    AmtPartToWords = "Five"
                Case 6
                    AmtPartToWords = "Six"
                Case 7
                    AmtPartToWords = "Seven"
                Case 8
                    AmtPartToWords = "Eight"
                Case 9
                    AmtPartToWords = "Nine"
            End Select

        Else
            Select Case Amt
                Case 11
                    AmtPartToWords = "Eleven"
                Case 12
                    AmtPartToWords = "Twelve"
                Case 13
                    AmtPartToWords = "Thirteen"
                Case 14
                    AmtPartToWords = "Fourteen"
                Case 15
                    AmtPartToWords = "Fifteen"
                Case 16
                    AmtPartToWords = "Sixteen"
                Case 17
                    AmtPartToWords = "Seventeen"
                Case 18
                    AmtPartToWords = "Eighteen"
                Case 19
                    AmtPartToWords = "Nineteen"
                Case Else
                    Select Case strTemp1
                        Case "2"
                            AmtPartToWords = "Twenty"
                        Case "3"
                            AmtPartToWords = "Thirty"
                        Case "4"
                            AmtPartToWords = "Forty"
                        Case "5"
                            AmtPartToWords = "Fifty"
                        Case "6"
                            AmtPartToWords = "Sixty"
                        Case "7"
                            AmtPartToWords = "Seventy"
                        Case "8"
                            AmtPartToWords = "Eighty"
                        Case "9"
                            AmtPartToWords = "Ninety"
                    End Select
                    ' strTemp2 is text compared with the number 0, so it is converted before
                    ' comparing; for 40 the digit is '0' and only 'Forty' is returned.
                    If strTemp2 <> 0 Then
                        AmtPartToWords = AmtPartToWords & " " & AmtPartToWords(Val(strTemp2))
                    End If
            End Select
        End If

    End Function

    ''' <summary>
    ''' Turns a two-digit state code back into an upper-case name of the kind EncodeState accepts.
    ''' Switch tests the pairs in order and returns the first value whose condition is true. The
    ''' final True pair catches every other code and returns '99', a code rather than a name. Where
    ''' EncodeState accepts several spellings, only one comes back: 'UTTARAKHAND' encodes to '34',
    ''' which decodes as 'UTTARANCHAL'.
    ''' </summary>
    Public Function DecodeState(ByVal strStateCode As String) As String
        Return CStr(Microsoft.VisualBasic.Interaction.Switch(strStateCode = "01", "ANDAMAN AND NICOBAR ISLANDS",
                           strStateCode = "02", "ANDHRA PRADESH",
                           strStateCode = "03", "ARUNACHAL PRADESH",
                           strStateCode = "04", "ASSAM",
                           strStateCode = "05", "BIHAR",
                           strStateCode = "06", "CHANDIGARH",
                           strStateCode = "07", "DADRA AND NAGAR HAVELI",
                           strStateCode = "08", "DAMAN AND DIU",
                           strStateCode = "09", "DELHI",
                           strStateCode = "10", "GOA",
                           strStateCode = "11", "GUJARAT",
                           strStateCode = "12", "HARYANA",
                           strStateCode = "13", "HIMACHAL PRADESH",
                           strStateCode = "14", "JAMMU AND KASHMIR",
                           strStateCode = "15", "KARNATAKA",
                           strStateCode = "16", "KERALA",
                           strStateCode = "17", "LAKHSWADEEP",
                           strStateCode = "18", "MADHYA PRADESH",
                           strStateCode = "19", "MAHARASHTRA",
                           strStateCode = "20", "MANIPUR",
                           strStateCode = "21", "MEGHALAYA",
                           strStateCode = "22", "MIZORAM",
                           strStateCode = "23", "NAGALAND",
                           strStateCode = "24", "ORISSA",
                           strStateCode = "25", "PONDICHERRY",
                           strStateCode = "26", "PUNJAB",
                           strStateCode = "27", "RAJASTHAN",
                           strStateCode = "28", "SIKKIM",
                           strStateCode = "29", "TAMILNADU",
                           strStateCode = "30", "TRIPURA",
                           strStateCode = "31", "UTTAR PRADESH",
                           strStateCode = "32", "WEST BENGAL",
                           strStateCode = "33", "CHHATTISGARH",
                           strStateCode = "34", "UTTARANCHAL",
                           strStateCode = "35", "JHARKHAND",
                           strStateCode = "36", "TELANGANA",
                           strStateCode = "99", "Foreign", True, "99"))
    End Function

    ''' <summary>
    ''' Trims and upper-cases the name before matching, and several spellings share one code, such
    ''' as 'TAMIL NADU' and 'TAMILNADU' for '29'. Names not listed get '99', the same code as
    ''' 'FOREIGN'. These codes follow DecodeState's numbering, not EncodeStateForEpayment2's.
    ''' </summary>
    Public Function EncodeState(ByVal strState As String) As String
        ''return code for the state
        Dim strStateCode As String
        EncodeState = ""
        strStateCode = UCase(strState).Trim
        Select Case strStateCode
            Case "ANDAMAN AND NICOBAR ISLANDS", "ANDMAAN AND NICOBAR ISLAND"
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
            Case "DADRA AND NAGAR HAVELI"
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
            Case "LAKHSWADEEP", "LAKSHWADEEP"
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
            Case "ODISHA"
                EncodeState = "24"
            Case "PONDICHERRY"
                EncodeState = "25"
            Case "PUNJAB"
                EncodeState = "26"
            Case "RAJASTHAN"
                EncodeState = "27"
            Case "SIKKIM"
                EncodeState = "28"
            Case "TAMILNADU", "TAMIL NADU"
                EncodeState = "29"
            Case "TRIPURA"
                EncodeState = "30"
            Case "UTTAR PRADESH"
                EncodeState = "31"
            Case "WEST BENGAL"
                EncodeState = "32"
            Case "CHHATTISGARH", "CHHATISHGARH", "CHHATISGARH"
                EncodeState = "33"
            Case "UTTARANCHAL", "UTTARAKHAND"
                EncodeState = "34"
            Case "JHARKHAND"
                EncodeState = "35"
            Case "TELANGANA"
                EncodeState = "36"
            Case "FOREIGN"
                EncodeState = "99"
            Case Else
                EncodeState = "99"
        End Select
    End Function

    ''' <summary>
    ''' Loads the index table with 1981-82 as base 100, through 2016-17. Clear runs first because
    ''' Dictionary.Add throws ArgumentException on a key already present, and it also drops the
    ''' years loaded by the other routine.
    ''' </summary>
    Public Sub CapitalGainGIndexUpTo2017_18()
        dicCGIndex.Clear()
        dicCGIndex.Add("1981-82", 100)
        dicCGIndex.Add("1982-83", 109)
        dicCGIndex.Add("1983-84", 116)
        dicCGIndex.Add("1984-85", 125)
        dicCGIndex.Add("1985-86", 133)
        dicCGIndex.Add("1986-87", 140)
        dicCGIndex.Add("1987-88", 150)
        dicCGIndex.Add("1988-89", 161)
        dicCGIndex.Add("1989-90", 172)
        dicCGIndex.Add("1990-91", 182)
        dicCGIndex.Add("1991-92", 199)
        dicCGIndex.Add("1992-93", 223)
        dicCGIndex.Add("1993-94", 244)
        dicCGIndex.Add("1994-95", 259)
        dicCGIndex.Add("1995-96", 281)
        dicCGIndex.Add("1996-97", 305)
        dicCGIndex.Add("1997-98", 331)
        dicCGIndex.Add("1998-99", 351)
        dicCGIndex.Add("1999-00", 389)
        dicCGIndex.Add("2000-01", 406)
        dicCGIndex.Add("2001-02", 426)
        dicCGIndex.Add("2002-03", 447)
        dicCGIndex.Add("2003-04", 463)
        dicCGIndex.Add("2004-05", 480)
        dicCGIndex.Add("2005-06", 497)
        dicCGIndex.Add("2006-07", 519)
        dicCGIndex.Add("2007-08", 551)
        dicCGIndex.Add("2008-09", 582)
        dicCGIndex.Add("2009-10", 632)
        dicCGIndex.Add("2010-11", 711)
        dicCGIndex.Add("2011-12", 785)
        dicCGIndex.Add("2012-13", 852)
        dicCGIndex.Add("2013-14", 939)
        dicCGIndex.Add("2014-15", 1024)
        dicCGIndex.Add("2015-16", 1081)
        dicCGIndex.Add("2016-17", 1125)
    End Sub

    ''' <summary>
    ''' Loads the series with 2001-02 as base 100, through 2022-23. Years before 2001-02 are not
    ''' part of this table, so after this call an entry such as 1981-82, present in the other table,
    ''' is no longer in the dictionary.
    ''' </summary>
    Public Sub CapitalGainGIndexFrom2018_19()
        dicCGIndex.Clear()
        dicCGIndex.Add("2001-02", 100)
        dicCGIndex.Add("2002-03", 105)
        dicCGIndex.Add("2003-04", 109)
        dicCGIndex.Add("2004-05", 113)
        dicCGIndex.Add("2005-06", 117)
        dicCGIndex.Add("2006-07", 122)
        dicCGIndex.Add("2007-08", 129)
        dicCGIndex.Add("2008-09", 137)
        dicCGIndex.Add("2009-10", 148)
        dicCGIndex.Add("2010-11", 167)
        dicCGIndex.Add("2011-12", 184)
        dicCGIndex.Add("2012-13", 200)
        dicCGIndex.Add("2013-14", 220)
        dicCGIndex.Add("2014-15", 240)
        dicCGIndex.Add("2015-16", 254)
        dicCGIndex.Add("2016-17", 264)
        dicCGIndex.Add("2017-18", 272)
        dicCGIndex.Add("2018-19", 280)
        dicCGIndex.Add("2019-20", 289)
        dicCGIndex.Add("2020-21", 301)
        dicCGIndex.Add("2021-22", 317)
        dicCGIndex.Add("2022-23", 331)
    End Sub

    ''' <summary>
    ''' Returns the stored DefaultWebBrowser setting. The Select Case assigns each listed name to
    ''' itself, so any stored value, listed or not, is returned unchanged. With no such key, the
    ''' initial value comes back. dsApplicationSetting must already hold its table.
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
    ''' Reads Environment.OSVersion, the version the running process reports, and returns False when
    ''' the major version is 5.
    ''' </summary>
    Public Function CheckOSVersion() As Boolean

        If Environment.OSVersion.Version.Major = 5 Then ''5 Xp
            Return False
        ElseIf Environment.OSVersion.Version.Minor = 6 Then
            If Environment.OSVersion.Version.Minor = 0 Then '' 6 = VISTA
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns a one-letter category based on labSeniorCitizen: 'S' for 'Senior Citizen', 'V' for
    ''' 'V.Senior Citizen', and 'O' for any other text, unset included.
    ''' </summary>
    Public Function CategoryCode() As String
        If labSeniorCitizen = "Senior Citizen" Then
            Return "S"
        ElseIf labSeniorCitizen = "V.Senior Citizen" Then
            Return "V"
        Else
            Return "O"
        End If
    End Function
    ''Get exempted Income based on Age and Category
    Public Function GetIncTaxSlab() As Double
        Dim drTaxSlab As DataRow()
        ' Returns the income limit of the first slab. Under the new regime it always comes from
        ' the Slab1Income column of the row for strAY, whatever the age. Under the old regime,
        ' seniors get a fixed 300,000 and very seniors 500,000, and everyone else again uses the
        ' table. Select returns an empty array when strAY has no row, so indexing (0) then throws
        ' IndexOutOfRangeException; Val turns a non-numeric cell into 0.
        If blnNewTaxRegime Then
            drTaxSlab = dtTaxSlabAndRate.Select("AY='" + strAY + "'")
            Return Val(drTaxSlab(0)("Slab1Income").ToString)
        Else
            If labSeniorCitizen = "Senior Citizen" Then
                Return 3 * 100000
            ElseIf labSeniorCitizen = "V.Senior Citizen" Then
                Return 5 * 100000
            Else
                drTaxSlab = dtTaxSlabAndRate.Select("AY='" + strAY + "'")
                Return Val(drTaxSlab(0)("Slab1Income").ToString)
            End If
        End If
    End Function

    ''' <summary>
    ''' Puts a drop-down of five payment-period labels into column 6 of row intR, which is the
    ''' seventh column counting from 0.
    ''' </summary>
    Public Sub GetDateRange(ByRef sprOSheet As SheetView, ByVal intR As Short)
        Dim cboDueDate As New ComboBoxCellType

        cboDueDate.ListWidth = 0
        Dim items() As String = {"Up to 15/6", "From 16/6 to 15/9", "From 16/9 to 15/12", "From 16/12 to 15/3", "From 16/3 to 31/3"}
        cboDueDate.Items = items
        sprOSheet.Cells(intR, 6).CellType = cboDueDate
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row header of each row that passes the sheet's filters, so
    ''' the numbering has no gaps over hidden rows: with rows 0, 3 and 4 visible, their headers read
    ''' 1, 2 and 3. When the filter returns no array, nothing is changed.
    ''' </summary>
    Public Sub setFilteredRowNumber(ByRef sprspread As SheetView)
        Dim irowfilter As Short = 1
        Dim filteredrowfilter As HideRowFilter = sprspread.RowFilter
        Dim filteredvisiblerowindexes As Integer() = filteredrowfilter.GetIntersectedFilteredInRows()
        If Not filteredvisiblerowindexes Is Nothing Then
            For iActualRow = 0 To filteredvisiblerowindexes.Length - 1
                sprspread.RowHeader.Cells(filteredvisiblerowindexes(iActualRow), 0).Text = irowfilter
                irowfilter = irowfilter + 1
            Next
        End If
    End Sub

End Module
