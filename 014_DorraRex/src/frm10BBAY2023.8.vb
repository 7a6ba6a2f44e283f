' Loads a saved JSON document from disk into the controls and FarPoint spreadsheet grids of this
' form, so that a previously exported return can be reopened and edited. The one routine reads the
' whole file and deserializes it with Newtonsoft.Json, either as a wrapper object whose data
' property holds the form or as the bare form object. It then copies the values field by field
' into the controls: dates are reformatted, "Y" flags become "Yes"/"No", single-letter or digit
' codes become labelled combo entries, and repeated lists fill the grids row by row. It reads the
' form-level values strFY, strAY and ip_address, and calls the pincode Leave handlers directly in
' the middle of loading addresses, so the order of the address steps matters.
Imports System.Data.SqlClient
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports DITUtility.DateTimeUtility
Imports Microsoft.Win32
Imports ElvaTec
Imports BriteRex.API21.ClientAPI21
Imports Newtonsoft.Json
Imports BriteRex.API21.FORM10BB23MainWithMetaDataJson

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

#Region "ImportJson"
    ''' <summary>
    ''' Fills the form from the JSON file at FileName. Controls whose JSON value is missing, not a
    ''' date or not a known code keep whatever they held before, and grids are written from row 0
    ''' without being cleared first. Load into a freshly reset form if stale data must not survive.
    ''' File.ReadAllText or JsonConvert throws on a missing file or malformed JSON, and nothing here
    ''' catches that.
    ''' </summary>
    Private Sub ImportJson(ByVal FileName As String)
        Dim strjs As String = File.ReadAllText(FileName)
        Dim Form10Bjson As Form10BB23MainJson
        ' A plain substring test on the raw text, not a JSON property lookup. "filingType"
        ' anywhere in the file, even inside a value, sends it down the wrapper path.
        If strjs.Contains("filingType") Then
            Dim Data As New BriteRex.API21.FORM10BB23MainWithMetaDataJson
            Data = JsonConvert.DeserializeObject(Of BriteRex.API21.FORM10BB23MainWithMetaDataJson)(strjs)
            ' The wrapper's data member carries the actual form. If it is Nothing, the wrapper
            ' test matched but the file was not wrapped, so the same text is tried again as a bare
            ' form object.
            Form10Bjson = Data.data
            If Form10Bjson Is Nothing Then
                Form10Bjson = JsonConvert.DeserializeObject(Of Form10BB23MainJson)(strjs)
                ' If neither shape yields an object, the sub returns before touching any control,
                ' so a null document leaves the form unchanged.
                If Form10Bjson Is Nothing Then Exit Sub
            End If
        Else
            Form10Bjson = JsonConvert.DeserializeObject(Of Form10BB23MainJson)(strjs)
            ' A bare document that deserializes to Nothing also returns with the form untouched.
            If Form10Bjson Is Nothing Then Exit Sub
        End If
        cboform10bnewIorWe.Text = Form10Bjson.form10bbnewIorWeVal
        txtform10bnewverName.Text = Form10Bjson.form10bbnewFullName
        ' IsDate guards CDate so an empty or unparseable value is skipped instead of throwing.
        ' Both use the current culture. A parseable value is rewritten as day/month/year, e.g. 15
        ' April 2023 becomes "15/04/2023".
        If IsDate(Form10Bjson.form10bbnewDate) Then txtform10bnewverDate.Text = Format(CDate(Form10Bjson.form10bbnewDate), "dd/MM/yyyy")
        cboautofilldropdown.Text = Form10Bjson.form10bbnewIorWeAutoFill
        cboautofillmyour.Text = Form10Bjson.form10bbnewMyorOurAutoFill
        cboautofillmyour1.Text = Form10Bjson.form10bbnewAutoFillA
        cboform10bnewautofillmyour1.Text = Form10Bjson.form10bbnewAutoFillB
        ' Both of these combo boxes take the same AutoFillB value.
        cboform10bnewautofillmyour2.Text = Form10Bjson.form10bbnewAutoFillB
        cboform10bnewmeus.Text = Form10Bjson.form10bbnewAutoFillC
        If Not IsNothing(Form10Bjson.form10bbnewReportActChild) Then
            ' Each item overwrites the same text box. After the loop it holds only the last item's
            ' observation, and an empty list leaves it as it was.
            For Each item In Form10Bjson.form10bbnewReportActChild
                txtform10bnewtextbook.Text = item.form10bbnewObesrvation
            Next
        End If
        ' Maps the one-letter code to the full combo entry. A code outside F, T, I, U, O, H and M,
        ' or Nothing, matches no Case, so cboname keeps its previous text.
        Select Case Form10Bjson.form10bbnewBalSheet
            Case "F" : cboname.Text = "F-fund"
            Case "T" : cboname.Text = "T-trust"
            Case "I" : cboname.Text = "I-institution"
            Case "U" : cboname.Text = "U-university"
            Case "O" : cboname.Text = "O-other educational institution"
            Case "H" : cboname.Text = "H-hospital"
            Case "M" : cboname.Text = "M-other medical institution"
        End Select
        ' These three combos reuse the AutoFillA/B/C values already placed in the combos of the
        ' earlier section.
        cboautofillmyour3.Text = Form10Bjson.form10bbnewAutoFillA
        cboautofillmyour31.Text = Form10Bjson.form10bbnewAutoFillB
        cbomeusautofill.Text = Form10Bjson.form10bbnewAutoFillC
        If IsDate(Form10Bjson.form10bbnewDatePrefill) Then txtform10bnewbalsheeDate.Text = Format(CDate(Form10Bjson.form10bbnewDatePrefill), "dd/MM/yyyy")
        If IsDate(Form10Bjson.form10bbnewDatePrefill1) Then txtform10bnewincomeDate.Text = Format(CDate(Form10Bjson.form10bbnewDatePrefill1), "dd/MM/yyyy")
        If Not IsNothing(Form10Bjson.form10bbnewReportActObservation) Then
            ' As with the earlier list, only the last element's qualification text survives in the
            ' box.
            For Each item In Form10Bjson.form10bbnewReportActObservation
                txtform10bnewtextbook1.Text = item.form10bbnewObsQualifctn
            Next
        End If
        Cboform10bnewCaName.Text = Form10Bjson.form10bbnewAccountantName
        txtform10bnewMemberShipNum.Text = Form10Bjson.form10bbnewMembNumber
        txtform10bnewFirmnum.Text = Form10Bjson.form10bbnewFirmRegNumber
        txtCAFirmAddress.Text = Form10Bjson.form10bbnewAddress
        txtform10bnewPlace.Text = Form10Bjson.form10bbnewPlace
        txtIPAdd.Text = Form10Bjson.form10bbnewIpAddress
        txtIPAdd.Text = ip_address.ToString
        If IsDate(Form10Bjson.form10bbnewInputDate) Then txtform10bnewDate.Text = Format(CDate(Form10Bjson.form10bbnewInputDate), "dd/MM/yyyy")
        txtform10bnewPan.Text = Form10Bjson.form10bbnewAuditeePan
        txtform10bnewauditeeName.Text = Form10Bjson.form10bbnewAuditeeName
        cboAYBasic.Text = Form10Bjson.form10bbnewAssessmentYear
        ' Neither period bound comes from the JSON. Strings.Left takes the first four characters
        ' of strFY and strAY, so a strFY beginning "2022" gives "01/04/2022", and a strAY
        ' beginning "2023" gives "31/03/2023".
        txtFromdate.Text = "01/04/" & Strings.Left(strFY, 4)
        txttodate.Text = "31/03/" & Strings.Left(strAY, 4)
        ' Every "/" is stripped from the address text. The call is made on the property directly,
        ' so the JSON must contain this field: if it is Nothing, Replace throws a
        ' NullReferenceException.
        txtform10bnewauditeeAddress.Text = Form10Bjson.form10bbnewAnxAddress.Replace("/", "")
        ' IIf evaluates both branches and returns Object. Anything other than exactly "Y",
        ' including "y" or Nothing, yields "No".
        cbootherAdd.Text = IIf(Form10Bjson.form10bbnewAnxRadioBtn = "Y", "Yes", "No")
        If Form10Bjson.form10bbnewAnxRadioBtn = "Y" Then
            If Not IsNothing(Form10Bjson.form10bbnewAnnexureAddress) Then
                ' The country code is turned into combo text through GetC_Code_N, and only when
                ' the code is present.
                If Not IsNothing(Form10Bjson.form10bbnewAnnexureAddress.country) Then cboBasicCountry.Text = GetC_Code_N(Form10Bjson.form10bbnewAnnexureAddress.country)
                txtaddrLine1.Text = Form10Bjson.form10bbnewAnnexureAddress.addrLine1
                txtaddrLine2.Text = Form10Bjson.form10bbnewAnnexureAddress.addrLine2
                ' Val turns the country code into a number, so a code of 91 takes the pincode path
                ' and anything else, including a missing code that Val reads as 0, takes the
                ' foreign-address path.
                If Val(Form10Bjson.form10bbnewAnnexureAddress.country) = 91 Then
                    txtpincode.Text = Form10Bjson.form10bbnewAnnexureAddress.pincode
                    ' The Leave handler is invoked by hand with Nothing for sender and arguments,
                    ' after the pincode is in the box and before the SelectedValue lines. Whatever
                    ' it does with the pincode therefore happens before post office, locality,
                    ' district and state are chosen, and moving these lines changes what those
                    ' combos hold at selection time.
                    txtpincode_Leave(Nothing, Nothing)
                    ' SelectedValue selects by the item's value member rather than its display
                    ' text, so these lines need the combos' lists to be in place when they run.
                    cbopostoffice.SelectedValue = Form10Bjson.form10bbnewAnnexureAddress.postOffice
                    cboarea.SelectedValue = Form10Bjson.form10bbnewAnnexureAddress.locality
                    cbodistrict.SelectedValue = Form10Bjson.form10bbnewAnnexureAddress.district
                    cboBasicState.SelectedValue = Form10Bjson.form10bbnewAnnexureAddress.state
                Else
                    ' Foreign addresses put the zip code into the same pincode box and use
                    ' free-text boxes instead of the lookup combos.
                    txtpincode.Text = Form10Bjson.form10bbnewAnnexureAddress.zipcode
                    txtpostOffice.Text = Form10Bjson.form10bbnewAnnexureAddress.foreignPostOffice
                    txtlocality.Text = Form10Bjson.form10bbnewAnnexureAddress.foreignLocality
                    txtdistrict.Text = Form10Bjson.form10bbnewAnnexureAddress.foreignDistrict
                    txtstate.Text = Form10Bjson.form10bbnewAnnexureAddress.foreignState
                End If
            End If
        End If
        ' Digit codes "1" to "4" become labelled entries. Any other code leaves the auditee combo
        ' unchanged.
        Select Case Form10Bjson.form10bbnewAuditeeType
            Case "1" : cboform10bnewAuditeeDropdown.Text = "1-Trust"
            Case "2" : cboform10bnewAuditeeDropdown.Text = "2-Society"
            Case "3" : cboform10bnewAuditeeDropdown.Text = "3-Company"
            Case "4" : cboform10bnewAuditeeDropdown.Text = "4-Others"
        End Select
        txtform10bnewAuditeeOthers.Text = Form10Bjson.form10bbnewIfYesSpecify
        ' The same exact-"Y" rule as other flags: every other value shows "No".
        cboform10bnewLegalRadio.Text = IIf(Form10Bjson.form10bbnewAnxRadioBtnA = "Y", "Yes", "No")
        If Not IsNothing(Form10Bjson.form10bbnewDetailsOfAuthor9a) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewDetailsOfAuthor9a
                ' The grid grows by one row whenever the row about to be written is the last
                ' existing one. Starting from RowCount 3 with four items: rows 0 and 1 fit, row 2
                ' meets 2 >= 2 so RowCount becomes 4, and row 3 meets 3 >= 3 so it becomes 5. A
                ' grid that starts with at least one row thus ends with one blank row after the
                ' data. A grid that starts at 0 rows ends with exactly as many rows as items.
                If rows >= sprManagement1_Sheet1.RowCount - 1 Then sprManagement1_Sheet1.RowCount += 1
                ' Rows are overwritten from index 0. If the grid already held more filled rows
                ' than the list has items, the extra rows keep their old contents.
                sprManagement1_Sheet1.Cells(rows, 0).Text = item.form10bbnewAuthName9a
                ' Column 1 receives the relation through Value rather than Text, unlike the
                ' neighbouring text columns.
                sprManagement1_Sheet1.Cells(rows, 1).Value = item.form10bbnewRelation9a
                sprManagement1_Sheet1.Cells(rows, 2).Text = item.form10bbnewIfOther9a
                sprManagement1_Sheet1.Cells(rows, 3).Text = item.form10bbnewPercentage9a
                sprManagement1_Sheet1.Cells(rows, 4).Value = item.form10bbnewPanorAadhar9a
                ' The identifier code is encoded for column 5 as "P" to "1" and "A" to "2". Any
                ' other value falls back to the item's alternative code field, copied as is.
                If item.form10bbnewIdCode9aY = "P" Then
                    sprManagement1_Sheet1.Cells(rows, 5).Value = "1"
                ElseIf item.form10bbnewIdCode9aY = "A" Then
                    sprManagement1_Sheet1.Cells(rows, 5).Value = "2"
                Else
                    sprManagement1_Sheet1.Cells(rows, 5).Value = item.form10bbnewIdCode9aN
                End If
                sprManagement1_Sheet1.Cells(rows, 6).Text = item.form10bbnewUIN9a
                sprManagement1_Sheet1.Cells(rows, 7).Value = item.form10bbnewAnyChange9a
                sprManagement1_Sheet1.Cells(rows, 8).Text = item.form10bbnewChangeIfY
                ' Address columns are written only when the item carries an address object.
                ' Otherwise columns 9 to 16 of that row are left untouched.
                If Not IsNothing(item.form10bbnewDetailsOfAuthAddress9a) Then
                    sprManagement1_Sheet1.Cells(rows, 9).Text = GetC_Code_N(item.form10bbnewDetailsOfAuthAddress9a.country)
                    sprManagement1_Sheet1.Cells(rows, 10).Text = item.form10bbnewDetailsOfAuthAddress9a.addrLine1
                    sprManagement1_Sheet1.Cells(rows, 11).Text = item.form10bbnewDetailsOfAuthAddress9a.addrLine2
                    sprManagement1_Sheet1.Cells(rows, 12).Value = item.form10bbnewDetailsOfAuthAddress9a.pincode
                    sprManagement1_Sheet1.Cells(rows, 13).Value = item.form10bbnewDetailsOfAuthAddress9a.postOffice
                    sprManagement1_Sheet1.Cells(rows, 14).Value = item.form10bbnewDetailsOfAuthAddress9a.locality
                    sprManagement1_Sheet1.Cells(rows, 15).Value = item.form10bbnewDetailsOfAuthAddress9a.district
                    sprManagement1_Sheet1.Cells(rows, 16).Value = item.form10bbnewDetailsOfAuthAddress9a.state
                    ' Columns 13 to 16 first receive the codes through Value, and then their Text
                    ' is set to the matching names. Both writes go to the same cells, in this
                    ' order.
                    sprManagement1_Sheet1.Cells(rows, 13).Text = item.form10bbnewDetailsOfAuthAddress9a.postOfficeName
                    sprManagement1_Sheet1.Cells(rows, 14).Text = item.form10bbnewDetailsOfAuthAddress9a.localityName
                    sprManagement1_Sheet1.Cells(rows, 15).Text = item.form10bbnewDetailsOfAuthAddress9a.districtName
                    sprManagement1_Sheet1.Cells(rows, 16).Text = item.form10bbnewDetailsOfAuthAddress9a.stateName
                    ' The country is compared to 91 directly here, not through Val as in the
                    ' annexure address. For a foreign country, column 12 and columns 13 to 16 get
                    ' the zip code and foreign text in place of what was just written.
                    If item.form10bbnewDetailsOfAuthAddress9a.country <> 91 Then
                        sprManagement1_Sheet1.Cells(rows, 12).Text = item.form10bbnewDetailsOfAuthAddress9a.zipcode
                        sprManagement1_Sheet1.Cells(rows, 13).Text = item.form10bbnewDetailsOfAuthAddress9a.foreignPostOffice
                        sprManagement1_Sheet1.Cells(rows, 14).Text = item.form10bbnewDetailsOfAuthAddress9a.foreignLocality
                        sprManagement1_Sheet1.Cells(rows, 15).Text = item.form10bbnewDetailsOfAuthAddress9a.foreignDistrict
                        sprManagement1_Sheet1.Cells(rows, 16).Text = item.form10bbnewDetailsOfAuthAddress9a.foreignState
                    End If
                End If
                rows += 1
            Next
        End If
        If Not IsNothing(Form10Bjson.form10bbnewDetailsOfAuthor9b) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewDetailsOfAuthor9b
                ' The second management grid follows the same growth rule: one extra row is added
                ' whenever the write index reaches the last existing row.
                If rows >= sprManagement2_Sheet1.RowCount - 1 Then sprManagement2_Sheet1.RowCount += 1
                sprManagement2_Sheet1.Cells(rows, 0).Text = item.form10bbnewAuthPerson9b
                sprManagement2_Sheet1.Cells(rows, 1).Value = item.form10bbnewcheckPanAadhar9b
                ' The same P/A encoding as the first grid, written to column 2 here, with the
                ' item's alternative code as the fallback.
                If item.form10bbnewIdCodeY9b = "P" Then
                    sprManagement2_Sheet1.Cells(rows, 2).Value = "1"
                ElseIf item.form10bbnewIdCodeY9b = "A" Then
                    sprManagement2_Sheet1.Cells(rows, 2).Value = "2"
                Else
                    sprManagement2_Sheet1.Cells(rows, 2).Value = item.form10bbnewIdCodeN9b
                End If
                sprManagement2_Sheet1.Cells(rows, 3).Text = item.form10bbnewChckUIN9b
                sprManagement2_Sheet1.Cells(rows, 4).Value = item.form10bbnewUserInput9b
                sprManagement2_Sheet1.Cells(rows, 5).Text = item.form10bbnewPercentge9b
                sprManagement2_Sheet1.Cells(rows, 6).Value = item.form10bbnewAnyChange9b
                sprManagement2_Sheet1.Cells(rows, 7).Text = item.form10bbnewChangeIfY9b
                ' Address cells are written only when the item has an address object. The country
                ' goes to column 8 and the lines that follow fill columns 9 onward.
                If Not IsNothing(item.form10bbnewDetailsOfAuthAddress9b) Then
                    sprManagement2_Sheet1.Cells(rows, 8).Text = GetC_Code_N(item.form10bbnewDetailsOfAuthAddress9b.country)
                    sprManagement2_Sheet1.Cells(rows, 9).Text = item.form10bbnewDetailsOfAuthAddress9b.addrLine1
                    sprManagement2_Sheet1.Cells(rows, 10).Text = item.form10bbnewDetailsOfAuthAddress9b.addrLine2
                    sprManagement2_Sheet1.Cells(rows, 11).Value = item.form10bbnewDetailsOfAuthAddress9b.pincode
                    sprManagement2_Sheet1.Cells(rows, 12).Value = item.form10bbnewDetailsOfAuthAddress9b.postOffice
                    sprManagement2_Sheet1.Cells(rows, 13).Value = item.form10bbnewDetailsOfAuthAddress9b.locality
                    sprManagement2_Sheet1.Cells(rows, 14).Value = item.form10bbnewDetailsOfAuthAddress9b.district
                    sprManagement2_Sheet1.Cells(rows, 15).Value = item.form10bbnewDetailsOfAuthAddress9b.state
                    sprManagement2_Sheet1.Cells(rows, 13).Text = item.form10bbnewDetailsOfAuthAddress9b.postOfficeName
                    sprManagement2_Sheet1.Cells(rows, 14).Text = item.form10bbnewDetailsOfAuthAddress9b.localityName
                    sprManagement2_Sheet1.Cells(rows, 15).Text = item.form10bbnewDetailsOfAuthAddress9b.districtName
                    sprManagement2_Sheet1.Cells(rows, 16).Text = item.form10bbnewDetailsOfAuthAddress9b.stateName
                    ' For a country other than 91, the zip code and foreign address text replace
                    ' the pincode and lookup values just written.
                    If item.form10bbnewDetailsOfAuthAddress9b.country <> 91 Then
                        sprManagement2_Sheet1.Cells(rows, 11).Text = item.form10bbnewDetailsOfAuthAddress9b.zipcode
                        sprManagement2_Sheet1.Cells(rows, 12).Text = item.form10bbnewDetailsOfAuthAddress9b.foreignPostOffice
                        sprManagement2_Sheet1.Cells(rows, 13).Text = item.form10bbnewDetailsOfAuthAddress9b.foreignLocality
                        sprManagement2_Sheet1.Cells(rows, 14).Text = item.form10bbnewDetailsOfAuthAddress9b.foreignDistrict
                        sprManagement2_Sheet1.Cells(rows, 15).Text = item.form10bbnewDetailsOfAuthAddress9b.foreignState
                    End If
                End If
                rows += 1
            Next
        End If
        cbocom10i.Text = IIf(Form10Bjson.form10bbnewAuditeeBtn = "Y", "Yes", "No")
        ' The test reads back the combo text just assigned rather than the JSON flag. The
        ' dependent dates and combos load only if the combo shows "Yes" after the assignment.
        If cbocom10i.Text = "Yes" Then
            If IsDate(Form10Bjson.form10bbnewAuditeeBtnIfY) Then mskDate10ii.Text = Format(CDate(Form10Bjson.form10bbnewAuditeeBtnIfY), "dd/MM/yyyy")
            cbocom10iii.Text = IIf(Form10Bjson.form10bbnewAuditeeBtnA = "Y", "Yes", "No")
            If IsDate(Form10Bjson.form10bbnewAuditeeBtnIfYA) Then mskdate10iv.Text = Format(CDate(Form10Bjson.form10bbnewAuditeeBtnIfYA), "dd/MM/yyyy")
        End If
        ' The books section follows the same pattern: the follow-up flag, the address and the
        ' dates are read only when this combo ends up showing "Yes".
        cbobook11i.Text = IIf(Form10Bjson.form10bbnewAuditeeBtnB = "Y", "Yes", "No")
        If cbobook11i.Text = "Yes" Then
            cbobook11ii.Text = IIf(Form10Bjson.form10bbnewAuditeeBtnIfYB = "Y", "Yes", "No")
            If Not IsNothing(Form10Bjson.form10bbnewCommenceActAddress11a) Then
                ' The country combo gets GetC_Code_N's text for the code, and the branch below
                ' tests that text.
                cbobookcountry.Text = GetC_Code_N(Form10Bjson.form10bbnewCommenceActAddress11a.country)
                txtbookflat.Text = Form10Bjson.form10bbnewCommenceActAddress11a.addrLine1
                txtbookroad.Text = Form10Bjson.form10bbnewCommenceActAddress11a.addrLine2
                ' Unlike the annexure address, which tests the numeric code, this branch compares
                ' the combo text with the literal "INDIA-91". It only takes the pincode path if
                ' GetC_Code_N produced exactly that text.
                If cbobookcountry.Text = "INDIA-91" Then
                    txtbookPin.Text = Form10Bjson.form10bbnewCommenceActAddress11a.pincode
                    ' As with the annexure address, the Leave handler is called with Nothing
                    ' arguments between filling the pin box and selecting the lookup combos by
                    ' value.
                    txtbookPin_Leave(Nothing, Nothing)
                    cbobookPost.SelectedValue = Form10Bjson.form10bbnewCommenceActAddress11a.postOffice
                    cbobooklocality.SelectedValue = Form10Bjson.form10bbnewCommenceActAddress11a.locality
                    cbobookdistrict.SelectedValue = Form10Bjson.form10bbnewCommenceActAddress11a.district
                    cbobookState.SelectedValue = Form10Bjson.form10bbnewCommenceActAddress11a.state
                Else
                    txtbookPin.Text = Form10Bjson.form10bbnewCommenceActAddress11a.zipcode
                    txtbookPost.Text = Form10Bjson.form10bbnewCommenceActAddress11a.foreignPostOffice
                    txtbookArea.Text = Form10Bjson.form10bbnewCommenceActAddress11a.foreignLocality
                    txtbookDistrict.Text = Form10Bjson.form10bbnewCommenceActAddress11a.foreignDistrict
                    ' The foreign state is written as free text into the state combo itself,
                    ' whereas the annexure address uses a separate text box.
                    cbobookState.Text = Form10Bjson.form10bbnewCommenceActAddress11a.foreignState
                End If
            End If
            If IsDate(Form10Bjson.form10bbnewDate11b) Then mskdatabookb.Text = Format(CDate(Form10Bjson.form10bbnewDate11b), "dd/MM/yyyy")
            cbodatebookc.Text = IIf(Form10Bjson.form10bbnewRadioBtn11c = "Y", "Yes", "No")
            If IsDate(Form10Bjson.form10bbnewDate11bc) Then mskdatebookc.Text = Format(CDate(Form10Bjson.form10bbnewDate11bc), "dd/MM/yyyy")
        End If
        cboVC12.Text = IIf(Form10Bjson.form10bbnewRadioBtn12 = "Y", "Yes", "No")
        ' Val parses a leading number and stops at the first non-numeric character, e.g.
        ' "1500.50abc" gives 1500.5 and a non-numeric string gives 0. The Double is then converted
        ' back to text for the box.
        txtVC13.Text = Val(Form10Bjson.form10bbnewSumTot)
        txtVC14.Text = Val(Form10Bjson.form10bbnewDonation)
        txtTotalVC15.Text = Val(Form10Bjson.form10bbnewTotVol)
        txtVC16.Text = Val(Form10Bjson.form10bbnewForeignCt)
        txtVC17.Text = Val(Form10Bjson.form10bbnewVolCt)
        txtVC18.Text = Val(Form10Bjson.form10bbnewAnnoDonation)
        txtVC19.Text = Val(Form10Bjson.form10bbnewApplAmount)
        txtTotalVC20.Text = Val(Form10Bjson.form10bbnewVolCtAmount)
        txtVC21.Text = Val(Form10Bjson.form10bbnewIcomeAmount)
        txtTotaVC22.Text = Val(Form10Bjson.form10bbnewTotIncomeAmt)
        txtAI23i.Text = Val(Form10Bjson.form10bbnewApplTotAmtA)
        txtAI23ii.Text = Val(Form10Bjson.form10bbnewApplPrevYearAmtA)
        txtAI23iii.Text = Val(Form10Bjson.form10bbnewApplActualAmtA)
        txtTotalAI23iv.Text = Val(Form10Bjson.form10bbnewApplTotalAmount)
        txtAI23v.Text = Val(Form10Bjson.form10bbnewApplInvAmount)
        txtAI23vi.Text = Val(Form10Bjson.form10bbnewApplRepayAmount)
        txtAD23vii.Text = Val(Form10Bjson.form10bbnewApplDisAmount)
        ' Each application-of-income list fills its own grid from row 0, growing it by the same
        ' one-spare-row rule.
        If Not IsNothing(Form10Bjson.form10bbnewApplicationOfIncomeA) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewApplicationOfIncomeA
                If rows >= sprSchTDSdisallowA_Sheet1.RowCount - 1 Then sprSchTDSdisallowA_Sheet1.RowCount += 1
                ' Only a valid date is written, reformatted to dd/MM/yyyy. An unparseable date
                ' leaves column 0 of that row as it was.
                If IsDate(item.form10bbnewAplIncPayDate) Then sprSchTDSdisallowA_Sheet1.Cells(rows, 0).Text = Format(CDate(item.form10bbnewAplIncPayDate), "dd/MM/yyyy")
                sprSchTDSdisallowA_Sheet1.Cells(rows, 1).Text = item.form10bbnewAplIncAmount
                sprSchTDSdisallowA_Sheet1.Cells(rows, 2).Text = item.form10bbnewAplIncNaturePay
                sprSchTDSdisallowA_Sheet1.Cells(rows, 3).Text = item.form10bbnewAplIncPayeeName
                sprSchTDSdisallowA_Sheet1.Cells(rows, 4).Text = item.form10bbnewAplIncPayeePan
                sprSchTDSdisallowA_Sheet1.Cells(rows, 5).Text = item.form10bbnewAplIncPayeeAadhar
                sprSchTDSdisallowA_Sheet1.Cells(rows, 6).Text = item.form10bbnewAplIncPayeeAddress
                rows += 1
            Next
        End If
        txtAD23viii.Text = Val(Form10Bjson.form10bbnewAplIncAutoAmtB)
        cbo23viiiA.Text = IIf(Form10Bjson.form10bbnewAplIncRadioBtnB = "Y", "Yes", "No")
        ' The amount is loaded only when the combo just set reads "Yes". With "No", the box keeps
        ' its previous content.
        If cbo23viiiA.Text = "Yes" Then txtAD23viiiA.Text = Val(Form10Bjson.form10bbnewAplIncAmtIfYB1)
        If Not IsNothing(Form10Bjson.form10bbnewApplicationOfIncomeB) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewApplicationOfIncomeB
                ' This grid has nine columns, two more than the other income lists: the deducted
                ' and deposited amounts go to columns 7 and 8.
                If rows >= sprSchTDSdisallowB_Sheet1.RowCount - 1 Then sprSchTDSdisallowB_Sheet1.RowCount += 1
                If IsDate(item.form10bbnewAplIncPayDateB) Then sprSchTDSdisallowB_Sheet1.Cells(rows, 0).Text = Format(CDate(item.form10bbnewAplIncPayDateB), "dd/MM/yyyy")
                sprSchTDSdisallowB_Sheet1.Cells(rows, 1).Text = item.form10bbnewAplIncAmountB
                sprSchTDSdisallowB_Sheet1.Cells(rows, 2).Text = item.form10bbnewAplIncNaturePayB
                sprSchTDSdisallowB_Sheet1.Cells(rows, 3).Text = item.form10bbnewAplIncPayeeNameB
                sprSchTDSdisallowB_Sheet1.Cells(rows, 4).Text = item.form10bbnewAplIncPayeePanB
                sprSchTDSdisallowB_Sheet1.Cells(rows, 5).Text = item.form10bbnewAplIncPayeeAadharB
                sprSchTDSdisallowB_Sheet1.Cells(rows, 6).Text = item.form10bbnewAplIncPayeeAddressB
                sprSchTDSdisallowB_Sheet1.Cells(rows, 7).Text = item.form10bbnewAplIncAmtDeductB
                sprSchTDSdisallowB_Sheet1.Cells(rows, 8).Text = item.form10bbnewAplIncAmtDepoB
                rows += 1
            Next
        End If
        cbo23viiiB.Text = IIf(Form10Bjson.form10bbnewAplIncRadioBtnC = "Y", "Yes", "No")
        ' As with cbo23viiiA, the amount box is filled only when the combo shows "Yes".
        If cbo23viiiB.Text = "Yes" Then txtAD23viiiB.Text = Val(Form10Bjson.form10bbnewAplIncIfYAmtC)
        If Not IsNothing(Form10Bjson.form10bbnewApplicationOfIncomeC) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewApplicationOfIncomeC
                ' The third list fills its own grid, with the same date handling and row growth.
                If rows >= sprSch40A3_Sheet1.RowCount - 1 Then sprSch40A3_Sheet1.RowCount += 1
                If IsDate(item.form10bbnewAplIncPayDateC) Then sprSch40A3_Sheet1.Cells(rows, 0).Text = Format(CDate(item.form10bbnewAplIncPayDateC), "dd/MM/yyyy")
                sprSch40A3_Sheet1.Cells(rows, 1).Text = item.form10bbnewAplIncAmountC
                sprSch40A3_Sheet1.Cells(rows, 2).Text = item.form10bbnewAplIncNaturePayC
                sprSch40A3_Sheet1.Cells(rows, 3).Text = item.form10bbnewAplIncPayeeNameC
                sprSch40A3_Sheet1.Cells(rows, 4).Text = item.form10bbnewAplIncPayeePanC
                sprSch40A3_Sheet1.Cells(rows, 5).Text = item.form10bbnewAplIncPayeeAadharC
                sprSch40A3_Sheet1.Cells(rows, 6).Text = item.form10bbnewAplIncPayeeAddressC
                rows += 1
            Next
        End If
        If Not IsNothing(Form10Bjson.form10bbnewApplicationOfIncomeD) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewApplicationOfIncomeD
                ' The fourth list follows the same layout. Its nature field is named without the
                ' "Pay" part of the others but lands in column 2 like them.
                If rows >= sprSch40A3A_Sheet1.RowCount - 1 Then sprSch40A3A_Sheet1.RowCount += 1
                If IsDate(item.form10bbnewAplIncPayDateD) Then sprSch40A3A_Sheet1.Cells(rows, 0).Text = Format(CDate(item.form10bbnewAplIncPayDateD), "dd/MM/yyyy")
                sprSch40A3A_Sheet1.Cells(rows, 1).Text = item.form10bbnewAplIncAmountD
                sprSch40A3A_Sheet1.Cells(rows, 2).Text = item.form10bbnewAplIncNatureD
                sprSch40A3A_Sheet1.Cells(rows, 3).Text = item.form10bbnewAplIncPayeeNameD
                sprSch40A3A_Sheet1.Cells(rows, 4).Text = item.form10bbnewAplIncPayeePanD
                sprSch40A3A_Sheet1.Cells(rows, 5).Text = item.form10bbnewAplIncPayeeAadharD
                sprSch40A3A_Sheet1.Cells(rows, 6).Text = item.form10bbnewAplIncPayeeAddressD
                rows += 1
            Next
        End If
        ' These values are assigned directly without Val, so they appear exactly as stored in the
        ' JSON and are not converted to a number first.
        txtAD23ix.Text = Form10Bjson.form10bbnewApplIncDonFundA
        txtAD23x.Text = Form10Bjson.form10bbnewApplIncDonFundB
        txtAD23xi.Text = Form10Bjson.form10bbnewApplIncDonFundC
        txtAD23xii.Text = Form10Bjson.form10bbnewApplIncDonFundD
        txtAD23xiii.Text = Form10Bjson.form10bbnewApplIncDonFundE
        txtAD23xiv.Text = Form10Bjson.form10bbnewApplIncDonFundF
        txtAD23xv.Text = Form10Bjson.form10bbnewApplIncDonFundG
        txtTotalAD23xvi.Text = Form10Bjson.form10bbnewApplIncDonFundH
        txtAD23xvii.Text = Form10Bjson.form10bbnewApplIncDonFundI
        txtAD23xviii.Text = Form10Bjson.form10bbnewApplIncDonFundJ
        txtAD23xix.Text = Form10Bjson.form10bbnewApplIncDonFundK
        txttotal24.Text = Form10Bjson.form10bbnewTaxableAmt
        txt25.Text = Form10Bjson.form10bbnewIncTaxableAmt
        txt26.Text = Form10Bjson.form10bbnewAnnAmt
        txt27A.Text = Form10Bjson.form10bbnewIncomeAccAmt
        txt27B.Text = Form10Bjson.form10bbnewDeemedIncAmt
        txt27C.Text = Form10Bjson.form10bbnewEarlierInc
        txt27D.Text = Form10Bjson.form10bbnewAplCorpus
        txt27E.Text = Form10Bjson.form10bbnewBrrFund
        txt27F.Text = Form10Bjson.form10bbnewAplAnyOthr
        txt27FSpecify.Text = Form10Bjson.form10bbnewAplIfYSpecify


        ' Each person row must carry an address object. The address fields are read without the
        ' null check used by the management grids, so a missing address throws a
        ' NullReferenceException.
        If Not IsNothing(Form10Bjson.form10bbnewPersonsreferredDetail) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewPersonsreferredDetail
                If rows >= SprSpecifyPers41_Sheet1.RowCount - 1 Then SprSpecifyPers41_Sheet1.RowCount += 1
                ' The sub-section goes in through Value. Column 12 receives the amount before the
                ' address columns 4 to 11 are filled.
                SprSpecifyPers41_Sheet1.Cells(rows, 0).Value = item.form10bbnewPrsnSubSec
                SprSpecifyPers41_Sheet1.Cells(rows, 1).Text = item.form10bbnewPrsnName
                SprSpecifyPers41_Sheet1.Cells(rows, 2).Text = item.form10bbnewPrsnPan
                SprSpecifyPers41_Sheet1.Cells(rows, 3).Text = item.form10bbnewPrsnAadhar
                SprSpecifyPers41_Sheet1.Cells(rows, 12).Text = item.form10bbnewPrsnAmtIfCode2
                SprSpecifyPers41_Sheet1.Cells(rows, 4).Text = GetC_Code_N(item.form10bbnewPersonRefAddress.country)
                SprSpecifyPers41_Sheet1.Cells(rows, 5).Text = item.form10bbnewPersonRefAddress.addrLine1
                SprSpecifyPers41_Sheet1.Cells(rows, 6).Text = item.form10bbnewPersonRefAddress.addrLine2
                ' Indian addresses get pincode and lookup codes as cell values, then names as the
                ' text of columns 8 to 11. Other countries get the zip code and foreign text only.
                If item.form10bbnewPersonRefAddress.country = 91 Then
                    SprSpecifyPers41_Sheet1.Cells(rows, 7).Value = item.form10bbnewPersonRefAddress.pincode
                    SprSpecifyPers41_Sheet1.Cells(rows, 8).Value = item.form10bbnewPersonRefAddress.postOffice
                    SprSpecifyPers41_Sheet1.Cells(rows, 9).Value = item.form10bbnewPersonRefAddress.locality
                    SprSpecifyPers41_Sheet1.Cells(rows, 10).Value = item.form10bbnewPersonRefAddress.district
                    SprSpecifyPers41_Sheet1.Cells(rows, 11).Value = item.form10bbnewPersonRefAddress.state
                    SprSpecifyPers41_Sheet1.Cells(rows, 8).Text = item.form10bbnewPersonRefAddress.postOfficeName
                    SprSpecifyPers41_Sheet1.Cells(rows, 9).Text = item.form10bbnewPersonRefAddress.localityName
                    SprSpecifyPers41_Sheet1.Cells(rows, 10).Text = item.form10bbnewPersonRefAddress.districtName
                    SprSpecifyPers41_Sheet1.Cells(rows, 11).Text = item.form10bbnewPersonRefAddress.stateName
                Else
                    SprSpecifyPers41_Sheet1.Cells(rows, 7).Text = item.form10bbnewPersonRefAddress.zipcode
                    SprSpecifyPers41_Sheet1.Cells(rows, 8).Text = item.form10bbnewPersonRefAddress.foreignPostOffice
                    SprSpecifyPers41_Sheet1.Cells(rows, 9).Text = item.form10bbnewPersonRefAddress.foreignLocality
                    SprSpecifyPers41_Sheet1.Cells(rows, 10).Text = item.form10bbnewPersonRefAddress.foreignDistrict
                    SprSpecifyPers41_Sheet1.Cells(rows, 11).Text = item.form10bbnewPersonRefAddress.foreignState
                End If
                rows = rows + 1
            Next
        End If
        cbo29a.Text = IIf(Form10Bjson.form10bbnewPrsnBtn = "Y", "Yes", "No")
        ' Unlike the 23viii amounts, each of these amounts is loaded whether or not its combo
        ' shows "Yes".
        txt29a.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfY)
        cbo29b.Text = IIf(Form10Bjson.form10bbnewPrsnBtnA = "Y", "Yes", "No")
        txt29b.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYA)
        cbo29c.Text = IIf(Form10Bjson.form10bbnewPrsnBtnB = "Y", "Yes", "No")
        txt29c.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYB)
        cbo29d.Text = IIf(Form10Bjson.form10bbnewPrsnBtnC = "Y", "Yes", "No")
        txt29d.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYC)
        cbo29e.Text = IIf(Form10Bjson.form10bbnewPrsnBtnD = "Y", "Yes", "No")
        txt29e.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYD)
        cbo29f.Text = IIf(Form10Bjson.form10bbnewPrsnBtnE = "Y", "Yes", "No")
        txt29f.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYE)
        cbo29g.Text = IIf(Form10Bjson.form10bbnewPrsnBtnF = "Y", "Yes", "No")
        txt29g.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYF)
        cbo29h.Text = IIf(Form10Bjson.form10bbnewPrsnBtnG = "Y", "Yes", "No")
        txt29h.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYG)
        cbo30.Text = IIf(Form10Bjson.form10bbnewPrsnBtnH = "Y", "Yes", "No")
        txt30.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYH)
        cbo30a.Text = IIf(Form10Bjson.form10bbnewPrsnBtnI = "Y", "Yes", "No")
        txt30a.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYI)
        cbo30b.Text = IIf(Form10Bjson.form10bbnewPrsnBtnJ = "Y", "Yes", "No")
        txt30b.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYJ)
        cbo30c.Text = IIf(Form10Bjson.form10bbnewPrsnBtnK = "Y", "Yes", "No")
        txt30c.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYK)
        cbo30d.Text = IIf(Form10Bjson.form10bbnewPrsnBtnL = "Y", "Yes", "No")
        txt30d.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYL)
        cbo30e.Text = IIf(Form10Bjson.form10bbnewPrsnBtnM = "Y", "Yes", "No")
        txt30e.Text = Val(Form10Bjson.form10bbnewPrsnBtnIfYM)
        ' cbo30f gets only its flag. No amount box is filled alongside it.
        cbo30f.Text = IIf(Form10Bjson.form10bbnewPrsnBtnN = "Y", "Yes", "No")
        cbo31.Text = IIf(Form10Bjson.form10bbnewDepprBtnA = "Y", "Yes", "No")
        ' The amount goes through Val, so a non-numeric or empty amount shows as 0.
        txt31.Text = Val(Form10Bjson.form10bbnewDepprBtnAmtinRs)
        cbo32.Text = IIf(Form10Bjson.form10bbnewDepprBtnB = "Y", "Yes", "No")
        If Not IsNothing(Form10Bjson.form10bbnewDepreciationclaimDetail) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewDepreciationclaimDetail
                ' The depreciation claim list fills its own grid from row 0 with the usual
                ' spare-row growth.
                If rows >= sprSchTDSTCS_Sheet1.RowCount - 1 Then sprSchTDSTCS_Sheet1.RowCount += 1
                sprSchTDSTCS_Sheet1.Cells(rows, 0).Text = item.form10bbnewDpprTan
                ' The section detail and amount columns are set through Value, while the first and
                ' third columns are set as text.
                sprSchTDSTCS_Sheet1.Cells(rows, 1).Value = item.form10bbnewDpprSecDtl
                sprSchTDSTCS_Sheet1.Cells(rows, 2).Text = item.form10bbnewDpprSecDtlOther
                sprSchTDSTCS_Sheet1.Cells(rows, 3).Value = item.form10bbnewDpprAmountA
                sprSchTDSTCS_Sheet1.Cells(rows, 4).Value = item.form10bbnewDpprAmountB
                sprSchTDSTCS_Sheet1.Cells(rows, 5).Value = item.form10bbnewDpprAmountC
                sprSchTDSTCS_Sheet1.Cells(rows, 6).Value = item.form10bbnewDpprAmountD
                sprSchTDSTCS_Sheet1.Cells(rows, 7).Value = item.form10bbnewDpprAmountE
                sprSchTDSTCS_Sheet1.Cells(rows, 8).Value = item.form10bbnewDpprAmountF
                sprSchTDSTCS_Sheet1.Cells(rows, 9).Value = item.form10bbnewDpprAmountG
                rows += 1
            Next
        End If
        If Not IsNothing(Form10Bjson.form10bbnewDepreciationclaimDetailA) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewDepreciationclaimDetailA
                ' Column 2 is set through Value even though it holds the "other" text, and column
                ' 5 takes the flag exactly as stored, not mapped to "Yes"/"No".
                If rows >= sprStateTDSTCS_Sheet1.RowCount - 1 Then sprStateTDSTCS_Sheet1.RowCount += 1
                sprStateTDSTCS_Sheet1.Cells(rows, 0).Text = item.form10bbnewDpprAtan
                sprStateTDSTCS_Sheet1.Cells(rows, 1).Value = item.form10bbnewDpprForms
                sprStateTDSTCS_Sheet1.Cells(rows, 2).Value = item.form10bbnewDpprFormsOther
                ' Each of the two dates is written only if it parses, reformatted to dd/MM/yyyy.
                ' Otherwise that cell keeps its old text.
                If IsDate(item.form10bbnewDpprDateA) Then sprStateTDSTCS_Sheet1.Cells(rows, 3).Text = Format(CDate(item.form10bbnewDpprDateA), "dd/MM/yyyy")
                If IsDate(item.form10bbnewDpprDateB) Then sprStateTDSTCS_Sheet1.Cells(rows, 4).Text = Format(CDate(item.form10bbnewDpprDateB), "dd/MM/yyyy")
                sprStateTDSTCS_Sheet1.Cells(rows, 5).Text = item.form10bbnewDpprRadioBtn
                rows += 1
            Next
        End If
        cbo32C.Text = IIf(Form10Bjson.form10bbnewDepprBtnRadio = "Y", "Yes", "No")
        ' The interest list is the last grid filled. An absent list leaves this grid exactly as it
        ' was.
        If Not IsNothing(Form10Bjson.form10bbnewDepreciationclaimDetailB) Then
            Dim rows As Integer
            rows = 0
            For Each item In Form10Bjson.form10bbnewDepreciationclaimDetailB
                If rows >= sprSchInterestTDSTCS_Sheet1.RowCount - 1 Then sprSchInterestTDSTCS_Sheet1.RowCount += 1
                sprSchInterestTDSTCS_Sheet1.Cells(rows, 0).Text = item.form10bbnewDpprBtan1
                sprSchInterestTDSTCS_Sheet1.Cells(rows, 1).Text = item.form10bbnewDpprAmountInterest
                sprSchInterestTDSTCS_Sheet1.Cells(rows, 2).Text = item.form10bbnewDpprAmountPaid
                ' The payment date follows the same IsDate guard and dd/MM/yyyy format as the
                ' other grid dates.
                If IsDate(item.form10bbnewDpprAmtDate) Then sprSchInterestTDSTCS_Sheet1.Cells(rows, 3).Text = Format(CDate(item.form10bbnewDpprAmtDate), "dd/MM/yyyy")
                rows += 1
            Next
        End If
    End Sub
#End Region

End Class
