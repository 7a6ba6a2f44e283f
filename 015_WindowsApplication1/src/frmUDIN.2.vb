' Collects the details needed to request a Unique Document Identification Number and types them
' into the web portal through an automated Selenium browser. On load, the form fills its grid
' dropdowns from the Master auditor rows and from AssesseeInfo. It then restores the UdinGenInfo
' entry saved for the current assessee and assessment year. Each of the three document-type radio
' buttons rebuilds the certificate-type list, so a radio must be set before that list's text is
' restored. Choosing an auditor fills the membership number, password and strFRN that the generate
' button later uses to log in, and the rows of the particulars grid feed the portal's item and
' keyword fields.
Imports ctlImageView
Imports WebDriver = OpenQA.Selenium
Imports System.Threading


Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Public Class frmUDIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the auditor rows into dtAudit, which stays at form level so the auditor selection
    ''' handler can search it later, then builds the grid dropdowns and restores saved values.
    ''' </summary>
    Private Sub frmUDIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - Unique Document Identification Number (UDIN) " & "A.Y. " & strAY

        ' Later lookups use only these columns: col17 is the displayed name, col11, col12 and
        ' col19 are copied out when an auditor is chosen, and col18 appears only in the grid's
        ' dropdown text.
        StrSql = "Select col17,Col11,Col12,col19,col18 From Master WHERE Description='Auditor'"
        dtAudit = Connect.GetTable(StrSql)

        ' Auditors are added in table row order, but the selection handler matches by text rather
        ' than by index.
        For i As Int16 = 0 To dtAudit.Rows.Count - 1
            cboCAName.Items.Add(dtAudit.Rows(i).Item("col17").ToString)
        Next

        ' One Control variable carries TabPage1, TabPage2, sprUdin, TabPage3 and sprICAIUDIN
        ' through TextBackColor in turn, and after each call it is assigned back to the field it
        ' came from.
        Dim ctlFrom As Control = TabPage1
        TextBackColor(ctlFrom)
        TabPage1 = ctlFrom
        ctlFrom = TabPage2
        TextBackColor(ctlFrom)
        TabPage2 = ctlFrom
        ctlFrom = sprUdin
        TextBackColor(ctlFrom)
        sprUdin = ctlFrom
        ctlFrom = TabPage3
        TextBackColor(ctlFrom)
        TabPage3 = ctlFrom
        ctlFrom = sprICAIUDIN
        TextBackColor(ctlFrom)
        sprICAIUDIN = ctlFrom
        sprICAIUDIN_Sheet1.Visible = False


        Dim ct As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The array is sized to the row count; with no auditor rows it is declared with upper
        ' bound -1, so it is empty and the fill loop does not run.
        Dim list(dtAudit.Rows.Count - 1) As String

        For i As Int16 = 0 To dtAudit.Rows.Count - 1
            ' Each entry joins three columns with " | ", so a row with col17 "A", col11 "100" and
            ' col18 "B" becomes "A | 100 | B".
            list(i) = dtAudit.Rows(i).Item("Col17").ToString & " | " & dtAudit.Rows(i).Item("col11").ToString & " | " & dtAudit.Rows(i).Item("col18").ToString
        Next

        ct.Items = list
        ct.ListOffset = 0
        ct.ListWidth = 0
        ct.MaxDrop = 10
        ' Editable lets the user type text that is not among the items, so column 3 can hold a
        ' value outside this list.
        ct.Editable = True
        sprUdin_Sheet1.Columns(3).CellType = ct



        Dim ct2 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim List1() As String
        ' Reads the group combo on the default instance of frmAssesseeIndex; "All" lists every
        ' assessee, and any other text keeps only that group.
        If frmAssesseeIndex.cboGroup.Text = "All" Then
            StrSql = "Select AssesseeName,PAN from AssesseeInfo order by AssesseeName"
        Else
            ' Single quotes in the group name are doubled so that the name stays inside the SQL
            ' string literal.
            StrSql = "Select AssesseeName,PAN from AssesseeInfo where Assessee_Group='" & Replace(frmAssesseeIndex.cboGroup.Text, "'", "''") & "' order by AssesseeName"
        End If
        dtAssUdin = New DataTable
        dtAssUdin = Connect.GetTable(StrSql)

        ' Resized to the row count; with zero assessees the array is empty and the column's
        ' dropdown has no items.
        ReDim List1(dtAssUdin.Rows.Count - 1)
        For i As Int16 = 0 To dtAssUdin.Rows.Count - 1
            ' An assessee named "X" with PAN "Y" is listed as "X | Y".
            List1(i) = dtAssUdin.Rows(i).Item("AssesseeName").ToString & " | " & dtAssUdin.Rows(i).Item("PAN").ToString
        Next

        ct2.ListOffset = 0
        ct2.ListWidth = 0
        ct2.MaxDrop = 10
        ct2.Editable = True
        ct2.MaxLength = 200
        ct2.Items = List1

        sprUdin_Sheet1.Columns(1).CellType = ct2

        ' Saved settings are keyed by the assessee number together with the assessment year, and
        ' only the first matching row is used.
        StrSql = "select * from UdinGenInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtUdinGen As DataTable = Connect.GetTable(StrSql)

        If dtUdinGen.Rows.Count > 0 Then
            cboCAName.Text = dtUdinGen.Rows(0).Item("CAName").ToString

            ' Setting Checked raises that radio's CheckedChanged handler, which reloads the
            ' certificate-type items, so this must run before the certificate-type text is
            ' restored below; any stored DocumentType other than the two names checks GST.
            Select Case dtUdinGen.Rows(0).Item("DocumentType").ToString
                Case "Certificates"
                    rdoCertificates.Checked = True
                Case "AuditAssurance"
                    rdoAuditAssurance.Checked = True
                Case Else
                    rdoGST.Checked = True
            End Select

            cboCetificateType.Text = dtUdinGen.Rows(0).Item("CetificateType").ToString
            ' The stored signing date goes into the masked box as its plain ToString form.
            mskSigningDate.Text = dtUdinGen.Rows(0).Item("SigningDate").ToString
            cboUnderAct.Text = dtUdinGen.Rows(0).Item("UnderAct").ToString
            txtDocumentDescription.Text = dtUdinGen.Rows(0).Item("DocumentDescription").ToString
            txtRemarks.Text = dtUdinGen.Rows(0).Item("UdinRemarks").ToString
            ' Marks that this assessee and year already had a saved entry when the form opened.
            blnSavedUdin = True
        End If
        dtUdinGen.Dispose()

        ' Both boxes must be empty for the fallback to run; VB's And evaluates both sides.
        If txtDocumentDescription.Text = "" And txtRemarks.Text = "" Then
            ' Takes the row with the highest RowId across the whole table, whatever its assessee
            ' or year, so the newest saved description and remarks become the defaults.
            StrSql = "select DocumentDescription,UdinRemarks from UdinGenInfo where RowId = (select Max(RowId) from UdinGenInfo " & ")"
            dtUdinGen = New DataTable
            dtUdinGen = Connect.GetTable(StrSql)
            If dtUdinGen.Rows.Count > 0 Then
                txtDocumentDescription.Text = dtUdinGen.Rows(0).Item("DocumentDescription").ToString
                txtRemarks.Text = dtUdinGen.Rows(0).Item("UdinRemarks").ToString
            End If
        End If
        ' Sizes the grid to the form's width at load, leaving a 50-pixel margin.
        sprUdin.Width = Me.Width - 50
    End Sub

    ''' <summary>
    ''' Linear search over dtAudit by displayed name; the first matching row wins when names repeat,
    ''' and if nothing matches the membership, password and strFRN fields keep their earlier values.
    ''' </summary>
    Private Sub cboCAName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCAName.SelectedIndexChanged
        For i As Int16 = 0 To dtAudit.Rows.Count - 1
            If dtAudit.Rows(i).Item("col17").ToString = cboCAName.Text Then
                txtMembershipNo.Text = Trim(dtAudit.Rows(i).Item("col11").ToString)
                txtPwd.Text = Trim(dtAudit.Rows(i).Item("col19").ToString)
                ' strFRN is form-level state taken from col12 and is not shown in any text box
                ' here.
                strFRN = Trim(dtAudit.Rows(i).Item("col12").ToString)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' The handler does not test Checked, so it runs both when its button is set and when it is
    ''' cleared, showing the second combo and loading the audit types and the act list.
    ''' </summary>
    Private Sub rdoAuditAssurance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAuditAssurance.CheckedChanged
        lblVar2.Visible = True
        cboUnderAct.Visible = True
        lblvar1.Text = "Type of Audit"

        cboCetificateType.Items.Clear()
        cboCetificateType.Items.Add("select")


        cboCetificateType.Items.Clear()
        cboCetificateType.Items.Add("Statutory Audit - Corporate")
        cboCetificateType.Items.Add("Statutory Audit - Non Corporate")
        cboCetificateType.Items.Add("Statutory Audit - Branch")
        cboCetificateType.Items.Add("Independent Financial Audit")
        cboCetificateType.Items.Add("Forensic Audit")
        cboCetificateType.Items.Add("Concurrent Audit")
        cboCetificateType.Items.Add("Internal Audit")
        cboCetificateType.Items.Add("Energy Audit")
        cboCetificateType.Items.Add("Income / Receipt and Payment / Expenditure Audit")

        cboCetificateType.Items.Add("Propriety Audit")
        cboCetificateType.Items.Add("Environment Audit")
        cboCetificateType.Items.Add("Information System Audit")

        cboCetificateType.Items.Add("Stock Audit")
        cboCetificateType.Items.Add("Compliance Audit")
        cboCetificateType.Items.Add("Audit of Capital Market Intermediaries")
        cboCetificateType.Items.Add("Audit of Financial Intermediaries")
        cboCetificateType.Items.Add("Valuation Reports ")
        cboCetificateType.Items.Add("Insolvency Services")
        cboCetificateType.Items.Add("Audit of various Government Schemes")
        cboCetificateType.Items.Add("Quaterly Review Reports")
        cboCetificateType.Items.Add("Limited Review Reports")
        cboCetificateType.Items.Add("Any Other Audit not covered above")

        ' The act list is rebuilt on every run, so Clear keeps repeated switches from adding
        ' duplicates; the generate button sends its text only for this document type.
        cboUnderAct.Items.Clear()
        cboUnderAct.Items.Add("Companies Act, 2013")
        cboUnderAct.Items.Add("Companies Act, 1956")
        cboUnderAct.Items.Add("Banking Regulation Act, 1949")
        cboUnderAct.Items.Add("Limited Liability Partnership Act, 2008")
        cboUnderAct.Items.Add("Insurance Act, 1938")
        cboUnderAct.Items.Add("SEBI Act, 1992")
        cboUnderAct.Items.Add("Societies Registration Act, 1860")
        cboUnderAct.Items.Add("Co-operatives Societies Act, 1912")
        cboUnderAct.Items.Add("Multi Co-Operative Societies Act, 2002")
        cboUnderAct.Items.Add("The Indian Partnership Act, 1932")
        cboUnderAct.Items.Add("Charitable Trusts, 1961")
        cboUnderAct.Items.Add("Indian Trusts Act, 1882")
        cboUnderAct.Items.Add("Regional Rural Banks Act, 1976")
        cboUnderAct.Items.Add("The Energy Conservation Act, 2001")
        cboUnderAct.Items.Add("Electricity Supply Act, 1948")
        cboUnderAct.Items.Add("Environment Protection Act, 1986")
        cboUnderAct.Items.Add("Insolvency and Bankruptcy Code, 2016")
        cboUnderAct.Items.Add("Audit Bureau of Circulation, 1948")
        cboUnderAct.Items.Add("World Bank Projects")
        cboUnderAct.Items.Add("Audit under Asian Development Bank Projects")
        cboUnderAct.Items.Add("Royal Audit of Bhutan")
        cboUnderAct.Items.Add("Special Economic Zone Act, 2005")
        cboUnderAct.Items.Add("Foreign Exchange Management Act, 1999")
        cboUnderAct.Items.Add("Foreign Contribution (Regulation) Act, 2010")
        cboUnderAct.Items.Add("Competition Act, 2002")
        cboUnderAct.Items.Add("Consumer Protection Act, 1986")
        cboUnderAct.Items.Add("Right to Information Act, 2005")
        cboUnderAct.Items.Add("Real Estate (Regulation &amp; Development) Act, 2016")
        cboUnderAct.Items.Add("Housing &amp; Industrial Regulation Act, 2017")
        cboUnderAct.Items.Add("Central Government Schemes")
        cboUnderAct.Items.Add("State Government Schemes")
        cboUnderAct.Items.Add("Union Territory Government Schemes")
        cboUnderAct.Items.Add("Labour Laws")
        cboUnderAct.Items.Add("Other Act/Regulations/Laws/Statues not covered above")
        cboUnderAct.Items.Add("Not Applicable under Any Act/Regulation/Statue")
        cboUnderAct.Items.Add("Bombay Public Trust Act, 1950")

        ' Clearing the text stops a value chosen under another document type from staying in the
        ' combo.
        cboCetificateType.Text = ""
    End Sub


    ''' <summary>
    ''' Hides the act combo and loads the tax-report sections, starting with a "-- Select --" item;
    ''' unlike the other two handlers, it leaves the combo's current text in place.
    ''' </summary>
    Private Sub rdoGST_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoGST.CheckedChanged
        lblVar2.Visible = False
        cboUnderAct.Visible = False
        lblvar1.Text = "Particulars Of Section"

        cboCetificateType.Items.Clear()
        cboCetificateType.Items.Add("-- Select --")
        cboCetificateType.Items.Add("Form 3CEJ - Section 9A")
        cboCetificateType.Items.Add("Form 10BB - Tenth proviso to section 10(23C)(iv)/ (v) / (vi)/ (via)")
        cboCetificateType.Items.Add("Form 56 F - Section 10A(5)")
        cboCetificateType.Items.Add("Form 10B - Section 12A(1)(b)")
        cboCetificateType.Items.Add("Section 13B of IT Act, 1961")
        cboCetificateType.Items.Add("Form 3AC - Section 33AB(2)")
        cboCetificateType.Items.Add("Form 3AD - Section 33ABA(2)")
        cboCetificateType.Items.Add("Form 3CLA - Section 35(2AB)")
        cboCetificateType.Items.Add("Form 3AE - Section 35D(4)")
        cboCetificateType.Items.Add("Form 3AE - Section 35E (6)")
        cboCetificateType.Items.Add("Form 3CB - Section 44AB(a)")
        cboCetificateType.Items.Add("Form 3CB - Section 44AB(b)")
        cboCetificateType.Items.Add("Form 3CB - Section 44AB(c)")
        cboCetificateType.Items.Add("Form 3CB - Section 44AB(d)")
        cboCetificateType.Items.Add("Form 3CB - Section 44AB(e)")
        cboCetificateType.Items.Add("Form 3 CE - Section 44DA(2)")
        cboCetificateType.Items.Add("Form 3 CEA - Section 50B(3)")
        cboCetificateType.Items.Add("Form 10 CCB - Section 80-IA (7)")
        cboCetificateType.Items.Add("Form 10 CCB - Section 80-IB")
        cboCetificateType.Items.Add("Section 80-IB(11C)of IT Act, 1961")
        cboCetificateType.Items.Add("Form 10 CCB - Section 80-IC")
        cboCetificateType.Items.Add("Form 10 CCB - Section 80-IE")
        cboCetificateType.Items.Add("Form 10 DA - Section 80JJAA(2)(c)")
        cboCetificateType.Items.Add("Form 10 CCF - Section 80LA(3)(i)")
        cboCetificateType.Items.Add("Form CEB - Section 92E")
        cboCetificateType.Items.Add("Form 29 B - Section 115JB(4)")
        cboCetificateType.Items.Add("Form 29 C - Section 115JC(3)")
        cboCetificateType.Items.Add("Form 66 - Section 115VW(ii)")
        cboCetificateType.Items.Add("Form 6B - Section 142(2A)")
        cboCetificateType.Items.Add("Other Report under IT Act, 1961")

        cboCetificateType.Items.Add("Form GST 9C - Section 35(5) of CGST, 2017 - Form GST 9C")
        cboCetificateType.Items.Add("Form ADT-04 - Section 66(1) of CGST, 2017 - Form ADT-04")
        cboCetificateType.Items.Add("Other Report under CGST, Act 2017")

        cboCetificateType.Items.Add("VAT Audit")

        cboCetificateType.Items.Add("Form 49 C - Section 285")

        cboCetificateType.Items.Add("Form 10 CCBBA - Section 80-ID(3)(iv)")
        cboCetificateType.Items.Add("Form 10 CCBC - Section 80-IB(11B)")
        cboCetificateType.Items.Add("Form 10 CCBD - Section 80-IB(11C)")
        cboCetificateType.Items.Add("Form 10 CCC - Section 80-IA(6)")
        cboCetificateType.Items.Add("Form 15 CB - Section 195(6)")
        cboCetificateType.Items.Add("Form 10 CCB - Section 80-I (7)")
        cboCetificateType.Items.Add("Form 62 - Section 72A(2)(b)(iii)")
        cboCetificateType.Items.Add("Form 63A - Section 115R(3A)")
        cboCetificateType.Items.Add("Form 63 - Section 115R(3A)")
        cboCetificateType.Items.Add("Form 64E - Section 12CC(2)(i)")
        cboCetificateType.Items.Add("Form 64D - Section 12CA(2)(i)")
        cboCetificateType.Items.Add("Form 26 ANX - First proviso to section 201(1)")
        cboCetificateType.Items.Add("Form 27 BA ANX - First proviso to section 206C(6A)")
        cboCetificateType.Items.Add("Form 3CA - 3rd proviso to Section 44AB")
        cboCetificateType.Items.Add("Form 64 - Section 12C (2)")
        cboCetificateType.Items.Add("Form 64A - Section 115UA (4)")
    End Sub

    ''' <summary>
    ''' Hides the act combo and loads the certificate types, then clears the combo text.
    ''' </summary>
    Private Sub rdoCertificates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCertificates.CheckedChanged
        lblVar2.Visible = False
        cboUnderAct.Visible = False
        lblvar1.Text = "Type of Certificate"

        cboCetificateType.Items.Clear()
        cboCetificateType.Items.Add("Additional Certification  by Concurrent Auditors not forming part of concurrent audit assignment")
        cboCetificateType.Items.Add("Capital Contribution Certificate/net worth certificate")
        cboCetificateType.Items.Add("Certificate issued by Statutory Auditors of Banks")
        cboCetificateType.Items.Add("Certificate issued by Statutory Auditors of Insurance Companies")
        cboCetificateType.Items.Add("Certificate issued for KYC purpose to banks confirming sole proprietorship")
        cboCetificateType.Items.Add("Certificate issued under RERA")
        cboCetificateType.Items.Add("Certificate of Liquid Asset U/S 45-IB of RBI Act, 1945")
        cboCetificateType.Items.Add("Certificate of physical verification of securities issued by Concurrent Auditors of Treasury Department of Banks")
        cboCetificateType.Items.Add("Certificate of Short Sale of securities issued by Concurrent Auditors of Treasury Department of Banks")
        cboCetificateType.Items.Add("Certificate Regarding  Sources of Income")
        cboCetificateType.Items.Add("Certificates for Claiming Deductions and Exemptions under various Rules and Regulations")
        cboCetificateType.Items.Add("Certificates for Funds/ Grants utilisation Charitable Trust/Institution")
        cboCetificateType.Items.Add("Certificates for Funds/ Grants utilisation for NGO’s")
        cboCetificateType.Items.Add("Certificates for Funds/ Grants utilisation for Statutory Authority")
        cboCetificateType.Items.Add("Certificates for Funds/ Grants utilisation under FERA/FEMA/Other Laws")
        cboCetificateType.Items.Add("Certificates in form 15CB.")
        cboCetificateType.Items.Add("Certificates in relation to initial Public Issue/compliances under ICDR and LODR.")
        cboCetificateType.Items.Add("Certificates issued on basis of Statutory Records under Companies Act, 2013 &amp; applicable provisions")
        cboCetificateType.Items.Add("Certificates issued under LLP Act")
        cboCetificateType.Items.Add("Certification for claim of refund other Indirect Taxes.")
        cboCetificateType.Items.Add("Certification for claim of refund under GST")
        cboCetificateType.Items.Add("Certification of arms length price u/s 92 of the Income Tax Act, 1961.")
        cboCetificateType.Items.Add("Certification of Fair Values of Shares of Company for Buy Back")
        cboCetificateType.Items.Add("Certification of Fair Values of Shares of Company for the scope of merger / de-merger")
        cboCetificateType.Items.Add("Certification of Fair Values of Shares of Company for transfer of shares from resident to non-resident.")
        cboCetificateType.Items.Add("Certification of Fair Values of Shares of Company for Allotment of further shares")
        cboCetificateType.Items.Add("Certification under Exchange Control legislation")
        cboCetificateType.Items.Add("Certification under the Income-Tax Laws for various Deductions etc.")
        cboCetificateType.Items.Add("Net worth Certificates for Bank finances")
        cboCetificateType.Items.Add("Net worth Certificates for Bank Guarantee")
        cboCetificateType.Items.Add("Net worth Certificates for Student Study Loan")
        cboCetificateType.Items.Add("Net worth Certificates for Visa by Foreign Embassy")
        cboCetificateType.Items.Add("RBI Statutory Auditor Certificate for NBFCs")
        cboCetificateType.Items.Add("Turnover Certificate")
        cboCetificateType.Items.Add("Working Capital Certificate/Net Working Capital Certificate")
        cboCetificateType.Items.Add("Others")

        cboCetificateType.Text = ""
    End Sub

    ''' <summary>
    ''' Wired to the particulars grid despite its name: each forward advance adds one row to the
    ''' end, so a 6-row sheet becomes 7 and entry can continue.
    ''' </summary>
    Private Sub sprUdinGenerate2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinParticulars.Advance
        If e.AdvanceNext = True Then
            Dim sheetView As FarPoint.Win.Spread.SheetView = sprFinParticulars_Sheet1
            With sheetView
                .RowCount = .RowCount + 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Drives the portal in a fixed order: dismiss the disclaimer, log in, wait for the generate
    ''' page, pick the firm option, choose the document type, fill in type, year and act, enter the
    ''' particulars rows, then the description and remarks.
    ''' </summary>
    Private Sub btnGenerateUDINN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateUDINN.Click
        Dim myDriver As New DriverforAutomation("Chrome")
        myDriver.Navigate("https://udin.icai.org/")

        ' A disclaimer dialog is detected only by the word "Cancel" appearing in the page body.
        If myDriver.GetContent("body").ToString.Contains("Cancel") Then
            myDriver.ClickByXpath("/html/body/div[5]/div[2]/div/div/div[3]/button[2]")
        End If
        'If disclaimer comes then the button click for cancell
        Application.DoEvents()


        ' The credentials come from the boxes that the auditor selection handler filled in.
        myDriver.PerformsendKeysById("username", txtMembershipNo.Text)
        myDriver.PerformsendKeysById("exampleInputPassword1", txtPwd.Text)
        myDriver.ClickByXpath("//*[@id='login']/div[5]/button")

        ' Polls until the address reaches the generate page, calling DoEvents to keep this form
        ' responsive; an empty address ends the method at this point.
        While Not myDriver.Url.Contains("generate-udin")
            If myDriver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While

        ' The fixed sleeps give the page time to render before each step, and the absolute XPaths
        ' depend on the exact position of every element in the page.
        Thread.Sleep(500)
        ' Selects the third option of that dropdown, then accepts a "Confirm Firm" dialog if the
        ' page shows one.
        myDriver.ClickByXpath("/html/body/div[6]/div[2]/div/div[2]/form/div[5]/div/select/option[3]")

        Thread.Sleep(500)
        If myDriver.GetContent("body").ToString.Contains("Confirm Firm") Then
            Thread.Sleep(500)
            myDriver.ClickByXpath("/html/body/div[6]/div[3]/div/div/div[3]/button[1]")
        End If


        Thread.Sleep(1500)


        ' Picks the first, second or third document-type label to match the checked radio.
        If rdoCertificates.Checked Then
            myDriver.ClickByXpath("/html/body/div[6]/div[2]/div/div[2]/form/div[8]/div/div[1]/div/div[1]/div/label")
        ElseIf rdoGST.Checked Then
            myDriver.ClickByXpath("/html/body/div[6]/div[2]/div/div[2]/form/div[8]/div/div[1]/div/div[2]/div/label")

        ElseIf rdoAuditAssurance.Checked Then
            myDriver.ClickByXpath("/html/body/div[6]/div[2]/div/div[2]/form/div[8]/div/div[1]/div/div[3]/div/label")
        End If
        Thread.Sleep(1500)
        myDriver.PerformScript("window.scrollBy(0,600)")
        Thread.Sleep(1500)
        ' Types the certificate-type text into the search box of the document-subtype picker, then
        ' clicks the result list under it.
        myDriver.PerformXPathSendKey("//*[@id='DocumentTypesSub_chosen']/a/input", cboCetificateType.Text)
        Thread.Sleep(500)
        Thread.Sleep(1000)
        myDriver.ClickByXpath("/html/body/div[6]/div[2]/div/div[2]/form/div[9]/div[2]/div/div/div/ul")
        Thread.Sleep(1000)

        ' Chooses the assessment year in the year dropdown by its text.
        myDriver.clickinnerelement("/html/body/div[6]/div[2]/div/div[2]/form/div[9]/div[3]/div/select", strAY.ToString)

        If rdoGST.Checked = True Then
            ' The GST path also sets the accountingYear dropdown to the same year.
            myDriver.PerformDropdownselectByTextById("accountingYear", strAY.ToString)
        End If

        If rdoAuditAssurance.Checked = True Then

            ' Audit path: opens the act picker and chooses the entry that matches the act combo's
            ' text.
            myDriver.ClickByXpath("//*[@id='DocumentSubs_chosen']")
            Application.DoEvents()
            myDriver.clickinnerelement2("//*[@id='DocumentTypesSub_chosen']/div/ul", cboUnderAct.Text)
            Application.DoEvents()
        End If
        ' cnt numbers the suffixed field ids that appear after each "Add More" click, starting at
        ' 1.
        Dim cnt As Integer = 1
        If rdoGST.Checked = True Then
            ' Rows 0 to 5 fill the six fixed pairs itemName1..6 and keywordName1..6, taking the
            ' item from column 1 and the keyword from column 2; these six are sent whether or not
            ' the cells hold text.
            For i As Integer = 0 To 5
                myDriver.PerformsendKeysById("itemName" & (i + 1).ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 1).Text))
                myDriver.PerformsendKeysById("keywordName" & (i + 1).ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 2).Text))
            Next
            ' Extra rows each add a pair: with NonEmptyRowCount 8, rows 6 and 7 cause two "Add
            ' More" clicks and fill itemName_1 and itemName_2; with 6 or fewer, nothing is added.
            For i As Integer = 6 To sprFinParticulars_Sheet1.NonEmptyRowCount - 1
                myDriver.ClickElementFromMulti("a[class='btn btn-info']", "Add More")
                myDriver.PerformsendKeysById("itemName_" & cnt.ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 1).Text))
                myDriver.PerformsendKeysById("keywordName_" & cnt.ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 2).Text))
                cnt += 1
            Next
        End If
        If rdoCertificates.Checked = True Then
            ' Certificates are filled only when the grid has non-empty rows, with three fixed
            ' pairs; with NonEmptyRowCount 5, rows 3 and 4 go to itemName_1 and itemName_2.
            If sprFinParticulars_Sheet1.NonEmptyRowCount > 0 Then
                For i As Integer = 0 To 2
                    myDriver.PerformsendKeysById("itemName" & (i + 1).ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 1).Text))
                    myDriver.PerformsendKeysById("keywordName" & (i + 1).ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 2).Text))
                Next
                cnt = 1
                For i As Integer = 3 To sprFinParticulars_Sheet1.NonEmptyRowCount - 1
                    myDriver.ClickElementFromMulti("a[class='btn btn-info']", "Add More")
                    myDriver.PerformsendKeysById("itemName_" & cnt.ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 1).Text))
                    myDriver.PerformsendKeysById("keywordName_" & cnt.ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 2).Text))
                    cnt += 1
                Next
            End If
        End If
        If rdoAuditAssurance.Checked = True Then
            ' Audit uses the same layout as GST: six fixed pairs, then suffixed pairs from row 6,
            ' with cnt reset to 1.
            For i As Integer = 0 To 5
                myDriver.PerformsendKeysById("itemName" & (i + 1).ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 1).Text))
                myDriver.PerformsendKeysById("keywordName" & (i + 1).ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 2).Text))
            Next
            cnt = 1
            For i As Integer = 6 To sprFinParticulars_Sheet1.NonEmptyRowCount - 1
                myDriver.ClickElementFromMulti("a[class='btn btn-info']", "Add More")
                myDriver.PerformsendKeysById("itemName_" & cnt.ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 1).Text))
                myDriver.PerformsendKeysById("keywordName_" & cnt.ToString, Trim(sprFinParticulars_Sheet1.Cells(i, 2).Text))
                cnt += 1
            Next
        End If
        ' The description and remarks are entered last, once the particulars are in place.
        myDriver.PerformsendKeysById("DocumentType2", txtDocumentDescription.Text)
        myDriver.PerformsendKeysById("documentRemarks", txtRemarks.Text)

        ' Reached only when the run gets this far; the login wait above can leave the method
        ' earlier.
        myDriver.DisposeForDriver()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Passes the portal's FAQ address to explorer through Shell.
        Shell("explorer https://udin.icai.org/faqs")
    End Sub

    ''' <summary>
    ''' A forward advance appends one row at index RowCount, so a 4-row sheet gets a new row at
    ''' index 4.
    ''' </summary>
    Private Sub sprUdin_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprUdin.Advance
        If e.AdvanceNext = True Then
            sprUdin_Sheet1.Rows.Add(sprUdin_Sheet1.RowCount, 1)
        End If
    End Sub

End Class
