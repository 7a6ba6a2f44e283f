' Fills the header and general-information parts of a Statement of Income Word document from
' assessee data, option settings and form state. It first builds title rows into SOITitle from the
' assessment year, assessee status and tax-regime flags. It then writes assessee details into
' named template bookmarks through the shared BookmarksNavigator. It fills or removes the
' BankDetails table and keeps STTableCollection matching the document's tables. Finally, dtOption
' keys decide whether return-filing details, contact numbers, version footer, file number, header
' and footer text are written.
Imports Syncfusion.DocIO.DLS
Imports System.Globalization

Partial Public Class clsSTIncWord
    ''' <summary>
    ''' ByRef STTableCollection holds table names in document order, so
    ''' STTableCollection.IndexOf(name) gives the position in Sections(0).Tables. Callers see any
    ''' entry removed here.
    ''' </summary>
    Private Shared Sub GeneralInfo(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))

        ' strTitle gathers suffixes in order: audit status, then the regime clause, then the
        ' 139(8A) tag. Later it is reset and reused for the date-of-birth text.
        Dim strTitle As String = "Statement of Income"
        Dim dateReturn As Date
        Dim dateDue As Date
        ' A non-empty STTitle option adds its own title row ahead of the computed one. This
        ' happens for every assessment year, not only 2021-22 onward.
        If dtOption.Select("KeyName = 'STTitle'").Length > 0 Then
            If dtOption.Select("KeyName = 'STTitle'")(0).Item("KeyValue") <> "" Then
                Dim strtitleSt As String
                strtitleSt = dtOption.Select("KeyName = 'STTitle'")(0).Item("KeyValue")
                AddRowWithData(SOITitle, strtitleSt, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False)
            End If
        End If
        ' The audit suffix is added only when the AuditStatus option is set. Audited or
        ' non-Audited then follows frmTaxDetail.blnAuditedReturn.
        If dtOption.Select("KeyName = 'AuditStatus'").Length > 0 Then
            If dtOption.Select("KeyName = 'AuditStatus'")(0).Item("KeyValue") = True Then
                strTitle += IIf(frmTaxDetail.blnAuditedReturn, " - Audited", " - non-Audited")
            End If
        End If

        ' Assessment years are compared as strings, which works because they share the "yyyy-yy"
        ' form. For example "2023-24" >= "2021-22" is True, so a computed title row is only added
        ' from 2021-22 onward.
        If strAY >= "2021-22" Then
            ' Branch order matters. The two 2024-25 branches must be checked before the generic
            ' Individual/HUF branches, or later years would get the shorter clause. Example: AY
            ' "2024-25", Individual, old regime gives "Statement of Income (As per Old Tax Regime
            ' u/s 115BAC(6))".
            If strAY >= "2024-25" And Not blnNewTaxRegime And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank") Then
                strTitle += " (As per Old Tax Regime u/s 115BAC(6))"
            ElseIf strAY >= "2024-25" And blnNewTaxRegime And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person") Then
                strTitle += " (As per New Tax Regime u/s 115BAC(1A))"
            ElseIf blnNewTaxRegime And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                strTitle += " (As per New Tax Regime u/s 115BAC)"
            ElseIf Not blnNewTaxRegime And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                strTitle += " (As per Old Tax Regime)"
            ElseIf blnNewTaxRegime And (strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act") Then
                strTitle += " (As per New Tax Regime u/s 115BAD)"
            ElseIf strAssesseeStatus.Contains("Company") Then
                If frmTaxDetail.bnlMATCreditNotAllowable Then
                    strTitle += " (as per sec " & frmTaxDetail.str115BA & ")"
                End If
            End If
            ' The 139(8A) tag depends only on whether frmITR_U has a window handle. It is appended
            ' straight after the regime clause with no separating space.
            If frmITR_U.IsHandleCreated Then
                strTitle = strTitle & "(As per sec 139(8A))"
            End If


            AddRowWithData(SOITitle, strTitle, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False)

        End If
        ' Clearing strTitle lets it hold the date text written to the DOB bookmark. If dtAssessee
        ' has no rows, it stays empty.
        strTitle = ""
        ' All bookmark writes in this block read row 0 of dtAssessee, so they are skipped when the
        ' table is empty.
        If dtAssessee.Rows.Count > 0 Then
            Dim strAdd As String
            Dim strtown1 As String

            bookmarkNavigator.MoveToBookmark("AssYr")
            bookmarkNavigator.InsertText("A.Y. " & strAY)

            bookmarkNavigator.MoveToBookmark("YearEnded")
            ' The year-end date uses strAYLeft as the year, so the text is always "31/03/"
            ' followed by that value.
            bookmarkNavigator.InsertText("Year Ended 31/03/" & strAYLeft).ApplyCharacterFormat(characterformat)
            bookmarkNavigator.MoveToBookmark("Asseessename")
            bookmarkNavigator.InsertText(dtAssessee.Rows(0)("AssesseeName").ToString())
            bookmarkNavigator.MoveToBookmark("Pan")
            bookmarkNavigator.InsertText(dtAssessee.Rows(0)("PAN").ToString())
            ' The flag is compared as text, so only the string "True" chooses the RA-prefixed
            ' address columns. Any other value, including an empty one, falls to the PA-prefixed
            ' columns.
            If (IIf(IsDBNull(dtAssessee.Rows(0)("ResAddressFlag").ToString), "False", dtAssessee.Rows(0)("ResAddressFlag").ToString) = "True") = "True" Then
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                    ' Only Individual and HUF statuses start the address with OfficeName. In this
                    ' branch a trailing space separates it from the flat value.
                    If dtAssessee.Rows(0)("OfficeName").ToString.Trim <> "" Then
                        strAdd = dtAssessee.Rows(0)("OfficeName").ToString.Trim & " "
                    End If
                End If
                ' Each later part is added with a leading ", " only when its trimmed value is
                ' non-empty. Blank columns therefore leave no empty commas.
                strAdd = strAdd + dtAssessee.Rows(0)("RAFlat")
                If dtAssessee.Rows(0)("RAPremises").ToString.Trim <> "" Then strAdd = strAdd & ", " & dtAssessee.Rows(0)("RAPremises").ToString.Trim
                If dtAssessee.Rows(0)("RARoad").ToString.Trim <> "" Then strAdd = strAdd & ", " & dtAssessee.Rows(0)("RARoad").ToString.Trim
                If dtAssessee.Rows(0)("RAArea").ToString.Trim <> "" Then strAdd = strAdd & ", " & dtAssessee.Rows(0)("RAArea").ToString.Trim
                ' strtown1 keeps the town so the district can be compared with it next.
                If dtAssessee.Rows(0)("RATown").ToString.Trim <> "" Then
                    strAdd = strAdd & ", " & dtAssessee.Rows(0)("RATown").ToString.Trim
                    strtown1 = ""
                    strtown1 = dtAssessee.Rows(0)("RATown").ToString.Trim
                End If
                If dtAssessee.Rows(0)("RADistrict").ToString.Trim <> "" Then
                    ' The district is skipped when it equals the town. For example town "Pune" and
                    ' district "Pune" give "..., Pune" once.
                    If strtown1 <> dtAssessee.Rows(0)("RADistrict").ToString.Trim Then strAdd = strAdd & ", " & dtAssessee.Rows(0)("RADistrict").ToString.Trim
                End If
                If dtAssessee.Rows(0)("RAState").ToString.Trim <> "" Then
                    strtown1 = dtAssessee.Rows(0)("RAState").ToString.Trim
                    ' When the StateCapital option is True, the state name is upper-cased before
                    ' it is added.
                    If dtOption.Select("KeyName = 'StateCapital'").Length > 0 Then
                        If dtOption.Select("KeyName = 'StateCapital'")(0).Item("KeyValue") = True Then strtown1 = UCase(strtown1)
                    End If
                    strAdd = strAdd & ", " & strtown1
                End If

            Else
                'If pin code is not shown in Any other Address.
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                    If dtAssessee.Rows(0)("OfficeName").ToString.Trim <> "" Then
                        ' Unlike the RA branch, OfficeName is added here with no trailing space,
                        ' so it runs straight into PAFlat.
                        strAdd = dtAssessee.Rows(0)("OfficeName").ToString.Trim
                    End If
                End If
                strAdd = strAdd + dtAssessee.Rows(0)("PAFlat")
                If dtAssessee.Rows(0)("PAPremises").ToString.Trim <> "" Then strAdd = strAdd & ", " & dtAssessee.Rows(0)("PAPremises").ToString.Trim
                If dtAssessee.Rows(0)("PARoad").ToString.Trim <> "" Then strAdd = strAdd & ", " & dtAssessee.Rows(0)("PARoad").ToString.Trim
                If dtAssessee.Rows(0)("PAArea").ToString.Trim <> "" Then strAdd = strAdd & ", " & dtAssessee.Rows(0)("PAArea").ToString.Trim
                If dtAssessee.Rows(0)("PATown").ToString.Trim <> "" Then
                    strAdd = strAdd & ", " & dtAssessee.Rows(0)("PATown").ToString.Trim
                    strtown1 = ""
                    strtown1 = dtAssessee.Rows(0)("PATown").ToString.Trim
                End If
                If dtAssessee.Rows(0)("PADistrict").ToString.Trim <> "" Then
                    '>Check whether all address are same (Town - District ) 15/11/2017
                    If strtown1 <> dtAssessee.Rows(0)("PADistrict").ToString.Trim Then strAdd = strAdd & ", " & dtAssessee.Rows(0)("PADistrict").ToString.Trim
                End If
                If dtAssessee.Rows(0)("PAState").ToString.Trim <> "" Then
                    strtown1 = dtAssessee.Rows(0)("PAState").ToString.Trim
                    If dtOption.Select("KeyName = 'StateCapital'").Length > 0 Then
                        If dtOption.Select("KeyName = 'StateCapital'")(0).Item("KeyValue") = True Then strtown1 = UCase(strtown1)
                    End If
                    strAdd = strAdd & ", " & strtown1
                End If
                ' Only the PA branch adds a PIN, joined with "-" rather than ", ". Example: "...,
                ' KARNATAKA-560001".
                If dtAssessee.Rows(0)("PAPin").ToString.Trim <> "" Then strAdd = strAdd & "-" & dtAssessee.Rows(0)("PAPin").ToString.Trim

            End If

            Dim strName As String, strOne As String, LabelOne As String

            ' The status picks the label and value pairs for the two template rows. Individual
            ' gets father name and DOB, HUF gets Karta and DOF, and every other status gets office
            ' name and DOI.
            Select Case strAssesseeStatus
                Case "Individual"
                    strName = "Father Name"
                    strOne = dtAssessee.Rows(0)("FatherName").ToString
                    LabelOne = "DOB"
                    ' For individuals, the senior-citizen label text shown on frmAssesseeIndex is
                    ' added in brackets after date of birth and sex.
                    Dim strTemp As String = frmAssesseeIndex.lblSenior.Text
                    If strTemp <> "" Then strTemp = "(" & strTemp & ")"
                    strTitle = dtAssessee.Rows(0)("DOB").ToString & "   " & dtAssessee.Rows(0)("Sex").ToString & strTemp
                Case "HUF"
                    strName = "Karta"
                    strOne = dtAssessee.Rows(0)("AuthName").ToString
                    LabelOne = "DOF"
                    strTitle = dtAssessee.Rows(0)("DOB").ToString
                Case Else
                    strName = "Office Name"
                    strOne = dtAssessee.Rows(0)("OfficeName").ToString
                    LabelOne = "DOI"
                    strTitle = dtAssessee.Rows(0)("DOB").ToString
            End Select

            ' Both dates are parsed only when the return-date text passes IsDate. Otherwise
            ' dateReturn and dateDue keep the default Date value and are still written to the
            ' DueDate and FillDate bookmarks below.
            If IsDate(frmTaxDetail.mskReturnDate.Text) Then
                ' ParseExact needs the exact dd/MM/yyyy form, with en-US culture, for both the
                ' return and due date fields.
                dateReturn = DateTime.ParseExact(frmTaxDetail.mskReturnDate.Text, "dd/MM/yyyy",
  New CultureInfo("en-US"))
                dateDue = DateTime.ParseExact(frmTaxDetail.mskDueDate.Text, "dd/MM/yyyy",
  New CultureInfo("en-US"))
            End If

            bookmarkNavigator.MoveToBookmark("OfficeName")
            bookmarkNavigator.InsertText(strName)

            bookmarkNavigator.MoveToBookmark("FatherName")
            bookmarkNavigator.InsertText(strOne)

            bookmarkNavigator.MoveToBookmark("Address")
            bookmarkNavigator.InsertText(strAdd)

            bookmarkNavigator.MoveToBookmark("DOBText")
            bookmarkNavigator.InsertText(LabelOne)

            bookmarkNavigator.MoveToBookmark("DOB")
            bookmarkNavigator.InsertText(strTitle)

            bookmarkNavigator.MoveToBookmark("Status")
            bookmarkNavigator.InsertText(strAssesseeStatus)

            bookmarkNavigator.MoveToBookmark("Ward")
            bookmarkNavigator.InsertText(dtAssessee.Rows(0)("Ward").ToString)

            bookmarkNavigator.MoveToBookmark("ResStatus")
            bookmarkNavigator.InsertText(strResStatus)

            bookmarkNavigator.MoveToBookmark("DueDate")
            ' CStr formats the due date using the current culture, not the dd/MM/yyyy input form.
            bookmarkNavigator.InsertText(CStr(dateDue)).ApplyCharacterFormat(characterformat)

            bookmarkNavigator.MoveToBookmark("AdharNo")
            bookmarkNavigator.InsertText(dtAssessee.Rows(0)("AadharNo").ToString)

        End If
        ' Bank rows come from the Bank table for the current assessee. The number is joined
        ' directly into the SQL text.
        StrSql = "SELECT * FROM Bank WHERE AssesseeNo = " & intAssesseeNo.ToString
        Dim dtBank As DataTable = Connect.GetTable(StrSql)
        Dim blnShowAllBank As Boolean = False
        ' ShowAllBank and BankDetails are checked separately. Either one makes the bank table
        ' show, and each defaults to False when its key is absent.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'ShowAllBank'").Length > 0 Then
                If dtOption.Select("KeyName = 'ShowAllBank'")(0).Item("KeyValue") = True Then blnShowAllBank = True
            End If
        End If
        Dim blnBankDtls As Boolean = False
        If dtOption.Select("KeyName = 'BankDetails'").Length > 0 Then
            If dtOption.Select("KeyName = 'BankDetails'")(0).Item("KeyValue") = "True" Then blnBankDtls = True
        End If

        ' With ShowAllBank, SchBBank rows are appended to dtBank so both sources fill one table.
        ' Only BankName, AccountNumber, IFSCCode and AccountType are filled, with AccountType
        ' taking SchBBank's BalanceAmount. The other columns stay empty.
        If blnShowAllBank = True Then
            'Fill All bank.
            Dim dtOtherBank As New DataTable
            StrSql = "Select * from SchBBank " & _
                     "Where AssesseeNo=" & intAssesseeNo.ToString
            dtOtherBank = Connect.GetTable(StrSql)
            For i As Integer = 0 To dtOtherBank.Rows.Count - 1
                Dim dr As DataRow = dtBank.NewRow
                dr("BankName") = dtOtherBank.Rows(i)("BankName").ToString
                dr("AccountNumber") = dtOtherBank.Rows(i)("AccountNumber").ToString
                dr("IFSCCode") = dtOtherBank.Rows(i)("IFSC").ToString
                dr("AccountType") = dtOtherBank.Rows(i)("BalanceAmount").ToString
                dtBank.Rows.Add(dr)
            Next
        End If

        ' When the bank table is shown but dtBank has no rows, the template table is left as it
        ' is.
        If blnBankDtls Or blnShowAllBank Then
            'Show Bank Details
            If dtBank.Rows.Count > 0 Then
                ' The template table is found by its name's position in STTableCollection, which
                ' must match the order of tables in section 0.
                Dim BankDtlsTable As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("BankDetails"))
                For i As Integer = 0 To dtBank.Rows.Count - 1
                    ' Data starts at table row 2, after the template's first two rows. A new row
                    ' is added for every bank except the last, which uses the row already in the
                    ' template. Example: three banks add two rows and fill rows 2, 3 and 4.
                    Dim tableIndex As Integer = i + 2
                    If i < dtBank.Rows.Count - 1 Then
                        BankDtlsTable.AddRow(True, True)
                    End If
                    ' Each of the seven cells gets a new paragraph with one dtBank column, in the
                    ' order name, branch, account type, account number, BSR code, IFSC and ECS.
                    Dim paragraph As IWParagraph = DirectCast(BankDtlsTable(tableIndex, 0), WTableCell).AddParagraph()
                    paragraph.AppendText(dtBank.Rows(i)("BankName").ToString)
                    Dim paragraph1 As IWParagraph = DirectCast(BankDtlsTable(tableIndex, 1), WTableCell).AddParagraph()
                    paragraph1.AppendText(dtBank.Rows(i)("BranchAddress").ToString)
                    Dim paragraph2 As IWParagraph = DirectCast(BankDtlsTable(tableIndex, 2), WTableCell).AddParagraph()
                    paragraph2.AppendText(dtBank.Rows(i)("AccountType").ToString)
                    Dim paragraph3 As IWParagraph = DirectCast(BankDtlsTable(tableIndex, 3), WTableCell).AddParagraph()
                    paragraph3.AppendText(dtBank.Rows(i)("AccountNumber").ToString)
                    Dim paragraph4 As IWParagraph = DirectCast(BankDtlsTable(tableIndex, 4), WTableCell).AddParagraph()
                    paragraph4.AppendText(dtBank.Rows(i)("BSRCode").ToString)
                    Dim paragraph5 As IWParagraph = DirectCast(BankDtlsTable(tableIndex, 5), WTableCell).AddParagraph()
                    paragraph5.AppendText(dtBank.Rows(i)("IFSCCode").ToString)
                    Dim paragraph6 As IWParagraph = DirectCast(BankDtlsTable(tableIndex, 6), WTableCell).AddParagraph()
                    paragraph6.AppendText(dtBank.Rows(i)("ECS").ToString)
                Next
            End If
        Else
            ' When neither bank option is set, the table is removed from the body. Its name is
            ' also removed from STTableCollection so later IndexOf lookups still point at the
            ' right tables.
            Dim Table As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("BankDetails"))
            document.Sections(0).Body.ChildEntities.Remove(Table)
            STTableCollection.Remove("BankDetails")
        End If

        ' Return-filing details are written unless DonotShowRetFileDtls is True.
        Dim blnDoNotShowRetFileDtls As Boolean = False
        If dtOption.Select("KeyName = 'DonotShowRetFileDtls'").Length > 0 Then
            If dtOption.Select("KeyName = 'DonotShowRetFileDtls'")(0).Item("KeyValue") = True Then blnDoNotShowRetFileDtls = True
        End If
        If Not blnDoNotShowRetFileDtls Then
            bookmarkNavigator.MoveToBookmark("FillDate")
            ' FillDate gets dateReturn, which is the default Date when the return date did not
            ' parse.
            bookmarkNavigator.InsertText(CStr(dateReturn)).ApplyCharacterFormat(characterformat)

            ' The return-details grid on frmAssesseeIndex is scanned up to its last non-empty row.
            ' The first row whose column 0 equals strAY writes the filed-on text, built from
            ' columns 1, 4 and 2, and the loop stops.
            For i As Int16 = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                Dim stryear As String = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 0).Text)
                If strAY = stryear Then
                    bookmarkNavigator.MoveToBookmark("ShowRetFileDtls")
                    bookmarkNavigator.InsertText("AY." & stryear & " Return Filed on-" & frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 1).Text & " - Ack No.-" & frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 4).Text & " - " & frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(characterformat)
                    Exit For
                End If
            Next
        End If
        ' Email, mobile and phone bookmarks are filled only when ShowEmail is the string "True".
        ' They read dtAssessee row 0 even outside the row-count check above.
        If dtOption.Select("KeyName = 'ShowEmail'").Length > 0 Then
            If dtOption.Select("KeyName = 'ShowEmail'")(0).Item("KeyValue") = "True" Then
                bookmarkNavigator.MoveToBookmark("Email")
                bookmarkNavigator.InsertText(dtAssessee.Rows(0)("eFileMail").ToString)
                bookmarkNavigator.MoveToBookmark("MoNo")
                bookmarkNavigator.InsertText(dtAssessee.Rows(0)("PAMobileNo").ToString)
                bookmarkNavigator.MoveToBookmark("PhNo")
                bookmarkNavigator.InsertText(dtAssessee.Rows(0)("PAPhone").ToString)
            End If
        End If
        ' The version footer is written only when DoNotShowVer is present and exactly "False". A
        ' missing key leaves the Footer bookmark empty. It holds the application version and the
        ' current date and time.
        If dtOption.Select("KeyName = 'DoNotShowVer'").Length > 0 Then
            If dtOption.Select("KeyName = 'DoNotShowVer'")(0).Item("KeyValue") = "False" Then
                bookmarkNavigator.MoveToBookmark("Footer")
                bookmarkNavigator.InsertText("TaxPro" & " - " & Application.ProductVersion & "[" & System.DateTime.Now.ToString & "]").ApplyCharacterFormat(characterformat)
            End If
        End If
        If dtOption.Select("KeyName = 'PrintFileNo'").Length > 0 Then
            If dtOption.Select("KeyName = 'PrintFileNo'")(0).Item("KeyValue") = "True" Then
                bookmarkNavigator.MoveToBookmark("PrintFileNo")
                ' A DBNull File_No prints as "File No. " with nothing after it.
                bookmarkNavigator.InsertText("File No. " + IIf(IsDBNull(dtAssessee.Rows(0)("File_No")), "", dtAssessee.Rows(0)("File_No"))).ApplyCharacterFormat(characterformat)
            End If
        End If
        ' A HeaderApp value of True turns off both the STHeader text and the STFooter base text
        ' below.
        Dim blnPrintHeader As Boolean = True
        If dtOption.Select("KeyName = 'HeaderApp'").Length > 0 Then
            If dtOption.Select("KeyName = 'HeaderApp'")(0).Item("KeyValue") = "True" Then blnPrintHeader = False
        End If
        If dtOption.Select("KeyName = 'STHeader'").Length > 0 Then
            ' Both conditions are evaluated because And does not short-circuit. The header is
            ' written only for a non-empty STHeader while blnPrintHeader is True.
            If dtOption.Select("KeyName = 'STHeader'")(0).Item("KeyValue") <> "" And blnPrintHeader Then
                bookmarkNavigator.MoveToBookmark("Header")
                bookmarkNavigator.InsertText(dtOption.Select("KeyName = 'STHeader'")(0).Item("KeyValue").ToString).ApplyCharacterFormat(characterformat)
            End If
        End If
        ' Footer1 is written whenever the STFooter key exists, even if its text is blank or
        ' suppressed by HeaderApp. In that case it may hold only the machine or login suffix.
        If dtOption.Select("KeyName = 'STFooter'").Length > 0 Then
            Dim strFooter As String = ""
            If dtOption.Select("KeyName = 'STFooter'")(0).Item("KeyValue") <> "" And blnPrintHeader Then
                strFooter = dtOption.Select("KeyName = 'STFooter'")(0).Item("KeyValue")
            End If
            ' For the one account value matched here, the computer name is added after " / ". For
            ' any other user, the login name strLogin is added when the LoginName option is True.
            ' Trim removes the leading separator space when strFooter was empty.
            If LicenseUserId = "licensed.user@example.com" Then
                strFooter = Trim(strFooter & " / " & SystemInformation.ComputerName.ToString)
            Else
                If dtOption.Select("KeyName = 'LoginName'").Length > 0 Then
                    If dtOption.Select("KeyName = 'LoginName'")(0).Item("KeyValue") = True Then
                        strFooter = Trim(strFooter & " " & strLogin)
                    End If
                End If
            End If
            bookmarkNavigator.MoveToBookmark("Footer1")
            bookmarkNavigator.InsertText(strFooter).ApplyCharacterFormat(characterformat)
        End If

    End Sub
End Class
