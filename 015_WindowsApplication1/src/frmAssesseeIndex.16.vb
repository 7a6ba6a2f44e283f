' Builds a key/value XML file of one assessee's wealth tax details, asks for the Aadhaar linked
' status of the listed assessees to be updated, removes duplicate PAN rows from the TDS assessee
' table, and wires picture, label and link clicks to other forms or to the default browser. The
' XML writer and the duplicate remover each choose SQL Server or MySQL from blnIsMySql. They read
' module-level state set elsewhere: dtAssessee, intAssesseeNo, strAY, the open connections and the
' shared StrSql buffer. The notification panel code embeds another form inside pnlHighlight and
' hides the panel again when that form has no text to show.
Imports System.Data.SqlClient
Imports BriteRex21
Imports System.ServiceProcess
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Newtonsoft.Json
Imports System.IO.Compression
Imports RestSharp
Imports BriteRex21.ITR
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes "&lt;assessee no&gt; WealthTax.xml" into strWPath as one WealthTax table of
    ''' KeyName/KeyValue rows. The rows come from the first row of dtAssessee plus two lookups: the
    ''' due dates for strAY and the assessee's bank record. dtAssessee must already hold at least
    ''' one row, because every value is read from Rows(0).
    ''' </summary>
    Private Sub CreateWealthTaxFillXML(ByVal strWPath As String)
        Dim DSXML As DataSet

        Dim dcPrimaryKey As DataColumn
        ' Both branches do the same work line for line and differ only in the ADO.NET provider and
        ' connection. Any new key has to be added to both branches or the two databases will
        ' produce different files.
        If Not blnIsMySql Then
            Dim shtXMLCounter As Short

            DSXML = New DataSet

            ' Precondition: without a shared folder the method stops before any file is touched.
            ' The output path itself is built from strWPath, not from this setting.
            If strSharedFolderPath = "" Then
                ShowErrorMessage("Enter Shared Folder after that Click here.")
                Exit Sub
            End If

            ' For example, strWPath "C:\Out" and assessee 12 give "C:\Out\12 WealthTax.xml".
            Dim filePath As String = strWPath & "\" & intAssesseeNo.ToString() & " WealthTax.xml"
            ' Any earlier output for this assessee is removed first, so a run that fails part way
            ' does not leave the previous file behind.
            If (FileIO.FileSystem.FileExists(filePath)) Then
                FileIO.FileSystem.DeleteFile(filePath)
            End If


            ' WriteXml takes its element names from the table and column names. Renaming
            ' "WealthTax", "KeyName" or "KeyValue" changes the XML that readers of this file
            ' receive.
            Dim DTWealthTax As DataTable
            DTWealthTax = New DataTable("WealthTax")
            dcPrimaryKey = New DataColumn("KeyName")
            DTWealthTax.Columns.Add(dcPrimaryKey)
            dcPrimaryKey = New DataColumn("KeyValue")
            DTWealthTax.Columns.Add(dcPrimaryKey)

            DSXML.Tables.Add(DTWealthTax)

            ' Rows.Add always appends, so after each add the counter equals Rows.Count - 1 and
            ' addresses the row just created. Every add must be followed by exactly one increment,
            ' or later keys land on the wrong row.
            shtXMLCounter = 0

            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "FirstName"
            ' ToString turns a DBNull column into an empty string, so missing assessee fields are
            ' written as empty values rather than failing.
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("FirstName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "MiddleName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("MiddleName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "LastName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("LastName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "AssesseeName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("AssesseeName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "FatherName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("FatherName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Flat"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAFlat").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Premises"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAPremises").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Road"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PARoad").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Area"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAArea").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Town"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PATown").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "District"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PADistrict").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "State"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAState").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Pin"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAPin").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Ward"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("Ward").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "PAN"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAN").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "DOB"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("DOB").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Sex"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("Sex").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Status"
            ' Any status containing "Company" is normalised. "Domestic Company" becomes
            ' "Companies", while "Individual" passes through unchanged. IIf evaluates both
            ' arguments, so the status column is read twice either way.
            DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(dtAssessee.Rows(0).Item("status").ToString.Contains("Company"), "Companies", dtAssessee.Rows(0).Item("status").ToString())
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "MobileNo"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAMobileNo").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Email"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("eFileMail").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "ResidentStatus"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("ResidentialStatus").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "OfficeName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("OfficeName").ToString()
            shtXMLCounter += 1
            ' The connection must be open before ExecuteReader on cnTPIT below.
            Call OpenConnection()
            Dim dtrFilter As SqlDataReader
            Dim sqlComm As SqlCommand
            ' The due dates are looked up by assessment year, and only the first matching row is
            ' read. If no row exists, the DueDate and AuditedReturnDueDate keys are simply absent
            ' and later keys move up. Readers of the file should therefore find values by KeyName,
            ' not by position.
            StrSql = "select Col2,Col3 from Master where Description='Duedate' and Col1=@AY"
            sqlComm = New SqlCommand(StrSql, cnTPIT)
            sqlComm.Parameters.AddWithValue("@AY", strAY)
            dtrFilter = sqlComm.ExecuteReader
            If dtrFilter.HasRows Then
                dtrFilter.Read()
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "DueDate"
                ' DBNull becomes an empty string so the row always has a value.
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("Col2")), "", dtrFilter("Col2"))
                shtXMLCounter += 1
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "AuditedReturnDueDate"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("Col3")), "", dtrFilter("Col3"))
                shtXMLCounter += 1
            End If
            ' The reader has to be closed before the next ExecuteReader on the same connection. An
            ' open reader blocks further commands on that connection.
            dtrFilter.Close()


            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "AuthPerson"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("AuthName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "AuthFather"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("AuthFName").ToString()
            shtXMLCounter += 1

            ' Only the first bank row of the assessee is read. With no bank rows, the three bank
            ' keys are left out of the file.
            StrSql = "Select AccountType,IFSCCode,AccountNumber from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
            sqlComm = New SqlCommand(StrSql, cnTPIT)
            dtrFilter = sqlComm.ExecuteReader
            If dtrFilter.HasRows Then
                dtrFilter.Read()
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "IFSCCode"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("IFSCCode")), "", dtrFilter("IFSCCode"))
                shtXMLCounter += 1
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "AccountType"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("AccountType")), "", dtrFilter("AccountType"))
                shtXMLCounter += 1
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "AccountNumber"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("AccountNumber")), "", dtrFilter("AccountNumber"))
                shtXMLCounter += 1
            End If
            dtrFilter.Close()

            ' The DataSet is serialised with its default settings, one WealthTax element per key.
            DSXML.WriteXml(filePath)
        Else
            ' The MySQL branch mirrors the SQL Server branch above, using cnTPITMysql and the
            ' MySql provider types.
            Dim shtXMLCounter As Short

            DSXML = New DataSet
            If strSharedFolderPath = "" Then
                ShowErrorMessage("Enter Shared Folder after that Click here.")
                Exit Sub
            End If

            Dim filePath As String = strWPath & "\" & intAssesseeNo.ToString() & " WealthTax.xml"
            If (FileIO.FileSystem.FileExists(filePath)) Then
                FileIO.FileSystem.DeleteFile(filePath)
            End If


            Dim DTWealthTax As DataTable
            DTWealthTax = New DataTable("WealthTax")
            dcPrimaryKey = New DataColumn("KeyName")
            DTWealthTax.Columns.Add(dcPrimaryKey)
            dcPrimaryKey = New DataColumn("KeyValue")
            DTWealthTax.Columns.Add(dcPrimaryKey)

            DSXML.Tables.Add(DTWealthTax)

            shtXMLCounter = 0

            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "FirstName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("FirstName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "MiddleName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("MiddleName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "LastName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("LastName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "AssesseeName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("AssesseeName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "FatherName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("FatherName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Flat"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAFlat").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Premises"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAPremises").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Road"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PARoad").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Area"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAArea").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Town"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PATown").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "District"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PADistrict").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "State"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAState").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Pin"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAPin").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Ward"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("Ward").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "PAN"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAN").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "DOB"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("DOB").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Sex"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("Sex").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Status"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(dtAssessee.Rows(0).Item("status").ToString.Contains("Company"), "Companies", dtAssessee.Rows(0).Item("status").ToString())
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "MobileNo"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("PAMobileNo").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "Email"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("eFileMail").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "ResidentStatus"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("ResidentialStatus").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "OfficeName"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("OfficeName").ToString()
            shtXMLCounter += 1
            Call OpenConnection()
            Dim dtrFilter As MySqlDataReader
            Dim sqlComm As MySqlCommand
            StrSql = "select Col2,Col3 from Master where Description='Duedate' and Col1=@AY"
            ' Same due date query as the SQL Server branch, run on the MySQL connection.
            sqlComm = New MySqlCommand(StrSql, cnTPITMysql)
            sqlComm.Parameters.AddWithValue("@AY", strAY)
            dtrFilter = sqlComm.ExecuteReader
            If dtrFilter.HasRows Then
                dtrFilter.Read()
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "DueDate"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("Col2")), "", dtrFilter("Col2"))
                shtXMLCounter += 1
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "AuditedReturnDueDate"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("Col3")), "", dtrFilter("Col3"))
                shtXMLCounter += 1
            End If
            ' Closed for the same reason as in the SQL Server branch, before the bank query reuses
            ' the connection.
            dtrFilter.Close()


            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "AuthPerson"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("AuthName").ToString()
            shtXMLCounter += 1
            DTWealthTax.Rows.Add(DTWealthTax.NewRow)
            DTWealthTax.Rows(shtXMLCounter).Item(0) = "AuthFather"
            DTWealthTax.Rows(shtXMLCounter).Item(1) = dtAssessee.Rows(0).Item("AuthFName").ToString()
            shtXMLCounter += 1

            StrSql = "Select AccountType,IFSCCode,AccountNumber from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
            sqlComm = New MySqlCommand(StrSql, cnTPITMysql)
            dtrFilter = sqlComm.ExecuteReader
            If dtrFilter.HasRows Then
                dtrFilter.Read()
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "IFSCCode"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("IFSCCode")), "", dtrFilter("IFSCCode"))
                shtXMLCounter += 1
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "AccountType"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("AccountType")), "", dtrFilter("AccountType"))
                shtXMLCounter += 1
                DTWealthTax.Rows.Add(DTWealthTax.NewRow)
                DTWealthTax.Rows(shtXMLCounter).Item(0) = "AccountNumber"
                DTWealthTax.Rows(shtXMLCounter).Item(1) = IIf(IsDBNull(dtrFilter("AccountNumber")), "", dtrFilter("AccountNumber"))
                shtXMLCounter += 1
            End If
            dtrFilter.Close()

            DSXML.WriteXml(filePath)
        End If

    End Sub
    ''' <summary>
    ''' After confirmation, passes a comma-separated list of assessee numbers to
    ''' AadhaarLinkStatusAll. When the group is "All", an empty list is passed instead.
    ''' </summary>
    Private Sub mnuAadhaarLinkedStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAadhaarLinkedStatus.Click
        If ShowDialogMSG("Are you sure want to Update Aadhaar Linked Status.?") = vbNo Then Exit Sub
        Dim shtCount As Short
        If cboGroup.Text = "All" Then
            strAssNo = ""
        Else
            ' Column 1 of each list item holds the assessee number. For example, items 101 and 102
            ' give "101,102", with the comma only between entries.
            For shtCount = 0 To lstAssessee.Items.Count - 1
                If strAssNo = "" Then
                    strAssNo = lstAssessee.Items(shtCount).SubItems(1).Text
                Else
                    strAssNo = strAssNo & "," & lstAssessee.Items(shtCount).SubItems(1).Text
                End If
            Next shtCount
        End If

        ' Despite the variable name, this is a clsReturnFileDetails instance, not a form.
        Dim frmAadhaarLinkedStatus As New clsReturnFileDetails
        frmAadhaarLinkedStatus.AadhaarLinkStatusAll(strAssNo)


    End Sub

    ''' <summary>
    ''' Shows the residential status form, or brings it forward if it is already open.
    ''' </summary>
    Private Sub btnRes_Click(sender As Object, e As EventArgs) Handles btnRes.Click
        frmResStatus.Show()
        frmResStatus.BringToFront()
    End Sub


    ''' <summary>
    ''' Deletes duplicate rows from TDS_AssesseeInfo, keeping one row per non-empty PAN. Only the
    ''' SQL Server path does anything; the MySQL branch is empty.
    ''' </summary>
    Private Sub mnuChallanSoftware_Click(sender As Object, e As EventArgs) Handles mnuChallanSoftware.Click
        ' Any failure jumps to ErrHandler, which logs under a fixed label and reports the error.
        ' The deletions already made before the failure stay in place.
        On Error GoTo ErrHandler
        If Not blnIsMySql Then
            ' The TDS database is reached by replacing "BriteRex" in the registered connection
            ' string. If that text is absent the string is unchanged and the IT database is opened
            ' instead.
            Dim strAdm As String = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
            Dim strMain As String = strRegConnectionString.Replace("BriteRex", "master")

            ' This connection goes to the TDS database whose name was derived above, not to the
            ' main IT connection.
            Dim cnTDS As New SqlConnection(strAdm)
            cnTDS.Open()


            Dim dtData As New DataTable
            ' Ordering by PAN groups duplicates next to each other, and within a PAN the lowest
            ' AssesseeNo comes first. That first row is the one the loop keeps.
            StrSql = "select AssesseeNo,PAN,TAN  from TDS_AssesseeInfo order by PAN, AssesseeNo "
            Dim sqlcom As New SqlDataAdapter(StrSql, cnTDS)
            sqlcom.Fill(dtData)


            Dim strPAN As String
            strPAN = ""
            Dim sqlComm As New SqlCommand
            Dim i As Integer
            For i = 0 To dtData.Rows.Count - 1
                ' A row is deleted only when its PAN matches the previous kept PAN and is not
                ' empty. For example, rows (5,"AAA"), (9,"AAA"), (3,"BBB") delete 9 and keep 5 and
                ' 3. Rows with an empty PAN are never deleted.
                If strPAN = dtData.Rows(i)("PAN").ToString() And dtData.Rows(i)("PAN").ToString() <> "" Then
                    StrSql = "delete from TDS_AssesseeInfo where AssesseeNo = @AssesseeNo"
                    sqlComm = New SqlCommand(StrSql, cnTDS)
                    sqlComm.Parameters.AddWithValue("@AssesseeNo", dtData.Rows(i)("AssesseeNo"))
                    sqlComm.ExecuteNonQuery()
                    sqlComm.Dispose()
                    sqlComm = Nothing
                Else
                    ' A new PAN becomes the reference for the rows that follow it in the sorted
                    ' table.
                    strPAN = dtData.Rows(i)("PAN").ToString
                End If
            Next

            ' The message appears whether or not any row was deleted.
            ShowMessage("Duplicate Assessee Deleted Successfully.")
        Else
        End If
        Exit Sub
ErrHandler:
        LogError("frmAssesseeIndex - mnuAddAllAssesseeeinTDS_Click")
        ReportErrors()
    End Sub

    ''' <summary>
    ''' Sets blnshowAuditorDetails before Show, so anything run while the form is shown already sees
    ''' the flag.
    ''' </summary>
    Private Sub PicAuditor_Click(sender As Object, e As EventArgs) Handles PicAuditor.Click
        blnshowAuditorDetails = True
        frmBusinessOtherDetails.Show()
        frmBusinessOtherDetails.BringToFront()
    End Sub
    ''' <summary>
    ''' Opens the tax detail form and runs its statement of income button handler directly. That
    ''' handler must accept Nothing for sender and e.
    ''' </summary>
    Private Sub picSOI_Click(sender As Object, e As EventArgs) Handles picSOI.Click
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser through the shell. Process.Start with a web address
    ''' hands it to the registered handler.
    ''' </summary>
    Private Sub picTDS_Click(sender As Object, e As EventArgs) Handles picTDS.Click
        System.Diagnostics.Process.Start("https://products.example/etds")
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser, the same way as picTDS_Click.
    ''' </summary>
    Private Sub picSigner_Click(sender As Object, e As EventArgs) Handles picSigner.Click
        System.Diagnostics.Process.Start("http://www.esign-tool.example/")
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser, the same way as picTDS_Click.
    ''' </summary>
    Private Sub picGST_Click(sender As Object, e As EventArgs) Handles picGST.Click
        System.Diagnostics.Process.Start("https://products.example/gst")
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser, the same way as picTDS_Click.
    ''' </summary>
    Private Sub picXBRL_Click(sender As Object, e As EventArgs) Handles picXBRL.Click
        System.Diagnostics.Process.Start("https://products.example/xbrl")
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser, the same way as picTDS_Click.
    ''' </summary>
    Private Sub picBulkSMS_Click(sender As Object, e As EventArgs) Handles picBulkSMS.Click
        System.Diagnostics.Process.Start("https://messaging.sms-service.example/")
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser, the same way as picTDS_Click.
    ''' </summary>
    Private Sub picPayRoll_Click(sender As Object, e As EventArgs) Handles picPayRoll.Click
        System.Diagnostics.Process.Start("https://products.example/payroll")
    End Sub

    ''' <summary>
    ''' Opens the page in the default browser, the same way as picTDS_Click.
    ''' </summary>
    Private Sub picNotifier_Click(sender As Object, e As EventArgs) Handles picNotifier.Click
        System.Diagnostics.Process.Start("https://products.example/tds-default-notifier")
    End Sub

    ''' <summary>
    ''' Each label click forwards to the matching picture handler, so clicking the caption does the
    ''' same as clicking the picture.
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

    ''' <summary>
    ''' Closes the highlight panel and enlarges the links panel to 400 by 700 to take over the space
    ''' it used.
    ''' </summary>
    Private Sub picNewIT_Click(sender As Object, e As EventArgs) Handles picNewIT.Click
        pnlHighlight.Visible = False
        PnlLinks.Size = New System.Drawing.Size(400, 700)
    End Sub

    ''' <summary>
    ''' Hosts the notification form inside pnlHighlight, 25 pixels narrower than the panel, and
    ''' shows the panel only if that form has highlight text.
    ''' </summary>
    Private Sub ShowNewInIT()
        frmNotificationMsg.Size = New System.Drawing.Size(pnlHighlight.Width - 25, pnlHighlight.Height)
        ' A Form must have TopLevel set to False before it can be added to another control's
        ' Controls collection. Otherwise the Add call throws.
        frmNotificationMsg.TopLevel = False
        frmNotificationMsg.Parent = pnlHighlight
        frmNotificationMsg.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        pnlHighlight.Visible = True
        pnlHighlight.Controls.Add(frmNotificationMsg)
        frmNotificationMsg.Show()
        frmNotificationMsg.BringToFront()
        ' The panel is brought forward first and picNewIT last, so the picture stays on top of the
        ' panel and can still be clicked to close it.
        pnlHighlight.BringToFront()
        picNewIT.BringToFront()
        ' Checked after Show so the label text is read from the form as it is now loaded. A blank
        ' or whitespace-only highlight hides the panel again.
        If Trim(frmNotificationMsg.lblHighlight.Text) = "" Then pnlHighlight.Visible = False
    End Sub


    ''' <summary>
    ''' Shows the challan 281 form, or brings it forward if it is already open.
    ''' </summary>
    Private Sub lblchallan281_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblchallan281.LinkClicked
        frmChallan281.Show()
        frmChallan281.BringToFront()
    End Sub

    ''' <summary>
    ''' Shows the challan 280 form, or brings it forward if it is already open.
    ''' </summary>
    Private Sub lblchallan280_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblchallan280.LinkClicked
        frmChallan280.Show()
        frmChallan280.BringToFront()
    End Sub

End Class
