' Loads the ITR2 form inside the main MDI window and prepares its grids and stored state. It fills
' shared lists and spread column types, reads the assessee's tax rows, info rows and options, and
' then fills the form either from a saved return XML file or from the computation database. In
' import mode it imports the first XML file found, saves it to the computation and ends the
' program. Afterwards it labels each spread, sets the main window caption, and reads the
' acknowledgement number and date of the original return into shared variables.
Imports System.Reflection
Imports System.IO
Imports System.Xml

Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub frmITR2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        ' The flag stays True while the form is being filled, through either import path, and is
        ' reset to False only after the saved-file or database fill below has finished.
        blnLoadFormITR = True
        AddExemptIteminList()
        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1
        ' Keeps the first four characters of the assessment-year text; for example, "2019-20"
        ' gives "2019".
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        cboReturnType.SelectedIndex = 0
        cboState.Items.AddRange(arrStateList)

        ' One state combo cell type is shared by every column and row it is assigned to, so
        ' changing its items changes all of them. MaxDrop 10 shows ten entries before scrolling,
        ' and Editable lets the user type a value that is not in the list.
        Dim cboStatesList As New ComboBoxCellType

        cboStatesList.Items = arrStateList
        cboStatesList.MaxDrop = 10
        cboStatesList.ListOffset = 0
        cboStatesList.ListWidth = 0
        cboStatesList.Editable = True

        sprSalary_Sheet1.Columns(4).CellType = cboStatesList
        spr80GA_Sheet1.Columns(3).CellType = cboStatesList
        spr80GB_Sheet1.Columns(3).CellType = cboStatesList
        spr80GC_Sheet1.Columns(3).CellType = cboStatesList
        spr80GD_Sheet1.Columns(3).CellType = cboStatesList
        sprImmovableAsset_Sheet1.Columns(6).CellType = cboStatesList

        ' The house property sheet is laid out vertically, so the state list is set on a row
        ' rather than on a column.
        sprHouseProperty_Sheet1.Rows(2).CellType = cboStatesList

        ' The country list is set up the same way as the state list, and one instance is likewise
        ' shared by all its columns.
        Dim cboCountryList As New ComboBoxCellType

        cboCountryList.Items = arrCountryList
        cboCountryList.MaxDrop = 10
        cboCountryList.ListOffset = 0
        cboCountryList.ListWidth = 0
        cboCountryList.Editable = True

        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cboCountryList
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cboCountryList
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cboCountryList
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cboCountryList
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cboCountryList
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cboCountryList
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cboCountryList
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cboCountryList

        sprITR2SchFAE_Sheet1.Columns(10).CellType = cboCountryList

        sprSTCG2_Sheet1.Columns(2).CellType = cboCountryList
        sprDeduct8_Sheet1.Columns(2).CellType = cboCountryList
        sprOS2_Sheet1.Columns(2).CellType = cboCountryList

        sprImmovableAsset_Sheet1.Columns(7).CellType = cboCountryList
        sprBankForeign_Sheet1.Columns(3).CellType = cboCountryList

        ' On the house property sheet the country list is set on row 19, for the same vertical
        ' layout as row 2.
        sprHouseProperty_Sheet1.Rows(19).CellType = cboCountryList

        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)
        TextBackColor(Panel1)
        ' Tax details are matched on both the assessee number and the assessment year, while
        ' assessee info and options are read without a year filter.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & "" & ""
        dtAssesseeInfo = GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = GetTable(strsql)

        GetSharedFolderPath()

        ' The default saved-return path has no extension and is built from the ITR name, assessee
        ' number and year, separated by spaces. The database-stored copy below can replace it.
        streReturnFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY
        If blnImportITR = True Then
            Dim dirXML As DirectoryInfo = New DirectoryInfo(Application.StartupPath & "\ImportXML")
            Dim filesXML() As FileInfo = dirXML.GetFiles("*.xml")
            ' First() throws if the ImportXML folder has no .xml file, so import mode needs at
            ' least one file there.
            Dim fileInf As FileInfo = filesXML.First()

            blnLoadFormITR = True

            Call ImportFromXML(fileInf.FullName)


            ' The save handler is called directly with Nothing arguments, so it must not rely on
            ' its sender or event arguments.
            btnSaveToComputation_Click(Nothing, Nothing)

            End
        End If

        ' When returns are kept in the database, the XML is fetched through clsSaveXMLtoDB. Its
        ' file path is used only if the object reports the file is available; otherwise the path
        ' built above stays.
        If blnSaveinDB = True Then
            Dim objReadXML As New clsSaveXMLtoDB
            objReadXML.OpenDBfiles("ITR2", ".xml")
            If objReadXML.isfileAvailable = True Then
                streReturnFile = objReadXML.sFilePath
            End If
        End If

        ' The return type is set before the handler is attached below, so this assignment does not
        ' raise the handler's logic during load.
        cboReturnType.Text = "Original"
        ' A saved return file takes priority, and the computation database is read only when no
        ' such file exists at the path.
        If Dir(streReturnFile) <> "" Then
            Call ImportFromXML(streReturnFile)
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red

        Else

            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue


            Call FillFromDataBase_Bank_Sal_HP_OS()

            Dim x As Control
            ' Only the computation path recolours the text boxes page by page, while the
            ' saved-file path relies on the earlier Panel1 call.
            For Each x In TabControl1.TabPages
                Call TextBackColor(x)
            Next
            ' The handler is attached only on the computation path and only after the initial
            ' selection, so loading never triggers it.
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If

        blnLoadFormITR = False


#Region "Spread Tag to Copy the Application Details of particular spread"


        ' Each spread's Tag holds the heading text that goes with that spread's details when they
        ' are copied.
        With sprSalary
            .Tag = " Details of Income from salary"
        End With

        With sprHouseProperty
            .Tag = " Details of Income from House Property"
        End With
        With sprOSOther
            .Tag = " Others, Gross (excluding income from owning race horses)Mention the source"
        End With

        With sprOS2
            .Tag = "FOR NON-RESIDENTS- Income chargeable to be taxed under DTAA"
        End With
        With spr80GA
            .Tag = "Donations entitled for 100% deduction without qualifying limit"
        End With
        With spr80GB
            .Tag = "Donation entitled for 50% deduction without qualifying limit"
        End With
        With spr80GC
            .Tag = "Donations entitled for 100% deduction subject to qualifying limit"
        End With
        With spr80GD
            .Tag = "Donations entitled for 50% deduction subject to qualifying limit"
        End With
        With sprIncChargebleIT3
            .Tag = "Income chargeable to tax at special rates"
        End With

        With sprAdvanceTax
            .Tag = "Details of Advance Tax and Self Assessment Tax Payments of Income-tax"
        End With
        With sprTDS16
            .Tag = "Details of Tax Deducted at Source from Salary [ As per Form 16 issued by Employer(s)]"
        End With


        With sprTDS16A
            .Tag = "Details of Tax Deducted at Source on Income [ As per Form 16A issued by Deductor(s)]"
        End With
        With sprTDS26QB
            .Tag = "Sch TDS3 Details of Tax Deducted at source (TDS) on sale of Immovable Property u/s 194IA (For Seller of property)(Form 26QB)"
        End With
        With sprITR2SchdTR
            .Tag = "Summary of tax relief claimed for taxes paid outside India"
        End With
        With sprSchBA
            .Tag = "Other Bank Account Details  (Other Than Above)"
        End With
        With sprMinorIncome
            .Tag = " Income of specified persons (spouse, minor, child etc) including in income of the assessee"
        End With
        With sprITR2SchdFSI
            .Tag = " Details of Income form outside India and tax relief"
        End With

        With sprITR2SchFAB
            .Tag = "Details of Financial Interest in any Entity"
        End With
        With sprITR2SchFAC
            .Tag = "Details of Immovable Property"
        End With
        With sprITR2SchFAD
            .Tag = "Details of any other Asset in the nature of Investment"
        End With
        With sprITR2SchFAE
            .Tag = "Details of account(s) in which you have signing authority and which has not been included in A to D above."
        End With
        With sprITR2SchFAF
            .Tag = "Details of trusts, created under the laws of a country outside India, in which you are a trustee, beneficiary or settlor"
        End With
        With sprITR2SchFAG
            .Tag = "Details of  any other income derived from any source"
        End With
        With sprSchITR2FAA
            .Tag = " Details of Foreign Bank Accounts"
        End With

        With sprITR2CoOwnerProp
            .Tag = "Property wise Detail of Co-Owner"
        End With
        With sprTenantDetails
            .Tag = "Property wise Detail of Tenant"
        End With

        With sprSTCG1
            .Tag = "Amount deemed to be short term capital gains under sections 54B"
        End With
        With sprSTCG2
            .Tag = "FOR NON-RESIDENTS- STCG included in A1-A6 but not chargeable to tax in India as per DTAA"
        End With
        With sprDeduct1
            .Tag = "Deduction under section 54/54B/54EC/54F/54GB"
        End With
        With sprDeduct2
            .Tag = "Deduction under section 54EC/54F"
        End With
        With sprDeduct31
            .Tag = "Deduction under sections 54EC/54F"
        End With
        With sprDeduct4
            .Tag = "Deduction under sections 54EC/54F"
        End With
        With sprDeduct51
            .Tag = "Deduction under sections 54EC/54F"
        End With
        With sprDeduct6
            .Tag = "Deduction under sections 54EC/54F"
        End With
        With sprDeduct7
            .Tag = "Amount deemed to be LTCG u/s 54/54B/54EC/54F/54GB/115F"
        End With
        With sprDeduct8
            .Tag = "FOR NON-RESIDENTS- LTCG included in B1- B8 but not chargeable to tax in India as per DTAA"
        End With

        'Schedule TCS
        With sprTCS
            .Tag = "Details of Tax Collected at Source (TCS) [As per Form 27D issued by the Collector(s)]"
        End With

        'Schedule PTI
        With sprPTI
            .Tag = "Pass Through Income details from business trust or investment fund as per section 115UA, 115UB"
        End With

#End Region
        Dim strMajor As String = (Assembly.GetExecutingAssembly().GetName().Version.Major.ToString())
        Dim strMinor As String = Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString
        Dim strBuild As String = (Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString())
        Dim strVersion As String = strMajor.ToString & "." & strMinor & "." & strBuild
        ' The caption joins the year, the trimmed full name and the version. Trim removes the
        ' extra spaces when the middle name is empty.
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text) & " " & strVersion.ToString
        ' The e-filing password is taken from the first AssesseeInfo row only when no value is set
        ' yet, so an existing value is never overwritten here.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                Dim drAss As DataRow
                drAss = dtAssesseeInfo.Rows(0)
                strefilingPwd = drAss.Item("eFilePwd").ToString
            End If
        End If
        ' The same parameterised query runs on SQL Server or MySQL, depending on blnIsMySql. Each
        ' branch reopens its shared connection if it is closed or broken and leaves it open
        ' afterwards.
        If blnIsMySql = False Then
            strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=@AssesseeNo and AY=@AY and Type='Original'"
            If (cnTPIT.State = ConnectionState.Closed) Or (cnTPIT.State = ConnectionState.Broken) Then
                cnTPIT.Open()
            End If
            Dim cmdOpen As New SqlClient.SqlCommand(strsql, cnTPIT)
            cmdOpen.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmdOpen.Parameters.AddWithValue("@AY", strAY)
            Dim drOpen As SqlClient.SqlDataReader
            drOpen = cmdOpen.ExecuteReader
            ' Only the first matching row is read. If no original return is recorded, strAckNo and
            ' strAckDate keep whatever values they had before.
            If drOpen.HasRows = True Then
                drOpen.Read()
                strAckNo = drOpen("AckNo").ToString
                strAckDate = drOpen("FilledOn").ToString
            End If
            drOpen.Close()

        Else
            strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=@AssesseeNo and AY=@AY and Type='Original'"
            If (cnTPITMysql.State = ConnectionState.Closed) Or (cnTPITMysql.State = ConnectionState.Broken) Then
                cnTPITMysql.Open()
            End If
            Dim cmdOpen As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
            cmdOpen.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmdOpen.Parameters.AddWithValue("@AY", strAY)
            Dim drOpen As MySql.Data.MySqlClient.MySqlDataReader
            drOpen = cmdOpen.ExecuteReader
            If drOpen.HasRows = True Then
                drOpen.Read()
                strAckNo = drOpen("AckNo").ToString
                strAckDate = drOpen("FilledOn").ToString
            End If
            drOpen.Close()

        End If
        If dtOption.Rows.Count > 0 Then
            ' Select is run twice on the same filter, once to check that the option row exists and
            ' once to read its KeyValue.
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then

                ' Only the exact text "True" sets blnNonAck. Nothing here sets it back to False,
                ' so a value set earlier persists.
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0)("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If
    End Sub

End Class
