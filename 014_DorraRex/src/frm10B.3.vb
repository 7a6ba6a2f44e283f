' Builds one JSON document from this form's text boxes, combo boxes and grids, then writes it to
' the path it is given. GeneratejsonFile fills a Form10BMainJson object one field at a time: fixed
' creation info first, then header values, then each grid turned into a list of row objects, with
' yes/no combo boxes deciding whether those lists are built at all. The object is serialized by
' Newtonsoft.Json with a DoubleFormatConverter and written with File.WriteAllText. After that, the
' form-level flag blnSave picks what happens next. Either the file is stored through
' clsSaveXMLtoDB when blnSaveinDB is also set, or a message is shown and ValidateFile decides
' between moving to TabPage5 and handing the file to JsonValidationSW.
Imports System.IO
Imports BriteRex.API21
Imports Newtonsoft.Json
Imports System.Linq
Partial Public Class frm10B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the controls in a fixed order into a new Form10BMainJson, writes it to strFileName,
    ''' and then saves it to the database or validates it depending on blnSave. Fields whose
    ''' controls are blank are mostly left unassigned rather than set to empty values.
    ''' </summary>
    Private Sub GeneratejsonFile(strFileName As String)
        Dim objJson As New Form10BMainJson
        objJson.CreationInfo = New Form10BMainJson.CreationinfoJson
        ' Creation info is constant except for the date, which is today's date formatted as a
        ' four-digit year, month and day.
        objJson.CreationInfo.SWVersionNo = "1.0"
        objJson.CreationInfo.SWCreatedBy = "SWXXXXXXXX"
        objJson.CreationInfo.JSONCreatedBy = "SWXXXXXXXX"
        objJson.CreationInfo.JSONCreationDate = Format(Date.Now, "yyyy-MM-dd")
        objJson.CreationInfo.IntermediaryCity = "Delhi"
        objJson.Form_Details = New Form10BMainJson.Form_DetailsJson
        objJson.Form_Details.schemaVersion = "Ver1.0"
        objJson.Form_Details.formVersion = "Ver1.0"
        objJson.verSalut1 = cboI.Text
        objJson.trustName = txtName.Text
        objJson.trustPan = txtPAN.Text
        If cboYearEndedAY.Text <> "" Then
            ' Keeps only the first four characters of the selected text, so any non-empty entry
            ' must be at least four characters long or Substring throws.
            objJson.plaDt = cboYearEndedAY.Text.Substring(0, 4).ToString()
        Else
            objJson.plaDt = ""
        End If
        objJson.verSalut2 = cboverSalut2.Text
        ' Only the first character is kept and uppercased, so "yes" becomes "Y" and "no" becomes
        ' "N". An empty combo box leaves the flag unassigned.
        If cbotrustInst9Flag.Text <> "" Then objJson.trustInst9Flag = UCase(cbotrustInst9Flag.Text.Substring(0, 1))
        objJson.verSalut3 = cboverSalut3.Text
        objJson.comments = txtComments.Text
        If cbotrustInst10Flag.Text <> "" Then objJson.trustInst10Flag = UCase(cbotrustInst10Flag.Text.Substring(0, 1))
        objJson.accPlace = Trim(txtPlace.Text)
        ' accDt is assigned only when txtdate parses as a date; otherwise it keeps the object's
        ' default.
        If IsDate(txtdate.Text) Then objJson.accDt = Format(Date.Now, "yyyy-MM-dd")

        ' CDate parses whatever format the box accepts, and the value is rewritten as yyyy-MM-dd
        ' so the output format does not depend on the input.
        If IsDate(auditDt.Text) Then objJson.auditDt = Format(CDate(auditDt.Text), "yyyy-MM-dd")
        ' Val reads the leading numeric part and stops at the first character it cannot use. So
        ' "12.5 units" gives 12.5, while empty or non-numeric text gives 0 instead of raising an
        ' error.
        objJson.prevYrAmt = Val(txtAnn1.Text)
        If cbotrustInst1Flag.Text <> "" Then objJson.trustInst1Flag = UCase(cbotrustInst1Flag.Text.Substring(0, 1))
        ' Unlike the trust flags, these first letters are not uppercased, so the combo items must
        ' already carry the expected case.
        If cboAnn2.Text <> "" Then objJson.expSecFlag = cboAnn2.Text.Substring(0, 1)
        objJson.prevDeemRegAmt = Val(txtAnn2b.Text)
        ' Keeps the code in front of the first hyphen, so "12 - text" gives "12". Text without a
        ' hyphen leaves charityType unassigned.
        If cboAnn3a.Text.Contains("-") Then objJson.charityType = Trim(cboAnn3a.Text.Split("-")(0))
        If cboAnn3c.Text.Contains("-") Then objJson.charitypartType = Trim(cboAnn3c.Text.Split("-")(0))
        objJson.setRegAmt = Val(txtAnn3.Text)
        If cboAnn4.Text <> "" Then objJson.eligExmptIncmFlag = cboAnn4.Text.Substring(0, 1)
        ' Firm name and address are written only on the save path.
        If blnSave Then
            objJson.FirmName = txtFirmName.Text
            objJson.CAAddress = txtCAaddr.Text
        End If
        ' The list is created only when the grid has data. Rows 0 to NonEmptyRowCount-1 are read
        ' in order, so the entries are expected to start at row 0 with no blank rows between them.
        If sprPoint4_Sheet1.NonEmptyRowCount > 0 Then


            objJson.form10bApplnIncmEligexmptincmDetails = New List(Of Form10BMainJson.form10bApplnIncmEligexmptincmDetailsJson)
            ' The Int16 counter limits each grid to 32767 rows.
            Dim iRow As Int16
            For iRow = 0 To sprPoint4_Sheet1.NonEmptyRowCount - 1
                Dim objForm10bApplnIncmEligexmptincmDetails As New Form10BMainJson.form10bApplnIncmEligexmptincmDetailsJson
                objForm10bApplnIncmEligexmptincmDetails.incomeDetails = Trim(sprPoint4_Sheet1.Cells(iRow, 0).Text)
                ' Column 0 holds the description and column 1 the amount; Val turns an empty cell
                ' into 0.
                objForm10bApplnIncmEligexmptincmDetails.incomeAmount = Val(sprPoint4_Sheet1.Cells(iRow, 1).Value)
                objJson.form10bApplnIncmEligexmptincmDetails.Add(objForm10bApplnIncmEligexmptincmDetails)
            Next
        End If
        ' An empty box becomes the string "0"; any other text is passed through as typed, without
        ' Val.
        objJson.addnSetAmt = IIf(txtAnn5.Text = "", "0", txtAnn5.Text)
        ' Index 1 maps to "Y", 2 to "N" and 3 to "X"; index 0 or no selection leaves the flag
        ' unassigned. The explanatory text is sent only with "Y".
        If cboAnn6.SelectedIndex = 1 Then
            objJson.depSecFlag = "Y"
            objJson.depSecTxt = Trim(txtAnn6.Text)
        ElseIf cboAnn6.SelectedIndex = 2 Then
            objJson.depSecFlag = "N"
        ElseIf cboAnn6.SelectedIndex = 3 Then
            objJson.depSecFlag = "X"
        End If
        If cboAnn7.SelectedIndex = 1 Then
            objJson.deemIncmFlag = "Y"
            objJson.deemIncmAmt = Val(deemIncmAmt.Text)
            objJson.deemIncmTxt = Trim(txtAnn7.Text)
        ElseIf cboAnn7.SelectedIndex = 2 Then   'No
            objJson.deemIncmFlag = "N"
        ElseIf cboAnn7.SelectedIndex = 3 Then
            objJson.deemIncmFlag = "X"
        End If
        ' In 8a, 8b and 8c any index other than 1, including no selection, gives "N". There is no
        ' "X" case here, unlike items 6 and 7.
        If cboAnn8a.SelectedIndex = 1 Then      'Yes
            objJson.nonCharRegFlag = "Y"
            objJson.nonCharRegAmt = Val(nonCharRegAmt.Text)
            objJson.nonCharRegTxt = Trim(txtAnn8a.Text)
        Else   'No
            objJson.nonCharRegFlag = "N"
        End If
        If cboAnn8b.SelectedIndex = 1 Then      'Yes
            objJson.invstDepFlag = "Y"
            objJson.invstDepAmt = Val(invstDepAmt.Text)
            objJson.invstDepTxt = Trim(txtAnn8b.Text)
        Else   'No
            objJson.invstDepFlag = "N"
        End If
        If cboAnn8c.SelectedIndex = 1 Then      'Yes
            objJson.nonUtlFlag = "Y"
            objJson.nonUtlAmt = Val(nonUtlAmt.Text)
            objJson.nonUtlTxt = Trim(txtAnn8c.Text)
        Else   'No
            objJson.nonUtlFlag = "N"
        End If
        If cbotrustInst2Flag.Text <> "" Then objJson.trustInst2Flag = UCase(cbotrustInst2Flag.Text.Substring(0, 1))
        ' A "Y" answer always creates the list, even when the grid is empty; any other answer
        ' writes "N" and no list.
        If cboPart21.SelectedIndex = 1 Then
            objJson.prevLentFlag = "Y"
            objJson.form10bApplnIncmPrevlentDetails = New List(Of Form10BMainJson.form10bApplnIncmPrevlentDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart21_Sheet1.NonEmptyRowCount - 1
                Dim objForm10bApplnIncmPrevlentDetails As New Form10BMainJson.form10bApplnIncmPrevlentDetailsJson
                ' Grid columns in order: amount, rate, nature of security, remarks.
                objForm10bApplnIncmPrevlentDetails.incomeAmount = Val(sprPart21_Sheet1.Cells(iRow, 0).Value)
                objForm10bApplnIncmPrevlentDetails.interestRate = Val(sprPart21_Sheet1.Cells(iRow, 1).Value)
                objForm10bApplnIncmPrevlentDetails.natureOfSecurity = Trim(sprPart21_Sheet1.Cells(iRow, 2).Text)
                ' Remarks are copied without Trim, unlike the other text columns.
                objForm10bApplnIncmPrevlentDetails.remarks = sprPart21_Sheet1.Cells(iRow, 3).Text
                objJson.form10bApplnIncmPrevlentDetails.Add(objForm10bApplnIncmPrevlentDetails)

            Next
        Else
            objJson.prevLentFlag = "N"
        End If
        ' The same Yes/No pattern repeats for each following part: a trust flag from a combo box's
        ' first letter, then a list built from its grid only when the answer index is 1.
        If cbotrustInst3Flag.Text <> "" Then objJson.trustInst3Flag = UCase(cbotrustInst3Flag.Text.Substring(0, 1))
        If cboPart22.SelectedIndex = 1 Then
            objJson.compChgFlag = "Y"
            objJson.form10bApplnIncmCompchgDetails = New List(Of Form10BMainJson.form10bApplnIncmCompchgDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart22_Sheet1.NonEmptyRowCount - 1
                Dim objform10bApplnIncmCompchgDetails As New Form10BMainJson.form10bApplnIncmCompchgDetailsJson
                ' Column 0 is the description and column 1 the amount; the amount is read from the
                ' cell's display text rather than its Value.
                objform10bApplnIncmCompchgDetails.incomeDetails = Trim(sprPart22_Sheet1.Cells(iRow, 0).Text)
                objform10bApplnIncmCompchgDetails.incomeAmount = Val(sprPart22_Sheet1.Cells(iRow, 1).Text)
                objJson.form10bApplnIncmCompchgDetails.Add(objform10bApplnIncmCompchgDetails)

            Next
        Else
            objJson.compChgFlag = "N"
        End If

        ' Payment details follow the compensation pattern, with no trust flag assigned in front of
        ' them.
        If cboPart23.SelectedIndex = 1 Then
            objJson.pymtFlag = "Y"
            objJson.form10bApplnIncmPymtDetails = New List(Of Form10BMainJson.form10bApplnIncmPymtDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart23_Sheet1.NonEmptyRowCount - 1
                Dim objForm10bApplnIncmPymtDetails As New Form10BMainJson.form10bApplnIncmPymtDetailsJson
                objForm10bApplnIncmPymtDetails.incomeDetails = Trim(sprPart23_Sheet1.Cells(iRow, 0).Text)
                objForm10bApplnIncmPymtDetails.incomeAmount = Val(sprPart23_Sheet1.Cells(iRow, 1).Text)
                objJson.form10bApplnIncmPymtDetails.Add(objForm10bApplnIncmPymtDetails)
            Next
        Else
            objJson.pymtFlag = "N"
        End If
        If cbotrustInst4Flag.Text <> "" Then objJson.trustInst4Flag = UCase(cbotrustInst4Flag.Text.Substring(0, 1))
        If cboPart24.SelectedIndex = 1 Then
            objJson.remCompFlag = "Y"
            objJson.form10bApplnIncmRemcompDetails = New List(Of Form10BMainJson.form10bApplnIncmRemcompDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart24_Sheet1.NonEmptyRowCount - 1
                Dim objForm10bApplnIncmRemcompDetails As New Form10BMainJson.form10bApplnIncmRemcompDetailsJson
                ' Rows here are person name, amount and remarks, in columns 0 to 2.
                objForm10bApplnIncmRemcompDetails.perName = Trim(sprPart24_Sheet1.Cells(iRow, 0).Text)
                objForm10bApplnIncmRemcompDetails.incomeAmount = Val(sprPart24_Sheet1.Cells(iRow, 1).Text)
                objForm10bApplnIncmRemcompDetails.remarks = Trim(sprPart24_Sheet1.Cells(iRow, 2).Text)
                objJson.form10bApplnIncmRemcompDetails.Add(objForm10bApplnIncmRemcompDetails)
            Next
        Else
            objJson.remCompFlag = "N"
        End If
        If cbotrustInst5Flag.Text <> "" Then objJson.trustInst5Flag = UCase(cbotrustInst5Flag.Text.Substring(0, 1))
        If cboPart25.SelectedIndex = 1 Then
            objJson.conPaidFlag = "Y"
            objJson.form10bApplnIncmConpaidDetails = New List(Of Form10BMainJson.form10bApplnIncmConpaidDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart25_Sheet1.NonEmptyRowCount - 1
                Dim objForm10bApplnIncmConpaidDetails As New Form10BMainJson.form10bApplnIncmConpaidDetailsJson
                ' Same three-column layout as the previous grid: name, amount, remarks.
                objForm10bApplnIncmConpaidDetails.perName = Trim(sprPart25_Sheet1.Cells(iRow, 0).Text)
                objForm10bApplnIncmConpaidDetails.incomeAmount = Val(sprPart25_Sheet1.Cells(iRow, 1).Text)
                objForm10bApplnIncmConpaidDetails.remarks = Trim(sprPart25_Sheet1.Cells(iRow, 2).Text)
                objJson.form10bApplnIncmConpaidDetails.Add(objForm10bApplnIncmConpaidDetails)
            Next
        Else
            objJson.conPaidFlag = "N"
        End If
        If cbotrustInst6Flag.Text <> "" Then objJson.trustInst6Flag = UCase(cbotrustInst6Flag.Text.Substring(0, 1))
        If cboPart26.SelectedIndex = 1 Then     'YES
            objJson.conRecvFlag = "Y"
            objJson.form10bApplnIncmConrecvDetails = New List(Of Form10BMainJson.form10bApplnIncmConrecvDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart26_Sheet1.NonEmptyRowCount - 1
                Dim objForm10bApplnIncmConrecvDetails As New Form10BMainJson.form10bApplnIncmConrecvDetailsJson
                ' Name, amount and remarks again, read from columns 0 to 2.
                objForm10bApplnIncmConrecvDetails.perName = Trim(sprPart26_Sheet1.Cells(iRow, 0).Text)
                objForm10bApplnIncmConrecvDetails.incomeAmount = Val(sprPart26_Sheet1.Cells(iRow, 1).Text)
                objForm10bApplnIncmConrecvDetails.remarks = Trim(sprPart26_Sheet1.Cells(iRow, 2).Text)
                objJson.form10bApplnIncmConrecvDetails.Add(objForm10bApplnIncmConrecvDetails)
            Next
        Else
            objJson.conRecvFlag = "N"
        End If
        If cbotrustInst7Flag.Text <> "" Then objJson.trustInst7Flag = UCase(cbotrustInst7Flag.Text.Substring(0, 1))
        If cboPart27.SelectedIndex = 1 Then     'YES
            objJson.divFlag = "Y"
            objJson.form10bApplnIncmDivDetails = New List(Of Form10BMainJson.form10bApplnIncmDivDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart27_Sheet1.NonEmptyRowCount - 1
                Dim objForm10bApplnIncmDivDetails As New Form10BMainJson.form10bApplnIncmDivDetailsJson
                ' Columns 0 to 2 give name, amount and remarks.
                objForm10bApplnIncmDivDetails.perName = Trim(sprPart27_Sheet1.Cells(iRow, 0).Text)
                objForm10bApplnIncmDivDetails.incomeAmount = Val(sprPart27_Sheet1.Cells(iRow, 1).Text)
                objForm10bApplnIncmDivDetails.remarks = Trim(sprPart27_Sheet1.Cells(iRow, 2).Text)
                objJson.form10bApplnIncmDivDetails.Add(objForm10bApplnIncmDivDetails)
            Next
        Else
            objJson.divFlag = "N"
        End If
        If cbotrustInst8Flag.Text <> "" Then objJson.trustInst8Flag = UCase(cbotrustInst8Flag.Text.Substring(0, 1))
        If cboPart28.SelectedIndex = 1 Then 'Yes
            objJson.incmPropAppFlag = "Y"
            objJson.form10bApplnIncmIncmpropappDetails = New List(Of Form10BMainJson.form10bApplnIncmIncmpropappDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart28_Sheet1.NonEmptyRowCount - 1
                Dim objform10bApplnIncmIncmpropappDetails As New Form10BMainJson.form10bApplnIncmIncmpropappDetailsJson
                ' In this grid column 2 holds the details text, not remarks.
                objform10bApplnIncmIncmpropappDetails.perName = Trim(sprPart28_Sheet1.Cells(iRow, 0).Text)
                objform10bApplnIncmIncmpropappDetails.incomeAmount = Val(sprPart28_Sheet1.Cells(iRow, 1).Text)
                objform10bApplnIncmIncmpropappDetails.incomeDetails = Trim(sprPart28_Sheet1.Cells(iRow, 2).Text)
                objJson.form10bApplnIncmIncmpropappDetails.Add(objform10bApplnIncmIncmpropappDetails)
            Next
        Else
            objJson.incmPropAppFlag = "N"
        End If
        ' The investment grid uses columns 0 to 17, and each non-empty row becomes one investment
        ' entry.
        If sprPart3_Sheet1.NonEmptyRowCount > 0 Then
            objJson.form10bInvestmentDetails = New List(Of Form10BMainJson.form10bInvestmentDetailsJson)
            Dim iRow As Int16
            For iRow = 0 To sprPart3_Sheet1.NonEmptyRowCount - 1
                Dim objForm10bInvestmentDetails As New Form10BMainJson.form10bInvestmentDetailsJson
                objForm10bInvestmentDetails.concernName = Trim(sprPart3_Sheet1.Cells(iRow, 0).Text)
                ' The cell Value is assigned directly, with no Val or Trim, so its type comes
                ' straight from the grid.
                objForm10bInvestmentDetails.concernCompFlag = sprPart3_Sheet1.Cells(iRow, 1).Value
                ' Each investment holds exactly one company share entry, built from columns 2
                ' (count) and 3 (class).
                objForm10bInvestmentDetails.form10bInvestmentCompanyDetails = New List(Of Form10BMainJson.form10bInvestmentDetailsJson.form10bInvestmentCompanyDetailsJson)
                Dim objform10bInvestmentCompanyDetails As New Form10BMainJson.form10bInvestmentDetailsJson.form10bInvestmentCompanyDetailsJson
                objform10bInvestmentCompanyDetails.sharesNum = Val(sprPart3_Sheet1.Cells(iRow, 2).Value)
                objform10bInvestmentCompanyDetails.sharesClass = sprPart3_Sheet1.Cells(iRow, 3).Value
                objForm10bInvestmentDetails.form10bInvestmentCompanyDetails.Add(objform10bInvestmentCompanyDetails)
                objForm10bInvestmentDetails.totalEquityShares = Val(sprPart3_Sheet1.Cells(iRow, 4).Value)
                objForm10bInvestmentDetails.totalPreferentialShares = Val(sprPart3_Sheet1.Cells(iRow, 5).Value)
                objForm10bInvestmentDetails.totalSweatEquityShares = Val(sprPart3_Sheet1.Cells(iRow, 6).Value)
                objForm10bInvestmentDetails.invstAmount = Val(sprPart3_Sheet1.Cells(iRow, 7).Value)
                objForm10bInvestmentDetails.incomeInvstAmount = Val(sprPart3_Sheet1.Cells(iRow, 8).Value)
                objForm10bInvestmentDetails.prevExcFlag = sprPart3_Sheet1.Cells(iRow, 9).Value
                objForm10bInvestmentDetails.form10bInvesteeAddressComponent = New Form10BMainJson.form10bInvestmentDetailsJson.form10bInvesteeAddressComponentJson
                ' The country text in column 10 is converted through GetCountry_Code, while the
                ' raw text is still used below to pick the address layout.
                objForm10bInvestmentDetails.form10bInvesteeAddressComponent.country = GetCountry_Code(sprPart3_Sheet1.Cells(iRow, 10).Text)
                objForm10bInvestmentDetails.form10bInvesteeAddressComponent.addrLine1 = sprPart3_Sheet1.Cells(iRow, 11).Text
                objForm10bInvestmentDetails.form10bInvesteeAddressComponent.addrLine2 = sprPart3_Sheet1.Cells(iRow, 12).Text
                ' The check is case-insensitive and uses Contains, so any country text that
                ' includes INDIA takes the domestic address branch.
                If UCase(sprPart3_Sheet1.Cells(iRow, 10).Text).Contains("INDIA") Then
                    ' The pincode is written only when column 13 is numeric; otherwise it stays
                    ' unassigned.
                    If IsNumeric(sprPart3_Sheet1.Cells(iRow, 13).Text) Then objForm10bInvestmentDetails.form10bInvesteeAddressComponent.pincode = sprPart3_Sheet1.Cells(iRow, 13).Text
                    ' When the cell holds "A | B", the part after the first pipe is used, giving
                    ' "B". Numeric text without a pipe is used whole, and other text leaves the
                    ' field unassigned.
                    If sprPart3_Sheet1.Cells(iRow, 14).Text.Contains("|") Then
                        objForm10bInvestmentDetails.form10bInvesteeAddressComponent.postOffice = Trim(sprPart3_Sheet1.Cells(iRow, 14).Text.Split("|")(1))
                    ElseIf IsNumeric(sprPart3_Sheet1.Cells(iRow, 14).Text) Then
                        objForm10bInvestmentDetails.form10bInvesteeAddressComponent.postOffice = Trim(sprPart3_Sheet1.Cells(iRow, 14).Text)
                    End If
                    If sprPart3_Sheet1.Cells(iRow, 15).Text.Contains("|") Then
                        objForm10bInvestmentDetails.form10bInvesteeAddressComponent.locality = Trim(sprPart3_Sheet1.Cells(iRow, 15).Text.Split("|")(1))
                    ElseIf IsNumeric(sprPart3_Sheet1.Cells(iRow, 15).Text) Then
                        objForm10bInvestmentDetails.form10bInvesteeAddressComponent.locality = Trim(sprPart3_Sheet1.Cells(iRow, 15).Text)
                    End If
                    If sprPart3_Sheet1.Cells(iRow, 16).Text.Contains("|") Then
                        objForm10bInvestmentDetails.form10bInvesteeAddressComponent.district = Trim(sprPart3_Sheet1.Cells(iRow, 16).Text.Split("|")(1))
                    ElseIf IsNumeric(sprPart3_Sheet1.Cells(iRow, 16).Text) Then
                        objForm10bInvestmentDetails.form10bInvesteeAddressComponent.district = Trim(sprPart3_Sheet1.Cells(iRow, 16).Text)
                    End If
                    ' The state name in column 17 is converted through EncodeState.
                    objForm10bInvestmentDetails.form10bInvesteeAddressComponent.state = EncodeState(sprPart3_Sheet1.Cells(iRow, 17).Text)
                Else
                    ' For other countries, columns 13 to 17 are copied as raw text without
                    ' trimming or numeric checks.
                    objForm10bInvestmentDetails.form10bInvesteeAddressComponent.zipcode = sprPart3_Sheet1.Cells(iRow, 13).Text
                    objForm10bInvestmentDetails.form10bInvesteeAddressComponent.foreignPostOffice = sprPart3_Sheet1.Cells(iRow, 14).Text
                    objForm10bInvestmentDetails.form10bInvesteeAddressComponent.foreignDistrict = sprPart3_Sheet1.Cells(iRow, 15).Text
                    objForm10bInvestmentDetails.form10bInvesteeAddressComponent.foreignLocality = sprPart3_Sheet1.Cells(iRow, 16).Text
                    objForm10bInvestmentDetails.form10bInvesteeAddressComponent.foreignState = sprPart3_Sheet1.Cells(iRow, 17).Text
                End If


                objJson.form10bInvestmentDetails.Add(objForm10bInvestmentDetails)
            Next
        End If


        ' Totals come from their own text boxes and are not summed from the investment grid, so
        ' the two can differ.
        objJson.totInvstAmt = Val(txtNominalInvest.Text)
        objJson.totIncmInvstAmt = Val(txtIncomeInv.Text)
        objJson.verName = CboCAName.Text
        objJson.verRegNum = txtmembership.Text
        objJson.verFirmRegNum = txtFirmRegNo.Text
        ' The document ID is included only on the save path, like the firm details above.
        If blnSave Then objJson.verUnqDocId = txtUdin3CB.Text
        objJson.verPlace = txtPlace.Text
        ' There is no IsDate guard here, so text in txtdate that is not a valid date makes CDate
        ' throw before anything is written.
        objJson.verDt = Format(CDate(txtdate.Text), "yyyy-MM-dd")




        Dim dbl As New DoubleFormatConverter
        ' The custom converter controls how Double values are written. All other members use
        ' Newtonsoft's default settings.
        Dim json As String = JsonConvert.SerializeObject(objJson, New JsonConverter() {dbl})
        ' WriteAllText creates the file or overwrites an existing one at strFileName.
        System.IO.File.WriteAllText(strFileName, json)
        ' The save path shows no message and runs no validation; it only stores the file when
        ' blnSaveinDB is set.
        If blnSave Then
            If blnSaveinDB = True Then
                Dim objclssavetoDB As New clsSaveXMLtoDB
                ' The file is stored under the key "Form10B" using its path on disk, so this must
                ' run after WriteAllText.
                objclssavetoDB.savefilestoDB("Form10B", strFileName)
            End If
        Else
            MsgBox("Json File Generated Successfully")
            ' On the generate path, ValidateFile's result decides between moving to the next tab
            ' and listing errors.
            If ValidateFile() = True Then
                TabControl1.SelectedTab = TabPage5
            Else
                ' Setting RowCount to 0 clears earlier errors, then 50 blank rows are restored for
                ' the new results.
                sprError_Sheet1.RowCount = 0
                sprError_Sheet1.RowCount = 50
                Dim clsSw As New JsonValidationSW
                ' The form code "10B" and the path of the file just written are passed so the
                ' validator checks the same output.
                clsSw.ITRSelection("10B", strFileName)
            End If
        End If
    End Sub
End Class
