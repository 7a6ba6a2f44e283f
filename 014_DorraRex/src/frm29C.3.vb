' Builds a JSON document from this form's controls, checks the form's required entries, prefills
' the controls from assessee, tax and auditor data, and starts a JSON import. GenerateJsonFile
' reads the controls into one Form29CMainJson object and serializes it to a file. It then either
' stores the file through clsSaveXMLtoDB or shows a message and runs JsonValidationSW, depending
' on the shared flags blnSave and blnSaveinDB. CheckValidation writes one message per failed check
' into sprValidate through WriteErrorFile. LoadMasterData and LoadAuditorDetails fill the controls
' from dtAssessee and from queries run through the shared StrSql, dt and dt1 fields. Several event
' handlers are also called directly so that their dependent updates run after a prefill.
Imports System.IO
Imports BriteRex.API21
Imports Newtonsoft.Json
Imports FarPoint.Win.Spread

Partial Public Class frm29C
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field is copied from a control at call time, so it assumes LoadMasterData or the user
    ''' has already filled them. File.WriteAllText overwrites an existing file at strF.
    ''' </summary>
    Private Sub GenerateJsonFile(ByVal strF As String)
        Dim strJson As String

        Dim objMainJson As New Form29CMainJson
        ' The creation info block uses fixed strings plus today's date in yyyy-MM-dd form, so two
        ' runs on different days give different files for the same input.
        objMainJson.CreationInfo = New Form29CMainJson.CreationinfoJson
        objMainJson.CreationInfo.SWVersionNo = "1.0"
        objMainJson.CreationInfo.SWCreatedBy = "YOUR_SOFTWARE_ID"
        objMainJson.CreationInfo.JSONCreatedBy = "YOUR_SOFTWARE_ID"
        objMainJson.CreationInfo.JSONCreationDate = Format(Date.Now, "yyyy-MM-dd")
        objMainJson.CreationInfo.IntermediaryCity = "Delhi"
        objMainJson.Form_Details = New Form29CMainJson.Form_DetailsJson
        objMainJson.Form_Details.schemaVersion = "Ver1.3"
        objMainJson.Form_Details.formVersion = "Ver1.0"

        objMainJson.salutaion1 = cboTitle.Text
        objMainJson.verPan = txtPAN.Text
        objMainJson.verName = txtConcernName.Text

        ' The country code is the text after the first hyphen, so "INDIA-91" gives 91. Without a
        ' hyphen countryCd keeps its default, and a non-numeric part makes CLng throw.
        If cboAssCountry.Text.Contains("-") = True Then
            objMainJson.countryCd = CLng(cboAssCountry.Text.Split("-")(1))
        End If

        ' Flat and premises are joined with no separator before trimming, so "12" and "Park View"
        ' become "12Park View".
        objMainJson.addrLine1Txt = Trim(txtAssFlat.Text & txtAssPremises.Text)
        objMainJson.addrLine2Txt = cboAssRoadStreet.Text
        ' Only the exact text "INDIA-91" takes the coded address path, which uses the combos'
        ' SelectedValue codes. For those, CLng(Nothing) gives 0 when nothing is selected. Any
        ' other country fills the free-text foreign fields instead.
        If cboAssCountry.Text = "INDIA-91" Then
            ' Val reads the leading digits and yields 0 for text with none, so a blank PIN becomes
            ' 0 rather than an error.
            objMainJson.pinCd = Val(txtAssPIN.Text)
            objMainJson.postOfficeCd = CLng(cboAssRoadStreet.SelectedValue)
            objMainJson.localityCd = CLng(cboAssAreaLocality.SelectedValue)
            objMainJson.districtCd = CLng(txtAssTown.SelectedValue)
            objMainJson.stateCd = CLng(cboAssState.SelectedValue)
        Else
            objMainJson.zipCd = txtAssPIN.Text
            objMainJson.forgnPo = txtAssPremises.Text
            objMainJson.forgnArea = cboAssAreaLocality.Text
            objMainJson.forgnDistrict = txtAssTown.Text
            objMainJson.forgnState = cboAssState.Text
        End If

        objMainJson.form29cSectorDetails = New List(Of Form29CMainJson.form29cSectorDetailsJson)
        ' One sector entry is always added, even when cboEngBusiness1 has no hyphen and sector
        ' stays unset.
        Dim objSectorDtls = New Form29CMainJson.form29cSectorDetailsJson
        If cboEngBusiness1.Text.Contains("-") = True Then
            objSectorDtls.sector = cboEngBusiness1.Text.Split("-")(0)
        End If

        ' The sub-sector is the second hyphen-separated piece of cboEngBusiness2, while the sector
        ' is the first piece of cboEngBusiness1. For "A-B-C" the sub-sector is "B".
        If cboEngBusiness2.Text.Contains("-") = True Then
            objSectorDtls.form29cSubSectorDetails = New List(Of Form29CMainJson.form29cSubSectorDetailsJson)
            Dim objSubSectorDtls = New Form29CMainJson.form29cSubSectorDetailsJson
            objSubSectorDtls.subSector = cboEngBusiness2.Text.Split("-")(1)
            objSectorDtls.form29cSubSectorDetails.Add(objSubSectorDtls)
        End If
        objMainJson.form29cSectorDetails.Add(objSectorDtls)

        ' CLng throws on an empty or non-numeric profit booking year. CheckValidation reports that
        ' case, but nothing in this method calls it first.
        objMainJson.yearEnd = CLng(cboProfitBookingYear.Text)
        objMainJson.salutaion2 = txtPoint1.Text
        ' The year is the first four characters of txtAY, so "2024-25" gives 2024. The same value
        ' is used again below for assessmentYear.
        If txtAY.Text.Contains("-") = True Then
            objMainJson.verFinancialYear = CLng(Strings.Left(txtAY.Text, 4))
        End If
        objMainJson.salutaion3 = txtPoint2.Text
        objMainJson.salutaion4 = txtPoint3.Text
        objMainJson.salutaion5 = txtPoint4.Text
        objMainJson.matterStated = txtReasons.Text
        objMainJson.nameOfTheSignatory = CboCAName.Text
        ' The auditor's address parts are concatenated with no separators, in the order flat,
        ' premises, road, area, town, state, country, PIN.
        objMainJson.address2 = Trim(txtCAFlat.Text & txtCAPremises.Text & txtCARoad.Text & txtCAArea.Text & txtCATown.Text & cboCAState.Text & cboCACountry.Text & txtCAPin.Text)
        objMainJson.membershipNumber = txtmembership.Text
        objMainJson.firmRegistrationNumber = txtFirmRegNo.Text
        objMainJson.place = txtPlace.Text
        ' Each date is set only when its text parses as a date, otherwise the property keeps its
        ' default. Valid dates are reformatted to yyyy-MM-dd.
        If IsDate(Datecurrent.Text) = True Then
            objMainJson.date = Format(CDate(Datecurrent.Text), "yyyy-MM-dd")
        End If

        If IsDate(dateOfAudit.Text) = True Then
            objMainJson.dateOfAudit = Format(CDate(dateOfAudit.Text), "yyyy-MM-dd")
        End If


        objMainJson.nameOftheAssessee = txtConcernName.Text
        objMainJson.pan = txtPAN.Text
        If cboEngBusiness1.Text.Contains("-") = True Then
            objMainJson.sector = cboEngBusiness1.Text.Split("-")(0)
        End If

        If txtAY.Text.Contains("-") = True Then
            objMainJson.assessmentYear = CLng(Strings.Left(txtAY.Text, 4))
        End If

        objMainJson.totalIncomeOfAssessee = Val(txtTotalIncOfAssessee.Text)
        objMainJson.incomeTaxPayable = Val(txtIncomeTaxPayable.Text)
        objMainJson.form29cDedDetl = New List(Of Form29CMainJson.form29cDedDetlJson)

        ' Reads rows 0 to NonEmptyRowCount-1 in order, so an empty row between filled rows shifts
        ' which rows are read. selectedCheckbox is the 1-based row position, so row 0 gives 1.
        ' Column 0 is the section, column 1 the description and column 2 the amount through Val.
        If sprPartAClause12_Sheet1.NonEmptyRowCount > 0 Then
            For i As Int16 = 0 To sprPartAClause12_Sheet1.NonEmptyRowCount - 1
                Dim objDedJSON = New Form29CMainJson.form29cDedDetlJson
                objDedJSON.selectedCheckbox = i + 1
                objDedJSON.sectionUndrDedcnClaimed = CStr(sprPartAClause12_Sheet1.Cells(i, 0).Value)
                objDedJSON.sectionUndrDesc = CStr(sprPartAClause12_Sheet1.Cells(i, 1).Value)
                objDedJSON.amount = Val(sprPartAClause12_Sheet1.Cells(i, 2).Value)
                objMainJson.form29cDedDetl.Add(objDedJSON)
            Next i
        End If


        objMainJson.amountDeduction = Val(txtDeducUs10aa.Text)
        objMainJson.deductionClaimed35AD = Val(txtDeducUs35ad.Text)
        ' adjustedTotalIncome takes the raw text, while the neighbouring amounts go through Val
        ' and become 0 when blank.
        objMainJson.adjustedTotalIncome = txtAdjustedTotalInc.Text
        objMainJson.alternateMinimumTax = Val(cboTaxrate.Text)
        objMainJson.detailProvidedAnnx = Val(txtMinAltrnteTax.Text)
        ' Indented formatting produces the multi-line file that is written below.
        strJson = JsonConvert.SerializeObject(objMainJson, Newtonsoft.Json.Formatting.Indented)
        File.WriteAllText(strF, strJson)
        ' With blnSave set, the file is only stored in the database, and only when blnSaveinDB is
        ' also set, with no message. Otherwise the user sees a message and the file is passed to
        ' JsonValidationSW.ITRSelection with "29C".
        If blnSave = True Then
            If blnSaveinDB = True Then
                Dim objSaveXML As New clsSaveXMLtoDB
                objSaveXML.savefilestoDB("Form29C", strF)
            End If
        Else
            ShowMessage("Json File Generated Successfully")
            Dim objJson21 As New JsonValidationSW
            objJson21.ITRSelection("29C", strF)
        End If


    End Sub

    ''' <summary>
    ''' Clearing blnSave sends GenerateJsonFile down the message-and-validation branch. The
    ''' suggested file name is PAN, strAY and strForm joined by hyphens. Cancelling the dialog
    ''' writes nothing.
    ''' </summary>
    Private Sub btnGenerateJson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateJson.Click
        blnSave = False
        Dim sfdFileSave As New SaveFileDialog
        sfdFileSave.Filter = "json files (*.json)|*.json|All files (*.*)|*.*"
        sfdFileSave.FilterIndex = 0
        sfdFileSave.FileName = txtPAN.Text & "-" & strAY & "-" & strForm
        sfdFileSave.Title = "TaxPro Audit Report - Form 29C File"
        If sfdFileSave.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return

        GenerateJsonFile(sfdFileSave.FileName)
    End Sub

    ''' <summary>
    ''' Clears the validation grid's data, then adds one row per failed check, starting at row 0.
    ''' The Tag in column 0 is 0 for a plain control and 1 for a grid row. The Tag in column 1 holds
    ''' the control's name.
    ''' </summary>
    Private Sub CheckValidation()
        sprValidate_Sheet1.ClearRange(0, 0, sprValidate_Sheet1.Rows.Count, sprValidate_Sheet1.ColumnCount, True)
        Dim Row As Int16 = 0
        Dim strErr As String
        If txtConcernName.Text = "" Then
            strErr = "Please Name of Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtConcernName"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        If txtPAN.Text = "" Then
            strErr = "Please PAN of Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtPAN"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        If txtAssFlat.Text = "" Then
            strErr = "Please enter Flat in Address of Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtAssFlat"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        If cboAssAreaLocality.Text = "" Then
            strErr = "Please enter Area Locality in Address of Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtAssAreaLocality"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        If cboAssState.Text = "" Then
            strErr = "Please Select State in Address of Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboAssState"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        If cboAssCountry.Text = "" Then
            strErr = "Please select  Country in Address of Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboAssCountry"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        If txtAssPIN.Text = "" Then
            strErr = "Please enter PIN Code in Address of Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtAssPIN"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        ' Some fields are checked twice further down, so one empty business code, profit booking
        ' year or membership number can produce two message rows.
        If cboEngBusiness1.Text = "" Then
            strErr = "Please select Nature of Business Code in Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboEngBusiness1"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        If cboEngBusiness2.Text = "" Then
            strErr = "Please select Nature of Business Code in Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboEngBusiness2"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If
        If cboProfitBookingYear.Text = "" Then
            strErr = "Please select Profit Booking Year."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboProfitBookingYear"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If

        If CboCAName.Text = "" Then
            strErr = "Please enter CA Name."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "CboCAName"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If

        ' Ten characters is the length of "ARCA" plus the six digits that
        ' CboCAName_SelectedIndexChanged builds. An empty number fails both this check and the
        ' later empty check.
        If Len(txtmembership.Text) < 10 Then
            strErr = "Please enter CA Membership No.ARCA after 6 digit no."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtmembership"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If

        If cboTitle.Text = "" Then
            strErr = "Please select Title of the Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboTitle"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If

        If txtPoint1.Text = "" Then
            strErr = "Please select Title of the Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboTitle"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If


        If txtPoint2.Text = "" Then
            strErr = "Please select Title of the Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboTitle"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If


        If txtPoint3.Text = "" Then
            strErr = "Please select Title of the Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboTitle"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If


        If txtPoint4.Text = "" Then
            strErr = "Please select Title of the Assessee."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboTitle"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If

        ' The PAN must be exactly 10 characters long. An empty PAN therefore yields this row as
        ' well as the earlier empty-PAN row.
        If txtPAN.Text.Length <> 10 Then
            strErr = "Please enter Assessee PAN upto 10 Character."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtPAN"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If


        If cboEngBusiness1.Text = "" Then
            strErr = "Please select Business Code."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboEngBusiness1"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If

        If cboProfitBookingYear.Text = "" Then
            strErr = "Please select Profit Booking Year."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "cboProfitBookingYear"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If


        If txtmembership.Text = "" Then
            strErr = "Please enter CA membership No."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtmembership"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If


        If txtPlace.Text = "" Then
            strErr = "Please enter CA Place."
            sprValidate_Sheet1.Cells(Row, 0).Tag = 0
            sprValidate_Sheet1.Cells(Row, 1).Tag = "txtPlace"
            WriteErrorFile(Row, strErr)
            sprValidate.Focus()
            Row = Row + 1
        End If


        ' Each filled grid row whose section cell in column 0 is blank adds one message row tagged
        ' 1. Five such rows give five messages.
        For i As Int16 = 0 To sprPartAClause12_Sheet1.NonEmptyRowCount - 1

            If sprPartAClause12_Sheet1.Cells(i, 0).Text = "" Then
                strErr = "Select section in. Point No 7."
                sprValidate_Sheet1.Cells(Row, 0).Tag = 1
                sprValidate_Sheet1.Cells(Row, 1).Tag = "sprPartAClause13"
                WriteErrorFile(Row, strErr)
                sprValidate.Focus()
                Row = Row + 1
            End If
        Next i


    End Sub

    ''' <summary>
    ''' The grid only grows once it already has 50 or more rows, and then by one row per call. Below
    ''' 50, the caller's row index must fall within the existing rows. The text goes to column 0,
    ''' whose Tag the caller has already set.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If Me.sprValidate_Sheet1.RowCount < 50 Then
        Else
            Me.sprValidate_Sheet1.RowCount += 1
        End If
        Me.sprValidate_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub

    Private Sub LoadMasterData()
        ' This is the same as Rows.Count > 0, and only the first assessee row is read.
        If dtAssessee.Rows.Count - 1 <> -1 Then
            txtPAN.Text = dtAssessee.Rows(0).Item("PAN").ToString
            ' The title comes from the fifth PAN character: "P" gives "I" and anything else gives
            ' "We". The length guard keeps Substring(4, 1) inside the string.
            If dtAssessee.Rows(0).Item("PAN").ToString.Length > 5 Then
                If dtAssessee.Rows(0).Item("PAN").ToString.Substring(4, 1) = "P" Then
                    cboTitle.Text = "I"
                Else
                    cboTitle.Text = "We"
                End If
            End If
            txtConcernName.Text = dtAssessee.Rows(0).Item("AssesseeName").ToString
            txtAssFlat.Text = dtAssessee.Rows(0).Item("PAFlat").ToString
            txtAssPremises.Text = dtAssessee.Rows(0).Item("PAPremises").ToString
            cboAssRoadStreet.Text = dtAssessee.Rows(0).Item("PARoad").ToString
            cboAssAreaLocality.Text = dtAssessee.Rows(0).Item("PAArea").ToString
            txtAssTown.Text = dtAssessee.Rows(0).Item("PATown").ToString
            cboAssState.Text = dtAssessee.Rows(0).Item("PAState").ToString
            txtAssPIN.Text = dtAssessee.Rows(0).Item("PAPin").ToString
            ' The country is forced to "INDIA-91", which makes GenerateJsonFile take the
            ' coded-address path.
            cboAssCountry.Text = "INDIA-91"
        End If


        ' Quotes in strAY are doubled so they stay inside the SQL literal. Total income is
        ' IncomeAfterSetOff plus LTCGAfterSetOff, so 500000 and 20000 give 520000. Tax is
        ' TaxOnTotalIncome plus LTCGTax in the same way.
        StrSql = "SELECT IncomeAfterSetOff,LTCGAfterSetOff,TaxOnTotalIncome,LTCGTax from TaxDetails where AssesseeNo = " & intAssesseeNo.ToString & " and AY='" & Replace(strAY.ToString, "'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(StrSql)

        If dt1.Rows.Count > 0 Then
            txtTotalIncOfAssessee.Text = Val(dt1.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dt1.Rows(0).Item("LTCGAfterSetOff").ToString)
            txtIncomeTaxPayable.Text = Val(dt1.Rows(0).Item("TaxOnTotalIncome").ToString) + Val(dt1.Rows(0).Item("LTCGTax").ToString)
        End If

        ' Reuses dt1 and StrSql. When no row matches, both deduction boxes keep their earlier
        ' text.
        StrSql = "SELECT Deduction10A,Deduction35AD FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(StrSql)

        If dt1.Rows.Count > 0 Then
            txtDeducUs10aa.Text = Val(dt1.Rows(0).Item("Deduction10A").ToString)
            txtDeducUs35ad.Text = Val(dt1.Rows(0).Item("Deduction35AD").ToString)
        End If

        ' Only deduction names that start with the listed section prefixes are returned. Each
        ' returned row fills the next grid row.
        StrSql = "Select Deduction,DeductibleAmt from Deduction Where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'and (Deduction Like '80IA%'or Deduction Like '80IAB%'or Deduction Like '80IAC%'or Deduction Like '80IE%'or Deduction Like '80IB%'or Deduction Like '80IBA%'or Deduction Like '80IC%'or Deduction Like '80ID%'or Deduction Like '80IE%'or Deduction Like '80JJA%'or Deduction Like '80JJAA%'or Deduction Like '80LA%'or Deduction Like '80QQB%'or Deduction Like '80RRB%')"
        dt1 = New DataTable
        dt1 = GetTable(StrSql)

        If dt1.Rows.Count > 0 Then
            Dim intI As Int16 = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' The grid grows as soon as the write index reaches its last row, which keeps one
                ' spare row free. With 3 rows, rows 0 and 1 are written, and at index 2 the grid
                ' grows to 4 rows.
                If intI >= sprPartAClause12_Sheet1.RowCount - 1 Then
                    sprPartAClause12_Sheet1.RowCount += 1
                End If
                ' A name with a hyphen keeps the trimmed part before it, so "80IA - Infra" gives
                ' "80IA". Otherwise Val keeps only the leading digits, so "80IA" gives 80.
                If dt1.Rows(intM).Item("Deduction").ToString.Contains("-") = True Then
                    sprPartAClause12_Sheet1.Cells(intI, 0).Value = (dt1.Rows(intM).Item("Deduction").ToString.Split("-")(0).Trim).ToString
                Else
                    sprPartAClause12_Sheet1.Cells(intI, 0).Text = Val(dt1.Rows(intM).Item("Deduction").ToString)
                End If

                ' The amount is written to column 1 of the grid, through Val.
                sprPartAClause12_Sheet1.Cells(intI, 1).Value = Val(dt1.Rows(intM).Item("DeductibleAmt").ToString)
                intI = intI + 1
            Next intM

        End If

        ' The handlers are called directly with Nothing arguments so their dependent updates run
        ' on the prefilled values. Those handlers must therefore not rely on sender or e.
        sprPartAClause12_Change(Nothing, Nothing)
        txtAssPIN_Leave(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Fills the auditor list from col17 of Master rows whose Description is 'Auditor'. Setting
    ''' SelectedIndex to 0 raises SelectedIndexChanged, which loads the first auditor's details.
    ''' With no rows the list stays empty and no details load.
    ''' </summary>
    Private Sub LoadAuditorDetails()
        dt = New DataTable
        StrSql = "Select col17 From Master Where Description='Auditor'"
        dt = GetTable(StrSql)
        CboCAName.Items.Clear()
        If dt.Rows.Count > 0 Then
            For intRows As Integer = 0 To dt.Rows.Count - 1
                CboCAName.Items.Add(dt.Rows(intRows).Item("col17").ToString)
            Next
            CboCAName.SelectedIndex = 0
        End If

    End Sub
    Private Sub CboCAName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboCAName.SelectedIndexChanged
        If CboCAName.SelectedIndex = -1 Then Return
        dt = New DataTable
        ' The name's quotes are doubled for the SQL literal, and only the first matching row is
        ' used.
        Dim strQuery As String = "SELECT * from Master Where col17  = '" & CboCAName.Text.Replace("'", "''") & "'"
        dt = Connect.GetTable(strQuery)
        If dt.Rows.Count <> 0 Then
            ' The membership box is filled only when col11 has exactly six characters, so "123456"
            ' becomes "ARCA123456". Any other length leaves the previous text in place.
            If Len(dt.Rows(0).Item("col11").ToString) = 6 Then
                txtmembership.Text = "ARCA" & dt.Rows(0).Item("col11").ToString
            End If
            txtFirmRegNo.Text = dt.Rows(0).Item("col12").ToString
            txtCAFlat.Text = dt.Rows(0).Item("col6").ToString
            txtCAArea.Text = dt.Rows(0).Item("col7").ToString
            txtCATown.Text = dt.Rows(0).Item("col8").ToString
            cboCAState.Text = dt.Rows(0).Item("col9").ToString
            txtCAPin.Text = dt.Rows(0).Item("col10").ToString
            ' The place is copied from col8, the same column used for the town.
            txtPlace.Text = dt.Rows(0).Item("col8").ToString
        End If
        dt.Dispose()

        ' The country is reset to "INDIA-91" even when no Master row matched.
        cboCACountry.Text = "INDIA-91"
    End Sub

    Private Sub txtPAN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPAN.TextChanged
        ' Applies the same fifth-character title rule as LoadMasterData once 10 or more characters
        ' have been typed. Shorter input leaves the title unchanged.
        If txtPAN.TextLength >= 10 Then
            If txtPAN.Text.Substring(4, 1).ToString = "P" Then
                cboTitle.Text = "I"
            Else
                cboTitle.Text = "We"
            End If
        End If
    End Sub

    Private Sub ClearDetails()
        ' Only direct children of Panel2 are cleared, not controls inside nested containers.
        ' MaskedTextBox does not derive from TextBox, so it needs its own check.
        For Each ctl As Control In Panel2.Controls
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Text = ""
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).SelectedIndex = -1
            End If
            If TypeOf ctl Is MaskedTextBox Then
                DirectCast(ctl, MaskedTextBox).Text = ""
            End If
        Next
    End Sub
    Private Sub btnImportJson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportJson.Click
        Dim dlgOpenFile As New OpenFileDialog()
        dlgOpenFile.DefaultExt = ".json"
        dlgOpenFile.Filter = "json File (*.json)|*.json"
        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Return
        ' Clearing comes before the import, so any field that ImportJson does not set ends up
        ' empty rather than keeping old values.
        ClearDetails()

        ImportJson(dlgOpenFile.FileName)
    End Sub
End Class
