' Event handlers for the assessee index form that start external return programs, open web pages,
' copy listed assessees into a separate TDS database, renew the licence through a web service and
' store per-assessee settings. Most handlers read the form-level current assessment year strAY and
' assessee number intAssesseeNo, so a selected assessee must already be loaded before they run.
' Database writes build SQL text by concatenation into the shared StrSql field and run it through
' Connect.RunSql or Connect.GetTable. The three tax-rate check boxes act as one exclusive choice,
' and each change is saved through UpdateTrustTaxRateApp.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports System.Deployment
Imports Newtonsoft.Json
Imports System.Web.Services


Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the Return Details row whose first column matches the chosen A.Y. and whose third
    ''' column names an ITR form. It then starts the external launcher for that year band with the
    ''' arguments "&lt;strAY&gt; &lt;assessee no&gt; ITR-n &lt;P|D&gt;". Years before 2018-19 insert
    ''' an extra "IT" token. The handler returns as soon as one program is started.
    ''' </summary>
    Private Sub picITR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picITR.Click
        Dim i As Short
        Dim strReturnType As String
        ' A locked assessee stops the action before any row is examined.
        If Check_LockAssessee() = True Then
            Exit Sub
        End If
        ' The return type letter depends only on the licence type: the two e-filing licence kinds
        ' send "P" and every other kind sends "D".
        strReturnType = ""
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL Then
            strReturnType = "P"
        Else
            strReturnType = "D"
        End If
        Dim blnAYExist As Boolean = False
        ' The row is matched on cboAY.Text, but the year band and the first launcher argument come
        ' from strAY.
        For i = 0 To sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            If cboAY.Text = Trim(sprReturnDetails_Sheet1.Cells(i, 0).Text) And sprReturnDetails_Sheet1.Cells(i, 2).Text <> "" Then
                ' Assessment years are compared as "YYYY-YY" strings, so text order matches year
                ' order. For example, "2023-24" is below "2024-25" but not below "2021-22", so it
                ' goes to the launcher named 2021.
                If strAY >= "2025-26" Then
                    ' The form number is found with Contains, and the digits are tested in the
                    ' order 1 to 7. A cell whose text holds several digits is sent as the first
                    ' digit that matches.
                    If sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("1") Then

                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("2") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("3") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("4") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("5") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("6") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & strReturnType)
                        Exit Sub
                    ElseIf (sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("7")) Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & strReturnType)
                        Exit Sub
                    End If

                ElseIf strAY >= "2024-25" Then
                    If sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("1") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("2") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("3") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("4") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("5") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("6") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & strReturnType)
                        Exit Sub
                    ElseIf (sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("7")) Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & strReturnType)
                        Exit Sub
                    End If
                ElseIf strAY >= "2021-22" Then
                    ' Years from 2021-22 through 2023-24 use the launcher named for 2021.
                    If sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("1") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("2") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("3") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("4") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("5") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("6") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & strReturnType)
                        Exit Sub
                    ElseIf (sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("7")) Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & strReturnType)
                        Exit Sub
                    End If
                ElseIf strAY >= "2018-19" Then
                    ' Years from 2018-19 through 2020-21 use the launcher named for 2018.
                    If sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("1") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("2") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("3") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("4") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("5") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("6") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & strReturnType)
                        Exit Sub
                    ElseIf (sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("7")) Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & strReturnType)
                        Exit Sub
                    End If
                Else
                    ' Years before 2018-19 use the launcher named for 2015 and add the "IT" token
                    ' before the form name.
                    If sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("1") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-1 " & strReturnType)
                        Exit Sub
                    ElseIf UCase(sprReturnDetails_Sheet1.Cells(i, 2).Text).Contains("2A") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " IT ITR-2A " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("2") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " IT ITR-2 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("3") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-3 " & strReturnType)
                        Exit Sub
                    ElseIf UCase(sprReturnDetails_Sheet1.Cells(i, 2).Text).Contains("4S") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-4S " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("4") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-4 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("5") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-5 " & strReturnType)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("6") Then
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-6 " & strReturnType)
                        Exit Sub
                    ElseIf (sprReturnDetails_Sheet1.Cells(i, 2).Text.Contains("7")) Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-7 " & strReturnType)
                        Exit Sub
                    End If
                End If
            End If
            ' This line is reached for every row that did not start a program, so after any such
            ' row the flag is set.
            blnAYExist = True
        Next
        ' After the loop, i equals the row count, so i = 0 only for an empty grid. Together with
        ' the flag, the message appears whenever no program was started.
        If i = 0 Or blnAYExist Then
            MsgBox("Please Select A.Y. and ITR from Return Detail sheet.")
        End If
    End Sub

    ''' <summary>
    ''' Appends the trimmed code from the active row of the active grid to a web lookup address and
    ''' opens it with the default handler. Grid sprSchBA uses column 3 and grid sprBank uses column
    ''' 8. Any error, such as no active grid, is ignored.
    ''' </summary>
    Private Sub lblBankName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBankName.Click
        On Error Resume Next
        If activeSpread.Name = "sprSchBA" Then
            Process.Start("http://ifsc.bankifsccode.com/" & Trim(sprSchBA_Sheet1.Cells(sprSchBA_Sheet1.ActiveRowIndex, 3).Text))
        ElseIf activeSpread.Name = "sprBank" Then
            Process.Start("http://ifsc.bankifsccode.com/" & Trim(sprBank_Sheet1.Cells(sprBank_Sheet1.ActiveRowIndex, 8).Text))
        End If
    End Sub

    ''' <summary>
    ''' Copies every assessee in the list view into the TDS_AssesseeInfo table of the TDS database.
    ''' Fields are mapped from AssesseeInfo, and fields with no source here are set to empty
    ''' strings. Only SQL Server is handled; when blnIsMySql is set, nothing is copied and no
    ''' message is shown.
    ''' </summary>
    Private Sub mnuAddAllinTDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddAllinTDS.Click
        On Error GoTo L0

        If MessageBox.Show("Are you sure want to Add Assessee in e-TDS Software.", "TaxPro IT", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        ' The TDS database is reached by swapping "BriteRex" for "TaxProTDS" in the registered
        ' connection string, so that name must appear there.
        Dim strTPConnectionString As String = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
        Dim astrFilteredAssesseeList As String = strRegConnectionString.Replace("BriteRex", "master")
        Dim iCount As Short
        Dim strAssesseeNo As String = ""
        ' Builds a comma-separated list from the second column of each list item, for example
        ' "12,15,40". An empty list leaves strAssesseeNo empty, and the query is sent with an
        ' empty IN list.
        For iCount = 0 To CShort(Val(lstAssessee.Items.Count).ToString - 1)

            If strAssesseeNo = "" Then
                strAssesseeNo = lstAssessee.Items(iCount).SubItems(1).Text
            Else
                strAssesseeNo = strAssesseeNo & "," & lstAssessee.Items(iCount).SubItems(1).Text
            End If
        Next
        Dim dt As DataTable
        dt = New DataTable
        ' The numbers go into the IN clause without quotes, so the second column must hold numeric
        ' assessee numbers.
        StrSql = "Select * from AssesseeInfo where AssesseeNo in (" & strAssesseeNo & ")"
        dt = Connect.GetTable(StrSql)

        Dim i As Short
        If Not blnIsMySql Then
            Dim conn1 = New SqlConnection(strTPConnectionString)
            conn1.Open()

            Dim dt1 As DataTable = New DataTable
            ' Selecting AssesseeNo = -1 fills dt1 with the table's columns and, as long as no row
            ' has that number, no data. New rows are then built against that schema.
            StrSql = "Select * From TDS_AssesseeInfo Where AssesseeNo=-1"
            Dim da1 As SqlDataAdapter = New SqlDataAdapter(StrSql, conn1)
            da1.Fill(dt1)
            Dim dr As DataRow
            For i = 0 To dt.Rows.Count - 1
                ' Each source row becomes one added row. Names, addresses, phones and IDs are
                ' copied as text, and DOB is copied through ToString.
                dr = dt1.NewRow
                dr.Item("Name_Prefix") = dt.Rows(i)("Name_Prefix").ToString()
                dr.Item("Assessee_Name") = dt.Rows(i)("AssesseeName").ToString()
                dr.Item("Assessee_Group") = dt.Rows(i)("Assessee_Group").ToString()
                dr.Item("Father_Name") = dt.Rows(i)("FatherName").ToString()
                dr.Item("PAN") = dt.Rows(i)("PAN").ToString()
                dr.Item("TAN") = dt.Rows(i)("TAN").ToString()
                dr.Item("Office_Name") = dt.Rows(i)("OfficeName").ToString()
                dr.Item("Address1") = dt.Rows(i)("PAFlat").ToString()
                dr.Item("Address2") = dt.Rows(i)("PAPremises").ToString()
                dr.Item("City") = dt.Rows(i)("PATown").ToString()
                dr.Item("District") = dt.Rows(i)("PADistrict").ToString()
                dr.Item("State") = dt.Rows(i)("PAState").ToString()
                dr.Item("PIN") = dt.Rows(i)("PAPin").ToString()
                dr.Item("Phone") = dt.Rows(i)("PAPhone").ToString()
                dr.Item("eMail") = dt.Rows(i)("eFileMail").ToString()
                dr.Item("Status") = dt.Rows(i)("status").ToString()
                dr.Item("Residential_Status") = dt.Rows(i)("ResidentialStatus").ToString()
                dr.Item("Date_of_Birth") = dt.Rows(i)("DOB").ToString()
                dr.Item("Ward") = dt.Rows(i)("Ward").ToString()
                dr.Item("Sex") = dt.Rows(i)("Sex").ToString()
                dr.Item("File_No") = dt.Rows(i)("File_No").ToString()
                dr.Item("Remarks") = ""
                dr.Item("FirstName") = dt.Rows(i)("FirstName").ToString()
                dr.Item("MiddleName") = dt.Rows(i)("MiddleName").ToString()
                dr.Item("LastName") = dt.Rows(i)("LastName").ToString()
                dr.Item("Address3") = dt.Rows(i)("PARoad").ToString()
                dr.Item("Address4") = dt.Rows(i)("PAArea").ToString()
                dr.Item("Fax") = dt.Rows(i)("PAFax").ToString()
                dr.Item("MobileNo") = dt.Rows(i)("PAMobileNo").ToString()
                dr.Item("STDCode") = dt.Rows(i)("PASTDCode").ToString()
                dr.Item("AltSTD") = ""
                dr.Item("AltPhone") = ""
                dr.Item("MobileNo2") = dt.Rows(i)("RAMobile").ToString()
                dr.Item("Email2") = dt.Rows(i)("eMail2").ToString()
                dr.Item("BranchName") = ""
                dr.Item("DeductorType") = ""
                dr.Item("SubGroup") = ""
                dr.Item("Category") = ""
                dr.Item("AsdhaarNo") = ""
                dr.Item("TANRegNo") = ""
                dr.Item("ITEfilingPassword") = ""
                dr.Item("NSDLLogin") = ""
                dr.Item("NSDLPassword") = ""
                dr.Item("TRACESLogin") = ""
                dr.Item("TRACESPassword") = ""
                dr.Item("TDSLogin") = ""
                dr.Item("TDSPassword") = ""
                dr.Item("TaxPayerID") = ""
                dr.Item("TaxPayerPassword") = ""
                dt1.Rows.Add(dr)

            Next
            Dim cb As SqlCommandBuilder
            cb = New SqlCommandBuilder
            ' The command builder creates the INSERT from the adapter's single-table SELECT.
            ' Update then inserts every row added to dt1 in one pass.
            cb = New SqlCommandBuilder(da1)
            da1.Update(dt1)
            ShowMessage("Assessee Added Successfully in e-TDS Software.")
        Else

        End If
        Exit Sub
' Any runtime error in the copy lands here. The error is logged and reported, and rows not yet
' sent are not inserted.
L0:
        Dim strAppend As String = "frmAssesseeIndex - mnuAddAllAssesseeeinTDS_Click"
        ClsError.LogError(strAppend)
        ClsError.ReportErrors()
    End Sub

    Private Sub lblIncomeTaxAct_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblIncomeTaxAct.LinkClicked
        ' Opens the public Income Tax Act page through Explorer, which passes the address to the
        ' default browser.
        Call Shell("explorer http://www.incometaxindia.gov.in/pages/acts/income-tax-act.aspx", vbMinimizedFocus) ' Open Link Via Default Browser 
    End Sub

    Private Sub lblIncomeTaxRules_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblIncomeTaxRules.LinkClicked
        Call Shell("explorer https://www.incometaxindia.gov.in/Pages/deadline.aspx", vbMinimizedFocus) ' Open Link Via Default Browser 
    End Sub


    ''' <summary>
    ''' From 2019-20 onward, opens the Excel import form with its director-update flag set. Earlier
    ''' years start the launcher named for 2015 with a fixed "IT Form1 P" argument tail.
    ''' </summary>
    Private Sub lblIDS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblIDS.LinkClicked
        If strAY >= "2019-20" Then
            frmImportExcel.blnUpdateDirector = True
            frmImportExcel.Show()
            frmImportExcel.BringToFront()
            Exit Sub
        Else
            System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT Form1 P")
        End If
    End Sub

    ''' <summary>
    ''' Checks the licence web service for an activated licence for the next assessment year. If one
    ''' is found, it stores the product name locally, updates LicenseAY and hides the renewal
    ''' picture. Any error jumps to the closing label, so failures end silently.
    ''' </summary>
    Private Sub DoRenewal()
        On Error GoTo L0
        ' The next year is built from the first four characters of the first year in the list. For
        ' example, "2025-26" gives 2025, and the string becomes "2025-2026". Product names must
        ' contain this four-digit-pair form.
        Dim strNewAY As String = Microsoft.VisualBasic.Left(cboAY.Items(0), 4)
        strNewAY = Val(strNewAY).ToString & "-" & (Val(strNewAY) + 1).ToString
        Dim objXml As New TaxProLicense.GetLicenseFile
        Dim ResponseElement As Xml.XmlElement
        Dim strResponse As String
        ResponseElement = CType(objXml.CallGetLicenseFile(LicenseTPCRN, strLocation), Xml.XmlElement)
        Dim iNoOfProducts As Integer
        Dim strJsonResult As String
        Dim blnFound As Boolean = False
        Dim strSiteKey As String = ""
        Dim strProductName As String = ""
        Dim strClientPCName As String = ""
        Dim strUnlimited As String = ""
        ' The response must contain a "Response" element, and only the text "Records found"
        ' continues. Any other text leaves without changes.
        strResponse = ResponseElement.GetElementsByTagName("Response").Item(0).InnerText()
        Dim i As Integer
        If strResponse = "Records found" Then
            iNoOfProducts = ResponseElement.GetElementsByTagName("ProductInfo").Count
            For i = 0 To iNoOfProducts - 1
                strSiteKey = ResponseElement.GetElementsByTagName("ProductInfo").Item(i)("SiteKey").InnerText
                strProductName = ResponseElement.GetElementsByTagName("ProductInfo").Item(i)("ProductName").InnerText()
                strClientPCName = ResponseElement.GetElementsByTagName("ProductInfo").Item(i)("ClientPCName").InnerText
                strUnlimited = ResponseElement.GetElementsByTagName("ProductInfo").Item(i)("UnlimitedFlag").InnerText()
                ' When a product's site key does not contain the local key and either key is
                ' empty, the whole renewal is abandoned. Keys that simply differ only skip to the
                ' next product.
                If strSiteKey.Contains(LicenseSiteKey) = False And (strSiteKey = "" Or LicenseSiteKey = "") Then Exit Sub
                If strSiteKey.Contains(LicenseSiteKey) Then
                    ' A product qualifies when its name starts with the shorter prefix but not the
                    ' longer prefix that extends it, and contains the new year pair. The first
                    ' such product ends the search.
                    If strProductName.StartsWith("TaxPro IT") And strProductName.StartsWith("TaxPro ITeR") = False And strProductName.Contains(strNewAY) Then
                        blnFound = True
                        Exit For
                    End If
                End If
            Next
        Else
            Exit Sub
        End If
        If blnFound Then
            ' The product name, TPCRN and location are each passed through EncryptString. The
            ' WHERE values must therefore be encrypted the same way as the stored rows for the
            ' update to match.
            StrSql = "Update LicenseProducts Set ProductName='" & EncryptString(strProductName) & "' Where TPCRN='" & EncryptString(LicenseTPCRN) & "' And Location='" & EncryptString(strLocation) & "'"
            Connect.RunSql(StrSql)

            MsgBox("Dear Valued Client, Your TaxPro IT License for A.Y. " & strNewAY & " is done and activated")
            ' LicenseAY keeps only the starting year, for example "2025" from "2025-2026".
            LicenseAY = Microsoft.VisualBasic.Left(strNewAY, 4)
            picRenewal.Visible = False
        End If
' Normal flow also passes through this label, so the routine ends the same way with or without an
' error.
L0:
    End Sub

    ''' <summary>
    ''' The three rate boxes act as one exclusive choice. Checking one clears the other two, then
    ''' saves the choice. Clearing a box directly does nothing here.
    ''' </summary>
    Private Sub chkSlabRate_CheckedChanged(sender As Object, e As EventArgs)
        If chkSlabRate.Checked Then
            chk30.Checked = False
            chkMMR.Checked = False
            UpdateTrustTaxRateApp()
        End If
    End Sub

    Private Sub chk30_CheckedChanged(sender As Object, e As EventArgs)
        If chk30.Checked Then
            chkSlabRate.Checked = False
            chkMMR.Checked = False
            UpdateTrustTaxRateApp()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other two boxes, clearing MMR also saves. If no other box is checked, the saved
    ''' rate is an empty string.
    ''' </summary>
    Private Sub chkMMR_CheckedChanged(sender As Object, e As EventArgs)
        If chkMMR.Checked Then
            chkSlabRate.Checked = False
            chk30.Checked = False
            UpdateTrustTaxRateApp()
        Else
            chkMMR.Checked = False
            UpdateTrustTaxRateApp()
        End If
    End Sub

    ''' <summary>
    ''' Saves the trust tax-rate choice for the current assessee and year, but only for the three
    ''' trust/AOP statuses. The priority is Slab, then 30, then MMR, and an empty string is saved
    ''' when none is checked.
    ''' </summary>
    Private Sub UpdateTrustTaxRateApp()
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Private Discretionary Trust" Or strAssesseeStatus = "AOP" Then
            Dim strTaxRateApp As String = ""
            If chkSlabRate.Checked Then
                strTaxRateApp = "Slab"
            ElseIf chk30.Checked Then
                strTaxRateApp = "30"
            ElseIf chkMMR.Checked Then
                strTaxRateApp = "MMR"
            End If
            ' blnRemark selects between updating the existing Remarks row for this assessee and
            ' year and inserting a new one. It must match whether that row exists.
            If blnRemark = True Then
                StrSql = "Update Remarks set TrustTaxRate='" & strTaxRateApp & "' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Connect.RunSql(StrSql)
            Else
                StrSql = "Insert into Remarks (AssesseeNo,AY,TrustTaxRate)values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & strTaxRateApp & "')"
                Connect.RunSql(StrSql)
            End If
        End If
    End Sub

    Private Sub mnuUnmarkAllAssessee_Click(sender As Object, e As EventArgs) Handles mnuUnmarkAllAssessee.Click
        If MsgBox("Do you want to remove all Mark for Calling and Mark for SMS.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' There is no WHERE clause, so both flags are cleared for every assessee. The list is
            ' then reloaded to show the change.
            StrSql = "Update AssesseeInfo set MarkSMSFlag='0',MarkCallFlag='0'"
            Connect.RunSql(StrSql)
            LoadAssesseeList()
        End If
    End Sub

    Private Sub lblLinkAadhar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblLinkAadhar.LinkClicked
        Dim objChk As New clsReturnFileDetails
        ' Passes PAN, Aadhaar number, mobile number and the name from the first row of dtAssessee.
        ' That table must hold at least one row when the link is clicked.
        objChk.AadhaarLink(txtPAN.Text, txtAadharNo.Text, dtAssessee.Rows(0).Item("AssesseeName").ToString, txtMobileNo.Text)
    End Sub

    Private Sub chkAAdharlink_CheckedChanged(sender As Object, e As EventArgs)
        ' The link status is stored as the text "True" or "False" for the current assessee on
        ' every change of the box.
        StrSql = "update AssesseeInfo set AadharLinkStatus='" & If(chkAAdharlink.Checked = True, "True", "False") & "' where AssesseeNo=" & intAssesseeNo.ToString & ""
        Connect.RunSql(StrSql)
    End Sub

End Class
