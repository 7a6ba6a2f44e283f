' Builds an assessee's wealth-tax key/value XML file, asks for an Aadhaar link status update for
' the listed assessees, and removes duplicate-PAN rows from the TDS assessee table. The remaining
' members are click handlers that open other forms or web pages. The XML builder reads the first
' row of the form-level dtAssessee table, then runs two lookups: due dates for the assessment year
' in strAY and the first bank row for intAssesseeNo. blnIsMySql chooses whether those lookups go
' through SqlClient or MySqlClient. Label handlers reuse picture handlers by passing Nothing, and
' ShowNewInIT embeds a notification form inside pnlHighlight.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlTypes

Imports System.Data.SqlClient
Imports System.Data
Imports MySql.Data.MySqlClient

Imports OpenQA.Selenium.Remote
Imports OpenQA.Selenium
Imports Excel = Microsoft.Office.Interop.Excel
Imports WAProAPI
Imports System.Web
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Xml.Serialization

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes "&lt;intAssesseeNo&gt; WealthTax.xml" into strWPath, for example "C:\Out\125
    ''' WealthTax.xml" for assessee 125. The file holds one table, "WealthTax", with one
    ''' KeyName/KeyValue row per field. Both branches build the same keys in the same order and
    ''' differ only in the database provider, so a new key must be added to both. dtAssessee must
    ''' already hold at least one row, because every value is read from Rows(0).
    ''' </summary>
    Private Sub CreateWealthTaxFillXML(ByVal strWPath As String)
        If blnIsMySql = False Then
            Dim dSetW As New DataSet
            ' The shared-folder setting is checked before the old file is deleted, so a missing
            ' setting leaves any existing file untouched even though the output goes to strWPath.
            If strSharedFolderPath = "" Then
                ShowErrorMessage("Enter Shared Folder after that Click here.")
                Exit Sub
            End If

            Dim strWXMLPath As String = strWPath & "\" & intAssesseeNo.ToString & " WealthTax.xml"
            If FileIO.FileSystem.FileExists(strWXMLPath) Then
                FileIO.FileSystem.DeleteFile(strWXMLPath)
            End If

            ' The DataSet, table and column names become element names when WriteXml runs, so
            ' whatever reads this file depends on "WealthTax", "KeyName" and "KeyValue" staying
            ' unchanged.
            Dim dtW As DataTable = New DataTable("WealthTax")
            Dim dcW As DataColumn = New DataColumn("KeyName")
            dtW.Columns.Add(dcW)

            dcW = New DataColumn("KeyValue")
            dtW.Columns.Add(dcW)
            dSetW.Tables.Add(dtW)

            ' intRW is the index of the row just added. Each block appends a row, fills
            ' Rows(intRW) and then increments, so intRW always equals Rows.Count afterwards, even
            ' when optional blocks below are skipped.
            Dim intRW As Int16

            intRW = 0

            ' ToString turns a DBNull column into an empty string, so missing assessee fields are
            ' written as empty values rather than failing. The address keys drop the "PA" prefix
            ' of their source columns.
            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "FirstName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("FirstName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "MiddleName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("MiddleName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "LastName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("LastName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "AssesseeName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("AssesseeName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "FatherName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("FatherName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Flat"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAFlat").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Premises"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAPremises").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Road"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PARoad").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Area"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAArea").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Town"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PATown").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "District"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PADistrict").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "State"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAState").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Pin"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAPin").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Ward"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("Ward").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "PAN"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAN").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "DOB"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("DOB").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Sex"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("Sex").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Status"
            ' Any status containing "Company", such as "Domestic Company", is written as
            ' "Companies"; other statuses pass through unchanged. IIf evaluates both branches, so
            ' the status column is read twice.
            dtW.Rows(intRW).Item(1) = IIf(dtAssessee.Rows(0).Item("status").ToString.Contains("Company"), "Companies", dtAssessee.Rows(0).Item("status").ToString)
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "MobileNo"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAMobileNo").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Email"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("eFileMail").ToString
            intRW = intRW + 1


            ' The key is "ResidentStatus" even though the source column is ResidentialStatus.
            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "ResidentStatus"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("ResidentialStatus").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "OfficeName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("OfficeName").ToString
            intRW = intRW + 1


            ' Connect.OpenConnection runs before cnTPIT is used. A Nothing strAY is sent as an
            ' empty string, which matches no Master row and simply skips the due-date keys.
            Connect.OpenConnection()
            StrSql = "select Col2,Col3 from Master where Description='Duedate' and Col1=@AY"
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
            Dim dttr As SqlDataReader
            dttr = cmd.ExecuteReader()

            ' Only the first matching row is read. With no match, the DueDate and
            ' AuditedReturnDueDate keys are left out of the XML entirely rather than written
            ' empty.
            If dttr.HasRows Then
                dttr.Read()


                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "DueDate"
                ' A NULL date column is written as an empty string; otherwise the raw column value
                ' is stored.
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("Col2")), "", dttr.Item("Col2"))
                intRW = intRW + 1

                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "AuditedReturnDueDate"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("Col3")), "", dttr.Item("Col3"))
                intRW = intRW + 1

            End If
            ' The reader has to be closed before the next ExecuteReader on the same connection,
            ' because a SqlConnection without MARS allows only one open reader.
            dttr.Close()

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "AuthPerson"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("AuthName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "AuthFather"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("AuthFName").ToString
            intRW = intRW + 1


            ' Only the first Bank row returned for the assessee is used. If the assessee has no
            ' bank row, the IFSCCode, AccountType and AccountNumber keys are omitted.
            StrSql = "Select AccountType,IFSCCode,AccountNumber from Bank where " & _
                "AssesseeNo=@AssesseeNo"
            cmd = New SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            dttr = cmd.ExecuteReader()
            If dttr.HasRows Then
                dttr.Read()

                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "IFSCCode"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("IFSCCode")), "", dttr.Item("IFSCCode"))
                intRW = intRW + 1

                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "AccountType"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("AccountType")), "", dttr.Item("AccountType"))
                intRW = intRW + 1

                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "AccountNumber"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("AccountNumber")), "", dttr.Item("AccountNumber"))
                intRW = intRW + 1

            End If
            dttr.Close()

            ' WriteXml writes a root element named after the DataSet (the default "NewDataSet"),
            ' holding one "WealthTax" element per row with KeyName and KeyValue children.
            dSetW.WriteXml(strWXMLPath)

        Else
            ' This branch mirrors the one above, using MySqlCommand on cnTPITMysql instead of
            ' SqlCommand on cnTPIT.
            Dim dSetW As New DataSet
            If strSharedFolderPath = "" Then
                ShowErrorMessage("Enter Shared Folder after that Click here.")
                Exit Sub
            End If

            Dim strWXMLPath As String = strWPath & "\" & intAssesseeNo.ToString & " WealthTax.xml"
            If FileIO.FileSystem.FileExists(strWXMLPath) Then
                FileIO.FileSystem.DeleteFile(strWXMLPath)
            End If

            Dim dtW As DataTable = New DataTable("WealthTax")
            Dim dcW As DataColumn = New DataColumn("KeyName")
            dtW.Columns.Add(dcW)

            dcW = New DataColumn("KeyValue")
            dtW.Columns.Add(dcW)
            dSetW.Tables.Add(dtW)

            Dim intRW As Int16

            intRW = 0

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "FirstName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("FirstName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "MiddleName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("MiddleName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "LastName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("LastName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "AssesseeName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("AssesseeName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "FatherName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("FatherName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Flat"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAFlat").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Premises"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAPremises").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Road"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PARoad").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Area"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAArea").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Town"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PATown").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "District"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PADistrict").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "State"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAState").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Pin"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAPin").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Ward"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("Ward").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "PAN"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAN").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "DOB"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("DOB").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Sex"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("Sex").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Status"
            dtW.Rows(intRW).Item(1) = IIf(dtAssessee.Rows(0).Item("status").ToString.Contains("Company"), "Companies", dtAssessee.Rows(0).Item("status").ToString)
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "MobileNo"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("PAMobileNo").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "Email"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("eFileMail").ToString
            intRW = intRW + 1


            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "ResidentStatus"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("ResidentialStatus").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "OfficeName"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("OfficeName").ToString
            intRW = intRW + 1


            Connect.OpenConnection()
            StrSql = "select Col2,Col3 from Master where Description='Duedate' and Col1=@AY"
            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
            Dim dttr As MySqlDataReader
            dttr = cmd.ExecuteReader()

            If dttr.HasRows Then
                dttr.Read()


                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "DueDate"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("Col2")), "", dttr.Item("Col2"))
                intRW = intRW + 1

                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "AuditedReturnDueDate"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("Col3")), "", dttr.Item("Col3"))
                intRW = intRW + 1

            End If
            ' MySqlConnection also allows one open reader at a time, so this Close must come
            ' before the bank query.
            dttr.Close()

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "AuthPerson"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("AuthName").ToString
            intRW = intRW + 1

            dtW.Rows.Add(dtW.NewRow())
            dtW.Rows(intRW).Item(0) = "AuthFather"
            dtW.Rows(intRW).Item(1) = dtAssessee.Rows(0).Item("AuthFName").ToString
            intRW = intRW + 1


            StrSql = "Select AccountType,IFSCCode,AccountNumber from Bank where " & _
                "AssesseeNo=@AssesseeNo"
            cmd = New MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            dttr = cmd.ExecuteReader()
            If dttr.HasRows Then
                dttr.Read()

                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "IFSCCode"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("IFSCCode")), "", dttr.Item("IFSCCode"))
                intRW = intRW + 1

                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "AccountType"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("AccountType")), "", dttr.Item("AccountType"))
                intRW = intRW + 1

                dtW.Rows.Add(dtW.NewRow())
                dtW.Rows(intRW).Item(0) = "AccountNumber"
                dtW.Rows(intRW).Item(1) = IIf(IsDBNull(dttr.Item("AccountNumber")), "", dttr.Item("AccountNumber"))
                intRW = intRW + 1

            End If
            dttr.Close()
            dSetW.WriteXml(strWXMLPath)
        End If


    End Sub
    ''' <summary>
    ''' After confirmation, builds strAssNo as a comma-separated list of the second column
    ''' (SubItems(1)) of every lstAssessee item, for example "101,205". For the "All" group it sets
    ''' strAssNo to an empty string instead. The result is passed to
    ''' clsReturnFileDetails.AadhaarLinkStatusAll.
    ''' </summary>
    Private Sub mnuAadhaarLinkedStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAadhaarLinkedStatus.Click
        If ShowDialogMSG("Are you sure want to Update Aadhaar Linked Status.?") = System.Windows.Forms.DialogResult.No Then
            Return
        End If
        Dim forobj As clsReturnFileDetails

        If cboGroup.Text = "All" Then
            strAssNo = ""
        Else
            Dim t As Int16
            For t = 0 To lstAssessee.Items.Count - 1
                ' strAssNo is a form-level field; an empty value starts the list, and each later
                ' number is appended after a comma.
                If strAssNo = "" Then
                    strAssNo = lstAssessee.Items(t).SubItems(1).Text
                Else
                    strAssNo = strAssNo & "," & lstAssessee.Items(t).SubItems(1).Text
                End If
            Next
        End If
        forobj = New clsReturnFileDetails
        forobj.AadhaarLinkStatusAll(strAssNo)

    End Sub


    ''' <summary>
    ''' Shows the residential status form and raises it above the other windows.
    ''' </summary>
    Private Sub btnRes_Click(sender As Object, e As EventArgs) Handles btnRes.Click
        frmResStatus.Show()
        frmResStatus.BringToFront()
    End Sub

    ''' <summary>
    ''' Opens the TDS database by replacing "BriteRex" in the registered connection string with
    ''' "TaxProTDS", then reads every TDS_AssesseeInfo row. Rows sharing a PAN are deleted after the
    ''' first one is kept. Any runtime error jumps to ErrPart, which logs and reports it.
    ''' </summary>
    Private Sub mnuChallanSoftware_Click(sender As Object, e As EventArgs) Handles mnuChallanSoftware.Click
        On Error GoTo ErrPart
        If blnIsMySql = False Then
            Dim FUserConnectionString As String
            FUserConnectionString = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
            Dim strUserConnectionString As String
            strUserConnectionString = strRegConnectionString.Replace("BriteRex", "master")
            Dim cnTPITUser As New SqlConnection(FUserConnectionString)
            cnTPITUser.Open()



            ' This local dtAssessee hides the form-level table of the same name, so the form's
            ' assessee data is not affected here.
            Dim dtAssessee As New DataTable
            ' Ordering by PAN and then AssesseeNo puts rows with the same PAN next to each other,
            ' lowest AssesseeNo first. That ordering is what lets the loop compare each row with
            ' only the previous kept PAN.
            StrSql = "select AssesseeNo,PAN,TAN  from TDS_AssesseeInfo order by PAN, AssesseeNo "

            Dim daAssessee As New SqlDataAdapter(StrSql, cnTPITUser)
            daAssessee.Fill(dtAssessee)

            Dim strPAN As String
            strPAN = ""

            Dim cmdDelPAN As New SqlClient.SqlCommand
            Dim i As Integer
            For i = 0 To dtAssessee.Rows.Count - 1
                ' strPAN holds the last kept PAN. For rows (3,"ABC"), (7,"ABC"), (9,"XYZ"), row 7
                ' matches and is deleted, and row 9 becomes the new strPAN. Rows with a blank PAN
                ' are never deleted.
                If strPAN = dtAssessee.Rows(i).Item("PAN").ToString And dtAssessee.Rows(i).Item("PAN").ToString <> "" Then
                    StrSql = "delete from TDS_AssesseeInfo where AssesseeNo = " & dtAssessee.Rows(i).Item("AssesseeNo").ToString & ""
                    cmdDelPAN = New SqlClient.SqlCommand(StrSql, cnTPITUser)
                    cmdDelPAN.ExecuteNonQuery()
                    cmdDelPAN.Dispose()
                    cmdDelPAN = Nothing
                Else
                    strPAN = dtAssessee.Rows(i).Item("PAN").ToString

                End If

            Next
            ShowMessage("Duplicate Assessee Deleted Successfully.")
        Else

        End If
        ' Exit Sub keeps the normal path from falling into the error handler below.
        Exit Sub
ErrPart:
        ClsError.LogError("frmAssesseeIndex - mnuAddAllAssesseeeinTDS_Click")
        ClsError.ReportErrors()
    End Sub

    Private Sub PicAuditor_Click(sender As Object, e As EventArgs) Handles PicAuditor.Click
        frmBusinessOtherDetails.Show()
        frmBusinessOtherDetails.BringToFront()
    End Sub

    ''' <summary>
    ''' Calls the statement-of-income button handler directly with Nothing arguments, so that
    ''' handler must not rely on sender or e.
    ''' </summary>
    Private Sub picSOI_Click(sender As Object, e As EventArgs) Handles picSOI.Click
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Process.Start with a web address opens it in the system's default browser. The TDS, XBRL,
    ''' payroll and notifier pictures all open the same page.
    ''' </summary>
    Private Sub picTDS_Click(sender As Object, e As EventArgs) Handles picTDS.Click
        Process.Start("https://products.example/PurchaseEnquiry.aspx")
    End Sub

    Private Sub picSigner_Click(sender As Object, e As EventArgs) Handles picSigner.Click
        ' Opens the signing tool's web page in the default browser.
        Process.Start("http://www.esign-tool.example/")
    End Sub

    Private Sub picGST_Click(sender As Object, e As EventArgs) Handles picGST.Click
        ' Opens the GST portal in the default browser.
        Process.Start("https://gst-portal.example")
    End Sub

    Private Sub picXBRL_Click(sender As Object, e As EventArgs) Handles picXBRL.Click
        Process.Start("https://products.example/PurchaseEnquiry.aspx")

    End Sub

    Private Sub picBulkSMS_Click(sender As Object, e As EventArgs) Handles picBulkSMS.Click
        ' Opens the bulk SMS service page in the default browser.
        Process.Start("https://www.sms-service.example/")

    End Sub

    Private Sub picPayRoll_Click(sender As Object, e As EventArgs) Handles picPayRoll.Click
        Process.Start("https://products.example/PurchaseEnquiry.aspx")
    End Sub

    Private Sub picNotifier_Click(sender As Object, e As EventArgs) Handles picNotifier.Click
        Process.Start("https://products.example/PurchaseEnquiry.aspx")
    End Sub

    ''' <summary>
    ''' Each label forwards to its matching picture handler, so clicking the text or the image does
    ''' the same thing.
    ''' </summary>
    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click
        picTDS_Click(Nothing, Nothing)
    End Sub

    Private Sub Label51_Click(sender As Object, e As EventArgs) Handles Label51.Click
        picSigner_Click(Nothing, Nothing)

    End Sub

    Private Sub Label52_Click(sender As Object, e As EventArgs) Handles Label52.Click
        picGST_Click(Nothing, Nothing)

    End Sub

    Private Sub Label49_Click(sender As Object, e As EventArgs) Handles Label49.Click
        picPayRoll_Click(Nothing, Nothing)
    End Sub

    Private Sub Label54_Click(sender As Object, e As EventArgs) Handles Label54.Click
        picNotifier_Click(Nothing, Nothing)

    End Sub

    Private Sub Label53_Click(sender As Object, e As EventArgs) Handles Label53.Click
        picBulkSMS_Click(Nothing, Nothing)
    End Sub

    Private Sub picNewIT_Click(sender As Object, e As EventArgs) Handles picNewIT.Click
        ' Clicking picNewIT only hides the highlight panel; the embedded notification form stays
        ' inside it.
        pnlHighlight.Visible = False
    End Sub
    ''' <summary>
    ''' Embeds frmNotificationMsg as a borderless child of pnlHighlight, 25 pixels narrower than the
    ''' panel. TopLevel must be set to False before the form is added to the panel's Controls,
    ''' because WinForms rejects adding a top-level form to a control.
    ''' </summary>
    Private Sub ShowNewInIT()
        frmNotificationMsg.Size = New System.Drawing.Size(pnlHighlight.Width - 25, pnlHighlight.Height)
        frmNotificationMsg.TopLevel = False
        frmNotificationMsg.Parent = pnlHighlight
        frmNotificationMsg.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        pnlHighlight.Visible = True
        pnlHighlight.Controls.Add(frmNotificationMsg)
        frmNotificationMsg.Show()
        frmNotificationMsg.BringToFront()
        ' The bring-to-front order puts the form, then the panel, then picNewIT on top, so the
        ' picNewIT image stays clickable above the panel.
        pnlHighlight.BringToFront()
        picNewIT.BringToFront()
        ' The panel is shown first so the form loads, then hidden again if the form's highlight
        ' label holds only blanks.
        If Trim(frmNotificationMsg.lblHighlight.Text) = "" Then
            pnlHighlight.Visible = False
        End If
    End Sub

    Private Sub lblchallan281_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblchallan281.LinkClicked
        ' Shows the challan 281 form and brings it to the front; the link below does the same for
        ' challan 280.
        frmChallan281.Show()
        frmChallan281.BringToFront()
    End Sub

    Private Sub lblchallan280_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblchallan280.LinkClicked
        frmChallan280.Show()
        frmChallan280.BringToFront()
    End Sub
End Class
